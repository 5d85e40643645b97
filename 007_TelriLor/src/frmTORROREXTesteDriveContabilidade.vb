' Lists test-drive upload records filtered by status and date range, and shows the EAN product
' rows for the CNPJ of whichever master row the user enters. Both queries share one OleDb
' connection and one command held as form fields. Each handler closes the connection, resets its
' connection string and opens it. It then clears the command's parameters, builds the SQL, fills a
' fresh DataSet, binds it to a grid and closes the connection in Finally. The detail grid is
' emptied whenever the master grid is reloaded or a new cell is entered.
Imports System.Data

Public Class frmTORROREXTesteDriveContabilidade
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Built once, when the form is constructed, and reused by both queries.
    ''' </summary>
    Dim ConnectionStringCAT = Funcoes.RetornaProviderDatabaseGenericoNoProvedor("sql.servidor.example,21433", "RFDCAT", "")
    Dim DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Shared by both query handlers. Its connection and timeout are only set in Form_Load, so
    ''' queries depend on the form having loaded.
    ''' </summary>
    Dim cmd As New OleDb.OleDbCommand

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmd.Connection = DB
        cmd.CommandTimeout = 120

        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("<todos>")
        cmbStatus.Items.Add("Revisões Pendentes")
        cmbStatus.Items.Add("Revisões Concluídas")
        cmbStatus.SelectedIndex = 0

        ' Builds a day-01 string from the current month and year; CDate reads it under the current
        ' culture.
        txtDe.Value = CDate("01/" & Format(Now, "MM/yyyy"))
        txtAte.Value = Now

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Close()
        Me.Dispose()
    End Sub

    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        LimpaGrids()

        Dim DS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter
        Dim SQL As String = ""

        Try

            ' The connection string can only be changed while the connection is closed, so any
            ' open connection is closed first.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            DB.ConnectionString = ConnectionStringCAT
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The command is reused, so leftover parameters would shift the positional
            ' placeholders of the new query.
            cmd.Parameters.Clear()

            SQL = "select "

            SQL += " CNPJ,"
            SQL += " Email,"
            SQL += " Nome,"
            SQL += " UF,"
            SQL += " DataHoraUpload,"
            SQL += " DataHoraConclusao "

            SQL += " from IMPCTesteDrive (NOLOCK)"
            ' This always-true condition lets every optional filter below start with " and",
            ' whichever filters are added.
            SQL += " where CNPJ = CNPJ"

            If Not cmbStatus.Text = "<todos>" Then

                If cmbStatus.Text = "Revisões Pendentes" Then

                    ' OleDb placeholders are positional, so parameters must be added in the same
                    ' order as the ? marks appear.
                    SQL += " and DataHoraUpload >= ?"
                    cmd.Parameters.AddWithValue("DataDe", Format(txtDe.Value, "yyyy/MM/dd"))
                    SQL += " and DataHoraUpload < ?"
                    ' The upper bound is the exclusive day after txtAte, sent as yyyy/MM/dd text.
                    ' For example, txtAte on the 15th gives "< 16th", so uploads at any time on
                    ' the 15th are included.
                    cmd.Parameters.AddWithValue("DataAte", Format(txtAte.Value.AddDays(1), "yyyy/MM/dd"))
                    SQL += " and DataHoraConclusao is null"

                ElseIf cmbStatus.Text = "Revisões Concluídas" Then

                    ' Concluded reviews are filtered by conclusion time rather than upload time.
                    ' Null conclusions fail the comparison, so they are excluded.
                    SQL += " and DataHoraConclusao >= ?"
                    cmd.Parameters.AddWithValue("DataDe", Format(txtDe.Value, "yyyy/MM/dd"))
                    SQL += " and DataHoraConclusao < ?"
                    cmd.Parameters.AddWithValue("DataAte", Format(txtAte.Value.AddDays(1), "yyyy/MM/dd"))

                End If

            End If

            cmd.CommandText = SQL
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")
            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"

            ' Formatting is applied only when the fill produced columns.
            If Not DataGridView1.Columns.Count = 0 Then
                FormataDataGridView(DataGridView1)
            End If

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs on success and on error, so the shared connection is not left open between
            ' queries.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    Private Sub FormataDataGridView(ByVal DataGrid As DataGridView)

        For I = 0 To DataGrid.ColumnCount - 1
            If I = DataGrid.ColumnCount - 1 Then
                DataGrid.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGrid.Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGrid.DefaultCellStyle.NullValue = ""
        DataGrid.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        DataGrid.AllowUserToAddRows = False
        DataGrid.AllowUserToDeleteRows = False
        DataGrid.AllowUserToResizeColumns = True
        DataGrid.AllowUserToResizeRows = False
        Dim cellStyle As New DataGridViewCellStyle()
        cellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGrid.AlternatingRowsDefaultCellStyle = cellStyle
        DataGrid.MultiSelect = True
        DataGrid.ReadOnly = True
        DataGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGrid.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' The detail grid is cleared too, so it cannot show products from the previous master
    ''' selection.
    ''' </summary>
    Private Sub LimpaGrids()
        DataGridView1.Columns.Clear()
        DataGridView2.Columns.Clear()
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' Cleared before the row check, so entering a header cell (RowIndex -1) leaves the detail
        ' grid empty.
        DataGridView2.Columns.Clear()

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim DS As New DataSet
        Dim DA As New OleDb.OleDbDataAdapter
        Dim SQL As String = ""

        Try

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            DB.ConnectionString = ConnectionStringCAT
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            cmd.Parameters.Clear()

            SQL = "select "

            SQL += " EAN,"
            SQL += " Descricao,"
            SQL += " NCM,"
            SQL += " ProdutoReferencialSPED"

            SQL += " from IMPCTesteDriveEAN (NOLOCK)"

            SQL += " where CNPJ = ?"
            ' Matches on the trimmed CNPJ text from the entered row of the master grid.
            cmd.Parameters.AddWithValue("CNPJ", DataGridView1.Rows(e.RowIndex).Cells("CNPJ").Value.ToString.Trim)

            cmd.CommandText = SQL
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")
            DataGridView2.DataSource = DS
            DataGridView2.DataMember = "Tabela"

            If Not DataGridView2.Columns.Count = 0 Then
                FormataDataGridView(DataGridView2)
            End If

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

End Class
