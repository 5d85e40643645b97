Imports TORROREXFuncoes

Partial Public Class frmRFDMonitorConf
    Inherits System.Windows.Forms.Form


    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        Dim strData As String
        Dim Pw As Object
        Dim PwSATNFC As Object

        If txtSenhaSuporte.Text.Trim <> "<SENHA_SUPORTE>" Then
            MsgBox("Senha Invalida!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If txtPathCaixaEntrada.Text.Trim.Length = 0 Then
            MsgBox("Caminho CAIXA DE ENTRADA para os Arquivos da ECF e NF Modelo 1 Inválido", MsgBoxStyle.Information, "MENSAGEM")
            cmdPathCaixaEntrada.Focus()
            Exit Sub
        End If

        If chkEnviarXMLCentralizador.Checked And txtPathCaixaEntradaXML.Text.Trim.Length = 0 Then
            MsgBox("Caminho CAIXA DE ENTRADA para os Arquiovs XMLs da NF-e para Envio ao Centralizador Inválido", MsgBoxStyle.Information, "MENSAGEM")
            cmdPathCaixaEntradaXML.Focus()
            Exit Sub
        End If


        If txtPathLixeira.Text.Trim.Length = 0 Then
            MsgBox("Caminho CAIXA LIXEIRA Inválido", MsgBoxStyle.Information, "MENSAGEM")
            cmdPathLixeira.Focus()
            Exit Sub
        End If

        If txtPathErros.Text.Trim.Length = 0 Then
            MsgBox("Caminho CAIXA ARQUIVOS COM ERROS Inválido", MsgBoxStyle.Information, "MENSAGEM")
            cmdPathErros.Focus()
            Exit Sub
        End If

        If txtFinalTarefa.Value <= txtInicioTarefa.Value Then
            MsgBox("Horario Final para o Agendamento do Serviço Deve Ser Maior que o Horário Inicial", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If txtIntervaloTarefa.Value = 0 Then
            MsgBox("Intervalo em Minutos para o Agendamento do Serviço Deve Ser Maior que Zero", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If txtUsuarioTarefa.Text.Trim.Length = 0 Then
            MsgBox("Usuário para a Execução do Serviço Não Informado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If txtSenhaTarefa.Text.Trim.Length = 0 Then
            If MsgBox("Senha do Usuário para a Execução do Serviço Não Informada! Deseja Prosseguir ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            If txtConfSenhaTarefa.Text.Trim.Length = 0 Then
                MsgBox("Confirmação da Senha do Usuário para a Execução do Serviço Não Informada", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            If txtSenhaTarefa.Text <> txtConfSenhaTarefa.Text Then
                MsgBox("Senha Usuário para a Execução do Serviço Não Coincide com a Confirmação da Senha Digitada", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        If Mid(cmbDestinoEnvioModo.Text, 1, 1) = "3" Then
            If txtMoverPathDestino.Text.Trim.Length = 0 Then
                MsgBox("Pasta para onde será Movido os XMLs Não Informado ou Inválida!", MsgBoxStyle.Information, "MENSAGEM")
                txtMoverPathDestino.Focus()
                Exit Sub
            End If
        End If

        If chkDownloadFTP.Checked Then
            If chkEnviarXMLCentralizador.Checked = False Then
                MsgBox("Opção Válida Apenas se a Checkbox para Habilitar Envio de Arquivos XML da NF-e para o Centralizador, estiver Marcada", MsgBoxStyle.Information, "MENSAGEM")
                chkEnviarXMLCentralizador.Focus()
                Exit Sub
            End If

            If txtServidorPOP.Text.Trim.Length = 0 Then
                MsgBox("Endereço Servidor POP de Email para Baixar XML de NFE, é Inválido", MsgBoxStyle.Information, "MENSAGEM")
                txtServidorPOP.Focus()
                Exit Sub
            End If

            If txtUsuarioPOP.Text.Trim.Length = 0 Then
                MsgBox("Usuário para a Conta de Email para Baixar XML de NFE, é Inválido", MsgBoxStyle.Information, "MENSAGEM")
                txtUsuarioPOP.Focus()
                Exit Sub
            End If

            If txtSenhaPop.Text.Trim.Length = 0 Then
                MsgBox("Senha do Usuário para a Conta de Email para Baixar XML de NFE, é Inválido", MsgBoxStyle.Information, "MENSAGEM")
                txtSenhaPop.Focus()
                Exit Sub
            End If
        End If
        If chkDownloadXML.Checked Then
            If optDownloadDestinoPath.Checked = False And optDownloadDestinoEmail.Checked = False Then
                MsgBox("Selecione uma opção de Destino para o Download dos XMLs", MsgBoxStyle.Information, "MENSAGEM")
                optDownloadDestinoPath.Focus()
                Exit Sub
            End If

            If optDownloadDestinoPath.Checked And txtDownloadPath.Text.Trim.Length = 0 Then
                MsgBox("Selecione uma Pasta para o Download dos XMLs", MsgBoxStyle.Information, "MENSAGEM")
                txtDownloadPath.Focus()
                Exit Sub
            End If

            If optDownloadDestinoEmail.Checked Then
                If txtDownloadEmail.Text.Trim.Length = 0 Then
                    MsgBox("Selecione um Email para Envio do Download dos XMLs", MsgBoxStyle.Information, "MENSAGEM")
                    txtDownloadEmail.Focus()
                    Exit Sub
                End If
                If txtDownloadEmailSMTP.Text.Trim.Length = 0 Then
                    MsgBox("Servidor SMTP para Envio do Download dos XMLs Não Informado/Inválido!", MsgBoxStyle.Information, "MENSAGEM")
                    txtDownloadEmailSMTP.Focus()
                    Exit Sub
                End If

                If Val(txtDownloadEmailPorta.Text) = 0 Then
                    MsgBox("Porta do Servidor SMTP para Envio do Download dos XMLs Não Informado/Inválido!", MsgBoxStyle.Information, "MENSAGEM")
                    txtDownloadEmailPorta.Focus()
                    Exit Sub
                End If

                If txtDownloadEmailUsuario.Text.Trim.Length = 0 Then
                    MsgBox("Usuario Servidor SMTP para Envio do Download dos XMLs Não Informado/Inválido!", MsgBoxStyle.Information, "MENSAGEM")
                    txtDownloadEmailUsuario.Focus()
                    Exit Sub
                End If

                If txtDownloadEmailSenha.Text.Trim.Length = 0 Then
                    MsgBox("Senha do Usuário Servidor SMTP para Envio do Download dos XMLs Não Informado/Inválido!", MsgBoxStyle.Information, "MENSAGEM")
                    txtDownloadEmailSenha.Focus()
                    Exit Sub
                End If
            End If

            If txtDownloadUsuario.Text.Trim.Length = 0 Then
                MsgBox("Informe um Usuário para o Processamento do Download dos XMLs", MsgBoxStyle.Information, "MENSAGEM")
                txtDownloadUsuario.Focus()
                Exit Sub
            End If

            If txtDownloadSenha.Text.Trim.Length = 0 Then
                MsgBox("Informe a Senha do Usuário para o Processamento do Download dos XMLs", MsgBoxStyle.Information, "MENSAGEM")
                txtDownloadSenha.Focus()
                Exit Sub
            Else
                Pw = RetornaProviderDatabaseMYGASGER(ServidorTelveza, "", LogadoAmbienteHomologacao)
                Dim Usr As New Seguranca("")
                If Usr.TrazerPermissoesDefault(Pw, txtDownloadUsuario.Text, Nothing) = False Then
                    MsgBox("Usuário para o Processamento do Download dos XMLs Informado, NÃO EXISTE Cadastrado para Nenhum Centralizador/CaixaEntrada!", MsgBoxStyle.Information, "MENSAGEM")
                    MsgBox("Cadastre Primeiramente o Usuário e Suas Permissões aos Centralizadores x Caixa de Entrada e Depois faça esta configuração para o Download de XMLs!", MsgBoxStyle.Information, "MENSAGEM")
                    txtDownloadUsuario.Focus()
                    Exit Sub
                Else
                    If Usr.Status <> "A" Then
                        MsgBox("Usuário para o Processamento do Download dos XMLs Informado, Não esta Ativo!", MsgBoxStyle.Information, "MENSAGEM")
                        txtDownloadSenha.Focus()
                        Exit Sub
                    End If
                    If Usr.Senha <> txtDownloadSenha.Text Then
                        MsgBox("Senha do Usuário para o Processamento do Download dos XMLs INVÁLIDA!", MsgBoxStyle.Information, "MENSAGEM")
                        txtDownloadSenha.Focus()
                        Exit Sub
                    End If
                End If
            End If

        End If

        If chkDownloadSATNFC.Checked Then
            If optDownloadDestinoPathSATNFC.Checked = False And optDownloadDestinoEmailSATNFC.Checked = False Then
                MsgBox("Selecione uma opção de Destino para o Download dos SATs e NFCs", MsgBoxStyle.Information, "MENSAGEM")
                optDownloadDestinoPathSATNFC.Focus()
                Exit Sub
            End If

            If optDownloadDestinoPathSATNFC.Checked And txtDownloadPathSATNFC.Text.Trim.Length = 0 Then
                MsgBox("Selecione uma Pasta para o Download dos SATs e NFCs", MsgBoxStyle.Information, "MENSAGEM")
                txtDownloadPathSATNFC.Focus()
                Exit Sub
            End If

            If optDownloadDestinoPathSATNFC.Checked And cmbTipoExtracaoSATNFC.Text.Trim.Length = 0 Then
                MsgBox("Selecione um Tipo de Extração Pasta para o Download dos SATs e NFCs", MsgBoxStyle.Information, "MENSAGEM")
                cmbTipoExtracaoSATNFC.Focus()
                Exit Sub
            End If

            If optDownloadDestinoEmailSATNFC.Checked And txtDownloadEmailSATNFC.Text.Trim.Length = 0 Then
                MsgBox("Selecione um Email para Envio do Download dos SATs e NFCs", MsgBoxStyle.Information, "MENSAGEM")
                txtDownloadEmailSATNFC.Focus()
                Exit Sub
            End If

            If txtDownloadUsuarioSATNFC.Text.Trim.Length = 0 Then
                MsgBox("Informe um Usuário para o Processamento do Download dos SATs e NFCs", MsgBoxStyle.Information, "MENSAGEM")
                txtDownloadUsuarioSATNFC.Focus()
                Exit Sub
            End If

            If txtDownloadSenhaSATNFC.Text.Trim.Length = 0 Then
                MsgBox("Informe a Senha do Usuário para o Processamento do Download dos SATs e NFCs", MsgBoxStyle.Information, "MENSAGEM")
                txtDownloadSenhaSATNFC.Focus()
                Exit Sub
            Else
                PwSATNFC = RetornaProviderDatabaseMYGASGER(ServidorTelveza, "", LogadoAmbienteHomologacao)
                Dim UsrSATNFC As New Seguranca("")
                If UsrSATNFC.TrazerPermissoesDefault(PwSATNFC, txtDownloadUsuarioSATNFC.Text, Nothing) = False Then
                    MsgBox("Usuário para o Processamento do Download dos SATs e NFCs Informado, NÃO EXISTE Cadastrado para Nenhum Centralizador/CaixaEntrada!", MsgBoxStyle.Information, "MENSAGEM")
                    MsgBox("Cadastre Primeiramente o Usuário e Suas Permissões aos Centralizadores x Caixa de Entrada e Depois faça esta configuração para o Download de SATs e NFCs!", MsgBoxStyle.Information, "MENSAGEM")
                    txtDownloadUsuarioSATNFC.Focus()
                    Exit Sub
                Else
                    If UsrSATNFC.Status <> "A" Then
                        MsgBox("Usuário para o Processamento do Download dos XMLs Informado, Não esta Ativo!", MsgBoxStyle.Information, "MENSAGEM")
                        txtDownloadSenhaSATNFC.Focus()
                        Exit Sub
                    End If
                    If UsrSATNFC.Senha <> txtDownloadSenhaSATNFC.Text Then
                        MsgBox("Senha do Usuário para o Processamento do Download das notas INVÁLIDA!", MsgBoxStyle.Information, "MENSAGEM")
                        txtDownloadSenhaSATNFC.Focus()
                        Exit Sub
                    End If
                End If
            End If

        End If


        If MsgBox("SALVAR ESTA CONFIGURAÇAO?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            SalvarTask()

            If txtPathCaixaEntrada.Text.Trim.Length <> 0 Then
                If Not System.IO.Directory.Exists(txtPathCaixaEntrada.Text) Then
                    System.IO.Directory.CreateDirectory(txtPathCaixaEntrada.Text)
                End If
            End If

            If txtPathCaixaEntradaXML.Text.Trim.Length <> 0 Then
                If Not System.IO.Directory.Exists(txtPathCaixaEntradaXML.Text) Then
                    System.IO.Directory.CreateDirectory(txtPathCaixaEntradaXML.Text)
                End If
            End If

            If txtPathLixeira.Text.Trim.Length <> 0 Then
                If Not System.IO.Directory.Exists(txtPathLixeira.Text) Then
                    System.IO.Directory.CreateDirectory(txtPathLixeira.Text)
                End If
            End If

            If txtPathErros.Text.Trim.Length <> 0 Then
                If Not System.IO.Directory.Exists(txtPathErros.Text) Then
                    System.IO.Directory.CreateDirectory(txtPathErros.Text)
                End If
            End If

            If txtPathBackupEnviados.Text.Trim.Length <> 0 Then
                If Not System.IO.Directory.Exists(txtPathBackupEnviados.Text) Then
                    System.IO.Directory.CreateDirectory(txtPathBackupEnviados.Text)
                End If
            End If

            Dim Path As String
            Dim PathNFeSchemas As String
            Dim PathNFeWDSL As String
            Dim PathNFeXML As String
            Dim PathNFeCteSATNFC As String

            Path = System.AppDomain.CurrentDomain.BaseDirectory & "RFDNFE"
            If Not IO.Directory.Exists(Path) Then IO.Directory.CreateDirectory(Path)
            PathNFeSchemas = System.AppDomain.CurrentDomain.BaseDirectory & "RFDNFE\Schemas"
            If Not IO.Directory.Exists(PathNFeSchemas) Then IO.Directory.CreateDirectory(PathNFeSchemas)
            PathNFeWDSL = System.AppDomain.CurrentDomain.BaseDirectory & "RFDNFE\WSDL"
            If Not IO.Directory.Exists(PathNFeWDSL) Then IO.Directory.CreateDirectory(PathNFeWDSL)
            PathNFeXML = System.AppDomain.CurrentDomain.BaseDirectory & "RFDNFE\XML"
            If Not IO.Directory.Exists(PathNFeXML) Then IO.Directory.CreateDirectory(PathNFeXML)

            PathNFeCteSATNFC = System.AppDomain.CurrentDomain.BaseDirectory & "RFDNFE\SATNFC"
            If Not IO.Directory.Exists(PathNFeCteSATNFC) Then IO.Directory.CreateDirectory(PathNFeCteSATNFC)

            Path = System.AppDomain.CurrentDomain.BaseDirectory & "RFDNFE\XML\LOG"
            If Not IO.Directory.Exists(Path) Then IO.Directory.CreateDirectory(Path)

            'MONITORSERVICES
            INIWrite(IniFile, "RFDMONITORSERVICES", "ServidorTelveza", ServidorTelveza)
            INIWrite(IniFile, "RFDMONITORSERVICES", "PathCaixaEntrada", txtPathCaixaEntrada.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "PathCaixaEntradaXML", txtPathCaixaEntradaXML.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "PathNFeWSDL", PathNFeWDSL)
            INIWrite(IniFile, "RFDMONITORSERVICES", "PathNFeSchemas", PathNFeSchemas)
            INIWrite(IniFile, "RFDMONITORSERVICES", "PathNFeXML", PathNFeXML)
            INIWrite(IniFile, "RFDMONITORSERVICES", "QtdeTentativaReenvio", txtQtdeTentativaReenvio.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "AtivarFiltro", IIf(chkAtivarFiltro.Checked = True, "S", "N"))
            INIWrite(IniFile, "RFDMONITORSERVICES", "searchPatterPadrao", txtsearchPatterPadrao.Text.Trim)
            INIWrite(IniFile, "RFDMONITORSERVICES", "PathLixeira", txtPathLixeira.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "PathErros", txtPathErros.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "PathBackupEnviados", txtPathBackupEnviados.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "LogoSplashCliente", txtLogoSplashCliente.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "SubPastaErros", IIf(chkSubPastaErros.Checked = True, "S", "N"))
            INIWrite(IniFile, "RFDMONITORSERVICES", "SubPastaBackupEnviados", IIf(chkSubPastaBackupEnviados.Checked = True, "S", "N"))
            INIWrite(IniFile, "RFDMONITORSERVICES", "UsuarioTarefa", txtUsuarioTarefa.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "SenhaTarefa", txtSenhaTarefa.Text)
            INIWrite(IniFile, "RFDMONITORSERVICES", "InicioTarefa", Format(txtInicioTarefa.Value, "HH:mm"))
            INIWrite(IniFile, "RFDMONITORSERVICES", "FinalTarefa", Format(txtFinalTarefa.Value, "HH:mm"))
            INIWrite(IniFile, "RFDMONITORSERVICES", "IntervaloTarefa", txtIntervaloTarefa.Value)
            INIWrite(IniFile, "RFDMONITORSERVICES", "DesabilitadoTarefa", IIf(chkDesabilitadoTarefa.Checked = True, "S", "N"))
            INIWrite(IniFile, "RFDMONITORSERVICES", "DestinoEnvioModo", Mid(cmbDestinoEnvioModo.Text, 1, 1))
            INIWrite(IniFile, "RFDMONITORSERVICES", "MoverPathDestino", txtMoverPathDestino.Text.Trim)
            INIWrite(IniFile, "RFDMONITORSERVICES", "SistemaFiscal", cmbSistemaFiscal.Text.Trim)
            INIWrite(IniFile, "RFDMONITORSERVICES", "EnviarXMLCentralizador", IIf(chkEnviarXMLCentralizador.Checked = True, "S", "N"))

            'Baixar XML NFE-E SAT-CF via POP
            INIWrite(IniFile, "POP", "XML", IIf(chkDownloadFTP.Checked = True, "S", "N"))
            INIWrite(IniFile, "POP", "ServidorPOP", txtServidorPOP.Text)
            INIWrite(IniFile, "POP", "UsuarioPOP", txtUsuarioPOP.Text)
            INIWrite(IniFile, "POP", "SenhaPop", txtSenhaPop.Text)
            INIWrite(IniFile, "POP", "PathSalvarAnexos", txtPathCaixaEntradaXML.Text)
            INIWrite(IniFile, "POP", "txtPathTemp", txtPathCaixaEntradaXML.Text)
            INIWrite(IniFile, "POP", "LimitePorRodada", "30")
            INIWrite(IniFile, "POP", "RejeitarEmailsNaoAutorizados", "N")

            INIWrite(IniFile, "NFE", "CertificadoSerial", txtCertificadoSerial.Text.Trim)
            INIWrite(IniFile, "NFE", "CertificadoSubject", txtCertificadoSubject.Text.Trim)
            INIWrite(IniFile, "NFE", "OpcaoCertificadoPublico", IIf(chkOpcaoCertificadoPublico.Checked = True, "S", "N"))

            INIWrite(IniFile, "RFDMONITORSERVICES", "QtdeLimiteArquivosECFSubir", Val(txtQtdeLimiteArquivosECFSubir.Text))
            INIWrite(IniFile, "RFDMONITORSERVICES", "QtdeLimiteArquivosXMLSubir", Val(txtQtdeLimiteArquivosXMLSubir.Text))

            INIWrite(IniFile, "CONTROLEINSTALL", "OrigemCliente", "I")

            'DownloadXML
            INIWrite(IniFile, "DOWNLOADXML", "XML", IIf(chkDownloadXML.Checked = True, "S", "N"))
            INIWrite(IniFile, "DOWNLOADXML", "DownloadUsuario", txtDownloadUsuario.Text.Trim)
            INIWrite(IniFile, "DOWNLOADXML", "DownloadSenha", FormatCriptoInfoCliente(txtDownloadSenha.Text, True))

            INIWrite(IniFile, "DOWNLOADXML", "DownloadPath", txtDownloadPath.Text.Trim)
            INIWrite(IniFile, "DOWNLOADXML", "DownloadEmail", txtDownloadEmail.Text.Trim)
            INIWrite(IniFile, "DOWNLOADXML", "DownloadEmailSMTP", txtDownloadEmailSMTP.Text.Trim)
            INIWrite(IniFile, "DOWNLOADXML", "DownloadEmailPorta", txtDownloadEmailPorta.Text.Trim)
            INIWrite(IniFile, "DOWNLOADXML", "DownloadEmailUsuario", txtDownloadEmailUsuario.Text.Trim)
            INIWrite(IniFile, "DOWNLOADXML", "DownloadEmailSenha", txtDownloadEmailSenha.Text.Trim)
            INIWrite(IniFile, "DOWNLOADXML", "DownloadEmail", txtDownloadEmail.Text.Trim)
            INIWrite(IniFile, "DOWNLOADXML", "DownloadEmailAutenticacao", IIf(chkDownloadEmailAutenticacao.Checked = True, "S", "N"))
            INIWrite(IniFile, "DOWNLOADXML", "DownloadNFeSomenteNaoValidadas", IIf(chkDownloadNFeSomenteNaoValidadas.Checked = True, "S", "N"))
            INIWrite(IniFile, "DOWNLOADXML", "DownloadNFeSomenteValidadas", IIf(chkDownloadNFeSomenteValidadas.Checked = True, "S", "N"))

            Dim Destino As String = ""
            If optDownloadDestinoPath.Checked Then
                Destino = "PASTA"
            ElseIf optDownloadDestinoEmail.Checked Then
                Destino = "EMAIL"
            End If

            INIWrite(IniFile, "DOWNLOADXML", "DownloadDestino", Destino)

            If chkDownloadXML.Checked Then
                Dim retDataHoraImplantacaoDownloadXML As String = INIRead(IniFile, "DOWNLOADXML", "DataHoraImplantacaoDownloadXML", "")
                If retDataHoraImplantacaoDownloadXML.Trim.Length = 0 Then
                    INIWrite(IniFile, "DOWNLOADXML", "DataHoraImplantacaoDownloadXML", Format(Now, "dd/MM/yyyy"))
                End If
            Else
                INIWrite(IniFile, "DOWNLOADXML", "DataHoraImplantacaoDownloadXML", "")
            End If

            'DOWNLOADSATNFC
            INIWrite(IniFile, "DOWNLOADSATNFC", "SATNFC", IIf(chkDownloadSATNFC.Checked, "S", "N"))
            INIWrite(IniFile, "DOWNLOADSATNFC", "DownloadUsuario", txtDownloadUsuarioSATNFC.Text.Trim)
            INIWrite(IniFile, "DOWNLOADSATNFC", "DownloadSenha", FormatCriptoInfoCliente(txtDownloadSenhaSATNFC.Text, True))

            INIWrite(IniFile, "DOWNLOADSATNFC", "DownloadPath", txtDownloadPathSATNFC.Text.Trim)
            INIWrite(IniFile, "DOWNLOADSATNFC", "TipoExtracaoSATNFC", cmbTipoExtracaoSATNFC.Text.Trim)
            INIWrite(IniFile, "DOWNLOADSATNFC", "DownloadEmail", txtDownloadEmailSATNFC.Text.Trim)

            INIWrite(IniFile, "DOWNLOADSATNFC", "ArquivosCaixaEntrada", IIf(chkArquivosCaixaEntrada.Checked = True, "S", "N"))

            Dim DestinoSATNFC As String = ""
            If optDownloadDestinoPathSATNFC.Checked Then
                DestinoSATNFC = "PASTA"
            ElseIf optDownloadDestinoEmailSATNFC.Checked Then
                DestinoSATNFC = "EMAIL"
            End If

            INIWrite(IniFile, "DOWNLOADSATNFC", "DownloadDestino", DestinoSATNFC)

            strData = INIRead(IniFile, "DOWNLOADSATNFC", "DataHoraUltimoDownloadSATNFC", "")
            If strData.Trim.Length = 0 Then
                INIWrite(IniFile, "DOWNLOADSATNFC", "DataHoraUltimoDownloadSATNFC", "")
            End If

            If chkDownloadSATNFC.Checked Then
                Dim retDataHoraImplantacaoDownloadXML As String = INIRead(IniFile, "DOWNLOADSATNFC", "DataHoraImplantacaoDownloadSATNFC", "")
                If retDataHoraImplantacaoDownloadXML.Trim.Length = 0 Then
                    INIWrite(IniFile, "DOWNLOADSATNFC", "DataHoraImplantacaoDownloadSATNFC", Format(Now, "yyyy/MM/dd"))
                End If
            Else
                INIWrite(IniFile, "DOWNLOADSATNFC", "DataHoraImplantacaoDownloadSATNFC", "")
            End If

            MsgBox("CONFIGURAÇÃO SALVA!", MsgBoxStyle.Information, "MENSAGEM")

            btnCancelar_Click(sender, e)

        Catch ex As Exception
            MsgBox("ERRO: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

End Class
