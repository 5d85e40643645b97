' Builds an on-screen Crystal Reports listing of ICMS ST divergences on outgoing documents from
' the rows currently in the form's grid dtg. Each grid row is copied into a typed DIVERGENCIAS
' row, and optional columns are copied only when the grid has them. The table is then wrapped in a
' DataSet and bound to the report. Formula fields for title, empty-result message, caixa de
' entrada and competência are filled from form state (CaixaEntrada, NomeCaixaEntrada,
' dtpCompetencia), which must be set before the call. Only report setup and display sit inside the
' Try.
Imports System.Drawing.Printing
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting
Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


#Region "Divergências"
    ''' <summary>
    ''' The menu item is used only to pick the title suffix.
    ''' </summary>
    Public Sub RelDivergenciasICMSSTSaida(ByVal btn As System.Windows.Forms.ToolStripMenuItem)

        ' A menu item named "btnICMSSTEstadual" gives "Estadual/Interestadual (Saída)"; any other
        ' name gives "InterEstadual (Saída)".
        Dim titulo As String = "4 - ICMS ST do cadastro versus XML " & IIf(btn.Name = "btnICMSSTEstadual", "Estadual/Interestadual (Saída)", "InterEstadual (Saída)")

        Dim DIVERGENCIAS As New Relatorio.DIVERGENCIASDataTable
        DIVERGENCIAS.Namespace = "Divergencias"
        ' Produces one report row per grid row, in grid order. The columns read without a Contains
        ' check must exist in the grid, or the loop throws before the Try is reached.
        For i As Integer = 0 To dtg.Rows.Count - 1
            Dim rowPrint As Relatorio.DIVERGENCIASRow
            rowPrint = DIVERGENCIAS.NewRow
            ' ECF_FAB receives the document number, the same value written to NUM_DOC below.
            rowPrint.ECF_FAB = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
            rowPrint.SER = dtg.Rows(i).Cells("SER").Value.ToString
            ' Keeps only the first three characters, upper-cased, so "comércio" becomes "COM". Mid
            ' returns the whole string when it is shorter than three characters.
            rowPrint.Ativ39ICMS = Mid(dtg.Rows(i).Cells("Atividade").Value.ToString, 1, 3).ToUpper
            rowPrint.OrigemMercadoria = dtg.Rows(i).Cells("Origem Mercadoria").Value.ToString()
            rowPrint.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString
            rowPrint.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString
            rowPrint.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString
            rowPrint.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString
            ' CDate parses the cell text under the current culture, and the result is reformatted
            ' as dd/MM/yyyy. An empty or unparsable cell throws here.
            rowPrint.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString), "dd/MM/yyyy")
            rowPrint.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString
            rowPrint.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString
            rowPrint.C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString
            rowPrint.R200_COD_NCM = dtg.Rows(i).Cells("R200_COD_NCM").Value.ToString
            rowPrint.C170_VL_OUT_DA = dtg.Rows(i).Cells("C170_VL_OUT_DA").Value.ToString
            ' From here on, columns are copied only if the grid has them. An absent column leaves
            ' that field of the row unset.
            If dtg.Columns.Contains("C170_CST_ICMS") Then rowPrint.C170_CST_ICMS = dtg.Rows(i).Cells("C170_CST_ICMS").Value.ToString()
            If dtg.Columns.Contains("C170_VL_BC_ICMS_ST") Then rowPrint.C170_VL_BC_ICMS_ST = dtg.Rows(i).Cells("C170_VL_BC_ICMS_ST").Value.ToString()
            If dtg.Columns.Contains("C170_VL_ICMS_ST") Then rowPrint.C170_VL_ICMS_ST = dtg.Rows(i).Cells("C170_VL_ICMS_ST").Value.ToString()
            If dtg.Columns.Contains("C170_ALIQ_ICMS") Then rowPrint.C170_ALIQ_ICMS = dtg.Rows(i).Cells("C170_ALIQ_ICMS").Value.ToString()
            If dtg.Columns.Contains("IVA_XML") Then rowPrint.IVA_XML = dtg.Rows(i).Cells("IVA_XML").Value.ToString
            If dtg.Columns.Contains("XML_REDUCAOBASEICMS") Then rowPrint.XML_REDUCAOBASEICMS = dtg.Rows(i).Cells("XML_REDUCAOBASEICMS").Value.ToString
            If dtg.Columns.Contains("VL_BC_ICMS_ST_CADPROD") Then rowPrint.VL_BC_ICMS_ST_CADPROD = dtg.Rows(i).Cells("VL_BC_ICMS_ST_CADPROD").Value.ToString()
            If dtg.Columns.Contains("VL_ICMS_ST_CADPROD") Then rowPrint.VL_ICMS_ST_CADPROD = dtg.Rows(i).Cells("VL_ICMS_ST_CADPROD").Value.ToString()
            If dtg.Columns.Contains("ICMSAliqOpeInt_CADPROD") Then rowPrint.ICMSAliqOpeInt_CADPROD = dtg.Rows(i).Cells("ICMSAliqOpeInt_CADPROD").Value.ToString()
            If dtg.Columns.Contains("IVAAjustadoImp_CADPROD") Then rowPrint.IVAAjustadoImp_CADPROD = dtg.Rows(i).Cells("IVAAjustadoImp_CADPROD").Value.ToString()
            If dtg.Columns.Contains("IVAOpeInt_CADPROD") Then rowPrint.IVAOpeInt_CADPROD = dtg.Rows(i).Cells("IVAOpeInt_CADPROD").Value.ToString()
            If dtg.Columns.Contains("IVAAjustado_CADPROD") Then rowPrint.IVAAjustado_CADPROD = dtg.Rows(i).Cells("IVAAjustado_CADPROD").Value.ToString()
            If dtg.Columns.Contains("ICMSReducOpeInt_CADPROD") Then rowPrint.CADPROD_ICMSREDUCOPEINT = dtg.Rows(i).Cells("ICMSReducOpeInt_CADPROD").Value.ToString()
            If dtg.Columns.Contains("DIFERENCA") Then rowPrint.DIF_VL_ICMS_ST = dtg.Rows(i).Cells("DIFERENCA").Value.ToString()
            If dtg.Columns.Contains("ICMSValorPauta") Then rowPrint.ICMSValorPauta = dtg.Rows(i).Cells("ICMSValorPauta").Value.ToString()

            ' The four observation texts go into fields whose names describe other data, each with
            ' a readable label prefix. ",." is collapsed to ".", so "10,.5" prints as "10.5".
            If dtg.Columns.Contains("VBIP_Observacao") Then rowPrint.CSTPisSaida = "Base de Calculo ICMS Proprio: " & dtg.Rows(i).Cells("VBIP_Observacao").Value.ToString().Replace(",.", ".")
            If dtg.Columns.Contains("IOP_Observacao") Then rowPrint.XML_CSTCofins = "Alíquota ICMS Proprio: " & dtg.Rows(i).Cells("IOP_Observacao").Value.ToString().Replace(",.", ".")
            If dtg.Columns.Contains("VBIST_Observacao") Then rowPrint.CSTCofinsSaida = "Base de Calculo ICMS ST: " & dtg.Rows(i).Cells("VBIST_Observacao").Value.ToString().Replace(",.", ".")
            If dtg.Columns.Contains("VR_Observacao") Then rowPrint.CAIXAENTRADA = "Aliquota ICMS ST: " & dtg.Rows(i).Cells("VR_Observacao").Value.ToString().Replace(",.", ".")

            DIVERGENCIAS.Rows.Add(rowPrint)
        Next

        Try
            Dim dtsImpDivergencia As New DataSet

            ' A fresh table is built on each call, so it is not already owned by another DataSet
            ' when added here.
            dtsImpDivergencia.Tables.Add(DIVERGENCIAS)

            Dim rpt As New ReportClass
            Dim rptDiverge_XML_ICMS_ST_Saida As New rpt_Diverge_XML_ICMS_ST_Saida
            Dim rptDiverge_XML_ICMS_ST_Saida_Agrupado_COM_OBS As New rpt_Diverge_XML_ICMS_ST_Agrupado_COM_OBS

            rpt = rptDiverge_XML_ICMS_ST_Saida
            ' This grouped report with observations is the instance that receives the data and is
            ' displayed.
            rpt = rptDiverge_XML_ICMS_ST_Saida_Agrupado_COM_OBS

            rpt.SetDataSource(dtsImpDivergencia)
            ' Formula text is wrapped in single quotes so Crystal treats it as a string literal.
            rpt.DataDefinition.FormulaFields("Title").Text = "'" & titulo & "'"

            ' With no grid rows, the report still opens and shows this message instead of data.
            If DIVERGENCIAS.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'" & "Não Houve Informação para Impressão" & "'"
            End If

            With rpt.DataDefinition.FormulaFields("CaixaEntrada")
                ' Shows the code followed by its name in parentheses.
                .Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            End With

            With rpt.DataDefinition.FormulaFields("Competencia")
                ' The month is zero-padded to two digits and the year to four, so month 3 prints
                ' as "03".
                .Text = "'" & Format(CInt(dtpCompetencia.Value.Month), "00") & "/" & Format(CInt(dtpCompetencia.Value.Year), "0000") & "'"
            End With

            Dim T As New rptViewer
            T.rptDocument = rpt
            ' ShowDialog is modal, so the method returns only after the viewer is closed.
            T.ShowDialog()

        Catch ex As Exception
            ' Any failure during report setup or display is shown as an information box, and the
            ' method then ends without a report.
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub
#End Region


End Class
