' Builds a report of federal CST divergences for entries from the rows already loaded in the dtg
' grid. Each grid row is copied into a DIVERGENCIAS table row while the progress bar advances. The
' analytic entry combination also gets the CFOP, the PIS base, the declared values, the recomputed
' PIS and COFINS and their differences. The filled table is then bound to one of two report
' classes, chosen by cmbTipoRelatorio, whose title, box and period formula fields are set first.
' The report is shown modally in rptViewer, and any error becomes a message box.
Imports RaldaTor
Imports TORROREXFuncoes
Imports ValdaNo
Imports TorreNo.Relatorio

Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form



#Region "Relatorio_DivergenciaCSTsFederaisXMLEscrituracao_Entradas"
    Private Sub Relatorio_DivergenciaCSTsFederaisXMLEscrituracao_Entradas()
        ' Both parts are zero-padded so the period reads as a fixed-width "MM/yyyy" value; for
        ' example, month 3 becomes "03".
        Dim d As String = Format(dtpCompetencia.Value.Month, "00")
        Dim a As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim dr As DIVERGENCIASRow

        Dim dset As DataSet
        Dim cr As CrystalDecisions.CrystalReports.Engine.ReportClass

        Dim va As rptViewer

        Dim Diver As New Relatorio.DIVERGENCIASDataTable
        Diver.Namespace = "DIVERGENCIAS"

        ' The maximum equals the row count because the loop adds exactly one step per row, so the
        ' bar is full when the last row is copied.
        Me.ProgressBar1.Maximum = dtg.Rows.Count
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Visible = True

        Try

            For I = 0 To dtg.Rows.Count - 1

                Me.ProgressBar1.Value = Me.ProgressBar1.Value + 1
                ' DoEvents lets the form repaint the bar inside this long loop, and it also
                ' processes any other pending user input meanwhile.
                Application.DoEvents()

                dr = Diver.NewRow

                dr.ECF_FAB = dtg.Rows(I).Cells("COD_PART").Value.ToString.Trim & Space(1) & dtg.Rows(I).Cells("COD_PART").Value.ToString.Trim
                dr.COD_PART = dtg.Rows(I).Cells("COD_PART").Value.ToString.Trim

                ' This column and Observacao are checked with Contains first, so grids without
                ' them leave the matching report field unset instead of failing.
                If dtg.Columns.Contains("R150_PART_NOME") Then dr.R150_PART_NOME = dtg.Rows(I).Cells("R150_PART_NOME").Value.ToString.Trim

                dr.COD_MOD = dtg.Rows(I).Cells("COD_MOD").Value.ToString.Trim
                dr.SER = dtg.Rows(I).Cells("SER").Value.ToString.Trim
                ' Val reads only the leading numeric part of the text, so a non-numeric document
                ' number becomes 0.
                dr.NUM_DOC = Val(dtg.Rows(I).Cells("NUM_DOC").Value.ToString.Trim)
                ' The row is marked "E" only when the report is analytic and the document type is
                ' Entrada; every other combination gives "S".
                dr.TIPO_E_S = IIf(cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Entrada", "E", "S")
                dr.DT_E_S = ""
                ' DT_E_S stays empty unless the cell text parses as a date, in which case it is
                ' rewritten as dd/MM/yyyy.
                If IsDate(dtg.Rows(I).Cells("DT_E_S").Value.ToString.Trim) Then dr.DT_E_S = Format(CType(dtg.Rows(I).Cells("DT_E_S").Value.ToString.Trim, Date), "dd/MM/yyyy")

                dr.COD_ITEM = dtg.Rows(I).Cells("C170_COD_ITEM").Value.ToString.Trim

                dr.C170_DESCR_COMPL = dtg.Rows(I).Cells("C170_DESCR_COMPL").Value.ToString.Trim
                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Entrada" Then dr.C170_CFOP = dtg.Rows(I).Cells("C170_CFOP").Value.ToString.Trim

                dr.XML_CSTPis = dtg.Rows(I).Cells("C170_CST_PIS").Value.ToString.Trim
                dr.CSTPisSaida = dtg.Rows(I).Cells("CSTPIS").Value.ToString.Trim

                dr.XML_CSTCofins = dtg.Rows(I).Cells("C170_CST_COFINS").Value.ToString.Trim
                dr.CSTCofinsSaida = dtg.Rows(I).Cells("CSTCOFINS").Value.ToString.Trim

                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Entrada" Then dr.C170_VL_BC_PIS = dtg.Rows(I).Cells("C170_VL_BC_PIS").Value.ToString.Trim

                dr.C170_ALIQ_PIS = dtg.Rows(I).Cells("C170_ALIQ_PIS").Value.ToString.Trim
                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Entrada" Then dr.C170_VL_PIS = dtg.Rows(I).Cells("C170_VL_PIS").Value.ToString.Trim

                dr.LRealPISAliq = dtg.Rows(I).Cells("LRealPISAliq").Value.ToString.Trim

                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Entrada" Then

                    Dim CalcPIS As String = ""
                    ' Commas become dots because Val only accepts a dot as the decimal separator.
                    ' For example, base "1000,00" with rate "1,65" gives 1000 × 1.65 / 100 = 16.5,
                    ' formatted to two decimals in the current culture.
                    CalcPIS = Format((Val(dtg.Rows(I).Cells("C170_VL_BC_PIS").Value.ToString.Trim.Replace(",", ".")) * Val(dtg.Rows(I).Cells("LRealPISAliq").Value.ToString.Trim.Replace(",", "."))) / 100, "###########0.00")
                    dr.CALC_PIS = CalcPIS

                    Dim dif As String = ""
                    ' The difference is the declared PIS minus the recomputed PIS. The result is
                    ' stripped of commas again because Format may have written one. For example,
                    ' 17,00 − 16,50 gives 0.50, so a positive value means the declared amount is
                    ' higher.
                    dif = Format(Val(dtg.Rows(I).Cells("C170_VL_PIS").Value.ToString.Trim.Replace(",", ".")) - Val(CalcPIS.Trim.Replace(",", ".")), "###########0.00")
                    dr.DIF_PIS = dif
                End If

                dr.C170_ALIQ_COFINS = dtg.Rows(I).Cells("C170_ALIQ_COFINS").Value.ToString.Trim
                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Entrada" Then dr.C170_VL_COFINS = dtg.Rows(I).Cells("C170_VL_COFINS").Value.ToString.Trim

                dr.LRealCOFINSAliq = dtg.Rows(I).Cells("LRealCOFINSAliq").Value.ToString.Trim

                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Entrada" Then
                    Dim CalcCofins As String = ""
                    ' COFINS is recomputed from the same C170_VL_BC_PIS base, times
                    ' LRealCOFINSAliq over 100; for example, 1000 × 7.6 / 100 gives 76.00.
                    CalcCofins = Format((Val(dtg.Rows(I).Cells("C170_VL_BC_PIS").Value.ToString.Trim.Replace(",", ".")) * Val(dtg.Rows(I).Cells("LRealCOFINSAliq").Value.ToString.Trim.Replace(",", "."))) / 100, "###########0.00")
                    dr.CALC_COFINS = CalcCofins

                    Dim dif As String = ""
                    dif = Format(Val(dtg.Rows(I).Cells("C170_VL_COFINS").Value.ToString.Trim.Replace(",", ".")) - Val(CalcCofins.Trim.Replace(",", ".")), "###########0.00")
                    dr.DIF_COFINS = dif
                End If

                ' The Observacao text is carried in the Ativ39ICMS field of the report table.
                If dtg.Columns.Contains("Observacao") Then dr.Ativ39ICMS = dtg.Rows(I).Cells("Observacao").Value.ToString.Trim

                Diver.Rows.Add(dr)

            Next

            dset = New DataSet

            dset.Tables.Add(Diver)

            cr = New CrystalDecisions.CrystalReports.Engine.ReportClass

            ' Analytic mode uses rpt_Diverge_XML_Saida with percentage column titles and a date
            ' title that depends on the document type. Any other mode uses the per-item report
            ' with separate ESCR and CAD titles.
            If cmbTipoRelatorio.Text = "Analítico" Then
                Dim xRpt As New rpt_Diverge_XML_Saida()

                ' Formula field text is wrapped in single quotes so the report treats it as a
                ' string literal.
                xRpt.DataDefinition.FormulaFields.Item("Titulo").Text = "'1 - Divergências dos CSTs Federais da Escrituração Versus Cadastro (Analítico) - ENTRADAS'"

                xRpt.DataDefinition.FormulaFields.Item("TitPIS").Text = "'ESCR%'"
                xRpt.DataDefinition.FormulaFields.Item("TitCOF").Text = "'ESCR%'"
                xRpt.DataDefinition.FormulaFields.Item("TitPISa").Text = "'ESCR%'"
                xRpt.DataDefinition.FormulaFields.Item("TitCOFa").Text = "'ESCR%'"

                xRpt.DataDefinition.FormulaFields.Item("TitData").Text = "'DATA EMISSÃO'"
                If cmbTipoDocumento.Text = "Entrada" Then xRpt.DataDefinition.FormulaFields.Item("TitData").Text = "'DATA ENTRADA'"

                cr = xRpt
            Else
                Dim xRpt As New rpt_Diverge_XML_Saida_PorItem()

                xRpt.DataDefinition.FormulaFields.Item("Titulo").Text = "'1 - Divergências dos CSTs Federais da Escrituração Versus Cadastro (Sintético) - ENTRADAS'"

                xRpt.DataDefinition.FormulaFields.Item("TitPIS").Text = "'ESCR'"
                xRpt.DataDefinition.FormulaFields.Item("TitCOF").Text = "'ESCR'"
                xRpt.DataDefinition.FormulaFields.Item("TitPISa").Text = "'% ESCR'"
                xRpt.DataDefinition.FormulaFields.Item("TitCOFa").Text = "'% ESCR'"

                xRpt.DataDefinition.FormulaFields.Item("xTitPis").Text = "'CAD'"
                xRpt.DataDefinition.FormulaFields.Item("xTitCOF").Text = "'CAD'"
                xRpt.DataDefinition.FormulaFields.Item("xTitPISa").Text = "'% CAD'"
                xRpt.DataDefinition.FormulaFields.Item("xTitCOFa").Text = "'% CAD'"


                cr = xRpt
            End If

            ' An empty grid still opens the report, showing this message in place of data.
            If Diver.Rows.Count = 0 Then
                cr.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            ' Apostrophes are removed from the box name because the value sits inside a
            ' single-quoted formula literal, where a stray quote would end the string early.
            cr.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" + Me.CaixaEntrada + " (" + Me.NomeCaixaEntrada.Replace("'", "").Trim + ")'"

            cr.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & d & "/" & a & "'"

            ' The data source is bound only after all formula fields are set, and the dataset
            ' holds just the one table.
            cr.SetDataSource(dset)

            va = New rptViewer
            va.rptDocument = cr

            ' ShowDialog blocks until the viewer is closed, so the method returns only after the
            ' report is dismissed.
            va.ShowDialog()

        Catch Erro As OleDb.OleDbException
            ' The database exception is caught before the general one because it is the more
            ' specific type.
            MsgBox("Mensagem do Banco de Dados: " & Erro.Message, vbCritical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, vbCritical, "MENSAGEM DE ERRO")
        End Try

    End Sub
#End Region


End Class
