' Deletes the scenario rows selected in dtgCenario from EFDMatrizCenarios, and builds combo-box
' columns that are appended to dtgCenario. Each column is filled with the Nome values of the
' EFDMatrizCenariosColunas rows for one column key and for the activity code read from the first
' grid row. Every method works through the shared DB connection, the shared cmd command and the
' SQL string: it opens DB when closed and closes it in a Finally block, so each call leaves the
' connection closed. The loaders stage each query result in DataGridView5 before copying it into
' the new column, so dtgCenario must already hold at least one row, and DataGridView5 stays bound
' to the last table loaded.
Imports System.Data.OleDb

Partial Public Class EFDMatrizCenarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes each selected row by its IDCenario, one statement per row and with no transaction.
    ''' If the third of five deletes throws, the first two stay deleted, the error text is shown and
    ''' the refresh is skipped.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click
        Dim indice As Integer

        Try

            ' This guard tests the grid's total row count, not the selection. MsgBox returns OK,
            ' which is nonzero and so True, so an empty grid always exits here. If rows exist but
            ' none is selected, the loop below runs zero times and the success message still
            ' appears.
            If dtgCenario.Rows.Count = 0 Then
                If MsgBox("Nenhuma linha selecionada para Exclusão!", MsgBoxStyle.Information, "MENSAGEM") Then
                    Exit Sub
                End If
            End If

            ' Only a No answer cancels; a Yes answer goes on to the delete.
            If MsgBox("Deseja Realmente Excluir?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
                Exit Sub
            End If

            ' The open happens inside the Try, so a failed Open is reported by the Catch, and the
            ' Finally closes only a connection that is actually open.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The maximum is the selected count, so 3 selected rows give a bar running from 0 to
            ' 3. DoEvents lets the form repaint before the deletes hold the UI thread.
            ProgressBar1.Maximum = dtgCenario.SelectedRows.Count
            Application.DoEvents()
            For indice = 0 To dtgCenario.SelectedRows.Count - 1
                ProgressBar1.Value = i
                ' The ? placeholder is positional under OleDb: the parameter is bound by its
                ' order, not by the name "@IDCenario".
                SQL = "DELETE FROM EFDMatrizCenarios"
                SQL += " WHERE IDCenario = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                ' The ID is passed as trimmed text from the row at position indice in
                ' SelectedRows. A cell whose Value is Nothing throws on ToString, which ends the
                ' loop at that row and goes to the Catch.
                cmd.Parameters.AddWithValue("@IDCenario", dtgCenario.SelectedRows(indice).Cells("IDCenario").Value.ToString.Trim)
                ' The affected-row count is ignored, so an ID that no longer exists in the table
                ' produces no error.
                cmd.ExecuteNonQuery()
                ' Clearing again leaves the shared cmd with no parameters for its next user, such
                ' as the loaders below, whose queries take none.
                cmd.Parameters.Clear()
                ' This runs once per deleted row, but the result is the same as clearing the box
                ' once.
                Me.txtReferencial.Text = ""
            Next
            MsgBox("Registo(s) Excluidos com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            ' The refresh runs inside the Try while DB is still open, before the Finally closes
            ' it, and any exception it raises is reported by the same Catch.
            btnRefresh_Click(sender, e)


        Catch ex As Exception
            ' The error is only shown, not rethrown; rows deleted before the failure stay deleted.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs after both success and failure, so the handler always ends with DB closed.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the c_pAliqICMSEfetiva combo column. It queries the lookup rows, stages them in
    ''' DataGridView5, and copies each row's Nome into the column's item list.
    ''' </summary>
    Private Sub CarregaCombopAliqICMSEfetiva()

        ' A new column object is made on every call, so calling the method twice appends a second
        ' column. Items.Clear on a fresh column has nothing to remove.
        Dim coluna As New DataGridViewComboBoxColumn()
        coluna.Items.Clear()
        coluna.HeaderText = "pAliqICMSEfetiva"
        coluna.Name = "c_pAliqICMSEfetiva"
        Dim i As Integer
        ' DB is opened before the Try, so if Open throws, the exception reaches the caller without
        ' the Finally running. The Try has no Catch, so later errors also reach the caller once
        ' the Finally has closed DB.
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try


        ' Rows(0) below throws when dtgCenario has no rows, and a cell Value of Nothing throws on
        ' ToString. A DBNull value becomes an empty string and falls to the Else branch.
        Dim ds As New DataSet()
        Dim dac As New OleDbDataAdapter()

        ' Only the first row's EmitAtiv picks the options, so every row in the column gets the
        ' same list. Only 0, 1 and 2 match lookup rows; any other value gives an empty list.
        If dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
            ' With EmitAtiv "0" the full query is SELECT * FROM EFDMatrizCenariosColunas WHERE
            ' Coluna = 'pAliqICMSEfetiva' AND Tela = 'I' AND Ativ = '0'. The three branches differ
            ' only in that last literal.
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pAliqICMSEfetiva'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '0'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pAliqICMSEfetiva'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '1'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pAliqICMSEfetiva'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '2'"
        Else
            ' WHERE 1 = 0 still returns the table's column layout with no rows, so Fill makes an
            ' empty table and the combo gets no items instead of the load failing.
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE 1 = 0"
        End If

        cmd.CommandText = SQL
        ' The SELECT runs here and its result is discarded; Fill below executes the same command
        ' again to get the rows.
        cmd.ExecuteNonQuery()
        dac.SelectCommand = cmd
        ' Each call uses its own new DataSet, so the table name does not clash with tables filled
        ' by the other loaders.
        dac.Fill(ds, "TabelapAliqICMSEfetiva")
        ' Binding DataGridView5 to the filled table lets the loop below read each value by the
        ' cell name "Nome".
        DataGridView5.DataSource = ds
        DataGridView5.DataMember = "TabelapAliqICMSEfetiva"
        'Adicionando ao combo
        FormataDataGridView(DataGridView5)
        ' Items follow the query's row order, so three lookup rows give three items. A Nome value
        ' that appears twice is added twice.
        For i = 0 To DataGridView5.RowCount - 1
            coluna.Items.Add(DataGridView5.Rows(i).Cells("Nome").Value)
        Next
        ' With DisplayStyle Nothing, cells draw without a drop-down button until edited. Automatic
        ' sort mode lets a header click sort the column.
        coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        coluna.SortMode = DataGridViewColumnSortMode.Automatic
        ' The column has no DataPropertyName, so it is not tied to any data field and its cells
        ' start empty. It goes at the end of dtgCenario's columns, so columns appear in the order
        ' the loaders are called.
        dtgCenario.Columns.Add(coluna)
        Finally
        ' Also runs when Rows(0) or the query throws, so a failed load still leaves DB closed.
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as CarregaCombopAliqICMSEfetiva, using the pICMSUFDest lookup rows. It needs a
    ''' first grid row.
    ''' </summary>
    Private Sub CarregaCombopICMSUFDest()

        Dim coluna As New DataGridViewComboBoxColumn()
        coluna.Items.Clear()
        coluna.HeaderText = "pICMSUFDest"
        coluna.Name = "c_pICMSUFDest"
        Dim i As Integer
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try


        Dim ds As New DataSet()
        Dim dac As New OleDbDataAdapter()

        ' The branch is chosen from row 0 alone: a grid whose first row has EmitAtiv "2" gets the
        ' Ativ = '2' list for every row.
        If dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pICMSUFDest'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '0'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pICMSUFDest'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '1'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pICMSUFDest'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE 1 = 0"
        End If

        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()
        dac.SelectCommand = cmd
        dac.Fill(ds, "TabelapICMSUFDest")
        ' Rebinding replaces whatever table the previous loader left in DataGridView5.
        DataGridView5.DataSource = ds
        DataGridView5.DataMember = "TabelapICMSUFDest"
        'Adicionando ao combo
        FormataDataGridView(DataGridView5)
        For i = 0 To DataGridView5.RowCount - 1
            coluna.Items.Add(DataGridView5.Rows(i).Cells("Nome").Value)
        Next
        coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        coluna.SortMode = DataGridViewColumnSortMode.Automatic
        dtgCenario.Columns.Add(coluna)
        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the c_pRedBCEfetiva combo column from the lookup rows whose Coluna is
    ''' 'pRedBCEfetiva', in the same steps as the loaders above.
    ''' </summary>
    Private Sub CarregaCombopRedBCEfetiva()

        Dim coluna As New DataGridViewComboBoxColumn()
        coluna.Items.Clear()
        coluna.HeaderText = "pRedBCEfetiva"
        coluna.Name = "c_pRedBCEfetiva"
        Dim i As Integer
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try


        Dim ds As New DataSet()
        Dim dac As New OleDbDataAdapter()

        If dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pRedBCEfetiva'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '0'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pRedBCEfetiva'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '1'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pRedBCEfetiva'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            ' Any EmitAtiv other than 0, 1 or 2, including an empty value, leaves this column with
            ' no items.
            SQL = SQL & " WHERE 1 = 0"
        End If

        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()
        dac.SelectCommand = cmd
        dac.Fill(ds, "TabelapRedBCEfetiva")
        DataGridView5.DataSource = ds
        DataGridView5.DataMember = "TabelapRedBCEfetiva"
        'Adicionando ao combo
        FormataDataGridView(DataGridView5)
        For i = 0 To DataGridView5.RowCount - 1
            coluna.Items.Add(DataGridView5.Rows(i).Cells("Nome").Value)
        Next
        coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        coluna.SortMode = DataGridViewColumnSortMode.Automatic
        dtgCenario.Columns.Add(coluna)
        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends a column named c_CST and headed "CST", filled from the lookup rows whose Coluna is
    ''' 'AliqInter'.
    ''' </summary>
    Private Sub CarregaComboCST()

        Dim coluna As New DataGridViewComboBoxColumn()
        coluna.Items.Clear()
        coluna.HeaderText = "CST"
        coluna.Name = "c_CST"
        Dim i As Integer
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try


        Dim ds As New DataSet()
        Dim dac As New OleDbDataAdapter()

        If dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'AliqInter'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '0'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'AliqInter'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '1'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'AliqInter'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE 1 = 0"
        End If

        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()
        dac.SelectCommand = cmd
        ' The staged table is named TabelaCST even though its rows are keyed 'AliqInter'.
        dac.Fill(ds, "TabelaCST")
        DataGridView5.DataSource = ds
        DataGridView5.DataMember = "TabelaCST"
        'Adicionando ao combo
        FormataDataGridView(DataGridView5)
        For i = 0 To DataGridView5.RowCount - 1
            coluna.Items.Add(DataGridView5.Rows(i).Cells("Nome").Value)
        Next
        coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        coluna.SortMode = DataGridViewColumnSortMode.Automatic
        dtgCenario.Columns.Add(coluna)
        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the c_Aliquota combo column from the lookup rows whose Coluna is 'pICMS' and Tela is
    ''' 'I'.
    ''' </summary>
    Private Sub CarregaComboAliquota()

        Dim coluna As New DataGridViewComboBoxColumn()
        coluna.Items.Clear()
        coluna.HeaderText = "Aliquota"
        coluna.Name = "c_Aliquota"
        Dim i As Integer
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try


        Dim ds As New DataSet()
        Dim dac As New OleDbDataAdapter()

        If dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pICMS'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '0'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pICMS'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '1'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pICMS'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE 1 = 0"
        End If

        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()
        dac.SelectCommand = cmd
        dac.Fill(ds, "TabelaAliq")
        DataGridView5.DataSource = ds
        DataGridView5.DataMember = "TabelaAliq"
        'Adicionando ao combo
        FormataDataGridView(DataGridView5)
        For i = 0 To DataGridView5.RowCount - 1
            coluna.Items.Add(DataGridView5.Rows(i).Cells("Nome").Value)
        Next
        coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        coluna.SortMode = DataGridViewColumnSortMode.Automatic
        ' Its cells accept only the item values loaded here.
        dtgCenario.Columns.Add(coluna)
        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the c_FCP combo column from the lookup rows whose Coluna is 'pFCP', picking the Ativ
    ''' list from the first row's EmitAtiv.
    ''' </summary>
    Private Sub CarregaComboFCP()

        Dim coluna As New DataGridViewComboBoxColumn()
        coluna.Items.Clear()
        coluna.HeaderText = "FCP"
        coluna.Name = "c_FCP"
        Dim i As Integer
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try


        Dim ds As New DataSet()
        Dim dac As New OleDbDataAdapter()

        If dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pFCP'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '0'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pFCP'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '1'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pFCP'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE 1 = 0"
        End If

        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()
        dac.SelectCommand = cmd
        dac.Fill(ds, "TabelaFCP")
        DataGridView5.DataSource = ds
        DataGridView5.DataMember = "TabelaFCP"
        'Adicionando ao combo
        FormataDataGridView(DataGridView5)
        For i = 0 To DataGridView5.RowCount - 1
            coluna.Items.Add(DataGridView5.Rows(i).Cells("Nome").Value)
        Next
        coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        coluna.SortMode = DataGridViewColumnSortMode.Automatic
        dtgCenario.Columns.Add(coluna)
        Finally
        ' Closes the connection that was opened before the Try, whether or not the load succeeded.
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the reduction column from the lookup rows whose Coluna is 'pRedBC'. The header
    ''' carries the accented "Redução", but code that finds the column by name must use c_Reducao.
    ''' </summary>
    Private Sub CarregaComboReducao()

        Dim coluna As New DataGridViewComboBoxColumn()
        coluna.Items.Clear()
        coluna.HeaderText = "Redução"
        coluna.Name = "c_Reducao"
        Dim i As Integer
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try


        Dim ds As New DataSet()
        Dim dac As New OleDbDataAdapter()

        If dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pRedBC'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '0'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pRedBC'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '1'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pRedBC'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE 1 = 0"
        End If

        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()
        dac.SelectCommand = cmd
        dac.Fill(ds, "TabelaReducao")
        DataGridView5.DataSource = ds
        DataGridView5.DataMember = "TabelaReducao"
        'Adicionando ao combo
        FormataDataGridView(DataGridView5)
        ' An empty lookup result leaves the loop body unrun and the column with no items.
        For i = 0 To DataGridView5.RowCount - 1
            coluna.Items.Add(DataGridView5.Rows(i).Cells("Nome").Value)
        Next
        coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        coluna.SortMode = DataGridViewColumnSortMode.Automatic
        dtgCenario.Columns.Add(coluna)
        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Appends the c_IVA combo column, headed "IVA", from the lookup rows whose Coluna is 'pMVAST'.
    ''' </summary>
    Private Sub CarregaComboIVA()

        Dim coluna As New DataGridViewComboBoxColumn()
        coluna.Items.Clear()
        coluna.HeaderText = "IVA"
        coluna.Name = "c_IVA"
        Dim i As Integer
        If DB.State = ConnectionState.Closed Then DB.Open()
        Try


        Dim ds As New DataSet()
        Dim dac As New OleDbDataAdapter()

        If dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "0" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pMVAST'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '0'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "1" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pMVAST'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '1'"
        ElseIf dtgCenario.Rows(0).Cells("EmitAtiv").Value.ToString.Trim = "2" Then
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE Coluna = 'pMVAST'"
            SQL = SQL & " AND Tela = 'I'"
            SQL = SQL & " AND Ativ = '2'"
        Else
            SQL = " SELECT * "
            SQL = SQL & " FROM EFDMatrizCenariosColunas"
            SQL = SQL & " WHERE 1 = 0"
        End If

        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()
        dac.SelectCommand = cmd
        dac.Fill(ds, "TabelaIVA")
        DataGridView5.DataSource = ds
        DataGridView5.DataMember = "TabelaIVA"
        'Adicionando ao combo
        FormataDataGridView(DataGridView5)
        For i = 0 To DataGridView5.RowCount - 1
            coluna.Items.Add(DataGridView5.Rows(i).Cells("Nome").Value)
        Next
        coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        coluna.SortMode = DataGridViewColumnSortMode.Automatic
        ' Like every other loader here, this adds a new column on each call rather than refreshing
        ' one already present.
        dtgCenario.Columns.Add(coluna)
        Finally
        If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

End Class
