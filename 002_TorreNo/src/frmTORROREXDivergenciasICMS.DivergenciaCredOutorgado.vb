' Builds one T-SQL batch that sets the credit expected for each product item, at the
' CreditoOutorgado rate from ProdutosSefaz, against the E113 adjustments of the same month and
' CaixaEntrada, and lists every item whose two amounts differ. The method picks one of two batches
' from cmbTipoDocumento. The "Entrada" batch reads incoming Buffer_C100 items tied to RFDNota1
' data. The other batch reads outgoing Buffer_C100 items plus Buffer_C800 rows. Both batches flow
' the same way: #ProdutosSefaz holds the eligible products, #t holds the items with their computed
' credit, and #final holds the compared rows. The finished text goes to PopularGrid with
' ConnectionStringSPED, and then RelDivergenciaCredOutorgado is called.
Imports System.Security.Cryptography.X509Certificates
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmTORROREXDivergenciasICMS
    Inherits Form


    ''' <summary>
    ''' Reads form state (dtpCompetencia, cmbTipoDocumento, txtDe, txtAte) and the members UF,
    ''' IndAtiv, CaixaEntrada, VigenciaInicialCreditoOutorgado and VigenciaFinalCreditoOutorgado, so
    ''' these must be set before it runs. The statements in each batch depend on temporary tables
    ''' created earlier in the same text, so their order matters. #ProdutosSefaz must exist before
    ''' #t is filled, and ValorEstorno must be set before #final copies it.
    ''' </summary>
    Private Sub DivergenciaCreditoOutorgado()

        Dim Ano As String
        Dim Mes As String
        Dim cSQL As String = ""
        ' Month and year become zero-padded text; for example, March gives "03". They are compared
        ' as quoted strings with the Ano and Mes columns, and they are also spliced into day-first
        ' strings of the form "01/" & Mes & "/" & Ano.
        Mes = Format(dtpCompetencia.Value.Month, "00")
        Ano = Format(dtpCompetencia.Value.Year, "0000")


        ' Only this trimmed text selects the incoming batch. Any other value, an empty selection
        ' included, runs the Else batch.
        If cmbTipoDocumento.Text.Trim = "Entrada" Then


            ' Every fragment ends with Space(1) & vbCr so that words from consecutive appends
            ' never run together. A fragment appended without it must be followed by one that
            ' starts with a space. #t has more columns than the INSERT below fills, so Atividade,
            ' Aliq and ValorEstorno start as NULL until the later updates set them.
            cSQL = "  CREATE TABLE #t (" & Space(1) & vbCr
            cSQL = cSQL & " DT_DOC smalldatetime," & Space(1) & vbCr
            cSQL = cSQL & " DT_E_S smalldatetime," & Space(1) & vbCr
            cSQL = cSQL & " NUM_DOC int," & Space(1) & vbCr
            cSQL = cSQL & " COD_PART char(14)," & Space(1) & vbCr
            cSQL = cSQL & " RazaoSocial varchar(255)," & Space(1) & vbCr
            cSQL = cSQL & " Atividade char(1)," & Space(1) & vbCr
            cSQL = cSQL & " COD_MOD char(2)," & Space(1) & vbCr
            cSQL = cSQL & " COD_ITEM varchar(60)," & Space(1) & vbCr
            cSQL = cSQL & " Descricao varchar(100)," & Space(1) & vbCr
            cSQL = cSQL & " CFOP char(4)," & Space(1) & vbCr
            cSQL = cSQL & " XML_CST_ICMS char(3)," & Space(1) & vbCr
            cSQL = cSQL & " VL_ITEM decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " XML_VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " XML_ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & " XML_ALIQ_REDUC decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & " XML_VL_ICMS decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " VL_DOC decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " CST_ICMS char(3)," & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & " VL_ICMS decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " Aliq decimal (12,2), " & Space(1) & vbCr
            cSQL = cSQL & " ValorEstorno decimal (12,2), " & Space(1) & vbCr
            cSQL = cSQL & " Diferenca decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " COD_NCM char(60)," & Space(1) & vbCr
            cSQL = cSQL & " ChaveAcessoNFE char(44)," & Space(1) & vbCr
            cSQL = cSQL & " NUM_ITEM int) " & Space(1) & vbCr
            ' #ProdutosSefaz is built first because both the item query and the rate update join
            ' to it. A product listed in several qualifying ProdutosSefaz rows appears here
            ' several times, and each copy yields its own #t row in the join.
            cSQL = cSQL & "Select Produto, CreditoOutorgado " & Space(1) & vbCr
            cSQL = cSQL & " into #ProdutosSefaz " & Space(1) & vbCr
            cSQL = cSQL & " from ProdutosSefaz s (NOLOCK)" & Space(1) & vbCr
            cSQL += " Where UF = " & Funcoes.aspas(UF) & Space(1) & vbCr
            cSQL = cSQL & " and cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            cSQL = cSQL & " and s.CreditoOutorgado	> 0 " & Space(1) & vbCr
            cSQL = cSQL & " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & vbCr
            ' The text returned by Funcoes.AjustaAtividade is appended as is after the fixed
            ' filters. It is given the alias s used in this FROM.
            cSQL = cSQL & Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & vbCr
            ' Validity is tested only at the first day of the competence month, against both the
            ' product's VigenciaInicio to VigenciaFinal range and the form-level range. A product
            ' whose validity starts on day 10 is therefore left out for the whole month, even for
            ' items dated after day 10.
            cSQL += " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between VigenciaInicio and VigenciaFinal" & Space(1) & vbCr
            cSQL += " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & vbCr

            cSQL = cSQL & "INSERT #t (" & Space(1) & vbCr
            cSQL = cSQL & "DT_DOC," & Space(1) & vbCr
            cSQL = cSQL & "DT_E_S," & Space(1) & vbCr
            cSQL = cSQL & "NUM_DOC," & Space(1) & vbCr
            cSQL = cSQL & "COD_PART," & Space(1) & vbCr
            cSQL = cSQL & "RazaoSocial," & Space(1) & vbCr
            cSQL = cSQL & "COD_MOD," & Space(1) & vbCr
            cSQL = cSQL & "COD_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "Descricao," & Space(1) & vbCr
            cSQL = cSQL & "CFOP," & Space(1) & vbCr
            cSQL = cSQL & "XML_CST_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "VL_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "XML_VL_BC_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "XML_ALIQ_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "XML_ALIQ_REDUC," & Space(1) & vbCr
            cSQL = cSQL & "XML_VL_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "VL_DOC," & Space(1) & vbCr
            cSQL = cSQL & "CST_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "VL_BC_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "ALIQ_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "VL_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "Diferenca," & Space(1) & vbCr
            cSQL = cSQL & "COD_NCM," & Space(1) & vbCr
            cSQL = cSQL & "ChaveAcessoNFE," & Space(1) & vbCr
            cSQL = cSQL & "NUM_ITEM) " & Space(1) & vbCr
            ' Values map to the column list by position. The XML_ columns come from RFDNota1Item
            ' i, the plain ICMS columns come from the Buffer_C100 item, and Diferenca starts at 0.
            cSQL = cSQL & "SELECT" & Space(1) & vbCr
            cSQL = cSQL & "DT_DOC," & Space(1) & vbCr
            cSQL = cSQL & "DT_E_S," & Space(1) & vbCr
            cSQL = cSQL & "b.NUM_DOC," & Space(1) & vbCr
            cSQL = cSQL & "b.COD_PART," & Space(1) & vbCr
            cSQL = cSQL & "b.R150_PART_NOME," & Space(1) & vbCr
            cSQL = cSQL & "b.COD_MOD," & Space(1) & vbCr
            cSQL = cSQL & "C170_COD_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "C170_DESCR_COMPL," & Space(1) & vbCr
            cSQL = cSQL & "C170_CFOP," & Space(1) & vbCr
            cSQL = cSQL & "XMLCST_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "C170_VL_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "i.ValorBaseICMS," & Space(1) & vbCr
            cSQL = cSQL & "i.ICMS," & Space(1) & vbCr
            cSQL = cSQL & "i.ReducaoBaseICMS," & Space(1) & vbCr
            cSQL = cSQL & "i.ValorICMS," & Space(1) & vbCr
            ' Adds C170_VL_FRT, C170_VL_SEG, C170_VL_OUT_DA, C170_ValorII, both ST values,
            ' C170_VL_IPI_DEVOL and C170_VL_IPI to C170_VL_ITEM, and subtracts vICMSDeson and
            ' C170_VL_DESC, reading each NULL as 0. For example, item 100.00, discount 10.00,
            ' freight 5.00 and IPI 2.00, with the rest NULL, gives 97.00.
            cSQL = cSQL & "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr
            cSQL = cSQL & "C170_CST_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "C170_VL_BC_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & "C170_ALIQ_ICMS ," & Space(1) & vbCr
            cSQL = cSQL & "C170_VL_ICMS ," & Space(1) & vbCr
            cSQL = cSQL & "Diferenca = convert(decimal(12,2),0), " & Space(1) & vbCr
            cSQL = cSQL & "COD_NCM = R200_COD_NCM, " & Space(1) & vbCr
            cSQL = cSQL & "ChaveAcessoNFE = CHV_NFE, " & Space(1) & vbCr
            cSQL = cSQL & "C170_NUM_ITEM " & Space(1) & vbCr
            ' The comma joins act as inner joins through the WHERE conditions. An item is kept
            ' only if its note is found in RFDNota1 by key and CaixaEntrada, its line is found in
            ' RFDNota1Item by number, series, issuer and Sequencial = C170_NUM_ITEM, and its
            ' issuer is found in Participante. Items missing any link never reach #t. Several
            ' Participante rows for one issuer repeat the item.
            cSQL = cSQL & " FROM Buffer_C100 b WITH (NOLOCK) , #ProdutosSefaz s ,RFDNota1 n WITH (NOLOCK), RFDNota1Item i WITH (NOLOCK),Participante p WITH (NOLOCK)" & Space(1) & vbCr
            cSQL += " Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
            cSQL += " and b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
            cSQL += " and b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL = cSQL & " and b.CaixaEntrada = n.CaixaEntrada " & Space(1) & vbCr
            ' Only IND_OPER '0' items with Status 'C' for the chosen Ano, Mes and CaixaEntrada are
            ' read. CFOP '1403' and COD_SIT '02' and '03' are excluded further down.
            cSQL = cSQL & " and b.IND_OPER =  '0'" & Space(1) & vbCr
            cSQL = cSQL & " AND b.Status = 'C' " & Space(1) & vbCr
            cSQL = cSQL & " and n.CNPJCPFEmitente =  p.cnpjcpf" & Space(1) & vbCr
            cSQL = cSQL & " and b.C170_COD_ITEM = s.Produto" & Space(1) & vbCr
            cSQL = cSQL & " AND n.Numero	= i.Numero" & Space(1) & vbCr
            cSQL = cSQL & " and n.Serie		= i.Serie " & Space(1) & vbCr
            cSQL = cSQL & " and n.CaixaEntrada = i.CaixaEntrada" & Space(1) & vbCr
            cSQL = cSQL & " and n.CNPJCPFEmitente = i.CNPJCPFEmitente " & Space(1) & vbCr
            cSQL = cSQL & " and b.CHV_NFE = n.ChaveAcessoNFE" & Space(1) & vbCr
            cSQL = cSQL & " and b.C170_NUM_ITEM = i.Sequencial " & Space(1) & vbCr
            cSQL = cSQL & " AND b.C170_CFOP <> '1403'" & Space(1) & vbCr
            ' The day range is applied to DT_E_S here, not DT_DOC. txtDe and txtAte hold day
            ' numbers, so "1" and "15" become "1/" & Mes & "/" & Ano and "15/" & Mes & "/" & Ano.
            cSQL += " AND DT_E_S between " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr
            cSQL = cSQL & " AND  COD_SIT NOT IN ('02', '03')" & Space(1) & vbCr

            cSQL = cSQL & " Update #t" & Space(1) & vbCr
            cSQL = cSQL & " Set Diferenca = XML_VL_ICMS - VL_ICMS  " & Space(1) & vbCr
            cSQL = cSQL & " Update #t" & Space(1) & vbCr
            cSQL = cSQL & " Set Atividade = Ativ39ICMS " & Space(1) & vbCr
            cSQL = cSQL & " From Participante " & Space(1) & vbCr
            cSQL = cSQL & " Where COD_PART = cnpjcpf" & Space(1) & vbCr
            ' ValorEstorno is the expected credit: VL_BC_ICMS times CreditoOutorgado read as a
            ' percentage, so a base of 1000.00 at 3 gives 30.00. Only rows whose DT_DOC falls in
            ' the form-level range are updated. The others keep ValorEstorno NULL, which leaves
            ' their Diferenca NULL, drops them at the final filter, and fails the <> test of the
            ' paired insert.
            cSQL = cSQL & " Update #t" & Space(1) & vbCr
            cSQL = cSQL & " Set Aliq = CreditoOutorgado," & Space(1) & vbCr
            cSQL = cSQL & " ValorEstorno =  VL_BC_ICMS * (CreditoOutorgado/100) " & Space(1) & vbCr
            cSQL = cSQL & " From #ProdutosSefaz " & Space(1) & vbCr
            cSQL = cSQL & " Where #t.COD_ITEM = Produto " & Space(1) & vbCr
            cSQL = cSQL & " and DT_DOC between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & vbCr

            ' #final collects three kinds of row: expected credits with no matching E113 adjustment,
            ' E113 adjustments with no matching item, and items present on both sides whose
            ' amounts differ.
            cSQL = cSQL & " CREATE TABLE #final ( " & Space(1) & vbCr
            ' ValorCadastro holds the computed credit and ValorE113 the adjusted amount. Diferenca
            ' is filled only after all three inserts.
            cSQL = cSQL & "  DT_DOC smalldatetime, " & Space(1) & vbCr
            cSQL = cSQL & "  NUM_DOC int, " & Space(1) & vbCr
            cSQL = cSQL & "  COD_MOD char(2), " & Space(1) & vbCr
            cSQL = cSQL & "  COD_ITEM varchar(60), " & Space(1) & vbCr
            cSQL = cSQL & "  Descricao varchar(100), " & Space(1) & vbCr
            cSQL = cSQL & "  ValorCadastro decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & "  ValorE113 decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & "  Diferenca decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & "  ChaveAcessoNFE char(44), " & Space(1) & vbCr
            cSQL = cSQL & "  ValorEstorno decimal (12,2), " & Space(1) & vbCr
            cSQL = cSQL & "  NUM_ITEM int)" & Space(1) & vbCr
            cSQL = cSQL & " Insert #final (DT_DOC, " & Space(1) & vbCr
            cSQL = cSQL & "  NUM_DOC, " & Space(1) & vbCr
            cSQL = cSQL & "  COD_MOD, " & Space(1) & vbCr
            cSQL = cSQL & "  COD_ITEM, " & Space(1) & vbCr
            cSQL = cSQL & "  Descricao, " & Space(1) & vbCr
            cSQL = cSQL & "  ValorCadastro, " & Space(1) & vbCr
            cSQL = cSQL & "  ValorE113, " & Space(1) & vbCr
            cSQL = cSQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            cSQL = cSQL & "  NUM_ITEM)" & Space(1) & vbCr
            cSQL = cSQL & "  SELECT  DT_DOC	" & Space(1) & vbCr
            cSQL = cSQL & " ,NUM_DOC	" & Space(1) & vbCr
            cSQL = cSQL & " ,COD_MOD	" & Space(1) & vbCr
            cSQL = cSQL & " ,COD_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            cSQL = cSQL & " ,ValorCadastro = ValorEstorno" & Space(1) & vbCr
            cSQL = cSQL & " ,ValorE113 = convert(decimal(12,2),0)" & Space(1) & vbCr
            cSQL = cSQL & " ,ChaveAcessoNFE" & Space(1) & vbCr
            cSQL = cSQL & " ,NUM_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " from #t" & Space(1) & vbCr
            ' A #t row counts as unmatched when no E113 row of the same Ano, Mes, CaixaEntrada and
            ' OrigemTela '18' has its access key, item code and item number. ind_oper is not
            ' tested on this side. Such a row ends with Diferenca equal to its ValorEstorno, for
            ' example 30.00.
            cSQL = cSQL & " where   not exists (select 1 from E113" & Space(1) & vbCr
            cSQL += " where " & "Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            cSQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            cSQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL = cSQL & " and ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            cSQL = cSQL & " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " and #t.NUM_ITEM = e113.NUM_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " and OrigemTela ='18')" & Space(1) & vbCr
            ' Adjustments whose item was entered outside the txtDe to txtAte day range are skipped.
            ' An adjustment for a product not in #ProdutosSefaz has no #t counterpart and is
            ' listed with ValorCadastro 0.
            cSQL = cSQL & " Insert #final (DT_DOC," & Space(1) & vbCr
            cSQL = cSQL & "  NUM_DOC," & Space(1) & vbCr
            cSQL = cSQL & "  COD_MOD," & Space(1) & vbCr
            cSQL = cSQL & "  COD_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "  Descricao," & Space(1) & vbCr
            cSQL = cSQL & "  ValorCadastro," & Space(1) & vbCr
            cSQL = cSQL & "  ValorE113," & Space(1) & vbCr
            cSQL = cSQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            cSQL = cSQL & "  NUM_ITEM)" & Space(1) & vbCr
            cSQL = cSQL & " SELECT  DT_DOC	" & Space(1) & vbCr
            cSQL = cSQL & " ,NUM_DOC	" & Space(1) & vbCr
            cSQL = cSQL & " ,COD_MOD	" & Space(1) & vbCr
            cSQL = cSQL & " ,COD_ITEM	" & Space(1) & vbCr
            cSQL = cSQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            cSQL = cSQL & " ,ValorCadastro = convert(decimal(12,2),0)" & Space(1) & vbCr
            ' Adjustments listed here have ValorCadastro 0, so a VL_AJ_ITEM of 25.00 ends with
            ' Diferenca -25.00.
            cSQL = cSQL & " ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " ,ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            cSQL = cSQL & " ,NUM_ITEM = NUM_ITEM" & Space(1) & vbCr
            cSQL += " from E113 WITH (NOLOCK)"
            cSQL += " where " & "Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            cSQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            cSQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL += " and OrigemTela ='18'" & Space(1) & vbCr
            cSQL += " and ind_oper ='0'" & Space(1) & vbCr
            cSQL += " and not exists (select 1 from Buffer_C100 b WITH (NOLOCK)" & Space(1) & vbCr
            cSQL += " where b.CaixaEntrada = e113.CaixaEntrada and b.Ano = e113.Ano and b.Mes = e113.Mes and b.IND_OPER = '0'" & Space(1) & vbCr
            cSQL += " and b.CHV_NFE = e113.CHV_DOC and b.C170_COD_ITEM = e113.COD_ITEM and b.C170_NUM_ITEM = e113.NUM_ITEM" & Space(1) & vbCr
            cSQL += " and b.DT_E_S not between " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & ")" & Space(1) & vbCr
            ' Adjustments matched to a #t row by key, item code and item number are left to the
            ' next insert. That insert lists them only when the amounts differ, so equal amounts
            ' produce no row at all.
            cSQL += " and not exists (select 1 from #t" & Space(1) & vbCr
            cSQL += " Where ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            cSQL += " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            cSQL += " and #t.NUM_ITEM = e113.NUM_ITEM)" & Space(1) & vbCr
            ' One row is added for each matching #t and E113 pair whose amounts differ; for
            ' example, ValorEstorno 30.00 against VL_AJ_ITEM 25.00 gives Diferenca 5.00. Two E113
            ' rows with the same key, item and number pair with the same #t row twice.
            cSQL += " Insert #final (DT_DOC, NUM_DOC, COD_MOD, COD_ITEM, Descricao, ValorCadastro, ValorE113, ChaveAcessoNFE, NUM_ITEM)" & Space(1) & vbCr
            cSQL += " SELECT #t.DT_DOC, #t.NUM_DOC, #t.COD_MOD, #t.COD_ITEM, Descricao = convert(varchar(120),''), ValorCadastro = ValorEstorno, ValorE113 = VL_AJ_ITEM, ChaveAcessoNFE, #t.NUM_ITEM" & Space(1) & vbCr
            cSQL += " from #t , E113 (NOLOCK)" & Space(1) & vbCr
            cSQL += " where Ano = " & Funcoes.aspas(Ano) & " and Mes = " & Funcoes.aspas(Mes) & " and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL += " and ChaveAcessoNFE = CHV_DOC and #t.COD_ITEM = e113.COD_ITEM and #t.NUM_ITEM = e113.NUM_ITEM and OrigemTela ='18'" & Space(1) & vbCr
            cSQL += " and #t.ValorEstorno <> e113.VL_AJ_ITEM" & Space(1) & vbCr
            ' Diferenca is computed once for all three kinds of row. An unmatched credit keeps its
            ' ValorCadastro and an unmatched adjustment gets its ValorE113 negated.
            cSQL = cSQL & " Update #final" & Space(1) & vbCr
            cSQL = cSQL & " Set  Diferenca = ValorCadastro - ValorE113" & Space(1) & vbCr
            ' Descricao starts as an empty string and takes the produtos description for the same
            ' product under the fixed cnpjcpfMandatorio value. Items with no such row keep the
            ' empty string.
            cSQL = cSQL & " Update #final" & Space(1) & vbCr
            cSQL = cSQL & " Set  Descricao = p.descricao" & Space(1) & vbCr
            cSQL = cSQL & " from produtos p (NOLOCK)" & Space(1) & vbCr
            cSQL = cSQL & " where cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            cSQL = cSQL & " and COD_ITEM = Produto" & Space(1) & vbCr
            ' This is the only statement in the incoming batch that returns rows. Zero differences
            ' and NULL ones are both left out.
            cSQL = cSQL & " select * " & Space(1) & vbCr
            cSQL = cSQL & " from #final" & Space(1) & vbCr
            cSQL = cSQL & " where Diferenca <> 0" & Space(1) & vbCr
            cSQL += " ORDER BY COD_ITEM"
        Else

            ' Here #t carries NR_SAT and VL_BC_ICMS_CADPROD instead of the participant and XML
            ' columns. It is filled from two sources: outgoing Buffer_C100 items, and Buffer_C800
            ' rows through #tAjustesSAT.
            cSQL = "  CREATE TABLE #t (" & Space(1) & vbCr
            cSQL = cSQL & " DT_DOC smalldatetime," & Space(1) & vbCr
            cSQL = cSQL & " NR_SAT char(20)," & Space(1) & vbCr
            cSQL = cSQL & " NUM_DOC int," & Space(1) & vbCr
            cSQL = cSQL & " COD_MOD char(2)," & Space(1) & vbCr
            cSQL = cSQL & " COD_ITEM varchar(60)," & Space(1) & vbCr
            cSQL = cSQL & " Descricao varchar(100)," & Space(1) & vbCr
            cSQL = cSQL & " CFOP char(4)," & Space(1) & vbCr
            cSQL = cSQL & " CST_ICMS char(3)," & Space(1) & vbCr
            cSQL = cSQL & " VL_ITEM decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " ALIQ_ICMS decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & " VL_ICMS decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " VL_DOC decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS_CADPROD decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & " Aliq decimal(5,2)," & Space(1) & vbCr
            cSQL = cSQL & " ValorEstorno decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " XML_ReducaoBaseICMS decimal(12,2)," & Space(1) & vbCr
            cSQL = cSQL & " COD_NCM char(60)," & Space(1) & vbCr
            cSQL = cSQL & " ChaveAcessoNFE char(44)," & Space(1) & vbCr
            cSQL = cSQL & " NUM_ITEM int)" & Space(1) & vbCr

            ' Products are selected the same way as in the incoming batch, with the same
            ' first-day-of-month validity test.
            cSQL = cSQL & "Select Produto, CreditoOutorgado " & Space(1) & vbCr
            cSQL = cSQL & " into #ProdutosSefaz " & Space(1) & vbCr
            cSQL = cSQL & " from ProdutosSefaz s (NOLOCK)" & Space(1) & vbCr
            cSQL += " Where UF = " & Funcoes.aspas(UF) & Space(1) & vbCr
            cSQL = cSQL & " and cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            cSQL = cSQL & " and s.CreditoOutorgado	> 0 " & Space(1) & vbCr
            cSQL = cSQL & " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & vbCr
            cSQL = cSQL & Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & vbCr
            cSQL += " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between VigenciaInicio and VigenciaFinal" & Space(1) & vbCr
            cSQL += " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & vbCr

            cSQL = cSQL & "INSERT #t (" & Space(1) & vbCr
            cSQL = cSQL & "DT_DOC," & Space(1) & vbCr
            cSQL = cSQL & "NR_SAT," & Space(1) & vbCr
            cSQL = cSQL & "NUM_DOC," & Space(1) & vbCr
            cSQL = cSQL & "COD_MOD," & Space(1) & vbCr
            cSQL = cSQL & "COD_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "Descricao," & Space(1) & vbCr
            cSQL = cSQL & "CFOP," & Space(1) & vbCr
            cSQL = cSQL & "CST_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "VL_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "VL_BC_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "ALIQ_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "VL_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "VL_DOC," & Space(1) & vbCr
            cSQL = cSQL & "VL_BC_ICMS_CADPROD," & Space(1) & vbCr
            cSQL = cSQL & "Aliq," & Space(1) & vbCr
            cSQL = cSQL & "ValorEstorno," & Space(1) & vbCr
            cSQL = cSQL & "XML_ReducaoBaseICMS," & Space(1) & vbCr
            cSQL = cSQL & "COD_NCM, " & Space(1) & vbCr
            cSQL = cSQL & "ChaveAcessoNFE," & Space(1) & vbCr
            cSQL = cSQL & "NUM_ITEM)" & Space(1) & vbCr

            cSQL = cSQL & "SELECT" & Space(1) & vbCr
            cSQL = cSQL & "DT_DOC," & Space(1) & vbCr
            cSQL = cSQL & "''," & Space(1) & vbCr
            cSQL = cSQL & "b.NUM_DOC," & Space(1) & vbCr
            cSQL = cSQL & "b.COD_MOD," & Space(1) & vbCr
            cSQL = cSQL & "C170_COD_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "C170_DESCR_COMPL," & Space(1) & vbCr
            ' The CFOP stored is XML_CFOPItem, while the filter below tests C170_CFOP.
            cSQL = cSQL & "XML_CFOPItem," & Space(1) & vbCr
            cSQL = cSQL & "C170_CST_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "C170_VL_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "C170_VL_BC_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "C170_ALIQ_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "C170_VL_ICMS," & Space(1) & vbCr
            cSQL = cSQL & "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & vbCr
            ' As in VL_DOC, a NULL discount, freight or other-expense value counts as zero. For
            ' example, 200 - 20 + 10 + 0 = 190, and at 3% that gives 5.70.
            cSQL = cSQL & "VL_BC_ICMS_CADPROD = (isnull(C170_VL_ITEM,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_OUT_DA,0)), " & Space(1) & vbCr
            ' Values map by position, so these zero columns, aliased Aliquota and VL_ICMS, land in
            ' Aliq and ValorEstorno. The rate update overwrites them for rows inside the validity
            ' range, and the other rows keep 0.
            cSQL = cSQL & "Aliquota = convert(decimal(12,2),0)," & Space(1) & vbCr
            cSQL = cSQL & "VL_ICMS = convert(decimal(12,2),0)," & Space(1) & vbCr
            cSQL = cSQL & "XML_ReducaoBaseICMS," & Space(1) & vbCr
            cSQL = cSQL & "R200_COD_NCM," & Space(1) & vbCr
            cSQL = cSQL & "ChaveAcessoNFE = b.CHV_NFE, " & Space(1) & vbCr
            cSQL = cSQL & "C170_NUM_ITEM " & Space(1) & vbCr
            cSQL = cSQL & "FROM Buffer_C100 b (NOLOCK) " & Space(1) & vbCr
            ' This fragment ends with a plain space instead of the usual separator, and that space
            ' keeps it apart from the Where that follows.
            cSQL += "INNER JOIN #ProdutosSefaz s on b.C170_COD_ITEM = s.Produto "
            cSQL += "Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & vbCr
            cSQL += "AND b.Mes =" & Funcoes.aspas(Mes) & Space(1) & vbCr
            cSQL += "AND b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL = cSQL & "AND b.Status = 'C' " & Space(1) & vbCr
            ' Only Ind_Oper '1' items with Status 'C' and one of the listed CFOPs are read, and
            ' COD_SIT '02' to '05' are excluded. The Buffer_C800 query repeats these CFOP and
            ' COD_SIT filters.
            cSQL = cSQL & "AND b.Ind_Oper = '1'" & Space(1) & vbCr
            cSQL = cSQL & "AND b.C170_CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & vbCr
            ' Here the day range is applied to DT_DOC. The SAT query below applies the same day
            ' range.
            cSQL += "AND DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr
            cSQL = cSQL & "AND COD_SIT NOT IN ('02', '03', '04', '05')" & Space(1) & vbCr
            ' Buffer_C800 rows are first collected with SELECT ... INTO, since T-SQL allows the
            ' IDENTITY function only in that form. COD_MOD is fixed to '59' for every one of them.
            cSQL = cSQL & " SELECT  " & Space(1) & vbCr
            cSQL = cSQL & " DT_DOC,  " & Space(1) & vbCr
            cSQL = cSQL & " NR_SAT,  " & Space(1) & vbCr
            cSQL = cSQL & " NUM_DOC = NUM_CFE,  " & Space(1) & vbCr
            cSQL += " COD_MOD = '59'," & Space(1) & vbCr
            cSQL += " COD_ITEM_REF_SPED	= COD_ITEM, " & Space(1) & vbCr
            cSQL = cSQL & " COD_ITEM,  " & Space(1) & vbCr
            cSQL = cSQL & " Descricao = Descricao,  " & Space(1) & vbCr
            cSQL = cSQL & " CFOP,  " & Space(1) & vbCr
            cSQL = cSQL & " CST_ICMS,  " & Space(1) & vbCr
            cSQL = cSQL & " VL_ITEM,  " & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS,  " & Space(1) & vbCr
            cSQL = cSQL & " ALIQ_ICMS,  " & Space(1) & vbCr
            cSQL = cSQL & " VL_ICMS,  " & Space(1) & vbCr
            ' VL_DOC and the credit base both equal VL_ITEM with nothing added or subtracted, so
            ' an item of 50.00 at a rate of 3 gives a credit of 1.50.
            cSQL = cSQL & " VL_DOC = VL_ITEM,  " & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS_CADPROD = VL_ITEM,  " & Space(1) & vbCr
            cSQL = cSQL & " Aliq = convert(decimal(12,2),0),  " & Space(1) & vbCr
            cSQL = cSQL & " ValorEstorno = convert(decimal(12,2),0),  " & Space(1) & vbCr
            cSQL = cSQL & " XML_ReducaoBaseICMS = 0,  " & Space(1) & vbCr
            cSQL += " COD_NCM = NCM, " & Space(1) & vbCr
            cSQL += " ChaveAcessoNFE = CHV_CFE, " & Space(1) & vbCr
            ' IDENTITY numbers the selected rows across the whole result, not per coupon: two
            ' items of one coupon and one item of another get 1, 2 and 3. The matching below does
            ' not compare the item number for COD_MOD '59'.
            cSQL += " NUM_ITEM	= identity(int,1,1)" & Space(1) & vbCr
            cSQL = cSQL & " Into #tAjustesSAT  " & Space(1) & vbCr
            cSQL = cSQL & " from	Buffer_C800 with (NOLOCK)" & Space(1) & vbCr
            cSQL += " inner JOIN #ProdutosSefaz s on COD_ITEM = s.Produto " & Space(1) & vbCr
            cSQL += " where CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL += " and Ano	= " & Funcoes.aspas(Ano) & Space(1) & vbCr
            cSQL += " and Mes	= " & Funcoes.aspas(Mes) & Space(1) & vbCr
            cSQL += " and Status = 'C'" & Space(1) & vbCr
            cSQL += " and CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & vbCr
            cSQL += " and COD_SIT NOT IN ('02', '03', '04', '05')" & Space(1) & vbCr
            cSQL += " and DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & vbCr

            ' The SAT rows are copied into #t so that the rate update and the comparisons treat
            ' both sources alike.
            cSQL = cSQL & " INSERT #t ( " & Space(1) & vbCr
            cSQL = cSQL & " DT_DOC, " & Space(1) & vbCr
            cSQL = cSQL & " NR_SAT, " & Space(1) & vbCr
            cSQL = cSQL & " NUM_DOC, " & Space(1) & vbCr
            cSQL = cSQL & " COD_MOD, " & Space(1) & vbCr
            cSQL = cSQL & " COD_ITEM, " & Space(1) & vbCr
            cSQL = cSQL & " Descricao, " & Space(1) & vbCr
            cSQL = cSQL & " CFOP, " & Space(1) & vbCr
            cSQL = cSQL & " CST_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & " VL_ITEM, " & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & " ALIQ_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & " VL_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & " VL_DOC, " & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS_CADPROD, " & Space(1) & vbCr
            cSQL = cSQL & " Aliq, " & Space(1) & vbCr
            cSQL = cSQL & " ValorEstorno, " & Space(1) & vbCr
            cSQL = cSQL & " XML_ReducaoBaseICMS, " & Space(1) & vbCr
            cSQL = cSQL & " COD_NCM, " & Space(1) & vbCr
            cSQL = cSQL & " ChaveAcessoNFE," & Space(1) & vbCr
            cSQL = cSQL & " NUM_ITEM) " & Space(1) & vbCr
            cSQL = cSQL & " select  DT_DOC, " & Space(1) & vbCr
            cSQL = cSQL & " NR_SAT, " & Space(1) & vbCr
            cSQL = cSQL & " NUM_DOC, " & Space(1) & vbCr
            cSQL = cSQL & " COD_MOD, " & Space(1) & vbCr
            cSQL = cSQL & " COD_ITEM, " & Space(1) & vbCr
            cSQL = cSQL & " Descricao, " & Space(1) & vbCr
            cSQL = cSQL & " CFOP, " & Space(1) & vbCr
            cSQL = cSQL & " CST_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & " VL_ITEM, " & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & " ALIQ_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & " VL_ICMS, " & Space(1) & vbCr
            cSQL = cSQL & " VL_DOC, " & Space(1) & vbCr
            cSQL = cSQL & " VL_BC_ICMS_CADPROD, " & Space(1) & vbCr
            cSQL = cSQL & " Aliq, " & Space(1) & vbCr
            cSQL = cSQL & " ValorEstorno, " & Space(1) & vbCr
            cSQL = cSQL & " XML_ReducaoBaseICMS, " & Space(1) & vbCr
            cSQL = cSQL & " COD_NCM, " & Space(1) & vbCr
            cSQL = cSQL & " ChaveAcessoNFE," & Space(1) & vbCr
            cSQL = cSQL & " NUM_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " FROM #tAjustesSAT b" & Space(1) & vbCr


            ' The base is VL_BC_ICMS_CADPROD, not VL_BC_ICMS. Rows outside the form-level range
            ' keep the 0 they were inserted with. With no adjustment, such a row has Diferenca 0
            ' and drops out. An adjustment paired with it can show as -VL_AJ_ITEM.
            cSQL = cSQL & " Update #t" & Space(1) & vbCr
            cSQL = cSQL & " Set Aliq = CreditoOutorgado," & Space(1) & vbCr
            cSQL = cSQL & " ValorEstorno =  VL_BC_ICMS_CADPROD * (CreditoOutorgado/100) " & Space(1) & vbCr
            cSQL = cSQL & " From #ProdutosSefaz " & Space(1) & vbCr
            cSQL = cSQL & " Where #t.COD_ITEM = Produto " & Space(1) & vbCr
            cSQL = cSQL & " and DT_DOC between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & vbCr

            cSQL = cSQL & " CREATE TABLE #final ( " & Space(1) & vbCr
            cSQL = cSQL & "  DT_DOC smalldatetime, " & Space(1) & vbCr
            cSQL = cSQL & "  NR_SAT char(20), " & Space(1) & vbCr
            cSQL = cSQL & "  NUM_DOC int, " & Space(1) & vbCr
            cSQL = cSQL & "  COD_MOD char(2), " & Space(1) & vbCr
            cSQL = cSQL & "  COD_ITEM varchar(60), " & Space(1) & vbCr
            cSQL = cSQL & "  Descricao varchar(100), " & Space(1) & vbCr
            cSQL = cSQL & "  ValorCadastro decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & "  ValorE113 decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & "  Diferenca decimal(12,2), " & Space(1) & vbCr
            cSQL = cSQL & "  ChaveAcessoNFE char(44), " & Space(1) & vbCr
            cSQL = cSQL & "  NUM_ITEM int) " & Space(1) & vbCr
            ' Lists credits with no E113 row of the same period, CaixaEntrada, key and item code.
            ' The same item number is also required unless COD_MOD is '59'.
            cSQL = cSQL & " Insert #final (DT_DOC, " & Space(1) & vbCr
            cSQL = cSQL & "  NR_SAT, " & Space(1) & vbCr
            cSQL = cSQL & "  NUM_DOC, " & Space(1) & vbCr
            cSQL = cSQL & "  COD_MOD, " & Space(1) & vbCr
            cSQL = cSQL & "  COD_ITEM, " & Space(1) & vbCr
            cSQL = cSQL & "  Descricao, " & Space(1) & vbCr
            cSQL = cSQL & "  ValorCadastro, " & Space(1) & vbCr
            cSQL = cSQL & "  ValorE113, " & Space(1) & vbCr
            cSQL = cSQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            cSQL = cSQL & "  NUM_ITEM)" & Space(1) & vbCr
            cSQL = cSQL & "  SELECT  DT_DOC	" & Space(1) & vbCr
            cSQL = cSQL & " ,NR_SAT	" & Space(1) & vbCr
            cSQL = cSQL & " ,NUM_DOC	" & Space(1) & vbCr
            cSQL = cSQL & " ,COD_MOD	" & Space(1) & vbCr
            cSQL = cSQL & " ,COD_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            cSQL = cSQL & " ,ValorCadastro = ValorEstorno" & Space(1) & vbCr
            cSQL = cSQL & " ,ValorE113 = convert(decimal(12,2),0)" & Space(1) & vbCr
            cSQL = cSQL & " ,ChaveAcessoNFE" & Space(1) & vbCr
            cSQL = cSQL & " ,NUM_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " from #t" & Space(1) & vbCr
            cSQL = cSQL & " where   not exists (select 1 from E113" & Space(1) & vbCr
            cSQL += " where " & "Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            cSQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            cSQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL = cSQL & " and ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            cSQL = cSQL & " and #t.COD_ITEM = e113.COD_ITEM" & Space(1) & vbCr
            ' For '59' rows the case yields e113.NUM_ITEM, so the test compares that value with
            ' itself and holds for any non-NULL item number. For other rows it requires
            ' e113.NUM_ITEM = #t.NUM_ITEM.
            cSQL = cSQL & " and e113.NUM_ITEM = case when COD_MOD = '59' then e113.NUM_ITEM else #t.NUM_ITEM end" & Space(1) & vbCr
            cSQL = cSQL & " and OrigemTela ='18')" & Space(1) & vbCr
            cSQL = cSQL & " Insert #final (DT_DOC," & Space(1) & vbCr
            cSQL = cSQL & "  NR_SAT," & Space(1) & vbCr
            cSQL = cSQL & "  NUM_DOC," & Space(1) & vbCr
            cSQL = cSQL & "  COD_MOD," & Space(1) & vbCr
            cSQL = cSQL & "  COD_ITEM," & Space(1) & vbCr
            cSQL = cSQL & "  Descricao," & Space(1) & vbCr
            cSQL = cSQL & "  ValorCadastro," & Space(1) & vbCr
            cSQL = cSQL & "  ValorE113," & Space(1) & vbCr
            cSQL = cSQL & "  ChaveAcessoNFE," & Space(1) & vbCr
            cSQL = cSQL & "  NUM_ITEM)" & Space(1) & vbCr
            cSQL = cSQL & " SELECT  DT_DOC	" & Space(1) & vbCr
            ' An adjustment with no #t counterpart has no coupon number to carry, so NR_SAT is
            ' left empty.
            cSQL = cSQL & " ,NR_SAT	=''" & Space(1) & vbCr
            cSQL = cSQL & " ,NUM_DOC	" & Space(1) & vbCr
            cSQL = cSQL & " ,COD_MOD	" & Space(1) & vbCr
            cSQL = cSQL & " ,COD_ITEM	" & Space(1) & vbCr
            cSQL = cSQL & " ,Descricao = convert(varchar(120),'')	" & Space(1) & vbCr
            cSQL = cSQL & " ,ValorCadastro = convert(decimal(12,2),0)" & Space(1) & vbCr
            cSQL = cSQL & " ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            cSQL = cSQL & " ,ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            cSQL = cSQL & " ,NUM_ITEM" & Space(1) & vbCr
            ' Only outgoing adjustments (ind_oper '1') count here, and there is no item number test.
            ' An adjustment is skipped as soon as any #t row has the same key and item code.
            cSQL += " from E113 with (NOLOCK)"
            cSQL += " where " & "Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            cSQL += " and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            cSQL += " and CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL += " and OrigemTela ='18'" & Space(1) & vbCr
            cSQL += " and ind_oper ='1'" & Space(1) & vbCr
            cSQL += " and not exists (select 1 from #t" & Space(1) & vbCr
            cSQL += " Where ChaveAcessoNFE = CHV_DOC" & Space(1) & vbCr
            cSQL += " and #t.COD_ITEM = e113.COD_ITEM)" & Space(1) & vbCr
            cSQL += " Insert #final (DT_DOC,  " & Space(1) & vbCr
            cSQL += "   NR_SAT,  " & Space(1) & vbCr
            cSQL += "   NUM_DOC,  " & Space(1) & vbCr
            cSQL += "   COD_MOD,  " & Space(1) & vbCr
            cSQL += "   COD_ITEM,  " & Space(1) & vbCr
            cSQL += "   Descricao,  " & Space(1) & vbCr
            cSQL += "   ValorCadastro,  " & Space(1) & vbCr
            cSQL += "   ValorE113,  " & Space(1) & vbCr
            cSQL += "   ChaveAcessoNFE," & Space(1) & vbCr
            cSQL += "   NUM_ITEM) " & Space(1) & vbCr
            ' Each pair of a #t row and an E113 row with equal key and item code, and equal item
            ' number outside '59', whose amounts differ becomes one row. For example, ValorEstorno
            ' 1.50 against VL_AJ_ITEM 2.00 gives Diferenca -0.50.
            cSQL += " SELECT  #t.DT_DOC	 " & Space(1) & vbCr
            cSQL += "  ,NR_SAT	 " & Space(1) & vbCr
            cSQL += "  ,#t.NUM_DOC	 " & Space(1) & vbCr
            cSQL += "  ,#t.COD_MOD	 " & Space(1) & vbCr
            cSQL += "  ,#t.COD_ITEM " & Space(1) & vbCr
            cSQL += "  ,Descricao = convert(varchar(120),'')	 " & Space(1) & vbCr
            cSQL += "  ,ValorCadastro = ValorEstorno " & Space(1) & vbCr
            cSQL += "  ,ValorE113 = VL_AJ_ITEM" & Space(1) & vbCr
            cSQL += "  ,ChaveAcessoNFE " & Space(1) & vbCr
            cSQL += "  ,#t.NUM_ITEM" & Space(1) & vbCr
            cSQL += "  from #t , E113 (NOLOCK)" & Space(1) & vbCr
            cSQL += "  where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCr
            cSQL += "  and Mes = " & Funcoes.aspas(Mes) & Space(1) & vbCr
            cSQL += "  and CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCr
            cSQL += "  and ChaveAcessoNFE = CHV_DOC " & Space(1) & vbCr
            cSQL += "  and #t.COD_ITEM = e113.COD_ITEM " & Space(1) & vbCr
            ' Model '59' rows have no item number to match, so a #t row pairs only with E113 rows
            ' of the same key and item code. A line whose value some adjustment of that item
            ' carries, and an adjustment whose value some line carries, are accounted for and left
            ' out, so an item repeated in one coupon with each line declared gives no rows.
            cSQL += "  and e113.NUM_ITEM = case when #t.COD_MOD = '59' then e113.NUM_ITEM else #t.NUM_ITEM end" & Space(1) & vbCr
            cSQL += "  and OrigemTela ='18'" & Space(1) & vbCr
            cSQL += "  and #t.ValorEstorno <> e113.VL_AJ_ITEM" & Space(1) & vbCr
            cSQL += "  and (#t.COD_MOD <> '59' or (not exists (select 1 from E113 x (NOLOCK) where x.Ano = e113.Ano and x.Mes = e113.Mes and x.CaixaEntrada = e113.CaixaEntrada and x.OrigemTela = '18' and x.CHV_DOC = e113.CHV_DOC and x.COD_ITEM = e113.COD_ITEM and x.VL_AJ_ITEM = #t.ValorEstorno)" & Space(1) & vbCr
            cSQL += "  and not exists (select 1 from #t y where y.ChaveAcessoNFE = e113.CHV_DOC and y.COD_ITEM = e113.COD_ITEM and y.ValorEstorno = e113.VL_AJ_ITEM)))" & Space(1) & vbCr


            ' Diferenca and Descricao are filled the same way as in the incoming batch, so
            ' unmatched credits keep their amount, unmatched adjustments are negated, and a
            ' missing produtos row leaves Descricao empty.
            cSQL = cSQL & " Update #final" & Space(1) & vbCr
            cSQL = cSQL & " Set  Diferenca = ValorCadastro - ValorE113" & Space(1) & vbCr
            cSQL = cSQL & " Update #final" & Space(1) & vbCr
            cSQL = cSQL & " Set  Descricao = p.descricao" & Space(1) & vbCr
            cSQL = cSQL & " from produtos p (NOLOCK)" & Space(1) & vbCr
            cSQL = cSQL & " where cnpjcpfMandatorio = '99999999999999'" & Space(1) & vbCr
            cSQL = cSQL & " and COD_ITEM = Produto" & Space(1) & vbCr
            ' Returns the #final rows with a nonzero Diferenca, ordered by item code.
            cSQL = cSQL & " select * " & Space(1) & vbCr
            cSQL = cSQL & "from #final" & Space(1) & vbCr
            cSQL = cSQL & " where Diferenca <> 0" & Space(1) & vbCr
            cSQL = cSQL & " ORDER BY COD_ITEM" & Space(1) & vbCr
            ' SELECT ... INTO creates #final2 with one row per distinct combination of date,
            ' NR_SAT, number, model and key. It returns no rows itself, so the listing above is
            ' the row set this batch returns.
            cSQL = cSQL & " SELECT DISTINCT" & Space(1) & vbCr
            cSQL = cSQL & " #final.DT_DOC,	 " & Space(1) & vbCr
            cSQL = cSQL & " #final.NR_SAT,	 " & Space(1) & vbCr
            cSQL = cSQL & " #final.NUM_DOC, " & Space(1) & vbCr
            cSQL = cSQL & " #final.COD_MOD, " & Space(1) & vbCr
            cSQL = cSQL & " #final.ChaveAcessoNFE " & Space(1) & vbCr
            cSQL = cSQL & " INTO #final2 from #final " & Space(1) & vbCr

        End If

        ' The whole batch is handed over as a single text, so every temporary table it creates is
        ' visible to the statements that follow it.
        PopularGrid(cSQL, ConnectionStringSPED)
        ' The report flag is True only when the combo text equals "Entrada" exactly, while the
        ' branch test above trims the text first.
        RelDivergenciaCredOutorgado(IIf(cmbTipoDocumento.Text = "Entrada", True, False))

    End Sub

End Class
