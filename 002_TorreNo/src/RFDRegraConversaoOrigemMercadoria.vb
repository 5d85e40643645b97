' Edits, for one inbox (CaixaEntrada), the rules that map the goods origin read from an XML to the
' origin used in the bookkeeping, through an editable grid. PopulaDataGrid reads the rules into a
' DataTable bound to the grid. CriaColunasDataGrid builds the grid columns by name and
' FormataDataGrid styles them, and the refresh button runs the three in that order. An edit marks
' a row with the hidden FlagSalvar value "S". Saving checks the grid with Consistencias and then
' writes each marked row through IncluirRegistro, which replaces the stored rule found by the
' hidden OrigemMercadoriaXMLOriginal key. All database work shares one connection and one command,
' opened and closed around each operation.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Decimal
Imports TORROREXFuncoes


Public Class RFDRegraConversaoOrigemMercadoria

    ''' <summary>
    ''' Funcoes fills the combo columns, and every value placed in SQL text passes through its aspas
    ''' call.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The caller must set these before the form loads. Load copies the connection string into DB,
    ''' and CaixaEntrada filters every select and delete and is written into every insert.
    ''' </summary>
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    ''' <summary>
    ''' The login and name are only written into rows added by btnIncluir, for display; the insert
    ''' itself records My.Settings.UsuarioLogin.
    ''' </summary>
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsNomeUsuarioLogin As String = ""

    ''' <summary>
    ''' One connection and one command serve every query. cmd.Transaction also tells ExcluirRegistro
    ''' that a transaction is holding the connection open.
    ''' </summary>
    Private DB As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand
    Private SQL As String = ""
    Private RS As OleDb.OleDbDataReader

    ''' <summary>
    ''' Binds the shared command to the connection and turns off automatic columns, so the grid
    ''' shows only the columns CriaColunasDataGrid builds and binds by DataPropertyName. It then
    ''' loads the rules.
    ''' </summary>
    Private Sub RFDRegraConversaoOrigemMercadoria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DB.ConnectionString = Me.ConnectionStringSPED
        cmd.Connection = DB

        DataGridRegras.AutoGenerateColumns = False

        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilding the columns first drops the binding and all rows, so each reload starts from an
    ''' empty grid and discards rows that were added but never saved.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        CriaColunasDataGrid()
        PopulaDataGrid()
        FormataDataGrid()


    End Sub

    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        Dim OrigemMercadoriaXML As String
        Dim OrigemMercadoriaEscrituracao As String
        Dim OrigemMercadoriaXMLOriginal As String
        Dim i As Integer

        ' A cell still in edit mode has not pushed its value to the row, so saving now would miss
        ' it. The message shows the 1-based row number.
        If DataGridRegras.IsCurrentCellInEditMode Then
            MsgBox("Ainda esta em Modo de Edição a Linha: " & DataGridRegras.CurrentRow.Index + 1, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar os Registros Incluídos/Alterados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        'faz consistência dos dados da grid
        If Not Consistencias("A") Then
            Exit Sub
        End If

        'grava as linhas incluídas/alteradas
        For i = 0 To DataGridRegras.Rows.Count - 1
            ' Only rows with FlagSalvar "S" are written. Loaded rows start with "N" and switch
            ' when an origin cell is edited; new rows start with "S".
            If DataGridRegras.Rows.Item(i).Cells("FlagSalvar").Value.ToString.Trim = "S" Then
                OrigemMercadoriaXML = DataGridRegras.Rows.Item(i).Cells("OrigemMercadoriaXML").Value.ToString.Trim
                OrigemMercadoriaEscrituracao = DataGridRegras.Rows.Item(i).Cells("OrigemMercadoriaEscrituracao").Value.ToString.Trim
                OrigemMercadoriaXMLOriginal = DataGridRegras.Rows.Item(i).Cells("OrigemMercadoriaXMLOriginal").Value.ToString.Trim
                ' A failure stops the loop at once. Rows written before it keep their committed
                ' change and now show "N", the rest stay "S", and no refresh runs, so the grid
                ' still shows what was not saved.
                If Not IncluirRegistro(OrigemMercadoriaXML, OrigemMercadoriaEscrituracao, OrigemMercadoriaXMLOriginal) Then
                    Exit Sub
                End If
                DataGridRegras.Rows.Item(i).Cells("FlagSalvar").Value = "N"
                ' The row's stored key now equals its new origin, the same value it would get from
                ' a reload.
                DataGridRegras.Rows.Item(i).Cells("OrigemMercadoriaXMLOriginal").Value = OrigemMercadoriaXML
            End If
        Next

        MsgBox("Registros Salvos Com Sucesso!", vbInformation + vbOKOnly, "MENSAGEM")
        ' The reload brings the server-side DataManutencao and the user name for the rows just
        ' saved.
        btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        Dim OrigemMercadoriaXMLOriginal As String
        Dim i As Integer

        If DataGridRegras.IsCurrentCellInEditMode Then
            MsgBox("Ainda esta em Modo de Edição a Linha: " & DataGridRegras.CurrentRow.Index + 1, MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Excluir os Registros selecionados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        'faz consistência dos dados da grid
        If Not Consistencias("E") Then
            Exit Sub
        End If

        'exclui os registros
        For i = 0 To DataGridRegras.SelectedRows.Count - 1
            ' Only selected rows are deleted, each by the key it was loaded with, not by its
            ' possibly edited origin.
            OrigemMercadoriaXMLOriginal = DataGridRegras.SelectedRows.Item(i).Cells("OrigemMercadoriaXMLOriginal").Value.ToString.Trim
            ' A row added with Incluir and never saved has an empty original key and no record, so
            ' it is skipped; the refresh below removes it from the grid anyway.
            If OrigemMercadoriaXMLOriginal.Length > 0 Then
                ' Each delete runs on its own, outside any transaction, so an error stops the loop
                ' with the earlier deletes already done.
                If Not ExcluirRegistro(OrigemMercadoriaXMLOriginal) Then
                    Exit Sub
                End If
            End If
        Next

        MsgBox("Registros selecionados Excluídos Com Sucesso!", vbInformation + vbOKOnly, "MENSAGEM")
        btnRefresh_Click(sender, e)

    End Sub

    Private Sub btnIncluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIncluir.Click

        ' Seven values in the column order of the DataTable built by PopulaDataGrid: empty XML and
        ' bookkeeping origins, FlagSalvar "S", an empty original key so the save inserts without
        ' deleting, the current time as dd/MM/yyyy HH:mm, then the login and the name.
        Dim RecordNew(6) As String
        Dim DSTable As DataSet

        ' Makes sure the named cells used here and by the save exist before a row is added.
        If DataGridRegras.Columns.Count = 0 Then
            CriaColunasDataGrid()
        End If

        RecordNew(0) = ""
        RecordNew(1) = ""
        RecordNew(2) = "S"
        RecordNew(3) = ""
        RecordNew(4) = Format(Now(), "dd/MM/yyyy HH:mm")
        RecordNew(5) = MySettingsUsuarioLogin
        RecordNew(6) = MySettingsNomeUsuarioLogin

        ' After a successful PopulaDataGrid the grid is bound to a DataSet, and a bound grid takes
        ' new rows only through its table. When nothing is bound, the values go into the grid's
        ' own rows.
        If DataGridRegras.DataSource IsNot Nothing Then
            DSTable = DataGridRegras.DataSource
            DSTable.Tables(0).Rows.Add(RecordNew)
        Else
            DataGridRegras.Rows.Add(RecordNew)
        End If

        FormataDataGrid()

    End Sub

    ''' <summary>
    ''' Shows a message and returns False at the first problem found, so the caller stops. Operacao
    ''' "E" checks a delete; any other value (the save passes "A") checks a save.
    ''' </summary>
    Private Function Consistencias(ByVal Operacao As String) As Boolean

        Dim i, x As Integer
        Dim OrigemMercadoriaXML As String
        Dim OrigemMercadoriaEscrituracao As String
        Dim OrigemMercadoriaXMLOutra As String
        Dim OrigemMercadoriaEscrituracaoOutra As String

        If Operacao = "E" Then

            'verifica se existem ao menos uma regra carregada
            If DataGridRegras.Rows.Count = 0 Then
                MsgBox("Não existem Regras carregadas para serem excluídas!", vbInformation + vbOKOnly, "MENSAGEM")
                Return False
            End If

            If DataGridRegras.SelectedRows.Count = 0 Then
                MsgBox("Não existem Regras selecionadas para serem excluídas!", vbInformation + vbOKOnly, "MENSAGEM")
                Return False
            End If

        Else

            'verifica se existem ao menos uma regra carregada
            If DataGridRegras.Rows.Count = 0 Then
                MsgBox("Não existem Regras carregadas para serem Incluídas/Alteradas!", vbInformation + vbOKOnly, "MENSAGEM")
                Return False
            End If

            ' Only marked rows are checked for blanks and duplicates. Each one is compared with
            ' every other row, marked or not, so a new or changed rule cannot reuse an XML origin
            ' that another grid row already holds.
            For i = 0 To DataGridRegras.Rows.Count - 1

                If DataGridRegras.Rows.Item(i).Cells("FlagSalvar").Value.ToString.Trim = "S" Then

                    OrigemMercadoriaXML = DataGridRegras.Rows.Item(i).Cells("OrigemMercadoriaXML").Value.ToString.Trim
                    OrigemMercadoriaEscrituracao = DataGridRegras.Rows.Item(i).Cells("OrigemMercadoriaEscrituracao").Value.ToString.Trim

                    'verifica se o Origem da Mercadoria do XML não foi informado
                    If OrigemMercadoriaXML = String.Empty Then
                        ' An empty value means nothing was picked in the combo, as in a row just
                        ' added by Incluir.
                        MsgBox("A Origem da Mercadoria do XML da linha " & i + 1 & " não foi informada!", vbInformation + vbOKOnly, "MENSAGEM")
                        Return False
                    End If

                    'verifica se o Origem da Mercadoria da Escrituração não foi informado
                    If OrigemMercadoriaEscrituracao = String.Empty Then
                        MsgBox("A Origem da Mercadoria da Escrituração da linha " & i + 1 & " não foi informada!", vbInformation + vbOKOnly, "MENSAGEM")
                        Return False
                    End If

                    'Origem da Mercadoria do XML já foi informado em mais de uma regra
                    For x = 0 To DataGridRegras.Rows.Count - 1
                        ' Example: a marked row 1 with XML origin "1" and a loaded row 3 also
                        ' holding "1" fail with "Linha 1 e Linha: 3". Checking stops at the first
                        ' match.
                        If x <> i Then
                            OrigemMercadoriaXMLOutra = DataGridRegras.Rows.Item(x).Cells("OrigemMercadoriaXML").Value.ToString.Trim
                            OrigemMercadoriaEscrituracaoOutra = DataGridRegras.Rows.Item(x).Cells("OrigemMercadoriaEscrituracao").Value.ToString.Trim
                            If OrigemMercadoriaXML = OrigemMercadoriaXMLOutra Then
                                MsgBox("A Origem da Mercadoria do XML [" & OrigemMercadoriaXMLOutra & "] não pode ser informada em mais de uma Regra. Linha " & i + 1 & " e Linha: " & x + 1 & ".", vbInformation + vbOKOnly, "MENSAGEM")
                                Return False
                            End If
                        End If
                    Next

                End If
            Next
        End If

        Return True

    End Function

    ''' <summary>
    ''' A change is stored as a delete by the key loaded from the database followed by a fresh
    ''' insert, so the XML origin itself can be edited. The two commands run in one transaction, so a
    ''' failed insert undoes the earlier delete.
    ''' </summary>
    Private Function IncluirRegistro(ByVal OrigemMercadoriaXML As String, ByVal OrigemMercadoriaEscrituracao As String, ByVal OrigemMercadoriaXMLOriginal As String) As Boolean

        Try

            ' An empty original key means the row came from Incluir and has no stored record, so
            ' only the insert runs, without a transaction.
            If OrigemMercadoriaXMLOriginal.Length > 0 Then
                ' ExcluirRegistro keeps the shared connection open while a transaction is active.
                If DB.State = ConnectionState.Closed Then
                    DB.Open()
                End If
                ' Because the transaction is set on the shared command, ExcluirRegistro's delete
                ' and the insert below both run inside it.
                cmd.Transaction = DB.BeginTransaction()
                ' On failure ExcluirRegistro has already shown its message. Returning here leaves
                ' the Finally block to roll back.
                If Not ExcluirRegistro(OrigemMercadoriaXMLOriginal) Then
                    Return False
                End If
            End If

            ' Needed on the path without a transaction, where the connection is still closed.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "Insert RFDRegrasConversaoOrigemMercadoria ("
            SQL += "CaixaEntrada,"
            SQL += "OrigemMercadoriaXML,"
            SQL += "OrigemMercadoriaEscrituracao,"
            SQL += "DataManutencao,"
            SQL += "UsuarioManutencao"
            SQL += ") values ("
            SQL += Funcoes.aspas(CaixaEntrada) & ","
            SQL += Funcoes.aspas(OrigemMercadoriaXML) & ","
            SQL += Funcoes.aspas(OrigemMercadoriaEscrituracao) & ","
            ' The maintenance date comes from the database server's clock, not from the Now value
            ' shown for a new row.
            SQL += "Getdate(),"
            SQL += Funcoes.aspas(My.Settings.UsuarioLogin)
            SQL += ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ' Commits only when a transaction was begun; a plain insert is already permanent.
            If cmd.Transaction IsNot Nothing Then
                cmd.Transaction.Commit()
            End If

            Return True

        Catch ex As Exception
            MsgBox("Erro ao Incluir a Regra da Origem da Mercadoria (XML) " & OrigemMercadoriaXML & " para a Origem da Mercadoria (Escrituração) " & OrigemMercadoriaEscrituracao & ": " & ex.Message, vbCritical + vbOKOnly, "MENSAGEM")
            Return False
        Finally
            ' After Commit the transaction no longer holds a connection, so Rollback runs only
            ' when the commit was not reached, and it undoes the delete. Clearing cmd.Transaction
            ' keeps later commands on the shared object from running under a finished transaction.
            ' The connection is then closed on every path.
            If cmd.Transaction IsNot Nothing Then
                If cmd.Transaction.Connection IsNot Nothing Then
                    cmd.Transaction.Rollback()
                End If
                cmd.Transaction = Nothing
            End If
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Deletes the current inbox's rule with the given XML origin. The delete button calls it on
    ''' its own, and IncluirRegistro calls it inside its transaction.
    ''' </summary>
    Private Function ExcluirRegistro(ByVal OrigemMercadoriaXML As String) As Boolean

        Try

            ' Inside IncluirRegistro the connection is already open, so this opens it only for a
            ' plain delete.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "Delete from RFDRegrasConversaoOrigemMercadoria "
            SQL += " Where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " AND OrigemMercadoriaXML = " & Funcoes.aspas(OrigemMercadoriaXML)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Return True

        Catch ex As Exception
            MsgBox("Erro ao Excluir a Regra da Origem da Mercadoria (XML) " & OrigemMercadoriaXML & ": " & ex.Message, vbCritical + vbOKOnly, "MENSAGEM")
            Return False
        Finally
            ' While a transaction is active the connection must stay open for the insert that
            ' follows, so IncluirRegistro closes it instead.
            If DB.State = ConnectionState.Open AndAlso cmd.Transaction Is Nothing Then
                DB.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Returns False and leaves the grid unbound if the query fails, since CriaColunasDataGrid has
    ''' already removed the data source. That is why btnIncluir also handles an unbound grid.
    ''' </summary>
    Private Function PopulaDataGrid() As Boolean

        Dim Ds As DataSet
        Dim Dr As DataRow
        Dim Tabela As DataTable

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Ds = New DataSet
            Tabela = New DataTable("Tabela")

            ' Every column is a string column, and btnIncluir fills its array in this same order.
            With Tabela
                .Columns.Add("OrigemMercadoriaXML")
                .Columns.Add("OrigemMercadoriaEscrituracao")
                .Columns.Add("FlagSalvar")
                .Columns.Add("OrigemMercadoriaXMLOriginal")
                .Columns.Add("DataManutencao")
                .Columns.Add("UsuarioManutencao")
                .Columns.Add("NomeUsuarioManutencao")
            End With

            SQL = "SELECT "
            SQL += " OrigemMercadoriaXML, "
            SQL += " OrigemMercadoriaEscrituracao, "
            ' The query sets FlagSalvar to 'N' and copies the XML origin into
            ' OrigemMercadoriaXMLOriginal. Each loaded row therefore starts unmarked and keeps the
            ' key that the save and the delete use to find its record, even after its origin is
            ' edited.
            SQL += " FlagSalvar = 'N', "
            SQL += " OrigemMercadoriaXMLOriginal = OrigemMercadoriaXML, "
            SQL += " DataManutencao, "
            SQL += " UsuarioManutencao, "
            SQL += " NomeUsuarioManutencao = u.Nome "
            SQL += " FROM  RFDRegrasConversaoOrigemMercadoria r "
            ' The left join keeps rules whose user has no match. Their name comes back as database
            ' null, which ToString below turns into an empty string. A blank CPF never matches
            ' because of the length test in the ON clause.
            SQL += " LEFT JOIN BRANCO.MYGASGER.dbo.RFDUsuariosAdmin u with (NOLOCK) "
            SQL += " ON (u.CPF = r.UsuarioManutencao) "
            SQL += " AND len(rtrim(u.CPF)) > 0"
            SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " ORDER BY OrigemMercadoriaXML, OrigemMercadoriaEscrituracao"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read

                Dr = Tabela.NewRow

                Dr.Item("OrigemMercadoriaXML") = RS("OrigemMercadoriaXML").ToString.Trim
                Dr.Item("OrigemMercadoriaEscrituracao") = RS("OrigemMercadoriaEscrituracao").ToString.Trim
                Dr.Item("FlagSalvar") = RS("FlagSalvar").ToString.Trim
                Dr.Item("OrigemMercadoriaXMLOriginal") = RS("OrigemMercadoriaXMLOriginal").ToString.Trim
                Dr.Item("DataManutencao") = RS("DataManutencao").ToString.Trim
                Dr.Item("UsuarioManutencao") = RS("UsuarioManutencao").ToString.Trim
                Dr.Item("NomeUsuarioManutencao") = RS("NomeUsuarioManutencao").ToString.Trim

                Tabela.Rows.Add(Dr)

            End While
            RS.Close()

            Ds.Tables.Add(Tabela)
            ' DataMember "Tabela" matches the table's name, and each grid column binds to a table
            ' column through its DataPropertyName.
            DataGridRegras.DataSource = Ds
            DataGridRegras.DataMember = "Tabela"

            Return True

        Catch ex As Exception
            MsgBox("Erro ao Selecionar as Regras de Origem de Mercadoria: " & ex.Message, vbCritical + vbOKOnly, "MENSAGEM")
            Return False
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

    Public Sub CriaColunasDataGrid()

        ' A bound grid rejects Rows.Clear, so the data source is dropped first.
        DataGridRegras.DataSource = Nothing
        DataGridRegras.Rows.Clear()
        DataGridRegras.Columns.Clear()

        Dim ColunaCombo As DataGridViewComboBoxColumn

        'coluna da origem da mercadoria do xml
        ColunaCombo = New System.Windows.Forms.DataGridViewComboBoxColumn
        ' Both combo columns get the same items from Funcoes.CriaComboOrigemMercadoria. They show
        ' getText and store getValue, so a cell holds the code that is saved and compared in
        ' Consistencias.
        Funcoes.CriaComboOrigemMercadoria(ColunaCombo, Nothing)
        ColunaCombo.Name = "OrigemMercadoriaXML"
        ColunaCombo.HeaderText = "Origem da Mercadoria (XML)"
        ColunaCombo.DisplayMember = "getText"
        ColunaCombo.ValueMember = "getValue"
        ColunaCombo.DataPropertyName = "OrigemMercadoriaXML"
        DataGridRegras.Columns.Add(ColunaCombo)
        DataGridRegras.Columns("OrigemMercadoriaXML").DataPropertyName = "OrigemMercadoriaXML"

        'coluna da origem da mercadoria da escrituração
        ColunaCombo = New System.Windows.Forms.DataGridViewComboBoxColumn
        Funcoes.CriaComboOrigemMercadoria(ColunaCombo, Nothing)
        ColunaCombo.Name = "OrigemMercadoriaEscrituracao"
        ColunaCombo.HeaderText = "Origem da Mercadoria (Escrituração)"
        ColunaCombo.DisplayMember = "getText"
        ColunaCombo.ValueMember = "getValue"
        ColunaCombo.DataPropertyName = "OrigemMercadoriaEscrituracao"
        DataGridRegras.Columns.Add(ColunaCombo)
        DataGridRegras.Columns("OrigemMercadoriaEscrituracao").DataPropertyName = "OrigemMercadoriaEscrituracao"

        ' The remaining columns are plain text. Their names must match the Cells names used by the
        ' save, delete and validation code.
        DataGridRegras.Columns.Add("FlagSalvar", "FlagSalvar")
        DataGridRegras.Columns("FlagSalvar").DataPropertyName = "FlagSalvar"

        DataGridRegras.Columns.Add("OrigemMercadoriaXMLOriginal", "OrigemMercadoriaXMLOriginal")
        DataGridRegras.Columns("OrigemMercadoriaXMLOriginal").DataPropertyName = "OrigemMercadoriaXMLOriginal"

        DataGridRegras.Columns.Add("DataManutencao", "Data Manutenção")
        DataGridRegras.Columns("DataManutencao").DataPropertyName = "DataManutencao"

        DataGridRegras.Columns.Add("UsuarioManutencao", "Usuário Manutenção")
        DataGridRegras.Columns("UsuarioManutencao").DataPropertyName = "UsuarioManutencao"

        DataGridRegras.Columns.Add("NomeUsuarioManutencao", "Nome Usuário Manutenção")
        DataGridRegras.Columns("NomeUsuarioManutencao").DataPropertyName = "NomeUsuarioManutencao"

    End Sub

    ''' <summary>
    ''' Expects the columns built by CriaColunasDataGrid, looked up by name.
    ''' </summary>
    Public Sub FormataDataGrid()

        'OrigemMercadoriaXML
        With DataGridRegras.Columns("OrigemMercadoriaXML")
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 278
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With

        'OrigemMercadoriaEscrituracao
        With DataGridRegras.Columns("OrigemMercadoriaEscrituracao")
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 278
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With

        ' FlagSalvar and the original key are bookkeeping only. They are hidden and read-only, so
        ' only the code changes them.
        With DataGridRegras.Columns("FlagSalvar")
            .Visible = False
            .ReadOnly = True
        End With

        With DataGridRegras.Columns("OrigemMercadoriaXMLOriginal")
            .Visible = False
            .ReadOnly = True
        End With

        'DataManutencao
        With DataGridRegras.Columns("DataManutencao")
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 120
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ReadOnly = True
        End With

        'UsuarioManutencao
        With DataGridRegras.Columns("UsuarioManutencao")
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 100
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = False
            .ReadOnly = True
        End With

        'NomeUsuarioManutencao
        With DataGridRegras.Columns("NomeUsuarioManutencao")
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 240
            ' Fill lets the name column take the remaining width, with Width as its starting size.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DefaultCellStyle.Format = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
        End With

        With DataGridRegras
            ' The header height is set while resizing is allowed and then locked at 40.
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            .ColumnHeadersHeight = 40
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .DefaultCellStyle.NullValue = ""
            .DefaultCellStyle.WrapMode = DataGridViewTriState.False
            ' Turning off the grid's own new row keeps Rows.Count equal to the real rules, so the
            ' loops in the save and in Consistencias never read an empty placeholder row. New
            ' rules come only from btnIncluir.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle = New DataGridViewCellStyle With {.BackColor = Color.FromArgb(216, 228, 248)}
            ' Multiple full-row selection supplies the SelectedRows that the delete button works
            ' through.
            .MultiSelect = True
            .ReadOnly = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = True
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        End With

    End Sub

    ''' <summary>
    ''' Clears any row error once editing of a cell ends.
    ''' </summary>
    Private Sub DataGridRegras_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridRegras.CellEndEdit
        DataGridRegras.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub DataGridRegras_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridRegras.CellValidating

        Dim ColumnName As String

        ' Runs only for an edit in progress; this event also fires when focus merely passes
        ' through a cell.
        If Not DataGridRegras.IsCurrentCellInEditMode Then
            Exit Sub
        End If

        ColumnName = DataGridRegras.Columns(e.ColumnIndex).Name

        'muda o status do registro para "salvar... S"
        If ColumnName = "OrigemMercadoriaXML" Or ColumnName = "OrigemMercadoriaEscrituracao" Then
            ' Changing either origin marks the row, so the next save writes it.
            DataGridRegras.Rows(e.RowIndex).Cells("FlagSalvar").Value = "S"
        End If

        'exibe a linha com erro 
        If DataGridRegras.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            ' An existing row error is shown only when the event was cancelled, and it is then
            ' cleared so it appears once.
            If e.Cancel Then
                MsgBox(DataGridRegras.Rows(e.RowIndex).ErrorText, vbInformation + vbOKOnly, "MENSAGEM")
                DataGridRegras.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            ' With no error, the editing control is reloaded from the cell's current value.
            DataGridRegras.RefreshEdit()
        End If

    End Sub

    ''' <summary>
    ''' A combo cell becomes dirty as soon as an item is picked. Committing and ending the edit
    ''' right away stores the value in the row and marks it, so the save button does not find the
    ''' cell still in edit mode.
    ''' </summary>
    Private Sub DataGridRegras_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridRegras.CurrentCellDirtyStateChanged

        Dim ColumnName As String

        ColumnName = DataGridRegras.Columns(DataGridRegras.CurrentCell.ColumnIndex).Name
        If ColumnName = "OrigemMercadoriaXML" Or ColumnName = "OrigemMercadoriaEscrituracao" Then
            If DataGridRegras.IsCurrentCellDirty Then
                DataGridRegras.CommitEdit(DataGridViewDataErrorContexts.Commit)
                DataGridRegras.EndEdit()
                DataGridRegras.Rows(DataGridRegras.CurrentCell.RowIndex).Cells("FlagSalvar").Value = "S"
            End If
        End If

    End Sub

End Class
