' Copies every row of the form's grid into a typed credit table, picks the entry or exit synthetic
' Crystal report from the Entrada flag, and binds the table to it through a DataSet. It then sets
' three formula fields and shows the report in a modal viewer. Entrada also decides which grid
' columns feed which table fields. Any exception goes to a message box, and the shared DB
' connection is closed afterwards if it is open.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports Relatorio.CRED_OUTORGADODataTable
Imports TorreNo.Relatorio
Imports System.Windows.Forms

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    Public Sub RelCredOutorgadoSintetico(ByVal Entrada As Boolean)
        Dim Competencia, Ano As String
        Try

            ' Month is padded to two digits and year to four, so month 3 gives "03"; the two are
            ' later joined as "03/" plus the year.
            Competencia = Format(dtpCompetencia.Value.Month, "00")
            Ano = Format(dtpCompetencia.Value.Year, "0000")

            '-----------------------------------------------------------------
            'Criação de Tabela temporária com os valores
            '-----------------------------------------------------------------

            Dim tblCred_OutorgadoSaida As New Relatorio.CRED_OUTORGADODataTable
            tblCred_OutorgadoSaida.Namespace = "CredOutorgado"
            Dim rowCOSaida As Relatorio.CRED_OUTORGADORow

            ' Each grid row becomes one table row; an empty grid still opens the report with no
            ' detail rows.
            For Comp As Integer = 0 To dtg.Rows.Count - 1

                rowCOSaida = tblCred_OutorgadoSaida.NewRow

                ' The entry branch takes the XML_ columns for the ICMS fields and the declared
                ' values for VL_BC and ALIQ. Some columns land in fields with other names:
                ' XML_CST_ICMS goes to NroFabricacao and COD_NCM to ECF_CX.
                If Entrada Then

                    rowCOSaida.COD_MOD = dtg.Rows(Comp).Cells("COD_MOD").Value.ToString.Trim
                    rowCOSaida.NroFabricacao = dtg.Rows(Comp).Cells("XML_CST_ICMS").Value.ToString.Trim
                    ' CDec has no blank fallback, so an empty cell here throws and aborts the
                    ' whole report through the Catch.
                    rowCOSaida.VL_BC = CDec(dtg.Rows(Comp).Cells("VL_BC_ICMS").Value.ToString.Trim)
                    rowCOSaida.ALIQ = CDec(dtg.Rows(Comp).Cells("ALIQ_ICMS").Value.ToString.Trim)
                    ' A blank cell becomes 0; any other text is converted to the field's type when
                    ' assigned. IIf evaluates both branches, so both reads happen either way.
                    rowCOSaida.VL_ICMS_Extorno = IIf(dtg.Rows(Comp).Cells("VL_ICMS").Value.ToString.Trim = "", 0, dtg.Rows(Comp).Cells("VL_ICMS").Value.ToString.Trim)
                    rowCOSaida.CST = dtg.Rows(Comp).Cells("CST_ICMS").Value.ToString.Trim
                    rowCOSaida.VL_BC_ICMS = IIf(dtg.Rows(Comp).Cells("XML_VL_BC_ICMS").Value.ToString.Trim = "", 0, dtg.Rows(Comp).Cells("XML_VL_BC_ICMS").Value.ToString.Trim)
                    rowCOSaida.ALI_ICMS = dtg.Rows(Comp).Cells("XML_ALIQ_ICMS").Value.ToString.Trim
                    rowCOSaida.VL_ICMS = IIf(dtg.Rows(Comp).Cells("XML_VL_ICMS").Value.ToString.Trim = "", 0, dtg.Rows(Comp).Cells("XML_VL_ICMS").Value.ToString.Trim)
                    rowCOSaida.DESCRI_COMPL = dtg.Rows(Comp).Cells("Descricao").Value.ToString.Trim
                    rowCOSaida.COD_ITEM = dtg.Rows(Comp).Cells("COD_ITEM").Value.ToString.Trim
                    rowCOSaida.CFOP = dtg.Rows(Comp).Cells("CFOP").Value.ToString.Trim
                    rowCOSaida.ECF_CX = dtg.Rows(Comp).Cells("COD_NCM").Value.ToString.Trim

                Else

                    ' The exit branch uses the same VL_BC_ICMS and ALIQ_ICMS columns but stores
                    ' them in VL_BC_ICMS and ALI_ICMS. VL_BC comes from VL_BC_ICMS_CADPROD, the
                    ' reversal from ValorEstorno, and NCM goes to COD_NCM.
                    rowCOSaida.COD_MOD = dtg.Rows(Comp).Cells("COD_MOD").Value.ToString.Trim
                    rowCOSaida.VL_BC_ICMS = CDec(dtg.Rows(Comp).Cells("VL_BC_ICMS").Value.ToString.Trim)
                    rowCOSaida.ALI_ICMS = dtg.Rows(Comp).Cells("ALIQ_ICMS").Value.ToString.Trim
                    rowCOSaida.ALIQ = CDec(dtg.Rows(Comp).Cells("Aliq").Value.ToString.Trim)
                    rowCOSaida.VL_BC = IIf(dtg.Rows(Comp).Cells("VL_BC_ICMS_CADPROD").Value.ToString.Trim = "", 0, dtg.Rows(Comp).Cells("VL_BC_ICMS_CADPROD").Value.ToString.Trim)
                    rowCOSaida.VL_ICMS_Extorno = IIf(dtg.Rows(Comp).Cells("ValorEstorno").Value.ToString.Trim = "", 0, dtg.Rows(Comp).Cells("ValorEstorno").Value.ToString.Trim)
                    rowCOSaida.VL_ICMS = IIf(dtg.Rows(Comp).Cells("VL_ICMS").Value.ToString.Trim = "", 0, dtg.Rows(Comp).Cells("VL_ICMS").Value.ToString.Trim)
                    rowCOSaida.CST = dtg.Rows(Comp).Cells("CST_ICMS").Value.ToString.Trim
                    rowCOSaida.DESCRI_COMPL = dtg.Rows(Comp).Cells("Descricao").Value.ToString.Trim
                    rowCOSaida.COD_ITEM = dtg.Rows(Comp).Cells("COD_ITEM").Value.ToString.Trim
                    rowCOSaida.CFOP = dtg.Rows(Comp).Cells("CFOP").Value.ToString.Trim
                    rowCOSaida.COD_NCM = dtg.Rows(Comp).Cells("COD_NCM").Value.ToString.Trim

                End If

                tblCred_OutorgadoSaida.Rows.Add(rowCOSaida)

            Next

            Dim ds As New DataSet
            ds.Tables.Add(tblCred_OutorgadoSaida)

            Dim rpt As New ReportClass
            Dim rptCredOutorgadoSaida As New rpt_CreditoOutorgado_SaidaSintetico
            Dim rptCredOutorgadoEntrada As New rpt_CreditoOutorgado_EntradaSintetico
            ' The placeholder is disposed straight away and replaced by one of the two instances,
            ' both of which are always created.
            rpt.Dispose()

            If Entrada Then
                rpt = rptCredOutorgadoEntrada
            Else
                rpt = rptCredOutorgadoSaida
            End If

            ' The report reads the credit table from this DataSet.
            rpt.SetDataSource(ds)
            ' Each formula value is wrapped in single quotes so Crystal reads it as a string
            ' literal. A quote inside these values would end that literal early, so apostrophes
            ' are removed from the name.
            rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Competencia & "/" & Ano & "'"
            rpt.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório de Crédito Outorgado - " & IIf(Entrada, "Entrada", "Saída") & " Sintético'"
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & CaixaEntrada & " ) - " & NomeCaixaEntrada.Replace("'", "") & "'"

            ' ShowDialog blocks until the viewer closes; only then are both report instances
            ' closed and disposed.
            Dim frm As New rptViewer
            frm.rptDocument = rpt
            frm.ShowDialog()
            frm.Dispose()
            rptCredOutorgadoSaida.Close()
            rptCredOutorgadoSaida.Dispose()
            rptCredOutorgadoEntrada.Close()
            rptCredOutorgadoEntrada.Dispose()

        Catch ex As Exception

            MsgBox("Mensagem do Processamento: " & ex.Message)

        Finally

            ' Runs after success or after the message box, closing DB only when it is open.
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try
    End Sub

End Class
