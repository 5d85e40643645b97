Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        ' The SPED sequence-break option prints on its own and returns first, whatever document
        ' type is selected and whatever other options are checked.
        If btnQuebraSeqSPED.Checked Then
            RelQuebraSeqSPED()
            Exit Sub
        End If

        ' Document types are matched by substring of the combo text. An ECF type skips every
        ' branch below, including the GFE, SAT and NFC checks.
        If cmbTipoDocumento.Text.Contains("ECF") Then
            If btnDivergenciaECF.Checked Then
                RelDivergenciasECFEscrituracao()
            ElseIf btnMapaResumo.Checked Then
                RelMapaResumoRJ()
            End If
        Else
            If cmbTipoDocumento.Text.Contains("Entrada") Then
                If btnICMSSTEstadual.Checked Or btnICMSSTInterEstadual.Checked Or btnICMSSTEstadual_InterEstadual.Checked Then
                    If btnICMSSTEstadual.Checked Then
                        RelDivergenciasICMSST(btnICMSSTEstadual)
                    ElseIf btnICMSSTInterEstadual.Checked Then
                        RelDivergenciasICMSST(btnICMSSTInterEstadual)
                    ElseIf btnICMSSTEstadual_InterEstadual.Checked Then
                        RelDivergenciasICMSST(btnICMSSTEstadual_InterEstadual)
                    End If
                ElseIf btnComplementarCIAP.Checked Then
                    RelComplementarCIAPEntrada()
                ElseIf btnCreditoSimplesNacional.Checked Then
                    RelCreditoSimplesNacional()
                ElseIf btnNecessitamNotaComplementar.Checked Or btnSomenteDivergenciaEstornoXML.Checked Then
                    RelDivergenciasEstornoComplemento()
                ElseIf btnSomenteDivergenciaEstornoXML.Checked Then
                    RelDivergenciasEstornoComplemento()
                ElseIf btnNFsLimiteCredito.Checked Then
                    RelDivergenciasNFsLimiteCredito()
                ElseIf mnuDifal_872015.Checked Then
                    RelatorioDifal_872015()
                ElseIf btnAnaliseICMSProprio.Checked Then
                    RelAnaliseICMSProprio()
                ElseIf btnGIAInconsistenciasCFOP.Checked Then
                    RelInconistenciasGIA()
                ElseIf btnNFsRecebidasdoGrupoDormenia.Checked Then
                    RelNFsRecebidasGrupoDormenia()
                ElseIf mnuTipoItem.Checked Then
                    RelDivergenciaTipoItem()
                ElseIf btnNFsVendasCarne.Checked Then
                    Dim relNome As String
                    ' The entry-side variant appends "Entradas" to the control name, e.g.
                    ' "btnNFsVendasCarneEntradas". This lets RelDevolucao tell it apart from the
                    ' exit-side call, which passes the bare name.
                    relNome = btnNFsVendasCarne.Name & "Entradas"
                    RelDevolucao(relNome)
                ElseIf btnRelGnre.Checked Then
                    RelNotasSemGNRE()
                ElseIf btnNfEventosRecusa.Checked Then
                    ' The period bounds are text: the day typed in txtDe/txtAte, then the month
                    ' padded to two digits, then the four-digit year. For example, day "05" in
                    ' competence month 3 gives "05/03/" followed by the year.
                    Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
                    Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
                    Funcoes.RelNFEEventoRecusa(CaixaEntrada, NomeCaixaEntrada, txtDe.Text & "/" & Mes & "/" & Ano, txtAte.Text & "/" & Mes & "/" & Ano, dtg)
                ElseIf btnDivergFatorConvxFatorXML.Checked Then
                    RelDivergFatorConvxFatorXML()
                ElseIf btnNFEEntradasInsumoCreditosICMS.Checked Then
                    RelNFEEntradasInsumoCreditosICMS()
                End If
            ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
                If btnComplementarCIAP.Checked Then
                    RelComplementarCIAP()
                ElseIf btnDevolucaoSimplesNacional.Checked Then
                    RelDevolucaoSimplesNacional()
                ElseIf btnDevolucao_ST.Checked Or btnEstornoICMSProprio.Checked Or btnDevolucao_ProdutosComST.Checked Or btnNFsVendasCarne.Checked Then
                    Dim relNome As String = ""
                    If btnDevolucao_ST.Checked Then
                        relNome = btnDevolucao_ST.Name
                    ElseIf btnEstornoICMSProprio.Checked Then
                        relNome = btnEstornoICMSProprio.Name
                    ElseIf btnDevolucao_ProdutosComST.Checked Then
                        relNome = btnDevolucao_ProdutosComST.Name
                    ElseIf btnNFsVendasCarne.Checked Then
                        relNome = btnNFsVendasCarne.Name
                    End If
                    RelDevolucao(relNome)
                ElseIf btnNecessitamNotaComplementar.Checked Then
                    RelDivergenciasEstornoComplemento()
                ElseIf btnEmissaoPropria.Checked Then
                    RelNotasEmissaoPropria()
                ElseIf btnICMSSTEstadual.Checked Then
                    RelDivergenciasICMSSTSaida(IIf(btnICMSSTEstadual.Checked, btnICMSSTEstadual, btnICMSSTInterEstadual))
                ElseIf btnGIAInconsistenciasCFOP.Checked Then
                    RelInconistenciasGIA()
                ElseIf btnFEEF.Checked Then
                    RelFEEF()
                ElseIf mnuVeiculosUsados.Checked Then
                    RelVeiculosUsados()
                ElseIf mnuNotasVendaPJ.Checked Then
                    RelNotasVendaPJ()
                ElseIf btnConsultaNFEEventosSaidas.Checked Then
                    Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
                    Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
                    ' A new NFEEVE object is built on every click, with both connection strings
                    ' and the current CaixaEntrada.
                    Dim objNFEEve As New TORROREXFuncoes.NFEEVE(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, "S", CaixaEntrada)
                    objNFEEve.RelNFEEventosSaidas(CaixaEntrada, NomeCaixaEntrada, txtDe.Text & "/" & Mes & "/" & Ano, txtAte.Text & "/" & Mes & "/" & Ano, dtg)
                ElseIf btnNFsRecebidasdoGrupoDormenia.Checked Or btnNotasEmitidasSaidas.Checked Then
                    RelNFsRecebidasGrupoDormenia()
                End If
            End If
            ' This block runs for every non-ECF document type, after the Entrada/Saída dispatch
            ' above. If options from both groups are checked, two reports open one after the
            ' other.
            If btnGFE_ICMSSTNaoCalculados.Checked Then
                RelDivergenciasSubsExterna()
            ElseIf btnAnaliseXMLemitidoComICMSSTVazio.Checked Then
                RelAnaliseXMLemitidoComICMSSTVazio()
            ElseIf btnGFE_ValEntSimpl.Checked Or btnGFE_ValEntCompl.Checked Or btnGFE_NFeSaiSimpl.Checked Or btnGFE_NFeSaiCompl.Checked Then
                RelGFE_Validadas()
            End If

            ' The SAT and NFC checks are independent substring tests, so a type text containing
            ' both words would run both blocks.
            If cmbTipoDocumento.Text.Contains("SAT") Then
                If btnSAT_EmissaoPropria.Checked Then
                    RelSAT_EmissaoPropria()
                ElseIf btnSAT_EscrituracaoVsCadastro.Checked Then
                    RelSAT_EscrituracaoVSCadastro()
                ElseIf btnMapaResumo.Checked Or btnMapaResumoNovo.Checked Then

                End If

            End If

            If cmbTipoDocumento.Text.Contains("NFC") Then
                If btnNFC_EscrituracaoVsCadastro.Checked Then
                    RelNFC_EscrituracaoVSCadastro()
                ElseIf optNFCQuebraSeq.Checked Then
                    RelNFC_QuebraSeq()
                ElseIf btnNFC_EmissaoPropria.Checked Then
                    RelNFC_EmissaoPropria()
                ElseIf mnuNFCInutilizadas.Checked Then
                    RelNotasInutilizadasNFC()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' This overwrites the caller's sql string instead of appending to it. The CaixaEntrada
    ''' parameter shadows the form field of the same name.
    ''' </summary>
    Private Sub MontaSelectNotasVendaPJ(ByRef sql As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String)
        sql = " SELECT "
        sql = sql & " NUM_DOC as Numero,"
        sql = sql & " SER as Serie, "
        sql = sql & " DT_DOC as DataEmissao,"
        sql = sql & " COD_PART as CNPJ,"
        sql = sql & " R150_PART_NOME as RazaoSocial, "
        sql = sql & " C170_COD_ITEM as Produto,"
        sql = sql & " C170_DESCR_COMPL as Descricao,"
        sql = sql & " C170_CFOP as CFOP, "
        ' Null amounts count as zero. Example: item 100, IPI 10, ST 5, no FCP or returned IPI
        ' gives ValorItem 115.
        sql = sql & " ValorItem = (isnull(C170_VL_ITEM,0) + isnull(C170_VL_IPI,0) + isnull(C170_VL_ICMS_ST,0) + isnull(VL_ICMS_ST_FCP,0) + isnull(C170_VL_IPI_DEVOL,0)),"
        ' This is the accounting value: item minus discount, plus freight, insurance, other
        ' expenses, II, ST, FCP ST, returned IPI and IPI. Example: item 100, discount 10, freight
        ' 5, IPI 10 gives 105.
        sql = sql & " ValorContabil" & vbTab & "= "
        sql = sql & " isnull(C170_VL_ITEM,0) - "
        sql = sql & " isnull(C170_VL_DESC,0) +"
        sql = sql & " isnull(C170_VL_FRT,0) +"
        sql = sql & " isnull(C170_VL_SEG,0) +"
        sql = sql & " isnull(C170_VL_OUT_DA,0) +"
        sql = sql & " isnull(C170_ValorII,0) + "
        sql = sql & " isnull(C170_VL_ICMS_ST,0) +"
        sql = sql & " ISNULL(VL_ICMS_ST_FCP,0) +"
        sql = sql & " isnull(C170_VL_IPI_DEVOL,0) +"
        sql = sql & " isnull(C170_VL_IPI,0),"
        sql = sql & " ValorFrete = isnull(C170_VL_FRT,0),"
        sql = sql & " ValorItemFrete = isnull(C170_VL_ITEM,0) + isnull(C170_VL_FRT,0),"
        ' This repeats the ValorContabil sum and then adds freight once more, so freight is
        ' counted twice. With item 100 and freight 5 and nothing else, ValorContabil is 105 and
        ' ValorContabilFrete is 110.
        sql = sql & " ValorContabilFrete = "
        sql = sql & " isnull(C170_VL_ITEM,0) - "
        sql = sql & " isnull(C170_VL_DESC,0) +"
        sql = sql & " isnull(C170_VL_FRT,0) +"
        sql = sql & " isnull(C170_VL_SEG,0) +"
        sql = sql & " isnull(C170_VL_OUT_DA,0) +"
        sql = sql & " isnull(C170_ValorII,0) + "
        sql = sql & " isnull(C170_VL_ICMS_ST,0) +"
        sql = sql & " ISNULL(VL_ICMS_ST_FCP,0) +"
        sql = sql & " isnull(C170_VL_IPI_DEVOL,0) +"
        sql = sql & " isnull(C170_VL_IPI,0) +"
        sql = sql & " isnull(C170_VL_FRT,0)"
        sql = sql & " from Buffer_C100 "
        sql += " WHERE CaixaEntrada          = " & Funcoes.aspas(CaixaEntrada)
        ' The period is taken from the entry/exit date, falling back to the emission date when it
        ' is null. Mes and Ano are compared as quoted two- and four-digit strings against the
        ' integer results of month() and year().
        sql += " and    month(isnull(DT_E_S, DT_DOC)) =  " & Funcoes.aspas(Mes)
        sql += " and    year(isnull(DT_E_S, DT_DOC)) = " & Funcoes.aspas(Ano)
        sql = sql & " AND   C170_CFOP in ('5102','5405','6102','6404')"
        sql = sql & " AND   Status = 'C'"
        sql = sql & " AND   IND_OPER = '1'"
        sql = sql & " AND   COD_MOD  = '55'"
        sql = sql & " AND   COD_SIT not in ('02','03','04','05') "
        ' Only participants whose code is exactly 14 characters are kept. This is the length of a
        ' CNPJ, which restricts the list to companies.
        sql = sql & " AND   len(COD_PART) = 14"
        ' Participants registered under the DORMENIA economic group are excluded. The lookup goes
        ' through the [BRANCO] linked server, so that server must be reachable for the query to
        ' run.
        sql = sql & " AND   not exists (select 1 from [BRANCO].[MYGASGER].DBO.TorrorexCaixaEntrada c where COD_PART = c.Identificacao and GrupoEconomico ='DORMENIA')"
        sql = sql & " order by DT_DOC, NUM_DOC, R150_PART_NOME"
    End Sub

    ''' <summary>
    ''' The report is built from what is currently in the grid, not from a new query. The grid must
    ''' have the column aliases produced by MontaSelectNotasVendaPJ. A missing column throws, and
    ''' the error ends up in the message box below.
    ''' </summary>
    Public Sub RelNotasVendaPJ()
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Try
            Dim NotasVendaRJDS As System.Data.DataSet
            Dim r As Relatorio.NotasVendaRJRow

            Dim rpt As rpt_NotasVendaRJ
            Dim rptView As rptViewer
            Dim dt As New Relatorio.NotasVendaRJDataTable
            dt.Namespace = "NotasVendaRJ"
            Dim i As Integer
            For i = 0 To dtg.Rows.Count - 1
                r = dt.NewRow
                With r
                    ' An empty date or amount cell makes CDate/CDec fail. That aborts the whole
                    ' report, not just the row.
                    .Numero = dtg.Rows(i).Cells("Numero").Value.ToString.Trim
                    .Serie = dtg.Rows(i).Cells("Serie").Value.ToString.Trim
                    ' Dates are passed to the report as dd/MM/yyyy text, not as date values.
                    .DataEmissao = Format(CDate(dtg.Rows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                    .CNPJ = dtg.Rows(i).Cells("CNPJ").Value.ToString.Trim
                    .RazaoSocial = dtg.Rows(i).Cells("RazaoSocial").Value.ToString.Trim
                    .Produto = dtg.Rows(i).Cells("Produto").Value.ToString.Trim
                    .Descricao = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    .CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString.Trim
                    ' CDec parses the cell text using the current culture's decimal separator.
                    .ValorItem = CDec(dtg.Rows(i).Cells("ValorItem").Value.ToString.Trim)
                    .ValorContabil = CDec(dtg.Rows(i).Cells("ValorContabil").Value.ToString.Trim)
                    .ValorFrete = CDec(dtg.Rows(i).Cells("ValorFrete").Value.ToString.Trim)
                    .ValorItem_Frete = CDec(dtg.Rows(i).Cells("ValorItemFrete").Value.ToString.Trim)
                    .ValorContabil_Frete = CDec(dtg.Rows(i).Cells("ValorContabilFrete").Value.ToString.Trim)

                End With
                dt.Rows.Add(r)
            Next

            NotasVendaRJDS = New System.Data.DataSet
            NotasVendaRJDS.Tables.Add(dt)

            rpt = New rpt_NotasVendaRJ
            rpt.SetDataSource(NotasVendaRJDS)

            ' Formula texts are Crystal string literals wrapped in single quotes. A store name
            ' containing a single quote would break the formula.
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada & " (" & CaixaEntrada & ") '"
            rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"
            rpt.DataDefinition.FormulaFields("Title").Text = "' 13 - Notas de Venda emitidas para PJ '"

            rptView = New rptViewer
            rptView.rptDocument = rpt
            ' The viewer is modal, so this method does not return until the report window is
            ' closed.
            rptView.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Public Sub RelNotasSemGNRE()
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Try
            Dim ds As System.Data.DataSet
            Dim dr As Relatorio.Buffer_C800Row
            Dim rpt As rpt_Sem_GNRE
            Dim crystalReport As CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptView As rptViewer
            Dim dt As Relatorio.Buffer_C800DataTable
            dt = New Relatorio.Buffer_C800DataTable
            dt.Namespace = "Buffer_C800"
            ' Grid columns are mapped onto Buffer_C800 fields with unrelated names, and the report
            ' layout reads those fields. Serie goes into NR_SAT, the issuer's company name into
            ' COD_OBS, the participant UF into UNID, and the access key into CHV_CFE.
            For i As Integer = 0 To dtg.Rows.Count - 1
                dr = dt.NewRow
                With dr
                    .DT_DOC = Format(CDate(dtg.Rows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                    .NUM_CFE = dtg.Rows(i).Cells("Numero").Value.ToString.Trim
                    .NR_SAT = dtg.Rows(i).Cells("Serie").Value.ToString.Trim
                    .CNPJ_CPF = dtg.Rows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                    .COD_OBS = dtg.Rows(i).Cells("RazaoSocialEmitente").Value.ToString.Trim
                    .COD_ITEM = dtg.Rows(i).Cells("CodigoProdutoEfetivado").Value.ToString.Trim
                    .Descricao = dtg.Rows(i).Cells("Descricao").Value.ToString.Trim
                    .CFOP = dtg.Rows(i).Cells("CFOP").Value.ToString.Trim
                    .CHV_CFE = dtg.Rows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim
                    .UNID = dtg.Rows(i).Cells("UFPart").Value.ToString.Trim
                    ' Observacao is optional. COD_CTA is filled only when the grid carries that
                    ' column, and is otherwise left unset.
                    If dtg.Columns.Contains("Observacao") Then .COD_CTA = dtg.Rows(i).Cells("Observacao").Value.ToString.Trim

                End With
                dt.Rows.Add(dr)
            Next

            ds = New System.Data.DataSet
            ds.Tables.Add(dt)

            crystalReport = New CrystalDecisions.CrystalReports.Engine.ReportClass
            rpt = New rpt_Sem_GNRE

            ' The typed report is used through the ReportClass variable, so the data source and
            ' formulas below apply to rpt_Sem_GNRE.
            crystalReport = rpt

            crystalReport.SetDataSource(ds)

            crystalReport.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada & " (" & CaixaEntrada & ") " & "'"
            crystalReport.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            ' An empty grid still opens the report, showing this message instead of detail rows.
            If dt.Rows.Count = 0 Then crystalReport.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            rptView = New rptViewer
            rptView.rptDocument = crystalReport
            rptView.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Export is refused on an empty grid before asking for confirmation.
        If dtg.Rows.Count = 0 Then
            MsgBox("Não há Registros na Grid para serem Exportados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja exportar as informações da Grid para Excel?", vbQuestion + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub
        Dim ex As Exception
        Try
            ' The wait cursor is restored in Finally, so a failed export does not leave the form
            ' busy.
            Me.Cursor = Cursors.WaitCursor
            Funcoes.ExportToExcel(dtg, "", False, False)
        Catch ex
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
