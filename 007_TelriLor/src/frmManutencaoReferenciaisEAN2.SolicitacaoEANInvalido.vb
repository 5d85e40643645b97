' Lets a user with industry-review permission move selected EAN rows into a solicitation buffer,
' and copy one SPED referential across the whole grid. The move handler uses two connections. The
' form-level DB/cmd pair reads emitter data, checks for an existing solicitation and inserts it
' inside a per-row transaction. A local connection from Funcoes.RetornaProviderDatabaseCAT is used
' only to look up the active client. The right-click handler opens the replicate menu only over
' the ProdutoReferencialSPED column, and the menu handler then fills that column in the grid
' without touching the database.
Imports System.Data.OleDb

Partial Public Class frmManutencaoReferenciaisEAN2
    Inherits System.Windows.Forms.Form

    Private Sub btnMoverParaSolicitacao_EANInvalido_Click(sender As Object, e As EventArgs) Handles btnMoverParaSolicitacao_EANInvalido.Click
        Dim cmdLocal As OleDbCommand
        Dim ConStrCat As String
        Dim DBCat As OleDbConnection
        Dim strSql As String

        Dim NomeBuffer As String
        Dim CB As String
        Dim Unidade As String
        Dim NCM As String

        Dim drCAT As OleDbDataReader
        Dim CNPJCPFEmitente As String
        Dim CaixaEntrada As String
        Dim CNPJ_Contribuinte As String
        Dim CNPJ_ContribuinteMaeCadProd As String
        Dim CNPJ_Gestor As String
        Dim ProdutoEmitente As String
        Dim Descricao As String


        ' Four guards run in order before any connection opens: permission, at least one selected
        ' row, an origin filter whose first character is '4' (e.g. '4-Indústria...'), and the
        ' user's confirmation; any failing guard leaves with no side effects.
        If Diversos.RevisarColecaoIndustria = False Then
            MsgBox("Seu Usuário Não Tem Permissão Para Esta Funcionalidade!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If Me.dgvEAN.SelectedRows.Count = 0 Then
            MsgBox("Selecione uma Linha na Grid de Detalhes dos Emitentes!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If (Mid(cmbFiltroOrigem.Text, 1, 1) <> "4") Then
            MsgBox("Atribuição somente no Status '4-Indústria + Status Indústria'", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseseja Mover TODAS as LINHAS SELECIONADAS ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        strSql = ""

        DBCat = New OleDbConnection
        cmdLocal = New OleDbCommand

        ' DBCat is a separate connection built on each click, used only for the active-client
        ' lookup, and closed in Finally together with the shared DB.
        ConStrCat = Funcoes.RetornaProviderDatabaseCAT("", My.Settings.UsuarioLogin)
        DBCat.ConnectionString = ConStrCat

        If DBCat.State = ConnectionState.Closed Then DBCat.Open()
        cmdLocal.Connection = DBCat
        cmdLocal.CommandTimeout = 60


        Try
            ' The shared DB connection is opened only if closed, but Finally closes it whether or
            ' not it was open before this click.
            If DB.State = ConnectionState.Closed Then DB.Open()


            For Index As Integer = 0 To dgvEAN.SelectedRows.Count - 1 '  NÃO Mudar. Se mudar o Índice volta errado para o Banco !!!

                ' Cells are read by column name; a cell whose Value is Nothing throws on ToString,
                ' which is not an OleDbException, so it ends the loop with only the generic
                ' message.
                CB = dgvEAN.SelectedRows(Index).Cells.Item("EAN").Value.ToString.Trim
                Descricao = dgvEAN.SelectedRows(Index).Cells.Item("Descricao").Value.ToString.Trim
                Unidade = dgvEAN.SelectedRows(Index).Cells.Item("Unidade").Value.ToString.Trim
                NCM = dgvEAN.SelectedRows(Index).Cells.Item("NCM").Value.ToString.Trim


                CNPJCPFEmitente = ""
                CaixaEntrada = ""
                ProdutoEmitente = ""

                strSql = "SELECT CNPJCPFEmitente, CaixaEntrada, ProdutoEmitente"
                strSql = strSql & " FROM EFDProdutoEmitente WITH (NOLOCK)"
                strSql += " WHERE  EAN = ?"                'CONDIÇÃO fixa só por CB
                strSql += " and (Versao IS NULL OR Versao in (90,99))"

                cmd.CommandText = strSql
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@EAN", CB)
                drCAT = cmd.ExecuteReader
                ' Only the first matching emitter row is read; when none matches, CNPJCPFEmitente,
                ' CaixaEntrada and ProdutoEmitente stay blank and the following queries run with
                ' those blanks.
                If drCAT.Read = True Then
                    CNPJCPFEmitente = drCAT.Item("CNPJCPFEmitente").ToString.Trim
                    CaixaEntrada = drCAT.Item("CaixaEntrada").ToString.Trim
                    ProdutoEmitente = drCAT.Item("ProdutoEmitente").ToString.Trim
                End If
                drCAT.Close()

                '  ##PegaDadosDoFornecedor(CNPJ_Gestor), (CNPJ_ContribuinteMaeCadProd)
                ' SE ESTIVER alocado em CNPJ Mãe Grupo, buscar o CNPJ do Cadastro Mãe para o buffer/para o solicitante
                CNPJ_Contribuinte = ""
                CNPJ_Gestor = ""
                NomeBuffer = "EAN_INVALIDO"                         'para o Cliente qualquer EAN não capturado seja Sem Cadastro. Senão Não Aparece em verCAT

                strSql = "select CNPJ_Gestor, CNPJ_ContribuinteMaeCadProd"
                strSql += " from CAT.dbo.vClienteAtivos with (NOLOCK)"
                strSql += " where CNPJ_Contribuinte = ?"

                ' CaixaEntrada from the emitter row is the contribuinte key here; for an active
                ' client the buffer name gets the mother CNPJ appended, e.g. mother '123' gives
                ' 'EAN_INVALIDO_123', otherwise it stays 'EAN_INVALIDO' and CNPJ_Gestor stays
                ' blank.
                cmdLocal.CommandText = strSql
                cmdLocal.Parameters.Clear()
                cmdLocal.Parameters.AddWithValue("@CNPJ_Contribuinte", CaixaEntrada)
                drCAT = cmdLocal.ExecuteReader
                If drCAT.Read = True Then
                    CNPJ_Gestor = drCAT.Item("CNPJ_Gestor").ToString.Trim
                    CNPJ_ContribuinteMaeCadProd = drCAT.Item("CNPJ_ContribuinteMaeCadProd").ToString.Trim
                    NomeBuffer = "EAN_INVALIDO_" + CNPJ_ContribuinteMaeCadProd
                End If

                drCAT.Close()

                '-----------------------------------
                '------ VERIFICAR SE EXISTE BUFFER. CASO NÃO EXISTA CRIAR NOVA SOLICITAÇÃO  -----------
                '-----------------------------------
                Dim blAchouLinha As Boolean = False

                ' A solicitation is identified by buffer name plus product code, so running again
                ' over the same rows inserts nothing new.
                strSql = "select 1 from EFDProdutoSolicitacao with (NOLOCK)"
                strSql += " where NomeBuffer = ?"
                strSql += " And Produto = ?"
                cmd.CommandText = strSql
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NomeBuffer", NomeBuffer)
                cmd.Parameters.AddWithValue("@Produto", ProdutoEmitente)

                drCAT = cmd.ExecuteReader
                blAchouLinha = drCAT.Read
                drCAT.Close()

                ' Each row gets its own transaction, committed at the end of its iteration, so
                ' with three rows selected and a database error on the third, the first two stay
                ' saved.
                objTran = DB.BeginTransaction()
                cmd.Transaction = objTran


                '----- Mover para Solicitação -----------------
                If blAchouLinha = False Then
                    ' INSERT ... SELECT supplies values by position; the aliases after SELECT are
                    ' not matched to column names (UnidadeEstoque feeds Unidade), so both lists
                    ' must keep the same order.
                    strSql = "insert into EFDProdutoSolicitacao ("
                    strSql += "NomeBuffer,"
                    strSql += "DataHoraSolicitacao,"
                    strSql += "Produto,"
                    strSql += "TipoItem,"
                    strSql += "CB,"
                    strSql += "Descricao,"
                    strSql += "Apelido,"
                    strSql += "Unidade,"
                    strSql += "NCM,"
                    strSql += "Status,"
                    strSql += "UsuarioSolicitante,"
                    strSql += "UsuarioAtendimento )"
                    strSql += " Select "
                    strSql += "NomeBuffer          = ?,"
                    strSql += "DataHoraSolicitacao = Getdate(),"
                    strSql += "Produto             = ?,"
                    strSql += "TipoItem            = '00',"
                    strSql += "CB                  = ?,"
                    strSql += "Descricao           = ?,"
                    strSql += "Apelido             = ?,"
                    strSql += "UnidadeEstoque      = ?,"
                    strSql += "NCM                 = ?,"
                    strSql += "Status              = 'P',"
                    strSql += "UsuarioSolicitante = ?,"
                    strSql += "UsuarioAtendimento = ?"

                    cmd.CommandText = strSql
                    cmd.Parameters.Clear()
                    ' OleDb binds the ? markers by position and ignores the @names, so these
                    ' AddWithValue calls must follow the order of the markers in strSql.
                    cmd.Parameters.AddWithValue("@NomeBuffer", NomeBuffer)
                    cmd.Parameters.AddWithValue("@Produto", ProdutoEmitente)
                    cmd.Parameters.AddWithValue("@CB", "")
                    cmd.Parameters.AddWithValue("@Descricao", Descricao)
                    ' Apelido takes the first 30 characters of the description; a shorter
                    ' description is kept whole.
                    cmd.Parameters.AddWithValue("@Apelido", Mid(Descricao, 1, 30))
                    cmd.Parameters.AddWithValue("@UnidadeEstoque", Unidade)
                    cmd.Parameters.AddWithValue("@NCM", NCM)
                    ' The solicitant is recorded as the manager CNPJ found for the client, blank
                    ' when no active client matched.
                    cmd.Parameters.AddWithValue("@UsuarioSolicitante", CNPJ_Gestor)
                    cmd.Parameters.AddWithValue("@UsuarioAtendimento", "")
                    cmd.ExecuteNonQuery()
                End If

                ' The commit runs even when the row already existed and nothing was inserted,
                ' ending that empty transaction.
                objTran.Commit()
                objTran = Nothing
            Next
            MsgBox("Registro(s) Atualizado(s) no Banco de Dados. Faça um Refresh da GRID!", MsgBoxStyle.Information, "MENSAGEM")

        Catch ex As OleDbException
            ' Only database errors reach this rollback, which undoes just the current row's
            ' transaction; rows committed earlier remain.
            If Not objTran Is Nothing Then
                objTran.Rollback()
                objTran = Nothing
            End If
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs on every path: the shared cmd loses its parameters and both connections are
            ' closed.
            If Not cmd Is Nothing Then cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
            If DBCat.State = ConnectionState.Open Then DBCat.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Right-click only: the menu appears at the click point in grid coordinates, and only when the
    ''' first selected cell lies in the ProdutoReferencialSPED column.
    ''' </summary>
    Private Sub dgvEAN_MouseDown(sender As Object, e As MouseEventArgs) Handles dgvEAN.MouseDown
        If e.Button = MouseButtons.Right Then
            If dgvEAN.Rows.Count = 0 Then Exit Sub
            If dgvEAN.SelectedCells.Count = 0 Then Exit Sub

            If dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name <> "ProdutoReferencialSPED" Then
                Exit Sub
            End If

            MenuReplicarReferencialParaTodasLinhas.Show(dgvEAN, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub btnMenuReplicarReferencialParaTodasLinhas_Click(sender As Object, e As EventArgs) Handles btnMenuReplicarReferencialParaTodasLinhas.Click
        Try
            ' The column check repeats because the selection may have changed after the menu
            ' opened; with no selected cell, SelectedCells(0) throws and the catch shows its
            ' message.
            If dgvEAN.Columns(dgvEAN.SelectedCells(0).ColumnIndex).Name <> "ProdutoReferencialSPED" Then
                Exit Sub
            End If

            Dim strReferencia As String = dgvEAN.SelectedCells(0).Value.ToString.Trim

            ' A blank referential is refused, so this handler never copies an empty value over the
            ' grid.
            If strReferencia.Trim.Length = 0 Then
                MsgBox("EAN selecionado ainda não possui Referencial!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            If MsgBox("Deseseja realmente replicar o Referencial " + strReferencia + " para TODAS as linhas do GRID?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Every grid row is changed, not only the selected ones, and each is flagged with
            ' Salvar = 'SIM'; only grid cells change here, nothing is written to the database.
            For Each Row As DataGridViewRow In dgvEAN.Rows()
                Row.Cells.Item("ProdutoReferencialSPED").Value = strReferencia
                Row.Cells.Item("Salvar").Value = "SIM"
            Next

            MsgBox("Referencial " + strReferencia + " replicado para TODAS as linhas do GRID!", vbInformation + vbOKOnly, "MENSAGEM")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try


    End Sub

End Class
