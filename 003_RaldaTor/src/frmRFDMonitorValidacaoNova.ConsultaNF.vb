' Validates an NF-e or CT-e access key, entered on the form or passed in by a silent-mode caller,
' by querying SEFAZ and filling the validation screen from the answer. Digits of the key give the
' document type, the UF and the emitter. A local lookup can mark the note as not generating SPED
' and stop there; otherwise the web service result fills the protocol, the message and the event
' grid. When the XML is not held locally, an optional Ciência da Operação manifestation is sent
' and the routine restarts at the Abre label. Later steps load items, save or run the non-regular
' operation, and the FIM section shows the stored response XML.
Partial Public Class frmRFDMonitorValidacaoNova
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The connection and command created here are reused by every query and update below. The Abre
    ''' label follows them, so a restart via GoTo Abre keeps the same objects and only reopens the
    ''' connection if it is closed.
    ''' </summary>
    Public Sub btnConsultaNF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultaNF.Click
        Dim oConnectionConsulta As New OleDb.OleDbConnection
        Dim oCommandConsulta As New OleDb.OleDbCommand
        oConnectionConsulta.ConnectionString = My.Settings.ConnectionStringDB
        oCommandConsulta.Connection = oConnectionConsulta
Abre:

        ' Each pass, including a restart through Abre, starts from a cleared screen. TipoXML and
        ' VirarStatusC are reset so nothing decided for a previous key carries over.
        LimparTela()
        TipoXML = ""
        VirarStatusC = False
        btnSalvaClassificacao.Enabled = False
        ' In silent mode, or when called from NF or CT-e viewing, a non-blank key supplied by the
        ' caller overrides whatever is in the text box.
        If ModoSilencioso = True Or OrigemChamada = "VisualizacaoNF" Or OrigemChamada = "Valida-CTE" Then
            If ModoSilenciosoChaveAcessoNFE.Trim.Length > 0 Then
                Me.txtChaveAcessoNFE.Text = ModoSilenciosoChaveAcessoNFE
            End If
        End If
        If Me.txtChaveAcessoNFE.Text.Trim.Length = 0 Then
            MsgBox("Informe uma Chave de Acesso da DANFE/DACTE para a Consulta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ' An access key is 44 characters. Blanks are checked above and length here, so a key
        ' reaching the model test is known to have 44 characters after trimming.
        If Me.txtChaveAcessoNFE.Text.Trim.Length <> 44 Then
            MsgBox("Chave de Acesso da DANFE/DACTE Inválida", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ' Characters 21-22 of the key hold the document model. For example, a key whose 21st and
        ' 22nd characters are "57" becomes CTE, and anything other than 55, 57 or 67 is rejected
        ' before any database or web call.
        If Mid(Me.txtChaveAcessoNFE.Text, 21, 2) = "55" Then
            TipoXML = "NFE"
        ElseIf Mid(Me.txtChaveAcessoNFE.Text, 21, 2) = "57" Then
            TipoXML = "CTE"
        ElseIf Mid(Me.txtChaveAcessoNFE.Text, 21, 2) = "67" Then
            TipoXML = "CTE"
        Else
            MsgBox("Chave de Acesso Não Esta em Um Formatdo de NFE ou CTE", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ChaveAcessoPesquisada = Me.txtChaveAcessoNFE.Text
        ' The first two characters are the numeric UF code, converted by Funcoes.CodigoUFCodigo.
        ' Characters 7-20 (14 of them) are the emitter CNPJ, which an explicit silent-mode CNPJ
        ' overrides.
        UF = Funcoes.CodigoUFCodigo(Me.txtChaveAcessoNFE.Text.Substring(0, 2))
        Me.txtCNPJCPFEmitente.Text = Mid(Me.txtChaveAcessoNFE.Text.Trim, 7, 14)
        If ModoSilenciosoCNPJEmitente.Trim.Length > 0 Then
            Me.txtCNPJCPFEmitente.Text = ModoSilenciosoCNPJEmitente
        End If

        ' When only the emitter registry lookup is wanted, the work is handed to the registry
        ' button handler. The method returns before any connection is opened or SEFAZ is queried.
        If Me.SomenteConsultaCadEmitente = True Then
            'in most cases a handler is called with 2 parameter
            'Moreover, for Windows Forms, those 2 parameters are (sender As System.Object, e As System.EventArgs)
            cmdConsultaCadastro_Click(cmdConsultaCadastro, e)
            Return
        End If
        Me.Cursor = Cursors.WaitCursor

        If MySettingsTSPED = "S" Then
            Dim sStatus As String = ""
            Dim sMensagem As String = ""
            Dim sRetorno() As String
            Dim sRetorno2() As String
            Dim sErro As String = ""

            Dim oTSPED As New TORROREXFuncoes.TSPED
            Dim sResultado As String = ""

            Dim sTicket As String = oTSPED.RetornaNumeroTicketGerado(My.Settings.ConnectionStringDB2, Identificacao, Me.txtChaveAcessoNFE.Text.Trim, sResultado)
            sRetorno = sTicket.Trim.Split("|")
            sRetorno2 = sResultado.Trim.Split("|")
        End If

        If oConnectionConsulta.State = ConnectionState.Closed Then
            oConnectionConsulta.Open()
        End If
        Dim sSQL As String
        Dim bExistePorFornecedor As Boolean = False

        ' Finds one item row of a note already recorded for this entry box and key with
        ' TipoEntrada 'X'. Its CFOP and emitter decide whether the note must be kept out of SPED.
        sSQL = "select top 1 n.CNPJCPFEmitente, i.CFOPItem"
        sSQL += " from TORROREXNota1 n (NOLOCK), TORROREXNota1Item i (NOLOCK)"
        sSQL += " where n.CaixaEntrada = ?"
        sSQL += " and n.ChaveAcessoNFE = ?"
        sSQL += " and n.TipoEntrada = 'X'"
        sSQL += " and n.CaixaEntrada = i.CaixaEntrada"
        sSQL += " and n.CNPJCPFEmitente = i.CNPJCPFEmitente"
        sSQL += " and n.Serie = i.Serie"
        sSQL += " and n.Numero = i.Numero"
        oCommandConsulta.CommandText = sSQL
        ' OleDb binds "?" placeholders by position, not by name, so the two AddWithValue calls
        ' must stay in the same order as the placeholders in the SQL.
        oCommandConsulta.Parameters.Clear()
        oCommandConsulta.Parameters.AddWithValue("@CaixaEntrada", Identificacao.Trim)
        oCommandConsulta.Parameters.AddWithValue("@ChaveAcessoNFE", Me.txtChaveAcessoNFE.Text)
        Dim oDataReader As OleDb.OleDbDataReader = oCommandConsulta.ExecuteReader
        If oDataReader.Read = True Then
            ' Compares the first CFOP character as a string. "1", "2" and "3" pass as entry CFOPs,
            ' while for example "5102" gives "5", which is greater than "3", so the note is not
            ' flagged.
            If Mid(oDataReader.Item("CFOPItem").ToString.Trim, 1, 1) <= "3" Then 'Verifica CFOP de entrada
                If oDataReader.Item("CNPJCPFEmitente").ToString.Trim <> Identificacao.Trim Then
                    bExistePorFornecedor = True
                End If
            End If
        End If
        oDataReader.Close()
        ' A note found with an entry CFOP and an emitter other than this entry box is stamped
        ' NAO_GERA_SPED with its import time cleared. The user is told validation cannot go on,
        ' and the method ends after resetting the cursor and closing the connection.
        If bExistePorFornecedor = True Then
            sSQL = "update TORROREXNota1  set "
            sSQL += "DataHoraImpSPED" & vbTab & "= NULL,"
            sSQL += "UsuarioImpSPED" & vbTab & "= 'NAO_GERA_SPED'"
            sSQL += " where CaixaEntrada = ?"
            sSQL += " and ChaveAcessoNFE = ?"
            oCommandConsulta.CommandText = sSQL
            oCommandConsulta.Parameters.Clear()
            oCommandConsulta.Parameters.AddWithValue("@CaixaEntrada", Identificacao.Trim)
            oCommandConsulta.Parameters.AddWithValue("@ChaveAcessoNFE", Me.txtChaveAcessoNFE.Text)
            oCommandConsulta.ExecuteNonQuery()
            MsgBox("Nota NAO GERA SPED. Não é possível fazer a validação." _
                   , MsgBoxStyle.Information, "MENSAGEM")
            Me.Cursor = Cursors.Default
            oConnectionConsulta.Close()
            Exit Sub
        End If
        oCommandConsulta.Parameters.Clear()

        Dim oNFE As New TORROREXFuncoes.NFE
        oNFE.Ambiente = Ambiente
        oNFE.UF = UF
        oNFE.CertificadoSerial = MySettingsCertificadoSerial

        oNFE.ChaveAcessoNFE = Me.txtChaveAcessoNFE.Text.Trim
        oNFE.IE = ""

        ' The layout version field is forced to "4.00" on every call before being handed to oNFE
        ' as VersaoDados. It is later echoed into txtVersaoNFE.
        MySettingsleiauteConsSitNFe = "4.00"
        oNFE.VersaoDados = MySettingsleiauteConsSitNFe
        ' Fixed file names for the request and response XML. The response file is the one loaded
        ' into NfeXMLInnerXml and shown in the browser at FIM, so a failed call can leave an
        ' earlier response file in place.
        oNFE.NomeDadosXML = MySettingsPathNFeXML + "\ConsultaNFe-ped.XML"
        oNFE.NomeRespostaXML = MySettingsPathNFeXML + "\ConsultaNFe-rec.XML"
        Try
            '-----------------------------------------------------------------------------------------------------------------------------
            'Para Consulta de NFE 
            '-----------------------------------------------------------------------------------------------------------------------------
            Try
                If TipoXML = "NFE" Then
                    ' An A3 certificate without the public-certificate option calls the web
                    ' service directly with oCertificadoConsulta. Every other case goes through
                    ' the centralized consultation identified by IDCentralizador and this entry
                    ' box.
                    If Me.RetornaTipoCertificado = "A3" And _
                        OpcaoCertificadoPublico = "N" Then
                        oNFE.NFEExecutaWebServices(My.Settings.ConnectionStringDB2, TORROREXFuncoes.NFE.UrlWSDL.NfeConsulta, MySettingsPathNFeXML, oCertificadoConsulta)
                    Else
                        oNFE.ExecutaWebServicesConsultaNFE(My.Settings.IDCentralizador, Identificacao, Me.txtChaveAcessoNFE.Text, OpcaoCertificadoPublico, MySettingsPathNFeXML)
                    End If
                ElseIf TipoXML = "CTE" Then
                    If Me.RetornaTipoCertificado = "A3" And _
                      OpcaoCertificadoPublico = "N" Then
                        oNFE.CTEExecutaWebServices(MySettingsPathNFeWSDL, TORROREXFuncoes.NFE.UrlWSDL.NfeConsulta, MySettingsPathNFeXML, oCertificadoConsulta)
                    Else
                        oNFE.ExecutaWebServicesConsultaCTE(My.Settings.IDCentralizador, Identificacao, Me.txtChaveAcessoNFE.Text, OpcaoCertificadoPublico, MySettingsPathNFeXML)
                    End If
                End If
            Catch ex As Exception
                ' In the Responsabilidade modality a web service failure is swallowed and
                ' processing continues with whatever oNFE holds. In any other modality the error
                ' is rethrown to the outer Catch, which shows the message unless in silent mode.
                If Me.cmbModalidade.Text <> "Responsabilidade" Then
                    Throw New Exception(ex.Message)
                End If
            End Try

            Me.txtProtocoloSefaz.Text = oNFE.ProtocoloSefaz.Trim
            Me.txtMensagemResposta.Text = oNFE.CodigoResposta.Trim + "-" + _
                                          oNFE.MensagemResposta.Trim
            Me.txtDataHoraRecibo.Text = oNFE.DataHoraRecibo.Trim
            Me.txtDigVal.Text = oNFE.digVal.Trim
            ' The SEFAZ message box is written only when the response carries a message.
            If oNFE.MsgSefaz.Trim.Length <> 0 Then
                Me.txtMsgSefaz.Text = oNFE.CodMsgSefaz.Trim + "-" + _
                                      oNFE.MsgSefaz.Trim
            End If

            Me.txtVersaoNFE.Text = oNFE.VersaoDados

            ' Response code -01 in a non-Responsabilidade modality stops evaluation and jumps to
            ' FIM. Because the jump leaves the Try, the Finally block still resets the cursor and
            ' closes the connection. An HTTP 403 in the message adds a warning that the UF web
            ' service may be down.
            If oNFE.CodigoResposta.Trim = "-01" And Me.cmbModalidade.Text <> "Responsabilidade" Then
                If oNFE.MensagemResposta.Trim.IndexOf("HTTP 403") >= 0 Then
                    MsgBox("É Possível que o Webservice da UF da NFE Esteja Fora de Serviço. Verifique!!", MsgBoxStyle.Exclamation, "MENSAGEM")
                End If
                GoTo FIM
            Else
                ' These fields take CodigoResposta and MensagemResposta, not the separate
                ' CodMsgSefaz and MsgSefaz values shown in txtMsgSefaz.
                Me.CodMsgSefaz = oNFE.CodigoResposta
                Me.MsgSefaz = oNFE.MensagemResposta
            End If

            ' The status starts as "I" and becomes "V" only when the response is accepted below.
            ' Any returned event row is enough for acceptance, as is an empty or 731 code for a
            ' CT-e, or code 526 for an NF-e in the Responsabilidade modality.
            StatusConsultaNFe = "I"
            If oNFE.CodigoResposta.Trim = "100" Or _
              oNFE.CodigoResposta.Trim = "101" Or _
              oNFE.CodigoResposta.Trim = "150" Or _
              oNFE.CodigoResposta.Trim = "151" Or _
              oNFE.CodigoResposta.Trim = "155" Or _
              oNFE.CodigoResposta.Trim = "656" Or _
              oNFE.TabelaEventos.Rows.Count <> 0 Or _
              (TipoXML = "CTE" And (oNFE.CodigoResposta.Trim = "" Or oNFE.CodigoResposta.Trim = "731")) Or _
              TipoXML = "NFE" And oNFE.CodigoResposta.Trim = "526" And Me.cmbModalidade.Text = "Responsabilidade" Then


                StatusConsultaNFe = "V" 'Status do XML Autorizado
                Dim oDataSetEvento As New DataSet
                ' Wraps the returned event table in a DataSet for PopulaGridEventos.
                ' DataSet.Tables.Add throws if the table already belongs to another DataSet.
                oDataSetEvento.Tables.Add(oNFE.TabelaEventos)
                Dim oNFEEVE As New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, _
                                                     My.Settings.ConnectionStringDB, _
                                                     My.Settings.NotaFiscalSQL, _
                                                     Identificacao)
                oNFEEVE.ChaveAcessoNFE = Me.txtChaveAcessoNFE.Text.Trim
                oNFEEVE.PopulaGridEventos(Me.DataGridEventos, _
                                          oDataSetEvento, _
                                          "", _
                                          "", _
                                          TipoXML)
                ' Grid formatting is applied only when PopulaGridEventos produced columns.
                If Me.DataGridEventos.Columns.Count <> 0 Then
                    Funcoes.FormataDataGridEventos(DataGridEventos)
                End If
            End If
            ' In VB, And binds tighter than Or, so this reads as (not consult-only And status V)
            ' Or modality Responsabilidade. The Responsabilidade modality enters regardless of
            ' status.
            If Me.SomenteConsulta = False And StatusConsultaNFe = "V" Or _
                Me.cmbModalidade.Text = "Responsabilidade" Then
                ' When the XML is not stored locally, the code may try to obtain it through a
                ' manifestation. Unless that leads to GoTo Abre or Exit Sub, it always ends by
                ' clearing the screen and jumping to FIM.
                If Me.VerificaXMLExiste = False Then
                    If Me.ModoSilencioso = False Then
                        If TipoXML = "NFE" Then
                            ' A zero last sequential number means download can proceed only if the
                            ' SPK or Manifestacao flag is "S"; otherwise the user is sent to
                            ' support and the method exits.
                            If Val(Me.txtUltimoSequencial.Text) = 0 Then
                                If SPK <> "S" And Manifestacao <> "S" Then
                                    Dim sMsg As String = "ATENÇÂO:" + vbCrLf + vbCrLf + "Não é Possível Realizar o Download do XML. Entre em Contato com o Suporte."
                                    MsgBox(sMsg, MsgBoxStyle.Exclamation, "MENSAGEM")
                                    Exit Sub
                                End If
                                'Verifica Possibilidade de Obter XML por Web Services
                                '2) Dá para forçar o download somente até 30 dias da emissão
                                If DateDiff(DateInterval.Day, CDate(oNFE.DataHoraRecibo), Now) > 30 Then
                                    ' Download is attempted only within 30 days of the receipt
                                    ' date. For example, a receipt dated 40 days ago gives
                                    ' DateDiff 40 and only this message. A DataHoraRecibo that
                                    ' CDate cannot parse raises into the outer Catch.
                                    MsgBox("Data da NFE é " + Format(CDate(oNFE.DataHoraRecibo), "dd/MM/yyyy") + " e ultrapassa o limite de 30 dias estabelecido pela SEFAZ para download via Web Services!", MsgBoxStyle.Exclamation, "MENSAGEM")
                                Else
                                    'Verificar se deseja fazer manifestação de Ciência Automática
                                    Dim sMsg As String = ""
                                    sMsg = "Deseja Efetuar a Manifestação Destinatário de Ciencia Para Receber o XML do Site da SEFAZ pelo Security Pack ?"
                                    If MsgBox(sMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                                        ' The folder for XMLs collected by the robot is read from
                                        ' TORROREX.INI next to the executable. An empty value
                                        ' stops the manifestation with a configuration message.
                                        Dim sPathIni As String = System.AppDomain.CurrentDomain.BaseDirectory + "TORROREX.INI"
                                        Dim sPath As String = Funcoes.INIRead(sPathIni, "RFDMONITORSERVICES", "PathCaixaEntradaXML", "")

                                        If sPath.Trim.Length = 0 Then
                                            MsgBox("Pasta dos XMLs do Robo Não Configurada nesta Instalação!", MsgBoxStyle.Critical, "MENSAGEM")
                                        Else
                                            Try
                                                lblStatusDownload.Text = ""
                                                pnlStatusDownload.Visible = True
                                                ' DoEvents lets the status panel repaint before the
                                                ' blocking transmission starts.
                                                Windows.Forms.Application.DoEvents()
                                                lblStatusDownload.Text = "Efetuando a Manifestação de Ciencia..."
                                                Windows.Forms.Application.DoEvents()
                                                ' Event type 210210 with the text Ciencia da
                                                ' Operacao is transmitted as sequence "1", using the
                                                ' manifestation certificate and the key and number
                                                ' on screen.
                                                Dim sTipoEvento As String = "210210"
                                                Dim sXMLEventoDados As String = "Ciencia da Operacao"
                                                Dim oNFEEVE As New TORROREXFuncoes.NFEEVE(My.Settings.ConnectionStringDB2, Me.ConnectionStringDBCentralizador, "S", Identificacao)
                                                Dim sVersao As String = ""
                                                Dim sCOrgao As String = ""
                                                Dim sAmbiente As String = ""
                                                Dim sResultado As String = ""

                                                ' Whatever this call leaves in the version, organ,
                                                ' environment and result strings is passed on to
                                                ' TransmitirEvento.
                                                oNFEEVE.DefineParametrosVersaoWebServiceManifestacao(sVersao, sCOrgao, sAmbiente, sResultado)
                                                Try
                                                    oNFEEVE.TransmitirEvento(Identificacao, _
                                                                             "", _
                                                                             sVersao, _
                                                                             Me.UFCaixaEntrada, _
                                                                             Me.txtNumero.Text.Trim, _
                                                                             Me.txtChaveAcessoNFE.Text.Trim, _
                                                                 0, _
                                                                 "", _
                                                                 0, _
                                                                 "", _
                                                                 sTipoEvento, _
                                                                 "1", _
                                                                 sXMLEventoDados, _
                                                                 "", _
                                                                 My.Settings.PathNFeWSDL, _
                                                                 My.Settings.PathNFeXML, _
                                                                 sAmbiente, _
                                                                 sCOrgao, _
                                                                 sResultado, _
                                                                 "", _
                                                                 "", _
                                                                 "", _
                                                                 "", _
                                                                 "", _
                                                                 "", _
                                                                 "", _
                                                                 "", _
                                                                 oCertificadoManifestacao, _
                                                                 My.Settings.UsuarioLogin, _
                                                                 "", _
                                                                 "", _
                                                                 "", "ZALSALIX-Validacao", "", "", "", "")
                                                Catch ex As Exception
                                                    ' An error mentioning DUPLICIDADE is ignored, so an
                                                    ' already-registered manifestation still leads to
                                                    ' the restart. Any other error is shown and the
                                                    ' method exits, with Finally resetting the cursor
                                                    ' and closing the connection.
                                                    If InStr(ex.ToString.ToUpper, "DUPLICIDADE") = 0 Then
                                                        If Me.ModoSilencioso = False Then
                                                            MsgBox(ex.Message.Trim, MsgBoxStyle.Critical, "MENSAGEM")
                                                            Exit Sub
                                                        End If
                                                    End If
                                                End Try
                                                GoTo Abre
                                            Catch ex As Exception
                                                MsgBox("Mensagem SEFAZ: " + ex.Message.Trim, MsgBoxStyle.Critical, "MENSAGEM")
                                            End Try
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    Call Me.LimparTela()
                    GoTo FIM
                Else

                    If TipoXML = "NFE" Then
                        'Cria caso Especial para Capturar Aqui Cancelamento por Evento mais informar Evento e Aviso
                        If (Me.txtStatus.Text = "4" Or Me.txtStatus.Text = "W") And (Mid(Me.txtMensagemResposta.Text, 1, 3) = "101" Or Mid(Me.txtMensagemResposta.Text, 1, 3) = "151" Or _
                               Mid(Me.txtMensagemResposta.Text, 1, 3) = "155") And _
                                oNFE.HouveRespostaEventoDeCancelamento = False Then
                            Me.VirarStatusC = True
                            MsgBox("ATENÇÃO: Nota Se Encontra Cancelada na SEFAZ e não foi por Evento de Cancelamento." + vbCrLf + vbCrLf + _
                                   " Salve para que o Status da mesma fique em 'C-Canceladas Ainda sem XML'." _
                                   , MsgBoxStyle.Exclamation, "MENSAGEM")
                        End If
                    ElseIf TipoXML = "CTE" Then
                        'Cria caso Especial para Capturar Aqui Cancelamento por Evento mais informar Evento e Aviso
                        If (Me.txtStatus.Text = "100" Or Me.txtStatus.Text = "150" Or Me.txtStatus.Text = "C") And (Mid(Me.txtMensagemResposta.Text, 1, 3) = "101" Or Mid(Me.txtMensagemResposta.Text, 1, 3) = "151") And _
                                oNFE.HouveRespostaEventoDeCancelamento = False Then
                            Me.VirarStatusC = True
                            MsgBox("ATENÇÃO: CTE Se Encontra Cancelada na SEFAZ e não foi por Evento de Cancelamento." + vbCrLf + vbCrLf + _
                                   " CTE Será Salvo como Status 'C-Canceladas Ainda sem XML'." _
                                   , MsgBoxStyle.Exclamation, "MENSAGEM")

                        End If

                    End If
                End If

                ' Outside the Responsabilidade modality the response file is expected to exist.
                ' Its XML text is kept in NfeXMLInnerXml, and a missing or malformed file raises
                ' into the outer Catch.
                If Me.cmbModalidade.Text <> "Responsabilidade" Then
                    Dim oNFeXML As New Xml.XmlDocument
                    oNFeXML.Load(Me.MySettingsPathNFeXML + "\ConsultaNFe-rec.XML")
                    Me.NfeXMLInnerXml = oNFeXML.InnerXml.Trim
                End If
                ' With the GCD option on and no state registration for this entry box, a warning
                ' explains that emitter registry queries are limited to companies registered in
                ' the state.
                If GCD = "S" And Me.IE.Trim.Length = 0 Then
                    Me.lblAdvertencia.Text = "ATENÇÃO: Caixa de Entrada Não Possui no Cadastro Inscrição Estadual Definida. Por determinação da SEFAZ, consulta ao Cadstro de Emitente somente por Empresas Inscritas no Estado."
                    Me.lblAdvertencia.Visible = True
                End If
                Me.Cursor = Cursors.Default

                'verifica se tem que voltar status X pela Opção Bloqueio Produtor Rural-Tratativa da Nota saída 1902 vinculada
                If BloqueiaProdutorRural = True And TipoXML = "NFE" Then
                    If oConnectionConsulta.State = ConnectionState.Closed Then
                        oConnectionConsulta.Open()
                    End If
                    Dim sStatus As String = ""
                    ' Reads the emitter's Ativ39ICMS flag, with null read as empty. Only "P"
                    ' triggers the producer handling below.
                    sSQL = "select Ativ39ICMS = isnull(Ativ39ICMS, '') from Participante with (nolock) where cnpjcpf=?"
                    oCommandConsulta.CommandText = sSQL
                    oCommandConsulta.Parameters.Clear()
                    oCommandConsulta.Parameters.AddWithValue("@cnpjcpf", Me.txtCNPJCPFEmitente.Text.Trim)
                    oDataReader = oCommandConsulta.ExecuteReader
                    If oDataReader.Read Then
                        sStatus = oDataReader.Item("Ativ39ICMS").ToString.Trim
                    End If
                    oDataReader.Close()
                    oCommandConsulta.Parameters.Clear()

                    If sStatus = "P" Then 'Se emitente da nota é Produtor
                        ' Series and number come from the key, characters 23-25 and 26-34. For
                        ' example, characters 26-34 "000001234" give number 000001234, which is
                        ' also appended to the description sent with status "V".
                        If Not Funcoes.EnviarRemoverStatusX(oConnectionConsulta, _
                                                            oCommandConsulta, _
                                                            My.Settings.ConnectionStringDB2, True, "V", _
                                                            Identificacao, _
                                                            Me.txtCNPJCPFEmitente.Text, Mid(Me.txtChaveAcessoNFE.Text, 23, 3), Mid(Me.txtChaveAcessoNFE.Text, 26, 9), Me.txtChaveAcessoNFE.Text, _
                                                            My.Settings.UsuarioLogin, _
                                                            "NF DE PRODUTOR REFERENTE A NOTA DE ENTRADA N" + Mid(Me.txtChaveAcessoNFE.Text, 26, 9)) Then
                        End If
                    End If
                    If oConnectionConsulta.State = ConnectionState.Open Then
                        oConnectionConsulta.Close()
                    End If

                    ' The connection and command are disposed here, once the producer step is
                    ' done. Finally then finds the connection not open and does nothing more with
                    ' it.
                    oConnectionConsulta.Dispose()
                    oCommandConsulta.Dispose()

                End If
            End If

            ' With the INTE option on, saving is left to the user, but only if the item grid
            ' loads; a failed load disables saving and jumps to FIM.
            If MySettingsINTE = "S" And (TipoXML = "NFE" Or TipoXML = "CTE") Then
                btnSalvaClassificacao.Enabled = True
                If Not CarregarGridItens() Then
                    btnSalvaClassificacao.Enabled = False
                    GoTo FIM
                End If
            Else
                ' Without INTE, the items are loaded, the entry date is set to today and the save
                ' handler is run at once with this click's arguments.
                CarregarGridItens()
                txtDataEntradaSaidaApuracao.Text = Format(Now, "dd/MM/yyyy")
                btnSalvaClassificacao_Click(sender, e)
            End If
            ' Under INTE, a blank series or zero number is treated as an outgoing-note XML. The
            ' screen is cleared, a -00 message is left in txtMensagemResposta and the exception
            ' goes to the Catch below.
            If MySettingsINTE = "S" And (txtSerie.Text.Trim.Length = 0 Or Val(txtNumero.Text) = 0) And (TipoXML = "NFE" Or TipoXML = "CTE") Then
                LimparTela()
                txtMensagemResposta.Text = "-00-Arquivo XML é de Saída. Validação Não Efetivada/Necessária"
                Throw New Exception("Arquivo XML é de NF de Saída. Validação Não Efetivada")
            End If
        Catch ex As Exception
            If Me.ModoSilencioso = False Then
                MsgBox(ex.Message.Trim, MsgBoxStyle.Critical, "MENSAGEM")
            End If
        Finally
            Me.Cursor = Cursors.Default
            If oConnectionConsulta.State = ConnectionState.Open Then
                oConnectionConsulta.Close()
            End If
        End Try
        '-----------------------------------------------------------------------
        'Trecho de Carregar XML Resposta no WebBrowser
        '-----------------------------------------------------------------------
FIM:
        ' Display errors are swallowed so that a browser failure cannot block the modality and
        ' silent-mode steps after it.
        Try
            If Me.WebBrowser1 IsNot Nothing Then
                If IO.File.Exists(MySettingsPathNFeXML + "\ConsultaNFe-rec.XML") = True Then
                    Me.WebBrowser1.Navigate(MySettingsPathNFeXML + "\ConsultaNFe-rec.XML")
                    Me.txtURLConsultada.Text = oNFE.EnderecoURL
                End If
            End If
        Catch ex As Exception
        End Try
        '-----------------------------------------------------------------------
        'Trecho para Operação não Regular Após Verificação do Status
        '-----------------------------------------------------------------------
        If Me.cmbModalidade.Visible = True And Not Me.cmbModalidade Is Nothing Then
            ' For any modality other than Regular, with saving enabled, the user must confirm the
            ' alert. Accepting runs ExecutaOperacaoNaoRegular and returns, skipping the modality
            ' reset and the silent-mode close below.
            If Me.cmbModalidade.Text <> "Regular" Then
                If Me.btnSalvaClassificacao.Enabled = True Then
                    If MsgBox(Me.msgAlertaNaoRegular, MsgBoxStyle.Information + MsgBoxStyle.YesNo, "MENSAGEM RELEVANTE") <> MsgBoxResult.Yes Then
                        MsgBox("Processo Interrompido!", MsgBoxStyle.Critical, "MENSAGEM")
                    Else
                        ExecutaOperacaoNaoRegular(sender, e)
                        Exit Sub
                    End If
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
        If Me.cmbModalidade.Visible = True And Not Me.cmbModalidade Is Nothing Then
            Me.cmbModalidade.SelectedIndex = 0
        End If

        If Me.ModoSilencioso = True Then
            ' In silent mode the response text is written back into the key field the caller
            ' supplied, so the caller reads the result from it after the form closes and is
            ' disposed.
            ModoSilenciosoChaveAcessoNFE = txtMensagemResposta.Text
            Me.Close()
            Me.Dispose()
        End If

        If SomenteConsulta = True Then
            txtChaveAcessoNFE.Focus()
        End If
    End Sub
End Class
