' Handlers for buttons on a form that maintains a tax-protocol matrix by state (UF). Two handlers
' delete the selected grid rows from EFDMatrizProtocolosProdutosUF (and, for references,
' EFDMatrizProtocolosProdutos), one row at a time. Two build filtered SELECTs and bind the results
' to grids, and one loads an Excel sheet into a grid for a multi-product search. Every query uses
' positional "?" placeholders, with values added in the same order the placeholders are appended.
' Dates are formatted inline by Funcoes.SQLDate. Except for the first handler, they share the
' form-level DB connection, cmd command and SQL string.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Data.OleDb
Imports TORROREXFuncoes.Criptografia
Imports TORROREXFuncoes
Imports System.IO

Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in this order: an empty grid, then the MatrizManutencaoSefaz permission flag,
    ''' then a Yes/No confirmation. Any of them ends the handler before a connection is made.
    ''' </summary>
    Private Sub btnExcluirExp_Click(sender As Object, e As EventArgs) Handles btnExcluirExp.Click
        If DataGridView5.RowCount = 0 Then
            MsgBox("Não Há Dados para Excluir", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf MatrizManutencaoSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        ElseIf MsgBox("Deseja Excluir Linhas Selecionadas ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' This handler builds its own connection from ConnectionStringDB2 rather than using the
        ' shared DB field, so it is unaffected by that field's state.
        Dim DB As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim SQLTemp As String = ""
        DB.ConnectionString = ConnectionStringDB2
        cmd.Connection = DB
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' One DELETE runs per selected row. The key is Protocolo, UFOrigem, UFDestino, Produto
            ' and VigenciaInicioProduto, the last formatted with the "DATE" style.
            For i = 0 To DataGridView5.SelectedRows.Count - 1
                SQLTemp = " DELETE EFDMatrizProtocolosProdutosUF "
                SQLTemp += " WHERE Protocolo = ?"
                SQLTemp += " AND UFOrigem = ?"
                SQLTemp += " AND UFDestino = ?"
                SQLTemp += " AND Produto = ?"
                SQLTemp += " AND VigenciaInicioProduto =" & Funcoes.SQLDate(DataGridView5.SelectedRows.Item(i).Cells("VigenciaInicioProduto").Value.ToString.Trim, "S", "DATE")
                cmd.CommandText = SQLTemp
                ' The same command is reused on every pass. Clearing removes the previous row's
                ' four values; OleDb binds by position, so leftover values would shift onto the
                ' wrong placeholders.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Protocolo", DataGridView5.SelectedRows.Item(i).Cells("Protocolo").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@UFOrigem", DataGridView5.SelectedRows.Item(i).Cells("UFOrigem").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@UFDestino", DataGridView5.SelectedRows.Item(i).Cells("UFDestino").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@Produto", DataGridView5.SelectedRows.Item(i).Cells("Produto").Value.ToString.Trim)
                cmd.ExecuteNonQuery()
            Next
        Catch exOleDb As OleDbException
            ' An error stops the loop partway through. Rows deleted before the failing one remain
            ' deleted, because no transaction wraps the loop. Exit Sub skips the success message,
            ' but Finally still closes the connection.
            MsgBox("Erro No Banco de Dados: " & exOleDb.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' The grid is not reloaded here; the message asks the user to refresh it.
        MsgBox("Processamento Efetuado Com Sucesso! Faça Refresh da GRID", MsgBoxStyle.Information, "MENSAGEM")
        btnRefreshAss.Enabled = True
        btnEditar.Enabled = True
        btnSalvarAss.Enabled = False
        btnExcluirAss.Enabled = True
        btnExportExcelAss.Enabled = True
        btnUploadExcelAss.Enabled = True
    End Sub

    ''' <summary>
    ''' Deletes each selected reference row, first its UF rows and then the product row itself, then
    ''' reloads the reference grid.
    ''' </summary>
    Private Sub btnExluirPesqRef_Click(sender As Object, e As EventArgs) Handles btnExluirPesqRef.Click
        Try
            If dtgRefxProtocolo.SelectedRows.Count = 0 Then
                ' MsgBox with only an OK button returns MsgBoxResult.Ok (1), which converts to
                ' True. So an empty selection always shows the message and exits.
                If MsgBox("Nenhuma linha selecionada para Exclusão!", MsgBoxStyle.Information, "MENSAGEM") Then
                    Exit Sub
                End If
            End If
            If MsgBox("Deseja realmente Excluir os Referenciais e as UFs Relacionadas ao Mesmo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Uses the shared DB, cmd and SQL fields. The connection is opened only if closed and
            ' is closed again in Finally.
            If DB.State = ConnectionState.Closed Then DB.Open()
            For i = 0 To (Me.dtgRefxProtocolo.SelectedRows.Count - 1)
                ' Rows in the UF table that match Protocolo, VigenciaInicio, Produto,
                ' VigenciaInicioProduto and TipoAcordo are removed first. Dates use the
                ' "SMALLDATETIME" style.
                SQL = " DELETE FROM EFDMatrizProtocolosProdutosUF"
                SQL += " WHERE Protocolo = ?"
                SQL += " AND VigenciaInicio =" & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND Produto = ?"
                SQL += " AND VigenciaInicioProduto =" & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Protocolo", dtgRefxProtocolo.SelectedRows.Item(i).Cells("Protocolo").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@Produto", dtgRefxProtocolo.SelectedRows.Item(i).Cells("Produto").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@TipoAcordo", dtgRefxProtocolo.SelectedRows.Item(i).Cells("TipoAcordo").Value.ToString)
                cmd.ExecuteNonQuery()
                ' The product row is matched on the same key plus VigenciaFinalProduto.
                SQL = "DELETE FROM EFDMatrizProtocolosProdutos"
                SQL += " WHERE Protocolo = ?"
                SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND Produto = ?"
                SQL += " AND VigenciaInicioProduto = " & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND VigenciaFinalProduto = " & Funcoes.SQLDate(dtgRefxProtocolo.SelectedRows.Item(i).Cells("VigenciaFinalProduto").Value.ToString, "S", "SMALLDATETIME")
                SQL += " AND TipoAcordo = ?"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Protocolo", dtgRefxProtocolo.SelectedRows.Item(i).Cells("Protocolo").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@Produto", dtgRefxProtocolo.SelectedRows.Item(i).Cells("Produto").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@TipoAcordo", dtgRefxProtocolo.SelectedRows.Item(i).Cells("TipoAcordo").Value.ToString.Trim)
                cmd.ExecuteNonQuery()
            Next
            MsgBox("Registo(s) Excluidos com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            ' The refresh handler is called directly, and only when every row was deleted without
            ' an exception.
            btnRefreshRef_Click(sender, e)
        Catch ex As Exception
            ' A failure leaves the rows processed before it deleted, and the grid is not
            ' refreshed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads sheet [Plan1$] of a chosen workbook into DataGridView7. If rows arrive, txtPesquisaNCM
    ''' is set to "&lt;multiplos&gt;".
    ''' </summary>
    Private Sub btnMultiplos_Click_1(sender As Object, e As EventArgs) Handles btnMultiplos.Click
        txtPesquisaNCM.Text = ""
        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        ' The grid and search text are cleared before the dialog opens, so a cancelled dialog or a
        ' "No" answer leaves both empty.
        DataGridView7.DataSource = Nothing
        DataGridView7.Rows.Clear()
        DataGridView7.Columns.Clear()
        Dim file As String = ""
        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            file = openFileDialog.FileName
            Dim msg As String = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & vbNewLine
            msg &= vbNewLine & "Origem: " & file
            msg &= vbNewLine & "Dados na Aba: [Plan1$]"
            msg &= vbNewLine & "Excel Versão: 2007"
            msg &= vbNewLine & vbNewLine & "Continua?"
            If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
            ' The connection string comes from Funcoes.RetornaProviderExcel, which receives the
            ' file path.
            Dim s_ConnAtualXls2 As String = Funcoes.RetornaProviderExcel(file)
            Dim da As New OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", s_ConnAtualXls2)
            Dim dt As New DataTable
            Try
                Try
                    ' If the OleDb read throws, the same DataTable is filled through
                    ' ExportarExcelUsingOpenXml.ImportExcel instead.
                    da.Fill(dt)
                Catch ex As Exception
                    Try
                        Dim oExcel2 As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        oExcel2.ImportExcel(dt, file, Nothing, Nothing)
                    Catch ex2 As Exception
                        ' Re-throwing with only the message sends a fallback failure to the outer
                        ' Catch, which shows "Erro Na Leitura do XLS".
                        Throw New Exception(ex2.Message)
                    End Try
                End Try
                ' The grid ends up bound to the table's DefaultView; the second assignment
                ' replaces the first.
                Me.DataGridView7.DataSource = dt
                Me.DataGridView7.DataSource = dt.DefaultView
                Me.DataGridView7.DefaultCellStyle.NullValue = ""
                ' The last column stretches to fill the remaining width, and every other column
                ' sizes to its displayed cells.
                For col = 0 To Me.DataGridView7.ColumnCount - 1
                    If col = (Me.DataGridView7.ColumnCount - 1) Then
                        Me.DataGridView7.Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Else
                        Me.DataGridView7.Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    End If
                Next col
                Me.DataGridView7.ScrollBars = ScrollBars.Both
                Me.DataGridView7.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                Me.DataGridView7.AllowUserToAddRows = False
                Me.DataGridView7.AllowUserToDeleteRows = False
                Me.DataGridView7.AllowUserToResizeColumns = True
                Me.DataGridView7.AllowUserToResizeRows = False
                Dim dgvCellStyle3 As New DataGridViewCellStyle()
                ' Alternate rows get a light blue background, RGB 216, 228, 248.
                dgvCellStyle3.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
                Me.DataGridView7.AlternatingRowsDefaultCellStyle = dgvCellStyle3
                Me.DataGridView7.MultiSelect = False
                Me.DataGridView7.ReadOnly = True
                Me.DataGridView7.SelectionMode = DataGridViewSelectionMode.CellSelect
                Me.DataGridView7.RowHeadersVisible = False
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If
        ' Rows.Count converts to Boolean, so any nonzero count is True. For example, 0 rows leave
        ' the text empty, and 3 rows set it to "<multiplos>".
        If DataGridView7.Rows.Count Then txtPesquisaNCM.Text = "<multiplos>"
    End Sub

    ''' <summary>
    ''' Lists product references joined to EFDMatrizProdutos for OBS, narrowed by optional protocol,
    ''' UF and product filters.
    ''' </summary>
    Private Sub btnFiltroUfRef_Click(sender As Object, e As EventArgs) Handles btnFiltroUfRef.Click
        Dim Data As New DataSet
        Dim Adapters As New OleDbDataAdapter
        Dim CmdRef As New OleDbCommand
        ' A new command on the shared DB starts with no parameters, so none carry over from other
        ' handlers.
        CmdRef.Connection = DB
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " SELECT  m.Protocolo,"
            SQL += " m.VigenciaInicio,"
            SQL += " m.Produto,"
            SQL += " p.OBS,"
            SQL += " m.VigenciaInicioProduto,"
            SQL += " m.VigenciaFinalProduto,"
            SQL += " m.TipoAcordo,"
            SQL += " m.UFOrigem,"
            SQL += " m.UFDestino"
            SQL += " FROM EFDMatrizProtocolosProdutos m (NOLOCK)"
            SQL += " INNER JOIN EFDMatrizProdutos p (NOLOCK) ON ( m.Produto = p.Produto )"
            ' "WHERE 1 = 1" lets each optional filter append " AND ..." without checking whether
            ' it is the first condition.
            SQL += " WHERE 1 = 1"
            ' The protocol filter is a substring match, for example "12" becomes %12%. The UF
            ' filters are exact matches.
            If txtPesquisaProtocoloRef.Text.Length > 0 Then
                SQL &= " AND m.Protocolo LIKE ?"
                CmdRef.Parameters.AddWithValue("@Protocolo", "%" & txtPesquisaProtocoloRef.Text.Trim & "%")
            End If
            If cmbUFOrigemRef.Text.Length > 0 Then
                SQL += " AND m.UFOrigem = ?"
                CmdRef.Parameters.AddWithValue("@UFOrigem", cmbUFOrigemRef.Text.Trim)
            End If
            If cmbUFDestinoRef.Text.Length > 0 Then
                SQL += " AND m.UFDestino = ?"
                CmdRef.Parameters.AddWithValue("@UFDestino", cmbUFDestinoRef.Text.Trim)
            End If

            Dim s_texto As String = txtFiltroNCM.Text

            If s_texto.Trim.Length > 0 Then
                ' Each nonempty piece of txtFiltroNCM between "|" adds a substring match on
                ' Produto. For example, "8471|8528" appends " AND ( m.Produto LIKE ? OR m.Produto
                ' LIKE ? )" with the values %8471% and %8528%.
                Dim s_filtro As String = ""
                For i As Integer = 0 To s_texto.Split("|").Length - 1
                    If s_texto.Split("|")(i).Trim.Length <> 0 Then
                        If s_filtro.Length > 0 Then
                            s_filtro &= " OR"
                        End If
                        s_filtro &= " m.Produto LIKE ?"
                        ' The index goes into the name, so "8471||8528" gives @Produto0 and
                        ' @Produto2. Only position matters to OleDb.
                        CmdRef.Parameters.AddWithValue("@Produto" & i, "%" & s_texto.Split("|")(i).Trim & "%")
                    End If
                Next
                ' If every piece is blank, for example "| |", no product clause is added at all.
                If s_filtro.Length > 0 Then SQL &= " AND (" & s_filtro & " )"
            End If

            SQL += " ORDER BY m.Protocolo, m.VigenciaInicio"
            CmdRef.CommandText = SQL
            Adapters.SelectCommand = CmdRef
            Adapters.Fill(Data)
            ' A DataSet filled without a table name stores the first result as "Table".
            Dim TEstevw As New DataView(Data.Tables("Table"))
            DataGridView4.DataSource = TEstevw
            FormataDataGridView(DataGridView4)
            lblContReferenciais.Text = "Qtde Registros : " & DataGridView4.Rows.Count

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the UF rows of the protocol selected in dtgProtocolos, narrowed by origin and/or
    ''' destination UF.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' At least one of the two UF boxes must have text. A current protocol row is also
        ' required.
        If cmbUFOrigemUF.Text.Length = 0 And cmbUFDestinoUF.Text.Length = 0 Then
            MsgBox("Favor Selecionar uma UF.", vbInformation, "MENSAGEM")
            Exit Sub
        End If
        If Me.dtgProtocolos.CurrentRow Is Nothing Then Exit Sub
        DataGridView3.Columns.Clear()
        DataGridView3.DataSource = Nothing
        SQL = " Select Protocolo,"
        SQL += " VigenciaInicio,"
        SQL += " UFOrigem,"
        SQL += " UFDestino,"
        SQL += " VigenciaInicioUF,"
        SQL += " VigenciaFinalUF,"
        SQL += " Ind,"
        SQL += " Atc,"
        SQL += " Var,"
        SQL += " TipoAcordo"
        SQL += " FROM EFDMatrizProtocolosUF WITH (NOLOCK)"
        ' The shared command's earlier parameters are cleared here, before any are added.
        ' Protocolo and TipoAcordo then take positions one and two.
        cmd.Parameters.Clear()
        SQL += " WHERE Protocolo = ?"
        ' The key comes from the current row of dtgProtocolos. Protocolo, VigenciaInicio and
        ' TipoAcordo must match exactly.
        cmd.Parameters.AddWithValue("@Protocolo", Me.dtgProtocolos.CurrentRow.Cells("Protocolo").Value.ToString)
        SQL += " AND VigenciaInicio =" & Funcoes.SQLDate(dtgProtocolos.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "DATE")
        SQL += " AND TipoAcordo = ?"
        cmd.Parameters.AddWithValue("@TipoAcordo", dtgProtocolos.CurrentRow.Cells("TipoAcordo").Value.ToString)
        ' Both UF filters use %text% on both sides. For example, "S" would match SP, SC and RS,
        ' while "SP" matches only values containing SP.
        If cmbUFOrigemUF.Text.Length > 0 Then
            SQL &= " AND UFOrigem LIKE ?"
            cmd.Parameters.AddWithValue("@UFOrigem", "%" & cmbUFOrigemUF.Text.Trim & "%")
        End If
        If cmbUFDestinoUF.Text.Length > 0 Then
            SQL &= " AND  UFDestino like ?"
            cmd.Parameters.AddWithValue("@UFDestino", "%" & cmbUFDestinoUF.Text.Trim & "%")
        End If
        SQL += " Order by Protocolo,VigenciaInicio,UFOrigem"
        cmd.CommandText = SQL
        '  Vou tirar o Distinct da ultima coluna para ao inves de mostrar so uma ufd mostrar todas filtradas
        Dim D As New DataSet
        Dim A As New OleDbDataAdapter
        cmd.CommandText = SQL
        A.SelectCommand = cmd
        D.Tables.Clear()
        ' The connection is never opened here. The adapter opens it when it is closed and restores
        ' that state after the fill.
        A.Fill(D)
        Dim TV As New DataView(D.Tables("Table"))
        DataGridView3.DataSource = TV
        FormataDataGridViewAss(DataGridView3)
    End Sub

End Class
