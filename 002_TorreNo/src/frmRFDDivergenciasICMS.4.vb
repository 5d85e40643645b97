Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmRFDDivergenciasICMS
    Inherits Form

#Region "Divergências de ICMS"


    ''' <summary>
    ''' Builds one T-SQL batch comparing the presumed credit expected from product registrations
    ''' with the origin-18 E113 adjustments for the chosen month and day range. It shows the result
    ''' in the grid and then opens the report. Purchases and sales use different sources and
    ''' matching rules.
    ''' </summary>
    Private Sub DivergenciaCreditoOutorgado()
        ' Month and year are kept as zero-padded text, e.g. month 3 becomes "03". They are
        ' compared with the Ano and Mes columns as quoted strings and joined into day/month/year
        ' strings for SQLDate.
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim sSQL As String = ""

        ' Only the text "Entrada" takes the purchase branch; any other selection, including an
        ' empty one, builds the sales query.
        If cmbTipoDocumento.Text.Trim = "Entrada" Then
            ' Every fragment ends in a space and a carriage return so keywords from consecutive
            ' fragments never run together. All statements go to the server as one batch, so later
            ' statements can read the temporary tables created earlier.
            sSQL = "  CREATE TABLE #t (" & Space(1) & vbCr
            sSQL &= " DT_DOC smalldatetime," & Space(1) & vbCr
            sSQL &= " DT_E_S smalldatetime," & Space(1) & vbCr
            sSQL &= " NUM_DOC int," & Space(1) & vbCr
            sSQL &= " COD_PART char(14)," & Space(1) & vbCr
            sSQL &= " RazaoSocial varchar(255)," & Space(1) & vbCr
            sSQL &= " Atividade char(1)," & Space(1) & vbCr
            sSQL &= " COD_MOD char(2)," & Space(1) & vbCr
            sSQL &= " COD_ITEM varchar(60)," & Space(1) & vbCr
            sSQL &= " Descricao varchar(100)," & Space(1) & vbCr
            sSQL &= " CFOP char(4)," & Space(1) & vbCr
            sSQL &= " XML_CST_ICMS char(3)," & Space(1) & vbCr
            sSQL &= " VL_ITEM decimal(12,2)," & Space(1) & vbCr
            sSQL &= " XML_VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            sSQL &= " XML_ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            sSQL &= " XML_ALIQ_REDUC decimal(12,2), " & Space(1) & vbCr
            sSQL &= " XML_VL_ICMS decimal(12,2)," & Space(1) & vbCr
            sSQL &= " VL_DOC decimal(12,2)," & Space(1) & vbCr
            sSQL &= " CST_ICMS char(3)," & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            sSQL &= " ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            sSQL &= " VL_ICMS decimal(12,2)," & Space(1) & vbCr
            sSQL &= " Aliq decimal (12,2), " & Space(1) & vbCr
            sSQL &= " ValorEstorno decimal (12,2), " & Space(1) & vbCr
            sSQL &= " Diferenca decimal(12,2)," & Space(1) & vbCr
            sSQL &= " COD_NCM char(60)," & Space(1) & vbCr
            sSQL &= " ChaveAcessoNFE char(44)," & Space(1) & vbCr
            sSQL &= " NUM_ITEM int) " & Space(1) & vbCr

            ' Products of this state with a positive presumed credit under article '22',
            ' optionally narrowed by activity. Every later join uses this table, so a product
            ' absent from it never appears on the ledger side.
            sSQL &= "Select Produto, CreditoOutorgado " & Space(1) & vbCr
            sSQL &= " into #ProdutosSefaz " & Space(1) & vbCr
            sSQL &= " from ProdutosSefaz s (NOLOCK)" & Space(1) & vbCr
            sSQL &= " Where UF = " & Funcoes.aspas(UF) & Space(1) & vbCr
            ' The same fixed cnpjcpfMandatorio value filters ProdutosSefaz here and produtos when
            ' descriptions are filled in; change them together.
            sSQL &= " and cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            sSQL &= " and s.CreditoOutorgado	> 0 " & Space(1) & vbCr
            sSQL &= " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & vbCr
            ' The returned fragment is appended as is, so it must carry its own leading connector
            ' or be empty.
            sSQL &= Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & vbCr
            sSQL &= " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S") & " between VigenciaInicio and VigenciaFinal" & Space(1) & vbCr
            ' The first day of the month must fall inside both the product's own validity and the
            ' configured window. If it falls outside the configured window, #ProdutosSefaz is
            ' empty and no item reaches #t. Every origin-18 adjustment of the month then shows as
            ' a negative difference.
            sSQL &= " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S") & " between " & Funcoes.SQLDate(CStr(VigenciaInicialCreditoOutorgado), "S") & _
                 " and " & Funcoes.SQLDate(CStr(VigenciaFinalCreditoOutorgado), "S") & Space(1) & vbCr
            ' Atividade, Aliq and ValorEstorno are left out and stay null until the updates below
            ' fill them.
            sSQL &= "INSERT #t (" & Space(1) & vbCr
            sSQL &= "DT_DOC," & Space(1) & vbCr
            sSQL &= "DT_E_S," & Space(1) & vbCr
            sSQL &= "NUM_DOC," & Space(1) & vbCr
            sSQL &= "COD_PART," & Space(1) & vbCr
            sSQL &= "RazaoSocial," & Space(1) & vbCr
            sSQL &= "COD_MOD," & Space(1) & vbCr
            sSQL &= "COD_ITEM," & Space(1) & vbCr
            sSQL &= "Descricao," & Space(1) & vbCr
            sSQL &= "CFOP," & Space(1) & vbCr
            sSQL &= "XML_CST_ICMS," & Space(1) & vbCr
            sSQL &= "VL_ITEM," & Space(1) & vbCr
            sSQL &= "XML_VL_BC_ICMS," & Space(1) & vbCr
            sSQL &= "XML_ALIQ_ICMS," & Space(1) & vbCr
            sSQL &= "XML_ALIQ_REDUC," & Space(1) & vbCr
            sSQL &= "XML_VL_ICMS," & Space(1) & vbCr
            sSQL &= "VL_DOC," & Space(1) & vbCr
            sSQL &= "CST_ICMS," & Space(1) & vbCr
            sSQL &= "VL_BC_ICMS," & Space(1) & vbCr
            sSQL &= "ALIQ_ICMS," & Space(1) & vbCr
            sSQL &= "VL_ICMS," & Space(1) & vbCr
            sSQL &= "Diferenca," & Space(1) & vbCr
            sSQL &= "COD_NCM," & Space(1) & vbCr
            sSQL &= "ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= "NUM_ITEM) " & Space(1) & vbCr
            sSQL &= "SELECT" & Space(1) & vbCr
            sSQL &= "DT_DOC," & Space(1) & vbCr
            sSQL &= "DT_E_S," & Space(1) & vbCr
            sSQL &= "b.NUM_DOC," & Space(1) & vbCr
            sSQL &= "b.COD_PART," & Space(1) & vbCr
            sSQL &= "b.R150_PART_NOME," & Space(1) & vbCr
            sSQL &= "b.COD_MOD," & Space(1) & vbCr
            sSQL &= "C170_COD_ITEM," & Space(1) & vbCr
            sSQL &= "C170_DESCR_COMPL," & Space(1) & vbCr
            sSQL &= "C170_CFOP," & Space(1) & vbCr
            sSQL &= "XMLCST_ICMS," & Space(1) & vbCr
            sSQL &= "C170_VL_ITEM," & Space(1) & vbCr
            sSQL &= "i.ValorBaseICMS," & Space(1) & vbCr
            sSQL &= "i.ICMS," & Space(1) & vbCr
            sSQL &= "i.ReducaoBaseICMS," & Space(1) & vbCr
            sSQL &= "i.ValorICMS," & Space(1) & vbCr
            ' Per-item document value: C170_VL_ITEM minus vICMSDeson and C170_VL_DESC, plus the
            ' freight, insurance, other, II, ICMS-ST, FCP-ST, returned IPI and IPI columns. Each
            ' null part counts as 0. Example: item 100.00, discount 10.00 and freight 5.00 give
            ' 95.00.
            sSQL &= "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr
            sSQL &= "C170_CST_ICMS," & Space(1) & vbCr
            sSQL &= "C170_VL_BC_ICMS, " & Space(1) & vbCr
            sSQL &= "C170_ALIQ_ICMS ," & Space(1) & vbCr
            sSQL &= "C170_VL_ICMS ," & Space(1) & vbCr
            sSQL &= "Diferenca = convert(decimal(12,2),0), " & Space(1) & vbCr
            sSQL &= "COD_NCM = R200_COD_NCM, " & Space(1) & vbCr
            sSQL &= "ChaveAcessoNFE = CHV_NFE, " & Space(1) & vbCr
            sSQL &= "C170_NUM_ITEM " & Space(1) & vbCr
            ' Comma joins: every link lives in the WHERE clause. Participante is tied only by the
            ' emitter's document, so an item whose emitter has no Participante row drops out. Each
            ' matching Participante or #ProdutosSefaz row repeats the item.
            sSQL &= " FROM Buffer_C100 b WITH (NOLOCK) , #ProdutosSefaz s ,RFDNota1 n WITH (NOLOCK), RFDNota1Item i WITH (NOLOCK),Participante p WITH (NOLOCK)" & Space(1) & vbCr
            sSQL &= " Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
            sSQL &= " and b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
            sSQL &= " and b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            sSQL &= " and b.CaixaEntrada = n.CaixaEntrada " & Space(1) & vbCr
            sSQL &= " and b.IND_OPER =  '0'" & Space(1) & vbCr
            sSQL &= " AND b.Status = 'C' " & Space(1) & vbCr
            sSQL &= " and n.CNPJCPFEmitente =  p.cnpjcpf" & Space(1) & vbCr
            sSQL &= " and b.C170_COD_ITEM = s.Produto" & Space(1) & vbCr
            sSQL &= " AND n.Numero	= i.Numero" & Space(1) & vbCr
            sSQL &= " and n.Serie		= i.Serie " & Space(1) & vbCr
            sSQL &= " and n.CaixaEntrada = i.CaixaEntrada" & Space(1) & vbCr
            sSQL &= " and n.CNPJCPFEmitente = i.CNPJCPFEmitente " & Space(1) & vbCr
            sSQL &= " and b.CHV_NFE = n.ChaveAcessoNFE" & Space(1) & vbCr
            sSQL &= " and b.C170_NUM_ITEM = i.Sequencial " & Space(1) & vbCr
            sSQL &= " AND b.C170_CFOP <> '1403'" & Space(1) & vbCr
            ' Purchases are limited by entry date DT_E_S; sales use DT_DOC. txtDe and txtAte
            ' supply only the day, so the range never leaves the chosen month.
            sSQL &= " AND DT_E_S between " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S") & Space(1) & vbCr
            sSQL &= " AND  COD_SIT NOT IN ('02', '03')" & Space(1) & vbCr

            ' Difference between the ICMS read from the XML item and the ICMS declared on the
            ' ledger item.
            sSQL &= " Update #t" & Space(1) & vbCr
            sSQL &= " Set Diferenca = XML_VL_ICMS - VL_ICMS  " & Space(1) & vbCr

            ' Participants are matched by COD_PART against cnpjcpf; without a match Atividade
            ' stays null.
            sSQL &= " Update #t" & Space(1) & vbCr
            sSQL &= " Set Atividade = Ativ39ICMS " & Space(1) & vbCr
            sSQL &= " From Participante " & Space(1) & vbCr
            sSQL &= " Where COD_PART = cnpjcpf" & Space(1) & vbCr

            ' Credit = base × rate / 100, stored as decimal(12,2). Example: base 1000.00 with
            ' CreditoOutorgado 3 gives 30.00. Items dated outside the configured window keep a
            ' null ValorEstorno, which becomes a null Diferenca and is dropped by the final
            ' Diferenca <> 0 filter.
            sSQL &= " Update #t" & Space(1) & vbCr
            sSQL &= " Set Aliq = CreditoOutorgado," & Space(1) & vbCr
            sSQL &= " ValorEstorno =  VL_BC_ICMS * (CreditoOutorgado/100) " & Space(1) & vbCr
            sSQL &= " From #ProdutosSefaz " & Space(1) & vbCr
            sSQL &= " Where #t.COD_ITEM = Produto " & Space(1) & vbCr
            ' This per-document check uses the same window. So in a month that starts inside it, a
            ' document dated after VigenciaFinalCreditoOutorgado still gets no credit.
            sSQL &= " and DT_DOC between " & Funcoes.SQLDate(CStr(VigenciaInicialCreditoOutorgado), "S") & " and " & Funcoes.SQLDate(CStr(VigenciaFinalCreditoOutorgado), "S") & Space(1) & vbCr

            ' In this branch an item present both in #t and in E113 produces no row, whatever its
            ' two values; only items missing on one side reach the result. The sales branch also
            ' adds matched pairs whose values differ.
            sSQL &= " CREATE TABLE #final ( " & Space(1) & vbCr
            sSQL &= "  DT_DOC smalldatetime, " & Space(1) & vbCr
            sSQL &= "  NUM_DOC int, " & Space(1) & vbCr
            sSQL &= "  COD_MOD char(2), " & Space(1) & vbCr
            sSQL &= "  COD_ITEM varchar(60), " & Space(1) & vbCr
            sSQL &= "  Descricao varchar(100), " & Space(1) & vbCr
            sSQL &= "  ValorCadastro decimal(12,2), " & Space(1) & vbCr
            sSQL &= "  ValorE113 decimal(12,2), " & Space(1) & vbCr
            sSQL &= "  Diferenca decimal(12,2), " & Space(1) & vbCr
            sSQL &= "  ChaveAcessoNFE char(44), " & Space(1) & vbCr
            sSQL &= "  ValorEstorno decimal (12,2), " & Space(1) & vbCr
            sSQL &= "  NUM_ITEM int)" & Space(1) & vbCr
            sSQL &= " Insert #final (DT_DOC, " & Space(1) & vbCr
            sSQL &= "  NUM_DOC, " & Space(1) & vbCr
            sSQL &= "  COD_MOD, " & Space(1) & vbCr
            sSQL &= "  COD_ITEM, " & Space(1) & vbCr
            sSQL &= "  Descricao, " & Space(1) & vbCr
            sSQL &= "  ValorCadastro, " & Space(1) & vbCr
            sSQL &= "  ValorE113, " & Space(1) & vbCr
            sSQL &= "  ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= "  NUM_ITEM)" & Space(1) & vbCr
            sSQL &= "  SELECT  DT_DOC	" & Space(1) & vbCr
            sSQL &= " ,NUM_DOC	" & Space(1) & vbCr
            sSQL &= " ,COD_MOD	" & Space(1) & vbCr
            sSQL &= " ,COD_ITEM" & Space(1) & vbCr
            sSQL &= " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            sSQL &= " ,ValorCadastro = ValorEstorno" & Space(1) & vbCr
            sSQL &= " ,ValorE113 = convert(decimal(12,2),0)" & Space(1) & vbCr
            sSQL &= " ,ChaveAcessoNFE" & Space(1) & vbCr
            sSQL &= " ,NUM_ITEM" & Space(1) & vbCr
            sSQL &= " from #t" & Space(1) & vbCr
            ' Ledger items match an adjustment by access key, product and item number, for the
            ' same period, CaixaEntrada and screen origin '18'.
            sSQL &= " where  " & Space(1) & "not exists (select 1 from E113" & Space(1) & vbCr
            sSQL &= " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            sSQL &= " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            sSQL &= " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            sSQL &= " and ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            sSQL &= " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            sSQL &= " and #t.NUM_ITEM = e113.NUM_ITEM" & Space(1) & vbCr
            sSQL &= " and OrigemTela ='18')" & Space(1) & vbCr
            sSQL &= " Insert #final (DT_DOC," & Space(1) & vbCr
            sSQL &= "  NUM_DOC," & Space(1) & vbCr
            sSQL &= "  COD_MOD," & Space(1) & vbCr
            sSQL &= "  COD_ITEM," & Space(1) & vbCr
            sSQL &= "  Descricao," & Space(1) & vbCr
            sSQL &= "  ValorCadastro," & Space(1) & vbCr
            sSQL &= "  ValorE113," & Space(1) & vbCr
            sSQL &= "  ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= "  NUM_ITEM)" & Space(1) & vbCr
            sSQL &= " SELECT  DT_DOC	" & Space(1) & vbCr
            sSQL &= " ,NUM_DOC	" & Space(1) & vbCr
            sSQL &= " ,COD_MOD	" & Space(1) & vbCr
            sSQL &= " ,COD_ITEM	" & Space(1) & vbCr
            sSQL &= " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            sSQL &= " ,ValorCadastro = convert(decimal(12,2),0)" & Space(1) & vbCr
            sSQL &= " ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            sSQL &= " ,ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            sSQL &= " ,NUM_ITEM = NUM_ITEM" & Space(1) & vbCr
            ' This fragment has no trailing separator; it relies on the next one starting with a
            ' space.
            sSQL &= " from E113 WITH (NOLOCK)"
            sSQL &= " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            sSQL &= " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            sSQL &= " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            sSQL &= " and OrigemTela ='18'" & Space(1) & vbCr
            sSQL &= " and ind_oper ='0'" & Space(1) & vbCr
            sSQL &= " and not exists (select 1 from #t" & Space(1) & vbCr
            sSQL &= " Where ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            sSQL &= " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            sSQL &= " and #t.NUM_ITEM = e113.NUM_ITEM)" & Space(1) & vbCr
            ' Expected credit minus declared adjustment. Example: 30.00 expected and 25.00
            ' declared give 5.00. An item without an adjustment shows its full credit, and an
            ' adjustment without an item shows its value negated.
            sSQL &= " Update #final" & Space(1) & vbCr
            sSQL &= " Set  Diferenca = ValorCadastro - ValorE113" & Space(1) & vbCr
            ' Rows whose product has no produtos record keep the empty description.
            sSQL &= " Update #final" & Space(1) & vbCr
            sSQL &= " Set  Descricao = p.descricao" & Space(1) & vbCr
            sSQL &= " from produtos p (NOLOCK)" & Space(1) & vbCr
            sSQL &= " where cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            sSQL &= " and COD_ITEM = Produto" & Space(1) & vbCr
            sSQL &= " select * " & Space(1) & vbCr
            sSQL &= " from #final" & Space(1) & vbCr
            sSQL &= " where Diferenca <> 0" & Space(1) & vbCr
            sSQL &= " ORDER BY COD_ITEM"

        Else
            sSQL = "  CREATE TABLE #t (" & Space(1) & vbCr
            sSQL &= " DT_DOC smalldatetime," & Space(1) & vbCr
            sSQL &= " NR_SAT char(20)," & Space(1) & vbCr
            sSQL &= " NUM_DOC int," & Space(1) & vbCr
            sSQL &= " COD_MOD char(2)," & Space(1) & vbCr
            sSQL &= " COD_ITEM varchar(60)," & Space(1) & vbCr
            sSQL &= " Descricao varchar(100)," & Space(1) & vbCr
            sSQL &= " CFOP char(4)," & Space(1) & vbCr
            sSQL &= " CST_ICMS char(3)," & Space(1) & vbCr
            sSQL &= " VL_ITEM decimal(12,2)," & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            sSQL &= " ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            sSQL &= " VL_ICMS decimal(12,2)," & Space(1) & vbCr
            sSQL &= " VL_DOC decimal(12,2)," & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS_CADPROD decimal(12,2), " & Space(1) & vbCr
            sSQL &= " Aliq decimal(5,2)," & Space(1) & vbCr
            sSQL &= " ValorEstorno decimal(12,2)," & Space(1) & vbCr
            sSQL &= " XML_ReducaoBaseICMS decimal(12,2)," & Space(1) & vbCr
            sSQL &= " COD_NCM char(60)," & Space(1) & vbCr
            sSQL &= " ChaveAcessoNFE char(44)," & Space(1) & vbCr
            sSQL &= " NUM_ITEM int)" & Space(1) & vbCr

            sSQL &= "Select Produto, CreditoOutorgado " & Space(1) & vbCr
            sSQL &= " into #ProdutosSefaz " & Space(1) & vbCr
            sSQL &= " from ProdutosSefaz s (NOLOCK)" & Space(1) & vbCr
            sSQL &= " Where UF = " & Funcoes.aspas(UF) & Space(1) & vbCr
            sSQL &= " and cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            sSQL &= " and s.CreditoOutorgado	> 0 " & Space(1) & vbCr
            sSQL &= " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & vbCr
            sSQL &= Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & vbCr
            sSQL &= " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S") & " between VigenciaInicio and VigenciaFinal" & Space(1) & vbCr
            sSQL &= " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S") & " between " & Funcoes.SQLDate(CStr(VigenciaInicialCreditoOutorgado), "S") & _
                   " and " & Funcoes.SQLDate(CStr(VigenciaFinalCreditoOutorgado), "S") & Space(1) & vbCr
            sSQL &= "INSERT #t (" & Space(1) & vbCr
            sSQL &= "DT_DOC," & Space(1) & vbCr
            sSQL &= "NR_SAT," & Space(1) & vbCr
            sSQL &= "NUM_DOC," & Space(1) & vbCr
            sSQL &= "COD_MOD," & Space(1) & vbCr
            sSQL &= "COD_ITEM," & Space(1) & vbCr
            sSQL &= "Descricao," & Space(1) & vbCr
            sSQL &= "CFOP," & Space(1) & vbCr
            sSQL &= "CST_ICMS," & Space(1) & vbCr
            sSQL &= "VL_ITEM," & Space(1) & vbCr
            sSQL &= "VL_BC_ICMS," & Space(1) & vbCr
            sSQL &= "ALIQ_ICMS," & Space(1) & vbCr
            sSQL &= "VL_ICMS," & Space(1) & vbCr
            sSQL &= "VL_DOC," & Space(1) & vbCr
            sSQL &= "VL_BC_ICMS_CADPROD," & Space(1) & vbCr
            sSQL &= "Aliq," & Space(1) & vbCr
            sSQL &= "ValorEstorno," & Space(1) & vbCr
            sSQL &= "XML_ReducaoBaseICMS," & Space(1) & vbCr
            sSQL &= "COD_NCM, " & Space(1) & vbCr
            sSQL &= "ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= "NUM_ITEM)" & Space(1) & vbCr
            sSQL &= "SELECT" & Space(1) & vbCr
            sSQL &= "DT_DOC," & Space(1) & vbCr
            sSQL &= "''," & Space(1) & vbCr
            sSQL &= "b.NUM_DOC," & Space(1) & vbCr
            sSQL &= "b.COD_MOD," & Space(1) & vbCr
            sSQL &= "C170_COD_ITEM," & Space(1) & vbCr
            sSQL &= "C170_DESCR_COMPL," & Space(1) & vbCr
            sSQL &= "XML_CFOPItem," & Space(1) & vbCr
            sSQL &= "C170_CST_ICMS," & Space(1) & vbCr
            sSQL &= "C170_VL_ITEM," & Space(1) & vbCr
            sSQL &= "C170_VL_BC_ICMS," & Space(1) & vbCr
            sSQL &= "C170_ALIQ_ICMS," & Space(1) & vbCr
            sSQL &= "C170_VL_ICMS," & Space(1) & vbCr
            sSQL &= "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr
            ' No isnull here, unlike VL_DOC. A null discount, freight or other-expense value makes
            ' the base null, and the credit computed from it is null too. Example: item 200.00,
            ' discount 20.00, freight 10.00 and other 0 give 190.00.
            sSQL &= "VL_BC_ICMS_CADPROD = (C170_VL_ITEM - C170_VL_DESC + C170_VL_FRT + C170_VL_OUT_DA), " & Space(1) & vbCr
            ' INSERT matches columns by position, not alias. So this value lands in Aliq, and the
            ' next one, aliased VL_ICMS, lands in ValorEstorno. VL_ICMS itself already got
            ' C170_VL_ICMS. Both start at 0, so NF-e rows outside the credit window keep a zero
            ' ValorEstorno rather than null.
            sSQL &= "Aliquota = convert(decimal(12,2),0)," & Space(1) & vbCr
            sSQL &= "VL_ICMS = convert(decimal(12,2),0)," & Space(1) & vbCr
            sSQL &= "XML_ReducaoBaseICMS," & Space(1) & vbCr
            sSQL &= "R200_COD_NCM," & Space(1) & vbCr
            sSQL &= "ChaveAcessoNFE = b.CHV_NFE, " & Space(1) & vbCr
            sSQL &= "C170_NUM_ITEM " & Space(1) & vbCr
            sSQL &= "FROM Buffer_C100 b (NOLOCK) " & Space(1) & vbCr

            sSQL &= "INNER JOIN #ProdutosSefaz s on b.C170_COD_ITEM = s.Produto "
            sSQL &= "Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
            sSQL &= "AND b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
            sSQL &= "AND b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            sSQL &= "AND b.Status = 'C' " & Space(1) & vbCr
            sSQL &= "AND b.Ind_Oper = '1'" & Space(1) & vbCr
            sSQL &= "AND b.C170_CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & vbCr
            sSQL &= "AND DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S") & Space(1) & vbCr
            sSQL &= "AND COD_SIT NOT IN ('02', '03', '04', '05')" & Space(1) & vbCr

            ' Coupon items are filtered by month only; txtDe and txtAte don't limit them as they
            ' limit the NF-e rows. Their credit base is VL_ITEM alone.
            sSQL &= " SELECT  " & Space(1) & vbCr
            sSQL &= " DT_DOC,  " & Space(1) & vbCr
            sSQL &= " NR_SAT,  " & Space(1) & vbCr
            sSQL &= " NUM_DOC = NUM_CFE,  " & Space(1) & vbCr
            sSQL &= " COD_MOD = '59'," & Space(1) & vbCr
            sSQL &= " COD_ITEM_REF_SPED	= COD_ITEM, " & Space(1) & vbCr
            sSQL &= " COD_ITEM,  " & Space(1) & vbCr
            sSQL &= " Descricao = Descricao,  " & Space(1) & vbCr
            sSQL &= " CFOP,  " & Space(1) & vbCr
            sSQL &= " CST_ICMS,  " & Space(1) & vbCr
            sSQL &= " VL_ITEM,  " & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS,  " & Space(1) & vbCr
            sSQL &= " ALIQ_ICMS,  " & Space(1) & vbCr
            sSQL &= " VL_ICMS,  " & Space(1) & vbCr
            sSQL &= " VL_DOC = VL_ITEM,  " & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS_CADPROD = VL_ITEM,  " & Space(1) & vbCr
            sSQL &= " Aliq = convert(decimal(12,2),0),  " & Space(1) & vbCr
            sSQL &= " ValorEstorno = convert(decimal(12,2),0),  " & Space(1) & vbCr
            sSQL &= " XML_ReducaoBaseICMS = 0,  " & Space(1) & vbCr
            sSQL &= " COD_NCM = NCM, " & Space(1) & vbCr
            sSQL &= " ChaveAcessoNFE = CHV_CFE, " & Space(1) & vbCr
            ' IDENTITY numbers the coupon rows 1, 2, 3 in the order SELECT INTO writes them, so
            ' NUM_ITEM is not the coupon's own item number. That is why the E113 matches below
            ' skip NUM_ITEM for model 59.
            sSQL &= " NUM_ITEM	= identity(int,1,1)" & Space(1) & vbCr
            sSQL &= " Into #tAjustesSAT  " & Space(1) & vbCr
            sSQL &= " from	Buffer_C800 with (NOLOCK)" & Space(1) & vbCr
            sSQL &= " inner JOIN #ProdutosSefaz s on COD_ITEM = s.Produto " & Space(1) & vbCr
            sSQL &= " where CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            sSQL &= " and Ano	= " & Funcoes.aspas(Ano) & Space(1) & vbCr
            sSQL &= " and Mes	= " & Funcoes.aspas(Mes) & Space(1) & vbCr
            sSQL &= " and Status = 'C'" & Space(1) & vbCr
            sSQL &= " and CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & vbCr
            sSQL &= " and COD_SIT NOT IN ('02', '03', '04', '05')" & Space(1) & vbCr

            sSQL &= " INSERT #t ( " & Space(1) & vbCr
            sSQL &= " DT_DOC, " & Space(1) & vbCr
            sSQL &= " NR_SAT, " & Space(1) & vbCr
            sSQL &= " NUM_DOC, " & Space(1) & vbCr
            sSQL &= " COD_MOD, " & Space(1) & vbCr
            sSQL &= " COD_ITEM, " & Space(1) & vbCr
            sSQL &= " Descricao, " & Space(1) & vbCr
            sSQL &= " CFOP, " & Space(1) & vbCr
            sSQL &= " CST_ICMS, " & Space(1) & vbCr
            sSQL &= " VL_ITEM, " & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS, " & Space(1) & vbCr
            sSQL &= " ALIQ_ICMS, " & Space(1) & vbCr
            sSQL &= " VL_ICMS, " & Space(1) & vbCr
            sSQL &= " VL_DOC, " & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS_CADPROD, " & Space(1) & vbCr
            sSQL &= " Aliq, " & Space(1) & vbCr
            sSQL &= " ValorEstorno, " & Space(1) & vbCr
            sSQL &= " XML_ReducaoBaseICMS, " & Space(1) & vbCr
            sSQL &= " COD_NCM, " & Space(1) & vbCr
            sSQL &= " ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= " NUM_ITEM) " & Space(1) & vbCr
            sSQL &= " select  DT_DOC, " & Space(1) & vbCr
            sSQL &= " NR_SAT, " & Space(1) & vbCr
            sSQL &= " NUM_DOC, " & Space(1) & vbCr
            sSQL &= " COD_MOD, " & Space(1) & vbCr
            sSQL &= " COD_ITEM, " & Space(1) & vbCr
            sSQL &= " Descricao, " & Space(1) & vbCr
            sSQL &= " CFOP, " & Space(1) & vbCr
            sSQL &= " CST_ICMS, " & Space(1) & vbCr
            sSQL &= " VL_ITEM, " & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS, " & Space(1) & vbCr
            sSQL &= " ALIQ_ICMS, " & Space(1) & vbCr
            sSQL &= " VL_ICMS, " & Space(1) & vbCr
            sSQL &= " VL_DOC, " & Space(1) & vbCr
            sSQL &= " VL_BC_ICMS_CADPROD, " & Space(1) & vbCr
            sSQL &= " Aliq, " & Space(1) & vbCr
            sSQL &= " ValorEstorno, " & Space(1) & vbCr
            sSQL &= " XML_ReducaoBaseICMS, " & Space(1) & vbCr
            sSQL &= " COD_NCM, " & Space(1) & vbCr
            sSQL &= " ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= " NUM_ITEM" & Space(1) & vbCr
            sSQL &= " FROM #tAjustesSAT b" & Space(1) & vbCr

            sSQL &= " Update #t" & Space(1) & vbCr
            sSQL &= " Set Aliq = CreditoOutorgado," & Space(1) & vbCr
            sSQL &= " ValorEstorno =  VL_BC_ICMS_CADPROD * (CreditoOutorgado/100) " & Space(1) & vbCr
            sSQL &= " From #ProdutosSefaz " & Space(1) & vbCr
            sSQL &= " Where #t.COD_ITEM = Produto " & Space(1) & vbCr
            sSQL &= " and DT_DOC between " & Funcoes.SQLDate(CStr(VigenciaInicialCreditoOutorgado), "S") & " and " & Funcoes.SQLDate(CStr(VigenciaFinalCreditoOutorgado), "S") & Space(1) & vbCr

            sSQL &= " CREATE TABLE #final ( " & Space(1) & vbCr
            sSQL &= "  DT_DOC smalldatetime, " & Space(1) & vbCr
            sSQL &= "  NR_SAT char(20), " & Space(1) & vbCr
            sSQL &= "  NUM_DOC int, " & Space(1) & vbCr
            sSQL &= "  COD_MOD char(2), " & Space(1) & vbCr
            sSQL &= "  COD_ITEM varchar(60), " & Space(1) & vbCr
            sSQL &= "  Descricao varchar(100), " & Space(1) & vbCr
            sSQL &= "  ValorCadastro decimal(12,2), " & Space(1) & vbCr
            sSQL &= "  ValorE113 decimal(12,2), " & Space(1) & vbCr
            sSQL &= "  Diferenca decimal(12,2), " & Space(1) & vbCr
            sSQL &= "  ChaveAcessoNFE char(44), " & Space(1) & vbCr
            sSQL &= "  NUM_ITEM int) " & Space(1) & vbCr
            sSQL &= " Insert #final (DT_DOC, " & Space(1) & vbCr
            sSQL &= "  NR_SAT, " & Space(1) & vbCr
            sSQL &= "  NUM_DOC, " & Space(1) & vbCr
            sSQL &= "  COD_MOD, " & Space(1) & vbCr
            sSQL &= "  COD_ITEM, " & Space(1) & vbCr
            sSQL &= "  Descricao, " & Space(1) & vbCr
            sSQL &= "  ValorCadastro, " & Space(1) & vbCr
            sSQL &= "  ValorE113, " & Space(1) & vbCr
            sSQL &= "  ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= "  NUM_ITEM)" & Space(1) & vbCr
            sSQL &= "  SELECT  DT_DOC	" & Space(1) & vbCr
            sSQL &= " ,NR_SAT	" & Space(1) & vbCr
            sSQL &= " ,NUM_DOC	" & Space(1) & vbCr
            sSQL &= " ,COD_MOD	" & Space(1) & vbCr
            sSQL &= " ,COD_ITEM" & Space(1) & vbCr
            sSQL &= " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            sSQL &= " ,ValorCadastro = ValorEstorno" & Space(1) & vbCr
            sSQL &= " ,ValorE113 = convert(decimal(12,2),0)" & Space(1) & vbCr
            sSQL &= " ,ChaveAcessoNFE" & Space(1) & vbCr
            sSQL &= " ,NUM_ITEM" & Space(1) & vbCr
            sSQL &= " from #t" & Space(1) & vbCr
            sSQL &= " where  " & Space(1) & "not exists (select 1 from E113" & Space(1) & vbCr
            sSQL &= " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            sSQL &= " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            sSQL &= " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            sSQL &= " and ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            sSQL &= " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            ' For model 59 the CASE compares e113.NUM_ITEM with itself, which holds for any
            ' non-null value. So a coupon row matches every E113 adjustment with the same key and
            ' product, and an adjustment whose NUM_ITEM is null never matches.
            sSQL &= " and e113.NUM_ITEM = case when COD_MOD = '59' then e113.NUM_ITEM else #t.NUM_ITEM end" & Space(1) & vbCr
            sSQL &= " and OrigemTela ='18')" & Space(1) & vbCr
            sSQL &= " Insert #final (DT_DOC," & Space(1) & vbCr
            sSQL &= "  NR_SAT," & Space(1) & vbCr
            sSQL &= "  NUM_DOC," & Space(1) & vbCr
            sSQL &= "  COD_MOD," & Space(1) & vbCr
            sSQL &= "  COD_ITEM," & Space(1) & vbCr
            sSQL &= "  Descricao," & Space(1) & vbCr
            sSQL &= "  ValorCadastro," & Space(1) & vbCr
            sSQL &= "  ValorE113," & Space(1) & vbCr
            sSQL &= "  ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= "  NUM_ITEM)" & Space(1) & vbCr
            sSQL &= " SELECT  DT_DOC	" & Space(1) & vbCr
            sSQL &= " ,NR_SAT	=''" & Space(1) & vbCr
            sSQL &= " ,NUM_DOC	" & Space(1) & vbCr
            sSQL &= " ,COD_MOD	" & Space(1) & vbCr
            sSQL &= " ,COD_ITEM	" & Space(1) & vbCr
            sSQL &= " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            sSQL &= " ,ValorCadastro = convert(decimal(12,2),0)" & Space(1) & vbCr
            sSQL &= " ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            sSQL &= " ,ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            sSQL &= " ,NUM_ITEM" & Space(1) & vbCr
            ' Adjustments are matched here by key and product only. Any origin-18 adjustment of
            ' the period with no #t row of that key and product is listed, whatever its operation.
            sSQL &= " from E113 with (NOLOCK)"
            sSQL &= " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            sSQL &= " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            sSQL &= " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            sSQL &= " and OrigemTela ='18'" & Space(1) & vbCr
            sSQL &= " and not exists (select 1 from #t" & Space(1) & vbCr
            sSQL &= " Where ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            sSQL &= " and #t.COD_ITEM = e113.COD_ITEM)" & Space(1) & vbCr

            sSQL &= " Insert #final (DT_DOC,  " & Space(1) & vbCr
            sSQL &= "   NR_SAT,  " & Space(1) & vbCr
            sSQL &= "   NUM_DOC,  " & Space(1) & vbCr
            sSQL &= "   COD_MOD,  " & Space(1) & vbCr
            sSQL &= "   COD_ITEM,  " & Space(1) & vbCr
            sSQL &= "   Descricao,  " & Space(1) & vbCr
            sSQL &= "   ValorCadastro,  " & Space(1) & vbCr
            sSQL &= "   ValorE113,  " & Space(1) & vbCr
            sSQL &= "   ChaveAcessoNFE," & Space(1) & vbCr
            sSQL &= "   NUM_ITEM) " & Space(1) & vbCr
            sSQL &= " SELECT  #t.DT_DOC	 " & Space(1) & vbCr
            sSQL &= "  ,NR_SAT	 " & Space(1) & vbCr
            sSQL &= "  ,#t.NUM_DOC	 " & Space(1) & vbCr
            sSQL &= "  ,#t.COD_MOD	 " & Space(1) & vbCr
            sSQL &= "  ,#t.COD_ITEM " & Space(1) & vbCr
            sSQL &= "  ,Descricao = convert(varchar(120),'')	 " & Space(1) & vbCr
            sSQL &= "  ,ValorCadastro = ValorEstorno " & Space(1) & vbCr
            sSQL &= "  ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            sSQL &= "  ,ChaveAcessoNFE " & Space(1) & vbCr
            sSQL &= "  ,#t.NUM_ITEM" & Space(1) & vbCr
            sSQL &= "  from #t , E113 (NOLOCK)" & Space(1) & vbCr
            sSQL &= "  where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            sSQL &= "  and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            sSQL &= "  and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            sSQL &= "  and ChaveAcessoNFE = CHV_DOC " & Space(1) & vbCr
            sSQL &= "  and #t.COD_ITEM = e113.COD_ITEM " & Space(1) & vbCr
            ' Adds items found on both sides whose values differ, with both values on one row.
            ' Coupon rows ignore NUM_ITEM, so a coupon carrying the same product on two lines
            ' against two adjustments yields four rows here.
            sSQL &= "  and e113.NUM_ITEM = case when #t.COD_MOD = '59' then e113.NUM_ITEM else #t.NUM_ITEM end" & Space(1) & vbCr
            sSQL &= "  and OrigemTela ='18'" & Space(1) & vbCr
            ' A null ValorEstorno makes this comparison unknown, so the item is left out here. The
            ' first insert already skipped it because an adjustment exists, so it produces no row
            ' at all.
            sSQL &= "  and #t.ValorEstorno <> e113.VL_AJ_ITEM" & Space(1) & vbCr

            sSQL &= " Update #final" & Space(1) & vbCr
            sSQL &= " Set  Diferenca = ValorCadastro - ValorE113" & Space(1) & vbCr
            sSQL &= " Update #final" & Space(1) & vbCr
            sSQL &= " Set  Descricao = p.descricao" & Space(1) & vbCr
            sSQL &= " from produtos p (NOLOCK)" & Space(1) & vbCr
            sSQL &= " where cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            sSQL &= " and COD_ITEM = Produto" & Space(1) & vbCr
            ' Unlike the purchase branch, zero differences are not filtered out. So an item whose
            ' ValorEstorno stayed 0 and that has no adjustment still appears.
            sSQL &= " select * " & Space(1) & vbCr
            sSQL &= "from #final" & Space(1) & vbCr
            sSQL &= " ORDER BY COD_ITEM" & Space(1) & vbCr

            ' SELECT INTO returns no result set, so #final2 adds nothing to what the caller reads.
            ' It holds one row per distinct document of #final.
            sSQL &= " SELECT DISTINCT" & Space(1) & vbCr
            sSQL &= " #final.DT_DOC,	 " & Space(1) & vbCr
            sSQL &= " #final.NR_SAT,	 " & Space(1) & vbCr
            sSQL &= " #final.NUM_DOC, " & Space(1) & vbCr
            sSQL &= " #final.COD_MOD, " & Space(1) & vbCr
            sSQL &= " #final.ChaveAcessoNFE " & Space(1) & vbCr
            sSQL &= " INTO #final2 from #final " & Space(1) & vbCr


        End If

        ' The batch creates its temporary tables without dropping them first, so it must run in a
        ' session where they don't exist yet.
        Call PopularGrid(sSQL, ConnectionStringSPED)
        Call RelDivergenciaCredOutorgado(IIf(cmbTipoDocumento.Text = "Entrada", True, False))

    End Sub


#End Region


End Class
