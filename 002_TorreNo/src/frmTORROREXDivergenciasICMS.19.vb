Imports TORROREXFuncoes
Imports RaldaTor.Funcoes
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.File
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    Sub RelatorioDifal_872015()
        Dim Titulo As String = "Relatório DIFAL EC 87/2015"
        Dim Inicio As Date
        Dim Fim As Date
        Dim di As String = "01/" & Strings.Format(dtpCompetencia.Value.Month, "00") & "/" & Strings.Format(dtpCompetencia.Value.Year, "0000")
        Dim df As String = "01/" & Strings.Format(dtpCompetencia.Value.Month, "00") & "/" & Strings.Format(dtpCompetencia.Value.Year, "0000")
        ' The implicit string-to-Date conversion uses the current culture, so "01/MM/yyyy" reads
        ' day-first only under a day/month culture.
        Inicio = di
        Fim = df
        ' Both strings hold the first of the month, so this turns Fim into the month's last day.
        ' For example, February of a leap year gives the 1st to the 29th.
        Fim = Fim.AddMonths(1).AddDays(-1)
        Dim ds As DataSet
        Try
            Dim rowDT As Relatorio.InterestaduaisUso3_4Row
            Dim dt As New Relatorio.InterestaduaisUso3_4DataTable
            dt.Namespace = "InterestaduaisUso3_4"
            Dim Preenche = 0
            For Preenche = 0 To dtg.Rows.Count - 1
                rowDT = dt.NewRow
                ' Every grid row needs a parseable DT_DOC. One empty or invalid date aborts the
                ' whole report.
                rowDT.DT_DOC = Strings.Format(CDate(dtg.Rows(Preenche).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
                rowDT.NUM_DOC = dtg.Rows(Preenche).Cells("NUM_DOC").Value.ToString
                rowDT.COD_PART = dtg.Rows(Preenche).Cells("COD_PART").Value.ToString
                rowDT.R150_PART_NOME = dtg.Rows(Preenche).Cells("R150_PART_NOME").Value.ToString
                rowDT.R150_PART_UF = dtg.Rows(Preenche).Cells("R150_PART_UF").Value.ToString
                rowDT.UsoItem = dtg.Rows(Preenche).Cells("UsoItem").Value.ToString
                rowDT.NCM = dtg.Rows(Preenche).Cells("NCM").Value.ToString
                rowDT.C170_COD_ITEM = dtg.Rows(Preenche).Cells("C170_COD_ITEM").Value.ToString
                rowDT.C170_DESCR_COMPL = dtg.Rows(Preenche).Cells("C170_DESCR_COMPL").Value.ToString
                rowDT.C170_CFOP = dtg.Rows(Preenche).Cells("C170_CFOP").Value.ToString
                rowDT.C170_CST_ICMS = dtg.Rows(Preenche).Cells("C170_CST_ICMS").Value.ToString
                ' The DIFAL values are stored in fields with different names: the destination and
                ' sender ICMS go into C170_VL_BC_ICMS and C170_VL_ICMS, and the two FCP values go
                ' into the CADPROD fields.
                rowDT.C170_VL_BC_ICMS = dtg.Rows(Preenche).Cells("VL_ICMS_UF_DEST").Value.ToString
                rowDT.C170_VL_ICMS = dtg.Rows(Preenche).Cells("VL_ICMS_UF_REM").Value.ToString
                rowDT.CADPROD_VL_BC_ICMS = dtg.Rows(Preenche).Cells("VL_FCP_UF_DEST").Value.ToString
                rowDT.CADPROD_VL_ICMS = dtg.Rows(Preenche).Cells("VL_FCP_UF_REM").Value.ToString
                dt.Rows.Add(rowDT)
            Next

            ds = New DataSet
            ds.Tables.Add(dt)
            'Atribui ao RPT
            Dim rptDocument As New rpt_Diverge_Difal_872015
            rptDocument.SetDataSource(ds)
            rptDocument.DataDefinition.FormulaFields("Title").Text = Funcoes.aspas(Titulo)
            rptDocument.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            rptDocument.DataDefinition.FormulaFields("Competencia").Text = "'" & "Período de Emissão: " & Inicio & " até " & Fim & "'"
            ' An empty grid still opens the report, showing this message instead of rows.
            If dt.Rows.Count = 0 Then rptDocument.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"

            Dim rptDocumento As New rptViewer
            rptDocumento.rptDocument = rptDocument
            rptDocumento.ShowDialog()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    Private Sub btnImprimirCreditoOutorgado_Click_1(sender As Object, e As EventArgs) Handles btnImprimirCreditoOutorgado.Click
        If CredOutorgado = "S" Then
            btnRefresh_Click(sender, e)
            If CredOutorgadoSintetico Then
                ' Only the exact text "Entrada" selects inbound. Any other text, "Saída" included,
                ' prints outbound.
                RelCredOutorgadoSintetico(IIf(cmbTipoDocumento.Text = "Entrada", True, False))
            Else
                RelCredOutorgado(IIf(cmbTipoDocumento.Text = "Entrada", True, False))
            End If
        Else
            btnReprocessarTicket.Enabled = False
        End If
    End Sub

    Private Sub btnImprimirDivergenciaCreditoOutorgado_Click(sender As Object, e As EventArgs) Handles btnImprimirDivergenciaCreditoOutorgado.Click
        ' The leave handler runs and pending messages are pumped before the check reads the form.
        txtAte_Leave_LostFocus(sender, e)
        Application.DoEvents()
        ' Late-bound Name lookup. When another control calls this handler, it only updates the
        ' reprocess button.
        If sender.Name = "btnImprimirDivergenciaCreditoOutorgado" Then
            DivergenciaCreditoOutorgado()
        End If
        ' Reprocessing requires the exact accented text "Saída".
        If cmbTipoDocumento.Text = "Saída" Then
            btnReprocessarTicket.Enabled = True
        Else
            btnReprocessarTicket.Enabled = False
        End If
    End Sub

End Class
