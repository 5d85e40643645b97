' Builds the DIFAL report from the rows currently shown in the grid, and handles two print buttons
' for the granted-credit reports. RelatorioDifal_872015 copies each dtg row into a typed
' InterestaduaisUso3_4 table, wraps it in a DataSet, binds it to the report and opens it modally
' in rptViewer. The granted-credit button refreshes the data first and then picks the summary or
' detailed report. The divergence button first runs txtAte_Leave_LostFocus and lets pending UI
' messages run, then sets btnReprocessarTicket by document type.
Imports TorreNo.Relatorio
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form




    Public Sub RelatorioDifal_872015()
        Dim h1 As String = "Relatório DIFAL EC 87/2015"

        Dim strDataInicio As String = "01/" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000")
        Dim strDataFim As String = "01" & "/" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000")

        ' The dd/MM/yyyy strings are converted with the current culture's date parsing.
        Dim dtDe As Date = CType(strDataInicio, DateTime)
        Dim dtAte As Date = CType(strDataFim, DateTime)
        dtAte = dtAte.AddMonths(1).AddDays(-1)
        Try
            Dim ds As DataSet


            Dim dt As New InterestaduaisUso3_4DataTable()
            dt.Namespace = "InterestaduaisUso3_4"
            For i = 0 To Me.dtg.Rows.Count - 1


                Dim rw As InterestaduaisUso3_4Row = dt.NewRow()

                ' The cell value is converted to a date and stored back as dd/MM/yyyy text.
                rw.DT_DOC = Format(CType(dtg.Rows(i).Cells("DT_DOC").Value.ToString(), DateTime), "dd/MM/yyyy")
                rw.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString()
                rw.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString()
                rw.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString()
                rw.R150_PART_UF = dtg.Rows(i).Cells("R150_PART_UF").Value.ToString()
                rw.UsoItem = dtg.Rows(i).Cells("UsoItem").Value.ToString()
                rw.NCM = dtg.Rows(i).Cells("NCM").Value.ToString()
                rw.C170_COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString()
                rw.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString()
                rw.C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString()
                rw.C170_CST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString()

                ' The four DIFAL amounts go into the C170 and CADPROD base and ICMS fields:
                ' destination ICMS, sender ICMS, destination FCP and sender FCP, in that order.
                rw.C170_VL_BC_ICMS = CDec(dtg.Rows(i).Cells("VL_ICMS_UF_DEST").Value.ToString())
                rw.C170_VL_ICMS = CDec(dtg.Rows(i).Cells("VL_ICMS_UF_REM").Value.ToString())
                rw.CADPROD_VL_BC_ICMS = CDec(dtg.Rows(i).Cells("VL_FCP_UF_DEST").Value.ToString())
                rw.CADPROD_VL_ICMS = CDec(dtg.Rows(i).Cells("VL_FCP_UF_REM").Value.ToString())

                dt.Rows.Add(rw)
            Next

            ds = New DataSet
            ds.Tables.Add(dt)

            'Set report source
            Dim rp As New rpt_Diverge_Difal_872015
            rp.SetDataSource(ds)
            rp.DataDefinition.FormulaFields.Item("Title").Text = Funcoes.aspas(h1)
            ' Single quotes are removed from the name because the formula text is itself a
            ' single-quoted literal.
            rp.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            rp.DataDefinition.FormulaFields.Item("Competencia").Text = "'Período de Emissão: " & dtDe & " até " & dtAte & "'"

            ' An empty grid still opens the report, with a no-data message.
            If dt.Rows.Count = 0 Then
                rp.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            'Show report 
            Dim rptViewer As New rptViewer
            rptViewer.rptDocument = rp
            rptViewer.ShowDialog()

        Catch ex As Exception
            ' Only the message is kept; the original exception type and stack trace are lost.
            Throw New Exception(ex.Message)
        End Try
    End Sub

    Private Sub btnImprimirCreditoOutorgado_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirCreditoOutorgado.Click
        ' Any flag value other than "S" prints nothing and disables the reprocess button.
        If CredOutorgado = "S" Then
            btnRefresh_Click(sender, e)
            If Me.CredOutorgadoSintetico Then
                Me.RelCredOutorgadoSintetico(IIf(cmbTipoDocumento.Text = "Entrada", True, False))
            Else
                Me.RelCredOutorgado(IIf(cmbTipoDocumento.Text = "Entrada", True, False))
            End If
        Else
            Me.btnReprocessarTicket.Enabled = False
        End If
    End Sub

    Private Sub btnImprimirDivergenciaCreditoOutorgado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirDivergenciaCreditoOutorgado.Click
        txtAte_Leave_LostFocus(sender, e)
        Application.DoEvents()

        ' DivergenciaCreditoOutorgado runs only when this button is the sender, not when the
        ' handler is called with another control.
        If (sender.Name = "btnImprimirDivergenciaCreditoOutorgado") Then
            DivergenciaCreditoOutorgado()
        End If
        ' Reprocessing is enabled only for outgoing ("Saída") documents.
        If cmbTipoDocumento.Text = "Saída" Then
            btnReprocessarTicket.Enabled = True
        Else
            btnReprocessarTicket.Enabled = False
        End If

    End Sub


End Class
