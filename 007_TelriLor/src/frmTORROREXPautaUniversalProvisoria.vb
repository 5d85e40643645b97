' Maintains the PautaTemporaria table, whose rows each hold a UF code and a
' Produto_De/Produto_Para pair, through a single Windows form. Refresh and Analisar load rows into
' DataGridView1 with a hidden flagSalvar column set to 'N'; editing a cell flips it to 'S', and
' Salvar writes back only the 'S' rows, keyed by the hidden Sequencial. Importar reads a
' spreadsheet into DataGridView2 and inserts its rows, while Excel exports a one-row template
' showing the expected columns. Every handler shares one connection, command, adapter and DataSet:
' it opens the connection if closed, clears parameters before use and closes the connection in
' Finally.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports TORROREXFuncoes

Public Class frmTORROREXPautaUniversalProvisoria
    ''' <summary>
    ''' Helper object used for the Excel export and for choosing the OLE DB provider string of a
    ''' spreadsheet.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Dim ConnectionStringDB As String
    ''' <summary>
    ''' One connection reused by every handler; each opens it on demand and closes it in its Finally
    ''' block, so it stays closed between clicks.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' Shared command whose parameter list is cleared before each statement. OleDb binds the ?
    ''' placeholders by position, not by the @ names, so parameters must be added in the same order
    ''' as the ? marks.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim SQL As String = ""
    ''' <summary>
    ''' Shared DataSet; handlers clear its tables before refilling "Tabela" so an earlier result is
    ''' not merged into the new one.
    ''' </summary>
    Dim DataSet As New DataSet
    Dim RS As OleDbDataReader
    Dim dtAdapter As New OleDbDataAdapter

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub frmNFEV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Copies the shared connection string and binds the command to the connection once, so
        ' later handlers only set CommandText and parameters.
        ConnectionStringDB = ConnectionStringDB2
        DB.ConnectionString = ConnectionStringDB2
        cmd.Connection = DB
        cmbUF.Items.Clear()
        ' The blank first item is selected below and means "no UF filter" in the Refresh query.
        cmbUF.Items.Add("")
        cmbUF.Items.Add("AC")
        cmbUF.Items.Add("AL")
        cmbUF.Items.Add("AP")
        cmbUF.Items.Add("AM")
        cmbUF.Items.Add("BA")
        cmbUF.Items.Add("CE")
        cmbUF.Items.Add("DF")
        cmbUF.Items.Add("ES")
        cmbUF.Items.Add("GO")
        cmbUF.Items.Add("MA")
        cmbUF.Items.Add("MT")
        cmbUF.Items.Add("MS")
        cmbUF.Items.Add("MG")
        cmbUF.Items.Add("PA")
        cmbUF.Items.Add("PB")
        cmbUF.Items.Add("PR")
        cmbUF.Items.Add("PE")
        cmbUF.Items.Add("PI")
        cmbUF.Items.Add("RJ")
        cmbUF.Items.Add("RN")
        cmbUF.Items.Add("RS")
        cmbUF.Items.Add("RO")
        cmbUF.Items.Add("RR")
        cmbUF.Items.Add("SC")
        cmbUF.Items.Add("SP")
        cmbUF.Items.Add("SE")
        cmbUF.Items.Add("TO")
        cmbUF.SelectedIndex = 0
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' The grid is unbound before Rows.Clear, because clearing the rows of a data-bound grid
        ' throws.
        DataGridView1.DataSource = Nothing
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()
        DataSet.Tables.Clear()
        Dim dv As DataView
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Builds a one-row sample with the three import columns (UF, Produto_De, Produto_Para)
            ' using a SELECT without FROM, so the exported sheet shows the layout Importar
            ' expects. Sequencial and flagSalvar are absent, which is why FormataDataGrid is not
            ' called here.
            SQL = " SELECT UF = 'SP', Produto_De ='00000000.001', Produto_Para='00000000.999'"
            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")
            dv = New DataView(DataSet.Tables("Tabela"))
            DataGridView1.DataSource = dv
            ' The wait cursor is shown and DoEvents lets it paint before the export runs.
            Cursor = Cursors.WaitCursor
            Application.DoEvents()
            Funcoes.ExportToExcel(DataGridView1, "", False, False)
            Cursor = Cursors.Default
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        DataGridView1.Rows.Clear()
        DataSet.Tables.Clear()
        Dim dv As DataView

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " SELECT Sequencial, UF, Produto_De, Produto_Para, flagSalvar ='N' "
            SQL &= " FROM PautaTemporaria with (NOLOCK)"
            ' Always-true condition so each optional filter below can simply append " AND ...".
            SQL &= " where Sequencial = Sequencial"
            cmd.Parameters.Clear()
            ' The UF filter is added only when a state is chosen; the blank item skips it.
            If Not cmbUF.Text.Trim.Length = 0 Then
                SQL += " AND UF = ?"
                cmd.Parameters.AddWithValue("@UF", cmbUF.Text.Trim)
            End If
            ' Length is checked before trimming, so text made only of spaces still adds the filter
            ' as '%%', which matches every non-null value. Example: typing 001 matches Produto_De
            ' '00000000.001'.
            If Not txtPesquisarProdutoDE.Text.Length = 0 Then
                SQL += " AND Produto_De like ?"
                cmd.Parameters.AddWithValue("@Produto_De", "%" & txtPesquisarProdutoDE.Text.Trim & "%")
            End If
            If Not txtPesquisarProdutoPARA.Text.Length = 0 Then
                SQL += " AND Produto_Para like ?"
                cmd.Parameters.AddWithValue("@Produto_Para", "%" & txtPesquisarProdutoPARA.Text.Trim & "%")
            End If
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")
            DataGridView1.DataSource = DataSet.Tables("Tabela")
            dv = New DataView(DataSet.Tables("Tabela"))
            DataGridView1.DataSource = dv

            ' Formatting is skipped when the query produced no columns, since FormataDataGrid
            ' looks up Sequencial and flagSalvar by name.
            If Not DataGridView1.Columns.Count = 0 Then FormataDataGrid(DataGridView1)

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Hides the key and change-flag columns but keeps them in the rows, because Excluir and Salvar
    ''' read Sequencial and flagSalvar from each row. The columns must exist, or the name lookups
    ''' throw.
    ''' </summary>
    Private Sub FormataDataGrid(ByVal DataGridView1 As System.Windows.Forms.DataGridView)
        With DataGridView1
            DataGridView1.Columns("Sequencial").Visible = False
            DataGridView1.Columns("flagSalvar").Visible = False
        End With

        For i = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns.Item(i).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Next

        DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        ' Blocks adding and deleting rows in the grid, so rows are removed only through Excluir
        ' and new rows come only through Importar.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim AlternatingCellStyle As New DataGridViewCellStyle()
        AlternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = AlternatingCellStyle
        DataGridView1.MultiSelect = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    Private Sub btnExcluir_Click(sender As Object, e As EventArgs) Handles btnExcluir.Click
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma linha selecionada para Exclusão!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Realmente Excluir as linhas Selecionadas ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGE") = vbNo Then Exit Sub
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Deletes each selected row by its hidden Sequencial, one statement per row. The grid
            ' is rebound only after the loop, so SelectedRows stays the same while the loop walks
            ' it.
            For index As Integer = 0 To DataGridView1.SelectedRows.Count - 1
                SQL = "Delete From PautaTemporaria "
                SQL += "Where Sequencial = ?"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Sequencial", DataGridView1.SelectedRows(index).Cells("Sequencial").Value)
                cmd.CommandText = SQL
                Dim rowaffected As Integer = cmd.ExecuteNonQuery()
            Next

            ' Reloads the grid with the current filters; Refresh opens and closes the connection
            ' itself, and the Finally below then finds it already closed.
            btnRefresh_Click(sender, e)
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub btnImportarDados_Click(sender As Object, e As EventArgs) Handles btnImportarDados.Click

        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.Filter = "Planilha Excel|*.xls;*.xlsx"

        DataGridView2.DataSource = Nothing
        DataGridView2.Rows.Clear()
        DataGridView2.Columns.Clear()

        Dim strFileName As String = ""

        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFileName = fd.FileName

            Dim Mensagem As String

            Mensagem = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            Mensagem &= vbNewLine & "Origem: " & strFileName
            ' The read below always targets the sheet named Plan1.
            Mensagem &= vbNewLine & "Dados na Aba: [Plan1$]"
            Mensagem &= vbNewLine & "Excel Versão: 2007"
            Mensagem &= vbNewLine & vbNewLine & "Continua?"

            If MsgBox(Mensagem, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = vbNo Then Exit Sub

            Dim strProviderExcel As String = Funcoes.RetornaProviderExcel(strFileName)
            Dim da As New System.Data.OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", strProviderExcel)

            Dim tabela As New DataTable()

            Try
                ' Tries OLE DB first with the provider chosen for the file; if that fails, it
                ' falls back to reading the workbook through the OpenXml importer into the same
                ' table.
                Try
                    da.Fill(tabela)
                Catch ex As Exception
                    Try
                        Dim importador As New ExportarExcelUsingOpenXml()
                        importador.ImportExcel(tabela, strFileName, Nothing, Nothing)
                    Catch ex2 As Exception
                        ' Rethrows with only the fallback's message, so the outer handler shows
                        ' that reason and leaves without importing.
                        Throw New Exception(ex2.Message)
                    End Try
                End Try
                DataGridView2.DataSource = tabela
                DataGridView2.DataSource = tabela.DefaultView

            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            End Try
        Else
            Exit Sub
        End If

        ' This runs only after the spreadsheet was chosen and read.
        If Not (DataGridView2.Columns.Contains("UF") AndAlso DataGridView2.Columns.Contains("Produto_De") AndAlso DataGridView2.Columns.Contains("Produto_Para")) Then
            MsgBox("A planilha não contém as colunas UF, Produto_De e Produto_Para.", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                ' Rows with no UF value, or a blank one, are skipped, so trailing empty
                ' spreadsheet lines insert nothing. Sequencial is not supplied, so the database
                ' generates it.
                If DataGridView2.Rows(i).Cells("UF").Value Is Nothing Then
                ElseIf Not DataGridView2.Rows(i).Cells("UF").Value.ToString.Trim.Length = 0 Then
                    SQL = "INSERT PautaTemporaria (UF, Produto_De ,Produto_Para ) VALUES (?, ?, ?)"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@UF", DataGridView2.Rows(i).Cells("UF").Value.ToString.Trim)
                    cmd.Parameters.AddWithValue("@Produto_De", DataGridView2.Rows(i).Cells("Produto_De").Value.ToString.Trim)
                    cmd.Parameters.AddWithValue("@Produto_Para", DataGridView2.Rows(i).Cells("Produto_Para").Value.ToString.Trim)
                    cmd.CommandText = SQL
                    Dim rowaffected As Integer = cmd.ExecuteNonQuery()
                End If
            Next
            ' Importing does not refresh DataGridView1; Refresh must be clicked to see the new
            ' rows.
            MsgBox("Importação Concluida com Sucesso!", MsgBoxStyle.Information, "MENSGEM")
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' Header events (row -1) and grids loaded without a flag column, such as the Excel
        ' template, are ignored; any edited row is marked 'S' for Salvar.
        If e.RowIndex < 0 Then Exit Sub
        If Not DataGridView1.Columns.Contains("flagSalvar") Then Exit Sub
        DataGridView1.Rows(e.RowIndex).Cells("FlagSalvar").Value = "S"
    End Sub

    Private Sub BtnSalvar_Click(sender As Object, e As EventArgs) Handles BtnSalvar.Click
        ' A cell still being edited has not yet reached the grid's data, so its change would not
        ' be flagged or saved.
        If DataGridView1.IsCurrentCellInEditMode Then
            MsgBox("Não é possivel Salvar com celulas em Modo Edição", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Not DataGridView1.Columns.Contains("flagSalvar") Then
            MsgBox("Nenhum registro da tabela carregado para Salvar", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            For index As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Only rows edited since the last load are written; rows still 'N' are untouched.
                ' The flag is not reset after saving, so a second Salvar writes the same rows
                ' again.
                If DataGridView1.Rows(index).Cells("flagSalvar").Value = "S" Then
                    SQL = " Update PautaTemporaria"
                    SQL += " set UF = ?,"
                    SQL += " Produto_De = ?,"
                    SQL += " Produto_Para = ?"
                    SQL += " Where Sequencial = ?"
                    cmd.Parameters.Clear()
                    ' Parameter order follows the ? order in the statement: UF, Produto_De,
                    ' Produto_Para, and then Sequencial for the WHERE.
                    cmd.Parameters.AddWithValue("@UF", DataGridView1.Rows(index).Cells("UF").Value)
                    cmd.Parameters.AddWithValue("@Produto_De", DataGridView1.Rows(index).Cells("Produto_De").Value)
                    cmd.Parameters.AddWithValue("@Produto_Para", DataGridView1.Rows(index).Cells("Produto_Para").Value)
                    cmd.Parameters.AddWithValue("@Sequencial", DataGridView1.Rows(index).Cells("Sequencial").Value)
                    cmd.CommandText = SQL
                    Dim rowaffected As Integer = cmd.ExecuteNonQuery()
                End If
            Next
            MsgBox("Registros Salvos com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    Private Sub btnAnalisarConteudo_Click(sender As Object, e As EventArgs) Handles btnAnalisarConteudo.Click
        If MsgBox("Deseja Analisar o Conteudo Geral da Tabela?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = vbNo Then Exit Sub

        DataGridView1.DataSource = Nothing
        DataSet.Tables.Clear()
        Dim dv As DataView

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Lists the rows that need attention: Produto_De or Produto_Para is missing from
            ' EFDMAtrizProdutos, or UF is not one of the 27 codes offered in cmbUF. Example: a row
            ' with UF 'XX' appears even when both products exist, and a row with UF 'SP' and two
            ' known products does not.
            SQL = " select Sequencial, UF, Produto_De, Produto_Para, flagSalvar ='N'"
            SQL += " from	PautaTemporaria t (NOLOCK)"
            SQL += " where	not exists (select 1 from EFDMAtrizProdutos p (NOLOCK)"
            SQL += " 					where p.Produto = t.Produto_De )"
            SQL += " OR		not exists (select 1 from EFDMAtrizProdutos p (NOLOCK)"
            SQL += " 					where p.Produto = t.Produto_Para )"
            SQL += " OR		UF not in  ( 'AC','AL','AP','AM','BA','CE','DF','ES','GO','MA','MT','MS','MG','PA','PB','PR','PE','PI','RJ','RN','RS','RO','RR','SC','SP','SE','TO' )"
            cmd.Parameters.Clear()
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")
            dv = New DataView(DataSet.Tables("Tabela"))
            DataGridView1.DataSource = dv
            ' The result has the same columns as Refresh, so rows listed here can be edited, saved
            ' or deleted in the same way.
            If Not DataGridView1.Columns.Count = 0 Then FormataDataGrid(DataGridView1)

        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
