' Shows, for one inbox named by Identificacao or for all inboxes, a monthly grid of NFC document
' status read from the stored procedure PrRFDNumerosAusentesNFCSaida2. The Consult handler fills
' the shared Dataset, then selects the first filter entry, which makes
' cmbFiltros_SelectedIndexChanged bind either the second result table (per-day chart) or the first
' (per-date detail rows, narrowed by the chosen filter and series). Form_Load must run first,
' since it sets the all-inbox mode and the inbox name that later queries and reports use.
' Double-clicking a day opens frmNFC, and the two print buttons copy the visible grid into typed
' tables for Crystal reports.
Imports TORROREXFuncoes
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports RalvaNia
Imports System.Web.UI
Imports RaldaTor.ZALSALIX_Relatorios
Imports System.Data.OleDb

Public Class frmMonitorCentralNFCVisaoSit
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim RS As New OleDbDataAdapter
    Dim SQL As String
    ''' <summary>
    ''' Set by the caller before the form is shown. Empty turns on the all-inbox view in Form_Load;
    ''' otherwise it is bound as the inbox parameter of the query and written into report titles.
    ''' </summary>
    Public Identificacao As String = ""
    Public ChaveConsultaSATSefaz As String = ""
    Public UF As String = ""
    ''' <summary>
    ''' Inbox name looked up in Form_Load and copied into every printed row and title; it stays
    ''' empty in the all-inbox view.
    ''' </summary>
    Private NomeCaixaEntrada As String
    Private Serie As String
    Private LinhaCorrente As Integer
    Private ColunaCorrente As Integer
    ''' <summary>
    ''' Decided once in Form_Load; it controls the confirmation prompt and whether the query binds
    ''' an inbox or sends NULL.
    ''' </summary>
    Private VisaoTodasCaixasEntrada As Boolean
    ''' <summary>
    ''' Shared between the Consult handler, which clears and refills it, and the filter handler,
    ''' which only reads Tables(0) and Tables(1). Count = 0 means no query has succeeded yet.
    ''' </summary>
    Dim Dataset As New DataSet

    ''' <summary>
    ''' Activated fires each time the form regains focus, so a competence left in RFD.INI under
    ''' MALOTE triggers one automatic query.
    ''' </summary>
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        Dim NomeApp As String
        Dim CompetenciaMalote As String

        NomeApp = System.AppDomain.CurrentDomain.BaseDirectory + "RFD.INI"

        CompetenciaMalote = Funcoes.INIRead(NomeApp, "MALOTE", "CompetenciaVindaMalote", "")

        If Not CompetenciaMalote.Trim.Length = 0 Then
            ' CDate parses the stored text with the current culture.
            txtCompetencia.Value = CDate(CompetenciaMalote)
            ' Both keys are blanked before the query runs, so later activations find an empty
            ' value and do not query again.
            Funcoes.INIWrite(NomeApp, "MALOTE", "CompetenciaVindaMalote", "")
            Funcoes.INIWrite(NomeApp, "MALOTE", "TipoDOC", "")

            btnConsultar_Click(btnConsultar, e)
        End If

    End Sub

    ''' <summary>
    ''' When an inbox is given but CaixaEntrada.SelectRegistro fails, the sub returns early. The
    ''' name stays empty, the month keeps its designer value and the filter list is never filled.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim CRegDB As New CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)

        If Identificacao.Trim.Length = 0 Then
            VisaoTodasCaixasEntrada = True
            NomeCaixaEntrada = ""
        Else
            VisaoTodasCaixasEntrada = False

            CRegDB.Identificacao = Identificacao
            If Not CRegDB.SelectRegistro = True Then
                Exit Sub
            End If
            NomeCaixaEntrada = CRegDB.Nome.Trim

        End If

        ' Any day of the current month yields its 1st, because "01/" is prefixed to "MM/yyyy".
        ' This relies on a day-first date culture for CDate.
        txtCompetencia.Value = CDate("01/" + Format(Now(), "MM/yyyy"))

        cmbFiltros.Items.Clear()
        cmbFiltros.Items.Add("<grafico>")
        cmbFiltros.Items.Add("<todos>")
        cmbFiltros.Items.Add("Numeros Ausentes Por Dia (Diário)")
        cmbFiltros.Items.Add("Sem Movimento")
        cmbFiltros.Items.Add("Sem Divergencias")
        ' No entry is selected, so nothing is rendered until a successful query sets index 0.
        cmbFiltros.SelectedIndex = -1

        btnIncluiDesativadas.Checked = False

    End Sub

    ''' <summary>
    ''' Also called directly from Form_Activated after the month has been set from the INI file.
    ''' </summary>
    Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click

        Dim DtaIni, DataFim As Date
        Dim SQL As String

        Dim DB As OleDbConnection
        Dim cmd As OleDbCommand
        Dim DA As OleDbDataAdapter
        Dim ex As Exception
        Dim DataP As String

        ' Only the all-inbox view asks for confirmation, and the default button is No.
        If VisaoTodasCaixasEntrada = True Then
            If MsgBox("ATENÇÃO:" + vbNewLine + vbNewLine + "Executar Para Todas as Caixas de Entradas Implicará em um Tempo de Processamento Significativo" + vbNewLine + vbNewLine + "Deseja Continuar ?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        ' Resetting to -1 fires the filter handler, which exits at once on the empty text. It also
        ' guarantees that the later switch to index 0 counts as a change.
        cmbFiltros.SelectedIndex = -1
        txtSerie.Text = ""

        ' These locals hide the class-level fields of the same names; the connection is opened and
        ' closed entirely within this call.
        DB = New OleDbConnection
        cmd = New OleDbCommand

        DB.ConnectionString = My.Settings.ConnectionStringDB

        cmd.Connection = DB

        DataP = "01/" + txtCompetencia.Text

        Me.Cursor = Cursors.WaitCursor

        ' DtaIni is the 1st of the picked month. DataFim adds one month and subtracts a day, so
        ' April gives the 30th and a leap-year February gives the 29th.
        DtaIni = CDate("01/" + Format(txtCompetencia.Value.Month, "00") + "/" + Format(txtCompetencia.Value.Year, "0000"))
        DataFim = CDate("01/" + Format(txtCompetencia.Value.Month, "00") + "/" + Format(txtCompetencia.Value.Year, "0000")).AddMonths(1).AddDays(-1)

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' OleDb binds "?" markers by position, so the name given to AddWithValue is only a
            ' label. Only the inbox is bound; the dates and the flag are embedded as text through
            ' Funcoes.aspas.
            SQL = "exec PrRFDNumerosAusentesNFCSaida2"

            If Not VisaoTodasCaixasEntrada = True Then
                SQL += " @CaixaEntrada = ?,"
                cmd.Parameters.AddWithValue("@CaixaEntrada", Identificacao)
            Else
                ' In the all-inbox view no parameter is added and the literal NULL is sent.
                SQL += " @CaixaEntrada = NULL,"
            End If

            SQL += " @DataInicio = " + Funcoes.aspas(Format(DtaIni, "yyyy/MM/dd")) + ","
            SQL += " @DataFinal = " + Funcoes.aspas(Format(DataFim, "yyyy/MM/dd"))

            ' The "include deactivated" checkbox becomes the text flag "S" or "N".
            SQL += ", @IncluirDesativadas = " + Funcoes.aspas(IIf(btnIncluiDesativadas.Checked = True, "S", "N"))

            cmd.CommandText = SQL

            DA = New OleDbDataAdapter
            DA.SelectCommand = cmd

            Dataset.Tables.Clear()
            ' With several result sets, Fill names the tables "Tabela", "Tabela1" and so on. The
            ' filter handler depends on this order: index 1 feeds the chart and index 0 the detail
            ' view.
            DA.Fill(Dataset, "Tabela")

            ' Index 0 is "<grafico>", so this fires the filter handler and renders the chart view.
            cmbFiltros.SelectedIndex = 0

        Catch ex

            ' On a database error the grid stays cleared and the combo stays unselected.
            MsgBox("Mensagem Database: " + ex.Message, MsgBoxStyle.Information, "MENSAGEM")

        Finally

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub ColorirStatus(ByVal ApartirColuna As Integer)

        Dim col, lin As Integer

        For lin = 0 To DataGridView1.Rows.Count - 1
            For col = ApartirColuna To DataGridView1.Columns.Count - 1
                DataGridView1.Rows(lin).Cells(col).Style.Font = New Font(DataGridView1.Font, FontStyle.Bold)

                If DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "X" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Green
                ElseIf DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "O" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Blue
                ElseIf DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "Z" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Red
                ElseIf DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "S" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Black
                ElseIf DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "A" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Red
                ElseIf DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "P" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Red
                ElseIf DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "M" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Black
                ElseIf DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "I" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Purple
                ElseIf DataGridView1.Rows(lin).Cells(col).Value.ToString.Trim = "D" Then
                    DataGridView1.Rows(lin).Cells(col).Style.ForeColor = Color.Red
                End If

            Next
        Next

    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        ' Coloring is reapplied from column 2 after each user sort.
        ColorirStatus(2)
    End Sub

    ''' <summary>
    ''' Enabled only after the chart view is rendered, so the grid holds the chart columns named
    ''' below.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        Me.Cursor = Cursors.WaitCursor

        Dim Lin As ZALSALIX_relatorioRow
        Dim Tabela As New ZALSALIX_relatorioDataTable

        Tabela.Namespace = "Relatorio"

        Dim lin1 As Integer

        For lin1 = 0 To DataGridView1.Rows.Count - 1
            Lin = Tabela.NewRow

            Lin.Identificacao = DataGridView1.Rows(lin1).Cells("CaixaEntrada").Value.ToString.Trim
            Lin.Nome = NomeCaixaEntrada
            Lin.NroFabricacao = DataGridView1.Rows(lin1).Cells("Serie").Value.ToString.Trim
            Lin.codigoacesso = DataGridView1.Rows(lin1).Cells("CodigoLocal").Value.ToString.Trim
            Lin.d1 = DataGridView1.Rows(lin1).Cells("d01").Value.ToString.Trim
            Lin.d2 = DataGridView1.Rows(lin1).Cells("d02").Value.ToString.Trim
            Lin.d3 = DataGridView1.Rows(lin1).Cells("d03").Value.ToString.Trim
            Lin.d4 = DataGridView1.Rows(lin1).Cells("d04").Value.ToString.Trim
            Lin.d5 = DataGridView1.Rows(lin1).Cells("d05").Value.ToString.Trim
            Lin.d6 = DataGridView1.Rows(lin1).Cells("d06").Value.ToString.Trim
            Lin.d7 = DataGridView1.Rows(lin1).Cells("d07").Value.ToString.Trim
            Lin.d8 = DataGridView1.Rows(lin1).Cells("d08").Value.ToString.Trim
            Lin.d9 = DataGridView1.Rows(lin1).Cells("d09").Value.ToString.Trim
            Lin.d10 = DataGridView1.Rows(lin1).Cells("d10").Value.ToString.Trim
            Lin.d11 = DataGridView1.Rows(lin1).Cells("d11").Value.ToString.Trim
            Lin.d12 = DataGridView1.Rows(lin1).Cells("d12").Value.ToString.Trim
            Lin.d13 = DataGridView1.Rows(lin1).Cells("d13").Value.ToString.Trim
            Lin.d14 = DataGridView1.Rows(lin1).Cells("d14").Value.ToString.Trim
            Lin.d15 = DataGridView1.Rows(lin1).Cells("d15").Value.ToString.Trim
            Lin.d16 = DataGridView1.Rows(lin1).Cells("d16").Value.ToString.Trim
            Lin.d17 = DataGridView1.Rows(lin1).Cells("d17").Value.ToString.Trim
            Lin.d18 = DataGridView1.Rows(lin1).Cells("d18").Value.ToString.Trim
            Lin.d19 = DataGridView1.Rows(lin1).Cells("d19").Value.ToString.Trim
            Lin.d20 = DataGridView1.Rows(lin1).Cells("d20").Value.ToString.Trim
            Lin.d21 = DataGridView1.Rows(lin1).Cells("d21").Value.ToString.Trim
            Lin.d22 = DataGridView1.Rows(lin1).Cells("d22").Value.ToString.Trim
            Lin.d23 = DataGridView1.Rows(lin1).Cells("d23").Value.ToString.Trim
            Lin.d24 = DataGridView1.Rows(lin1).Cells("d24").Value.ToString.Trim
            Lin.d25 = DataGridView1.Rows(lin1).Cells("d25").Value.ToString.Trim
            Lin.d26 = DataGridView1.Rows(lin1).Cells("d26").Value.ToString.Trim
            Lin.d27 = DataGridView1.Rows(lin1).Cells("d27").Value.ToString.Trim
            Lin.d28 = DataGridView1.Rows(lin1).Cells("d28").Value.ToString.Trim
            ' d29 to d31 are filled only when visible, meaning the chart loop found those days in
            ' the month. In a 28-day February all three are left unset.
            If DataGridView1.Columns("d29").Visible = True Then Lin.d29 = DataGridView1.Rows(lin1).Cells("d29").Value.ToString.Trim
            If DataGridView1.Columns("d30").Visible = True Then Lin.d30 = DataGridView1.Rows(lin1).Cells("d30").Value.ToString.Trim
            If DataGridView1.Columns("d31").Visible = True Then Lin.d31 = DataGridView1.Rows(lin1).Cells("d31").Value.ToString.Trim

            Tabela.Rows.Add(Lin)

        Next

        ' An empty grid still yields one row carrying the inbox id and name, so the report has
        ' data to render alongside the "no records" message.
        If DataGridView1.Rows.Count = 0 Then
            Lin = Tabela.NewRow

            Lin.Identificacao = Identificacao
            Lin.Nome = NomeCaixaEntrada
            If DataGridView1.Columns("d29").Visible = True Then Lin.d29 = ""
            If DataGridView1.Columns("d30").Visible = True Then Lin.d30 = ""
            If DataGridView1.Columns("d31").Visible = True Then Lin.d31 = ""

            Tabela.Rows.Add(Lin)
        End If

        Try
            Dim TabelaAux As New DataTable("Tabela")
            TabelaAux = Tabela

            Dim Relatorio As New rptVisaoSitNFC
            Relatorio.SetDataSource(TabelaAux)

            ' Crystal formula text is wrapped in single quotes so it is read as a string literal.
            Relatorio.DataDefinition.FormulaFields.Item("competencia").Text = "'" + txtCompetencia.Text + "'"

            If DataGridView1.Rows.Count = 0 Then
                Relatorio.DataDefinition.FormulaFields.Item("SubMensagem").Text = "'Não existem registros a serem impressos.'"
            End If

            Dim rptView As New TorreNo.rptViewer
            rptView.rptDocument = Relatorio
            rptView.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Changing the month invalidates the shown grid, so the columns are dropped and printing is
    ''' blocked until a new query.
    ''' </summary>
    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged

        DataGridView1.Columns.Clear()
        btnImprimir.Enabled = False

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        ' Columns 0 and 1 hold no day status, nor column 2 in the chart view, and header clicks
        ' give RowIndex -1.
        If DataGridView1.SelectedCells.Count < 0 Or e.ColumnIndex < 2 Or e.RowIndex < 0 Then Exit Sub
        If cmbFiltros.Text = "<grafico>" And e.ColumnIndex < 3 Then Exit Sub

        Dim Data, DataT As String

        Data = ""

        If cmbFiltros.Text = "<grafico>" Then
            Data = Format(Val(DataGridView1.Columns(e.ColumnIndex).Name.Replace("D", "")), "00") + "/" + txtCompetencia.Text
        Else
            ' In the detail view, the date comes from the row's own Data column.
            Data = DataGridView1.Rows(e.RowIndex).Cells("Data").Value.ToString.Trim
        End If

        ' The same date goes to dataNFC and to the txtAte picker of frmNFC.
        DataT = Data

        Dim NFC As New frmNFC
        NFC.Text = "RFDMonitor.NET Central - Visão Situacional das NFC's - " + CType(frmMenu.m_ChildFormNumber, String) + "   (" + NomeCaixaEntrada + ")"
        NFC.Identificacao = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntrada").Value.ToString.Trim
        NFC.VisaoSit = True
        NFC.SerieEspecifico = DataGridView1.Rows(e.RowIndex).Cells("Serie").Value.ToString.Trim
        NFC.dataNFC = CDate(Data)
        NFC.txtAte.Value = CDate(DataT)

        ' The cursor is restored and pending paints are processed before the modal dialog blocks
        ' this form.
        Me.Cursor = Cursors.Default
        Me.Refresh()
        System.Windows.Forms.Application.DoEvents()
        NFC.Refresh()
        NFC.ShowDialog()

    End Sub

    ''' <summary>
    ''' Enabled only in the detail view. The grid is bound to a filtered DataView, so only the rows
    ''' passing the current filter and series are printed.
    ''' </summary>
    Private Sub btnRelatorioQuebraSequencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelatorioQuebraSequencial.Click

        Try

            If DataGridView1.Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                System.Windows.Forms.Application.DoEvents()
                MsgBox("Não existe dados na Grid para ser Impresso!")
                Exit Sub
            End If

            Dim QuebrasRelatorio As New ZALSALIX_Relatorios.ZALSALIX_RelQuebraSeqSATDataTable
            Dim Lin As ZALSALIX_RelQuebraSeqSATRow

            QuebrasRelatorio.Namespace = "QuebradeSequencial"

            Dim lin1 As Integer

            For lin1 = 0 To DataGridView1.Rows.Count - 1
                Lin = QuebrasRelatorio.NewRow()
                ' The Data text is reparsed and reformatted as dd/MM/yyyy. A value that cannot be
                ' parsed raises an exception that ends in the Catch message.
                Lin.DataEmissao = Format(CDate(DataGridView1.Rows(lin1).Cells("Data").Value.ToString), "dd/MM/yyyy")
                Lin.NSerieSAT = DataGridView1.Rows(lin1).Cells("Serie").Value.ToString
                Lin.UltimoCFeAnterior = DataGridView1.Rows(lin1).Cells("UltimaNFE").Value.ToString
                Lin.PrimeiroCFe = DataGridView1.Rows(lin1).Cells("PrimeiraNFE").Value.ToString
                Lin.FaixasAusentes = DataGridView1.Rows(lin1).Cells("FaixasAusentes").Value.ToString
                QuebrasRelatorio.Rows.Add(Lin)
            Next

            Dim Ds As New DataSet
            ' SetDataSource receives a DataSet that wraps the typed table.
            Ds.Tables.Add(QuebrasRelatorio)

            Dim rptdemo As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim Relatorio As New rptQuebraSeqNFC
            rptdemo = Relatorio

            rptdemo.SetDataSource(Ds)
            rptdemo.DataDefinition.FormulaFields.Item("Data").Text = "'" + txtCompetencia.Text.Trim + "'"
            ' Apostrophes in the inbox name are doubled so they do not end the quoted Crystal
            ' string early.
            rptdemo.DataDefinition.FormulaFields.Item("NomeEmpresa").Text = "'" + "( " + Identificacao + " ) - " + NomeCaixaEntrada.Replace("'", "''") + "              " + "Filtro/Critério: " + cmbFiltros.Text + "'"

            Dim rptView As New TorreNo.rptViewer
            rptView.rptDocument = rptdemo
            rptView.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.Cursor = Cursors.Default
            System.Windows.Forms.Application.DoEvents()
        End Try

    End Sub

    ''' <summary>
    ''' Also handles txtSerie.LostFocus, so leaving the series box reapplies the current view with
    ''' the new series filter.
    ''' </summary>
    Private Sub cmbFiltros_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFiltros.SelectedIndexChanged, txtSerie.LostFocus

        ' Both print buttons are disabled first; each branch re-enables only the one that matches
        ' the columns it binds.
        btnImprimir.Enabled = False
        btnRelatorioQuebraSequencial.Enabled = False

        If cmbFiltros.Text.Trim.Length = 0 Then Exit Sub

        ' Before the first successful query there are no tables to bind.
        If Dataset.Tables.Count = 0 Then
            Exit Sub
        End If

        Dim Str As String

        If cmbFiltros.Text = "<grafico>" Then

            Dim Data As Date
            Dim CellStyle As DataGridViewCellStyle

            ' Starting from "1 = 1" lets every optional condition be appended with " AND ...".
            Str = "1 = 1"
            ' Val reads leading digits, so "015" becomes 15 and "12x" becomes 12. Text that is
            ' blank or non-numeric gives 0 and adds no series filter. Formatting with the
            ' invariant culture keeps the RowFilter number free of local separators.
            If Not Val(txtSerie.Text) = 0 Then
                Str += " AND Serie = " + Val(txtSerie.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            End If

            Dim RegCorrente, d As Integer
            Dim Dado As DataView

            Dado = New DataView(Dataset.Tables(1))
            If Not Dado Is Nothing Then
                Dado.RowFilter = Str.Trim
            End If
            DataGridView1.DataSource = Dado

            ' If binding produced no columns, the remaining layout code is skipped.
            If DataGridView1.Columns.Count = 0 Then Exit Sub

            ' All three late-month columns are hidden first; the loop below shows again only the
            ' days the month actually has.
            DataGridView1.Columns("d29").Visible = False
            DataGridView1.Columns("d30").Visible = False
            DataGridView1.Columns("d31").Visible = False

            DataGridView1.Columns("CaixaEntrada").Width = 100
            DataGridView1.Columns("Serie").Width = 30

            Data = ("01/") + txtCompetencia.Text
            ' Walks from the 1st while the year and month still match the picker. Column 2 + day
            ' is used, so day 1 is column 3 and a 30-day month shows columns 3 to 32 while d31
            ' stays hidden. This relies on the result set putting the day columns from index 3 in
            ' day order.
            Do While Format(Data, "yyyyMM") = Format(txtCompetencia.Value, "yyyyMM")
                d = 2 + DateAndTime.Day(Data)
                DataGridView1.Columns(d).Width = 32
                DataGridView1.Columns(d).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                DataGridView1.Columns(d).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                DataGridView1.Columns(d).ReadOnly = True
                DataGridView1.Columns(d).Visible = True
                Data = Data.AddDays(1)
            Loop

            CellStyle = New DataGridViewCellStyle
            CellStyle.BackColor = Color.FromArgb(CType(216, Byte), CType(228, Byte), CType(248, Byte))
            DataGridView1.AlternatingRowsDefaultCellStyle = CellStyle

            ' Cell selection lets the user pick a single day cell for the double-click drill-down.
            DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect

            DataGridView1.Columns("CodigoLocal").HeaderText = "Ident. Local (PDV)"

            DataGridView1.Columns("CodigoLocal").Width = 90
            DataGridView1.Columns("CodigoLocal").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("CodigoLocal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("CodigoLocal").ReadOnly = True

            ColorirStatus(2)

            btnImprimir.Enabled = True

        Else
            ' The check looks at the rows currently shown, from whatever view is bound. When that
            ' grid is empty, the detail view is not bound.
            If DataGridView1.Rows.Count = 0 Then
                Exit Sub
            End If

            Str = "1 = 1"
            If cmbFiltros.Text = "Numeros Ausentes Por Dia (Diário)" Then
                Str += " AND [FaixasAusentes] <> ''"
            ElseIf cmbFiltros.Text = "Sem Movimento" Then
                Str += " AND [PrimeiraNFE] = 0 AND [UltimaNFE] = 0 "
            ElseIf cmbFiltros.Text = "Sem Divergencias" Then
                Str += " AND [FaixasAusentes] = '' AND [PrimeiraNFE] <> 0 AND [UltimaNFE] <> 0 "
            End If

            If Not Val(txtSerie.Text) = 0 Then
                Str += " AND Serie = " + Val(txtSerie.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            End If

            Dim Dado As DataView

            Dado = New DataView(Dataset.Tables(0))
            If Not Dado Is Nothing Then
                Dado.RowFilter = Str.Trim
            End If

            DataGridView1.DataSource = Dado

            ' DBNull cells display as blank text.
            DataGridView1.DefaultCellStyle.NullValue = ""

            Dim PCon As Integer

            ' The last column stretches to fill the remaining width; the others size to their
            ' displayed content.
            For PCon = 0 To DataGridView1.ColumnCount - 1
                If PCon = DataGridView1.ColumnCount - 1 Then
                    DataGridView1.Columns.Item(PCon).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Else
                    DataGridView1.Columns.Item(PCon).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next

            'Aqui vc pode trocar por WrapMode = False
            '[ fica na mesma linha]
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

            Me.DataGridView1.AllowUserToAddRows = False
            Me.DataGridView1.AllowUserToDeleteRows = False
            Me.DataGridView1.AllowUserToResizeColumns = True
            Me.DataGridView1.AllowUserToResizeRows = False

            'Cor nas linhas
            Dim CellStyle As New DataGridViewCellStyle
            CellStyle.BackColor = Color.FromArgb( _
        CType(216, Byte), CType(228, Byte), CType(248, Byte) _
        )
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = CellStyle

            DataGridView1.MultiSelect = True
            ' The detail grid is read-only with whole-row selection, which also allows several
            ' rows to be selected.
            DataGridView1.ReadOnly = True

            'Ativando o Select de toda linha
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            DataGridView1.RowHeadersVisible = True

            ' This report reads the Data, Serie, PrimeiraNFE, UltimaNFE and FaixasAusentes
            ' columns, which only the detail table supplies.
            btnRelatorioQuebraSequencial.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Toggling the deactivated flag changes the query parameters, so the shown grid is dropped and
    ''' printing is blocked until Consult runs again.
    ''' </summary>
    Private Sub btnIncluiDesativadas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncluiDesativadas.Click

        DataGridView1.Columns.Clear()
        btnImprimir.Enabled = False

    End Sub

End Class
