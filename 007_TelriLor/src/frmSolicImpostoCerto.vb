''' <summary>
''' Loads pending product rows from a stored procedure into a read-only grid. It lets the user give
''' each row an NCM, split into the capitulo and item cells, and a referential code. Changed rows
''' are flagged by setting their Salvar cell to "SIM", and those rows are written back, or the
''' selected rows are deleted. One connection and one command are shared by every handler. Each
''' handler closes the connection, sets its connection string, opens it and closes it again in
''' Finally, so the handlers do not depend on each other's order. Saving and deleting both end by
''' calling btnConsultar_Click, which reloads the grid from the database.
''' </summary>
Public Class frmSolicImpostoCerto

    ''' <summary>
    ''' Helper object used for NCM validation when a referential is assigned, and for converting
    ''' Produto to a number when rows are deleted.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' The connection and command are reused by every handler, and the connection string is
    ''' reassigned before each open, so the handler that ran last decides which database the
    ''' connection points to.
    ''' </summary>
    Private DB As New OleDb.OleDbConnection
    Private cmd As New OleDb.OleDbCommand


    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binding the command once here means later handlers only change CommandText, parameters
        ' and the connection string; the 120-second timeout applies to the stored procedures and
        ' to the per-row updates alike.
        cmd.Connection = DB
        cmd.CommandTimeout = 120
    End Sub
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        ' Clearing the columns first drops the previous result, so a failed query leaves an empty
        ' grid rather than stale rows.
        LimpaGrids()
        Dim ds As New DataSet
        Dim da As New OleDb.OleDbDataAdapter
        Dim sql As String = ""

        Try

            ' A connection string can only be changed while the connection is closed, hence the
            ' close before reassigning it.
            If DB.State = ConnectionState.Open Then DB.Close()
            DB.ConnectionString = ConnectionStringPretoRFDCAT

            If DB.State = ConnectionState.Closed Then DB.Open()

            sql = "exec PrCATSolicitacaoImpostoCerto"
            cmd.CommandText = sql
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")
            dgv.DataSource = ds
            dgv.DataMember = "Tabela"
            ' Formatting runs only when the procedure returned columns, because
            ' FormataDataGridView looks up ProdutoReferencialSPED by name.
            If dgv.Columns.Count <> 0 Then
                FormataDataGridView()
                MsgBox("ATENÇÂO: Se houveram Produtos Sem EAN cujo NCM possui um Único Referencial na Matriz de Impostos, os Mesmos ja estão Preenchidos para serem Salvos na Grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Runs on success and after either Catch, so the connection is never left open by this
            ' handler.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub
    Private Sub FormataDataGridView()
        Dim nColInd As Integer = 0

        For nColInd = 0 To dgv.ColumnCount - 1
            If nColInd = dgv.ColumnCount - 1 Then
                dgv.Columns(nColInd).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dgv.Columns(nColInd).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        ' The column is hidden from the user but is still read and written by the assignment,
        ' double-click and save handlers.
        dgv.Columns("ProdutoReferencialSPED").Visible = False

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        Dim datagridviewCellStyle2 As New DataGridViewCellStyle()
        datagridviewCellStyle2.BackColor = Color.FromArgb(&HD8, &HE4, &HF8)
        dgv.AlternatingRowsDefaultCellStyle = datagridviewCellStyle2

        dgv.MultiSelect = True
        ' The grid is read-only to the user; cell values change only through code, in assignment,
        ' double-click and paste.
        dgv.ReadOnly = True

        ' Clicking a row header fills SelectedRows, which btnExcluir_Click depends on; clicking a
        ' cell selects only that cell.
        dgv.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

        dgv.RowHeadersVisible = True
        dgv.RowHeadersWidth = 20

    End Sub
    Private Sub LimpaGrids()
        dgv.Columns.Clear()
    End Sub
    Private Sub btnAtribuirReferencial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtribuirReferencial.Click
        ' With AllowUserToAddRows off, Rows.Count counts only data rows, so zero means the query
        ' returned nothing or was never run.
        If dgv.Rows.Count = 0 Then
            MsgBox("Não Existem Registros Na Grid Para Serem Processados!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        ' An existing referential will be wiped below, so the user can stop here; answering No
        ' leaves the row untouched.
        If dgv.CurrentRow.Cells("ProdutoReferencialSPED").Value.ToString.Trim.Length <> 0 Then
            Dim Msg = MsgBox("ATENÇÃO: Existe Referencial Atribuido. O Mesmo Será Apagado e Deverá ser Atribuido com a Partir do NCM que será Atribuido." & vbNewLine & vbNewLine & "Continuar Atribuição ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")
            If Msg = vbNo Then
                Exit Sub
            End If
        End If

        Dim Produto As String = Nothing
        Dim NCM As String = Nothing
        Dim Ret As String = ""

        'selecionando NCM
        Dim frm As New TORROREXFuncoes.frm99
        frm.Tabela = "EFDMatrizNCM"
        frm.ConnectionStringDB = ConnectionStringDB2
        frm.InstrucaoComplementarRevisaoCadastro = dgv.CurrentRow.Cells("Descricao").Value.ToString.Trim
        frm.RestringeVisaoNCMPermissoesUsuario = My.Settings.UsuarioLogin
        frm.ShowDialog()
        Ret = frm.SelecionadoCodigo.Trim

        'Removi todos os Referenciais
        If Ret.Trim.Length <> 0 Then
            ' The code is split by position: for "12345678", capitulo gets "1234" and item gets
            ' "5678"; a code shorter than eight characters leaves item short or empty.
            dgv.CurrentRow.Cells("capitulo").Value = Mid(Ret, 1, 4)
            dgv.CurrentRow.Cells("item").Value = Mid(Ret, 5, 4)

            ' The row is cleared and set to NAO before validation, so if validation yields nothing
            ' the old referential cannot be saved with the new NCM.
            dgv.CurrentRow.Cells("ProdutoReferencialSPED").Value = ""
            dgv.CurrentRow.Cells("Salvar").Value = "NAO"


            Produto = dgv.CurrentRow.Cells("Produto").Value.ToString.Trim
            Dim c1 = dgv.CurrentRow.Cells("capitulo").Value.ToString.Trim
            Dim c2 = dgv.CurrentRow.Cells("item").Value.ToString.Trim

            NCM = c1 & c2
            Dim descricao As String = dgv.CurrentRow.Cells("Descricao").Value.ToString.Trim
            Dim Produto_Descricao As String = Produto & " - " & descricao


            Dim P_Prod_Desc As Boolean = False

            ' NCM is checked again after this call: when it is non-empty it becomes the row's
            ' referential and the row is marked SIM; otherwise the row stays cleared and marked
            ' NAO.
            Funcoes.btnValidar_Click(NCM, P_Prod_Desc, c1, c2, Produto_Descricao, False, "", ConnectionStringDB2, My.Settings.UsuarioLogin)
            If NCM.Trim.Length <> 0 Then
                dgv.CurrentRow.Cells("ProdutoReferencialSPED").Value = NCM
                dgv.CurrentRow.Cells("Salvar").Value = "SIM"
            End If
        End If
    End Sub
    Private Sub dgv_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellContentDoubleClick
        ' Header cells report an index of -1, so double-clicks on headers are ignored.
        If e.ColumnIndex < 0 Or e.RowIndex < 0 Then
            Exit Sub
        End If
        ' Double-clicking capitulo or item behaves like the assign button, which acts on
        ' CurrentRow rather than e.RowIndex.
        If dgv.Columns(e.ColumnIndex).Name.ToUpper = "capitulo".ToUpper Or dgv.Columns(e.ColumnIndex).Name.ToUpper = "item".ToUpper Then
            btnAtribuirReferencial_Click(sender, e)
            Exit Sub
        End If

        If dgv.Columns(e.ColumnIndex).Name.ToUpper = "Descricao".ToUpper Then
            If dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim.Length <> 0 Then
                Dim desc As String = InputBox("Entre parte da Descrição:", "Pesquisar Industria/Status Industria", dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim)
                ' InputBox returns an empty string on Cancel, so cancelling ends here.
                If desc.Trim.Length = 0 Then
                    Exit Sub
                End If
                Dim frm As New frmManutencaoReferenciaisEAN
                frm.DashboardCampo = "Solicitacao"
                frm.DashboardFiltroEAN = desc.Trim
                frm.ShowDialog()

                ' The row is updated and marked SIM when either the NCM or the referential came
                ' back non-empty.
                If frm.SolicitacaoRetornoNCM.Trim.Length + frm.SolicitacaoRetornoProdutoReferencialSPED.Trim.Length <> 0 Then
                    dgv.Rows(e.RowIndex).Cells("capitulo").Value = Mid(frm.SolicitacaoRetornoNCM.Trim, 1, 4)
                    dgv.Rows(e.RowIndex).Cells("item").Value = Mid(frm.SolicitacaoRetornoNCM.Trim, 5, 4)
                    dgv.Rows(e.RowIndex).Cells("ProdutoReferencialSPED").Value = frm.SolicitacaoRetornoProdutoReferencialSPED.Trim
                    dgv.Rows(e.RowIndex).Cells("Salvar").Value = "SIM"
                End If

            End If
        End If
    End Sub
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Dim sql As String
        Dim exitir As Boolean = False

        Dim i As Integer = 0
        ' The loop stops at the first row marked SIM; one such row is enough to continue.
        For i = 0 To dgv.Rows.Count - 1
            If dgv.Rows(i).Cells("Salvar").Value.ToString.Trim = "SIM" Then
                exitir = True
                Exit For
            End If
        Next
        If exitir = False Then
            MsgBox("Não Existem Registros Na Grid Para Serem Salvos!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        Dim msg = MsgBox("Deseja Salvar as Atribuições ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")
        If msg = vbNo Then
            Exit Sub
        End If

        sql = ""
        Dim Produto As String = ""
        Try
            'Atualiza as Referencias dos Produtos
            If DB.State = ConnectionState.Open Then DB.Close()
            DB.ConnectionString = ConnectionStringPretoRFDCAT
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim j As Integer = 0
            ' Only rows marked SIM are updated, matched on Produto. OleDb binds ? placeholders by
            ' position, so the AddWithValue calls must stay in the same order as the placeholders.
            For j = 0 To dgv.Rows.Count - 1
                If dgv.Rows(j).Cells("Salvar").Value.ToString.Trim = "SIM" Then
                    cmd.Parameters.Clear()
                    sql = "update InserirEFDBufferProdutos set "
                    sql = sql & " capitulo = ?,"
                    sql = sql & " Item = ?,"
                    sql = sql & " ProdutoReferencialSPED = ?,"
                    sql = sql & " SALVAR = 'SIM'"
                    sql = sql & " where Produto = ?"
                    cmd.CommandText = sql
                    cmd.Parameters.AddWithValue("@capitulo", dgv.Rows(j).Cells("capitulo").Value.ToString.Trim)
                    cmd.Parameters.AddWithValue("@Item", dgv.Rows(j).Cells("Item").Value.ToString.Trim)
                    cmd.Parameters.AddWithValue("@ProdutoReferencialSPED", dgv.Rows(j).Cells("ProdutoReferencialSPED").Value.ToString.Trim)
                    cmd.Parameters.AddWithValue("@Produto", dgv.Rows(j).Cells("Produto").Value.ToString.Trim)
                    cmd.ExecuteNonQuery()
                End If
            Next
            cmd.Parameters.Clear()

            If DB.State = ConnectionState.Open Then DB.Close()
            ' After all rows are updated, the connection is switched to the other database and the
            ' collection procedure runs once.
            DB.ConnectionString = ConnectionStringDB2
            If DB.State = ConnectionState.Closed Then DB.Open()

            sql = "exec prCATInsereColecao"
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            MsgBox("Registro(s) Atualizado(s) com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            ' Reloading replaces the grid with fresh database rows, so every in-grid SIM/NAO mark
            ' is discarded.
            btnConsultar_Click(sender, e)
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Clearing here covers the failure path too, so the next command on the shared object
            ' does not inherit stale parameters.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub
    ''' <summary>
    ''' This handler is attached to both KeyDown and KeyUp, so one Ctrl+V press writes the clipboard
    ''' text on each event. Pasting does not set Salvar, so pasted values are saved only on rows
    ''' already marked SIM.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown, Me.KeyUp
        If e.Control = True And e.KeyCode = Keys.V Then
            Dim i As Integer = 0
            For i = 0 To dgv.SelectedCells.Count - 1
                If dgv.Columns(dgv.SelectedCells(i).ColumnIndex).Name.ToUpper = "capitulo".ToUpper Or _
                dgv.Columns(dgv.SelectedCells(i).ColumnIndex).Name.ToUpper = "Item".ToUpper Then
                    ' Among the selected cells, only those in the capitulo or item columns receive
                    ' the clipboard text; all others are skipped.
                    dgv.SelectedCells(i).Value = Clipboard.GetText
                End If
            Next
        End If
    End Sub
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        ' SelectedRows is filled only by row-header selection, so cell-only selections end up
        ' here.
        If dgv.SelectedRows.Count = 0 Then
            MsgBox("Nenuma Linha Selecionada na GRID!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim msg = MsgBox("Deseja Excluir os Produtos da(s) Linha(s) Selecionada(s) na Grid ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM")
        If msg = vbNo Then
            Exit Sub
        End If

        Dim sql As String = ""
        Dim Produto As String = ""

        Try
            If DB.State = ConnectionState.Open Then DB.Close()
            DB.ConnectionString = ConnectionStringPretoRFDCAT
            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim i As Integer = 0
            For i = 0 To dgv.SelectedRows.Count - 1
                cmd.Parameters.Clear()
                sql = "delete InserirEFDBufferProdutos"
                ' Produto is compared as a bigint, so a stored "00123" matches 123; values that do
                ' not convert give NULL and match no parameter.
                sql = sql & " where try_convert(bigint,Produto) = ?"
                cmd.CommandText = sql
                cmd.Parameters.AddWithValue("@Produto", Funcoes.SQLDecimal(dgv.SelectedRows(i).Cells("Produto").Value.ToString.Trim))
                cmd.ExecuteNonQuery()
            Next
            cmd.Parameters.Clear()

            ' The connection is closed before the reload, and btnConsultar_Click reopens it with
            ' its own connection string.
            If DB.State = ConnectionState.Open Then DB.Close()

            MsgBox("Registro(s) Excluido(s) com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
            btnConsultar_Click(sender, e)
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try


    End Sub
End Class
