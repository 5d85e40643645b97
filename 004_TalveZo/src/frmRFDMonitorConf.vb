' Loads the monitor's configuration from an RFD.INI file in the application folder into the form's
' controls, and lets the user pick the working folders. Before anything is read, Form_Load checks
' that the Windows short date pattern is day/month/year and ends the process otherwise, because
' later steps turn "dd/MM/yyyy" strings into dates through the current culture. Settings are read
' key by key from several INI sections through the shared Funcoes helper, with a fallback value
' passed as the last argument. The folder buttons share one FolderBrowserDialog, and Cancel
' terminates the whole application.
Imports System.Globalization
Imports System.Security.Principal

Partial Public Class frmRFDMonitorConf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by all four folder buttons; each handler resets Description, RootFolder and
    ''' ShowNewFolderButton before showing it, so no setting carries over between buttons.
    ''' </summary>
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtPathBackupEnviados As System.Windows.Forms.TextBox
    Friend WithEvents txtPathErros As System.Windows.Forms.TextBox
    Friend WithEvents txtPathLixeira As System.Windows.Forms.TextBox
    Friend WithEvents txtPathCaixaEntrada As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Kept in step with txtQtdeTentativaReenvio: Form_Load sets both from the same
    ''' QtdeTentativaReenvio value.
    ''' </summary>
    Friend WithEvents TrackBarTentativas As System.Windows.Forms.TrackBar
    Friend WithEvents txtQtdeTentativaReenvio As System.Windows.Forms.TextBox
    Friend WithEvents chkAtivarFiltro As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubPastaErros As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubPastaBackupEnviados As System.Windows.Forms.CheckBox
    Friend WithEvents txtCertificadoSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtCertificadoSerial As System.Windows.Forms.TextBox
    Friend WithEvents chkDesabilitadoTarefa As System.Windows.Forms.CheckBox
    Friend WithEvents txtIntervaloTarefa As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtFinalTarefa As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtInicioTarefa As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtConfSenhaTarefa As System.Windows.Forms.TextBox
    Friend WithEvents txtSenhaTarefa As System.Windows.Forms.TextBox
    Friend WithEvents txtUsuarioTarefa As System.Windows.Forms.TextBox
    Friend WithEvents txtLogoSplashCliente As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Although named chk, these are RadioButtons, so checking one in Form_Load can clear a sibling
    ''' in the same container.
    ''' </summary>
    Friend WithEvents chkDownloadNFeSomenteNaoValidadas As System.Windows.Forms.RadioButton
    Friend WithEvents chkDownloadNFeTodos As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Helper used for every INI read and for the password formatting in Form_Load.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim ServidorTelveza As String = ""

    Dim LogadoAmbienteHomologacao As String = ""

    ''' <summary>
    ''' Full path to RFD.INI beside the executable; assigned in Form_Load before the first INI read.
    ''' </summary>
    Dim IniFile As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Order matters here: the culture check runs first, combo boxes are filled before stored
    ''' values are matched against them, and some CheckedChanged handlers are called by hand around
    ''' the assignments.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim valor As String

        Dim valor2 As String

        valor = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
        ' Comparison is case-insensitive through ToUpper, so "dd/MM/yyyy" passes as "DD/MM/YYYY",
        ' while "M/d/yyyy" becomes "M/D/YYYY", matches neither and stops the program.
        If valor.Trim.ToUpper <> "DD/MM/AAAA" And valor.Trim.ToUpper <> "DD/MM/YYYY" Then

            valor2 = "As Opções de Data no Windows no 'Painel de Controle / Regional Settings' estão Inválidas."
            valor2 = valor2 & vbNewLine & "O Formato Atual Configurado é: " & valor
            valor2 = valor2 & vbNewLine & "O Formato deve ser: dd/MM/aaaa (ou dd/MM/yyyy se seu Windows é Ingles)"
            ' After the two critical messages, End terminates the process at once, so the rest of
            ' the load never runs.
            MsgBox(valor2, MsgBoxStyle.Critical, "MENSAGEM")
            MsgBox("O Programa Será Encerrado!", MsgBoxStyle.Critical, "MENSAGEM")
            End
        End If

        Me.Text = Me.Text & " - Versão: " & TORROREXFuncoes.Diversos.VersaoExecutavel

        IniFile = AppDomain.CurrentDomain.BaseDirectory + "RFD.INI"

        ServidorTelveza = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "ServidorTelveza", "sql.servidor.example")

        ' Any exception below shows only its message and skips the remaining reads, leaving later
        ' controls at their designer values.
        Try
            cmbDestinoEnvioModo.Items.Clear()
            cmbDestinoEnvioModo.Items.Add("1-Diretamente ao Servidor")
            cmbDestinoEnvioModo.Items.Add("2-Via Web Service RFDWS")
            cmbDestinoEnvioModo.Items.Add("3-Mover Para a Pasta ......")
            cmbDestinoEnvioModo.SelectedIndex = 0

            cmbSistemaFiscal.Items.Clear()
            cmbSistemaFiscal.Items.Add(" ")
            cmbSistemaFiscal.Items.Add("CONTIMATIC")
            cmbSistemaFiscal.Items.Add("DPCOMP")
            cmbSistemaFiscal.Items.Add("FOLHAMATIC")
            cmbSistemaFiscal.Items.Add("GLANDATA")
            cmbSistemaFiscal.Items.Add("PROSOFT")
            cmbSistemaFiscal.Items.Add("BRASIL")
            cmbSistemaFiscal.SelectedIndex = 0

            cmbTipoExtracaoSATNFC.Items.Clear()
            cmbTipoExtracaoSATNFC.Items.Add("PLANILHA")
            cmbTipoExtracaoSATNFC.Items.Add("XML")
            cmbTipoExtracaoSATNFC.SelectedIndex = -1


            txtPathCaixaEntrada.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathCaixaEntrada", AppDomain.CurrentDomain.BaseDirectory + "CAT52")

            txtPathCaixaEntradaXML.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathCaixaEntradaXML", AppDomain.CurrentDomain.BaseDirectory + "XML_CONTABILIDADE")

            ' Val turns the stored text into a number, so "01" becomes 1; the TrackBar throws if
            ' that number is outside its Minimum..Maximum, sending control to the Catch.
            txtQtdeTentativaReenvio.Text = Val(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "QtdeTentativaReenvio", "01"))
            TrackBarTentativas.Value = Val(txtQtdeTentativaReenvio.Text)

            ' Any stored value other than exactly "N", including lowercase "n", checks the box.
            chkAtivarFiltro.Checked = IIf(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "AtivarFiltro", "S") = "N", False, True)
            txtsearchPatterPadrao.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "searchPatterPadrao", "*.*")

            txtPathLixeira.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathLixeira", AppDomain.CurrentDomain.BaseDirectory + "LIXEIRA")
            txtPathErros.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathErros", AppDomain.CurrentDomain.BaseDirectory + "ERROS")
            txtPathBackupEnviados.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "PathBackupEnviados", AppDomain.CurrentDomain.BaseDirectory + "ENVIADOS")

            txtLogoSplashCliente.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "LogoSplashCliente", "")

            chkSubPastaErros.Checked = IIf(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "SubPastaErros", "N") = "N", False, True)
            chkSubPastaBackupEnviados.Checked = IIf(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "SubPastaBackupEnviados", "N") = "N", False, True)

            Dim iForm As Integer = 0
            For iForm = 0 To cmbSistemaFiscal.Items.Count - 1
                If cmbSistemaFiscal.Items.Item(iForm).ToString.Trim = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "SistemaFiscal", "") Then
                    cmbSistemaFiscal.SelectedIndex = iForm
                    Exit For
                End If
            Next

            ' Called by hand because setting Value in code does not raise the TrackBar's Scroll
            ' event.
            TrackBarTentativas_Scroll(sender, e)

            Dim UserAut As String = WindowsIdentity.GetCurrent().Name.ToString()

            txtUsuarioTarefa.Text = UserAut
            txtSenhaTarefa.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "SenhaTarefa", "")
            ' Prefilled with the stored password so both fields match until the user edits one.
            txtConfSenhaTarefa.Text = txtSenhaTarefa.Text

            ' Builds text like today's date plus " 08:30" and converts it to Date with the current
            ' culture, which only reads day and month correctly because of the pattern check at
            ' the start.
            txtInicioTarefa.Value = Format(Now(), "dd/MM/yyyy") & " " & Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "InicioTarefa", "00:00")
            txtFinalTarefa.Value = Format(Now(), "dd/MM/yyyy") & " " & Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "FinalTarefa", "00:00")

            ' NumericUpDown throws if the stored number falls outside its Minimum..Maximum.
            txtIntervaloTarefa.Value = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "IntervaloTarefa", 0)
            chkDesabilitadoTarefa.Checked = IIf(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "DesabilitadoTarefa", "N") = "N", False, True)

            ' FindString matches the first item starting with the stored text, ignoring case; text
            ' matching no item gives -1 and clears the selection.
            cmbDestinoEnvioModo.SelectedIndex = cmbDestinoEnvioModo.FindString(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "DestinoEnvioModo", "1"))
            txtMoverPathDestino.Text = Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "MoverPathDestino", "")

            chkEnviarXMLCentralizador.Checked = IIf(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "EnviarXMLCentralizador", "S") = "N", False, True)
            ' Called explicitly because CheckedChanged fires only when Checked actually changes,
            ' so an unchanged value would not refresh the dependent controls.
            chkEnviarXMLCentralizador_CheckedChanged(sender, e)

            ' Runs with the designer's Checked state, before the stored value is applied on the
            ' next line.
            chkDownloadFTP_CheckedChanged(sender, e)
            chkDownloadFTP.Checked = IIf(Funcoes.INIRead(IniFile, "POP", "XML", "N") = "N", False, True)
            txtServidorPOP.Text = Funcoes.INIRead(IniFile, "POP", "ServidorPOP", "")
            txtUsuarioPOP.Text = Funcoes.INIRead(IniFile, "POP", "UsuarioPOP", "")
            txtSenhaPop.Text = Funcoes.INIRead(IniFile, "POP", "SenhaPop", "")

            optDownloadDestino_CheckedChanged(sender, e)
            chkDownloadXML.Checked = IIf(Funcoes.INIRead(IniFile, "DOWNLOADXML", "XML", "N") = "N", False, True)

            chkDownloadXML_CheckedChanged(sender, e)

            txtDownloadUsuario.Text = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadUsuario", "")
            ' Unlike the POP and e-mail passwords, the two download passwords pass through
            ' FormatCriptoInfoCliente with False before display.
            txtDownloadSenha.Text = Funcoes.FormatCriptoInfoCliente(Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadSenha", ""), False)
            txtDownloadPath.Text = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadPath", "")
            txtDownloadEmail.Text = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmail", "")
            txtDownloadEmailSMTP.Text = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailSMTP", "")
            txtDownloadEmailPorta.Text = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailPorta", "")
            txtDownloadEmailUsuario.Text = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailUsuario", "")
            txtDownloadEmailSenha.Text = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailSenha", "")
            chkDownloadEmailAutenticacao.Checked = IIf(Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadEmailAutenticacao", "N") = "N", False, True)
            chkDownloadNFeSomenteNaoValidadas.Checked = IIf(Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadNFeSomenteNaoValidadas", "N") = "N", False, True)
            chkDownloadNFeSomenteValidadas.Checked = IIf(Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadNFeSomenteValidadas", "N") = "N", False, True)

            Dim vDestino As String
            vDestino = Funcoes.INIRead(IniFile, "DOWNLOADXML", "DownloadDestino", "PASTA")
            ' A value other than "PASTA" or "EMAIL" leaves both options as the designer set them.
            If vDestino = "PASTA" Then
                optDownloadDestinoPath.Checked = True
            ElseIf vDestino = "EMAIL" Then
                optDownloadDestinoEmail.Checked = True
            End If


            txtDownloadUsuarioSATNFC.Text = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadUsuario", "")
            txtDownloadSenhaSATNFC.Text = Funcoes.FormatCriptoInfoCliente(Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadSenha", ""), False)
            txtDownloadPathSATNFC.Text = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadPath", "")

            ' Stored text matching neither "PLANILHA" nor "XML" gives -1 and leaves no type
            ' selected.
            cmbTipoExtracaoSATNFC.SelectedIndex = cmbTipoExtracaoSATNFC.FindString(Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "TipoExtracaoSATNFC", "PLANILHA"))

            txtDownloadEmailSATNFC.Text = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadEmail", "")

            vDestino = Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "DownloadDestino", "PASTA")
            If vDestino = "PASTA" Then
                optDownloadDestinoPathSATNFC.Checked = True
            ElseIf vDestino = "EMAIL" Then
                optDownloadDestinoEmailSATNFC.Checked = True
            End If

            ' Here the test is reversed: only exactly "S" checks the box, so lowercase "s" leaves
            ' it unchecked.
            chkArquivosCaixaEntrada.Checked = IIf(Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "ArquivosCaixaEntrada", "S") = "S", True, False)

            optDownloadDestinoPathSATNFC_CheckedChanged(sender, e)
            chkDownloadSATNFC.Checked = IIf(Funcoes.INIRead(IniFile, "DOWNLOADSATNFC", "SATNFC", "N") = "N", False, True)

            chkDownloadSATNFC_CheckedChanged(sender, e)

            txtCertificadoSerial.Text = Funcoes.INIRead(IniFile, "NFE", "CertificadoSerial", "")
            txtCertificadoSubject.Text = Funcoes.INIRead(IniFile, "NFE", "CertificadoSubject", "")
            chkOpcaoCertificadoPublico.Checked = IIf(Funcoes.INIRead(IniFile, "NFE", "OpcaoCertificadoPublico", "S") = "S", True, False)

            ' Val gives 0 for non-numeric text, so "abc" shows as 0 rather than raising an error.
            txtQtdeLimiteArquivosECFSubir.Text = Val(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "QtdeLimiteArquivosECFSubir", "50"))
            txtQtdeLimiteArquivosXMLSubir.Text = Val(Funcoes.INIRead(IniFile, "RFDMONITORSERVICES", "QtdeLimiteArquivosXMLSubir", "100"))

        Catch ex As Exception
            ' The message has no title or icon, and loading stops at the failing line.
            MsgBox(ex.Message)
        End Try
    End Sub



    ''' <summary>
    ''' Cancelling the dialog clears the path instead of keeping the previous one; the other folder
    ''' buttons behave the same way.
    ''' </summary>
    Private Sub cmdPathCaixaEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathCaixaEntrada.Click
        fbd.Description = "Selecione uma pasta para a Caixa de Entrada para a NFP"
        fbd.RootFolder = System.Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = True

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtPathCaixaEntrada.Text = fbd.SelectedPath
        Else
            Me.txtPathCaixaEntrada.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Close is followed by End, which ends the whole process instead of returning to any caller.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' fbd keeps SelectedPath between uses, so this dialog opens at whatever folder the last button
    ''' chose.
    ''' </summary>
    Private Sub cmdPathLixeira_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathLixeira.Click
        fbd.Description = "Selecione uma pasta para a Lixeira"
        fbd.RootFolder = System.Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = True

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtPathLixeira.Text = fbd.SelectedPath
        Else
            Me.txtPathLixeira.Text = ""
        End If
    End Sub

    Private Sub cmdPathErros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathErros.Click
        fbd.Description = "Selecione uma pasta para a Pasta de Arquivos com Erros"
        fbd.RootFolder = System.Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = True

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtPathErros.Text = fbd.SelectedPath
        Else
            Me.txtPathErros.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Only the dialog text and the target text box differ from the other folder handlers.
    ''' </summary>
    Private Sub cmdPathBackupEnviados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathBackupEnviados.Click
        fbd.Description = "Selecione uma pasta para a Pasta de Backup dos Arquivos Transmitidos/Enviados"
        fbd.RootFolder = System.Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = True

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtPathBackupEnviados.Text = fbd.SelectedPath
        Else
            Me.txtPathBackupEnviados.Text = ""
        End If
    End Sub

End Class
