' Builds one long T-SQL batch that compares, per document item, a grant credit value computed from
' eligible products against the value declared in E113 adjustments, and passes it to PopularGrid.
' The single method reads the competence month, the document type, the day range and form members,
' then chooses one of two batches. Both batches follow the same order: build #ProdutosSefaz, load
' #t from the item buffers, compute ValorEstorno, gather three kinds of mismatch into #final, and
' select the rows whose Diferenca is not zero. Every step reads temporary tables that earlier
' steps create, so the fragments must stay in this order inside one batch.
Imports System.Data.SqlClient
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Partial Public Class frmTORROREXDivergenciasICMSCreditoOutorgado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads dtpCompetencia, cmbTipoDocumento, txtDe and txtAte, plus the members UF, IndAtiv,
    ''' CaixaEntrada, VigenciaInicialCreditoOutorgado, VigenciaFinalCreditoOutorgado and
    ''' ConnectionStringSPED. It produces no return value; the result reaches the user only through
    ''' PopularGrid.
    ''' </summary>
    Private Sub DivergenciaCreditoOutorgado()
        Dim SQL As String
        Dim Ano As String
        Dim Mes As String

        ' Format pads the month to two digits, so month 3 becomes "03", and pads the year to four.
        ' These strings are compared as text with the Ano and Mes columns, and they are also
        ' spliced into the day strings given to Funcoes.SQLDate.
        Mes = (Format(dtpCompetencia.Value.Month, "00"))
        Ano = (Format(dtpCompetencia.Value.Year, "0000"))

        SQL = ""

        ' Only the exact trimmed text "Entrada" selects this branch. Any other text, including an
        ' empty combo, runs the Else batch, which filters on IND_OPER '1'.
        If cmbTipoDocumento.Text.Trim = "Entrada" Then
            ' Every fragment ends with Space(1) & vbCr, so adjacent pieces never fuse into one
            ' token. The XML_ columns receive values from the note item table, and the plain
            ' columns receive the declared buffer values. Atividade, Aliq and ValorEstorno are
            ' left out of the insert and are filled by later updates.
            SQL = "  CREATE TABLE #t (" & Space(1) & vbCr
            SQL = SQL & " DT_DOC smalldatetime," & Space(1) & vbCr
            SQL = SQL & " DT_E_S smalldatetime," & Space(1) & vbCr
            SQL = SQL & " NUM_DOC int," & Space(1) & vbCr
            SQL = SQL & " COD_PART char(14)," & Space(1) & vbCr
            SQL = SQL & " RazaoSocial varchar(255)," & Space(1) & vbCr
            SQL = SQL & " Atividade char(1)," & Space(1) & vbCr
            SQL = SQL & " COD_MOD char(2)," & Space(1) & vbCr
            SQL = SQL & " COD_ITEM varchar(60)," & Space(1) & vbCr
            SQL = SQL & " Descricao varchar(100)," & Space(1) & vbCr
            SQL = SQL & " CFOP char(4)," & Space(1) & vbCr
            SQL = SQL & " XML_CST_ICMS char(3)," & Space(1) & vbCr
            SQL = SQL & " VL_ITEM decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " XML_VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " XML_ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & " XML_ALIQ_REDUC decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & " XML_VL_ICMS decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " VL_DOC decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " CST_ICMS char(3)," & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & " VL_ICMS decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " Aliq decimal (12,2), " & Space(1) & vbCr
            SQL = SQL & " ValorEstorno decimal (12,2), " & Space(1) & vbCr
            SQL = SQL & " Diferenca decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " COD_NCM char(60)," & Space(1) & vbCr
            SQL = SQL & " ChaveAcessoNFE char(44)," & Space(1) & vbCr
            SQL = SQL & " NUM_ITEM int) " & Space(1) & vbCr

            ' Collects the products that qualify for the credit: the given UF, a positive
            ' CreditoOutorgado, article '22', and the activity filter. Both branches join their
            ' items to this table, so a product missing from it never reaches #t.
            SQL = SQL & "Select Produto, CreditoOutorgado " & Space(1) & vbCr
            SQL = SQL & " into #ProdutosSefaz " & Space(1) & vbCr
            SQL = SQL & " from ProdutosSefaz s (NOLOCK)" & Space(1) & vbCr
            SQL += " Where UF = " & Funcoes.aspas(UF) & Space(1) & vbCr
            SQL = SQL & " and cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            SQL = SQL & " and s.CreditoOutorgado	> 0 " & Space(1) & vbCr
            SQL = SQL & " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & vbCr
            ' The string returned by AjustaAtividade is appended straight after the previous
            ' condition with alias "s", so it must either be empty or form a valid continuation of
            ' the WHERE clause.
            SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & vbCr
            ' Both validity tests use the first day of the competence month. A product whose own
            ' validity starts later in that month is therefore not selected for that month.
            SQL = SQL & " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between VigenciaInicio and VigenciaFinal" & Space(1) & vbCr
            ' The first day of the month must also fall inside the window set by the two
            ' form-level validity members, otherwise #ProdutosSefaz is empty and so is #t.
            SQL = SQL & " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & vbCr

            ' The insert is positional. Each SELECT expression fills the column at the same place
            ' in this list, and the aliases in the SELECT do not steer the mapping.
            SQL = SQL & "INSERT #t (" & Space(1) & vbCr
            SQL = SQL & "DT_DOC," & Space(1) & vbCr
            SQL = SQL & "DT_E_S," & Space(1) & vbCr
            SQL = SQL & "NUM_DOC," & Space(1) & vbCr
            SQL = SQL & "COD_PART," & Space(1) & vbCr
            SQL = SQL & "RazaoSocial," & Space(1) & vbCr
            SQL = SQL & "COD_MOD," & Space(1) & vbCr
            SQL = SQL & "COD_ITEM," & Space(1) & vbCr
            SQL = SQL & "Descricao," & Space(1) & vbCr
            SQL = SQL & "CFOP," & Space(1) & vbCr
            SQL = SQL & "XML_CST_ICMS," & Space(1) & vbCr
            SQL = SQL & "VL_ITEM," & Space(1) & vbCr
            SQL = SQL & "XML_VL_BC_ICMS," & Space(1) & vbCr
            SQL = SQL & "XML_ALIQ_ICMS," & Space(1) & vbCr
            SQL = SQL & "XML_ALIQ_REDUC," & Space(1) & vbCr
            SQL = SQL & "XML_VL_ICMS," & Space(1) & vbCr
            SQL = SQL & "VL_DOC," & Space(1) & vbCr
            SQL = SQL & "CST_ICMS," & Space(1) & vbCr
            SQL = SQL & "VL_BC_ICMS," & Space(1) & vbCr
            SQL = SQL & "ALIQ_ICMS," & Space(1) & vbCr
            SQL = SQL & "VL_ICMS," & Space(1) & vbCr
            SQL = SQL & "Diferenca," & Space(1) & vbCr
            SQL = SQL & "COD_NCM," & Space(1) & vbCr
            SQL = SQL & "ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & "NUM_ITEM) " & Space(1) & vbCr
            SQL = SQL & "SELECT" & Space(1) & vbCr
            SQL = SQL & "DT_DOC," & Space(1) & vbCr
            SQL = SQL & "DT_E_S," & Space(1) & vbCr
            SQL = SQL & "b.NUM_DOC," & Space(1) & vbCr
            SQL = SQL & "b.COD_PART," & Space(1) & vbCr
            SQL = SQL & "b.R150_PART_NOME," & Space(1) & vbCr
            SQL = SQL & "b.COD_MOD," & Space(1) & vbCr
            SQL = SQL & "C170_COD_ITEM," & Space(1) & vbCr
            SQL = SQL & "C170_DESCR_COMPL," & Space(1) & vbCr
            SQL = SQL & "C170_CFOP," & Space(1) & vbCr
            SQL = SQL & "XMLCST_ICMS," & Space(1) & vbCr
            SQL = SQL & "C170_VL_ITEM," & Space(1) & vbCr
            SQL = SQL & "i.ValorBaseICMS," & Space(1) & vbCr
            SQL = SQL & "i.ICMS," & Space(1) & vbCr
            SQL = SQL & "i.ReducaoBaseICMS," & Space(1) & vbCr
            SQL = SQL & "i.ValorICMS," & Space(1) & vbCr
            ' Example: item 100.00, desonerated ICMS 5.00, discount 10.00, freight 5.00 and IPI
            ' 10.00 give 100 − 5 − 10 + 5 + 10 = 100.00. Every operand is wrapped in isnull, so a
            ' missing part counts as 0.
            SQL = SQL & "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr
            SQL = SQL & "C170_CST_ICMS," & Space(1) & vbCr
            SQL = SQL & "C170_VL_BC_ICMS, " & Space(1) & vbCr
            SQL = SQL & "C170_ALIQ_ICMS ," & Space(1) & vbCr
            SQL = SQL & "C170_VL_ICMS ," & Space(1) & vbCr
            ' This is a typed placeholder, replaced by the first update below.
            SQL = SQL & "Diferenca = convert(decimal(12,2),0), " & Space(1) & vbCr
            SQL = SQL & "COD_NCM = R200_COD_NCM, " & Space(1) & vbCr
            SQL = SQL & "ChaveAcessoNFE = CHV_NFE, " & Space(1) & vbCr
            SQL = SQL & "C170_NUM_ITEM " & Space(1) & vbCr
            ' All five sources are joined with commas, which acts as an inner join. An item
            ' appears only if its document, note header, note item, participant and eligible
            ' product all match.
            SQL = SQL & " FROM Buffer_C100 b WITH (NOLOCK) , #ProdutosSefaz s ,RFDNota1 n WITH (NOLOCK), RFDNota1Item i WITH (NOLOCK),Participante p WITH (NOLOCK)" & Space(1) & vbCr
            SQL += " Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += " and b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL += " and b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            ' This ties the note header to the same CaixaEntrada as the buffer row, which is
            ' filtered by the member value one line above.
            SQL = SQL & " and b.CaixaEntrada = n.CaixaEntrada " & Space(1) & vbCr
            SQL = SQL & " and b.IND_OPER =  '0'" & Space(1) & vbCr
            SQL = SQL & " AND b.Status = 'C' " & Space(1) & vbCr
            ' The emitter must exist in Participante, so items from emitters with no Participante
            ' row are dropped from #t.
            SQL = SQL & " and n.CNPJCPFEmitente =  p.cnpjcpf" & Space(1) & vbCr
            SQL = SQL & " and b.C170_COD_ITEM = s.Produto" & Space(1) & vbCr
            ' These four keys, number, series, box and emitter, link the note header to its items.
            ' The access key then ties the buffer row to the header, and C170_NUM_ITEM to
            ' Sequencial pins the exact item line.
            SQL = SQL & " AND n.Numero	= i.Numero" & Space(1) & vbCr
            SQL = SQL & " and n.Serie		= i.Serie " & Space(1) & vbCr
            SQL = SQL & " and n.CaixaEntrada = i.CaixaEntrada" & Space(1) & vbCr
            SQL = SQL & " and n.CNPJCPFEmitente = i.CNPJCPFEmitente " & Space(1) & vbCr
            SQL = SQL & " and b.CHV_NFE = n.ChaveAcessoNFE" & Space(1) & vbCr
            SQL = SQL & " and b.C170_NUM_ITEM = i.Sequencial " & Space(1) & vbCr
            SQL = SQL & " AND b.C170_CFOP <> '1403'" & Space(1) & vbCr
            ' This branch filters on DT_E_S; the other branch filters on DT_DOC. The day typed in
            ' txtDe and the day typed in txtAte are combined with the competence month and year,
            ' so "1" and "15" select days 1 to 15 of that month.
            SQL = SQL & " AND DT_E_S between " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr
            SQL = SQL & " AND  COD_SIT NOT IN ('02', '03')" & Space(1) & vbCr

            ' This stores the XML ICMS value minus the declared ICMS value for each item. For
            ' example, 18.00 − 12.00 = 6.00. Only #t holds this column; #final computes its own
            ' Diferenca.
            SQL = SQL & " Update #t" & Space(1) & vbCr
            SQL = SQL & " Set Diferenca = XML_VL_ICMS - VL_ICMS  " & Space(1) & vbCr

            ' Copies Ativ39ICMS from the participant whose cnpjcpf equals the item's COD_PART.
            ' Items with no such participant keep a NULL Atividade.
            SQL = SQL & " Update #t" & Space(1) & vbCr
            SQL = SQL & " Set Atividade = Ativ39ICMS " & Space(1) & vbCr
            SQL = SQL & " From Participante " & Space(1) & vbCr
            SQL = SQL & " Where COD_PART = cnpjcpf" & Space(1) & vbCr

            ' ValorEstorno is the declared base times the rate as a percentage. With a decimal
            ' rate of 3.00, a base of 200.00 gives 200 × 0.03 = 6.00. Aliq keeps the rate that was
            ' used.
            SQL = SQL & " Update #t" & Space(1) & vbCr
            SQL = SQL & " Set Aliq = CreditoOutorgado," & Space(1) & vbCr
            SQL = SQL & " ValorEstorno =  VL_BC_ICMS * (CreditoOutorgado/100) " & Space(1) & vbCr
            SQL = SQL & " From #ProdutosSefaz " & Space(1) & vbCr
            SQL = SQL & " Where #t.COD_ITEM = Produto " & Space(1) & vbCr
            ' Only documents dated inside the form-level validity window are priced. Other rows
            ' keep NULL in Aliq and ValorEstorno, because the insert above never set those
            ' columns.
            SQL = SQL & " and DT_DOC between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & vbCr

            ' #final holds one row per mismatch. ValorCadastro is the computed credit, ValorE113
            ' is the declared adjustment, and Diferenca is filled after all three inserts.
            SQL = SQL & " CREATE TABLE #final ( " & Space(1) & vbCr
            SQL = SQL & "  DT_DOC smalldatetime, " & Space(1) & vbCr
            SQL = SQL & "  NUM_DOC int, " & Space(1) & vbCr
            SQL = SQL & "  COD_MOD char(2), " & Space(1) & vbCr
            SQL = SQL & "  COD_ITEM varchar(60), " & Space(1) & vbCr
            SQL = SQL & "  Descricao varchar(100), " & Space(1) & vbCr
            SQL = SQL & "  ValorCadastro decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & "  ValorE113 decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & "  Diferenca decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & "  ChaveAcessoNFE char(44), " & Space(1) & vbCr
            SQL = SQL & "  ValorEstorno decimal (12,2), " & Space(1) & vbCr
            SQL = SQL & "  NUM_ITEM int)" & Space(1) & vbCr
            ' First case: computed items for which no E113 row with OrigemTela '18' exists for the
            ' same year, month, box, access key, item code and item number. ValorE113 is set to 0
            ' for these rows.
            SQL = SQL & " Insert #final (DT_DOC, " & Space(1) & vbCr
            SQL = SQL & "  NUM_DOC, " & Space(1) & vbCr
            SQL = SQL & "  COD_MOD, " & Space(1) & vbCr
            SQL = SQL & "  COD_ITEM, " & Space(1) & vbCr
            SQL = SQL & "  Descricao, " & Space(1) & vbCr
            SQL = SQL & "  ValorCadastro, " & Space(1) & vbCr
            SQL = SQL & "  ValorE113, " & Space(1) & vbCr
            SQL = SQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & "  NUM_ITEM)" & Space(1) & vbCr
            SQL = SQL & "  SELECT  DT_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,NUM_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,COD_MOD	" & Space(1) & vbCr
            SQL = SQL & " ,COD_ITEM" & Space(1) & vbCr
            SQL = SQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            SQL = SQL & " ,ValorCadastro = ValorEstorno" & Space(1) & vbCr
            SQL = SQL & " ,ValorE113 = convert(decimal(12,2),0)" & Space(1) & vbCr
            SQL = SQL & " ,ChaveAcessoNFE" & Space(1) & vbCr
            SQL = SQL & " ,NUM_ITEM" & Space(1) & vbCr
            SQL = SQL & " from #t" & Space(1) & vbCr
            SQL = SQL & " where   not exists (select 1 from E113" & Space(1) & vbCr
            SQL += " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            SQL = SQL & " and ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            SQL = SQL & " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            SQL = SQL & " and #t.NUM_ITEM = e113.NUM_ITEM" & Space(1) & vbCr
            SQL = SQL & " and OrigemTela ='18')" & Space(1) & vbCr

            ' Second case: E113 adjustments of this period with no matching computed item.
            ' ValorCadastro is 0, so an adjustment of 6.00 ends with a Diferenca of −6.00.
            SQL = SQL & " Insert #final (DT_DOC," & Space(1) & vbCr
            SQL = SQL & "  NUM_DOC," & Space(1) & vbCr
            SQL = SQL & "  COD_MOD," & Space(1) & vbCr
            SQL = SQL & "  COD_ITEM," & Space(1) & vbCr
            SQL = SQL & "  Descricao," & Space(1) & vbCr
            SQL = SQL & "  ValorCadastro," & Space(1) & vbCr
            SQL = SQL & "  ValorE113," & Space(1) & vbCr
            SQL = SQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & "  NUM_ITEM)" & Space(1) & vbCr
            SQL = SQL & " SELECT  DT_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,NUM_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,COD_MOD	" & Space(1) & vbCr
            SQL = SQL & " ,COD_ITEM	" & Space(1) & vbCr
            SQL = SQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            SQL = SQL & " ,ValorCadastro = convert(decimal(12,2),0)" & Space(1) & vbCr
            SQL = SQL & " ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            SQL = SQL & " ,ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            SQL = SQL & " ,NUM_ITEM = NUM_ITEM" & Space(1) & vbCr
            ' This fragment has no trailing space or vbCr. The next fragment starts with a space,
            ' which keeps "NOLOCK)" and "where" apart.
            SQL = SQL & " from E113 WITH (NOLOCK)"
            SQL += " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            SQL += " and OrigemTela ='18'" & Space(1) & vbCr
            ' Here the adjustments are limited to ind_oper '0'. The matching insert in the
            ' outgoing branch limits them to ind_oper '1'.
            SQL += " and ind_oper ='0'" & Space(1) & vbCr
            ' Skips adjustments whose buffer item exists but has an entry date outside the chosen
            ' days. Such items are absent from #t by design, so without this test their
            ' adjustments would be reported as having no item.
            SQL += " and not exists (select 1 from Buffer_C100 b WITH (NOLOCK)" & Space(1) & vbCr
            SQL += " where b.CaixaEntrada = e113.CaixaEntrada and b.Ano = e113.Ano and b.Mes = e113.Mes and b.IND_OPER = '0'" & Space(1) & vbCr
            SQL += " and b.CHV_NFE = e113.CHV_DOC and b.C170_COD_ITEM = e113.COD_ITEM and b.C170_NUM_ITEM = e113.NUM_ITEM" & Space(1) & vbCr
            SQL += " and b.DT_E_S not between " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & ")" & Space(1) & vbCr
            ' An adjustment counts as orphaned only when #t has no row with the same access key,
            ' item code and item number.
            SQL = SQL & " and not exists (select 1 from #t" & Space(1) & vbCr
            SQL = SQL & " Where ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            SQL = SQL & " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            SQL = SQL & " and #t.NUM_ITEM = e113.NUM_ITEM)" & Space(1) & vbCr

            ' The third case: items present on both sides whose values differ.
            SQL = SQL & " Insert #final (DT_DOC," & Space(1) & vbCr
            SQL = SQL & "  NUM_DOC," & Space(1) & vbCr
            SQL = SQL & "  COD_MOD," & Space(1) & vbCr
            SQL = SQL & "  COD_ITEM," & Space(1) & vbCr
            SQL = SQL & "  Descricao," & Space(1) & vbCr
            SQL = SQL & "  ValorCadastro," & Space(1) & vbCr
            SQL = SQL & "  ValorE113," & Space(1) & vbCr
            SQL = SQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & "  NUM_ITEM)" & Space(1) & vbCr
            SQL = SQL & " SELECT  #t.DT_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,#t.NUM_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,#t.COD_MOD	" & Space(1) & vbCr
            SQL = SQL & " ,#t.COD_ITEM" & Space(1) & vbCr
            SQL = SQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            SQL = SQL & " ,ValorCadastro = #t.ValorEstorno" & Space(1) & vbCr
            SQL = SQL & " ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            SQL = SQL & " ,#t.ChaveAcessoNFE" & Space(1) & vbCr
            SQL = SQL & " ,#t.NUM_ITEM" & Space(1) & vbCr
            ' Pairs each computed item with its adjustment on access key, item code and item
            ' number. A pair is kept only when the two values differ: ValorEstorno 6.00 against
            ' VL_AJ_ITEM 5.50 gives a Diferenca of 0.50 after the next update.
            SQL = SQL & " from #t , E113 (NOLOCK)" & Space(1) & vbCr
            SQL += " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL += " and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            SQL = SQL & " and #t.ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            SQL = SQL & " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            SQL = SQL & " and #t.NUM_ITEM = e113.NUM_ITEM" & Space(1) & vbCr
            SQL = SQL & " and OrigemTela ='18'" & Space(1) & vbCr
            SQL = SQL & " and #t.ValorEstorno <> e113.VL_AJ_ITEM" & Space(1) & vbCr

            ' The sign shows the case. Case one is the computed value minus 0, case two is 0 minus
            ' the adjustment, and case three can go either way.
            SQL = SQL & " Update #final" & Space(1) & vbCr
            SQL = SQL & " Set  Diferenca = ValorCadastro - ValorE113" & Space(1) & vbCr

            ' Fills the description from produtos by item code. Items with no match keep the empty
            ' string inserted earlier.
            SQL = SQL & " Update #final" & Space(1) & vbCr
            SQL = SQL & " Set  Descricao = p.descricao" & Space(1) & vbCr
            SQL = SQL & " from produtos p (NOLOCK)" & Space(1) & vbCr
            SQL = SQL & " where cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            SQL = SQL & " and COD_ITEM = Produto" & Space(1) & vbCr

            ' This is the only result set of this branch. Rows where Diferenca is 0 or NULL fail
            ' the test and are not shown, for example a row with a NULL ValorCadastro.
            SQL = SQL & " select * " & Space(1) & vbCr
            SQL = SQL & " from #final" & Space(1) & vbCr
            SQL = SQL & " where Diferenca <> 0" & Space(1) & vbCr
            SQL = SQL & " ORDER BY COD_ITEM"
        Else
            ' The schema for this branch adds NR_SAT, VL_BC_ICMS_CADPROD and XML_ReducaoBaseICMS
            ' and has no participant columns. It receives rows from Buffer_C100 first and from
            ' Buffer_C800 second.
            SQL = "  CREATE TABLE #t (" & Space(1) & vbCr
            SQL = SQL & " DT_DOC smalldatetime," & Space(1) & vbCr
            SQL = SQL & " NR_SAT char(20)," & Space(1) & vbCr
            SQL = SQL & " NUM_DOC int," & Space(1) & vbCr
            SQL = SQL & " COD_MOD char(2)," & Space(1) & vbCr
            SQL = SQL & " COD_ITEM varchar(60)," & Space(1) & vbCr
            SQL = SQL & " Descricao varchar(100)," & Space(1) & vbCr
            SQL = SQL & " CFOP char(4)," & Space(1) & vbCr
            SQL = SQL & " CST_ICMS char(3)," & Space(1) & vbCr
            SQL = SQL & " VL_ITEM decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & " VL_ICMS decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " VL_DOC decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS_CADPROD decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & " Aliq decimal(5,2)," & Space(1) & vbCr
            SQL = SQL & " ValorEstorno decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " XML_ReducaoBaseICMS decimal(12,2)," & Space(1) & vbCr
            SQL = SQL & " COD_NCM char(60)," & Space(1) & vbCr
            SQL = SQL & " ChaveAcessoNFE char(44)," & Space(1) & vbCr
            SQL = SQL & " NUM_ITEM int)" & Space(1) & vbCr

            ' Builds the same product list, with the same filters, as the "Entrada" branch.
            SQL = SQL & "Select Produto, CreditoOutorgado " & Space(1) & vbCr
            SQL = SQL & " into #ProdutosSefaz " & Space(1) & vbCr
            SQL = SQL & " from ProdutosSefaz s (NOLOCK)" & Space(1) & vbCr
            SQL += " Where UF = " & Funcoes.aspas(UF) & Space(1) & vbCr
            SQL = SQL & " and cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            SQL = SQL & " and s.CreditoOutorgado	> 0 " & Space(1) & vbCr
            SQL = SQL & " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & vbCr
            SQL = SQL & Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & vbCr
            SQL = SQL & " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between VigenciaInicio and VigenciaFinal" & Space(1) & vbCr
            SQL = SQL & " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & vbCr

            ' This insert is also positional, so the order of the SELECT list below decides which
            ' column each value lands in.
            SQL = SQL & "INSERT #t (" & Space(1) & vbCr
            SQL = SQL & "DT_DOC," & Space(1) & vbCr
            SQL = SQL & "NR_SAT," & Space(1) & vbCr
            SQL = SQL & "NUM_DOC," & Space(1) & vbCr
            SQL = SQL & "COD_MOD," & Space(1) & vbCr
            SQL = SQL & "COD_ITEM," & Space(1) & vbCr
            SQL = SQL & "Descricao," & Space(1) & vbCr
            SQL = SQL & "CFOP," & Space(1) & vbCr
            SQL = SQL & "CST_ICMS," & Space(1) & vbCr
            SQL = SQL & "VL_ITEM," & Space(1) & vbCr
            SQL = SQL & "VL_BC_ICMS," & Space(1) & vbCr
            SQL = SQL & "ALIQ_ICMS," & Space(1) & vbCr
            SQL = SQL & "VL_ICMS," & Space(1) & vbCr
            SQL = SQL & "VL_DOC," & Space(1) & vbCr
            SQL = SQL & "VL_BC_ICMS_CADPROD," & Space(1) & vbCr
            SQL = SQL & "Aliq," & Space(1) & vbCr
            SQL = SQL & "ValorEstorno," & Space(1) & vbCr
            SQL = SQL & "XML_ReducaoBaseICMS," & Space(1) & vbCr
            SQL = SQL & "COD_NCM, " & Space(1) & vbCr
            SQL = SQL & "ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & "NUM_ITEM)" & Space(1) & vbCr
            SQL = SQL & "SELECT" & Space(1) & vbCr
            SQL = SQL & "DT_DOC," & Space(1) & vbCr
            ' Buffer_C100 rows get an empty NR_SAT.
            SQL = SQL & "''," & Space(1) & vbCr
            SQL = SQL & "b.NUM_DOC," & Space(1) & vbCr
            SQL = SQL & "b.COD_MOD," & Space(1) & vbCr
            SQL = SQL & "C170_COD_ITEM," & Space(1) & vbCr
            SQL = SQL & "C170_DESCR_COMPL," & Space(1) & vbCr
            ' The stored CFOP comes from XML_CFOPItem, while the WHERE clause filters on
            ' C170_CFOP.
            SQL = SQL & "XML_CFOPItem," & Space(1) & vbCr
            SQL = SQL & "C170_CST_ICMS," & Space(1) & vbCr
            SQL = SQL & "C170_VL_ITEM," & Space(1) & vbCr
            SQL = SQL & "C170_VL_BC_ICMS," & Space(1) & vbCr
            SQL = SQL & "C170_ALIQ_ICMS," & Space(1) & vbCr
            SQL = SQL & "C170_VL_ICMS," & Space(1) & vbCr
            SQL = SQL & "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr
            ' Example: item 100.00, discount 10.00, freight 5.00, other 2.00 gives a base of
            ' 97.00. Each operand is wrapped in isnull, so a missing amount counts as 0.
            SQL = SQL & "VL_BC_ICMS_CADPROD = (isnull(C170_VL_ITEM,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_OUT_DA,0)), " & Space(1) & vbCr
            ' Because insertion is by position, the aliases Aliquota and VL_ICMS actually fill
            ' Aliq and ValorEstorno, so both start at 0 rather than NULL.
            SQL = SQL & "Aliquota = convert(decimal(12,2),0)," & Space(1) & vbCr
            SQL = SQL & "VL_ICMS = convert(decimal(12,2),0)," & Space(1) & vbCr
            SQL = SQL & "XML_ReducaoBaseICMS," & Space(1) & vbCr
            SQL = SQL & "R200_COD_NCM," & Space(1) & vbCr
            SQL = SQL & "ChaveAcessoNFE = b.CHV_NFE, " & Space(1) & vbCr
            SQL = SQL & "C170_NUM_ITEM " & Space(1) & vbCr
            SQL = SQL & "FROM Buffer_C100 b (NOLOCK) " & Space(1) & vbCr
            ' This fragment also lacks vbCr but ends with a space, which keeps "Produto" and
            ' "Where" apart.
            SQL += "INNER JOIN #ProdutosSefaz s on b.C170_COD_ITEM = s.Produto "
            SQL += "Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += "AND b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL += "AND b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            SQL = SQL & "AND b.Status = 'C' " & Space(1) & vbCr
            SQL = SQL & "AND b.Ind_Oper = '1'" & Space(1) & vbCr
            ' The same CFOP list filters Buffer_C800 further down.
            SQL = SQL & "AND b.C170_CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & vbCr
            ' This branch uses DT_DOC for the day range, built from txtDe and txtAte in the same
            ' way as in the other branch.
            SQL = SQL & "AND DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr
            SQL = SQL & "AND COD_SIT NOT IN ('02', '03', '04', '05')" & Space(1) & vbCr

            ' Stages Buffer_C800 items of eligible products, dated in the chosen days, into
            ' #tAjustesSAT. Each row is tagged COD_MOD '59', with NUM_CFE as its number and
            ' CHV_CFE as its key. VL_DOC and the pricing base are both the plain VL_ITEM, with no
            ' discount or freight adjustment.
            SQL = SQL & " SELECT  " & Space(1) & vbCr
            SQL = SQL & " DT_DOC,  " & Space(1) & vbCr
            SQL = SQL & " NR_SAT,  " & Space(1) & vbCr
            SQL = SQL & " NUM_DOC = NUM_CFE,  " & Space(1) & vbCr
            SQL = SQL & " COD_MOD = '59'," & Space(1) & vbCr
            SQL = SQL & " COD_ITEM_REF_SPED	= COD_ITEM, " & Space(1) & vbCr
            SQL = SQL & " COD_ITEM,  " & Space(1) & vbCr
            SQL = SQL & " Descricao = Descricao,  " & Space(1) & vbCr
            SQL = SQL & " CFOP,  " & Space(1) & vbCr
            SQL = SQL & " CST_ICMS,  " & Space(1) & vbCr
            SQL = SQL & " VL_ITEM,  " & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS,  " & Space(1) & vbCr
            SQL = SQL & " ALIQ_ICMS,  " & Space(1) & vbCr
            SQL = SQL & " VL_ICMS,  " & Space(1) & vbCr
            SQL = SQL & " VL_DOC = VL_ITEM,  " & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS_CADPROD = VL_ITEM,  " & Space(1) & vbCr
            SQL = SQL & " Aliq = convert(decimal(12,2),0),  " & Space(1) & vbCr
            SQL = SQL & " ValorEstorno = convert(decimal(12,2),0),  " & Space(1) & vbCr
            SQL = SQL & " XML_ReducaoBaseICMS = 0,  " & Space(1) & vbCr
            SQL = SQL & " COD_NCM = NCM, " & Space(1) & vbCr
            SQL = SQL & " ChaveAcessoNFE = CHV_CFE, " & Space(1) & vbCr
            ' IDENTITY numbers the staged rows 1, 2, 3 and so on across the whole result, not per
            ' coupon. This is why the E113 comparisons below ignore NUM_ITEM for '59' rows. SQL
            ' Server accepts this function only in SELECT INTO, hence the staging table.
            SQL = SQL & " NUM_ITEM	= identity(int,1,1)" & Space(1) & vbCr
            SQL = SQL & " Into #tAjustesSAT  " & Space(1) & vbCr
            SQL = SQL & " from	Buffer_C800 with (NOLOCK)" & Space(1) & vbCr
            SQL = SQL & " inner JOIN #ProdutosSefaz s on COD_ITEM = s.Produto " & Space(1) & vbCr
            SQL += " where CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            SQL += " and Ano	= " & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += " and Mes	= " & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL = SQL & " and Status = 'C'" & Space(1) & vbCr
            SQL = SQL & " and CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & vbCr
            SQL = SQL & " and COD_SIT NOT IN ('02', '03', '04', '05')" & Space(1) & vbCr
            SQL = SQL & " and DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr

            ' Appends the staged rows to #t after the Buffer_C100 rows, leaving out
            ' COD_ITEM_REF_SPED.
            SQL = SQL & " INSERT #t ( " & Space(1) & vbCr
            SQL = SQL & " DT_DOC, " & Space(1) & vbCr
            SQL = SQL & " NR_SAT, " & Space(1) & vbCr
            SQL = SQL & " NUM_DOC, " & Space(1) & vbCr
            SQL = SQL & " COD_MOD, " & Space(1) & vbCr
            SQL = SQL & " COD_ITEM, " & Space(1) & vbCr
            SQL = SQL & " Descricao, " & Space(1) & vbCr
            SQL = SQL & " CFOP, " & Space(1) & vbCr
            SQL = SQL & " CST_ICMS, " & Space(1) & vbCr
            SQL = SQL & " VL_ITEM, " & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS, " & Space(1) & vbCr
            SQL = SQL & " ALIQ_ICMS, " & Space(1) & vbCr
            SQL = SQL & " VL_ICMS, " & Space(1) & vbCr
            SQL = SQL & " VL_DOC, " & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS_CADPROD, " & Space(1) & vbCr
            SQL = SQL & " Aliq, " & Space(1) & vbCr
            SQL = SQL & " ValorEstorno, " & Space(1) & vbCr
            SQL = SQL & " XML_ReducaoBaseICMS, " & Space(1) & vbCr
            SQL = SQL & " COD_NCM, " & Space(1) & vbCr
            SQL = SQL & " ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & " NUM_ITEM) " & Space(1) & vbCr
            SQL = SQL & " select  DT_DOC, " & Space(1) & vbCr
            SQL = SQL & " NR_SAT, " & Space(1) & vbCr
            SQL = SQL & " NUM_DOC, " & Space(1) & vbCr
            SQL = SQL & " COD_MOD, " & Space(1) & vbCr
            SQL = SQL & " COD_ITEM, " & Space(1) & vbCr
            SQL = SQL & " Descricao, " & Space(1) & vbCr
            SQL = SQL & " CFOP, " & Space(1) & vbCr
            SQL = SQL & " CST_ICMS, " & Space(1) & vbCr
            SQL = SQL & " VL_ITEM, " & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS, " & Space(1) & vbCr
            SQL = SQL & " ALIQ_ICMS, " & Space(1) & vbCr
            SQL = SQL & " VL_ICMS, " & Space(1) & vbCr
            SQL = SQL & " VL_DOC, " & Space(1) & vbCr
            SQL = SQL & " VL_BC_ICMS_CADPROD, " & Space(1) & vbCr
            SQL = SQL & " Aliq, " & Space(1) & vbCr
            SQL = SQL & " ValorEstorno, " & Space(1) & vbCr
            SQL = SQL & " XML_ReducaoBaseICMS, " & Space(1) & vbCr
            SQL = SQL & " COD_NCM, " & Space(1) & vbCr
            SQL = SQL & " ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & " NUM_ITEM" & Space(1) & vbCr
            SQL = SQL & " FROM #tAjustesSAT b" & Space(1) & vbCr

            ' The credit is priced on VL_BC_ICMS_CADPROD. A base of 97.00 at a decimal rate of
            ' 3.00 gives 97 × 0.03 = 2.91.
            SQL = SQL & " Update #t" & Space(1) & vbCr
            SQL = SQL & " Set Aliq = CreditoOutorgado," & Space(1) & vbCr
            SQL = SQL & " ValorEstorno =  VL_BC_ICMS_CADPROD * (CreditoOutorgado/100) " & Space(1) & vbCr
            SQL = SQL & " From #ProdutosSefaz " & Space(1) & vbCr
            SQL = SQL & " Where #t.COD_ITEM = Produto " & Space(1) & vbCr
            ' Rows dated outside the window keep the 0 set at insert. With no adjustment they
            ' produce Diferenca 0 and drop out of the output.
            SQL = SQL & " and DT_DOC between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & vbCr

            SQL = SQL & " CREATE TABLE #final ( " & Space(1) & vbCr
            SQL = SQL & "  DT_DOC smalldatetime, " & Space(1) & vbCr
            SQL = SQL & "  NR_SAT char(20), " & Space(1) & vbCr
            SQL = SQL & "  NUM_DOC int, " & Space(1) & vbCr
            SQL = SQL & "  COD_MOD char(2), " & Space(1) & vbCr
            SQL = SQL & "  COD_ITEM varchar(60), " & Space(1) & vbCr
            SQL = SQL & "  Descricao varchar(100), " & Space(1) & vbCr
            SQL = SQL & "  ValorCadastro decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & "  ValorE113 decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & "  Diferenca decimal(12,2), " & Space(1) & vbCr
            SQL = SQL & "  ChaveAcessoNFE char(44), " & Space(1) & vbCr
            SQL = SQL & "  NUM_ITEM int) " & Space(1) & vbCr
            ' First case: computed items with no matching adjustment.
            SQL = SQL & " Insert #final (DT_DOC, " & Space(1) & vbCr
            SQL = SQL & "  NR_SAT, " & Space(1) & vbCr
            SQL = SQL & "  NUM_DOC, " & Space(1) & vbCr
            SQL = SQL & "  COD_MOD, " & Space(1) & vbCr
            SQL = SQL & "  COD_ITEM, " & Space(1) & vbCr
            SQL = SQL & "  Descricao, " & Space(1) & vbCr
            SQL = SQL & "  ValorCadastro, " & Space(1) & vbCr
            SQL = SQL & "  ValorE113, " & Space(1) & vbCr
            SQL = SQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & "  NUM_ITEM)" & Space(1) & vbCr
            SQL = SQL & "  SELECT  DT_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,NR_SAT	" & Space(1) & vbCr
            SQL = SQL & " ,NUM_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,COD_MOD	" & Space(1) & vbCr
            SQL = SQL & " ,COD_ITEM" & Space(1) & vbCr
            SQL = SQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            SQL = SQL & " ,ValorCadastro = ValorEstorno" & Space(1) & vbCr
            SQL = SQL & " ,ValorE113 = convert(decimal(12,2),0)" & Space(1) & vbCr
            SQL = SQL & " ,ChaveAcessoNFE" & Space(1) & vbCr
            SQL = SQL & " ,NUM_ITEM" & Space(1) & vbCr
            SQL = SQL & " from #t" & Space(1) & vbCr
            SQL = SQL & " where   not exists (select 1 from E113" & Space(1) & vbCr
            SQL += " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            SQL = SQL & " and ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            SQL = SQL & " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            ' For '59' rows this compares e113.NUM_ITEM with itself, which is true whenever it is
            ' not NULL. Only the key and item code are matched for those rows; every other row
            ' must match its exact item number.
            SQL = SQL & " and e113.NUM_ITEM = case when COD_MOD = '59' then e113.NUM_ITEM else #t.NUM_ITEM end" & Space(1) & vbCr
            SQL = SQL & " and OrigemTela ='18')" & Space(1) & vbCr

            ' Second case: adjustments with ind_oper '1' for which #t has no row with the same key
            ' and item code, whatever the item number.
            SQL = SQL & " Insert #final (DT_DOC," & Space(1) & vbCr
            SQL = SQL & "  NR_SAT," & Space(1) & vbCr
            SQL = SQL & "  NUM_DOC," & Space(1) & vbCr
            SQL = SQL & "  COD_MOD," & Space(1) & vbCr
            SQL = SQL & "  COD_ITEM," & Space(1) & vbCr
            SQL = SQL & "  Descricao," & Space(1) & vbCr
            SQL = SQL & "  ValorCadastro," & Space(1) & vbCr
            SQL = SQL & "  ValorE113," & Space(1) & vbCr
            SQL = SQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & "  NUM_ITEM)" & Space(1) & vbCr
            SQL = SQL & " SELECT  DT_DOC	" & Space(1) & vbCr
            '   Conforme ID 79691 não haverá SAT
            SQL = SQL & " ,NR_SAT	=''" & Space(1) & vbCr
            SQL = SQL & " ,NUM_DOC	" & Space(1) & vbCr
            SQL = SQL & " ,COD_MOD	" & Space(1) & vbCr
            SQL = SQL & " ,COD_ITEM	" & Space(1) & vbCr
            SQL = SQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            SQL = SQL & " ,ValorCadastro = convert(decimal(12,2),0)" & Space(1) & vbCr
            SQL = SQL & " ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            SQL = SQL & " ,ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            SQL = SQL & " ,NUM_ITEM" & Space(1) & vbCr
            SQL = SQL & " from E113 with (NOLOCK)"
            SQL += " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            SQL = SQL & " and OrigemTela ='18'" & Space(1) & vbCr
            SQL = SQL & " and ind_oper ='1'" & Space(1) & vbCr
            SQL = SQL & " and not exists (select 1 from #t" & Space(1) & vbCr
            SQL = SQL & " Where ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            SQL = SQL & " and #t.COD_ITEM = e113.COD_ITEM)" & Space(1) & vbCr

            ' Third case: matched pairs whose values differ, using the same item-number rule as
            ' the first case.
            SQL = SQL & " Insert #final (DT_DOC,  " & Space(1) & vbCr
            SQL = SQL & "   NR_SAT,  " & Space(1) & vbCr
            SQL = SQL & "   NUM_DOC,  " & Space(1) & vbCr
            SQL = SQL & "   COD_MOD,  " & Space(1) & vbCr
            SQL = SQL & "   COD_ITEM,  " & Space(1) & vbCr
            SQL = SQL & "   Descricao,  " & Space(1) & vbCr
            SQL = SQL & "   ValorCadastro,  " & Space(1) & vbCr
            SQL = SQL & "   ValorE113,  " & Space(1) & vbCr
            SQL = SQL & "   ChaveAcessoNFE," & Space(1) & vbCr
            SQL = SQL & "   NUM_ITEM) " & Space(1) & vbCr
            SQL = SQL & " SELECT  #t.DT_DOC	 " & Space(1) & vbCr
            SQL = SQL & "  ,NR_SAT	 " & Space(1) & vbCr
            SQL = SQL & "  ,#t.NUM_DOC	 " & Space(1) & vbCr
            SQL = SQL & "  ,#t.COD_MOD	 " & Space(1) & vbCr
            SQL = SQL & "  ,#t.COD_ITEM " & Space(1) & vbCr
            SQL = SQL & "  ,Descricao = convert(varchar(120),'')	 " & Space(1) & vbCr
            SQL = SQL & "  ,ValorCadastro = ValorEstorno " & Space(1) & vbCr
            SQL = SQL & "  ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            SQL = SQL & "  ,ChaveAcessoNFE " & Space(1) & vbCr
            SQL = SQL & "  ,#t.NUM_ITEM" & Space(1) & vbCr
            SQL = SQL & "  from #t , E113 (NOLOCK)" & Space(1) & vbCr
            SQL += "  where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            SQL += "  and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            SQL += "  and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            SQL = SQL & "  and ChaveAcessoNFE = CHV_DOC " & Space(1) & vbCr
            SQL = SQL & "  and #t.COD_ITEM = e113.COD_ITEM " & Space(1) & vbCr
            ' As in the test above, a '59' row pairs with every E113 row of the same key and item.
            ' A line whose value some adjustment of that item carries, and an adjustment whose
            ' value some line carries, are accounted for and left out, so a coupon with the same
            ' item on two lines, each declared, gives no #final row.
            SQL = SQL & "  and e113.NUM_ITEM = case when #t.COD_MOD = '59' then e113.NUM_ITEM else #t.NUM_ITEM end" & Space(1) & vbCr
            SQL = SQL & "  and OrigemTela ='18'" & Space(1) & vbCr
            SQL = SQL & "  and #t.ValorEstorno <> e113.VL_AJ_ITEM" & Space(1) & vbCr
            ' For rows other than '59' the first operand is true, so the value inequality on the
            ' line above decides alone. For '59' rows, both NOT EXISTS subqueries must hold as
            ' well.
            SQL = SQL & "  and (#t.COD_MOD <> '59' or (not exists (select 1 from E113 x (NOLOCK) where x.Ano = e113.Ano and x.Mes = e113.Mes and x.CaixaEntrada = e113.CaixaEntrada and x.OrigemTela = '18' and x.CHV_DOC = e113.CHV_DOC and x.COD_ITEM = e113.COD_ITEM and x.VL_AJ_ITEM = #t.ValorEstorno)" & Space(1) & vbCr
            SQL = SQL & "  and not exists (select 1 from #t y where y.ChaveAcessoNFE = e113.CHV_DOC and y.COD_ITEM = e113.COD_ITEM and y.ValorEstorno = e113.VL_AJ_ITEM)))" & Space(1) & vbCr

            ' As in the other branch, the sign tells whether the computed value or the declared
            ' adjustment is larger.
            SQL = SQL & " Update #final" & Space(1) & vbCr
            SQL = SQL & " Set  Diferenca = ValorCadastro - ValorE113" & Space(1) & vbCr

            SQL = SQL & " Update #final" & Space(1) & vbCr
            SQL = SQL & " Set  Descricao = p.descricao" & Space(1) & vbCr
            SQL = SQL & " from produtos p (NOLOCK)" & Space(1) & vbCr
            SQL = SQL & " where cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            SQL = SQL & " and COD_ITEM = Produto" & Space(1) & vbCr

            ' Returns the mismatches ordered by item code. Zero and NULL differences are excluded.
            SQL = SQL & " select * " & Space(1) & vbCr
            SQL = SQL & "from #final" & Space(1) & vbCr
            SQL = SQL & " where Diferenca <> 0" & Space(1) & vbCr
            SQL = SQL & " ORDER BY COD_ITEM" & Space(1) & vbCr

            SQL = SQL & " SELECT DISTINCT" & Space(1) & vbCr
            SQL = SQL & " #final.DT_DOC,	 " & Space(1) & vbCr
            SQL = SQL & " #final.NR_SAT,	 " & Space(1) & vbCr
            SQL = SQL & " #final.NUM_DOC, " & Space(1) & vbCr
            SQL = SQL & " #final.COD_MOD, " & Space(1) & vbCr
            SQL = SQL & " #final.ChaveAcessoNFE " & Space(1) & vbCr
            SQL = SQL & " INTO #final2 from #final " & Space(1) & vbCr
        End If
        ' Hands the finished batch and the connection string to PopularGrid. The temporary tables
        ' are created and read inside this one string, so every step must remain part of the same
        ' batch.
        PopularGrid(SQL, ConnectionStringSPED)


    End Sub

End Class
