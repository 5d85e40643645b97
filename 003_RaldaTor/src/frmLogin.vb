Imports System.IO

''' <summary>
''' Login window that runs before frmMenu. It checks the machine, prepares folders and settings from
''' RFD.INI, may force an update download, validates the user against the licensing server, and
''' passes session values to My.Settings.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' One helper instance shared by every handler. It does the INI reads and writes, the version
    ''' check, connection-string building, trace logging and email sending.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim SenhaDigitada As String = ""
    ''' <summary>
    ''' Starts as "N". It is passed to every RetornaProviderDatabaseMYGASGER call and copied to
    ''' frmMenu after a successful login.
    ''' </summary>
    Dim LogadoAmbienteHomologacao As String = "N"
    ''' <summary>
    ''' Loaded from the INI in Login_Load and passed to VerificaVersaoAtual. After a successful
    ''' login it is rewritten in the INI as the new timestamp.
    ''' </summary>
    Dim DataHoraUltimoLogin As String = ""
    ''' <summary>
    ''' Host used for every connection string. Login_Load sets it from the INI key
    ''' "ServidorTelveza". OK_Click may switch it to a contingency host once, and the final value is
    ''' saved to My.Settings.
    ''' </summary>
    Dim ServidorTaldaToGer As String = ""
    ''' <summary>
    ''' Read from the INI in Login_Load, then written back unchanged to both My.Settings and the INI
    ''' when a login succeeds.
    ''' </summary>
    Dim IDCentralizador As String = ""
    Dim ExercicioEscolhido As String = ""
    Dim IPServerHist As String = ""
    Dim CaixasEntradasRestritas As String = ""
    ''' <summary>
    ''' Filled from the Seguranca object after a valid login and stored in My.Settings.
    ''' </summary>
    Dim PerfilUsuario As String = ""
    ''' <summary>
    ''' All configuration reads and writes in this form go to RFD.INI beside the executable,
    ''' whatever the current directory is.
    ''' </summary>
    Dim IniFile As String = AppDomain.CurrentDomain.BaseDirectory & "RFD.INI"

    ''' <summary>
    ''' Shared exit path: other handlers call it directly to shut down.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' Close only closes this form; the End that follows stops the whole process, including
        ' code still running in the calling handler.
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' Runs once when the form opens, in this order: date-format gate, INI presence, folder
    ''' creation, server and branding settings, then focus.
    ''' </summary>
    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        My.Settings.Save()

        ' Only a short-date pattern of dd/MM/yyyy is accepted. The check ignores case and also
        ' accepts the "AAAA" spelling. For example, "M/d/yyyy" becomes "M/D/YYYY", matches neither
        ' form, and the program ends.
        Dim DateFormat As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        If DateFormat.Trim.ToUpper <> "DD/MM/AAAA" And DateFormat.Trim.ToUpper <> "DD/MM/YYYY" Then
            Dim MsgOpcaoData As String = "As Opções de Data no Windows no 'Painel de Controle / Regional Settings' estão Inválidas."
            MsgOpcaoData += vbCrLf & "O Formato Atual Configurado é: " & DateFormat
            MsgOpcaoData += vbCrLf & "O Formato deve ser: dd/MM/aaaa (ou dd/MM/yyyy se seu Windows é Ingles)"
            MsgBox(MsgOpcaoData, MsgBoxStyle.Critical, "MENSAGEM")
            MsgBox("O Programa Será Encerrado!", MsgBoxStyle.Critical, "MENSAGEM")
            End
        End If

        chkReset.Checked = False
        ' Adds the executable version and the last setup package timestamp to the existing
        ' caption.
        Me.Text = Me.Text & " - Versão: " & TORROREXFuncoes.Diversos.VersaoExecutavel & " - Setup: " & Funcoes.DataHoraUltimoPacoteSetupAtualizacao

        ' With no INI, the configuration utility runs, and Shell's Wait=True blocks here until it
        ' exits. The app then ends, so the next start reads the new INI from scratch.
        If File.Exists(IniFile) = False Then
            MsgBox("Não Existe o Arquivo de Configuração. Voce Será redirecionado Agora para o Utilitário de Configuração", MsgBoxStyle.Information, "MENSAGEM")
            Shell(AppDomain.CurrentDomain.BaseDirectory & "TalveZo.EXE", AppWinStyle.NormalFocus, True)
            MsgBox("Voce Deverá Reiniciar o Programa Novamente", MsgBoxStyle.Information, "MENSAGEM")
            Cancel_Click(sender, e)
            Exit Sub
        End If

        ' Every folder key follows the same rule. A blank or missing value is skipped, an existing
        ' folder is left alone, and a missing one is created, including any missing parent
        ' folders.
        Dim PathDir As String = ""
        PathDir = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathCaixaEntrada", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        PathDir = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathCaixaEntradaXML", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        PathDir = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathNFeWSDL", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        PathDir = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathNFeSchemas", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        PathDir = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathNFeXML", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        PathDir = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathLixeira", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        PathDir = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathErros", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        PathDir = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathBackupEnviados", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        ' The last two folders come from the POP section instead of RFDMONITORSERVICES.
        PathDir = Funcoes.INIRead(IniFile, "POP", "PathSalvarAnexos", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If
        PathDir = Funcoes.INIRead(IniFile, "POP", "txtPathTemp", "")
        If PathDir.Trim.Length <> 0 AndAlso Directory.Exists(PathDir) = False Then
            Directory.CreateDirectory(PathDir)
        End If

        ' The default covers a missing key. The check below also replaces a value that comes back
        ' blank, so the host is never empty.
        ServidorTaldaToGer = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ServidorTelveza", "sql.branco.licencas.example")
        If ServidorTaldaToGer.Trim.Length = 0 Then
            ServidorTaldaToGer = "sql.branco.licencas.example"
        End If

        IDCentralizador = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "Centralizador", "")
        ' Same blank-to-"N" fallback as the server host, applied to a value kept in My.Settings.
        My.Settings.RodandoLocalmenteTelveza = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "RodandoLocalmenteTelveza", "N")
        If My.Settings.RodandoLocalmenteTelveza.Trim.Length = 0 Then
            My.Settings.RodandoLocalmenteTelveza = "N"
        End If
        DataHoraUltimoLogin = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "DataHoraUltimoLogin", "")

        ' Kept in settings here; OK_Click writes it back to the CONTROLEINSTALL section after the
        ' schema checks.
        My.Settings.RegimeOEM = Funcoes.INIRead(IniFile, "CONTROLEINSTALL", "RegimeOEM", "N")
        My.Settings.LogoSplashCliente = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "LogoSplashCliente", "")
        ' A non-blank path is loaded with Image.FromFile, which throws if the file is missing or
        ' not an image; nothing in this handler catches it. Only the default branch also replaces
        ' the window icon.
        If My.Settings.LogoSplashCliente.Trim.Length <> 0 Then
            Dim Image As Drawing.Image = Drawing.Image.FromFile(My.Settings.LogoSplashCliente.Trim)
            LogoPictureBox.Image = Image
        Else
            LogoPictureBox.Image = My.Resources.logo_emalote
            Me.Icon = My.Resources.e_maloteICO
        End If

        ' Prefills the last saved user. If one is known, focus goes straight to the password box.
        txtUsuarioLogin.Text = My.Settings.UsuarioLogin
        txtSenha.Text = ""
        If txtUsuarioLogin.Text.Trim.Length = 0 Then
            txtUsuarioLogin.Focus()
        Else
            txtSenha.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Login flow: update check, possibly a download and exit; then a field check, schema version
    ''' discovery, a server probe with one fallback, credential validation, saving settings, and
    ''' opening frmMenu.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' A non-blank result is treated as the version to download.
        Dim VerificaAtualizacao As String = Funcoes.VerificaVersaoAtual(ServidorTaldaToGer, txtUsuarioLogin.Text.Trim, DataHoraUltimoLogin)

        ' Or evaluates both sides. An INI flag of "S" forces the download even when the version
        ' string is empty, which gives the file name "Setup_UpdateRFDMonitor_.exe".
        If VerificaAtualizacao.Trim.Length <> 0 Or Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "EfetuarDownloadAtualizacaoBuild", "N") = "S" Then
            Dim PathDestinoDownload As String = "C:\Temp"
            Dim NomeArquivoDownload As String
            Dim MsgErro As String
            Me.Cursor = Cursors.WaitCursor

            If Directory.Exists(PathDestinoDownload) = False Then
                Directory.CreateDirectory(PathDestinoDownload)
            End If

            Dim PathWebSite As String = "https://atualizacoes.example/download/"
            NomeArquivoDownload = ""

            ' Dots are removed from the version: "2.5.10" gives "Setup_UpdateRFDMonitor_2510.exe".
            NomeArquivoDownload = "Setup_UpdateRFDMonitor_" & VerificaAtualizacao.Replace(".", "") & ".exe"

            Dim Download As New TORROREXFuncoes.DisplayDownload
            Try
                Me.Refresh()
                Application.DoEvents()
                Download.URLArquivoDownload = PathWebSite & NomeArquivoDownload
                Download.PathArquivoDestino = PathDestinoDownload & "\" & NomeArquivoDownload
                Download.TituloTela = "AGUARDE! Baixando Arquivo de Atualização: " & NomeArquivoDownload
                ' The dialog cannot be cancelled with ESC and shows no error itself. Failure is
                ' reported only through DownloadOK and MensagemErro.
                Download.PodeInterromperComESC = False
                Download.MostrarMensagemNoErro = False
                Download.ShowDialog()
                If Download.DownloadOK = False Then
                    ' Turns a reported failure into an exception so that the Catch below builds
                    ' one message for every kind of error.
                    Throw New Exception(Download.MensagemErro)
                End If

            Catch ex As Exception
                MsgErro = "Erro ao Fazer o Download para o Arquivo " & PathDestinoDownload & "\" & NomeArquivoDownload
                MsgErro &= vbCrLf & vbCrLf & "Verifique sua conexão com a Internet e tente novamente."
                MsgErro &= vbCrLf & vbCrLf & "Caso não haja problema com sua conexão internet, entre em contato com o Suporte Técnico."
                MsgErro &= vbCrLf & vbCrLf & "Mensagem: " & ex.Message
                ' The rethrown exception leaves OK_Click. The flag reset and installer launch
                ' below are then skipped, and the user stays on the login form.
                Throw New Exception(MsgErro)
            Finally
                ' Runs on success and failure, so the wait cursor never stays on.
                Me.Cursor = Cursors.Default
                Download = Nothing
            End Try
            ' Cleared only after a successful download, so a forced update is tried again at the
            ' next login if this one fails.
            Funcoes.INIWrite(IniFile, "RFDMONITORSERVICES", "EfetuarDownloadAtualizacaoBuild", "N")
            ' Starts the installer without waiting, then End stops this process while the
            ' installer keeps running.
            Shell(PathDestinoDownload & "\" & NomeArquivoDownload, AppWinStyle.NormalFocus, False)
            End
        End If

        Dim msgErr As String = ""

        ' Tests untrimmed text, so a value of only spaces passes this check. It is trimmed later
        ' for the server calls.
        If txtSenha.Text = "" Or txtUsuarioLogin.Text = "" Then
            msgErr = "Informe o Usuário e Senha"
            MsgBox(msgErr, MsgBoxStyle.Information, "MENSAGEM")
        Else
            ' Copies paths and certificate options from the INI into My.Settings for the rest of
            ' the application.
            My.Settings.UltimoSistemaFiscal = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "SistemaFiscal", "")
            My.Settings.PathNFeSchemas = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathNFeSchemas", "")
            My.Settings.PathNFeWSDL = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathNFeWSDL", "")
            My.Settings.PathNFeXML = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathNFeXML", "")
            My.Settings.CertificadoSerial = Funcoes.INIRead(IniFile, "NFE", "CertificadoSerial", "")
            My.Settings.OpcaoCertificadoPublico = Funcoes.INIRead(IniFile, "NFE", "OpcaoCertificadoPublico", "N")
            ' All schema versions are blanked first. A schema file missing this time then leaves
            ' its setting empty, and the required-version check below catches it instead of
            ' keeping an old value.
            My.Settings.leiauteNFe = ""
            My.Settings.leiauteInutNFe = ""
            My.Settings.leiauteConsultaCadastro = ""
            My.Settings.leiauteConsStatServ = ""
            My.Settings.leiauteConsSitNFe = ""
            My.Settings.leiauteCancNFe = ""
            My.Settings.cabecMsg = ""
            My.Settings.procNFe = ""
            My.Settings.consReciNFe = ""
            My.Settings.enviNFe = ""
            My.Settings.BloqueioAplicacao = ""
            My.Settings.CfopBloqueio = ""

            Try
                Dim FileXSDEncontrado As String = ""
                Dim NomeCompleto As String = ""
                ' A blank or missing schema folder makes GetFiles throw. The Catch then shows the
                ' error and ends the program.
                Dim Arquivos() As String = Directory.GetFiles(My.Settings.PathNFeSchemas.Trim)

                ' For each file, the name after the last backslash is split on "_". The first part
                ' picks the setting, ignoring case. The second part, with ".xsd" and every
                ' lowercase "v" removed, becomes the version. Example:
                ' "leiauteConsStatServ_v2.00.xsd" gives leiauteConsStatServ = "2.00". A name
                ' without "_" throws on posX(1) and ends the program through the Catch. When two
                ' files share a prefix, the one listed later overwrites the earlier.
                For iFile As Integer = 0 To UBound(Arquivos)
                    FileXSDEncontrado = Arquivos(iFile)
                    Dim pos() As String = Split(FileXSDEncontrado, "\")
                    NomeCompleto = pos(UBound(pos))
                    Dim posX() As String = Split(NomeCompleto, "_")
                    If posX(0).ToUpper = "nfe".ToUpper Then
                        My.Settings.leiauteNFe = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "leiauteInutNFe".ToUpper Then
                        My.Settings.leiauteInutNFe = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "leiauteConsultaCadastro".ToUpper Then
                        My.Settings.leiauteConsultaCadastro = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "leiauteConsStatServ".ToUpper Then
                        My.Settings.leiauteConsStatServ = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "leiauteConsSitNFe".ToUpper Then
                        My.Settings.leiauteConsSitNFe = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "leiauteCancNFe".ToUpper Then
                        My.Settings.leiauteCancNFe = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "cabecMsg".ToUpper Then
                        My.Settings.cabecMsg = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "procNFe".ToUpper Then
                        My.Settings.procNFe = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "consReciNFe".ToUpper Then
                        My.Settings.consReciNFe = posX(1).Replace(".xsd", "").Replace("v", "")
                    ElseIf posX(0).ToUpper = "enviNFe".ToUpper Then
                        My.Settings.enviNFe = posX(1).Replace(".xsd", "").Replace("v", "")
                    End If
                Next
            Catch ex As Exception

                ' Any failure while scanning is fatal: the message is shown and End stops the
                ' program.
                My.Settings.leiauteNFe = ""
                My.Settings.leiauteInutNFe = ""
                My.Settings.leiauteConsultaCadastro = ""
                My.Settings.leiauteConsStatServ = ""
                My.Settings.leiauteConsSitNFe = ""
                My.Settings.leiauteCancNFe = ""
                My.Settings.cabecMsg = ""
                My.Settings.procNFe = ""
                MsgBox("O Seguinte Erro Ocorreu e Poderá Afetar o Funcionamento: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                End
            End Try

            ' Seven versions are required. cabecMsg, consReciNFe and enviNFe may stay blank
            ' without blocking login.
            If My.Settings.leiauteNFe.Trim.Length = 0 Or
               My.Settings.leiauteInutNFe.Trim.Length = 0 Or
               My.Settings.leiauteConsultaCadastro.Trim.Length = 0 Or
               My.Settings.leiauteConsStatServ.Trim.Length = 0 Or
               My.Settings.leiauteConsSitNFe.Trim.Length = 0 Or
               My.Settings.leiauteCancNFe.Trim.Length = 0 Or
               My.Settings.procNFe.Trim.Length = 0 Then
                MsgBox("Esta Faltando XSDs na Instalação do RFDMonitor. Impossivel o Processamento", MsgBoxStyle.Critical, "MENSAGEM")
                End
            End If

            ' Saves the discovered versions to the NFE section so the INI reflects the schema
            ' files actually installed.
            Funcoes.INIWrite(IniFile, "NFE", "nfe", My.Settings.leiauteNFe)
            Funcoes.INIWrite(IniFile, "NFE", "enviNFe", My.Settings.enviNFe)

            Funcoes.INIWrite(IniFile, "NFE", "leiauteInutNFe", My.Settings.leiauteInutNFe)
            Funcoes.INIWrite(IniFile, "NFE", "leiauteConsultaCadastro", My.Settings.leiauteConsultaCadastro)
            Funcoes.INIWrite(IniFile, "NFE", "leiauteConsStatServ", My.Settings.leiauteConsStatServ)
            Funcoes.INIWrite(IniFile, "NFE", "leiauteConsSitNFe", My.Settings.leiauteConsSitNFe)
            Funcoes.INIWrite(IniFile, "NFE", "leiauteCancNFe", My.Settings.leiauteCancNFe)
            Funcoes.INIWrite(IniFile, "NFE", "cabecMsg", My.Settings.cabecMsg)
            Funcoes.INIWrite(IniFile, "NFE", "procNFe", My.Settings.procNFe)
            Funcoes.INIWrite(IniFile, "NFE", "consReciNFe", My.Settings.consReciNFe)

            Funcoes.INIWrite(IniFile, "CONTROLEINSTALL", "RegimeOEM", My.Settings.RegimeOEM)

            My.Settings.NotaFiscalSQL = "S"

            ' Neither value is changed before it is saved, so NomeCentralizador is stored as ""
            ' and ClienteAssinante as "N".
            Dim NomeCentralizador As String = ""
            Dim bChaveInstalacaoClienteAssinante As Boolean = False
            Dim cnDB2 As New OleDb.OleDbConnection

            Dim StringConexao As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorTaldaToGer, txtUsuarioLogin.Text.Trim, LogadoAmbienteHomologacao)
            cnDB2.ConnectionString = StringConexao

            ' True while the first host is being tried. It allows exactly one switch to a
            ' contingency host.
            Dim flTentativaRealizadaAmbientePrincipal As Boolean = True
' Target of the single retry jump from the Catch below.
AbrirConexaoServidor:
            Try
                ' Opens and immediately closes the connection only to prove the server is
                ' reachable. The same string is then handed to VerificaSeLoginValido and saved.
                If cnDB2.State = ConnectionState.Closed Then
                    cnDB2.Open()
                End If

                If cnDB2.State = ConnectionState.Open Then cnDB2.Close()

            Catch ex As Exception
                ' A failure after the fallback sets msgErr and jumps to SemAcesso. A non-empty
                ' msgErr sends the flow to Cancel_Click, which ends the program.
                If flTentativaRealizadaAmbientePrincipal = False Then
                    msgErr = "ERRO DE ACESSO AO SERVIDOR DE CONTINGÊNCIA!" & vbCrLf &
                             vbCrLf & "Tente conexão mais tarde ou entre em contato com o Departamento de Suporte para previsão de conclusão dos trabalhos de Manutenção/Upgrade!"
                    MsgBox(msgErr, MsgBoxStyle.Exclamation, "MENSAGEM")
                    GoTo SemAcesso
                End If

                ' The fallback host depends on whether the current host name contains the
                ' "sql.homol2." marker, compared without case. The connection string is then
                ' rebuilt for that host.
                If ServidorTaldaToGer.ToUpper.IndexOf("sql.homol2.".ToUpper) >= 0 Then
                    ServidorTaldaToGer = "sql.homol.preto.licencas.example"
                Else
                    ServidorTaldaToGer = "sql.preto.licencas.example"
                End If
                StringConexao = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorTaldaToGer, txtUsuarioLogin.Text.Trim, LogadoAmbienteHomologacao)
                cnDB2.ConnectionString = StringConexao
                flTentativaRealizadaAmbientePrincipal = False
                GoTo AbrirConexaoServidor
            End Try

            ' Reset before validation, so the profile of a user from an earlier session does not
            ' survive in the persisted settings if this login fails.
            My.Settings.AdminUser = "N"

            Dim SegurancaCentralizador As TORROREXFuncoes.Seguranca
            SegurancaCentralizador = New TORROREXFuncoes.Seguranca(txtUsuarioLogin.Text.Trim)

            ' Writes trace lines to LoginTrace.TXT before validation and after each outcome.
            Funcoes.GravaLogOperacao("", "", "Validando Login: " & txtUsuarioLogin.Text.Trim, "LoginTrace.TXT")
            ' The password is trimmed before checking. On rejection only the password box is
            ' cleared and the form stays open for another try.
            If SegurancaCentralizador.VerificaSeLoginValido(StringConexao, txtUsuarioLogin.Text.Trim, txtSenha.Text.Trim, False) = False Then
                Funcoes.GravaLogOperacao("", "", "Validando Login: " & txtUsuarioLogin.Text.Trim & " - Login/Senha Não Validada", "LoginTrace.TXT")
                txtSenha.Text = ""
                Exit Sub
            Else
                ' AdminUser takes the profile text only when it is non-blank, otherwise it stays
                ' "N". PerfilUsuario is stored either way.
                If SegurancaCentralizador.PerfilUsuario.Trim.Length <> 0 Then
                    My.Settings.AdminUser = SegurancaCentralizador.PerfilUsuario
                End If

                PerfilUsuario = SegurancaCentralizador.PerfilUsuario
                My.Settings.PerfilUsuario = PerfilUsuario

                Funcoes.GravaLogOperacao("", "", "Validando Login: " & txtUsuarioLogin.Text.Trim & " - Login/Senha Validada - PerfilUsuario: " & My.Settings.PerfilUsuario, "LoginTrace.TXT")
            End If

            ' After server validation, one user name must also match a fixed password. Both sides
            ' are compared through UCase, so case does not matter.
            If UCase(txtUsuarioLogin.Text) = "NSQP" Then
                If UCase(txtSenha.Text) <> "SENHA_MASTER" Then
                    MsgBox("Senha Master Inválida!", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If
            End If

            ' Persists the session values that frmMenu and later code read from My.Settings.
            Try
                My.Settings.ConnectionStringDB2 = StringConexao
                My.Settings.ServidorTaldaToGer = ServidorTaldaToGer

                My.Settings.CaixasEntradasRestritas = CaixasEntradasRestritas
                My.Settings.PerfilUsuario = PerfilUsuario

                My.Settings.IDCentralizador = IDCentralizador.Trim
                My.Settings.NomeCentralizador = NomeCentralizador

                My.Settings.UsuarioLogin = txtUsuarioLogin.Text
                My.Settings.UsuarioNome = SegurancaCentralizador.nome
                My.Settings.UsuarioEmail = SegurancaCentralizador.Email
                ' With the flag still False, IIf yields "N".
                My.Settings.ClienteAssinante = IIf(bChaveInstalacaoClienteAssinante = True, "S", "N")

                My.Settings.ExercicioEscolhido = ExercicioEscolhido
                My.Settings.IPServerHist = IPServerHist
                My.Settings.Save()

                Funcoes.INIWrite(IniFile, "RFDMONITORSERVICES", "Centralizador", IDCentralizador)

                ' The dd/MM/yyyy HH:mm:ss stamp is read back by the next Login_Load and passed to
                ' VerificaVersaoAtual.
                Funcoes.INIWrite(IniFile, "RFDMONITORSERVICES", "DataHoraUltimoLogin", Format(Now(), "dd/MM/yyyy HH:mm:ss"))

            Catch ex As Exception
                ' An error here leaves msgErr non-empty, which sends the flow to Cancel_Click
                ' instead of opening the menu.
                msgErr = "Mensagem do Sistema: " & ex.Message
                MsgBox(msgErr, MsgBoxStyle.Information, "MENSAGEM")
            End Try

' Reached both after a successful save and after the second connection failure; msgErr decides the
' outcome.
SemAcesso:
            OK.Enabled = True

            ' The probe normally closed the connection already; this only guards a connection
            ' still left open.
            If cnDB2.State = ConnectionState.Open Then cnDB2.Close()

            ' Empty msgErr means success: settings are saved, frmMenu opens and this form is
            ' hidden. Any message ends the program.
            If Len(Trim(msgErr)) = 0 Then
                My.Settings.Save()

                ' Set before Show so frmMenu has the environment flag when it loads.
                frmMenu.LogadoAmbienteHomologacao = LogadoAmbienteHomologacao
                frmMenu.Show()
                Me.Hide()
            Else
                Cancel_Click(sender, e)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returning to the user field always clears the password, so a password typed for another user
    ''' is never reused.
    ''' </summary>
    Private Sub txtUsuarioLogin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsuarioLogin.GotFocus
        txtSenha.Text = ""
        lblSenha.Text = "Senha:"
    End Sub

    ''' <summary>
    ''' Confirmation defaults to No. On Yes, My.Settings.Reset restores the default values, and the
    ''' program ends so the next start reads them fresh.
    ''' </summary>
    Private Sub chkReset_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReset.CheckedChanged
        If chkReset.Checked = True Then
            If MsgBox("Deseja Apagar da Memoria de Uso dos Settings da Aplicação?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                ' Setting Checked back to False fires this handler again, but the Checked test
                ' skips it. The same holds for the uncheck done in Login_Load.
                chkReset.Checked = False
                Exit Sub
            End If

            My.Settings.Reset()
            MsgBox("Execução do RESET da Memória de Uso dos Settings Executado com Sucesso!  Entre Novamente na Aplicação", MsgBoxStyle.Exclamation, "MENSAGEM")
            Cancel_Click(sender, e)
        End If
    End Sub

    Private Sub txtUsuarioLogin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsuarioLogin.Leave
        ' Limits further typing in the password box to 10 characters. Changing MaxLength does not
        ' cut text that is already there.
        txtSenha.MaxLength = 10
    End Sub

    ''' <summary>
    ''' Manual reinstall. It needs ProcessosRFDMonitorFechados to return True and the user to answer
    ''' Yes, then downloads the setup for the running executable's own version, launches it and
    ''' ends.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        If Funcoes.ProcessosRFDMonitorFechados() = False Then
            Exit Sub
        End If

        If MsgBox("Deseja Baixar o Atual Pacote de Atualização Para Instalar Atualização?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim strVersao As String = TORROREXFuncoes.Diversos.VersaoExecutavel
        Me.Cursor = Cursors.WaitCursor

        Dim PathDestinoDownload As String = "C:\Temp"
        Dim NomeArquivoDownload As String
        Dim MsgErro As String

        If Directory.Exists(PathDestinoDownload) = False Then
            Directory.CreateDirectory(PathDestinoDownload)
        End If

        Dim PathWebSite As String = "https://atualizacoes.example/download/"

        NomeArquivoDownload = ""

        NomeArquivoDownload = "Setup_UpdateRFDMonitor_" & strVersao.Replace(".", "") & ".exe"

        Dim Download As New TORROREXFuncoes.DisplayDownload
        Try
            Me.Refresh()
            Application.DoEvents()

            Download.URLArquivoDownload = PathWebSite & NomeArquivoDownload
            Download.PathArquivoDestino = PathDestinoDownload & "\" & NomeArquivoDownload
            Download.TituloTela = "AGUARDE! Baixando Arquivo de Atualização: " & NomeArquivoDownload
            Download.PodeInterromperComESC = False
            Download.MostrarMensagemNoErro = False
            Download.ShowDialog()
            If Download.DownloadOK = False Then
                Throw New Exception(Download.MensagemErro)
            End If
        Catch ex As Exception
            MsgErro = "Erro ao Fazer o Download para o Arquivo " & PathDestinoDownload & "\" & NomeArquivoDownload
            MsgErro &= vbCrLf & vbCrLf & "Verifique sua conexão com a Internet e tente novamente."
            MsgErro &= vbCrLf & vbCrLf & "Caso não haja problema com sua conexão internet, entre em contato com o Suporte Técnico."
            MsgErro &= vbCrLf & vbCrLf & "Mensagem: " & ex.Message
            ' Not caught in this handler: a failed download leaves the handler, and the installer
            ' launch and End below are skipped.
            Throw New Exception(MsgErro)
        Finally
            Me.Cursor = Cursors.Default
            Download = Nothing
        End Try

        Shell(PathDestinoDownload & "\" & NomeArquivoDownload, AppWinStyle.NormalFocus, False)
        End
    End Sub

    ''' <summary>
    ''' Lets the user replace the licensing server host. The new host must accept a connection and
    ''' be confirmed before it is written to the INI, and the program then ends so Login_Load reads
    ''' it.
    ''' </summary>
    Private Sub btnDefinirServidorTaldaToGer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefinirServidorTaldaToGer.Click

        If MsgBox("Deseja Alterar o Servidor de Licenciamento ?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Servidor As String = ""
        Servidor = InputBox("Entre com o Endereço do Servidor", "SERVIDOR DE LICENCIAMENTO")
        ' InputBox returns an empty string on Cancel as well, so Cancel is treated the same as a
        ' blank entry.
        If Servidor.Trim.Length = 0 Then
            MsgBox("Conteúdo Não Informado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        lblDefinirServidorTaldaToGer.Visible = True
        Application.DoEvents()

        Dim cnDB2 As New OleDb.OleDbConnection
        Dim StringConexao As String = Funcoes.RetornaProviderDatabaseMYGASGER(Servidor, txtUsuarioLogin.Text.Trim, LogadoAmbienteHomologacao)
        cnDB2.ConnectionString = StringConexao

        Try
            ' An unreachable host throws here. The Catch reports it and the INI is left unchanged.
            If cnDB2.State = ConnectionState.Closed Then cnDB2.Open()


            If MsgBox("Confirma o Servidor " & Servidor & " de Licenciamento ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                ' Exit Sub inside Try still runs Finally, so the label is hidden and the
                ' connection is closed.
                Exit Sub
            End If

            ' Same key that Login_Load reads into ServidorTaldaToGer.
            Funcoes.INIWrite(IniFile, "RFDMONITORSERVICES", "ServidorTelveza", Servidor)

            MsgBox("Servidor Alterado. Entre Novamente no Sistema!", MsgBoxStyle.Information, "MENSAGEM")
            End
        Catch ex As Exception
            MsgBox("ERRO DE ACESSO AO SERVIDOR INFORMADO:" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            lblDefinirServidorTaldaToGer.Visible = False
            If cnDB2.State = ConnectionState.Open Then cnDB2.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Password recovery: the user must exist, be active and have a well-formed email. After
    ''' confirmation, the stored password is sent to that address.
    ''' </summary>
    Private Sub lnkEsqueciSenha_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEsqueciSenha.LinkClicked
        If txtUsuarioLogin.Text.Trim.Length = 0 Then
            MsgBox("Informe Seu usuário!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Dim StringConexao As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorTaldaToGer, txtUsuarioLogin.Text.Trim, LogadoAmbienteHomologacao)

        Dim SegurancaCentralizador As TORROREXFuncoes.Seguranca
        SegurancaCentralizador = New TORROREXFuncoes.Seguranca(txtUsuarioLogin.Text.Trim)
        ' Called with an empty password and True as the last argument, unlike the login call. The
        ' Email, Status and Senha read below come from this call.
        If SegurancaCentralizador.VerificaSeLoginValido(StringConexao, txtUsuarioLogin.Text.Trim, "", True) = False Then
            MsgBox("Este usuário Não é um Usuário Válido!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If SegurancaCentralizador.Email.Trim.Length = 0 Then
            MsgBox("Não foi possível localizar seu Email no cadastro de seu usuário. Entre em contato com seu Administrador!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Only status "A" may recover a password.
        If SegurancaCentralizador.Status <> "A" Then
            MsgBox("Seu Usuário Não Não está Ativo!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Exactly one "@" is required: "a@b@c" splits into 3 parts and is rejected.
        Dim partes As String() = SegurancaCentralizador.Email.Trim().Split(New Char() {"@"c})
        If partes.Length <> 2 Then
            MsgBox("Email Informado no Cadastro Não parece ser um Email Válido!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim EmailMascarado As String = Mid(partes(0), 1, 1).PadRight(partes(0).Length, "*"c) & "@" & partes(1)

        If MsgBox("Sua senha atual será enviado para o Email abaixo: " & vbCrLf & vbCrLf & EmailMascarado & vbCrLf & vbCrLf & "CONFIRMA ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            MsgBox("Email Não Enviado!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' HTML body with the user name and the stored password in bold.
        Dim BodyText As String = ""
        BodyText &= "Recuperação de Senha do Usuario: " & "  <b>" & txtUsuarioLogin.Text.Trim & "</b>"
        BodyText &= "<BR><BR>Senha Atual: " & "  <b>" & SegurancaCentralizador.Senha.Trim & "</b>"

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim wsExecutaComando As New RalvaNia.RFDWS.RFDWS
            Dim pRespostaComandoWS As String = ""

            Dim Comando As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>"
            Comando &= "<RFDWS>" & vbNewLine

            ' Sends from the fixed no-reply address to the registered email; the remaining empty
            ' and zero arguments are passed as they stand.
            Funcoes.EnviaEmail("", 0, "", "", True, "", "noreply@atualizacoes.example", SegurancaCentralizador.Email.Trim, "", "", "RECUPERAÇÂO DE SENHA", BodyText, "", "", True)

            Me.Cursor = Cursors.Default
            MsgBox("Email Foi Enviado! Verifique sua Caixa de Email.", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            ' Any failure resets the cursor and shows a fixed message; the exception text is not
            ' shown.
            Me.Cursor = Cursors.Default
            MsgBox("Não Foi Possível Enviar Email! Verifique suas permissões de Rede!", MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub
End Class
