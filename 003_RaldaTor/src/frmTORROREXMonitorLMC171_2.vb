' Lets the user split one invoice item's quantity among storage tanks and save that split. On
' load, the distinct tanks found in R1320 for the entry box, closing date and item fill a grid
' with zero quantities. The refresh handler then overlays the quantities already saved in C171,
' and TotalizaGrid shows the total, the allocated amount and the balance. Saving replaces the
' item's C171 rows and the tank list on TORROREXNota1Item in one transaction, and deleting clears
' both; either success closes the form. The caller must set the public fields before the form
' loads, since every query is keyed on them.
Imports System.Data.OleDb

Public Class frmTORROREXMonitorLMC171_2
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' One connection and one command are shared by every method. Each method opens the connection
    ''' if it is closed and closes it in its Finally block, and rebuilds the command text and
    ''' parameters before each statement.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Set on cmd during save and delete so that all statements of that operation commit or roll
    ''' back together.
    ''' </summary>
    Dim objTran As OleDbTransaction
    Dim RS As OleDbDataReader
    Dim SQL As String = ""

    ''' <summary>
    ''' The item's total quantity as text with comma or period decimals. The grid's quantities must
    ''' add up to this value before saving is allowed.
    ''' </summary>
    Public QtdeTotalItem As String = ""
    ''' <summary>
    ''' Rebuilt on each save as the pipe-separated list of tanks that received a positive quantity.
    ''' It stays readable after the form closes.
    ''' </summary>
    Public TanquesSalvos As String = ""
    Public Ano As String = ""
    Public Mes As String = ""
    Public CaixaEntrada As String = ""
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public NUM_DOC As String = ""
    Public NUM_ITEM As String = ""
    ''' <summary>
    ''' DT_FECH and DT_DOC go through CDate, so they must parse as dates in the current culture;
    ''' otherwise load or save ends in the general Catch.
    ''' </summary>
    Public DT_FECH As String = ""
    Public DT_DOC As String = ""
    Public COD_ITEM As String = ""

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DB.ConnectionString = My.Settings.ConnectionStringDB
        cmd.Connection = DB
        DataGridView1.Columns.Clear()

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The decimal(12,3) zero column gives the bound grid an editable quantity column. The
            ' aliases Tanque and Qtde are the column names every other method looks up.
            SQL = "SELECT distinct "
            SQL = SQL & " Tanque = b.NUM_TANQUE,"
            SQL = SQL & " Qtde = convert(decimal(12,3),0)"
            SQL = SQL & " FROM R1320 b with (nolock)"
            SQL = SQL & " WHERE b.CaixaEntrada = ?"
            SQL = SQL & " AND b.DT_FECH = ?"
            SQL = SQL & " AND b.COD_ITEM = ?"
            SQL = SQL & " ORDER BY b.NUM_TANQUE"
            cmd.CommandText = SQL
            ' Values are passed in the order of the markers: entry box, closing date as yyyy/MM/dd
            ' text, item code.
            AdicionaParametros(CaixaEntrada, Format(CDate(DT_FECH), "yyyy/MM/dd"), COD_ITEM)

            Dim DS As New DataSet
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(DS, "Tabela")
            DataGridView1.DataSource = DS
            DataGridView1.DataMember = "Tabela"

        Catch exc As OleDbException
            MsgBox("Erro No Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        'Formata a grid
        If DataGridView1.Columns.Count > 0 Then
            FormataDataGrid()
        End If

        ' Load reuses the refresh handler to pull in the allocations already saved.
        btnRefresh_Click(sender, e)

        lblDT_FECH.Text = "Data: " & DT_FECH

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Save and delete also call this handler to close the form after a commit.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Every row is reset to zero first, so tanks with no C171 record show zero instead of a
        ' value from an earlier refresh.
        For i As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1
            DataGridView1.Rows(i).Cells("Qtde").Value = "0,000"
        Next

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT NUM_TANQUE, Qtde"
            SQL = SQL & " FROM C171 with (nolock)"
            SQL = SQL & " WHERE CaixaEntrada = ?"
            SQL = SQL & " AND ANO = ?"
            SQL = SQL & " AND MES = ?"
            SQL = SQL & " AND IND_OPER = ?"
            SQL = SQL & " AND IND_EMIT = ?"
            SQL = SQL & " AND COD_PART = ?"
            SQL = SQL & " AND COD_MOD = ?"
            SQL = SQL & " AND COD_SIT = ?"
            SQL = SQL & " AND SER = ?"
            SQL = SQL & " AND NUM_DOC = ?"
            SQL = SQL & " AND NUM_ITEM = ?"
            cmd.CommandText = SQL
            AdicionaParametros(CaixaEntrada, Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, NUM_ITEM)
            RS = cmd.ExecuteReader()
            While RS.Read()
                For i As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1
                    ' Tank names are compared as trimmed text, and only the first matching row
                    ' gets the saved quantity.
                    If DataGridView1.Rows(i).Cells("Tanque").Value.ToString().Trim() = RS("NUM_TANQUE").ToString().Trim() Then
                        ' Val only accepts a period as the decimal mark, hence the comma
                        ' replacement. For example, "12,5" becomes 12.5 and is then formatted with
                        ' three decimals in the current culture.
                        DataGridView1.Rows(i).Cells("Qtde").Value = Format(Val(RS("Qtde").ToString().Trim().Replace(",", ".")), "#0.000")
                        Exit For
                    End If
                Next
            End While
            RS.Close()

        Catch exc As OleDbException
            MsgBox("Erro No Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        ' When only one tank exists, it gets the whole item quantity and any saved value is
        ' overridden, so the balance starts at zero. For example, QtdeTotalItem "150,5" becomes
        ' 150.500.
        If DataGridView1.Rows.Count = 1 Then
            DataGridView1.Rows(0).Cells("Qtde").Value = Format(Val(QtdeTotalItem.Trim().Replace(",", ".")), "#0.000")
        End If

        TotalizaGrid()

    End Sub

    ''' <summary>
    ''' Sums each row's Qtde into txtJaAlocado and sets txtSaldo to the total minus that sum. For
    ''' example, a total of 100 with rows of 60 and 40 gives 100.000 allocated and a balance of
    ''' 0.000, which is the state that save requires.
    ''' </summary>
    Private Sub TotalizaGrid()
        txtQtdeTotalItem.Text = QtdeTotalItem
        ' Starting empty works because Val("") returns 0 on the first pass.
        txtJaAlocado.Text = ""
        For i As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1
            txtJaAlocado.Text = Format(Val(txtJaAlocado.Text.Replace(",", ".")) + Val(DataGridView1.Rows(i).Cells("Qtde").Value.ToString().Trim().Replace(",", ".")), "#0.000")
        Next
        txtSaldo.Text = Format(Val(txtQtdeTotalItem.Text.Replace(",", ".")) - Val(txtJaAlocado.Text.Replace(",", ".")), "#0.000")
    End Sub

    ''' <summary>
    ''' OleDb binds "?" markers by position, not by name, so callers must pass values in the exact
    ''' order of the markers. Clearing first removes the previous statement's parameters from the
    ''' shared command.
    ''' </summary>
    Private Sub AdicionaParametros(ByVal ParamArray valores() As Object)
        cmd.Parameters.Clear()
        For Each valor As Object In valores
            cmd.Parameters.AddWithValue("?", valor)
        Next
    End Sub

    Private Sub btnSalvar_Click_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        ' Saving is blocked unless the balance is exactly zero.
        If Val(txtSaldo.Text.Replace(",", ".")) <> 0 Then
            MsgBox("Saldo/Balanço Não Esta Correto!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar as Informações?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            objTran = DB.BeginTransaction()
            cmd.Transaction = objTran

            ' Removes the item's existing allocations before reinserting them. It matches on the
            ' entry box and document keys but not on year, month or COD_SIT.
            SQL = "DELETE C171"
            SQL = SQL & " WHERE CaixaEntrada = ?"
            SQL = SQL & " AND IND_OPER = ?"
            SQL = SQL & " AND IND_EMIT = ?"
            SQL = SQL & " AND COD_PART = ?"
            SQL = SQL & " AND COD_MOD = ?"
            SQL = SQL & " AND SER = ?"
            SQL = SQL & " AND NUM_DOC = ?"
            SQL = SQL & " AND NUM_ITEM = ?"
            cmd.CommandText = SQL
            AdicionaParametros(CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, SER, NUM_DOC, NUM_ITEM)
            cmd.ExecuteNonQuery()

            For i As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1

                ' Only positive quantities are inserted. A tank left at zero gets no record, and
                ' the next refresh shows it as zero.
                If Val(DataGridView1.Rows(i).Cells("Qtde").Value.ToString().Trim().Replace(",", ".")) > 0 Then
                    SQL = "insert C171 ("
                    SQL = SQL & "Ano,"
                    SQL = SQL & "Mes,"
                    SQL = SQL & "CaixaEntrada,"
                    SQL = SQL & "IND_OPER,"
                    SQL = SQL & "IND_EMIT,"
                    SQL = SQL & "COD_PART,"
                    SQL = SQL & "COD_MOD,"
                    SQL = SQL & "COD_SIT,"
                    SQL = SQL & "SER,"
                    SQL = SQL & "NUM_DOC,"
                    SQL = SQL & "NUM_ITEM,"
                    SQL = SQL & "NUM_TANQUE,"
                    SQL = SQL & "QTDE,"
                    SQL = SQL & "DT_FECH,"
                    SQL = SQL & "DT_DOC,"
                    SQL = SQL & "COD_ITEM"
                    SQL = SQL & ") values ("
                    SQL = SQL & "?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                    cmd.CommandText = SQL
                    ' The order matches the column list above. The quantity is sent as a Decimal
                    ' and the dates as yyyy/MM/dd text.
                    AdicionaParametros(Ano, Mes, CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, NUM_ITEM, _
                        DataGridView1.Rows(i).Cells("Tanque").Value.ToString().Trim(), _
                        CDec(Val(DataGridView1.Rows(i).Cells("Qtde").Value.ToString().Trim().Replace(",", "."))), _
                        Format(CDate(DT_FECH), "yyyy/MM/dd"), _
                        Format(CDate(DT_DOC), "yyyy/MM/dd"), _
                        COD_ITEM)
                    cmd.ExecuteNonQuery()
                End If
            Next

            'Atualiza campo Tanques do itens da nota
            TanquesSalvos = ""
            ' Tanks T1 and T3 with quantities give "T1|T3|", and Mid drops the trailing pipe to
            ' leave "T1|T3". With no positive rows the list stays empty and the field is written
            ' as empty.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1 Step 1
                If Val(DataGridView1.Rows(i).Cells("Qtde").Value.ToString().Trim().Replace(",", ".")) > 0 Then
                    TanquesSalvos = TanquesSalvos & DataGridView1.Rows(i).Cells("Tanque").Value.ToString().Trim() & "|"
                End If
            Next
            If TanquesSalvos.Trim().Length > 0 Then
                TanquesSalvos = Mid(TanquesSalvos, 1, TanquesSalvos.Trim().Length - 1)
            End If
            SQL = "update TORROREXNota1Item set "
            SQL = SQL & "Tanques = ?"
            SQL = SQL & " WHERE CaixaEntrada = ?"
            SQL = SQL & " AND CNPJCPFEmitente = ?"
            SQL = SQL & " AND Serie = ?"
            SQL = SQL & " AND Numero = ?"
            SQL = SQL & " AND Sequencial = ?"
            cmd.CommandText = SQL
            ' COD_PART, SER, NUM_DOC and NUM_ITEM map onto CNPJCPFEmitente, Serie, Numero and
            ' Sequencial of the note item.
            AdicionaParametros(TanquesSalvos, CaixaEntrada, COD_PART, SER, NUM_DOC, NUM_ITEM)
            cmd.ExecuteNonQuery()

            objTran.Commit()
            MsgBox("Registros Salvos Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            ' Exit Sub inside Try still runs Finally, which closes the connection.
            btnSair_Click(sender, e)
            Exit Sub

        Catch exc As OleDbException
            ' Rolls back only while the connection is open and a transaction exists; if Open
            ' failed there is nothing to undo.
            If DB.State = ConnectionState.Open Then
                If Not objTran Is Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox("Erro No Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            If DB.State = ConnectionState.Open Then
                If Not objTran Is Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

    Private Sub FormataDataGrid()
        With DataGridView1
            .Columns("Tanque").HeaderText = "Tanque"
            ' Tank names come from the query and are shown only, while Qtde is the one column the
            ' user edits.
            .Columns("Tanque").ReadOnly = True

            .Columns("Qtde").HeaderText = "Qtde Entrada"
            .Columns("Qtde").ReadOnly = False
        End With

        ' Every column is set to fill the grid's width.
        For i As Integer = 0 To DataGridView1.ColumnCount - 1 Step 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If

        Next

        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        'Propriedades
        DataGridView1.AllowUserToAddRows = False
        ' The rows stay fixed to the tank list from the query, so the user can neither add nor
        ' remove tanks.
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        'Cor de Fundo
        Dim cs As New DataGridViewCellStyle
        cs.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = cs

        DataGridView1.MultiSelect = False

        DataGridView1.ReadOnly = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Clear the row error in case the user presses ESC.   
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty

    End Sub

    'Tratamento de erro Default
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' Handling DataError stops the grid from showing its default error dialog when a value
        ' fails to convert; nothing is reported.
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating

        ' Validation also fires when focus leaves a cell that was never edited, so only a cell in
        ' edit mode is checked.
        If Not DataGridView1.IsCurrentCellInEditMode Then
            Exit Sub
        End If
        'Confere se a qtde é negativa
        Select Case DataGridView1.Columns(e.ColumnIndex).Name
            Case "Qtde"
                If e.FormattedValue.ToString().Length <> 0 Then
                    ' A negative entry sets the row's error text, and Cancel keeps focus in the
                    ' cell.
                    If Val(e.FormattedValue.ToString().Replace(",", ".")) < 0 Then
                        'Não permitir que aceite 
                        sender.Rows(e.RowIndex).ErrorText = "Qtde Não Pode Ser Negativa!"
                        e.Cancel = True
                        Exit Select
                    End If
                End If
                ' An accepted entry is stored with three decimals. The "#.000" pattern gives no
                ' leading zero, so 0.5 becomes ".500" with the culture's separator, and an empty
                ' entry becomes ".000", which Val later reads as 0.
                sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Val(e.FormattedValue.ToString().Replace(",", ".")), "#.000")

        End Select
        ' For a rejected entry, the error is shown once and then cleared so the row keeps no error
        ' mark. Otherwise RefreshEdit pushes the formatted value into the editing control.
        If sender.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel = True Then
                MsgBox(sender.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                sender.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            sender.RefreshEdit()
        End If

        ' Totals are recomputed after each validation, and they already include the value just
        ' written to the cell.
        TotalizaGrid()

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If MsgBox("Deseja Excluir Toda a Alocação do Item para o(s) Tanque(s) ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            objTran = DB.BeginTransaction()
            cmd.Transaction = objTran

            ' Removes every allocation of the item, using the same keys as the delete in save.
            SQL = "delete C171"
            SQL = SQL & " WHERE CaixaEntrada = ?"
            SQL = SQL & " AND IND_OPER = ?"
            SQL = SQL & " AND IND_EMIT = ?"
            SQL = SQL & " AND COD_PART = ?"
            SQL = SQL & " AND COD_MOD = ?"
            SQL = SQL & " AND SER = ?"
            SQL = SQL & " AND NUM_DOC = ?"
            SQL = SQL & " AND NUM_ITEM = ?"
            cmd.CommandText = SQL
            AdicionaParametros(CaixaEntrada, IND_OPER, IND_EMIT, COD_PART, COD_MOD, SER, NUM_DOC, NUM_ITEM)
            cmd.ExecuteNonQuery()

            'CLEAR No campo Tanques do itens da nota
            SQL = "update TORROREXNota1Item set "
            SQL = SQL & "Tanques = ''"
            SQL = SQL & " WHERE CaixaEntrada = ?"
            SQL = SQL & " AND CNPJCPFEmitente = ?"
            SQL = SQL & " AND Serie = ?"
            SQL = SQL & " AND Numero = ?"
            SQL = SQL & " AND Sequencial = ?"
            cmd.CommandText = SQL
            ' Tanques is cleared with a literal in the SQL, so only the five key values are bound.
            AdicionaParametros(CaixaEntrada, COD_PART, SER, NUM_DOC, NUM_ITEM)
            cmd.ExecuteNonQuery()

            objTran.Commit()
            MsgBox("Registros Excluídos Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            ' After the commit the form closes; Finally still closes the connection.
            btnSair_Click(sender, e)
            Exit Sub

        Catch exc As OleDbException
            If DB.State = ConnectionState.Open Then
                If Not objTran Is Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox("Erro No Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            If DB.State = ConnectionState.Open Then
                If Not objTran Is Nothing Then
                    objTran.Rollback()
                End If
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub
End Class
