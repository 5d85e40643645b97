' Builds and shows a Crystal Reports report of federal PIS/COFINS CST and rate divergences for
' outbound documents, using the rows already loaded in the Dtg grid. Each grid row is copied into
' a typed DIVERGENCIAS row. Optional columns are read only when the grid contains them. Extra
' calculated tax and difference fields are filled only when the report type is "Analítico" and the
' document type is "Saída". The filled table is wrapped in a DataSet and bound to one of two
' report classes picked by the same combo pair. It is then titled through formula fields and shown
' modally, and DB is closed in Finally if it is open.
Imports TORROREXFuncoes.Atualiza
Imports TORROREXFuncoes.Funcoes


Imports System.Data.Sql
Imports System.Data.OleDb
Imports Microsoft.Win32


Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form

    Private Sub Relatorio_DivergenciaCSTsFederaisXMLEscrituracao_Saidas()

        Dim Mes As String
        Dim Ano As String

        ' Month and year are zero-padded (month 3 becomes "03") and are used only for the
        ' Competencia formula field at the end.
        Mes = Format(Me.dtpCompetencia.Value.Month, "00")
        Ano = Format(Me.dtpCompetencia.Value.Year, "0000")

        Dim rptDS = New Relatorio.DIVERGENCIASDataTable
        rptDS.Namespace = "DIVERGENCIAS"

        Dim rptTable As Relatorio.DIVERGENCIASRow

        ' The maximum equals the row count and the bar advances once per row, so it is full
        ' exactly when the loop ends.
        ProgressBar1.Maximum = Dtg.Rows.Count
        ProgressBar1.Value = 0

        ProgressBar1.Visible = True

        Try
            'Percorrendo o DataGridView

            For VAux As Integer = 0 To Dtg.Rows.Count - 1

                ProgressBar1.Value = ProgressBar1.Value + 1
                ' DoEvents lets the progress bar repaint during the loop, but other queued UI
                ' events can also run before it finishes.
                Application.DoEvents()

                rptTable = rptDS.NewRow
                ' Every cell is read through Value.ToString, so a cell whose Value is Nothing
                ' raises an exception that jumps to the generic Catch and no report is shown.
                rptTable.COD_PART = Dtg.Rows(VAux).Cells("COD_PART").Value.ToString.Trim
                ' When this column is absent from the grid layout, the field is simply left unset.
                If Dtg.Columns.Contains("R150_PART_NOME") Then
                    rptTable.R150_PART_NOME = Dtg.Rows(VAux).Cells("R150_PART_NOME").Value.ToString.Trim
                End If
                rptTable.COD_MOD = Dtg.Rows(VAux).Cells("COD_MOD").Value.ToString.Trim
                rptTable.SER = Dtg.Rows(VAux).Cells("SER").Value.ToString.Trim
                ' Val reads only the leading numeric part, so text such as "123A" gives 123 and
                ' non-numeric text gives 0.
                rptTable.NUM_DOC = Val(Dtg.Rows(VAux).Cells("NUM_DOC").Value.ToString.Trim)
                rptTable.DT_E_S = ""
                ' Text that is not a date leaves the empty string set above; a valid date is
                ' rewritten as dd/MM/yyyy.
                If IsDate(Dtg.Rows(VAux).Cells("DT_E_S").Value.ToString.Trim) Then rptTable.DT_E_S = Format(CDate(Dtg.Rows(VAux).Cells("DT_E_S").Value.ToString.Trim), "dd/MM/yyyy")
                rptTable.COD_ITEM = Dtg.Rows(VAux).Cells("C170_COD_ITEM").Value.ToString.Trim
                rptTable.C170_DESCR_COMPL = Dtg.Rows(VAux).Cells("C170_DESCR_COMPL").Value.ToString.Trim
                If cmbTipoRelatorio.Text = "Analítico" Then
                    rptTable.C170_CFOP = Dtg.Rows(VAux).Cells("C170_CFOP").Value.ToString.Trim
                End If
                rptTable.XML_CSTPis = Dtg.Rows(VAux).Cells("XMLCST_PIS").Value.ToString.Trim
                rptTable.CSTPisSaida = Dtg.Rows(VAux).Cells("CSTPISSaida").Value.ToString.Trim
                rptTable.XML_CSTCofins = Dtg.Rows(VAux).Cells("XMLCST_COFINS").Value.ToString.Trim
                rptTable.CSTCofinsSaida = Dtg.Rows(VAux).Cells("CSTCOFINSSaida").Value.ToString.Trim

                ' Only the "Analítico" plus "Saída" combination reads the base and value columns,
                ' because those columns are expected in that grid layout.
                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Saída" Then
                    rptTable.C170_VL_BC_PIS = Dtg.Rows(VAux).Cells("C170_VL_BC_PIS").Value.ToString.Trim
                End If

                ' The rate comes from the C170 column when the grid has one, otherwise from the
                ' XML rate column.
                If Dtg.Columns.Contains("C170_ALIQ_PIS") Then
                    rptTable.C170_ALIQ_PIS = Dtg.Rows(VAux).Cells("C170_ALIQ_PIS").Value.ToString.Trim
                Else
                    rptTable.C170_ALIQ_PIS = Dtg.Rows(VAux).Cells("XML_ALIQ_PIS").Value.ToString.Trim
                End If

                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Saída" Then
                    rptTable.C170_VL_PIS = Dtg.Rows(VAux).Cells("C170_VL_PIS").Value.ToString.Trim
                    ' In "Analítico" plus "Saída" mode this overwrites the rate set just above, so
                    ' that mode needs the C170_ALIQ_PIS column to exist.
                    rptTable.C170_ALIQ_PIS = Dtg.Rows(VAux).Cells("C170_ALIQ_PIS").Value.ToString.Trim

                End If
                rptTable.LRealPISAliq = Dtg.Rows(VAux).Cells("LRealPISAliq").Value.ToString.Trim

                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Saída" Then
                    Dim ValorPIS As String
                    ValorPIS = ""

                    ' Replaces the XML CST stored earlier with the bookkeeping CST, matching the
                    ' 'Escr' column titles set for this report.
                    rptTable.XML_CSTPis = Dtg.Rows(VAux).Cells("C170_CST_PIS").Value.ToString.Trim
                    ' Expected PIS is base times rate divided by 100. Commas become dots because
                    ' Val accepts only '.' as the decimal point, so "1000,00" and "1,65" give 1000
                    ' × 1.65 / 100 = 16.5, formatted with two decimals.
                    ValorPIS = Format((Val(Dtg.Rows(VAux).Cells("C170_VL_BC_PIS").Value.ToString.Trim.Replace(",", ".")) * Val(Dtg.Rows(VAux).Cells("LRealPISAliq").Value.ToString.Trim.Replace(",", "."))) / 100, "###########0.00")
                    rptTable.CALC_PIS = ValorPIS

                    Dim DifPIS As String
                    DifPIS = ""
                    ' Difference is declared PIS minus calculated PIS. ValorPIS is cleaned again
                    ' because Format may emit the culture's comma separator; a declared 17,00
                    ' against 16.5 gives 0.50.
                    DifPIS = Format(Val(Dtg.Rows(VAux).Cells("C170_VL_PIS").Value.ToString.Trim.Replace(",", ".")) - Val(ValorPIS.Trim.Replace(",", ".")), "###########0.00")
                    rptTable.DIF_PIS = DifPIS

                End If


                If Dtg.Columns.Contains("C170_ALIQ_COFINS") Then
                    rptTable.C170_ALIQ_COFINS = Dtg.Rows(VAux).Cells("C170_ALIQ_COFINS").Value.ToString.Trim
                Else
                    rptTable.C170_ALIQ_COFINS = Dtg.Rows(VAux).Cells("XML_ALIQ_COFINS").Value.ToString.Trim
                End If
                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Saída" Then
                    rptTable.C170_ALIQ_COFINS = Dtg.Rows(VAux).Cells("C170_ALIQ_COFINS").Value.ToString.Trim
                    rptTable.C170_VL_COFINS = Dtg.Rows(VAux).Cells("C170_VL_COFINS").Value.ToString.Trim
                End If
                rptTable.LRealCOFINSAliq = Dtg.Rows(VAux).Cells("LRealCOFINSAliq").Value.ToString.Trim

                If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Saída" Then
                    Dim ValorCOFINS As String
                    ValorCOFINS = ""

                    rptTable.XML_CSTCofins = Dtg.Rows(VAux).Cells("C170_CST_COFINS").Value.ToString.Trim
                    ' The COFINS base is also read from the C170_VL_BC_PIS column: with 1000,00
                    ' and 7,6 the result is 1000 × 7.6 / 100 = 76.00.
                    ValorCOFINS = Format((Val(Dtg.Rows(VAux).Cells("C170_VL_BC_PIS").Value.ToString.Trim.Replace(",", ".")) * Val(Dtg.Rows(VAux).Cells("LRealCOFINSAliq").Value.ToString.Trim.Replace(",", "."))) / 100, "###########0.00")
                    rptTable.CALC_COFINS = ValorCOFINS

                    Dim DifCOFINS As String
                    DifCOFINS = ""
                    DifCOFINS = Format(Val(Dtg.Rows(VAux).Cells("C170_VL_COFINS").Value.ToString.Trim.Replace(",", ".")) - Val(ValorCOFINS.Trim.Replace(",", ".")), "###########0.00")
                    rptTable.DIF_COFINS = DifCOFINS

                End If

                ' The grid's NatRecCad value is stored in the table's C470_COD_ITEM field, and
                ' NatRecNota below goes into C481_CST_PIS; the report fields use these names.
                If Dtg.Columns.Contains("NatRecCad") Then
                    rptTable.C470_COD_ITEM = Dtg.Rows(VAux).Cells("NatRecCad").Value.ToString.Trim

                Else
                    rptTable.C470_COD_ITEM = ""
                End If

                If Dtg.Columns.Contains("NatRecNota") Then
                    rptTable.C481_CST_PIS = Dtg.Rows(VAux).Cells("NatRecNota").Value.ToString.Trim
                Else
                    rptTable.C481_CST_PIS = ""
                End If

                ' Observacao text is carried in the Ativ39ICMS field and left unset when the grid
                ' lacks the column.
                If Dtg.Columns.Contains("Observacao") Then
                    rptTable.Ativ39ICMS = Dtg.Rows(VAux).Cells("Observacao").Value.ToString.Trim
                End If

                rptDS.Rows.Add(rptTable)
            Next

            'Formula DS

            Dim Report As rptViewer
            ' Starts as a bare ReportClass and is always replaced by one of the two concrete
            ' reports below before use.
            Dim rptApp As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim ds As System.Data.DataSet


            ds = New System.Data.DataSet
            ds.Tables.Add(rptDS)

            ' The same combo condition as the loop picks the detailed report; every other
            ' combination uses the per-item report, which also receives 'Cad' titles for the
            ' registry columns.
            If cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Saída" Then

                Dim Rel As New rpt_Diverge_XML_Saida
                ' Formula field text is a Crystal formula, so titles are wrapped in single quotes
                ' to make them string literals.
                Rel.DataDefinition.FormulaFields("Titulo").Text = "'1 - Divergências dos CSTs Federais da Escrituração versus Cadastro (Analítico) - SAÍDAS'"
                Rel.DataDefinition.FormulaFields("TitPIS").Text = "'Escr'"
                Rel.DataDefinition.FormulaFields("TitCOF").Text = "'Escr'"
                Rel.DataDefinition.FormulaFields("TitPISa").Text = "'AliqEscr'"
                Rel.DataDefinition.FormulaFields("TitCOFa").Text = "'AliqEscr'"
                Rel.DataDefinition.FormulaFields("TitData").Text = "'DATA EMISSÃO'"

                rptApp = Rel
            Else
                Dim rel As New rpt_Diverge_XML_Saida_PorItem
                rel.DataDefinition.FormulaFields("Titulo").Text = "'1 - Divergências dos CSTs Federais da Escrituração versus Cadastro (Sintético) - SAÍDAS'"
                rel.DataDefinition.FormulaFields("TitPIS").Text = "'Escr'"
                rel.DataDefinition.FormulaFields("TitCOF").Text = "'Escr'"
                rel.DataDefinition.FormulaFields("TitPISa").Text = "'AliqEscr'"
                rel.DataDefinition.FormulaFields("TitCOFa").Text = "'AliqEscr'"

                rel.DataDefinition.FormulaFields("xTitPis").Text = "'Cad'"
                rel.DataDefinition.FormulaFields("xTitCOF").Text = "'Cad'"
                rel.DataDefinition.FormulaFields("xTitPISa").Text = "'AliqCad'"
                rel.DataDefinition.FormulaFields("xTitCOFa").Text = "'AliqCad'"

                rptApp = rel

            End If


            ' An empty grid still produces and shows a report, carrying this notice instead of
            ' data.
            If rptDS.Rows.Count = 0 Then
                rptApp.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            ' Single quotes are stripped from the name so they cannot end the Crystal string
            ' literal early.
            rptApp.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & Me.CaixaEntrada & " (" & Me.NomeCaixaEntrada.Replace("'", "").Trim & ")'"
            rptApp.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"
            rptApp.SetDataSource(ds)

            Report = New rptViewer
            Report.rptDocument = rptApp
            ' ShowDialog blocks until the viewer is closed, so the Finally block runs only
            ' afterwards.
            Report.ShowDialog()


        Catch ex As OleDbException
            ' Database errors are caught before the general handler so their message is labelled
            ' as coming from the database.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' The method never opens DB itself; it only closes it when it is found open.
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try
    End Sub
End Class
