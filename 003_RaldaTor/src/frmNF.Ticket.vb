Partial Public Class frmNF

    ' frmNFC's ticket job (frmNFC.EventosSefazTicket.vb) on the NF-e grid: the file type is NFE and the operation
    ' follows the row's EntradaSaida (E = 0, S = 1).
    ''' <summary>
    ''' Queues import tickets on ConnectionStringDB2 for the selected invoices. Permission is
    ''' checked first, then the historical-database guard, then whether the client has the option
    ''' enabled.
    ''' </summary>
    Private Sub btnGerarTicketTSPED_Click(sender As Object, e As EventArgs) Handles btnGerarTicketTSPED.Click

        Dim Command As New OleDb.OleDbCommand
        Dim DBRFD As New OleDb.OleDbConnection
        Dim vMensagem, StatusTicketTSPED, DatalimiteTicketTSPED, vErroRetorno As String
        Dim TSPED As TORROREXFuncoes.TSPED
        Dim Security As TORROREXFuncoes.Seguranca

        Try
            Security = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Security.TelaAutorizada(My.Settings.ConnectionStringDB2, sender, My.Settings.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Selecionada para Gerar Ticket de Importação no TurboSped", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        TSPED = New TORROREXFuncoes.TSPED

        'VERIFICA SE A FUNCAO E POSSIVEL PARA ESTE CLIENTE
        StatusTicketTSPED = ""
        DatalimiteTicketTSPED = ""
        vErroRetorno = ""

        ' Also fills DatalimiteTicketTSPED, which the per-row test below compares against. Any
        ' status other than "A" ends here.
        TSPED.StatusTicketTSPEDAberturaTicket(My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, Identificacao, StatusTicketTSPED, DatalimiteTicketTSPED, vErroRetorno)
        If StatusTicketTSPED <> "A" Then
            MsgBox("Opção de Geração de Tickets para Importação de Documentos/Arquivos do TurboSped Não Ativada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        vMensagem = "Deseja Gerar Ticket no TurboSped para as Notas Fiscais Selecionadas ?"
        vMensagem = vMensagem & vbCrLf & vbCrLf & "IMPORTANTE: Somente Notas Não Importadas para o SPED é que serão Processadas."

        If MsgBox(vMensagem & vbCrLf & vbCrLf & "Confirma?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        Dim vChaveAcesso, vSerie, vNumero, vDataEmissao, vDataHoraExportacao, vDataHoraGravacao As String
        Dim vLinhaGerado, vLinhaIgnorados As Integer
        Dim tArrayVetor() As String

        DBRFD.ConnectionString = My.Settings.ConnectionStringDB2
        Command.Connection = DBRFD
        Dim vSQL As String = ""

        Try
            If DBRFD.State = ConnectionState.Closed Then DBRFD.Open()

            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count
            lblStatusProgressBar.Visible = True

            vLinhaGerado = 0
            vLinhaIgnorados = 0

            For vLinha As Integer = 0 To (DataGridView1.SelectedRows.Count - 1)

                lblStatusProgressBar.Value = vLinha + 1
                System.Windows.Forms.Application.DoEvents()

                vSerie = DataGridView1.SelectedRows(vLinha).Cells.Item("Serie").Value.ToString.Trim
                vNumero = DataGridView1.SelectedRows(vLinha).Cells.Item("NumeroNFE").Value.ToString.Trim
                vDataEmissao = DataGridView1.SelectedRows(vLinha).Cells.Item("DataEmissao").Value.ToString.Trim
                vChaveAcesso = DataGridView1.SelectedRows(vLinha).Cells.Item("ChaveAcessoNFE").Value.ToString.Trim
                vDataHoraExportacao = DataGridView1.SelectedRows(vLinha).Cells.Item("DataHoraImpSPED").Value.ToString.Trim
                vDataHoraGravacao = DataGridView1.SelectedRows(vLinha).Cells.Item("DataHoraGravacao").Value.ToString.Trim


                'SO GERA TICKET PARA ARQUIVOS QUE NAO FORAM EXPORTADOS
                Dim vARQUIVO_FOI_EXPORTADO As Boolean = False

                'SOMENTE APROVEITA O XML QUE SERA PROCESSADO 
                If Format(CDate(vDataHoraGravacao), "yyyy/MM/dd HH:mm:ss") < Format(CDate(DatalimiteTicketTSPED), "yyyy/MM/dd HH:mm:ss") And vDataHoraExportacao.Trim.Length = 0 Then
                    vARQUIVO_FOI_EXPORTADO = True
                End If

                ' vARQUIVO_FOI_EXPORTADO ends True when a ticket is to be queued. A row that
                ' passed the date test is queued only if no ticket for its access key is already
                ' in RFDTICKETTSPED.
                If vARQUIVO_FOI_EXPORTADO = True Then

                    Dim vNumeroTicket As String = ""
                    Dim vNumeroTicketFilaProcessamento As String

                    'EVITAR COLOCAR COLOCAR EM FILA DE PROCESSAMENTO ARQUIVO QUE JA SE ENCONTRA NA FILA NA TABELA RFDTICKETTSPED
                    vNumeroTicketFilaProcessamento = TSPED.RetornaNumeroTicketGerado(My.Settings.ConnectionStringDB2, Me.Identificacao, vChaveAcesso, vNumeroTicket)

                    ' The returned text is pipe-delimited. Val of its first field is 0 when no
                    ' ticket exists, and also when that field is empty or not numeric.
                    tArrayVetor = vNumeroTicketFilaProcessamento.Trim.Split("|"c)
                    If Val(tArrayVetor(0)) <> 0 Then vARQUIVO_FOI_EXPORTADO = False

                End If

                If vARQUIVO_FOI_EXPORTADO = True Then

                    ' In the 44-digit access key, positions 21–22 hold the document model, e.g.
                    ' "55" for NF-e. The movement date comes from the invoice's emission date; the
                    ' client's Identificacao is sent as the issuer, not the grid's CNPJCPFEmitente column.
                    vSQL = "EXEC PrRFDTurboSpedTicket @Funcao = 'A', @TipoArquivo = ?, @COD_MOD = ?, @IND_OPER = ?, @Centralizador = ?, @CaixaEntrada = ?," &
                           " @DataMovimento = ?, @NroFabricacao = NULL, @SeqRecepcao = NULL, @CNPJCPFEmitente = ?, @Serie = ?, @Numero = ?, @ChaveAcessoDOC = ?"
                    Command.Parameters.Clear()
                    Command.Parameters.AddWithValue("@TipoArquivo", "NFE")
                    Command.Parameters.AddWithValue("@COD_MOD", Mid(vChaveAcesso, 21, 2))
                    Command.Parameters.AddWithValue("@IND_OPER", IIf(DataGridView1.SelectedRows(vLinha).Cells.Item("EntradaSaida").Value.ToString.Trim = "E", "0", "1"))
                    Command.Parameters.AddWithValue("@Centralizador", My.Settings.IDCentralizador)
                    Command.Parameters.AddWithValue("@CaixaEntrada", Me.Identificacao)
                    Command.Parameters.AddWithValue("@DataMovimento", Format(CDate(vDataEmissao), "yyyy/MM/dd"))
                    Command.Parameters.AddWithValue("@CNPJCPFEmitente", Me.Identificacao)
                    Command.Parameters.AddWithValue("@Serie", vSerie.Trim)
                    Command.Parameters.AddWithValue("@Numero", vNumero)
                    Command.Parameters.AddWithValue("@ChaveAcessoDOC", vChaveAcesso)

                    Command.CommandText = vSQL
                    Command.ExecuteNonQuery()

                    vLinhaGerado += 1

                Else
                    vLinhaIgnorados += 1
                End If

                ' Pauses five seconds after every row, queued or ignored, and blocks the UI thread
                ' meanwhile. For example, 20 selected rows take at least 100 seconds.
                Threading.Thread.Sleep(5000)
            Next

            vMensagem = "Processado Concluido Com Sucesso: " & vbCrLf
            vMensagem = vMensagem & vbCrLf & " -> Registros Gerados: " & vLinhaGerado
            vMensagem = vMensagem & vbCrLf & " -> Registros Ignorados: " & vLinhaIgnorados

            MsgBox(vMensagem, MsgBoxStyle.Information, "MENSAGEM")

        Catch err As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & err.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DBRFD.State = ConnectionState.Open Then DBRFD.Close()
            lblStatusProgressBar.Visible = False
        End Try

    End Sub

End Class
