' Windows form that calculates, restores, saves, prints and exports FEEF figures for one
' CaixaEntrada and the competence month chosen in dtpCompetencia. Refresh first asks RFDCalcFEEF
' whether a saved calculation exists. If one does, it fills all four grids from the stored
' procedure PrRFDCalcFEEF with @Funcao 'R'. Otherwise, and whenever the Calculate button drives
' it, it runs the procedure with 'M' for the monthly grid and, in quarterly mode, with 'T' for the
' previous-quarter, current-quarter and quarterly FEEF grids. CalculaTotalICMSFEEF then sums those
' grids into the text boxes, and the FEEF amount it decides is what Save writes back and Print
' passes to the report. Changing the competence rebuilds the mode list and sets OperacaoProibida,
' which Save and Calculate check, while all database work shares one connection, one command and
' the SQL field.
Option Explicit On
Imports TORROREXFuncoes
Imports System.ComponentModel
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Public Class frmCalculoFEEF
    ''' <summary>
    ''' Helper instance whose aspas, SQLDate, SQLDecimal and ExportToExcel calls build every SQL
    ''' text below and perform the Excel export.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim Competencia As String = ""
    ''' <summary>
    ''' One connection, one command and one SQL text are shared by every database method here; each
    ''' method sets ConnectionString, opens, and closes again in its Finally block. ConnectionString
    ''' can only be changed while the connection is closed, which is why PopulaGridFEEF closes it
    ''' before reassigning.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    ''' <summary>
    ''' Used only by the existence check in RecuperaCalculoFEEF; while it is open, the shared
    ''' connection is still busy with it.
    ''' </summary>
    Private RS As OleDbDataReader
    Private SQL As String = ""
    Dim dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Zero-padded year and month such as "2017" and "05", set by dtpCompetencia_ValueChanged.
    ''' btnRefresh_Click and CarregaTabelas declare locals with these names, so they never read
    ''' these fields.
    ''' </summary>
    Dim Ano As String
    Dim Mes As String
    ''' <summary>
    ''' Compared with "S" by the Save and Calculate buttons, which refuse to work against the
    ''' historical database.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    ''' <summary>
    ''' Sent in every stored-procedure call, UPDATE and lookup, and shown in the report header and
    ''' in the product form's title.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    ''' <summary>
    ''' Set by dtpCompetencia_ValueChanged when the competence is not open or the historical server
    ''' is in use; Save and Calculate refuse to run while it is True.
    ''' </summary>
    Dim OperacaoProibida As Boolean = False

    Public PRD As String = ""    ' Tag Dominio preenchida pelo FORM MENU POPUP/BARRA-LATERAL (formTSPED_EFD)
    ''' <summary>
    ''' Passed unchanged to the product form together with PRD, INV and IndAtiv.
    ''' </summary>
    Public TSPED As String = ""
    Public INV As String = ""    ' Tag Dominio preenchida pelo FORM MENU POPUP/BARRA-LATERAL (formInventario)
    Public IndAtiv As String = "" ' Tag Dominio preenchida pelo FORM MENU POPUP/BARRA-LATERAL (FORM_INICIAL_ARQ)
    Public RegimeTributario As String = "" ' Tag Dominio preenchida pelo FORM MENU POPUP/BARRA-LATERAL (FORM_INICIAL_ARQ)

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbCalculo.SelectedIndex = 0
        ' The formatted text is converted back to a Date on assignment, so only the month and year
        ' of today are kept in the picker.
        dtpCompetencia.Value = Format(Now(), "MM/yyyy") 'Deixa a data atual no DataPicker
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the grids for the selected competence. Unless the sender is the Calculate button, a
    ''' saved calculation is restored and totalled and the method stops there. Otherwise the monthly
    ''' procedure runs, plus the quarterly one in any mode other than "Mensal", and the totals are
    ''' recomputed. Any exception is shown with its full text.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim Ano, Mes, CompetenciaMensal, CompetenciasTrimestre, PeriodoProcessamento As String

        Dim DataInicialAnoAtual As DateTime
        Dim DataFinalAnoAtual As DateTime
        Dim DataTrimetreAnt As DateTime

        ' Year and month go into String locals; the comparison with 2017 below is numeric through
        ' VB's implicit conversion.
        Ano = dtpCompetencia.Value.Year
        Mes = dtpCompetencia.Value.Month

        ' Competences before January 2017 are refused before anything is cleared, so the grids
        ' keep their previous contents.
        If Ano < 2017 Then
            MsgBox("Relatorio Disponível apenas a partir de Janeiro de 2017!", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        Try

            ' Because the grids are unbound first, a query that fails below leaves DataSource as
            ' Nothing, which BtnCaclcularFEEF_Click uses to tell failure from success.
            LimpaTela()

            ' Datatrimentras
            DataTrimetreAnt = Format(dtpCompetencia.Value.AddMonths(-2), "MM/yyyy")
            ' Start-of-quarter date and month-end date. For 05/2017, DataTrimetreAnt is 03/2017,
            ' read back as 01/03/2017, and DataInicialAnoAtual is 31/05/2017. In January the year
            ' is the competence year too, so 01/2018 gives 31/01/2018.
            DataInicialAnoAtual = Func_Ultimo_Dia_Mes(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)

            ' terceiro mes do trimestre
            PeriodoProcessamento = ""

            ' Builds "@Ano0 = ..,@Mes0 = ..,@Ano1 = ..,@Mes1 = ..,@Ano2 = ..,@Mes2 = .." for the
            ' competence month (Contador 0) and the two months before it. CalculoFEEFTrimestal
            ' cuts this text at fixed character positions, so the label wording, the separators
            ' and the two-digit month must keep their width.
            For Contador As Integer = 0 To 2
                'Para não dá erro da meses menores que 3 meses vamos diminuir um ano para fazer o update para poder nao dar ero de mês futuramente

                Ano = dtpCompetencia.Value.Year
                Mes = dtpCompetencia.Value.Month

                ' And binds tighter than Or, so this reads as (Mes 1 with Contador 1 to 3) or (Mes
                ' 2 with Contador 2 to 3) or (Mes 3 with Contador 3). The year steps back exactly
                ' when counting back crosses January: 01/2018 gives 2018/01, 2017/12, 2017/11, and
                ' 02/2018 gives 2018/02, 2018/01, 2017/12.
                If Mes = 1 And (Contador = 1 Or Contador = 2 Or Contador = 3) Or
                    (Mes = 2 And (Contador = 2 Or Contador = 3)) Or
                    Mes = 3 And Contador = 3 Then
                    Ano = dtpCompetencia.Value.AddYears(-1).Year
                End If
                PeriodoProcessamento += "@Ano" & Contador & " = " & Funcoes.aspas(Ano) & ","


                ' The counted-back month is left-padded to two digits, so May gives "05" and
                ' December gives "12".
                PeriodoProcessamento += "@Mes" & Contador & " = " & Funcoes.aspas(IIf(Len(dtpCompetencia.Value.AddMonths(Contador * -1).Month.ToString) = 1, "0", "") & dtpCompetencia.Value.AddMonths(Contador * -1).Month) & ","

            Next

            ' Drops the trailing comma left by the last pass of the loop.
            PeriodoProcessamento = Mid(PeriodoProcessamento, 1, Len(PeriodoProcessamento) - 1)

            ' Resets both values to the competence itself, because the loop may have left Ano a
            ' year earlier.
            Ano = dtpCompetencia.Value.Year
            Mes = dtpCompetencia.Value.Month

            ' sender.name is resolved late-bound. Any sender with a different name, including the
            ' Refresh button itself, takes the restore path, which receives the quarter start and
            ' the month end converted to text in the current culture.
            If Not sender.name = "BtnCaclcularFEEF" Then
                ' When a saved calculation exists, it is shown as stored and neither 'M' nor 'T'
                ' runs. When none exists, or restoring fails, the code falls through and
                ' calculates.
                If RecuperaCalculoFEEF(CaixaEntrada, Ano, Mes, CStr(DataTrimetreAnt), CStr(DataInicialAnoAtual)) Then
                    CalculaTotalICMSFEEF()
                    Exit Sub
                End If

            End If

            ' "Mensal" fills only dtg; any other mode fills dtg and then the three quarter grids.
            If cmbCalculo.Text = "Mensal" Then
                CalculoFEEFMensal(dtg, CaixaEntrada, Ano, Mes)
            Else
                CalculoFEEFMensal(dtg, CaixaEntrada, Ano, Mes)
                FormataDataGrid(dtg)
                ' Arguments pass by position: PeriodoProcessamento becomes DataAnoAtual, the
                ' quarter start becomes the procedure's @DataInicialAnoAtual, and the month end
                ' becomes @DataFinalAnoAtual.
                CalculoFEEFTrimestal(dtgTrimestreAnterior, dtgTrimestreAtual, dtgFEEFTrimestreAtual, CaixaEntrada, Ano, Mes, PeriodoProcessamento, DataTrimetreAnt, DataInicialAnoAtual)
            End If

            ' Totals are recomputed from whatever the grids now hold, including after one of the
            ' calls above has failed and only shown its message.
            CalculaTotalICMSFEEF()

        Catch ex As Exception
            MsgBox(ex.ToString, vbExclamation, "MENSAGEM")
        End Try
    End Sub

    Private Sub CalculoFEEFMensal(ByRef dtg As DataGridView, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String)
        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
        Dim ds As New System.Data.DataSet

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "EXEC PrRFDCalcFEEF "

            SQL += " @Funcao = 'M',"

            SQL += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += " @Ano = " & Val(Ano) & ","
            SQL += " @Mes = " & Val(Mes)


            cmd.CommandText = SQL

            ds.Clear()

            Dim da As New OleDbDataAdapter()
            da.SelectCommand = cmd
            ' The result set is named "Tabela". Closing the connection before binding works
            ' because the DataSet already holds the rows in memory.
            da.Fill(ds, "Tabela")

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            dtg.DataSource = ds
            dtg.DataMember = "Tabela"

            FormataDataGrid(dtg)

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub CalculoFEEFTrimestal(ByRef dtgAnt As DataGridView, ByRef dtgAtual As DataGridView, ByRef dtgFEEF As DataGridView,
                                     ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal DataAnoAtual As String,
                                     ByVal DataInicialAnoAtual As DateTime, ByVal DataFinalAnoAtual As DateTime)

        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
        Dim ds As New System.Data.DataSet

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "EXEC PrRFDCalcFEEF "

            SQL += " @Funcao = 'T',"

            SQL += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += " @Ano = " & Val(Ano) & ","
            ' The @Ano1 to @Mes3 values below are lifted from DataAnoAtual by fixed positions.
            ' "@Ano0 = " is eight characters, so the first value starts at character 9.
            ' @Ano1/@Mes1 take the competence month and @Ano3/@Mes3 the month two back, so any
            ' change to the text built in btnRefresh_Click shifts every cut.
            SQL += " @Mes = " & Val(Mes) & ","

            'Passando os Periodos do Ano Atual

            SQL += " @Ano1 = " & Mid(DataAnoAtual, 9, 6) & ","
            SQL += " @Mes1 = " & Mid(DataAnoAtual, 23, 5) & ","

            SQL += " @Ano2 = " & Mid(DataAnoAtual, 37, 6) & ","
            SQL += " @Mes2 = " & Mid(DataAnoAtual, 52, 4) & ","

            SQL += " @Ano3 = " & Mid(DataAnoAtual, 65, 6) & ","
            SQL += " @Mes3 = " & Mid(DataAnoAtual, 80, 4) & ","

            SQL += " @DataInicialAnoAtual = " & Funcoes.SQLDate(DataInicialAnoAtual, "S", "") & ","

            SQL += " @DataFinalAnoAtual = " & Funcoes.SQLDate(DataFinalAnoAtual, "S", "")

            cmd.CommandText = SQL

            ds.Clear()

            Dim da As New OleDbDataAdapter()
            da.SelectCommand = cmd
            ' Fill names the result sets "Tabela", "Tabela1" and "Tabela2" in order; the
            ' DataMember lines below depend on that naming.
            da.Fill(ds, "Tabela")

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            dtgAnt.DataSource = ds
            dtgAnt.DataMember = "Tabela"

            dtgAtual.DataSource = ds
            dtgAtual.DataMember = "Tabela1"

            dtgFEEF.DataSource = ds
            dtgFEEF.DataMember = "Tabela2"

            ' These are the same grids btnRefresh_Click passed in, formatted through the form
            ' fields.
            FormataDataGrid(dtgTrimestreAtual)
            FormataDataGrid(dtgTrimestreAnterior)
            FormataDataGrid(dtgFEEFTrimestreAtual)

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub LimpaTela()
        'Limpando Grid Mensal 
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
        dtg.Rows.Clear()

        'Limpa a Tela do Trimestre Anterior
        dtgTrimestreAnterior.DataSource = Nothing
        dtgTrimestreAnterior.Columns.Clear()
        dtg.Rows.Clear()

        'Limpa a Tela do Trimestre Atual
        dtgTrimestreAtual.DataSource = Nothing
        dtgTrimestreAtual.Columns.Clear()
        dtgTrimestreAtual.Rows.Clear()

        dtgFEEFTrimestreAtual.DataSource = Nothing
        dtgFEEFTrimestreAtual.Columns.Clear()
        dtgFEEFTrimestreAtual.Rows.Clear()

        'Limpando TextBox de Cálculo e Colorindo o Valor a Recolher
        txtICMS.Text = ""
        txtTotaldtg.Text = ""
        txtFeef.Text = ""
        txtTotalTrimestreFeef.Text = ""
        txtTotaldtgTrimestreAnterior.Text = ""
        txtTotaldtgTrimestreAtual.Text = ""
    End Sub

    ''' <summary>
    ''' Takes the 1st of the month, adds one month and steps back one day. (2017, 2) gives
    ''' 28/02/2017, and (2017, 12) goes through 01/01/2018 to give 31/12/2017. The string arguments
    ''' are converted to numbers by DateSerial.
    ''' </summary>
    Function Func_Ultimo_Dia_Mes(Ano As String, Mes As String) As Date
        Dim Ultimo_Dia As Date
        Ultimo_Dia = DateAdd("m", 1, DateSerial(Ano, Mes, 1))
        Ultimo_Dia = DateAdd("d", -1, Ultimo_Dia)
        Return Ultimo_Dia
    End Function

    ''' <summary>
    ''' Applies layout by grid name. dtg sizes every column to its content and sorts only
    ''' programmatically, while the other grids size to displayed cells and let the last column fill
    ''' the rest. The "c" currency format affects only numeric cell values.
    ''' </summary>
    Private Sub FormataDataGrid(ByRef _dtg As DataGridView)

        If _dtg.Name = "dtg" Then
            For x As Integer = 0 To _dtg.ColumnCount - 1
                _dtg.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                _dtg.Columns(x).SortMode = DataGridViewColumnSortMode.Programmatic
            Next
        Else
            For x As Integer = 0 To _dtg.ColumnCount - 1
                If x = _dtg.ColumnCount - 1 Then
                    _dtg.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Else
                    _dtg.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next
        End If

        With _dtg
            .DefaultCellStyle.Format = "c"
        End With

        _dtg.ScrollBars = ScrollBars.Both
        _dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        _dtg.AllowUserToAddRows = False
        _dtg.AllowUserToDeleteRows = False
        _dtg.AllowUserToResizeColumns = True
        _dtg.AllowUserToResizeRows = False

        ' The previous-quarter and quarterly FEEF grids stay editable except for "Data", so their
        ' result sets must contain a column with that name or this lookup fails. Every other grid
        ' is read-only with multi-row selection, which btnCadProd_Click reads from dtg.
        If _dtg.Name = "dtgTrimestreAnterior" Or _dtg.Name = "dtgFEEFTrimestreAtual" Then
            _dtg.ReadOnly = False
            _dtg.Columns("Data").ReadOnly = True
            _dtg.SelectionMode = DataGridViewSelectionMode.CellSelect
        Else
            _dtg.MultiSelect = True
            _dtg.ReadOnly = True
            _dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End If


        ' A COD_ITEM column is taken to come together with Descricao and Lei columns; if either of
        ' those is absent, the lookup below fails.
        If _dtg.Columns.Contains("COD_ITEM") Then
            _dtg.Columns("COD_ITEM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            _dtg.Columns("Descricao").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            _dtg.Columns("Lei").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End If

        Dim estilo As DataGridViewCellStyle
        estilo = New DataGridViewCellStyle
        estilo.BackColor = Color.FromArgb(216, 228, 248)
        _dtg.AlternatingRowsDefaultCellStyle = estilo
        _dtg.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Switching the mode clears everything. "Mensal" gives dtg the full height, while any other
    ''' entry shrinks dtg to 372 and shows the total box and the three quarter group boxes. This
    ''' also runs when dtpCompetencia_ValueChanged rebuilds the list, so a new competence starts
    ''' from an empty screen.
    ''' </summary>
    Private Sub cmbCalculo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCalculo.SelectedIndexChanged
        LimpaTela()

        lblTotal.Visible = False
        txtTotaldtg.Visible = False
        GbTrimestreAnt.Visible = False
        GbTrimestreAtual.Visible = False
        GbCalculoFEEF.Visible = False

        If cmbCalculo.Text = "Mensal" Then
            dtg.Width = 1229
            dtg.Height = 561
        Else
            dtg.Width = 1229
            dtg.Height = 372
            lblTotal.Visible = True
            txtTotaldtg.Visible = True
            GbTrimestreAnt.Visible = True
            GbTrimestreAtual.Visible = True
            GbCalculoFEEF.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Rewrites an edited previous-quarter value with two decimals and recalculates the totals at
    ''' once; the comma stripping in CalculaTotalICMSFEEF relies on those two decimals. Text that
    ''' CDec cannot read ends in the catch, which shows the exception text.
    ''' </summary>
    Private Sub dtgTrimestreAnterior_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dtgTrimestreAnterior.CellValidating
        Try
            If Not dtgTrimestreAnterior.IsCurrentCellInEditMode Then
                Exit Sub
            End If

            ' Length <> Nothing compares with 0, so blank input is left untouched. Typing 1234,5
            ' under a culture with comma decimals stores "1234,50".
            If e.FormattedValue.ToString().Trim().Length <> Nothing Then
                dtgTrimestreAnterior.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDec(e.FormattedValue.ToString()), "########0.00")
                CalculaTotalICMSFEEF()
            End If

            dtgTrimestreAnterior.RefreshEdit()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the grids into the total boxes and decides the FEEF amount. dtg's ValorICMS_FEEF cells
    ''' are added as converted text. The two quarter ICMS grids are summed only when both have rows.
    ''' </summary>
    Private Sub CalculaTotalICMSFEEF()
        Dim ValorTotalFeefAtu, ValorTotalICMSAnt, ValorTotalICMSAtu, ValorTotalFeef As Decimal

        ValorTotalICMSAnt = 0
        ValorTotalICMSAtu = 0
        ValorTotalFeefAtu = 0
        ValorTotalFeef = 0

        Dim LinhaInicialdtg, ColunaInicialdtg As Integer
        Dim LinhaInicialAnt, ColunaInicialAnt As Integer
        Dim LinhaInicialAtual, ColunaInicialAtual As Integer
        Dim LinhaInicialFEEF, ColunaInicialFEEF As Integer

        If dtg.RowCount > 0 Then
            For LinhaInicialdtg = 0 To dtg.Rows.Count - 1
                ValorTotalFeef += dtg.Rows(LinhaInicialdtg).Cells("ValorICMS_FEEF").Value.ToString()
            Next
        End If

        If dtgTrimestreAnterior.RowCount > 0 And dtgTrimestreAtual.RowCount > 0 Then
            For LinhaInicialAnt = 0 To dtgTrimestreAnterior.Rows.Count - 1
                ' The comma is removed and the total is divided by 100 later. That gives the right
                ' amount only when the text ends in a comma and exactly two decimals: "1234,56"
                ' becomes 123456 and then 1234.56.
                ValorTotalICMSAnt = ValorTotalICMSAnt + dtgTrimestreAnterior.Rows(LinhaInicialAnt).Cells("Valor").Value.ToString().Replace(",", "")
            Next

            For LinhaInicialAtual = 0 To dtgTrimestreAtual.Rows.Count - 1
                ValorTotalICMSAtu = ValorTotalICMSAtu + dtgTrimestreAtual.Rows(LinhaInicialAtual).Cells("Valor").Value.ToString().Replace(",", "")
            Next
        End If

        If dtgFEEFTrimestreAtual.RowCount > 0 Then
            For LinhaInicialFEEF = 0 To dtgFEEFTrimestreAtual.Rows.Count - 1
                ' Same scaling, but here the division by 100 happens on each row.
                ValorTotalFeefAtu = ValorTotalFeefAtu + dtgFEEFTrimestreAtual.Rows(LinhaInicialFEEF).Cells("Valor").Value.ToString().Replace(",", "") / 100
            Next
        End If

        txtTotaldtgTrimestreAnterior.Text = (ValorTotalICMSAnt / 100).ToString("c")
        txtTotaldtgTrimestreAtual.Text = (ValorTotalICMSAtu / 100).ToString("c")
        txtTotaldtg.Text = ValorTotalFeef.ToString("c")
        txtTotalTrimestreFeef.Text = ValorTotalFeefAtu.ToString("c")
        ' The reference value is the quarterly FEEF total plus the previous-quarter ICMS total.
        txtICMS.Text = (ValorTotalFeefAtu + (ValorTotalICMSAnt / 100)).ToString("c")

        ' Compares the displayed texts converted back to Decimal. When the reference exceeds the
        ' current-quarter ICMS, the monthly FEEF total is due and the box is editable; otherwise
        ' the FEEF is zero. Previous 1000.00 plus FEEF 50.00 gives 1050.00, so a current quarter
        ' of 1020.00 makes the monthly total due and 1100.00 makes it zero. Save and Print both
        ' use txtFeef's text.
        If CDec(txtICMS.Text) > CDec(txtTotaldtgTrimestreAtual.Text) Then
            txtFeef.Enabled = True
            txtFeef.Text = txtTotaldtg.Text
        Else
            txtFeef.Enabled = False
            txtFeef.Text = "R$ 0.00"
        End If

    End Sub

    ''' <summary>
    ''' Prints dtg's rows through rpt_Diverge_FEEF, and in quarterly mode adds the quarter tables
    ''' and the computed ICMS and FEEF texts. Cells are copied as text, so dtg must have every
    ''' column named below. An empty grid still prints, with a notice instead of rows.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click

        Dim obj As DataGridView

        If MsgBox("Deseja imprimir Relatório de Notas do Fundo Estadual de Equilíbrio Fiscal - FEEF ?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Competencia As String
        Dim CompMes As String
        Dim CompAno As String

        CompMes = Format(dtpCompetencia.Value.Month, "00")
        CompAno = Format(dtpCompetencia.Value.Year, "0000")

        ' necessario para imprimir sem filtro
        Dim count As Int32

        Try

            Dim dt As New Relatorio.FEEFDataTable
            dt.Namespace = "RelatorioFEEF"
            Dim workRow As Relatorio.FEEFRow
            Dim cn1 As New System.Data.DataSet

            For count = 0 To dtg.Rows.Count - 1
                workRow = dt.NewRow()
                With workRow
                    .Lei = dtg.Rows(count).Cells("Lei").Value.ToString()
                    .COD_ITEM = dtg.Rows(count).Cells("COD_ITEM").Value.ToString()
                    .Descricao = dtg.Rows(count).Cells("Descricao").Value.ToString()
                    .ValorContabil = dtg.Rows(count).Cells("BaseICMS").Value.ToString()
                    .CST = dtg.Rows(count).Cells("CST").Value.ToString()
                    .BaseICMS = dtg.Rows(count).Cells("BaseICMS").Value.ToString()
                    .AliqICMS_Reduc = dtg.Rows(count).Cells("AliqICMS_Reduc").Value.ToString()
                    .AliqICMS_Integral = dtg.Rows(count).Cells("AliqICMS_Integral").Value.ToString()
                    .ValorICMS_Integral = dtg.Rows(count).Cells("ValorICMS_Integral").Value.ToString()
                    .ValorICMS_Reduc = dtg.Rows(count).Cells("ValorICMS_Reduc").Value.ToString()
                    .BaseCalculo_FEEF = dtg.Rows(count).Cells("BaseCalculo_FEEF").Value.ToString()
                    .ValorICMS_FEEF = dtg.Rows(count).Cells("ValorICMS_FEEF").Value.ToString()
                End With

                dt.Rows.Add(workRow)
            Next

            cn1.Tables.Add(dt)

            ' CarregaTabelas reruns the restore query into the same DataSet. On a database error
            ' it rethrows, so the catch below shows a second message and nothing prints.
            If cmbCalculo.Text = "Trimestral" Then
                CarregaTabelas(cn1)
            End If
            Dim rpt As New rpt_Diverge_FEEF
            ' The report receives every table in cn1: the typed table filled above plus, in
            ' quarterly mode, the procedure's result sets.
            rpt.SetDataSource(cn1)

            ' Each formula is a quoted string literal, so a single quote inside the text is
            ' doubled.
            rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "''") & " (" & CaixaEntrada & ") '"
            rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & CompMes & "/" & CompAno & "'"
            rpt.DataDefinition.FormulaFields("Title").Text = "'1 - FEEF - Notas do Fundo Estadual de Equilíbrio Fiscal'"

            If cmbCalculo.Text = "Trimestral" Then
                rpt.DataDefinition.FormulaFields("Trimestral").Text = "'S'"
                rpt.DataDefinition.FormulaFields("Calculo").Text = "'" & txtICMS.Text & "'"
                rpt.DataDefinition.FormulaFields("FEEF").Text = "'" & txtFeef.Text & "'"
            Else
                rpt.DataDefinition.FormulaFields("Trimestral").Text = "'N'"
            End If


            ' The empty case is detected from the copied table, which mirrors dtg's row count.
            If dt.Rows.Count = 0 Then
                '-- Aqui devemos acrescentar um subtítulo para informar que
                '-- Não Houve Informação para Impressão quando não Houver Dados para Imprimir
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'" & "Não Houve Informação para Impressão" & "'"
            End If

            Dim frmView As New rptViewer
            frmView.rptDocument = rpt

            frmView.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try
    End Sub


    Private Sub CarregaTabelas(ByRef DataSet As DataSet)

        Dim Ano, Mes As String
        Dim DataInicialAnoAtual As DateTime
        Dim DataFinalAnoAtual As DateTime
        Dim DataTrimetreAnt As DateTime

        Ano = dtpCompetencia.Value.Year
        Mes = dtpCompetencia.Value.Month

        ' Datatrimentras
        DataTrimetreAnt = Format(dtpCompetencia.Value.AddMonths(-2), "MM/yyyy")
        ' Same pair of dates as in btnRefresh_Click: the quarter start, two months back, and the
        ' last day of the competence month.
        DataInicialAnoAtual = Func_Ultimo_Dia_Mes(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)

        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "EXEC PrRFDCalcFEEF "

            SQL += " @Funcao = 'R',"

            SQL += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += " @Ano = " & Val(Ano) & ","
            SQL += " @Mes = " & Val(Mes) & ","
            ' The quarter start goes to @DataInicialAnoAtual and the month end to
            ' @DataFinalAnoAtual, the same pair PopulaGridFEEF sends when restoring.
            SQL += " @DataInicialAnoAtual = " & Funcoes.SQLDate(DataTrimetreAnt, "S", "") & ","
            SQL += " @DataFinalAnoAtual = " & Funcoes.SQLDate(DataInicialAnoAtual, "S", "")

            cmd.CommandText = SQL

            Dim da As New OleDbDataAdapter()
            da.SelectCommand = cmd
            da.Fill(DataSet, "Tabela")

            ' Pads each quarter table to exactly three rows, one per quarter month, using a blank
            ' first column and an empty second. Two stored rows get one blank row added, none gets
            ' three, and tables with three or more rows are left alone.
            If DataSet.Tables("Tabela1").Rows.Count < 3 Then
                While Not DataSet.Tables("Tabela1").Rows.Count = 3
                    DataSet.Tables("Tabela1").Rows.Add(New Object() {"", Nothing})
                End While
            End If

            If DataSet.Tables("Tabela2").Rows.Count < 3 Then
                While Not DataSet.Tables("Tabela2").Rows.Count = 3
                    DataSet.Tables("Tabela2").Rows.Add(New Object() {"", Nothing})
                End While
            End If

            If DataSet.Tables("Tabela3").Rows.Count < 3 Then
                While Not DataSet.Tables("Tabela3").Rows.Count = 3
                    DataSet.Tables("Tabela3").Rows.Add(New Object() {"", Nothing})
                End While
            End If

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            ' Database errors are rethrown so btnImprimir_Click stops printing; any other error
            ' only ends this method.
            Throw
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Saves the previous-quarter grid and the current FEEF amount, after the historical-database
    ''' and closed-competence checks and a confirmation. Year and month are passed unpadded, for
    ''' example 2017 and 5.
    ''' </summary>
    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta conexão é com o database histórico. Funcionalidade não disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja salvar as alterações realizadas?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = MsgBoxResult.No Then
            Return
        End If

        If SalvarFEEFTrimeste(dtgTrimestreAnterior, CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month, txtFeef.Text) Then
            MsgBox("Registros Salvos Com Sucesso!", vbInformation, "MENSAGEM")
        End If

    End Sub

    ''' <summary>
    ''' For each previous-quarter row, updates RFDCalcFEEFTrimestre where CaixaEntrada, Ano, Mes and
    ''' Data_Ant match that row's Data. Each row gets its own Valor, and every row gets the same
    ''' FEEF amount. Only existing rows change, and an unmatched row updates nothing without notice.
    ''' Each UPDATE runs separately, so an error midway leaves earlier rows written. Returns True
    ''' only when every row went through; on an error it shows the message and returns False.
    ''' </summary>
    Private Function SalvarFEEFTrimeste(ByRef _dtgValorTrimestreAnt As DataGridView, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal ValorFEEF As String)

        Dim RetornoAtualizacao As Boolean = False
        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
        Dim ds As New System.Data.DataSet
        Dim DataTrimestreAnterior As String
        Dim ValorTrimestreAnterior As String

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            DataTrimestreAnterior = ""
            ValorTrimestreAnterior = ""

            For x As Integer = 0 To _dtgValorTrimestreAnt.Rows.Count - 1
                DataTrimestreAnterior = _dtgValorTrimestreAnt.Rows(x).Cells("Data").Value.ToString
                ValorTrimestreAnterior = _dtgValorTrimestreAnt.Rows(x).Cells("Valor").Value.ToString

                SQL = "Update RFDCalcFEEFTrimestre "

                SQL += " Set ValorICMS = " & Funcoes.SQLDecimal(ValorTrimestreAnterior) & ","
                ' ValorFEEF is txtFeef's displayed text. If CDec cannot read it, the catch shows
                ' the message and nothing more is saved.
                SQL += " ValorICMS_FEEF = " & Funcoes.SQLDecimal(CDec(ValorFEEF))

                SQL += " Where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " And Ano = " & Funcoes.aspas(Ano)
                SQL += " And Mes = " & Funcoes.aspas(Mes)
                SQL += " And Data_Ant = " & Funcoes.aspas(DataTrimestreAnterior)

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            Next

            RetornoAtualizacao = True

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return RetornoAtualizacao
    End Function

    ''' <summary>
    ''' Checks RFDCalcFEEF for a row with this CaixaEntrada, year and month; year and month are
    ''' compared as unpadded text such as "5". If a row exists, fills all four grids through
    ''' PopulaGridFEEF and returns True. Returns False when no row exists or on any error, including
    ''' one rethrown by PopulaGridFEEF, so btnRefresh_Click then recalculates.
    ''' </summary>
    Private Function RecuperaCalculoFEEF(ByVal CaixaEntradas As String, ByVal Ano As String, ByVal Mes As String,
                                         ByVal DataInicialAnoAtual As String, ByVal DataFinalAnoAtual As String)

        Dim RetornoConRecupera As Boolean = False
        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
        Dim ds As New System.Data.DataSet
        Dim DataTrimestreAnterior As String
        Dim ValorTrimestreAnterior As String

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            DataTrimestreAnterior = ""
            ValorTrimestreAnterior = ""

            '-- Verificar se existe algum Calculo FEEF
            '-- Para Recupera a CaixaEntrada a Competência ao qual está sendo Informada
            ' Vamos olhar apenas lá para ver se exist
            SQL = "Select 1 "
            SQL += " from RFDCalcFEEF "

            SQL += " Where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " And Ano = " & Funcoes.aspas(Ano)
            SQL += " And Mes = " & Funcoes.aspas(Mes)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader()

            ' PopulaGridFEEF is called while this reader is still open on the shared connection;
            ' it closes the connection first so it can reset ConnectionString and run its own
            ' command.
            If RS.Read Then
                PopulaGridFEEF(CaixaEntrada, Ano, Mes, DataInicialAnoAtual, DataFinalAnoAtual)
                RetornoConRecupera = True
            End If
            RS.Close()

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return RetornoConRecupera
    End Function

    Private Sub PopulaGridFEEF(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal DataInicialAnoAtual As String, ByVal DataFinalAnoAtual As String)

        ' ConnectionString cannot be changed on an open connection, and the caller's reader is
        ' still open on it.
        If DB.State = ConnectionState.Open Then
            DB.Close()
        End If
        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB
        Dim ds As New System.Data.DataSet

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "EXEC PrRFDCalcFEEF "

            SQL += " @Funcao = 'R',"

            SQL += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += " @Ano = " & Val(Ano) & ","
            SQL += " @Mes = " & Val(Mes) & ","
            SQL += " @DataInicialAnoAtual = " & Funcoes.SQLDate(DataInicialAnoAtual, "S", "") & ","
            SQL += " @DataFinalAnoAtual = " & Funcoes.SQLDate(DataFinalAnoAtual, "S", "")
            cmd.CommandText = SQL

            ds.Clear()

            Dim da As New OleDbDataAdapter()
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            dtg.DataSource = ds
            dtg.DataMember = "Tabela"


            ' Here the previous-quarter grid reads Tabela1, not Tabela as after the 'T' call,
            ' because the first 'R' result set feeds dtg.
            dtgTrimestreAnterior.DataSource = ds
            dtgTrimestreAnterior.DataMember = "Tabela1"

            dtgTrimestreAtual.DataSource = ds
            dtgTrimestreAtual.DataMember = "Tabela2"

            dtgFEEFTrimestreAtual.DataSource = ds
            dtgFEEFTrimestreAtual.DataMember = "Tabela3"

            'Formatando as Grades
            FormataDataGrid(dtg)
            FormataDataGrid(dtgTrimestreAtual)
            FormataDataGrid(dtgTrimestreAnterior)
            FormataDataGrid(dtgFEEFTrimestreAtual)

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        Catch ex As OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Throw
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Throw
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Forces a fresh calculation even when saved figures exist. It is refused for the historical
    ''' database or a closed competence and runs only after an explicit warning.
    ''' </summary>
    Private Sub BtnCaclcularFEEF_Click(sender As Object, e As EventArgs) Handles BtnCaclcularFEEF.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta conexão é com o database histórico. Funcionalidade não disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Calcular os valores do Periodo? Esse processo é irreversivel!", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Passes its own sender so btnRefresh_Click sees the name "BtnCaclcularFEEF" and
        ' recalculates instead of loading the saved figures. Errors are caught inside, so the
        ' message below follows only when the grids were filled.
        btnRefresh_Click(sender, e)

        ' In quarterly mode the monthly grid can be filled while the quarterly call failed, so the
        ' FEEF grid must be bound too.
        If dtg.DataSource Is Nothing OrElse (cmbCalculo.Text <> "Mensal" AndAlso dtgFEEFTrimestreAtual.DataSource Is Nothing) Then
            Exit Sub
        End If

        MsgBox("Calculo feito Com Sucesso!", vbInformation, "MENSAGEM")

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim frmHelp As RFDGadgetCalculoFEEFHelp
        frmHelp = New RFDGadgetCalculoFEEFHelp
        frmHelp.ShowDialog()
    End Sub

    ''' <summary>
    ''' For each new competence, stores the padded year and month, rebuilds the mode list, asks
    ''' TSPEDCompetencia for the competence status and sets OperacaoProibida.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(sender As Object, e As EventArgs) Handles dtpCompetencia.ValueChanged
        Mes = Format(dtpCompetencia.Value.Month, "00")
        Ano = Format(dtpCompetencia.Value.Year, "0000")

        cmbCalculo.Items.Clear()

        cmbCalculo.Items.Add("Mensal")

        ' "Trimestral" is offered only for competences before 09/2017, compared as dates built
        ' from year and month. 08/2017 lists both modes, while 09/2017 lists only "Mensal".
        If CDate(Ano & "/" & Mes) < CDate("2017/09") Then
            cmbCalculo.Items.Add("Trimestral")
        End If
        ' Selecting index 0 fires cmbCalculo_SelectedIndexChanged, which clears the screen and
        ' sets the "Mensal" layout.
        cmbCalculo.SelectedIndex = 0

        OperacaoProibida = False

        Dim Competencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringDB)

        Dim ST, ENC, Retorno1, Retorno2 As String

        ST = ""
        ENC = ""
        Retorno1 = ""
        Retorno2 = ""

        ' Fills ST, ENC, Retorno1 and Retorno2 by reference, and only ENC is used here. Any value
        ' other than "A" blocks calculating and saving and warns the user.
        Competencia.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, ST, ENC, Retorno1, Retorno2)
        '-- Proibimos a importação TOLER, ENCERRAR, ABRIR do Mês ao qual a coleta está sendo processada.
        If Not ENC = "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & dtpCompetencia.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        ''-- Aqui vamos desabilitar o acesso ao FORM caso o servidor ao qual ela
        ''-- se conecta seja o HISTÓRICO
        If My.Settings.EstaServidorHistorico = "S" Then
            ' The historical server also blocks calculating and saving, but without a message at
            ' this point.
            OperacaoProibida = True
        Else

        End If
    End Sub

    ''' <summary>
    ''' Exports only the monthly grid dtg and needs at least one row. DoEvents lets the wait cursor
    ''' appear before the export takes over the form.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click

        Dim Coluna, Linha As Integer

        If dtg.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbCrLf & vbCrLf & "Exportar?", MsgBoxStyle.Exclamation Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        'Salvar
        Funcoes.ExportToExcel(dtg, "", False, False)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the product form modally with this form's settings, user data, connection strings and
    ''' tags, and refuses to open without RegimeTributario.
    ''' </summary>
    Private Sub btnCadProd_Click(sender As Object, e As EventArgs) Handles btnCadProd.Click

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim ValorFiltro As String = ""
        Dim frmProduto As New TORROREXFuncoes.frmProduto

        Dim fCount As Integer = 0
        Dim TelaOrigemNaoMenu As String = "V"

        ValorFiltro = ""

        frmProduto.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frmProduto.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frmProduto.MySettingsUsuarioLogin = UsuarioLogin
        frmProduto.MySettingsIDCentralizador = IDCentralizador
        frmProduto.MySettingsNomeCentralizador = NomeCentralizador
        frmProduto.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frmProduto.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frmProduto.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frmProduto.MySettingsValidaNCM = My.Settings.ValidaNCM
        frmProduto.MySettingsPerfilUsuario = PerfilUsuario

        frmProduto.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmProduto.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frmProduto.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frmProduto.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        frmProduto.Text = frmProduto.Text & " -    (" & CaixaEntrada & ")"

        frmProduto.CaixaEntrada = CaixaEntrada
        frmProduto.ConnectionStringSPED = ConnectionStringDB
        frmProduto.PRD = PRD
        frmProduto.TSPED = TSPED
        frmProduto.INV = INV
        frmProduto.IndAtiv = IndAtiv
        frmProduto.NomeCaixaEntrada = NomeCaixaEntrada

        frmProduto.TelaOrigemNaoMenu = TelaOrigemNaoMenu

        ' Somente abrindo o form em modo detalhe
        If dtg.SelectedRows.Count > 0 Then
            ' Only the first selected row is used, and dtg must then have a COD_ITEM column. The
            ' form opens filtered to that code with option "P"; with no selection it opens
            ' unfiltered.
            ValorFiltro = dtg.SelectedRows(0).Cells("COD_ITEM").Value.ToString.Trim

            frmProduto.ValorFiltro = ValorFiltro
            frmProduto.OpcaoFiltroProduto = "P"
        End If

        Me.Cursor = Cursors.WaitCursor ' Muda para ampulheta
        Application.DoEvents()


        frmProduto.ShowDialog()

        Me.Cursor = Cursors.Default ' Muda para o cursor padrão

    End Sub

End Class
