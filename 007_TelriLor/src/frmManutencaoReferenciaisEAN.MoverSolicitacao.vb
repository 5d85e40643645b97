' Event handlers behind a form that edits EAN product rows in the dgvEAN grid. The combo
' cmbFiltroDetalhes sets the mode for most of the form. It chooses which spreadsheet import format
' applies, which column the text filters search, and whether rows can be moved to requests. A
' spreadsheet's first column becomes a comma list in txtFiltroValor, and the contains and
' not-contains boxes become a RowFilter on the grid's DataView. Grid edits mark the changed row by
' writing "SIM" into its Salvar cell. The move handler uses the shared DB connection, cmd and
' objTran, and opens one transaction for each selected row.
Partial Public Class frmManutencaoReferenciaisEAN
    Inherits System.Windows.Forms.Form

    Private Sub btnImportarFiltroPlanilha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportarFiltroPlanilha.Click
        ' The import only serves these three modes; any other mode stops here, before the file
        ' dialog opens.
        If cmbFiltroDetalhes.Text <> "EAN" And cmbFiltroDetalhes.Text <> "NCM" And cmbFiltroDetalhes.Text <> "ProdutoReferencialSPED" Then
            MsgBox("Funcionalidade Disponivel Apenas para filtro por EAN, NCM ou ProdutoReferencialSPED", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        openFileDialog.Filter = "Planilha Excel|*.xls;*.xlsx"
        ' The old list is cleared before the dialog opens, so cancelling the dialog still leaves
        ' the box empty.
        txtFiltroValor.Text = ""

        Dim strFilePXlsx, strConexaoExcel As String

        strFilePXlsx = ""
        If openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strFilePXlsx = openFileDialog.FileName

            Dim strMSG As String
            ' The confirmation names sheet Plan1$, the same sheet the query below reads.
            strMSG = "Deseja Importar para a Grid os Dados da Panilha como especificado:" & Chr(13) + Chr(10)
            strMSG += Chr(13) + Chr(10) & "Origem: " & strFilePXlsx
            strMSG += Chr(13) + Chr(10) & "Dados na Aba: [Plan1$]"
            strMSG += Chr(13) + Chr(10) & "Excel Versão: 2007"
            strMSG += Chr(13) + Chr(10) + Chr(13) + Chr(10) & "Continua?"

            If MsgBox(strMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            strConexaoExcel = Funcoes.RetornaProviderExcel(strFilePXlsx)

            ' Every column of Plan1$ is loaded, but the loop below uses only the first cell of
            ' each row.
            Dim dtaExcel As New OleDb.OleDbDataAdapter("SELECT plan.* FROM [Plan1$] as plan", strConexaoExcel)
            Dim dtsExcel As New DataTable

            Try
                Try
                    ' If the OLE DB read fails, the same table is filled through ImportExcel
                    ' instead. A failure there is rethrown with its message, so the outer handler
                    ' shows it as a read error.
                    dtaExcel.Fill(dtsExcel)
                Catch ex As System.Exception

                    Try
                        Dim xls As New TORROREXFuncoes.ExportarExcelUsingOpenXml
                        xls.ImportExcel(dtsExcel, strFilePXlsx, Nothing, Nothing)
                    Catch ex2 As System.Exception
                        Throw New Exception(ex2.Message)
                    End Try

                End Try

                ' Each row adds one item plus a trailing comma. EAN values go through Val, so "
                ' 0789 " becomes 789 and text that is not numeric becomes 0. NCM and
                ' ProdutoReferencialSPED values are passed through Funcoes.aspas instead. An empty
                ' sheet leaves the box empty.
                For intLinha As Integer = 0 To dtsExcel.Rows.Count - 1
                    If cmbFiltroDetalhes.Text = "EAN" Then
                        txtFiltroValor.Text += Val(dtsExcel.Rows(intLinha).Item(0).ToString.Trim) & ","
                    ElseIf cmbFiltroDetalhes.Text = "NCM" Then
                        txtFiltroValor.Text += Funcoes.aspas(dtsExcel.Rows(intLinha).Item(0).ToString.Trim) & ","
                    ElseIf cmbFiltroDetalhes.Text = "ProdutoReferencialSPED" Then
                        txtFiltroValor.Text += Funcoes.aspas(dtsExcel.Rows(intLinha).Item(0).ToString.Trim) & ","
                    End If
                Next
                ' Drops the final comma. For example, "1,2," has length 4, and Mid(text, 1, 3)
                ' gives "1,2".
                If txtFiltroValor.Text.Trim.Length <> 0 Then
                    txtFiltroValor.Text = Mid(txtFiltroValor.Text, 1, txtFiltroValor.Text.Trim.Length - 1)
                End If
            Catch ex As Exception
                MsgBox("Erro Na Leitura do XLS: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            End Try
        End If

    End Sub

    Private Sub btnAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAplicar.Click
        ' When both the contains box and the not-contains box hold text, the user must choose how
        ' to join them, so the filter is never ambiguous.
        If txtContendo.Text.Trim.Length <> 0 And txtNaoContendo.Text.Trim.Length <> 0 And cmbAndOr.Text.Trim.Length = 0 Then
            MsgBox("Para Combinar Filtro Contendo e Não Contendo Especifica a relação Lógica E/OU", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' When a relation is chosen but only one box holds text, the combo is reset to its first
        ' item.
        If cmbAndOr.Text.Trim.Length <> 0 And (txtContendo.Text.Trim.Length = 0 Or txtNaoContendo.Text.Trim.Length = 0) Then
            cmbAndOr.SelectedIndex = 0
        End If


        Dim strFiltro, strContendo, strNaoContendo As String
        Dim intA As Integer

        strFiltro = ""
        strContendo = ""
        strNaoContendo = ""
        ' A comma splits the text into terms. Each term is trimmed, its single quotes are doubled
        ' for the RowFilter literal, and it is wrapped in % wildcards. The terms are joined by OR
        ' inside parentheses, so "a,b" gives "( [Descricao] like '%a%' OR [Descricao] like
        ' '%b%')". In Medicamentos mode, LISTA_CONCESSAO_PISCOFINS is searched instead of
        ' Descricao.
        If txtContendo.Text.Trim.Length <> 0 Then
            If txtContendo.Text.Trim.IndexOf(",") >= 0 Then
                strContendo += "("
                For intA = 0 To (txtContendo.Text.Trim.Split(",").Length - 1)
                    If cmbFiltroDetalhes.Text <> "Medicamentos" Then
                        If intA = 0 Then
                            strContendo += " [Descricao] like '%" & txtContendo.Text.Trim.Split(",")(intA).Trim.Replace("'", "''") & "%'"
                        Else
                            strContendo += " OR [Descricao] like '%" & txtContendo.Text.Trim.Split(",")(intA).Trim.Replace("'", "''") & "%'"
                        End If
                    Else
                        If intA = 0 Then
                            strContendo += " [LISTA_CONCESSAO_PISCOFINS] like '%" & txtContendo.Text.Trim.Split(",")(intA).Trim.Replace("'", "''") & "%'"
                        Else
                            strContendo += " OR [LISTA_CONCESSAO_PISCOFINS] like '%" & txtContendo.Text.Trim.Split(",")(intA).Trim.Replace("'", "''") & "%'"
                        End If
                    End If

                Next
                strContendo += ")"
            Else
                If cmbFiltroDetalhes.Text <> "Medicamentos" Then
                    strContendo += " [Descricao] like '%" & txtContendo.Text.Trim.Replace("'", "''") & "%'"
                Else
                    strContendo += " [LISTA_CONCESSAO_PISCOFINS] like '%" & txtContendo.Text.Trim.Replace("'", "''") & "%'"
                End If

            End If
        End If

        ' Excluded terms are joined by AND, so a row must lack every term. For example, "x,y"
        ' gives "( [Descricao] NOT like '%x%' AND [Descricao] NOT like '%y%')".
        If txtNaoContendo.Text.Trim.Length <> 0 Then
            If txtNaoContendo.Text.Trim.IndexOf(",") >= 0 Then
                strNaoContendo += "("
                For intA = 0 To (txtNaoContendo.Text.Trim.Split(",").Length - 1)
                    If cmbFiltroDetalhes.Text <> "Medicamentos" Then
                        If intA = 0 Then
                            strNaoContendo += " [Descricao] NOT like '%" & txtNaoContendo.Text.Trim.Split(",")(intA).Trim.Replace("'", "''") & "%'"
                        Else
                            strNaoContendo += " AND [Descricao] NOT like '%" & txtNaoContendo.Text.Trim.Split(",")(intA).Trim.Replace("'", "''") & "%'"
                        End If
                    Else
                        If intA = 0 Then
                            strNaoContendo += " [LISTA_CONCESSAO_PISCOFINS] NOT like '%" & txtNaoContendo.Text.Trim.Split(",")(intA).Trim.Replace("'", "''") & "%'"
                        Else
                            strNaoContendo += " AND [LISTA_CONCESSAO_PISCOFINS] NOT like '%" & txtNaoContendo.Text.Trim.Split(",")(intA).Trim.Replace("'", "''") & "%'"
                        End If
                    End If
                Next
                strNaoContendo += ")"
            Else
                If cmbFiltroDetalhes.Text <> "Medicamentos" Then
                    strNaoContendo += " [Descricao] NOT like '%" & txtNaoContendo.Text.Trim.Replace("'", "''") & "%'"
                Else
                    strNaoContendo += " [LISTA_CONCESSAO_PISCOFINS] NOT like '%" & txtNaoContendo.Text.Trim.Replace("'", "''") & "%'"
                End If

            End If
        End If

        ' "E" joins the two parts with AND and "OU" joins them with OR. Otherwise the parts are
        ' concatenated. A blank relation with both boxes filled was already rejected above, so
        ' here at most one part then holds text.
        If cmbAndOr.Text.Trim = "E" Then
            strFiltro = strContendo & " AND " & strNaoContendo
        ElseIf cmbAndOr.Text.Trim = "OU" Then
            strFiltro += (strContendo & " OR " & strNaoContendo)
        Else
            strFiltro += (strContendo & strNaoContendo)
        End If

        ' The grid's DataSource must be a DataView, or DirectCast throws. A blank filter string
        ' removes any row filtering.
        If dgvEAN.DataSource IsNot Nothing Then
            Dim dvw As New DataView
            dvw = DirectCast(dgvEAN.DataSource, DataView)
            If dvw IsNot Nothing Then
                dvw.RowFilter = strFiltro.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the NCM from the current row of dgvDetalhes into the current product row, but only
    ''' when the product's NCM is empty, so an existing value is never overwritten. The row is then
    ''' marked for saving.
    ''' </summary>
    Private Sub dgvDetalhes_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetalhes.CellDoubleClick
        If dgvDetalhes.SelectedRows.Count <> 1 Then
            MsgBox("Duplo Click em Apenas uma Linha na Grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        If dgvEAN.CurrentRow Is Nothing Then
            MsgBox("Selecione um Produto na Grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If dgvEAN.CurrentRow.Cells("NCM").Value.ToString.Trim.Length <> 0 Then
            MsgBox("Célula do NCM Não Está Vazia!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        dgvEAN.CurrentRow.Cells("NCM").Value = dgvDetalhes.CurrentRow.Cells("NCM").Value.ToString
        dgvEAN.CurrentRow.Cells("Salvar").Value = "SIM"

    End Sub

    ''' <summary>
    ''' The checks run in order: the mode must be "Imposto Certo", the user must pass
    ''' Diversos.RevisarColecaoIndustria, at least one row must be selected, and cmbFiltroOrigem
    ''' must start with "4".
    ''' </summary>
    Private Sub btnMoverParaSolicitacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoverParaSolicitacao.Click
        If cmbFiltroDetalhes.Text <> "Imposto Certo" Then
            MsgBox("Funcionalidade Disponível Apenas para Produtos Origem do Imposto Certo.", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End If

        If Diversos.RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If dgvEAN.SelectedRows.Count = 0 Then
            MsgBox("Selecione uma Linha na Grid de Detalhes dos Emitentes!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If Mid(cmbFiltroOrigem.Text, 1, 1) <> "4" Then
            MsgBox("Atribuição somente no Status '4-Indústria + Status Indústria'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseseja Mover TODAS as LINHAS SELECIONADAS ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If


        ' For each selected row, the code first finds the emitter, inbox and product by EAN. It
        ' then looks up the gestor and parent contributor for that inbox in vClienteAtivos.
        ' Finally it inserts a request under buffer "IC_" plus that contributor and deletes the
        ' source row.
        Dim dtrDados As OleDb.OleDbDataReader
        Dim strSQL, strCNPJCPFEmitente, strCaixaEntrada, strUsuarioSolicitante, strNomeBuffer, strProduto, strEAN, strDescricao, strUnidade, strNCM, strCNPJ_Contribuinte As String
        Dim blnExiste As Boolean

        strSQL = ""
        Try
            ' The shared connection is opened only if it is closed. The Finally block closes it
            ' whenever it is open, even if it was open on entry.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            For intLinha As Integer = 0 To dgvEAN.SelectedRows.Count - 1
                strEAN = dgvEAN.SelectedRows(intLinha).Cells("EAN").Value.ToString.Trim
                strDescricao = dgvEAN.SelectedRows(intLinha).Cells("Descricao").Value.ToString.Trim
                strUnidade = dgvEAN.SelectedRows(intLinha).Cells("Unidade").Value.ToString.Trim
                strNCM = dgvEAN.SelectedRows(intLinha).Cells("NCM").Value.ToString.Trim

                strCNPJCPFEmitente = ""
                strCaixaEntrada = ""
                strProduto = ""
                strSQL = "SELECT CNPJCPFEmitente, CaixaEntrada, ProdutoEmitente"
                strSQL += " FROM EFDProdutoEmitente WITH (NOLOCK)"
                strSQL += " WHERE  EAN =" & Funcoes.aspas(strEAN)
                cmd.CommandText = strSQL
                dtrDados = cmd.ExecuteReader
                ' Only the first matching row is read. When there is no match, the three values
                ' stay empty and the later lookups search with empty keys.
                If dtrDados.Read Then
                    strCNPJCPFEmitente = dtrDados.Item("CNPJCPFEmitente").ToString.Trim
                    strCaixaEntrada = dtrDados.Item("CaixaEntrada").ToString.Trim
                    strProduto = dtrDados.Item("ProdutoEmitente").ToString.Trim
                End If
                dtrDados.Close()

                strUsuarioSolicitante = ""
                strCNPJ_Contribuinte = ""
                strSQL = "select CNPJ_Gestor, CNPJ_ContribuinteMaeCadProd"
                strSQL += " from CAT.dbo.vClienteAtivos with (NOLOCK)"
                strSQL += " where CNPJ_Contribuinte = " & Funcoes.aspas(strCaixaEntrada)
                cmd.CommandText = strSQL
                dtrDados = cmd.ExecuteReader
                If dtrDados.Read Then
                    strUsuarioSolicitante = dtrDados.Item("CNPJ_Gestor").ToString.Trim
                    strCNPJ_Contribuinte = dtrDados.Item("CNPJ_ContribuinteMaeCadProd").ToString.Trim
                End If
                dtrDados.Close()

                ' For example, a contributor value "123" gives the buffer name "IC_123".
                strNomeBuffer = "IC_" & strCNPJ_Contribuinte

                blnExiste = False
                strSQL = "select 1 from EFDProdutoSolicitacao with (NOLOCK)"
                strSQL += " where NomeBuffer = " & Funcoes.aspas(strNomeBuffer)
                strSQL += " And Produto = " & Funcoes.aspas(strProduto)
                cmd.CommandText = strSQL
                dtrDados = cmd.ExecuteReader
                ' Read returns True as soon as any request already exists for this buffer and
                ' product.
                blnExiste = dtrDados.Read
                dtrDados.Close()

                ' The three lookups run outside the transaction. Only this row's insert and delete
                ' are committed together, so rows processed earlier stay committed if a later row
                ' fails. Because the handler sits outside the loop, an error also stops all
                ' remaining rows.
                objTran = DB.BeginTransaction()
                cmd.Transaction = objTran

                ' The delete below runs even when this insert is skipped because the request
                ' already exists. When no contributor was found, the source row is kept.
                If blnExiste = False And strCNPJ_Contribuinte.Trim.Length <> 0 Then

                    strSQL = "insert into EFDProdutoSolicitacao ("
                    strSQL += "NomeBuffer,"
                    strSQL += "DataHoraSolicitacao,"
                    strSQL += "Produto,"
                    strSQL += "TipoItem,"
                    strSQL += "CB,"
                    strSQL += "Descricao,"
                    strSQL += "Apelido,"
                    strSQL += "Unidade,"
                    strSQL += "NCM,"
                    strSQL += "Status,"
                    strSQL += "UsuarioSolicitante,"
                    strSQL += "UsuarioAtendimento )"

                    strSQL += " Select "
                    strSQL += "NomeBuffer          = " & Funcoes.aspas(strNomeBuffer) & ","
                    strSQL += "DataHoraSolicitacao = Getdate(),"
                    strSQL += "Produto             = " & Funcoes.aspas(strProduto) & ","
                    strSQL += "TipoItem            = '00',"
                    strSQL += "CB                  = " & Funcoes.aspas("") & ","
                    strSQL += "Descricao           = " & Funcoes.aspas(strDescricao) & ","
                    ' Apelido holds at most the first 30 characters of the description.
                    strSQL += "Apelido             = " & Funcoes.aspas(Mid(strDescricao, 1, 30)) & ","
                    strSQL += "UnidadeEstoque      = " & Funcoes.aspas(strUnidade) & ","
                    strSQL += "NCM                 = " & Funcoes.aspas(strNCM) & ","
                    strSQL += "Status              = 'P',"
                    strSQL += "UsuarioSolicitante = " & Funcoes.aspas(strUsuarioSolicitante) & ","
                    strSQL += "UsuarioAtendimento = " & Funcoes.aspas("")

                    cmd.CommandText = strSQL
                    cmd.ExecuteNonQuery()
                End If

                If strCNPJ_Contribuinte.Trim.Length <> 0 Then
                    strSQL = "DELETE EFDProdutoEmitente"
                    ' The delete matches on the emitter, EAN and product found by the first
                    ' lookup. All three can be empty when that lookup found nothing.
                    strSQL += " WHERE  CNPJCPFEmitente = " & Funcoes.aspas(strCNPJCPFEmitente)
                    strSQL += " AND  EAN = " & Funcoes.aspas(strEAN)
                    strSQL += " AND  ProdutoEmitente = " & Funcoes.aspas(strProduto)

                    cmd.CommandText = strSQL
                    cmd.ExecuteNonQuery()
                End If

                objTran.Commit()
                ' Clearing objTran after the commit means the OleDb handler below rolls back only
                ' a transaction that is still open.
                objTran = Nothing
            Next

            MsgBox("Registro(s) Atualizado(s) no Banco de Dados. Faça um Refresh da GRID!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As OleDb.OleDbException

            ' A database error rolls back only the current row's insert and delete, then reports
            ' the message.
            If objTran IsNot Nothing Then
                objTran.Rollback()
            End If

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub dgvEAN_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvEAN.MouseDown
        ' The menu opens only on a right click, with a non-empty grid, when the first selected
        ' cell is in the ProdutoReferencialSPED column. Its position is given relative to the
        ' grid.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If dgvEAN.Rows.Count = 0 Then
                Exit Sub
            End If
            If dgvEAN.SelectedCells.Count = 0 Then
                Exit Sub
            End If
            If dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name <> "ProdutoReferencialSPED" Then
                Exit Sub
            End If
            MenuReplicarReferencialParaTodasLinhas.Show(dgvEAN, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub btnMenuReplicarReferencialParaTodasLinhas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenuReplicarReferencialParaTodasLinhas.Click
        Try
            ' The column is checked again because the menu acts on whatever cell is selected when
            ' it is clicked. With no selected cell, SelectedCells(0) throws, and the Catch below
            ' shows the message.
            If dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name <> "ProdutoReferencialSPED" Then
                Exit Sub
            End If

            Dim strReferencialCorrente As String
            strReferencialCorrente = dgvEAN.SelectedCells(0).Value.ToString.Trim
            ' An empty referential is refused, so this path never blanks the column across the
            ' grid.
            If strReferencialCorrente.Trim.Length = 0 Then
                MsgBox("EAN selecionado ainda não possui Referencial!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            If MsgBox("Deseseja realmente replicar o Referencial " & strReferencialCorrente & " para TODAS as linhas do GRID?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
                Exit Sub
            End If

            ' Every grid row, including the source row, gets the value and is marked for saving.
            ' Nothing is written to the database here.
            For Each row As DataGridViewRow In dgvEAN.Rows
                row.Cells("ProdutoReferencialSPED").Value = strReferencialCorrente
                row.Cells("Salvar").Value = "SIM"
            Next

            MsgBox("Referencial " & strReferencialCorrente & " replicado para TODAS as linhas do GRID!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

    End Sub


End Class
