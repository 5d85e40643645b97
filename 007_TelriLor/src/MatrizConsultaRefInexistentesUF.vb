' Builds, on a Windows form, a grid that marks for each product referential which of the 27 state
' codes have no row in EFDMatrizProdutosSefaz valid on the current date. The product list comes
' from one of three sources: a typed prefix, the first column of sheet Plan1 in a chosen
' spreadsheet, or the distinct ProdutoReferencialSPED values of the Produtos table on a
' centralizer server picked in the combo boxes. Each source feeds the same steps: copy today's
' matrix rows into the temporary table #t, read it back as detail rows and as a
' one-row-per-product pivot with an empty column per state, format both grids, and run
' AnalisarUFFaltante to place the marks. The connection DB and the command cmd are shared fields
' reused by every handler, and each handler opens and closes DB itself.
Option Explicit On

Imports System
Imports System.Net.Mail
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.Diversos
Imports VB = Microsoft.VisualBasic


Public Class MatrizConsultaRefInexistentesUF
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared connection to the database named by ConnectionStringRFDCAT; btnPesquisar is the only
    ''' handler that points cmd at another connection, and it points cmd back to this one in its
    ''' Finally block.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Single command reused by the handlers; its CommandText is overwritten before each use, and
    ''' the #t batches depend on it running on DB while DB stays open.
    ''' </summary>
    Dim cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Reader shared between handlers; each read loop closes it before cmd is given another
    ''' statement.
    ''' </summary>
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String = ""
    ''' <summary>
    ''' Centralizer identification cut from the combo text in btnPesquisar, used both in the lookup
    ''' query and to build the remote connection string.
    ''' </summary>
    Dim ServidorCentralizador As String = ""
    Dim CaixaEntrada As String = ""
    ''' <summary>
    ''' ServidorLocalRemoto value read for the chosen centralizer; if no row matches, it keeps its
    ''' earlier value, which is empty on the first search.
    ''' </summary>
    Dim CorServidor As String = ""
    Dim ConnectionStringDBCentralizador As String = ""
    Dim RetornaProviderDatabaseGenericoNoProvedor As String = ""
    Dim ServerName As String = ""
    Dim Database As String = ""

    ''' <summary>
    ''' Binds the shared command to DB and fills the centralizer combo from active
    ''' TORROREXCentralizador rows (Status 'A'), sorted by name.
    ''' </summary>
    Private Sub MatrizConsultaRefInexistentesUF_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DB.ConnectionString = ConnectionStringRFDCAT
        cmd.Connection = DB

        GroupBoxOculto.Visible = False
        lblTotalRef.Text = ""

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT"
            SQL += " Identificacao, Nome"
            SQL += " FROM TORROREXCentralizador"
            SQL += " where Status = 'A'"
            SQL += " ORDER BY Nome ASC"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                ' Each item is the name padded or cut to exactly 35 characters, a hyphen, then the
                ' identification, so the identification always starts at character 37. Example:
                ' name Loja Centro (11 characters) and identification 0001 give Loja Centro plus
                ' 24 spaces, then -0001; btnPesquisar reads from position 37 and the inbox loader
                ' reads after the last hyphen.
                cmbCentralizador.Items.Add(Mid((RS("Nome").ToString.Trim & Space(35)), 1, 35) & "-" & RS("Identificacao").ToString.Trim)
            Loop
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch EX As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & EX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the inbox combo for the chosen centralizer, using the same padded
    ''' name-hyphen-identification layout as the centralizer combo.
    ''' </summary>
    Private Sub cmbCentralizador_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCentralizador.SelectedIndexChanged
        Try
            cmbCaixaEntrada.Items.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT"
            SQL += " Identificacao, Nome"
            SQL += " FROM TORROREXCaixaEntrada "
            ' Takes the text after the last hyphen as the identification, so hyphens inside the
            ' name do not matter: Loja-Centro padded plus -0001 still yields 0001.
            SQL += " WHERE Centralizador=" & Funcoes.aspas(cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1))
            SQL += " ORDER BY Nome ASC"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                cmbCaixaEntrada.Items.Add(Mid((RS("Nome").ToString.Trim & Space(35)), 1, 35) & "-" & RS("Identificacao").ToString.Trim)
            Loop
            RS.Close()
            ' When the centralizer has exactly one inbox it is selected automatically, which
            ' satisfies the inbox check in btnPesquisar without user action.
            If cmbCaixaEntrada.Items.Count = 1 Then
                cmbCaixaEntrada.SelectedIndex = 0
            End If
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch EX As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & EX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' An empty box and anything over 12 characters are rejected before the database is
        ' touched, and focus returns to the box.
        If txtPesquisar.Text = "" Then
            MsgBox("Favor Digitar um Referencial.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            txtPesquisar.Focus()
            Exit Sub
        ElseIf txtPesquisar.Text.Length > 12 Then
            MsgBox("Referencial Inexistente, Contem Mais de 12 Digitos.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            txtPesquisar.Focus()
            Exit Sub
        End If
        ' Both grids lose their source and columns so the new result tables create their own
        ' columns, including the 27 state columns of the pivot.
        LimpaGrid()

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT"
            SQL += " Produto,"
            SQL += " UF,"
            SQL += " SaidaCST0,"
            SQL += " SaidaICMSAliq0,"
            SQL += " SaidaICMSAliqReducao0,"
            SQL += " SaidaCST,"
            SQL += " SaidaICMSAliq,"
            SQL += " SaidaICMSAliqReducao,"
            SQL += " SaidaCSTECF,"
            SQL += " SaidaICMSAliqECF,"
            SQL += " SaidaCST2,"
            SQL += " SaidaICMSAliq2,"
            SQL += " SaidaICMSAliqReducao2,"
            SQL += " OK = convert(char(1),'N')"
            SQL += " INTO	#t "
            SQL += " FROM	EFDMatrizProdutosSefaz (NOLOCK)"
            ' Doubling single quotes keeps the typed text inside the string literal; the trailing
            ' % makes it a prefix match, so 1234 also finds 12345678.
            SQL += " WHERE Produto LIKE '" & txtPesquisar.Text.Replace("'", "''") & "%'"
            'VIGENCIA QUE VALE HOJE
            SQL += " AND convert(varchar(10),GETDATE(),102) BETWEEN VigenciaInicio AND VigenciaFinal"
            cmd.CommandText = SQL
            ' SELECT INTO creates the session temporary table #t, so the next batch must run on
            ' this same open connection; DB is closed only in Finally, after both result sets are
            ' read.
            cmd.ExecuteNonQuery()

            'MONTA SELECT MANUAL PARA TRANSFORMAR UFS EM COLUNAS
            SQL = " SELECT * FROM #t"
            SQL += " ORDER BY Produto, UF"
            ' The newline separates two SELECT statements in one batch, which Fill returns as
            ' Tables(0) with the detail rows and Tables(1) with the pivot.
            SQL += vbNewLine

            ' Fixed list of 27 state codes; each becomes a char(1) column holding an empty string
            ' after Produto, and AnalisarUFFaltante addresses these columns by the UF value of
            ' each detail row.
            Dim ufs As String = "AC|AL|AP|AM|BA|CE|DF|ES|GO|MA|MT|MS|MG|PR|PB|PA|PE|PI|RJ|RN|RS|RO|RR|SC|SE|SP|TO"
            SQL += "select distinct Produto"
            For i = 0 To ufs.Split("|").Length - 1
                SQL += ",[" & ufs.Split("|")(i) & "] = convert(char(1),'')"
            Next
            SQL += " from #t"
            SQL += " order by Produto"
            cmd.CommandText = SQL
            Dim Ds As New DataSet
            Dim da As New OleDb.OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(Ds)
            DataGridView1.DataSource = Ds.Tables(0)
            ' DataGridView1 gets the detail rows and dtgConsulta the one-row-per-product pivot
            ' that AnalisarUFFaltante marks.
            dtgConsulta.DataSource = Ds.Tables(1)
        Catch exSQL As OleDb.OleDbException
            MsgBox(exSQL.Message, MsgBoxStyle.Critical, "MENSAGEM DO BANCO DE DADOS")
            ' On a database error the handler returns after the message, so formatting and
            ' analysis run only when both tables were loaded.
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        FormataDataGridView(DataGridView1)
        FormataDataGridView(dtgConsulta)

        ' Controls are switched off during the analysis because its DoEvents calls would otherwise
        ' let the user start another run; Finally switches them back on even if the analysis
        ' throws.
        HabilitaControles(False)
        Try
            AnalisarUFFaltante()
        Finally
            HabilitaControles(True)
        End Try
        GroupBoxOculto.Visible = False
    End Sub

    ''' <summary>
    ''' Marks the gaps in two passes: first every state cell of every pivot row is set to X, then
    ''' each detail row clears the cell of its own product and state, so an X remains only where no
    ''' matrix row valid today exists. Example: if product 1234 has detail rows for SP and RJ, 27
    ''' cells get X and two are cleared, leaving 25 marks. Each detail row searches the pivot
    ''' linearly, so the work grows with detail rows times products.
    ''' </summary>
    Private Sub AnalisarUFFaltante()
        ' ProgressBar1 only toggles between 0 and 1 per cell while ProgressBar2 follows the row
        ' index; DoEvents repaints them and keeps the form responsive during the long loops.
        ProgressBar1.Maximum = 1
        ProgressBar2.Maximum = dtgConsulta.RowCount
        Application.DoEvents()

        For a = 0 To dtgConsulta.Rows.Count - 1
            ProgressBar2.Value = a
            Application.DoEvents()
            ProgressBar1.Value = 0
            Application.DoEvents()

            ' Column 0 is Produto, so the loop starts at 1 and touches only the state columns.
            For b = 1 To dtgConsulta.ColumnCount - 1
                ProgressBar1.Value = 1
                Application.DoEvents()
                dtgConsulta.Rows(a).Cells(b).Value = "X"
                ProgressBar1.Value = 0
                Application.DoEvents()
            Next
        Next

        ProgressBar1.Maximum = 1
        ProgressBar2.Maximum = DataGridView1.RowCount
        Application.DoEvents()

        For x = 0 To DataGridView1.Rows.Count - 1
            ProgressBar2.Value = x
            Application.DoEvents()
            ProgressBar1.Value = 0
            Application.DoEvents()
            Dim Produto As String = DataGridView1.Rows(x).Cells("Produto").Value.ToString.Trim
            ' The trimmed UF value is used as a column name in dtgConsulta, so it has to match one
            ' of the 27 codes; an unknown code makes the cell lookup throw.
            Dim UF As String = DataGridView1.Rows(x).Cells("UF").Value.ToString.Trim
            For y = 0 To dtgConsulta.Rows.Count - 1
                ProgressBar1.Value = 1
                Application.DoEvents()
                ' Pivot rows come from SELECT DISTINCT on the same #t, so each detail product
                ' matches exactly one pivot row and the search stops there.
                If dtgConsulta.Rows(y).Cells("Produto").Value.ToString.Trim = Produto Then
                    dtgConsulta.Rows(y).Cells(UF).Value = ""
                    Exit For
                End If
                ProgressBar1.Value = 0
                Application.DoEvents()
            Next
        Next
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LimpaGrid()
        dtgConsulta.DataSource = Nothing
        dtgConsulta.Columns.Clear()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Switches on or off the buttons, search box, combos and result grid; the Finally blocks in
    ''' btnRefresh, btnMultiplos and btnPesquisar rely on it to restore them.
    ''' </summary>
    Private Sub HabilitaControles(ByVal Habilitar As Boolean)
        btnSair.Enabled = Habilitar
        txtPesquisar.Enabled = Habilitar
        btnRefresh.Enabled = Habilitar
        btnExportExcel.Enabled = Habilitar
        btnMultiplos.Enabled = Habilitar
        cmbCentralizador.Enabled = Habilitar
        cmbCaixaEntrada.Enabled = Habilitar
        btnPesquisar.Enabled = Habilitar
        dtgConsulta.Enabled = Habilitar
    End Sub

    ''' <summary>
    ''' Common layout for both grids: the detail grid keeps its UF column frozen, dtgConsulta gets a
    ''' 110-pixel product column and 42-pixel centered state columns, and both become read-only with
    ''' single selection. The branch is chosen by the control's Name, so a grid named otherwise than
    ''' dtgConsulta takes the auto-size branch.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dtg As DataGridView)
        If dtg.Columns.Contains("UF") Then dtg.Columns("UF").Frozen = True
        If dtg.Name = "dtgConsulta" Then
            For Contador = 1 To dtg.Columns.Count - 1
                dtg.Columns(Contador).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next
            dtg.Columns(0).Width = 110
            For L = 1 To dtg.ColumnCount - 1
                dtg.Columns(L).Width = 42
            Next
        Else
            For a = 0 To dtg.ColumnCount - 1
                If a = dtg.ColumnCount - 1 Then
                    dtg.Columns(a).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    dtg.Columns(a).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next
        End If
        dtg.DefaultCellStyle.NullValue = ""
        dtg.ScrollBars = ScrollBars.Both
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        ' Turning off AllowUserToAddRows also removes the blank new-row line from RowCount, which
        ' the loops over DataGridView1 in btnMultiplos and btnPesquisar depend on when building
        ' the LIKE list.
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = False
        dtg.AllowUserToResizeRows = False
        Dim Estilo As New DataGridViewCellStyle
        Estilo.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = Estilo
        dtg.MultiSelect = False 'permite selecionar apenas uma linha do dtg
        dtg.ReadOnly = True 'Desabilita alteração dos dados do Datagrid
        dtg.SelectionMode = DataGridViewSelectionMode.CellSelect
        dtg.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Runs the analysis for the product prefixes in the first column of sheet Plan1 of a chosen
    ''' xls or xlsx file, after the user confirms the source.
    ''' </summary>
    Private Sub btnMultiplos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultiplos.Click
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()

        Dim FileXLS As String = ""
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            FileXLS = openFileDialog.FileName

            Dim Texto As String = "Deseja Importar para a Grid os Dados da Panilha:" & vbNewLine
            Texto += vbNewLine & "Origem: " & FileXLS
            Texto += vbNewLine & "Dados na Aba: [Plan1$]"
            Texto += vbNewLine & "Excel Versão: 2007"
            Texto += vbNewLine & vbNewLine & "Continua?"

            If MsgBox(Texto, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The OleDb connection string for the file comes from Funcoes.RetornaProviderExcel; if
            ' the OleDb read fails, ImportExcel of ExportarExcelUsingOpenXml fills the same
            ' DataTable, and only a failure of both reaches the outer catch as a reading error.
            Dim ProviderExcel As String = Funcoes.RetornaProviderExcel(FileXLS)

            Dim da As New OleDb.OleDbDataAdapter("SELECT plan.* FROM [" & "Plan1" & "$] as plan", ProviderExcel)
            Dim dt As New DataTable
            Try
                Try
                    da.Fill(dt)
                Catch ex As Exception
                    Try
                        Dim Excel As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        Excel.ImportExcel(dt, FileXLS, Nothing, Nothing)
                    Catch ex2 As Exception
                        Throw New Exception(ex2.Message)
                    End Try
                End Try
                DataGridView1.DataSource = dt
                DataGridView1.DataSource = dt.DefaultView

                ' Formatting here, before the loop below, switches off the new-row line so
                ' RowCount counts only spreadsheet rows.
                FormataDataGridView(DataGridView1)

                'INICIO DA GERAÇÃO DA GRID 2 - A DE -CONSULTA-
                Try
                    If DB.State = ConnectionState.Closed Then DB.Open()
                    SQL = "SELECT"
                    SQL += " Produto,"
                    SQL += " UF,"
                    SQL += " SaidaCST0,"
                    SQL += " SaidaICMSAliq0,"
                    SQL += " SaidaICMSAliqReducao0,"
                    SQL += " SaidaCST,"
                    SQL += " SaidaICMSAliq,"
                    SQL += " SaidaICMSAliqReducao,"
                    SQL += " SaidaCSTECF,"
                    SQL += " SaidaICMSAliqECF,"
                    SQL += " SaidaCST2,"
                    SQL += " SaidaICMSAliq2,"
                    SQL += " SaidaICMSAliqReducao2,"
                    SQL += " OK = convert(char(1),'N')"
                    SQL += " INTO	#t "
                    SQL += " FROM	EFDMatrizProdutosSefaz (NOLOCK)"
                    SQL += " WHERE (Produto LIKE '"
                    ' Each spreadsheet row adds one OR'ed prefix match on its first cell, with
                    ' quotes doubled: rows 12 and 34 give (Produto LIKE '12%' OR Produto LIKE
                    ' '34%'). The cells are read here, before DataGridView1 is rebound to the
                    ' detail rows.
                    For a = 0 To DataGridView1.RowCount - 1
                        If a = 0 Then
                            SQL += Convert.ToString(DataGridView1.Rows(a).Cells(0).Value).Replace("'", "''") & "%'"
                        Else
                            SQL += " OR Produto LIKE '" & Convert.ToString(DataGridView1.Rows(a).Cells(0).Value).Replace("'", "''") & "%'"
                        End If
                    Next
                    'VIGENCIA QUE VALE HOJE
                    SQL += ") AND convert(varchar(10),GETDATE(),102) BETWEEN VigenciaInicio AND VigenciaFinal"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'MONTA SELECT MANUAL PARA TRANSFORMAR UFS EM COLUNAS
                    SQL = " SELECT * FROM #t"
                    SQL += " ORDER BY Produto, UF"
                    SQL += vbNewLine

                    Dim ufs As String = "AC|AL|AP|AM|BA|CE|DF|ES|GO|MA|MT|MS|MG|PR|PB|PA|PE|PI|RJ|RN|RS|RO|RR|SC|SE|SP|TO"
                    SQL += "SELECT DISTINCT Produto"
                    For i = 0 To ufs.Split("|").Length - 1
                        SQL += ",[" & ufs.Split("|")(i) & "] = convert(char(1),'')"
                    Next
                    SQL += " FROM #t"
                    SQL += " ORDER BY Produto"
                    cmd.CommandText = SQL
                    Dim Ds As New DataSet
                    Dim da3 As New OleDb.OleDbDataAdapter
                    da3.SelectCommand = cmd
                    da3.Fill(Ds)

                    ' DataGridView1 now shows the matrix rows instead of the spreadsheet.
                    DataGridView1.DataSource = Ds.Tables(0)
                    dtgConsulta.DataSource = Ds.Tables(1)
                Catch exSQL As OleDb.OleDbException
                    MsgBox(exSQL.Message, MsgBoxStyle.Critical, "MENSAGEM DO BANCO DE DADOS")
                    ' Database errors are reported and end the handler here, so they never reach
                    ' the spreadsheet message of the outer catch.
                    Exit Sub
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                Finally
                    If DB.State = ConnectionState.Open Then DB.Close()
                End Try
                'FIM DA ROTINA DE GERAÇÃO DA GRID 2

                FormataDataGridView(DataGridView1)
                FormataDataGridView(dtgConsulta)
                HabilitaControles(False)
                Try
                    AnalisarUFFaltante()
                Finally
                    HabilitaControles(True)
                End Try
                GroupBoxOculto.Visible = False
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Exports dtgConsulta only when it has rows and MatrizExportarSefaz is true.
    ''' </summary>
    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        If dtgConsulta.RowCount = 0 Then Exit Sub
        If Not MatrizExportarSefaz Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        For a = 0 To dtgConsulta.Columns.Count - 1
            ' Copies each column's Name into its HeaderText before the grid is handed to
            ' Funcoes.ExportToExcel.
            dtgConsulta.Columns(a).HeaderText = dtgConsulta.Columns(a).Name
        Next
        Funcoes.ExportToExcel(dtgConsulta, "", False, False)
    End Sub

    ''' <summary>
    ''' Runs the analysis for every referential product registered on the chosen centralizer: it
    ''' looks up how to reach that server, reads its product list over a second connection, then
    ''' builds #t on DB from that list.
    ''' </summary>
    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If cmbCentralizador.Text.Length = 0 Then
            MsgBox("Favor Selecionar um Centralizador para Realizar Essa Operação.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If
        If cmbCaixaEntrada.Text.Length = 0 Then
            MsgBox("Favor Selecionar uma Caixa de Entrada para Realizar Essa Operação.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If

        ' The identification starts at character 37 of the combo text (35 name characters plus the
        ' hyphen) and is read up to 14 characters.
        ServidorCentralizador = Mid((cmbCentralizador.Text.Trim.PadRight(14)), 37, 14)
        Dim DB_REMOTO As OleDbConnection = Nothing

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " SELECT ServidorLocalRemoto FROM TORROREXCentralizador WHERE Identificacao = " & Funcoes.aspas(ServidorCentralizador)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' If several rows match, the last one read wins.
            Do While RS.Read
                CorServidor = RS("ServidorLocalRemoto").ToString.Trim
            Loop
            RS.Close()

            ' DB is closed before the remote connection is opened, and cmd is pointed at the
            ' remote one only for the product query.
            ConnectionStringDBCentralizador = Funcoes.RetornaProviderDatabaseGenericoNoProvedor(CorServidor, ServidorCentralizador, "")

            If DB.State = ConnectionState.Open Then DB.Close()

            DB_REMOTO = New OleDbConnection
            DB_REMOTO.ConnectionString = ConnectionStringDBCentralizador
            cmd.Connection = DB_REMOTO
            If DB_REMOTO.State = ConnectionState.Closed Then DB_REMOTO.Open()

            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()
            SQL = "SELECT DISTINCT"
            SQL += " Produto = ProdutoReferencialSPED "
            SQL += " FROM Produtos (NOLOCK)"
            ' DISTINCT with GROUP BY gives one row per ProdutoReferencialSPED, renamed Produto.
            SQL += " GROUP BY ProdutoReferencialSPED"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Dim DsX As New DataSet
            Dim daX As New OleDbDataAdapter
            daX.SelectCommand = cmd
            daX.Fill(DsX)
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.DataSource = DsX.Tables(0)
            ' lblTotalRef shows how many distinct referentials the centralizer holds, before the
            ' matrix rows replace them in DataGridView1.
            lblTotalRef.Text = DataGridView1.RowCount
            Application.DoEvents()

            If DB_REMOTO.State = ConnectionState.Open Then DB_REMOTO.Close()
            ' cmd goes back to DB; the matrix queries below run through cmd1 on DB.
            cmd.Connection = DB

            'INICIO DA GERAÇÃO DA MATRIZ
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim cmd1 As New OleDbCommand
            cmd1.Connection = DB

            SQL = "SELECT"
            SQL += " Produto,"
            SQL += " UF,"
            SQL += " SaidaCST0,"
            SQL += " SaidaICMSAliq0,"
            SQL += " SaidaICMSAliqReducao0,"
            SQL += " SaidaCST,"
            SQL += " SaidaICMSAliq,"
            SQL += " SaidaICMSAliqReducao,"
            SQL += " SaidaCSTECF,"
            SQL += " SaidaICMSAliqECF,"
            SQL += " SaidaCST2,"
            SQL += " SaidaICMSAliq2,"
            SQL += " SaidaICMSAliqReducao2,"
            SQL += " OK = convert(char(1),'N')"
            SQL += " INTO	#t "
            SQL += " FROM	EFDMatrizProdutosSefaz (NOLOCK)"
            SQL += " WHERE (Produto LIKE '"
            For a = 0 To DataGridView1.RowCount - 1
                If a = 0 Then
                    SQL += Convert.ToString(DataGridView1.Rows(a).Cells(0).Value).Replace("'", "''") & "%'"
                Else
                    SQL += " OR Produto LIKE '" & Convert.ToString(DataGridView1.Rows(a).Cells(0).Value).Replace("'", "''") & "%'"
                End If
            Next
            'VIGENCIA QUE VALE HOJE
            SQL += ") AND convert(varchar(10),GETDATE(),102) BETWEEN VigenciaInicio AND VigenciaFinal"
            ' The 300-second timeout allows for a WHERE clause with one OR'ed LIKE per product of
            ' the centralizer.
            cmd1.CommandTimeout = 300
            cmd1.CommandText = SQL
            cmd1.ExecuteNonQuery()

            'MONTA SELECT MANUAL PARA TRANSFORMAR UFS EM COLUNAS
            SQL = " SELECT * FROM #t"
            SQL += " ORDER BY Produto, UF"
            SQL += vbNewLine
            ' Unlike the other handlers, detail and pivot run as two separate commands; #t is
            ' still there for the second one because DB stays open until both have been read.
            cmd1.CommandText = SQL
            Dim Ds2 As New DataSet
            Dim da2 As New OleDb.OleDbDataAdapter
            da2.SelectCommand = cmd1
            da2.Fill(Ds2)
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = Ds2.Tables(0)

            Dim ufs As String = "AC|AL|AP|AM|BA|CE|DF|ES|GO|MA|MT|MS|MG|PR|PB|PA|PE|PI|RJ|RN|RS|RO|RR|SC|SE|SP|TO"
            SQL = "SELECT DISTINCT Produto"
            For i = 0 To ufs.Split("|").Length - 1
                SQL += ",[" & ufs.Split("|")(i) & "] = convert(char(1),'')"
            Next
            SQL += " FROM #t"
            SQL += " ORDER BY Produto"
            cmd1.CommandText = SQL
            Dim Ds3 As New DataSet
            Dim da3 As New OleDb.OleDbDataAdapter
            da3.SelectCommand = cmd1
            da3.Fill(Ds3)
            dtgConsulta.DataSource = Nothing
            dtgConsulta.Rows.Clear()
            dtgConsulta.Columns.Clear()
            dtgConsulta.DataSource = Ds3.Tables(0)

            ' DB is closed only after both reads from #t.
            If DB.State = ConnectionState.Open Then DB.Close()
            FormataDataGridView(DataGridView1)
            FormataDataGridView(dtgConsulta)
            'FIM DA GERAÇÃO DA MATRIZ

            'INICIO DA ANALISE DE PRODUTOS FALTANTES NA MATRIZ POR UF
            btnSair.Enabled = False
            txtPesquisar.Enabled = False
            btnRefresh.Enabled = False
            btnExportExcel.Enabled = False
            btnMultiplos.Enabled = False
            cmbCentralizador.Enabled = False
            cmbCaixaEntrada.Enabled = False
            btnPesquisar.Enabled = False
            dtgConsulta.Enabled = False

            ' The controls switched off just above are switched back on only after the success
            ' message; on an exception, HabilitaControles(True) in Finally restores them instead.
            AnalisarUFFaltante()

            GroupBoxOculto.Visible = False

            MsgBox("Processo Concluído com Sucesso!!", MsgBoxStyle.Information, "MENSAGEM DE ÊXITO")

            btnSair.Enabled = True
            txtPesquisar.Enabled = True
            btnRefresh.Enabled = True
            btnExportExcel.Enabled = True
            btnMultiplos.Enabled = True
            cmbCentralizador.Enabled = True
            cmbCaixaEntrada.Enabled = True
            btnPesquisar.Enabled = True
            dtgConsulta.Enabled = True
        Catch EX As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & EX.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Finally points cmd back at DB in every outcome, so later handlers that run cmd do
            ' not use the remote connection; it also closes a reader left open, disposes the
            ' remote connection and closes DB.
            cmd.Connection = DB
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB_REMOTO IsNot Nothing Then DB_REMOTO.Dispose()
            If DB.State = ConnectionState.Open Then DB.Close()
            HabilitaControles(True)
        End Try
    End Sub
End Class
