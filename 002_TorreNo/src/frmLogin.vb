Imports System.Data
Imports System.Data.OleDb
Imports System.Globalization

Imports TORROREXFuncoes
Imports TORROREXFuncoes.Diversos

''' <summary>
''' Collects a user name and password, loads configuration from an INI file beside the executable,
''' and opens the main menu form after a successful login. On load it stops the program unless the
''' short date pattern is day/month/year, and it launches a setup utility when the INI file is
''' missing; otherwise it reads the server, centralizer and certificate values into fields and
''' My.Settings. OK_Click relies on those fields. It first checks for a newer build and, when one is
''' found, downloads and runs the installer and ends the process. Only after that does it test the
''' database connection, validate the credentials and copy session values into shared Diversos
''' members. Several paths end the whole application with End rather than just closing this form.
''' </summary>
Public Class frmLogin
	Private Funcoes As New TORROREXMonitorFuncoes
	Private SenhaDigitada As String = ""
	Private DataHoraUltimoLogin As String = ""
	''' <summary>
	''' Server host read on load; OK_Click may replace it with a fallback host when the first
	''' connection attempt fails, and the replacement is used for the rest of the session.
	''' </summary>
	Private ServidorTaldaToGer As String = ""
	Private IDCentralizador As String = ""
	Private ExercicioEscolhido As String = ""
	Private CaixasEntradasRestritas As String = ""
	Private PerfilUsuario As String = ""
	''' <summary>
	''' Built from the application base directory, so the INI file is found next to the executable
	''' regardless of the current working directory.
	''' </summary>
	Private IniFile As String = System.AppDomain.CurrentDomain.BaseDirectory & "RFD.INI"
	''' <summary>
	''' Me.Close is followed by End, which terminates the whole process, so every handler that calls
	''' this quits the application rather than just this form.
	''' </summary>
	Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
		Me.Close()
		End
	End Sub
	Private Sub Login_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

		My.Settings.Save()
		Me.Height = 325

		Dim LocalFormatoData As String
		Dim ExisteIniFile As Boolean
		Dim Mensagem As String
		Dim VersaoApp As String

		'##############################################################################
		'Verifica Formato: dd/MM/aaaa( ou yyyy para ingles)
		'##############################################################################
		LocalFormatoData = CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
		' ToUpper makes the test case-insensitive, so dd/MM/yyyy and DD/MM/YYYY both pass; a
		' pattern such as M/d/yyyy fails both comparisons and the program ends.
		If LocalFormatoData.Trim.ToUpper <> "DD/MM/AAAA" And _
		   LocalFormatoData.Trim.ToUpper <> "DD/MM/YYYY" Then
			Mensagem = "As Opções de Data no Windows no 'Painel de Controle / Regional Settings' estão Inválidas."
			Mensagem &= vbCrLf & "O Formato Atual Configurado é: " & LocalFormatoData
			Mensagem &= vbCrLf & "O Formato deve ser: dd/MM/aaaa (ou dd/MM/yyyy se seu Windows é Ingles)"
			MsgBox(Mensagem, MsgBoxStyle.Critical, "MENSAGEM")
			MsgBox("O Programa Será Encerrado!", MsgBoxStyle.Critical, "MENSAGEM")
			End
		End If

		VersaoApp = Diversos.VersaoExecutavel()

		Me.Text = Me.Text & " - Versão: " & VersaoApp & " - Setup: " & Funcoes.DataHoraUltimoPacoteSetupAtualizacao()
		ExisteIniFile = System.IO.File.Exists(IniFile)

		' Shell is called with Wait set to True, so this blocks until the configuration utility
		' exits; the new INI values are not reread, so the user is told to restart and the process
		' then ends through Cancel_Click.
		If ExisteIniFile = False Then
			MsgBox("Não Existe o Arquivo de Configuração. Voce Será redirecionado Agora para o Utilitário de Configuração", MsgBoxStyle.Information, "MENSAGEM")
			Shell(System.AppDomain.CurrentDomain.BaseDirectory & "TalveZo.EXE", AppWinStyle.NormalFocus, True)
			MsgBox("Voce Deverá Reiniciar o Programa Novamente", MsgBoxStyle.Information, "MENSAGEM")
			Cancel_Click(sender, e)
		Else
			ServidorTaldaToGer = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ServidorTelveza", "sql.branco.servidor.example")
			' The default passed to INIRead covers a missing key; this line also covers a key that
			' is present but blank.
			If ServidorTaldaToGer.Trim.Length = 0 Then ServidorTaldaToGer = "sql.branco.servidor.example"
			IDCentralizador = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "Centralizador", "")
			My.Settings.PathNFeXML = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathNFeXML", "")
			My.Settings.CertificadoSerial = Funcoes.INIRead(IniFile, "NFE", "CertificadoSerial", "")
			My.Settings.OpcaoCertificadoPublico = Funcoes.INIRead(IniFile, "NFE", "OpcaoCertificadoPublico", "N")
			' Stamp written at the end of a successful login; it is passed to the version check on
			' the next OK click.
			DataHoraUltimoLogin = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "DataHoraUltimoLogin", "")

			'##############################################################################
			'Alimenta usuário e senha digitados nas últimas execuções no controle de Login
			'##############################################################################
			chkReset.Checked = False
			' Prefilled from the value saved after the last successful login; focus goes to the
			' password box when a user name is already known.
			txtUsuarioLogin.Text = My.Settings.UsuarioLogin
			txtSenha.Text = ""
			If txtUsuarioLogin.Text.Trim.Length = 0 Then
				txtUsuarioLogin.Focus()
			Else
				txtSenha.Focus()
			End If

		End If

	End Sub
	''' <summary>
	''' Runs in this order: update check (which may end the process), input checks, a connection
	''' test with one fallback retry, credential validation, publication of session globals, then
	''' either the menu or shutdown depending on MsgError.
	''' </summary>
	Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

		Dim CarregaForm As Boolean
		Dim ConnectionStringBase As String
		Dim ConnectionStringDB2 As String
		Dim cnDataBaseDB2 As OleDbConnection
		Dim Cont As Integer
		Dim MsgError As String
		Dim NomeCentralizador As String
		Dim SegurancaCls As Seguranca
		Dim TestesFuncionais As Boolean

		'############################################################################
		' Verifica Se Existe Versão Mais Atualizada
		'############################################################################
		Dim VersãoAtualizadaDownLoad As String
		Dim DestinoPath As String
		Dim rede As String
		Dim arquivo As String
		Dim TelaProgresso As TORROREXFuncoes.DisplayDownload
		Dim msg As String
		Dim ex As Exception

		' A non-empty result means a newer build is available; the user name and the last-login
		' stamp are sent along with the server name.
		VersãoAtualizadaDownLoad = Funcoes.VerificaVersaoAtual(ServidorTaldaToGer, txtUsuarioLogin.Text.Trim, DataHoraUltimoLogin)

		' Either condition starts the download. For a version "2.1.5" the file name becomes
		' Setup_UpdateRFDMonitor_215.exe; when only the INI flag is set and the version is empty,
		' the name is Setup_UpdateRFDMonitor_.exe.
		If VersãoAtualizadaDownLoad.Trim.Length <> 0 _
		Or Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "EfetuarDownloadAtualizacaoBuild", "N") = "S" Then

			Me.Cursor = Cursors.WaitCursor
			DestinoPath = "C:\Temp"
			If System.IO.Directory.Exists(DestinoPath) = False Then
				System.IO.Directory.CreateDirectory(DestinoPath)
			End If

			rede = "https://downloads.servidor.example/download/"
			arquivo = "Setup_UpdateRFDMonitor_" & VersãoAtualizadaDownLoad.Replace(".", "") & ".exe"
			TelaProgresso = New TORROREXFuncoes.DisplayDownload
			Try
				' Repaints the form and processes pending messages so the wait cursor appears
				' before the modal download dialog opens.
				Me.Refresh()
				Application.DoEvents()

				TelaProgresso.URLArquivoDownload = rede & arquivo
				TelaProgresso.PathArquivoDestino = DestinoPath & "\" & arquivo
				TelaProgresso.TituloTela = "AGUARDE! Baixando Arquivo de Atualização: " & arquivo
				TelaProgresso.PodeInterromperComESC = False
				TelaProgresso.MostrarMensagemNoErro = False
				TelaProgresso.ShowDialog()
				' The dialog reports failure through DownloadOK rather than throwing, so the
				' failure is turned into an exception here and gets the same message as other
				' download errors.
				If TelaProgresso.DownloadOK = False Then
					Throw New Exception(TelaProgresso.MensagemErro)
				End If
			Catch ex
				msg = "Erro ao Fazer o Download para o Arquivo " & DestinoPath & "\" & arquivo
				msg &= vbCrLf & vbCrLf & "Verifique sua conexão com a Internet e tente novamente."
				msg &= vbCrLf & vbCrLf & "Caso não haja problema com sua conexão internet, entre em contato com o Suporte Técnico."
				msg &= vbCrLf & vbCrLf & "Mensagem: " & ex.Message
				' The rebuilt exception leaves this handler; the Finally block still runs first
				' and restores the cursor.
				Throw New Exception(msg)
			Finally
				Me.Cursor = Cursors.Default
				TelaProgresso = Nothing
			End Try

			' The forcing flag is cleared before the installer runs, so the next start does not
			' download again unless the version check reports a newer build.
			Funcoes.INIWrite(IniFile, "RFDMONITORSERVICES", "EfetuarDownloadAtualizacaoBuild", "N")

			' Shell does not wait here; End terminates this process immediately, so the login
			' never continues after an update starts.
			Shell(DestinoPath & "\" & arquivo, AppWinStyle.NormalFocus)
			End

		End If
		'############################################################################

		MsgError = ""
		CarregaForm = True
		' This compares the raw text, so whitespace-only entries pass this check; trimmed values
		' are what get sent to validation below.
		If txtSenha.Text = "" Or txtUsuarioLogin.Text = "" Then
			MsgError = "Informe o Usuário e Senha"
			MsgBox(MsgError, MsgBoxStyle.Information, "MENSAGEM")
		Else
			If Len(Trim(IDCentralizador)) = 0 Then
				MsgError = "Instalação Não Configurada para RaldaTor (IDCentralizador)"
				MsgBox(MsgError, MsgBoxStyle.Information, "MENSAGEM")
			Else

				NomeCentralizador = ""
				TestesFuncionais = False
				cnDataBaseDB2 = New OleDbConnection

				ConnectionStringBase = ""
				ConnectionStringDB2 = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorTaldaToGer, txtUsuarioLogin.Text.Trim, Diversos.LogadoAmbienteHomologacao)
				cnDataBaseDB2.ConnectionString = ConnectionStringDB2

				'********************************************************************
				'Rotinas de Acesso ao Banco de Dados
				'********************************************************************
				Cont = 0
				' At most two passes. The first uses the configured server. If it fails, the
				' server switches to a fallback and the loop retries. A second failure sets
				' MsgError and jumps to the exit label, which then closes the application.
				While Cont < 2
					Try
						'Abre Fecha Database para Criar Banco Se Primeiro Acesso
						If cnDataBaseDB2.State = ConnectionState.Closed Then
							' Opening and immediately closing the connection only proves that the
							' server is reachable with this connection string.
							cnDataBaseDB2.Open()
						End If
						If cnDataBaseDB2.State = ConnectionState.Open Then
							cnDataBaseDB2.Close()
						End If
						Exit While
					Catch exConexao As Exception
						If Cont >= 1 Then
							MsgError = "ERRO DE ACESSO AO SERVIDOR DE CONTINGÊNCIA!" & vbCrLf & vbCrLf & "Tente conexão mais tarde ou entre em contato com o Departamento de Suporte para previsão de conclusão dos trabalhos de Manutenção/Upgrade!"
							MsgBox(MsgError, MsgBoxStyle.Exclamation, "MENSAGEM")
							GoTo SairConectDataBase
						End If
						' The fallback depends on whether the current host name contains the
						' second homologation marker; any other host falls back to the
						' production-style host.
						If ServidorTaldaToGer.ToUpper.IndexOf("sql.homol2.".ToUpper) >= 0 Then
							ServidorTaldaToGer = "sql.homol.preto.servidor.example"
						Else
							ServidorTaldaToGer = "sql.preto.servidor.example"
						End If
						ConnectionStringDB2 = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorTaldaToGer, txtUsuarioLogin.Text.Trim, Diversos.LogadoAmbienteHomologacao)
						cnDataBaseDB2.ConnectionString = ConnectionStringDB2
					End Try
					Cont += +1
				End While
				'********************************************************************

				Diversos.AdminUser = "N"
				SegurancaCls = New Seguranca(txtUsuarioLogin.Text.Trim)
				' When validation fails, the handler returns with the form still open, so the user
				' can correct the entry and try again.
				If SegurancaCls.VerificaSeLoginValido(ConnectionStringDB2, txtUsuarioLogin.Text.Trim, txtSenha.Text.Trim, False) = False Then
					Exit Sub
				End If

				' AdminUser stays "N" unless the profile is non-empty, in which case it takes the
				' profile value itself.
				If SegurancaCls.PerfilUsuario.Trim.Length <> 0 Then Diversos.AdminUser = SegurancaCls.PerfilUsuario
				PerfilUsuario = SegurancaCls.PerfilUsuario
				Diversos.PerfilUsuario = PerfilUsuario

                ' This account gets an extra check: the upper-cased typed password must equal a
                ' fixed literal, which makes the comparison ignore the case of the input.
                If UCase(txtUsuarioLogin.Text) = "NSQP" Then
                    If UCase(txtSenha.Text) <> "SENHA_MASTER_PLACEHOLDER" Then
                        MsgBox("Senha Master Inválida!", MsgBoxStyle.Information, "MENSAGEM")
                        Exit Sub
                    End If
                End If

				Try
					'Carrega Variaveis Globais
					Diversos.ConnectionStringDB2 = ConnectionStringDB2
					Diversos.ConnectionStringDB = ConnectionStringBase
					Diversos.CaixasEntradasRestritas = CaixasEntradasRestritas
					Diversos.PerfilUsuario = PerfilUsuario
					Diversos.IDCentralizador = IDCentralizador.Trim
					Diversos.NomeCentralizador = NomeCentralizador
					Diversos.UsuarioLogin = txtUsuarioLogin.Text
					Diversos.UsuarioNome = SegurancaCls.nome
					Diversos.UsuarioEmail = SegurancaCls.Email
					My.Settings.UsuarioLogin = txtUsuarioLogin.Text
					My.Settings.Save()
					Funcoes.INIWrite(IniFile, "RFDMONITORSERVICES", "Centralizador", IDCentralizador)
					' Written in a fixed dd/MM/yyyy HH:mm:ss layout and read back as
					' DataHoraUltimoLogin on the next load.
					Funcoes.INIWrite(IniFile, "RFDMONITORSERVICES", "DataHoraUltimoLogin", Format(Now, "dd/MM/yyyy HH:mm:ss"))
				Catch exDeuRuim As Exception
					' Any failure while publishing the globals sets MsgError, so the code after
					' the label closes the application instead of opening the menu.
					MsgError = "Mensagem do Sistema: " & exDeuRuim.Message
					MsgBox(MsgError, MsgBoxStyle.Information, "MENSAGEM")
				End Try


' Reached both by normal flow and by the GoTo after the second connection failure; in the GoTo
' case MsgError is already set.
SairConectDataBase:
				OK.Enabled = True
				If cnDataBaseDB2.State = ConnectionState.Open Then cnDataBaseDB2.Close()

				' An empty MsgError means every step succeeded. The login form is only hidden, not
				' closed, because closing it would go through Cancel_Click and end the process.
				If Len(Trim(MsgError)) = 0 Then
					My.Settings.Save()
					frmGadgetMenu.Show()
					Me.Hide()
				Else
					Cancel_Click(sender, e)
				End If

			End If
		End If

	End Sub
	Private Sub txtUsuarioLogin_GotFocus(sender As Object, e As System.EventArgs) Handles txtUsuarioLogin.GotFocus
        ' The password is cleared whenever the user field gains focus, so a typed password never
        ' stays paired with a changed user name.
        txtSenha.Text = ""
        lblSenha.Text = "Senha:"
	End Sub
	''' <summary>
	''' Declining sets Checked back to False, which raises this event again; the If ignores that
	''' unchecked call.
	''' </summary>
	Private Sub chkReset_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkReset.CheckedChanged
		Dim resposta As MsgBoxResult

		If chkReset.Checked = True Then
			resposta = MsgBox("Deseja Apagar da Memoria de Uso dos Settings da Aplicação?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "MENSAGEM")
			If resposta = MsgBoxResult.No Then
				chkReset.Checked = False
				Exit Sub
			End If
			' Resetting restores the default My.Settings values, including the remembered user
			' name, and the application then ends so the user starts again.
			My.Settings.Reset()
			MsgBox("Execução do RESET da Memória de Uso dos Settings Executado com Sucesso!  Entre Novamente na Aplicação", MsgBoxStyle.Exclamation, "MENSAGEM")

			Cancel_Click(sender, e)
		End If

	End Sub
	Private Sub txtUsuarioLogin_Leave(sender As Object, e As System.EventArgs) Handles txtUsuarioLogin.Leave
		' MaxLength only limits what the user types; it does not shorten text that is already in
		' the box.
		txtSenha.MaxLength = 10
	End Sub
	''' <summary>
	''' Manual update: the installer name comes from the running executable's version, not from a
	''' server-reported version, and the process ends once the installer starts.
	''' </summary>
	Private Sub btnDownload_Click(sender As System.Object, e As System.EventArgs) Handles btnDownload.Click

		' The download continues only when this call returns True; otherwise the handler returns
		' without asking anything.
		If Funcoes.ProcessosRFDMonitorFechados() = False Then
			Exit Sub
		End If

		Dim resposta As MsgBoxResult
		Dim latestVersion As String = ""

		resposta = MsgBox("Deseja Baixar o Atual Pacote de Atualização Para Instalar Atualização?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "MENSAGEM")
		If resposta = MsgBoxResult.No Then
			Exit Sub
		End If

		latestVersion = Diversos.VersaoExecutavel()

		Me.Cursor = Cursors.WaitCursor
		Dim DestinoPath As String = "C:\Temp"
		If System.IO.Directory.Exists(DestinoPath) = False Then
			System.IO.Directory.CreateDirectory(DestinoPath)
		End If

		Dim rede As String = "https://downloads.servidor.example/download/"
		Dim arquivo As String = "Setup_UpdateRFDMonitor_" & latestVersion.Replace(".", "") & ".exe"
		Dim TelaProgresso As TORROREXFuncoes.DisplayDownload = New TORROREXFuncoes.DisplayDownload
		Try
			Me.Refresh()
			Application.DoEvents()

			TelaProgresso.URLArquivoDownload = rede & arquivo
			TelaProgresso.PathArquivoDestino = DestinoPath & "\" & arquivo
			TelaProgresso.TituloTela = "AGUARDE! Baixando Arquivo de Atualização: " & arquivo
			TelaProgresso.PodeInterromperComESC = False
			TelaProgresso.MostrarMensagemNoErro = False
			TelaProgresso.ShowDialog()
			If TelaProgresso.DownloadOK = False Then
				Throw New System.Exception(TelaProgresso.MensagemErro)
			End If
		Catch ex As Exception
			Dim msg As String = "Erro ao Fazer o Download para o Arquivo " & DestinoPath & "\" & arquivo
			msg &= vbCrLf & vbCrLf & "Verifique sua conexão com a Internet e tente novamente."
			msg &= vbCrLf & vbCrLf & "Caso não haja problema com sua conexão internet, entre em contato com o Suporte Técnico."
			msg &= vbCrLf & vbCrLf & "Mensagem: " & ex.Message
			Throw New System.Exception(msg)
		Finally
			Me.Cursor = Cursors.Default
			TelaProgresso = Nothing
		End Try

		Shell(DestinoPath & "\" & arquivo, AppWinStyle.NormalFocus)
		End

	End Sub
End Class
