' Provides two button handlers for frmNFC, each working through the rows selected in DataGridView1
' with a progress bar. The first obtains a certificate, either through the public option or
' through RecuperaCertificadoProprioNoServidor. It then has TORROREXFuncoes.NFCEEVE query SEFAZ
' events for each access key and counts the rows that return a nonzero event code. The second
' checks user permission and the TSPED ticket status. It then runs PrRFDTurboSpedTicket for each
' row recorded before the ticket limit, not yet exported and not already queued. Both refuse to
' run against the history database and close their connection in Finally.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports HtmlAgilityPack
Imports System.Threading
Imports System.Web
Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmNFC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cell values are read by column name, so the grid must expose ChaveAcessoNFE,
    ''' CNPJCPFEmitente, Serie and NumeroNFE.
    ''' </summary>
    Private Sub btnBuscarEventosSefaz_Click(sender As Object, e As EventArgs) Handles btnBuscarEventosSefaz.Click

        Dim vchaveAcesso, cnpjEmitente, vSerie, vNumero As String
        Dim vCodigoEvento As Integer
        Dim Command As New OleDbCommand
        Dim DBRFD As New OleDbConnection
        Dim _certificado As X509Certificate2
        Dim msgDetalhes As String
        Dim vLinhasProcessadas As Integer

        Dim Ocorrencias As TORROREXFuncoes.NFCEEVE

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Fiscal Selecionada Para Visualização do XML", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Buscar Eventos/Ocorrencias para as NFC(s) Selecionadas? ", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then Exit Sub

        '###########################################################
        'CERTIFICADO SERA RECUPERADO INDEPENTENTE SE E ELE PROPRIO
        'OU UM CERTIFICADO PUBLICO
        ' ###########################################################

        _certificado = New X509Certificate2

        ' When GCD is "S", the public-certificate option is switched off in My.Settings. That
        ' forces the own-certificate branch below, and the "N" is also what
        ' NovaConsultarEventosXML receives later.
        If GCD = "S" Then
            My.Settings.OpcaoCertificadoPublico = "N"
        End If

        _certificado = Nothing

        If My.Settings.OpcaoCertificadoPublico = "S" Then
            Funcoes.RecuperaCertificadoPublicoTelveza(_certificado, "", My.Settings.ConnectionStringDB2)
        Else
            ' CERTIFICADO NO PADRAO NOVO VAI BUSCAR DO SERVIDOR ID*DATA*.PFX
            Try
                Dim vCodigoBandeira As String
                vCodigoBandeira = Mid(Identificacao, 1, 8)
                ' vCodigoBandeira is the first eight characters of Identificacao. Mid returns
                ' fewer characters if Identificacao is shorter.
                Funcoes.RecuperaCertificadoProprioNoServidor(GCD, _certificado, My.Settings.IDCentralizador, vCodigoBandeira, "", My.Settings.ConnectionStringDB2, Identificacao)

            Catch ex As Exception
                ' Without a certificate, no row can be queried, so the whole form is closed rather
                ' than only this action being aborted.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                Me.Close()
                Exit Sub
            End Try
        End If

        DBRFD.ConnectionString = My.Settings.ConnectionStringDB
        Command.Connection = DBRFD
        vchaveAcesso = ""

        Try
            Cursor = Cursors.WaitCursor
            If DBRFD.State = ConnectionState.Closed Then DBRFD.Open()

            ' Maximum equals the selection count, and Value runs from 1 to that count, so the bar
            ' never goes past its maximum.
            lblStatusProgressBar.Maximum = DataGridView1.SelectedRows.Count
            lblStatusProgressBar.Visible = True

            vLinhasProcessadas = 0
            vCodigoEvento = 0

            For vLinha As Integer = 0 To (DataGridView1.SelectedRows.Count - 1)

                lblStatusProgressBar.Value = vLinha + 1
                ' DoEvents lets the form repaint the progress bar between rows while the loop runs
                ' on the UI thread.
                System.Windows.Forms.Application.DoEvents()

                vchaveAcesso = DataGridView1.SelectedRows(vLinha).Cells.Item("ChaveAcessoNFE").Value.ToString.Trim
                cnpjEmitente = DataGridView1.SelectedRows(vLinha).Cells.Item("CNPJCPFEmitente").Value.ToString.Trim
                vSerie = DataGridView1.SelectedRows(vLinha).Cells.Item("Serie").Value.ToString.Trim
                vNumero = DataGridView1.SelectedRows(vLinha).Cells.Item("NumeroNFE").Value.ToString.Trim

                Try
                    'Ocorrencias
                    Ocorrencias = New TORROREXFuncoes.NFCEEVE(My.Settings.ConnectionStringDB, My.Settings.NotaFiscalSQL, Me.Identificacao)
                    ' A fresh NFCEEVE is built for each row. Only the first character of
                    ' cmbStatus.Text is passed as the status.
                    vCodigoEvento = Ocorrencias.NovaConsultarEventosXML(_certificado, My.Settings.OpcaoCertificadoPublico,
                                                                        cnpjEmitente, vSerie, vNumero, vchaveAcesso, Mid(cmbStatus.Text, 1, 1), _
                                                                        My.Settings.PathNFeWSDL, My.Settings.CertificadoSerial, My.Settings.leiauteConsSitNFe, My.Settings.PathNFeXML, My.Settings.ConnectionStringDB2, My.Settings.IDCentralizador, TSPED, "X")


                    ' Only a nonzero event code counts as a row whose events were found. Rows
                    ' returning 0 are neither counted nor reported separately.
                    If vCodigoEvento <> 0 Then
                        vLinhasProcessadas += 1
                    End If

                Catch ex As Exception
                    ' Answering Yes skips the failed row and moves to the next one. Answering No
                    ' throws, the outer Catch shows "Processo Interrompido", and Finally still
                    ' restores the cursor and closes the connection.
                    If MsgBox(ex.Message.Trim & vbCrLf & vbCrLf & "Deseja Continuar/Prosseguir ?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then
                        Throw New Exception("Processo Interrompido")
                    End If
                End Try

            Next

            msgDetalhes = ""

            ' The summary counts only rows with events. For example, 5 selected rows of which 2
            ' returned nonzero codes reports 2.
            If vLinhasProcessadas = 0 Then
                msgDetalhes = "Processamento Concluído! Nenhuma das NFCs Selecionadas Tiveram Eventos/Ocorrencias Registrados SEFAZ"
            Else
                msgDetalhes = "Processamento Concluído! Das das NFCs Selecionadas " & vLinhasProcessadas & " Tiveram Eventos/Ocorrencias Buscadas na SEFAZ"
            End If

            MsgBox(msgDetalhes, MsgBoxStyle.Exclamation, "MENSAGEM")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            Cursor = Cursors.Default
            If DBRFD.State = ConnectionState.Open Then DBRFD.Close()
            lblStatusProgressBar.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Order of guards: screen permission first, then the history database, then an empty
    ''' selection, then the client's ticket status, then user confirmation. Any failed guard exits
    ''' before a connection is opened.
    ''' </summary>
    Private Sub btnGerarTicketTSPED_Click(sender As Object, e As EventArgs) Handles btnGerarTicketTSPED.Click

        Dim Command As New OleDbCommand
        Dim DBRFD As New OleDbConnection
        Dim vMensagem, StatusTicketTSPED, DatalimiteTicketTSPED, vErroRetorno As String
        Dim TSPED As TORROREXFuncoes.TSPED
        Dim Security As TORROREXFuncoes.Seguranca

        Try
            Security = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            ' sender is passed so TelaAutorizada can decide access for this specific button under
            ' the user's profile.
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

        ' The results are read back from StatusTicketTSPED and DatalimiteTicketTSPED. Only status
        ' "A" lets generation continue, and the limit becomes the cutoff in the per-row date test.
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

        ' Tickets are written through ConnectionStringDB2, while the event search above uses
        ' ConnectionStringDB.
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
                    ' Both dates are formatted as zero-padded "yyyy/MM/dd HH:mm:ss" strings, so
                    ' the string comparison orders them chronologically. On the same day, a row
                    ' written at 09:05:00 compares below a limit of 10:00:00 and passes, provided
                    ' DataHoraImpSPED is blank. CDate throws if either value is empty or
                    ' unparsable, and the outer Catch then ends the whole loop.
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

                    ' Only the first "|"-separated field of the lookup result is checked. Val
                    ' turns an empty or non-numeric field into 0, which means no existing ticket,
                    ' so the row stays queued.
                    tArrayVetor = vNumeroTicketFilaProcessamento.Trim.Split("|"c)
                    If Val(tArrayVetor(0)) <> 0 Then vARQUIVO_FOI_EXPORTADO = False

                End If

                If vARQUIVO_FOI_EXPORTADO = True Then

                    ' Each value goes through Funcoes.aspas before being concatenated into the
                    ' EXEC text. The procedure runs with @Funcao 'A' and fixed values "NFC" and
                    ' IND_OPER "1".
                    vSQL = "EXEC PrRFDTurboSpedTicket "
                    vSQL += " @Funcao = 'A',"

                    vSQL += " @TipoArquivo = " & Funcoes.aspas("NFC") & ","
                    ' In the 44-digit NF-e access key, characters 21–22 hold the document model,
                    ' which is sent as COD_MOD.
                    vSQL += " @COD_MOD = " & Funcoes.aspas(Mid(vChaveAcesso, 21, 2)) & ","
                    vSQL += " @IND_OPER = " & Funcoes.aspas("1") & ","

                    vSQL += " @Centralizador = " & Funcoes.aspas(My.Settings.IDCentralizador) & ","
                    vSQL += " @CaixaEntrada = " & Funcoes.aspas(Me.Identificacao) & ","
                    vSQL += " @DataMovimento = " & Funcoes.aspas(Format(CDate(vDataEmissao), "yyyy/MM/dd")) & ","
                    vSQL += " @NroFabricacao = NULL,"
                    vSQL += " @SeqRecepcao = NULL,"
                    ' Identificacao is sent both as the inbox (@CaixaEntrada) and as the emitter
                    ' (@CNPJCPFEmitente). The grid's emitter column is not read here.
                    vSQL += " @CNPJCPFEmitente = " & Funcoes.aspas(Me.Identificacao) & ","
                    vSQL += " @Serie = " & Funcoes.aspas(vSerie.Trim) & ","
                    vSQL += " @Numero = " & Funcoes.aspas(vNumero) & ","
                    vSQL += " @ChaveAcessoDOC = " & Funcoes.aspas(vChaveAcesso)

                    Command.CommandText = vSQL
                    ' Each queued row is a separate call. If one call raises an OleDbException,
                    ' the loop stops, but tickets already inserted for earlier rows remain.
                    Command.ExecuteNonQuery()

                    vLinhaGerado += 1

                Else
                    ' Ignored rows are those outside the date or export test and those already
                    ' holding a ticket.
                    vLinhaIgnorados += 1
                End If

                ' Every row, whether queued or ignored, waits five seconds on the UI thread. Ten
                ' selected rows therefore take at least 50 seconds, and DoEvents only runs at the
                ' top of each pass.
                Thread.Sleep(5000)
            Next

            vMensagem = "Processado Concluido Com Sucesso: " & vbCrLf
            vMensagem = vMensagem & vbCrLf & " -> Registros Gerados: " & vLinhaGerado
            vMensagem = vMensagem & vbCrLf & " -> Registros Ignorados: " & vLinhaIgnorados

            MsgBox(vMensagem, MsgBoxStyle.Information, "MENSAGEM")

        Catch err As OleDbException
            ' Database errors are caught before the general handler so they are labelled as
            ' database warnings.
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
