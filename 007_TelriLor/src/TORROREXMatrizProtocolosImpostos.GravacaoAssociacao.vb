' Saves product-by-UF associations of tax protocols and lets the user filter the product and UF
' grids they are chosen from. The save handler has two modes, picked by the form-level IncUpd. In
' "N" mode it merges every selected product row with every selected UF row into
' EFDMatrizProtocolosProdutosUF and flags matching ImpostoSolicitacao rows. In "A" mode it writes
' the IVA and CST values of the first row of DataGridView9 back to one existing record. The two
' Enter-key searches fill dtgProtocolosProdutos and dtgProtocolosUF, the grids whose selections
' drive the "N" mode, and both are scoped to the protocol and start date of the current row in
' dtgProtocolosAss. All three share the form-level connection DB, command cmd and text SQL, and
' OleDb binds "?" marks by position, so parameters must be added in the same order as their marks
' appear in the text.
Imports System.Data.OleDb
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    Private Sub btnSalvarAss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarAss.Click
        '30/08/2019 - Esta tela era só incluir, mas preciso dela para alterar (inclusive mudei o código que alterava sempre todos os protocolos e produtos que tinha que alterar de forma errada)
        If IncUpd = "N" Then
            If MsgBox("Deseja Mesclar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
            ' The selection checks run after the confirmation. When nothing is selected, the first
            ' row is selected for the user and nothing is written on this click.
            If dtgProtocolosProdutos.SelectedRows.Count = 0 Then
                MsgBox("Favor Selecionar um Produto.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO.")
                If dtgProtocolosProdutos.Rows.Count > 0 Then dtgProtocolosProdutos.Rows(0).Selected = True
                Exit Sub
            End If
            If dtgProtocolosUF.SelectedRows.Count = 0 Then
                MsgBox("Favor Selecionar uma UF.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO.")
                If dtgProtocolosUF.Rows.Count > 0 Then dtgProtocolosUF.Rows(0).Selected = True
                Exit Sub
            End If
            If DB.State = ConnectionState.Closed Then DB.Open()
            ProgressBar1.Maximum = dtgProtocolosProdutos.SelectedRows.Count
            ProgressBar2.Maximum = dtgProtocolosUF.SelectedRows.Count
            Application.DoEvents()
            Dim ii As Integer
            Dim i As Integer
            ' The outer loop runs over the selected products and the inner loop over the selected
            ' UFs, so every pair is processed. For example, selecting 2 products and 3 UFs runs
            ' the body 6 times.
            For ii = 0 To dtgProtocolosProdutos.SelectedRows.Count - 1
                ProgressBar1.Value = ii
                For i = 0 To dtgProtocolosUF.SelectedRows.Count - 1
                    ProgressBar2.Value = i
                    cmd.Parameters.Clear()
                    ' Any existing association with the same protocol, start dates, product and UF
                    ' pair is deleted before the insert, so repeating a merge over the same
                    ' selection leaves one row per pair. TipoAcordo is not part of the match, so a
                    ' pair saved earlier under another agreement type is replaced with the type in
                    ' cmbTipoAcordoAss.
                    SQL = " Delete from EFDMatrizProtocolosProdutosUF"
                    SQL += " Where Protocolo = ?"
                    ' Text values are bound as positional parameters, while dates are inlined as
                    ' the literals Funcoes.SQLDate returns. The four parameters of the delete must
                    ' stay in the order of its "?" marks.
                    cmd.Parameters.AddWithValue("@Protocolo", dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("Protocolo").Value.ToString)
                    SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
                    SQL += " AND Produto = ?"
                    cmd.Parameters.AddWithValue("@Produto", dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("Produto").Value.ToString)
                    SQL += " AND VigenciaInicioProduto = " & Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME")
                    SQL += " AND VigenciaFinalProduto = " & Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("VigenciaFinalProduto").Value.ToString, "S", "SMALLDATETIME")
                    SQL += " AND UFOrigem = ?"
                    cmd.Parameters.AddWithValue("@UFOrigem", dtgProtocolosUF.SelectedRows.Item(i).Cells("UFOrigem").Value.ToString)
                    SQL += " AND UFDestino = ?"
                    cmd.Parameters.AddWithValue("@UFDestino", dtgProtocolosUF.SelectedRows.Item(i).Cells("UFDestino").Value.ToString)
                    SQL += " AND VigenciaInicioUF = " & Funcoes.SQLDate(dtgProtocolosUF.SelectedRows.Item(i).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME")

                    ' The insert is appended to the same batch, so the delete and the insert reach
                    ' the server in one ExecuteNonQuery. Its five parameters follow the delete's
                    ' four in the list, and the "Ins" names have no effect on binding.
                    SQL += " INSERT EFDMatrizProtocolosProdutosUF ("
                    SQL += " Protocolo,"
                    SQL += " VigenciaInicio,"
                    SQL += " Produto,"
                    SQL += " VigenciaInicioProduto,"
                    SQL += " VigenciaFinalProduto,"
                    SQL += " UFOrigem,"
                    SQL += " UFDestino,"
                    SQL += " VigenciaInicioUF,"
                    SQL += " TipoAcordo"
                    SQL += " ) Values ( "

                    SQL += "?,"
                    cmd.Parameters.AddWithValue("@ProtocoloIns", dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("Protocolo").Value.ToString)
                    SQL += Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME") & ","
                    SQL += "?,"
                    cmd.Parameters.AddWithValue("@ProdutoIns", dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("Produto").Value.ToString)
                    SQL += Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("VigenciaInicioProduto").Value.ToString, "S", "SMALLDATETIME") & ","
                    SQL += Funcoes.SQLDate(dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("VigenciaFinalProduto").Value.ToString, "S", "SMALLDATETIME") & ","
                    SQL += "?,"
                    cmd.Parameters.AddWithValue("@UFOrigemIns", dtgProtocolosUF.SelectedRows.Item(i).Cells("UFOrigem").Value.ToString)
                    SQL += "?,"
                    cmd.Parameters.AddWithValue("@UFDestinoIns", dtgProtocolosUF.SelectedRows.Item(i).Cells("UFDestino").Value.ToString)
                    SQL += Funcoes.SQLDate(dtgProtocolosUF.SelectedRows.Item(i).Cells("VigenciaInicioUF").Value.ToString, "S", "SMALLDATETIME") & ","
                    SQL += "?)"
                    ' The agreement type is the trimmed combo box text and is the same for every
                    ' pair in this merge.
                    cmd.Parameters.AddWithValue("@TipoAcordoIns", cmbTipoAcordoAss.Text.Trim())
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' SQL is extended here rather than reset, and cmd.Parameters is not cleared.
                    ' As a result, the text run at the next ExecuteNonQuery still begins with this
                    ' pair's delete and insert, and the update's parameters land after theirs in
                    ' matching positional order.
                    SQL += " Update ImpostoSolicitacao" & vbNewLine
                    SQL += " set FlagProtocolo = 1" & vbNewLine
                    SQL += " ,FlagProtocoloObrigatorio = 1" & vbNewLine
                    SQL += " ,DataHoraProtocolo = GETDATE()" & vbNewLine
                    SQL += " ,UsuarioAtendimentoProtocolo = ?"
                    cmd.Parameters.AddWithValue("@UsuarioAtendimentoProtocolo", My.Settings.UsuarioLogin)
                    ' Flags the solicitations of this product for the destination UF that are not
                    ' yet flagged, with a NULL flag counting as 0. Each flagged row gets the
                    ' server time and the user from My.Settings.UsuarioLogin. Rows already flagged
                    ' keep their earlier time and user.
                    SQL += " where ProdutoReferencialSPED  = ?" & vbNewLine
                    cmd.Parameters.AddWithValue("@ProdutoReferencialSPED", dtgProtocolosProdutos.SelectedRows.Item(ii).Cells("Produto").Value.ToString)
                    SQL += " and cenDestUF = ?" & vbNewLine
                    cmd.Parameters.AddWithValue("@cenDestUF", dtgProtocolosUF.SelectedRows.Item(i).Cells("UFDestino").Value.ToString)
                    SQL += " and isnull(FlagProtocolo,0) = 0 " & vbNewLine
                    ' The year and month filter applies only when both form-level values are
                    ' non-blank. If either is blank, the update covers every unflagged
                    ' solicitation of that product and destination, whatever its period.
                    If (ImpostoSolicitacaoAno.Trim.Length <> 0) And (ImpostoSolicitacaoMes.Trim.Length <> 0) Then
                        SQL += " and Ano =  ?" & vbNewLine
                        cmd.Parameters.AddWithValue("@Ano", ImpostoSolicitacaoAno)
                        SQL += " and Mes =  ?" & vbNewLine
                        cmd.Parameters.AddWithValue("@Mes", ImpostoSolicitacaoMes)
                    End If

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    ' Clearing the parameters here, together with SQL being reassigned at the top
                    ' of the inner loop, keeps one pair's parameters and text out of the next
                    ' pair.
                    cmd.Parameters.Clear()

                Next
            Next
            MsgBox("UFs X Produtos Salvos Com Sucesso.", MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf IncUpd = "A" Then
            ' "A" mode edits one existing association. The key values shown on the form are copied
            ' into the first row of DataGridView9, whose other cells hold the values to save.
            If MsgBox("Deseja Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
            If DataGridView9.RowCount = 0 Then
                MsgBox("Favor Selecionar um Referencial.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM ERRO")
                Exit Sub
            End If
            ' Any failure inside is shown as a message and ends the handler. This includes a
            ' missing current row in dtgProtocolosUF or DataGridView8, or a cell value of Nothing
            ' when ToString is called. Finally still clears the shared parameters.
            Try
                ' These values form the WHERE key below. Protocol and start date come from the
                ' form's inputs, the UF pair and its start date from the current UF row, and
                ' product, product start date and agreement type from the current row of
                ' DataGridView8.
                DataGridView9.Rows(0).Cells("Protocolo").Value = txtProtocolosAss.Text
                DataGridView9.Rows(0).Cells("VigenciaInicio").Value = txtVigenciaInicioAss.Value
                DataGridView9.Rows(0).Cells("UFOrigem").Value = dtgProtocolosUF.CurrentRow.Cells("UFOrigem").Value
                DataGridView9.Rows(0).Cells("UFDestino").Value = dtgProtocolosUF.CurrentRow.Cells("UFDestino").Value
                DataGridView9.Rows(0).Cells("VigenciaInicioUF").Value = dtgProtocolosUF.CurrentRow.Cells("VigenciaInicioUF").Value
                DataGridView9.Rows(0).Cells("Produto").Value = DataGridView8.CurrentRow.Cells("Produto").Value
                DataGridView9.Rows(0).Cells("VigenciaInicioProduto").Value = DataGridView8.CurrentRow.Cells("VigenciaInicioProduto").Value
                DataGridView9.Rows(0).Cells("TipoAcordo").Value = DataGridView8.CurrentRow.Cells("TipoAcordo").Value

                If DB.State = ConnectionState.Closed Then DB.Open()
                cmd.Parameters.Clear()
                ' Only the three SaidaCST columns are parameters, and every IVA column is inlined
                ' as the text Funcoes.SQLDecimal returns for its cell. The eight "?" marks are
                ' therefore, in order, the three CST values followed by Protocolo, UFOrigem,
                ' UFDestino, Produto and TipoAcordo, matching the order of the AddWithValue calls.
                SQL = "UPDATE EFDMatrizProtocolosProdutosUF SET "
                SQL += " SaidaCST0InterEst = ?,"
                cmd.Parameters.AddWithValue("@SaidaCST0InterEst", DataGridView9.Rows(0).Cells("SaidaCST0InterEst").Value.ToString.Trim)
                SQL += " IVAOpeIntInterEsp =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAOpeIntInterEsp").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoOpeIntInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoOpeIntInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoImpInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoImpInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustado7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustado7InterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustado7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustado7InterEst").Value.ToString.Trim) & ","
                SQL += " SaidaCST2InterEst = ?,"
                cmd.Parameters.AddWithValue("@SaidaCST2InterEst", DataGridView9.Rows(0).Cells("SaidaCST2InterEst").Value.ToString.Trim)
                SQL += " IVAOpeIntAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAOpeIntAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoImpAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoImpAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoImpAtcInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoImpAtcInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoAtc7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoAtc7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoAtc7InterEst").Value.ToString.Trim) & ","
                SQL += " SaidaCSTInterEst = ?,"
                cmd.Parameters.AddWithValue("@SaidaCSTInterEst", DataGridView9.Rows(0).Cells("SaidaCSTInterEst").Value.ToString.Trim)
                SQL += " IVAOpeIntVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAOpeIntVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoAjustadoVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoImpInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoImpInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoImpVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoImpVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAReduzidoImpVarInterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoImpVarInterEst").Value.ToString.Trim) & ","
                SQL += " IVAAjustadoVar7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAAjustadoVar7InterEst").Value.ToString.Trim) & ","
                ' The last assignment has no trailing comma because the WHERE clause follows
                ' directly.
                SQL += " IVAReduzidoAjustadoVar7InterEst =" & Funcoes.SQLDecimal(DataGridView9.Rows(0).Cells("IVAReduzidoAjustadoVar7InterEst").Value.ToString.Trim)
                ' The key matches protocol, start date, UF pair with its start date, product with
                ' its start date, and agreement type; VigenciaFinalProduto is not part of it.
                ' Dates here use "DATE" rather than the "SMALLDATETIME" used by the merge. The
                ' affected row count is not checked, so the success message appears even when no
                ' row matched.
                SQL += " WHERE Protocolo = ?"
                cmd.Parameters.AddWithValue("@Protocolo", DataGridView9.Rows(0).Cells("Protocolo").Value.ToString.Trim)
                SQL += " AND VigenciaInicio =" & Funcoes.SQLDate(DataGridView9.Rows(0).Cells("VigenciaInicio").Value.ToString.Trim, "S", "DATE")
                SQL += " AND UFOrigem = ?"
                cmd.Parameters.AddWithValue("@UFOrigem", DataGridView9.Rows(0).Cells("UFOrigem").Value.ToString.Trim)
                SQL += " AND UFDestino = ?"
                cmd.Parameters.AddWithValue("@UFDestino", DataGridView9.Rows(0).Cells("UFDestino").Value.ToString.Trim)
                SQL += " AND VigenciaInicioUF =" & Funcoes.SQLDate(DataGridView9.Rows(0).Cells("VigenciaInicioUF").Value.ToString.Trim, "S", "DATE")
                SQL += " AND Produto = ?"
                cmd.Parameters.AddWithValue("@Produto", DataGridView9.Rows(0).Cells("Produto").Value.ToString.Trim)
                SQL += " AND VigenciaInicioProduto =" & Funcoes.SQLDate(DataGridView9.Rows(0).Cells("VigenciaInicioProduto").Value.ToString.Trim, "S", "DATE")
                SQL += " AND TipoAcordo = ?"
                cmd.Parameters.AddWithValue("@TipoAcordo", DataGridView9.Rows(0).Cells("TipoAcordo").Value.ToString.Trim)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                MsgBox("Registro Salvo com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
                ' Both grids are reloaded so the saved values show. btnRefreshAss_Click runs once
                ' more at the end of the handler with Nothing arguments.
                btnRefreshAss_Click(sender, e)
                btnRefresh_Click_1(sender, e)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Sub
            Finally
                cmd.Parameters.Clear()
            End Try
        End If
        ' Closes the connection, clears the inputs and returns the buttons to browse state, with
        ' saving disabled.
        If DB.State = ConnectionState.Open Then DB.Close()
        Call limpaCampos()
        btnRefreshAss_Click(Nothing, Nothing)
        btnRefreshAss.Enabled = True
        btnEditar.Enabled = True
        btnSalvarAss.Enabled = False
        btnExcluirAss.Enabled = True
        btnExportExcelAss.Enabled = True
        btnUploadExcelAss.Enabled = True
    End Sub

    ''' <summary>
    ''' Reloads dtgProtocolosProdutos when Enter is pressed. Any other key returns at once, and
    ''' since e.Handled is never set, it is typed normally.
    ''' </summary>
    Private Sub txtPesquisaProduto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPesquisaProduto.KeyPress
        Dim oDs       As DataSet
        Dim oDr       As OleDbDataAdapter
        Dim oDv       As DataView
        If e.KeyChar = Chr(13) Then
            ' Without a current protocol row there is no protocol or start date to filter by, so
            ' the grid keeps its old contents.
            If dtgProtocolosAss.CurrentRow Is Nothing Then Exit Sub
            ' The columns of the previous binding are dropped along with the data source before
            ' the new DataView is bound. FormataDataGridViewAss then formats the grid again.
            dtgProtocolosProdutos.Columns.Clear()
            dtgProtocolosProdutos.DataSource = Nothing
            SQL = " SELECT Protocolo,"
            SQL += " VigenciaInicio,"
            SQL += " Produto,"
            SQL += " VigenciaInicioProduto"
            SQL += " FROM EFDMatrizProtocolosProdutos e WITH (NOLOCK)"
            ' Lists only the products of this protocol and start date that have no UF association
            ' yet. The NOT EXISTS compares product and protocol only, so an association under any
            ' start date hides the product.
            SQL += " WHERE  NOT EXISTS (SELECT * FROM EFDMatrizProtocolosProdutosUF r WHERE e.Produto = r.Produto AND e.Protocolo = r.Protocolo)"
            SQL += " AND Protocolo = ?"
            SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgProtocolosAss.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
            ' The search text is wrapped in % wildcards, so "12" matches "0123" and an empty box
            ' lists every unassociated product. A % or _ typed by the user also acts as a
            ' wildcard.
            SQL += " AND Produto like ?"
            oDs = New DataSet
            oDr = New OleDbDataAdapter
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Protocolo", dtgProtocolosAss.CurrentRow.Cells("Protocolo").Value.ToString)
            cmd.Parameters.AddWithValue("@Produto", "%" & txtPesquisaProduto.Text & "%")
            oDr.SelectCommand = cmd
            oDs.Tables.Clear()
            ' Finally clears the parameters even when Fill throws. The exception itself is not
            ' caught here, and it leaves the handler before the grid is rebound.
            Try
                oDr.Fill(oDs)
            Finally
                cmd.Parameters.Clear()
            End Try
            ' A DataAdapter filling an unnamed DataSet names its first table "Table", which is why
            ' that name is used here.
            oDv = New DataView(oDs.Tables("Table"))
            Me.dtgProtocolosProdutos.DataSource = oDv
            lblStatus_dtgProtocolosProdutos.Text = "Qtde Registros : " & Me.dtgProtocolosProdutos.Rows.Count
            Call FormataDataGridViewAss(dtgProtocolosProdutos)
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as the product search, for the UFs of the current protocol and start
    ''' date in EFDMatrizProtocolosUF. Unlike that search, UFs already used in associations are not
    ''' excluded.
    ''' </summary>
    Private Sub txtPesquisarUFs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPesquisarUFs.KeyPress
        Dim oDs       As DataSet
        Dim oDr       As OleDbDataAdapter
        Dim oDv       As DataView
        If e.KeyChar = Chr(13) Then
            If dtgProtocolosAss.CurrentRow Is Nothing Then Exit Sub
            dtgProtocolosUF.Columns.Clear()
            dtgProtocolosUF.DataSource = Nothing
            SQL = " SELECT Protocolo,"
            SQL += " VigenciaInicio,"
            SQL += " UFOrigem,"
            SQL += " UFDestino,"
            SQL += " VigenciaInicioUF"
            SQL += " FROM EFDMatrizProtocolosUF WITH (NOLOCK)"
            SQL += " WHERE Protocolo = ?"
            SQL += " AND VigenciaInicio = " & Funcoes.SQLDate(dtgProtocolosAss.CurrentRow.Cells("VigenciaInicio").Value.ToString, "S", "SMALLDATETIME")
            ' The typed text may match either the origin or the destination UF, so typing "SP"
            ' lists both SP to MG and RJ to SP. Since OleDb binds by position, the same pattern is
            ' added twice, once for each "?". Rows come back ordered by protocol, start date and
            ' origin.
            SQL += " AND (UFOrigem like ? Or UFDestino like ?)"
            SQL += " Order by Protocolo,VigenciaInicio,UFOrigem"
            cmd.CommandText = SQL
            oDs = New DataSet
            oDr = New OleDbDataAdapter
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Protocolo", dtgProtocolosAss.CurrentRow.Cells("Protocolo").Value.ToString)
            cmd.Parameters.AddWithValue("@UFOrigem", "%" & txtPesquisarUFs.Text & "%")
            cmd.Parameters.AddWithValue("@UFDestino", "%" & txtPesquisarUFs.Text & "%")
            oDr.SelectCommand = cmd
            oDs.Tables.Clear()
            Try
                oDr.Fill(oDs)
            Finally
                cmd.Parameters.Clear()
            End Try
            oDv = New DataView(oDs.Tables("Table"))
            Me.dtgProtocolosUF.DataSource = oDv
            lblStatus_dtgProtocolosUF.Text = "Qtde Registros : " & Me.dtgProtocolosUF.Rows.Count
            Call FormataDataGridViewAss(dtgProtocolosUF)
        Else
            Exit Sub
        End If
    End Sub

End Class
