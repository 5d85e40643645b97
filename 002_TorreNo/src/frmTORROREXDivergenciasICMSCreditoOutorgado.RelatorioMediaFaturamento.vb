' Builds the credit-outorgado report from the two grids on this form, and exports the main grid to
' Excel. Each non-blank row of dtg becomes one row of a typed MapaResumo table, with month, year
' and output values placed into reused columns. That table feeds a Crystal report. Totals from
' dtg2 and the selected competence are passed in as quoted formula-field strings. Both methods
' close the shared DB connection in Finally blocks.
Imports System.Data.OleDb
Imports RaldaTor.VariaveisGlobais

Partial Public Class frmTORROREXDivergenciasICMSCreditoOutorgado
    Inherits System.Windows.Forms.Form

    Public Sub RelCreditoOutorgadoComMediaNoFaturamento()
        Dim M As String
        Dim A As String
        Try
            ' Zero-padded text parts of the competence, e.g. month 7 gives "07" and year 987 gives
            ' "0987".
            M = Format(dtpCompetencia.Value.Month, "00")
            A = Format(dtpCompetencia.Value.Year, "0000")

            Dim TabVendas As New Relatorio.MapaResumoDataTable
            TabVendas.Namespace = "CredOutorgado"
            Dim DrMapaResumo As Relatorio.MapaResumoRow
            For i As Integer = 0 To dtg.Rows.Count - 1
                ' Rows whose Ano cell is blank are left out of the report.
                If IsDBNull(dtg.Rows(i).Cells("Ano").Value.ToString.Trim) Or dtg.Rows(i).Cells("Ano").Value.ToString.Trim = "" Then
                    GoTo Prox
                End If
                DrMapaResumo = TabVendas.NewRow()
                ' Every row gets the first day of the selected competence as its movement date.
                DrMapaResumo.DataMovimento = "01" & "/" & M & "/" & A
                DrMapaResumo.NroFabricacao = ""
                DrMapaResumo.PDV = ""
                DrMapaResumo.t07 = 0
                ' Mes goes into Nome, Ano into both CRZ and tDia, and the two value columns into
                ' tCANtDesc and tContabil, where the report reads them.
                DrMapaResumo.Nome = dtg.Rows(i).Cells("Mes").Value.ToString.Trim
                DrMapaResumo.CRZ = dtg.Rows(i).Cells("Ano").Value.ToString.Trim
                DrMapaResumo.tDia = dtg.Rows(i).Cells("Ano").Value.ToString.Trim
                DrMapaResumo.tCANtDesc = CDec(dtg.Rows(i).Cells("ValorSaidasCreditoOutorgado").Value.ToString.Trim)
                DrMapaResumo.tContabil = CDec(dtg.Rows(i).Cells("ValorSaidas").Value.ToString.Trim)
                TabVendas.Rows.Add(DrMapaResumo)
Prox:
            Next

            Dim DsMapaResumo As New DataSet
            DsMapaResumo.Tables.Add(TabVendas)

            Dim RepORTT As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim CrMapa As New TORROREXFuncoes.rptCreditoOutorgado_Com_Media_No_Faturamento
            RepORTT = CrMapa
            RepORTT.SetDataSource(DsMapaResumo)
            ' The single quotes make Crystal read the formula as a string literal.
            RepORTT.DataDefinition.FormulaFields("Competencia").Text =
                "'" & M & "/" & A & "'"

            RepORTT.DataDefinition.FormulaFields("Title").Text =
                "'2 - Relatório Estorno de Crédito Outorgado - Portaria SRE N.09/22 – Artigo 5º'"

            RepORTT.DataDefinition.FormulaFields("CaixaEntrada").Text =
                "'( " & CaixaEntrada & " ) - " & NomeCaixaEntrada & "'"
            ' Each pass overwrites the same four formula fields, so the report shows the last dtg2
            ' row's values.
            For i As Integer = 0 To dtg2.Rows.Count - 1
                ' Under an en-US culture, 1234.5 is formatted as "1,234.50".
                RepORTT.DataDefinition.FormulaFields("ValorICMS").Text = "'" & Format(CDec(dtg2.Rows(i).Cells("ValorICMS").Value.ToString.Trim), "###,###,##0.00") & "'"
                RepORTT.DataDefinition.FormulaFields("MediaValorSaidasCreditoOutorgado").Text = "'" & Format(CDec(dtg2.Rows(i).Cells("MediaValorSaidasCreditoOutorgado").Value.ToString.Trim), "###,###,##0.00") & "'"
                RepORTT.DataDefinition.FormulaFields("MediaValorSaidas").Text = "'" & Format(CDec(dtg2.Rows(i).Cells("MediaValorSaidas").Value.ToString.Trim), "###,###,##0.00") & "'"
                RepORTT.DataDefinition.FormulaFields("ValorE111").Text = "'" & Format(CDec(dtg2.Rows(i).Cells("ValorE111").Value.ToString.Trim), "###,###,##0.00") & "'"
            Next
            Dim RptV As New rptViewer
            RptV.rptDocument = RepORTT
            RptV.ShowDialog()
        Catch ex As Exception
            ' Any failure, including a non-numeric grid value passed to CDec, ends in this message
            ' box.
            MsgBox("Mensagem do Processamento: " & ex.Message)
        Finally
            ' Closes the shared connection if it is open, even though this method never opens it.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub btnGerarPlanilhaExcel_Click_1(sender As Object, e As EventArgs) Handles btnGerarPlanilhaExcel.Click
        If dtg.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Return
        End If
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." &
                  vbNewLine & vbNewLine & "Exportar?", vbYesNo + vbExclamation, "MENSAGEM") = vbNo Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' Lets the wait cursor repaint before the export blocks the UI thread.
        Application.DoEvents()
        Try
            ' Opened before the export. The Finally block closes it and restores the cursor even
            ' if the export throws.
            If DB.State = ConnectionState.Closed Then DB.Open()
            Funcoes.ExportToExcel(dtg, "", False, False)
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
