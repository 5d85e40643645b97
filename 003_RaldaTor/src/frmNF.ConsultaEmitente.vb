' Partial code of the frmNF form covering two actions on NF-e rows. The first queries the SEFAZ
' taxpayer registry for the issuer of each selected grid row and stores the returned XML and
' status codes back into RFDNFE. The second sends the delivery-failure event, tpEvento 110192, or
' its cancellation, through a panel whose controls are reset, validated and then read when the
' event is built. Both actions rely on the shared Identificacao value as the inbox filter and
' issuing identity, and both are blocked on the historical database. After a registry query the
' form refreshes the grid, and after a delivery-failure send the panel is hidden again.
Imports TORROREXFuncoes
Imports System.Security.Cryptography.X509Certificates
Imports WFM = System.Windows.Forms
Imports System.Data.OleDb
Partial Public Class frmNF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Processes every selected row in DataGridView1. A row is skipped by jumping to Proximo
    ''' whenever a check fails, and only rows that reach the web-service stage add to
    ''' totalconsultados. The Finally block always restores the UI and reloads the grid, even after
    ''' an interruption.
    ''' </summary>
    Private Sub btnConsultaEmitente_Click(sender As Object, e As EventArgs) Handles btnConsultaEmitente.Click
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Me.DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Fiscal Selecionada Para Visualização do XML", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Consultar Emitente(s) das NFE(s) Selecionada(s)? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ' One connection is reused for the whole loop. It is reopened per row if something closed
        ' it and is closed once in Finally.
        Dim conndestino As New OleDbConnection
        Dim cmdDestino As New OleDbCommand
        Dim msg As String = ""
        Dim msgErrWebService As String = ""

        conndestino.ConnectionString = My.Settings.ConnectionStringDB
        cmdDestino.Connection = conndestino
        ' Set when any row belongs to a UF without the registry service. The list is reported once
        ' after the loop instead of once per row.
        Dim NotNFeNaoConsultada As Boolean = False
        Try
            Me.Cursor = WFM.Cursors.WaitCursor
            If conndestino.State = ConnectionState.Closed Then conndestino.Open()
            Me.lblStatusProgressBar.Maximum = Me.DataGridView1.SelectedRows.Count
            Me.lblStatusProgressBar.Visible = True
            ' The grid is disabled so SelectedRows cannot change while it is indexed by i, because
            ' DoEvents below lets user input through to keep the progress bar repainting.
            Me.DataGridView1.Enabled = False
            Dim totalconsultados As Int32 = 0
            For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1
                Me.lblStatusProgressBar.Value = i + 1
                Application.DoEvents()
                Try
                    Dim Tabela As String = ""
                    ' GoTo Proximo jumps past the counter increment, so skipped rows are not
                    ' counted as consulted.
                    If Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim.Length = 0 Then
                        MsgBox("Informe uma Chave de Acesso da DANFE para a Consulta", MsgBoxStyle.Information, "MENSAGEM")
                        GoTo Proximo
                    End If
                    ' An NF-e access key is always 44 digits. Any other length is rejected before
                    ' the model check below.
                    If Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim.Length <> 44 Then
                        MsgBox("Chave de Acesso da DANFE Inválida", MsgBoxStyle.Information, "MENSAGEM")
                        GoTo Proximo
                    End If
                    ' This is a substring test on the pipe-joined list, not an exact match per UF.
                    ' An empty UF value is contained in any string, so it also lands here.
                    If "AL|AP|DF|ES|MG|PA|PI|RJ|RO|RR|SE|TO".Contains(Me.DataGridView1.SelectedRows(i).Cells("UF").Value.ToString.Trim) Then
                        NotNFeNaoConsultada = True
                        GoTo Proximo
                    End If
                    ' Characters 21–22 of the access key hold the document model. Only model 55
                    ' (NF-e) is queried.
                    If Mid(Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim, 21, 2) = "55" Then
                        Tabela = "NFE"
                    Else
                        MsgBox("Chave de Acesso Não Esta em Um Formatdo de NFE.", MsgBoxStyle.Information, "MENSAGEM")
                        GoTo Proximo
                    End If
                    Dim CNPJCPFEmitente As String
                    Dim CodMun As String = Funcoes.CodigoUFCodigo(Me.DataGridView1.SelectedRows(i).Cells("UF").Value.ToString.Trim)
                    CNPJCPFEmitente = Me.DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                    Dim objNFeConsulta As New NFE
                    Try
                        If conndestino.State = ConnectionState.Closed Then conndestino.Open()
                        Dim IEEmitente As String = ""
                        Dim UltimoSequencial As String = ""
                        ' Takes the highest SeqRecepcao (0 if none) and the lowest IEEmitente for
                        ' this key in this inbox. Only the first UFEmitente group is read. OleDb
                        ' binds the ? markers by position, so the parameter names below are
                        ' ignored and only their order matters.
                        msg = "select UFEmitente, UltimoSequencial = isnull(max(SeqRecepcao),0), IEEmitente = min(IEEmitente)"
                        msg += " from RFDNFE with (nolock)"
                        msg += " where ChaveAcessoNFE = ?"
                        msg += " and CaixaEntrada = ?"
                        msg += " group by UFEmitente"
                        cmdDestino.CommandText = msg
                        cmdDestino.Parameters.Clear()
                        cmdDestino.Parameters.AddWithValue("@ChaveAcessoNFE", Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim)
                        cmdDestino.Parameters.AddWithValue("@CaixaEntrada", Identificacao)
                        ' The reader must be closed before cmdDestino is reused for the UPDATE
                        ' further down.
                        Dim registro As OleDbDataReader = cmdDestino.ExecuteReader
                        If registro.Read Then
                            UltimoSequencial = registro.Item("UltimoSequencial").ToString.Trim
                            IEEmitente = registro.Item("IEEmitente").ToString.Trim
                        End If
                        registro.Close()
                        ' An empty IE means no RFDNFE row was found, or the row has no state
                        ' registration, so there is nothing to pass to the query.
                        If IEEmitente.Trim.Length = 0 Then
                            MsgBox("XML Consultado Não se Encontra na Base de Dados do ZALSALIX", MsgBoxStyle.Information, "MENSAGEM")
                            GoTo Proximo
                        End If
                        With objNFeConsulta
                            ' In the NF-e schema, environment "1" is production.
                            .Ambiente = "1"
                            .CertificadoSerial = MySettingsCertificadoSerial.Trim
                            .VersaoDados = MySettingsleiauteConsultaCadastro
                            ' The response file name must match the path loaded after the call,
                            ' because the stored XML is read back from disk rather than from the
                            ' NFE object.
                            .NomeDadosXML = MySettingsPathNFeXML + "\ConsultaCAD-ped.XML"
                            .NomeRespostaXML = MySettingsPathNFeXML + "\ConsultaCAD-rec.XML"
                            .UF = CodMun
                            .CNPJDestinatario = Me.DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                            .IE = IEEmitente
                            .ExecutaWebServicesConsultaCAD(MySettingsIDCentralizador, Identificacao, Me.DataGridView1.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim, IEEmitente, Me.DataGridView1.SelectedRows(i).Cells("UF").Value.ToString.Trim, OpcaoCertificadoPublico, MySettingsPathNFeXML)
                            ' After the call, an empty EnderecoURL means no endpoint was resolved
                            ' for the issuer's UF.
                            If .EnderecoURL.Trim.Length = 0 Then
                                MsgBox("ATENÇÃO: UF do Emitente Ainda Não Disponibiliza Consulta Via Web Services.", MsgBoxStyle.Information, "MENSAGEM")
                                GoTo Proximo
                            End If
                            ' Only codes 111 and 112 carry registry data. In the registry service,
                            ' 112 means more than one registration matched. Any other code is
                            ' shown with its message and the row is skipped.
                            If .CodigoResposta <> "111" And .CodigoResposta <> "112" Then
                                msgErrWebService = ""
                                msgErrWebService += "Codigo: " + .CodigoResposta + vbNewLine
                                msgErrWebService += "Mensagem: " + .MensagemResposta + vbNewLine
                                MsgBox(msgErrWebService, MsgBoxStyle.Information, "MENSAGEM")
                                GoTo Proximo
                            End If
                            Dim Situacao As String = ""
                            Dim SituacaoRFB As String = ""
                            ' Any cSit other than "0" or "1" leaves Situacao empty, and that later
                            ' stops the UPDATE for this row.
                            If .cSit = "0" Then
                                Situacao = .cSit + "-Não Habilitado"
                            ElseIf .cSit = "1" Then
                                Situacao = .cSit + "-Habilitado"
                            End If
                            ' indCredNFe values outside 0–4 leave SituacaoRFB empty, so an empty
                            ' string is stored in the indCredNFe column.
                            If .indCredNFe = "0" Then
                                SituacaoRFB = .indCredNFe + "-Não credenciado para emissão da NF-e"
                            ElseIf .indCredNFe = "1" Then
                                SituacaoRFB = .indCredNFe + "-Credenciado para emissão da NF-e"
                            ElseIf .indCredNFe = "2" Then
                                SituacaoRFB = .indCredNFe + "-Credenciado com obrigatoriedade para todas operações"
                            ElseIf .indCredNFe = "3" Then
                                SituacaoRFB = .indCredNFe + "-Credenciado com obrigatoriedade parcial"
                            ElseIf .indCredNFe = "4" Then
                                SituacaoRFB = .indCredNFe + "-SEFAZ Consultada não fornece a informação"
                            End If
                            If .CodigoResposta = "112" Then
                                ' Val compares the registrations numerically, so "0123" and "123"
                                ' count as the same. This only warns; the row is still saved.
                                If Val(.IE) <> Val(IEEmitente) Then
                                    msgErrWebService = "ATENÇÃO: Multipas Inscrições Estaduais Retornadas. Verifique no botão do XML se houve retorno para a Inscrição Estadual constante no XML."
                                    MsgBox(msgErrWebService, MsgBoxStyle.Exclamation, "MENSAGEM")
                                End If
                            End If

                            ' The loaded XML is also kept in the form field CadEmitXMLInnerXml,
                            ' which is then bound as the first UPDATE parameter.
                            Dim xmlretornado = New Xml.XmlDocument()
                            xmlretornado.Load(MySettingsPathNFeXML + "\ConsultaCAD-rec.XML")

                            Me.CadEmitXMLInnerXml = xmlretornado.InnerXml.Trim
                            ' Rows whose cSit was not recognised keep their RFDNFE values
                            ' unchanged.
                            If Situacao.ToString.Trim.Length = 0 Or (.CodigoResposta <> "111" And .CodigoResposta <> "112") Then
                                GoTo Proximo
                            End If
                            msg = ""
                            msg = "update RFDNFE set "
                            msg += "ConsultaCadEmitXML = ?,"
                            msg += "cSit = ?,"
                            msg += "indCredNFe = ?,"
                            msg += "DataHoraConsultaConsultaCadEmit = Getdate()"
                            msg += " where ChaveAcessoNFE = ?"
                            msg += " and CaixaEntrada = ?"
                            ' Targets only the latest reception of the key. For example,
                            ' UltimoSequencial "3" appends " and SeqRecepcao = 3".
                            msg = msg & " and SeqRecepcao = " & Val(UltimoSequencial)
                            cmdDestino.CommandText = msg
                            cmdDestino.Parameters.Clear()
                            ' The parameters must follow the ? order in msg: XML, cSit,
                            ' indCredNFe, key, inbox.
                            cmdDestino.Parameters.AddWithValue("@ConsultaCadEmitXML", Me.CadEmitXMLInnerXml.Trim)
                            ' Mid keeps only the leading digit. For example, "1-Habilitado" is
                            ' stored as "1".
                            cmdDestino.Parameters.AddWithValue("@cSit", Mid(Situacao.ToString.Trim, 1, 1))
                            cmdDestino.Parameters.AddWithValue("@indCredNFe", Mid(SituacaoRFB.ToString.Trim, 1, 1))
                            cmdDestino.Parameters.AddWithValue("@ChaveAcessoNFE", Me.DataGridView1.SelectedRows(i).Cells("ChaveAcessoNFE").Value.ToString.Trim)
                            cmdDestino.Parameters.AddWithValue("@CaixaEntrada", Identificacao)
                            cmdDestino.ExecuteNonQuery()
                        End With
                    Catch ex As Exception
                        ' A failure in the query or the update is shown here and then falls
                        ' through to the counter, so that row is still counted.
                        MsgBox("MENSAGEM DE ERRO DA SEFAZ AO CONSULTAR O CADASTRO DE EMITENTE:" + vbNewLine + ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM RETORNO DA SEFAZ")
                    End Try
                    ' Both branches amount to adding one to the count.
                    If totalconsultados <> 0 Then
                        totalconsultados = totalconsultados + 1
                    Else
                        totalconsultados = 1
                    End If
' Label inside the per-row Try, so every GoTo above continues with the next selected row.
Proximo:
                Catch ex As Exception
                    ' Answering No throws. The outer Catch shows "Processo Interrompido", and
                    ' Finally still restores the UI and refreshes the grid.
                    If MsgBox(ex.Message.Trim + vbNewLine + vbNewLine + "Deseja Continuar/Prosseguir ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                        Throw New Exception("Processo Interrompido")
                    End If
                End Try
            Next
            ' A total of zero happens when every selected row was skipped before reaching SEFAZ.
            If totalconsultados = 0 Then
                msgErrWebService = "Neste momento a SEFAZ não retornou nenhuma observação."
            Else
                msgErrWebService = "Processamento Concluído! Das das NFEs Selecionadas " & totalconsultados & " Tiveram Emitentes Consultados na SEFAZ."
            End If
            MsgBox(msgErrWebService, MsgBoxStyle.Exclamation, "MENSAGEM")
            If NotNFeNaoConsultada = True Then
                msgErrWebService = "Houveram Notas da(s) UF(s) Abaixo, Não Consultadas por Não Possuirem este Serviço de Consulta:" + vbNewLine + vbNewLine + "AL, AP, DF, ES, MG, PA, PI, RJ, RO, RR, SE, TO"
                MsgBox(msgErrWebService, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            ' Runs on normal completion, on interruption and after the Exit Sub in the Catch
            ' above.
            Me.Cursor = Cursors.Default
            If conndestino.State = ConnectionState.Open Then conndestino.Close()
            Me.lblStatusProgressBar.Visible = False
            Me.DataGridView1.Enabled = True
            Me.btnRefresh_Click(sender, e)
        End Try
    End Sub

    ''' <summary>
    ''' Only prepares and shows the event panel at a fixed position; sending happens from
    ''' btnEnviarEventoInsucessoEntrega.
    ''' </summary>
    Private Sub btnInsucessoEntrega_Click(sender As Object, e As EventArgs) Handles btnInsucessoEntrega.Click
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If Me.DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Fiscal Selecionada!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        LimpaGrupoEventoInsucessoEntrega()

        Me.grpEventoInsucessoEntrega.Visible = True
        Me.grpEventoInsucessoEntrega.Location = New Point(180, 40)
    End Sub

    ''' <summary>
    ''' The event to cancel is taken from the first selected row of DataGridEventos. It must be of
    ''' type 110192, which is the delivery-failure event sent by EnviarEventoInsucessoEntrega.
    ''' </summary>
    Private Sub btnCancelamentoInsucessoEntrega_Click(sender As Object, e As EventArgs) Handles btnCancelamentoInsucessoEntrega.Click
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma Nota Fiscal Selecionada!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If DataGridEventos.SelectedRows.Count = 0 Then
            MsgBox("Selecione um Evento de Insucesso na Entrega, enviado anteriormente, para poder Cancelar!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If DataGridEventos.SelectedRows(0).Cells("tpEvento").Value.ToString.Trim() <> "110192" Then
            MsgBox("O Evento selecionado não se trata de um Evento de Insucesso na Entrega!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja realmente enviar o Evento de Cancelamento do Insucesso na Entrega selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' A False result stops here without the success message.
        If EnviarEventoCancelamentoInsucessoEntrega() = False Then
            Exit Sub
        End If

        MsgBox("Evento enviado com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
    End Sub

    Private Sub btnCancelarEnvioEventoInsucessoEntrega_Click(sender As Object, e As EventArgs) Handles btnCancelarEnvioEventoInsucessoEntrega.Click
        LimpaGrupoEventoInsucessoEntrega()

        Me.grpEventoInsucessoEntrega.Visible = False
    End Sub

    ''' <summary>
    ''' Validation runs first so that no event is transmitted with incomplete panel data. On success
    ''' the panel is hidden and reset for the next use.
    ''' </summary>
    Private Sub btnEnviarEventoInsucessoEntrega_Click(sender As Object, e As EventArgs) Handles btnEnviarEventoInsucessoEntrega.Click
        If ValidarEventoInsucessoEntrega() = False Then
            Exit Sub
        End If

        If EnviarEventoInsucessoEntrega() = False Then
            Exit Sub
        End If

        MsgBox("Evento enviado com sucesso!", MsgBoxStyle.Information, "MENSAGEM")

        btnCancelarEnvioEventoInsucessoEntrega_Click(sender, e)
        LimpaGrupoEventoInsucessoEntrega()
    End Sub

    ''' <summary>
    ''' The default time is five minutes before now, which passes the five-minute rule in
    ''' ValidarEventoInsucessoEntrega. Setting SelectedIndex to 0 can raise
    ''' cmbMotivoInsucessoEntrega_SelectedIndexChanged, which sets the justification box state for
    ''' the first reason.
    ''' </summary>
    Public Sub LimpaGrupoEventoInsucessoEntrega()
        Me.nudTentativaEntrega.Value = 1
        Me.dtpDataHoraTentativaEntrega.Value = DateAdd(DateInterval.Minute, -5, Date.Now())
        Me.cmbMotivoInsucessoEntrega.SelectedIndex = 0
        Me.txtJustificativaMotivoInsucessoEntrega.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Shows a message for the first failed rule and returns False. An unexpected exception also
    ''' returns False, but with no message.
    ''' </summary>
    Public Function ValidarEventoInsucessoEntrega() As Boolean
        Try
            If Me.nudTentativaEntrega.Value <= 0 Then
                MsgBox("Número da tentativa de entrega que não teve sucesso não informado!", MsgBoxStyle.Exclamation, "MENSAGEM")

                Return (False)
            End If

            ' DateDiff counts whole minute boundaries between the two times. For example, an
            ' attempt at 10:00 checked at 10:04 gives 4 and is rejected. A future time gives a
            ' negative value and is rejected too.
            If DateDiff(DateInterval.Minute, Me.dtpDataHoraTentativaEntrega.Value, Date.Now()) < 5 Then
                MsgBox("A Data/Hora da Tentativa de Entrega deve ser no mínimo 5 minutos inferior ao Horário Atual!", MsgBoxStyle.Exclamation, "MENSAGEM")

                Return (False)
            End If

            ' Reason "4" is the only one that needs a justification, which must have at least 25
            ' characters after trimming.
            If Me.cmbMotivoInsucessoEntrega.SelectedValue = "4" Then
                If Me.txtJustificativaMotivoInsucessoEntrega.Text.Trim().Length < 25 Then
                    MsgBox("Justificativa do motivo do insucesso deve possuir no mínimo 25 caracteres!", MsgBoxStyle.Exclamation, "MENSAGEM")

                    Return (False)
                End If
            End If

            Return (True)

        Catch ex As Exception
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Builds and transmits the delivery-failure event for the NF-e whose number and key are in
    ''' txtNumeroNFE and txtChaveAcessoNFE. The caller reads the Boolean result, and every failure
    ''' is reported here before False is returned.
    ''' </summary>
    Public Function EnviarEventoInsucessoEntrega() As Boolean
        Try
            Dim objNFEntrada = New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, "S", Identificacao)

            Const xMotivo As String = "Insucesso na Entrega da NF-e"
            Dim tpEvento As String = "110192"
            Dim x509Certificate2 As New X509Certificate2()
            Dim msg As String = ""

            Try
                ' The first eight characters of Identificacao are passed as EmpFil to the
                ' certificate lookup. The same x509Certificate2 instance is later handed to
                ' TransmitirEvento.
                Dim EmpFil As String = Mid(Identificacao, 1, 8)
                Funcoes.RecuperaCertificadoProprioNoServidor(GCD, x509Certificate2, My.Settings.IDCentralizador, EmpFil, "", My.Settings.ConnectionStringDB2, Identificacao)
            Catch ex As Exception
                ' Re-thrown with the same message so the outer Catch reports it as a certificate
                ' error and returns False.
                Throw New Exception(ex.Message)
            End Try

            Dim vAmb As String = ""
            Dim pathEnvEventoWSDL As String = ""
            Dim pathRetEventoWSDL As String = ""
            Dim cOrgao As String = ""
            ' The four empty locals are passed here and then used as the environment, the WSDL
            ' paths and the issuing authority in TransmitirEvento.
            objNFEntrada.DefineParametrosVersaoWebServiceManifestacao(vAmb, pathEnvEventoWSDL, pathRetEventoWSDL, cOrgao)

            ' DateTime.ToString() without a format uses the current culture's date and time
            ' pattern.
            Dim dhTentativaEntrega As String = Me.dtpDataHoraTentativaEntrega.Value.ToString()
            Dim nTentativa As String = Me.nudTentativaEntrega.Value.ToString()
            Dim cMotivo As String = Me.cmbMotivoInsucessoEntrega.SelectedValue
            Dim xJustMotivo As String = Me.txtJustificativaMotivoInsucessoEntrega.Text.Trim()

            Dim nNF As String = Me.txtNumeroNFE.Text.Trim()
            Dim ChaveNFe As String = Me.txtChaveAcessoNFE.Text.Trim()

            Dim objNFEntradaEventoOperacao As New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, "S", Identificacao)
            objNFEntradaEventoOperacao.tpEvento = tpEvento

            ' The sequence number counts this event type's events in statuses "135" and "573",
            ' plus one. For example, counts of 1 and 0 give nSeqEvento 2.
            Dim nSeqEventoTotal As Integer
            nSeqEventoTotal = Val(objNFEntradaEventoOperacao.VerificaQtdeEventosNoStatus("135")) + Val(objNFEntradaEventoOperacao.VerificaQtdeEventosNoStatus("573"))

            Dim nSeqEvento As Integer
            nSeqEvento = nSeqEventoTotal + 1

            Try
                'Transmite o Evento de Insucesso na Entrega
                objNFEntrada.TransmitirEvento(Identificacao, "", vAmb, vUF, nNF.Trim(), ChaveNFe.Trim(), 0, "", 0, "", tpEvento, nSeqEvento.ToString(), xMotivo, "", My.Settings.PathNFeWSDL, My.Settings.PathNFeXML, pathRetEventoWSDL, pathEnvEventoWSDL, cOrgao, "", "", "", "", "", "", "", "", x509Certificate2, My.Settings.UsuarioLogin, "", "", msg, "ZALSALIX", dhTentativaEntrega, nTentativa, cMotivo, xJustMotivo)

            Catch ex As Exception
                ' Transmission errors include the access key in the message and return False
                ' without reaching the outer Catch.
                MsgBox("Erro ao Enviar o Evento de Insucesso na Entrega para a Chave de Acesso:  " + ChaveNFe.Trim() + vbCrLf + vbCrLf + ex.Message.Trim(), MsgBoxStyle.Exclamation, "MENSAGEM")
                Return (False)
            End Try

        Catch ex As Exception
            ' The cursor is reset because a failure can happen while a wait cursor is shown.
            Me.Cursor = Cursors.Default

            MsgBox("Erro ao Enviar o Evento de Insucesso na Entrega: " + ex.Message.Trim(), MsgBoxStyle.Critical, "MENSAGEM")

            Return (False)
        End Try

        Return (True)
    End Function

    ''' <summary>
    ''' Keeps the justification box usable only for reason "4" and clears it otherwise, so text left
    ''' from another reason is never sent.
    ''' </summary>
    Private Sub cmbMotivoInsucessoEntrega_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMotivoInsucessoEntrega.SelectedIndexChanged
        If Me.cmbMotivoInsucessoEntrega.SelectedValue.ToString = "4" Then
            Me.txtJustificativaMotivoInsucessoEntrega.Enabled = True
            Me.txtJustificativaMotivoInsucessoEntrega.Select()
        Else
            Me.txtJustificativaMotivoInsucessoEntrega.Enabled = False
            Me.txtJustificativaMotivoInsucessoEntrega.Text = String.Empty
        End If
    End Sub

End Class
