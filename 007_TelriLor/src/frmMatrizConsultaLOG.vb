' Lists product matrix rows (Federal or Sefaz table) changed within a date range in the upper
' grid, filtered by UF and an optional product prefix, and shows the change history of the
' selected row from the matching _LOG table in the lower grid. Both queries share the DB
' connection, the cmd command and the SQL field, so each query rebuilds SQL from empty and clears
' the command's parameters first. Entering an upper row runs the history query and then reapplies
' the "different columns" filter. Permission flags in Diversos gate searching and exporting, and
' the clipboard is overwritten with a marker string when the form loses focus, and on Ctrl+C while
' export is not permitted.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports Microsoft.VisualBasic

Public Class frmMatrizConsultaLOG
    '
    Private Funcoes As TORROREXMonitorFuncoes = New TORROREXMonitorFuncoes
    '
    Private DB As OleDb.OleDbConnection = New OleDb.OleDbConnection
    Private cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
    Private RS As OleDb.OleDbDataReader
    Private SQL As String = ""
    '
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim x As Integer
        Dim ss() As String
        '
        DB.ConnectionString = Diversos.ConnectionStringRFDCAT
        cmd.Connection = DB
        '
        cmbTabela.Items.Clear()
        cmbTabela.Items.Add("Federal")
        cmbTabela.Items.Add("Sefaz")
        ' No table is preselected, so a search is refused until the user picks one.
        cmbTabela.SelectedIndex = -1
        '
        cmbUF.Items.Clear()
        cmbUF.Items.Add("<todos>")
        For x = 0 To Diversos.MatrizUFAutorizado.Split("|").Length - 1
            If Diversos.MatrizUFAutorizado.Split("|")(x).Trim.Length Then
                cmbUF.Items.Add(Diversos.MatrizUFAutorizado.Split("|")(x).Trim)
            End If
        Next
        cmbUF.SelectedIndex = 0
        '
        txtDe.Value = "01" & "/" & Format(Now, "MM/yyyy")
        txtAte.Text = Now.Day & "/" & Format(Now, "MM/yyyy")
        '
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        Dim x As Integer
        Dim DTS As DataSet
        Dim DA As OleDbDataAdapter
        '
        Dim exception As MatrizProdutos

        ' Grids are emptied before validation, so a refused or failed search never leaves results
        ' from an earlier search on screen.
        Call LimpaGrid()
        '
        If Diversos.MatrizConsultarSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        '
        If cmbTabela.Text.Trim.Length = 0 Then
            MsgBox("Selecione uma Tabela para a Consulta!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        '
        If Not IsDate(txtDe.Value) Or Not IsDate(txtAte.Value) Then
            MsgBox("Datas do Período Inválido!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Both dates are compared as yyyy/MM/dd strings, where text order matches date order.
        If Format(txtAte.Value, "yyyy/MM/dd") < Format(txtDe.Value, "yyyy/MM/dd") Then
            MsgBox("Data Final do Período deve ser maior ou igual a Data Inicio do Período!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione uma UF.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        '
        Try
            '
            If DB.State = ConnectionState.Closed Then DB.Open()
            '
            SQL = ""
            exception = New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
            If cmbTabela.Text = "Federal" Then
                SQL = exception.MontaColunasSelectSQLProdutosFederal("")
                ' Puts the two audit columns at the front of the column list returned by the
                ' builder.
                SQL = SQL.Replace("SELECT", "SELECT DataHoraAlteracao,UsuarioAlteracao,")
                SQL &= " from EFDMatrizProdutosFederal f (nolock)"
            ElseIf cmbTabela.Text = "Sefaz" Then
                SQL = exception.MontaColunasSelectSQLProdutosSefaz("")
                SQL = SQL.Replace("SELECT", "SELECT DataHoraAlteracao,UsuarioAlteracao,")
                SQL &= " from EFDMatrizProdutosSefaz f (nolock)"
            End If
            SQL &= " where DataHoraAlteracao >= " & Funcoes.aspas(Format(txtDe.Value, "yyyy/MM/dd"))
            ' The end date is extended to 23:59:59 so changes made during the last day are
            ' included.
            SQL &= " and DataHoraAlteracao <= " & Funcoes.aspas(Format(txtAte.Value, "yyyy/MM/dd") & " 23:59:59")
            ' The UF filter applies only to the Sefaz table; for Federal the UF selection is
            ' ignored.
            If cmbUF.Text <> "<todos>" And cmbTabela.Text = "Sefaz" Then
                SQL &= " and UF = " & Funcoes.aspas(cmbUF.Text)
            End If
            ' cmd is shared with the history query, so leftover parameters are cleared before any
            ' are added.
            cmd.Parameters.Clear()
            ' Prefix match on Produto: typing "2203" binds "2203%". OleDb binds "?" by position,
            ' so only the order of added parameters matters.
            If txtNCM.Text.Trim.Length Then
                SQL = SQL & " and f.Produto like ?"
                cmd.Parameters.AddWithValue("@Produto", txtNCM.Text.Trim & "%")
            End If
            '
            cmd.CommandText = SQL
            '
            DTS = New DataSet
            '
            DA = New OleDbDataAdapter
            DA.SelectCommand = cmd
            ' The table name used here must match the DataMember assigned below.
            DA.Fill(DTS, "EFDMatrizProdutos")
            '
            DataGridView1.DataSource = DTS
            DataGridView1.DataMember = "EFDMatrizProdutos"
            '
            If DataGridView1.Columns.Count Then
                Call FormataDataGridView(DataGridView1)
            End If
            '
        Catch e1 As OleDbException
            MsgBox(e1.Message, MsgBoxStyle.Critical, "MENSAGEM DO BANCO DE DADOS")
            Exit Sub
        Catch e1 As Exception
            MsgBox(e1.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' The connection opened above is closed after the fill or after an error has been
            ' shown.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        '
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            ' Cancelling suppresses the grid's default error dialog for values it cannot display.
            e.Cancel = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever an upper row becomes current, including right after binding. It reads that
    ''' row's Produto (and UF for Sefaz) and loads every matching history row, newest first. Unlike
    ''' the search, it has no Try block and does not open DB itself; OleDbDataAdapter.Fill opens and
    ''' closes a closed connection on its own.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        Dim DTS As DataSet
        Dim DA As OleDbDataAdapter
        '
        Dim exception As MatrizProdutos
        '
        If e.RowIndex < 0 Then
        Else
            '
            DataGridView2.DataSource = Nothing
            ' Columns are cleared so the rebind builds them fresh for the current table.
            DataGridView2.Columns.Clear()
            SQL = ""
            exception = New MatrizProdutos(Diversos.ConnectionStringRFDCAT)
            If cmbTabela.Text = "Federal" Then
                SQL = exception.MontaColunasSelectSQLProdutosFederal("")
                SQL = SQL.Replace("SELECT", "SELECT DataHoraAlteracao,UsuarioAlteracao,")
                SQL &= " from EFDMatrizProdutosFederal_LOG f (nolock)"
            ElseIf cmbTabela.Text = "Sefaz" Then
                SQL = exception.MontaColunasSelectSQLProdutosSefaz("")
                SQL = SQL.Replace("SELECT", "SELECT DataHoraAlteracao,UsuarioAlteracao,")
                SQL &= " from EFDMatrizProdutosSefaz_LOG f (nolock)"
            End If
            SQL &= " where Produto = " & Funcoes.aspas(DataGridView1.Rows(e.RowIndex).Cells("Produto").Value.ToString.Trim)
            If cmbTabela.Text = "Sefaz" Then
                ' Sefaz rows are matched on Produto and UF together; Federal rows are matched on
                ' Produto alone.
                SQL &= " and UF = " & Funcoes.aspas(DataGridView1.Rows(e.RowIndex).Cells("UF").Value.ToString.Trim)
            End If
            SQL &= " order by DataHoraAlteracao DESC"
            '
            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            '
            DTS = New DataSet
            '
            DA = New OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(DTS, "EFDMatrizProdutos")
            '
            DataGridView2.DataSource = DTS
            ' After binding, the row-enter handler passes its own event args to the column filter
            ' so it compares against the entered row.
            DataGridView2.DataMember = "EFDMatrizProdutos"
            '
            If DataGridView2.Columns.Count Then
                Call FormataDataGridView(DataGridView2)
            End If
            '
            Call chkColunasDiferentes_CheckedChanged(chkColunasDiferentes, e)
            '
        End If
    End Sub

    Private Sub btnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcel.Click
        ' Export requires the MatrizExportarReferencial permission and exports only the upper
        ' grid.
        If Diversos.MatrizExportarReferencial = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        '
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbNewLine & vbNewLine & "Exportar?", 52, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        '
        Me.Cursor = Cursors.WaitCursor
        ' Lets the wait cursor paint before the export blocks the UI thread.
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sets each header from the column dictionary keyed by column name and "Matriz", then makes
    ''' the grid read-only, single full-row selection, alternating row colour and no row headers.
    ''' Used for both grids.
    ''' </summary>
    Private Sub FormataDataGridView(ByVal DataGrid As DataGridView)
        Dim x As Integer
        Dim Cells As DataGridViewCellStyle
        Dim exception As Produtos
        '
        exception = New Produtos(Diversos.ConnectionStringRFDCAT, "", "")
        For x = 0 To DataGrid.Columns.Count - 1
            DataGrid.Columns(x).HeaderText = exception.DicionarioColunasGridSefaz(DataGrid.Columns(x).Name, "Matriz")
        Next x
        '
        DataGrid.DefaultCellStyle.NullValue = ""
        '
        For x = 0 To DataGrid.ColumnCount - 1
            If x = DataGrid.ColumnCount - 1 Then
                DataGrid.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGrid.Columns(x).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next x
        '
        DataGrid.ScrollBars = ScrollBars.Both
        DataGrid.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        '
        DataGrid.AllowUserToAddRows = False
        DataGrid.AllowUserToDeleteRows = False
        DataGrid.AllowUserToResizeColumns = True
        DataGrid.AllowUserToResizeRows = False
        '
        Cells = New DataGridViewCellStyle
        Cells.BackColor = System.Drawing.Color.FromArgb(216, 228, 248)
        DataGrid.AlternatingRowsDefaultCellStyle = Cells
        DataGrid.MultiSelect = False
        DataGrid.ReadOnly = True
        DataGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGrid.RowHeadersVisible = False
        '
    End Sub

    ''' <summary>
    ''' Removes data and columns from both grids so the next bind starts from a clean layout.
    ''' </summary>
    Private Sub LimpaGrid()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        DataGridView2.DataSource = Nothing
        DataGridView2.Columns.Clear()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Handles both KeyDown and KeyUp. Without export permission, Ctrl+C replaces whatever the grid
    ''' copied with a marker string, so grid contents cannot be pasted elsewhere.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Me.KeyUp
        If Diversos.MatrizExportarReferencial = False Then
            If e.Control And e.KeyCode = System.Windows.Forms.Keys.C Then
                Try
                    System.Windows.Forms.Clipboard.Clear()
                    Application.DoEvents()
                    System.Windows.Forms.Clipboard.SetDataObject("copia_não_autorizada")
                    Application.DoEvents()
                Catch ex As Exception
                    ' Out-of-memory messages are shown unprefixed; other clipboard failures get a
                    ' "Erro no Clipboard" prefix.
                    If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                        MsgBox(ex.Message)
                    Else
                        MsgBox("Erro no Clipboard: " & ex.Message)
                    End If
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Ctrl+C, this runs regardless of permission. An ExternalException, raised when the
    ''' clipboard cannot be accessed, is ignored.
    ''' </summary>
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Try
            System.Windows.Forms.Clipboard.Clear()
            Application.DoEvents()
            System.Windows.Forms.Clipboard.SetDataObject("copia_não_autorizada")
            Application.DoEvents()
        Catch ex As System.Runtime.InteropServices.ExternalException
        End Try
    End Sub

    Private Sub cmbTabela_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTabela.SelectedIndexChanged
        Call LimpaGrid()
        cmbUF.SelectedIndex = 0
    End Sub

    Private Sub txtDe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Copies the start date into the end date, giving a one-day period until the end is
        ' edited.
        txtAte.Value = txtDe.Value
    End Sub

    ''' <summary>
    ''' When checked, hides each history column whose trimmed, upper-cased value equals the selected
    ''' upper row's value in every history row, leaving only columns that changed. Example: upper
    ''' value "12", history "12" and "12 " hides the column, and any "18" keeps it. Unchecking shows
    ''' all columns again.
    ''' </summary>
    Private Sub chkColunasDiferentes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkColunasDiferentes.CheckedChanged
        Dim x As Integer
        Dim xColuna As String
        Dim xValor As String
        '
        Dim xLinha As DataGridViewRow = DataGridView1.CurrentRow
        ' When called from RowEnter, the args carry the entered row's index, which is used instead
        ' of CurrentRow.
        If TypeOf e Is DataGridViewCellEventArgs Then xLinha = DataGridView1.Rows(DirectCast(e, DataGridViewCellEventArgs).RowIndex)
        If xLinha Is Nothing Then Exit Sub
        '
        If chkColunasDiferentes.Checked Then
            '
            xColuna = ""
            xValor = ""
            For x = 0 To DataGridView1.Columns.Count - 1
                xColuna = DataGridView1.Columns(x).Name
                ' Columns absent from the history grid are skipped.
                If DataGridView2.Columns.Contains(xColuna) = False Then
                    Continue For
                End If
                '
                xValor = xLinha.Cells(xColuna).Value.ToString.Trim.ToUpper
                '
                Dim xAchou As Boolean = False
                ' With zero history rows xAchou stays False, so every shared column is hidden.
                For y As Integer = 0 To DataGridView2.Rows.Count - 1
                    If DataGridView2.Rows(y).Cells(xColuna).Value.ToString.Trim.ToUpper <> xValor Then
                        xAchou = True
                        Exit For
                    End If
                Next y
                '
                If xAchou = False Then
                    DataGridView2.Columns(xColuna).Visible = False
                End If
            Next x
        Else
            For x = 0 To DataGridView2.Columns.Count - 1
                DataGridView2.Columns(x).Visible = True
            Next x
        End If
    End Sub

End Class
