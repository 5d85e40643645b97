' Event handlers for a configuration form that schedule a robot executable, check digital
' certificates and set up XML download options. Checkboxes and radio buttons enable, disable and
' clear the fields that depend on them, so turning an option off also drops its stored values. The
' shared folder dialog `fbd` is reused by three pickers, so each one sets its own description
' before showing it. `SalvarTask` writes a daily Windows scheduled task from the form's time,
' interval and account fields. The two certificate buttons either validate one certificate
' returned by the `Certificado` helper or list CurrentUser personal-store certificates that have
' digital-signature key usage in a grid.
Imports Microsoft.Win32
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceProcess
Imports System.Net.Mail
Imports TORROREXFuncoes.RFDComum
Imports TORROREXFuncoes
Imports System.Timers
Imports System.ComponentModel
Imports System.Runtime.InteropServices.ComTypes
Imports System.Security.Permissions
Imports System.Globalization.CultureInfo
Imports System.Net.Sockets

Partial Public Class frmRFDMonitorConf
    Inherits System.Windows.Forms.Form

    Private Sub TrackBarTentativas_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBarTentativas.Scroll
        ' Pads to two digits, so trackbar value 3 shows as "03" in the text box.
        txtQtdeTentativaReenvio.Text = Format(TrackBarTentativas.Value, "00")
    End Sub

    ''' <summary>
    ''' Val reads the leading number and returns 0 for non-numeric text, so "abc" becomes "00" and
    ''' "-3" becomes "00". The value is clamped to 0 through 10 before it is written back to the
    ''' trackbar; for example "12x" reads as 12, which becomes "10".
    ''' </summary>
    Private Sub txtQtdeTentativaReenvio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQtdeTentativaReenvio.LostFocus
        If Val(txtQtdeTentativaReenvio.Text) < 0 Then
            txtQtdeTentativaReenvio.Text = "00"
        End If
        If Val(txtQtdeTentativaReenvio.Text) > 10 Then
            txtQtdeTentativaReenvio.Text = "10"
        End If
        ' Format rounds fractions, so "7.6" becomes "08" and the trackbar is then set to 8.
        txtQtdeTentativaReenvio.Text = Format(Val(txtQtdeTentativaReenvio.Text), "00")
        TrackBarTentativas.Value = CInt(Val(txtQtdeTentativaReenvio.Text))
    End Sub

    ''' <summary>
    ''' Returns True only when the task was saved. On any exception the user is asked whether to
    ''' continue: Yes returns False, and No throws a new exception that the caller must handle.
    ''' </summary>
    Private Function SalvarTask() As Boolean
        Dim ret As Boolean = False
        Dim ScheduledTasks As TaskScheduler.ScheduledTasks = Nothing
        Dim MyTask As TaskScheduler.Task = Nothing
        Try
            ' If the service is stopped it is started, and the code goes on without waiting for it
            ' to reach the running state.
            Dim oControladoServico As New ServiceController("Agendador de tarefas")
            If oControladoServico.Status = ServiceControllerStatus.Stopped Then
                oControladoServico.Start()
            End If
            ScheduledTasks = New TaskScheduler.ScheduledTasks()
            Dim Name As String() = ScheduledTasks.GetTaskNames()
            Dim TarefaEncontrada As Boolean = False
            ' The listed names are compared trimmed, case-insensitively and with the ".job"
            ' suffix, while CreateTask and OpenTask below use the bare name "RFDMonitor".
            For ttc As Integer = 0 To Name.Length - 1
                If Name(ttc).Trim().ToUpper() = "RFDMONITOR.JOB" Then
                    TarefaEncontrada = True
                    Exit For
                End If
            Next
            If TarefaEncontrada = False Then
                MyTask = ScheduledTasks.CreateTask("RFDMonitor")
            Else
                MyTask = ScheduledTasks.OpenTask("RFDMonitor")
                ' Clearing the existing triggers makes a re-save replace the schedule instead of
                ' adding another daily trigger to it.
                MyTask.Triggers.Clear()
            End If
            ' The executable path is BaseDirectory concatenated directly with the file name, which
            ' relies on BaseDirectory ending in a path separator.
            MyTask.ApplicationName = System.AppDomain.CurrentDomain.BaseDirectory & "RFDRobo.exe"
            MyTask.Parameters = ""
            MyTask.Comment = "RFDMonitor.NET - Services Console"
            ' Both values are trimmed, so leading or trailing spaces in the password are not
            ' stored.
            MyTask.SetAccountInformation(txtUsuarioTarefa.Text.Trim(), txtSenhaTarefa.Text.Trim())
            MyTask.Priority = System.Diagnostics.ProcessPriorityClass.Normal

            ' Only the hour and minute of the start picker are used; its date part is ignored for
            ' the trigger start.
            Dim dt As New TaskScheduler.DailyTrigger(CShort(txtInicioTarefa.Value.Hour), CShort(txtInicioTarefa.Value.Minute))
            dt.Disabled = chkDesabilitadoTarefa.Checked
            ' When both start and end are 00:00 the task runs for the whole day (1440 minutes).
            ' Otherwise the window is the minute difference of the full picker values, e.g. 08:00
            ' to 18:00 gives 600.
            If Format(txtInicioTarefa.Value, "HH:mm") = "00:00" And Format(txtFinalTarefa.Value, "HH:mm") = "00:00" Then
                dt.DurationMinutes = 1440
            Else
                dt.DurationMinutes = CInt(DateDiff(DateInterval.Minute, txtInicioTarefa.Value, txtFinalTarefa.Value))
            End If
            dt.HasEndDate = False
            ' Inside the duration window the task repeats every interval, e.g. 30 gives runs at
            ' 08:00, 08:30 and onward until 18:00.
            dt.IntervalMinutes = Convert.ToInt32(txtIntervaloTarefa.Value)
            MyTask.Triggers.Add(dt)
            MyTask.Save()
            MyTask.Close()
            ' The references are set to Nothing after Close and Dispose so the Finally block does
            ' not release them a second time.
            MyTask = Nothing
            ScheduledTasks.Dispose()
            ScheduledTasks = Nothing
            ret = True
        Catch ex As Exception
            Dim msg As String = "O Seguinte Erro Ocorreu Abaixo: " & Chr(13) & Chr(10) & ex.Message
            msg &= Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Caso voce prossiga sem corrigir o problema voce deverá fazer o agendamento Diretamente no Gerenciador de Tarefas (Task Manager) do Sistema Operacional"
            msg &= Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Continuar?"
            If MsgBox(msg, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Throw New Exception("Agendamento Não Efetuado")
            End If
        Finally
            ' Releases the task and the scheduler when an exception stopped the normal path before
            ' it reached its own cleanup.
            If MyTask IsNot Nothing Then MyTask.Close()
            If ScheduledTasks IsNot Nothing Then ScheduledTasks.Dispose()
        End Try
        Return ret
    End Function

    Private Sub cmdPathCaixaEntradaXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathCaixaEntradaXML.Click
        ' These properties are set on every click because the same dialog also serves the download
        ' pickers with different descriptions. Cancelling clears the path.
        fbd.Description = "Selecione uma pasta para a Caixa de Entrada dos Arquivos XML"
        fbd.RootFolder = Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = True
        If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtPathCaixaEntradaXML.Text = fbd.SelectedPath
        Else
            txtPathCaixaEntradaXML.Text = ""
        End If
    End Sub

    Private Sub chkEnviarXMLCentralizador_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnviarXMLCentralizador.CheckedChanged
        ' Unchecking sending to the central collector also drops the inbox folder path.
        If chkEnviarXMLCentralizador.Checked = False Then
            txtPathCaixaEntradaXML.Text = ""
        End If
    End Sub

    Private Sub btnCertificados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCertificados.Click
        Dim oCert As New X509Certificate2
        Dim cert As New TORROREXFuncoes.Certificado
        Try
            ' The serial and subject are filled before the checks below, so when a later check
            ' fails the Catch clears them again.
            oCert = cert.BuscaCertificadoPorSubject("", True)
            txtCertificadoSerial.Text = oCert.SerialNumber.Trim
            txtCertificadoSubject.Text = oCert.Subject.Trim
            ' A certificate without a private key is rejected through the same Catch as every
            ' other failure and shows its message there.
            Dim pvk As AsymmetricAlgorithm = oCert.PrivateKey
            If pvk Is Nothing Then
                Throw New Exception("Certificado Digital sem Chave Privada")
            End If
            ' Verify runs the platform's basic chain validation, and a False result is turned into
            ' an exception so the fields are reset.
            If oCert.Verify() = False Then
                Throw New Exception("Erro ao efetuar Validação Básica da Cadeia de Certificados")
            End If

            MsgBox("Certificado Digital Validado Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Catch ex As Exception
            txtCertificadoSerial.Text = ""
            txtCertificadoSubject.Text = ""
            MsgBox("Erro Na Validação do Certificado Digital: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPathLogoSplashCliente.Click
        ofd.FileName = ""
        ofd.DefaultExt = ""
        ' Only image extensions are offered, and cancelling clears the logo path.
        ofd.Filter = "(Imagens)|*.jpg;*.jpeg;*.png;*.gif;*.bmp"
        If ofd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtLogoSplashCliente.Text = ofd.FileName
        Else
            txtLogoSplashCliente.Text = ""
        End If
    End Sub

    Private Sub btnListarCertificados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListarCertificados.Click
        ' Every column is added without a type, so all cells hold strings, including the ISO-style
        ' dates below.
        Dim dtCertificados As New DataTable
        dtCertificados.Columns.Add("CNPJ")
        dtCertificados.Columns.Add("SerialNumber")
        dtCertificados.Columns.Add("Subject")
        dtCertificados.Columns.Add("Emissor")
        dtCertificados.Columns.Add("ChavePrivada")
        dtCertificados.Columns.Add("InicioValidade")
        dtCertificados.Columns.Add("FinalValidade")

        ' Opens the current user's personal store with OpenExistingOnly, so the store is not
        ' created if it is absent.
        Dim store As X509Store = New X509Store("MY", StoreLocation.CurrentUser)
        store.Open(OpenFlags.OpenExistingOnly)
        Dim all As X509Certificate2Collection = store.Certificates
        Dim CertificadosFiltrados01 As X509Certificate2Collection
        ' When the date filter is on, only certificates valid at the current time are kept. The
        ' second checkbox passes validOnly True, which also drops certificates whose chain does
        ' not validate.
        If chkDatasValidas.Checked = True Then
            If chkValidosAssinaturaDigital.Checked = True Then
                CertificadosFiltrados01 = all.Find(X509FindType.FindByTimeValid, Date.Now, True)
            Else
                CertificadosFiltrados01 = all.Find(X509FindType.FindByTimeValid, Date.Now, False)
            End If
        Else
            CertificadosFiltrados01 = all
        End If
        ' The digital-signature key-usage filter is always applied, whatever the checkboxes say,
        ' and without chain validation.
        Dim CertificadosFiltradosDigitalSignature As X509Certificate2Collection = CertificadosFiltrados01.Find(X509FindType.FindByKeyUsage, X509KeyUsageFlags.DigitalSignature, False)
        ' The store is closed after filtering, and the filtered collection is still read
        ' afterwards.
        store.Close()

        For count As Integer = 0 To CertificadosFiltradosDigitalSignature.Count - 1
            Dim oCert As New X509Certificate2
            oCert = CertificadosFiltradosDigitalSignature(count)
            Dim row As DataRow = dtCertificados.NewRow
            row("SerialNumber") = oCert.SerialNumber.Trim
            row("Subject") = oCert.Subject
            row("Emissor") = oCert.Issuer
            row("ChavePrivada") = IIf(oCert.HasPrivateKey = True, "SIM", "NÃO")
            ' The effective and expiration strings use the current culture, CDate parses them back
            ' in that culture, and the result is reformatted as yyyy-MM-dd.
            row("InicioValidade") = Format(CDate(oCert.GetEffectiveDateString), "yyyy-MM-dd")
            row("FinalValidade") = Format(CDate(oCert.GetExpirationDateString), "yyyy-MM-dd")
            Dim CNPJ As String = ""
            Dim Nome As String = ""
            ' The helper fills both output variables, and only the CNPJ is placed in the row.
            Funcoes.RecuperaCNPJeNomeCertificadoDigital(oCert, CNPJ, Nome)
            row("CNPJ") = CNPJ
            dtCertificados.Rows.Add(row)
        Next

        ' Each click binds a new table, replacing the previous listing.
        DataGridView1.DataSource = dtCertificados
        DataGridView1.DataMember = ""

        ' This runs after binding because the grid generates its columns when the DataSource is
        ' assigned.
        For column As Integer = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(column).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = True
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        DataGridView1.MultiSelect = False
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    Private Sub chkDatasValidas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDatasValidas.CheckedChanged
        ' The signature-validity option is reset on every toggle and is enabled only with the date
        ' filter, because the listing reads it only inside that branch.
        chkValidosAssinaturaDigital.Checked = False
        If chkDatasValidas.Checked = False Then
            chkValidosAssinaturaDigital.Enabled = False
        Else
            chkValidosAssinaturaDigital.Enabled = True
        End If
    End Sub

    Private Sub chkDownloadFTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDownloadFTP.CheckedChanged
        ' Unchecking clears and disables the server, user and password boxes, so no stale
        ' credentials remain.
        If chkDownloadFTP.Checked = True Then
            txtServidorPOP.Enabled = True
            txtUsuarioPOP.Enabled = True
            txtSenhaPop.Enabled = True
        Else
            txtServidorPOP.Text = ""
            txtUsuarioPOP.Text = ""
            txtSenhaPop.Text = ""
            txtServidorPOP.Enabled = False
            txtUsuarioPOP.Enabled = False
            txtSenhaPop.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler, so switching fires it twice. Each run reads both
    ''' buttons, which leaves the controls consistent after the second call.
    ''' </summary>
    Private Sub optDownloadDestino_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDownloadDestinoEmail.CheckedChanged, optDownloadDestinoPath.CheckedChanged
        ' The path box is enabled only for path mode and is cleared otherwise.
        If optDownloadDestinoPath.Checked = True Then
            txtDownloadPath.Enabled = True
        Else
            txtDownloadPath.Enabled = False
            txtDownloadPath.Text = ""
        End If
        ' Leaving e-mail mode clears the address, SMTP, port, user and password and unchecks
        ' authentication.
        If optDownloadDestinoEmail.Checked = True Then
            txtDownloadEmail.Enabled = True
            txtDownloadEmailSMTP.Enabled = True
            txtDownloadEmailPorta.Enabled = True
            txtDownloadEmailUsuario.Enabled = True
            txtDownloadEmailSenha.Enabled = True
            chkDownloadEmailAutenticacao.Enabled = True
        Else
            txtDownloadEmail.Enabled = False
            txtDownloadEmail.Text = ""
            txtDownloadEmailSMTP.Enabled = False
            txtDownloadEmailSMTP.Text = ""
            txtDownloadEmailPorta.Enabled = False
            txtDownloadEmailPorta.Text = ""
            txtDownloadEmailUsuario.Enabled = False
            txtDownloadEmailUsuario.Text = ""
            txtDownloadEmailSenha.Enabled = False
            txtDownloadEmailSenha.Text = ""
            chkDownloadEmailAutenticacao.Enabled = False
            chkDownloadEmailAutenticacao.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same shared folder dialog with the download description; cancelling clears the download
    ''' path.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownloadPath.Click
        fbd.Description = "Selecione uma pasta para o Download dos XMLs"
        fbd.RootFolder = Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = True
        If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtDownloadPath.Text = fbd.SelectedPath
        Else
            txtDownloadPath.Text = ""
        End If
    End Sub

    Private Sub chkDownloadXML_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDownloadXML.CheckedChanged
        ' Checking the box selects path mode, which fires the destination handler that enables the
        ' path box.
        If chkDownloadXML.Checked = True Then
            grpDownloadXML.Enabled = True
            optDownloadDestinoPath.Checked = True
        Else
            grpDownloadXML.Enabled = False
            ' Both destination options are unchecked and every download field is cleared, so a
            ' disabled group stores nothing.
            optDownloadDestinoPath.Checked = False
            txtDownloadPath.Text = ""
            optDownloadDestinoEmail.Checked = False
            txtDownloadEmail.Text = ""
            txtDownloadEmailSMTP.Enabled = False
            txtDownloadEmailSMTP.Text = ""
            txtDownloadEmailPorta.Enabled = False
            txtDownloadEmailPorta.Text = ""
            txtDownloadEmailUsuario.Enabled = False
            txtDownloadEmailUsuario.Text = ""
            txtDownloadEmailSenha.Enabled = False
            txtDownloadEmailSenha.Text = ""
            chkDownloadEmailAutenticacao.Enabled = False
            chkDownloadEmailAutenticacao.Checked = False
            txtDownloadUsuario.Text = ""
            txtDownloadSenha.Text = ""
        End If
    End Sub

    Private Sub chkDownloadSATNFC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDownloadSATNFC.CheckedChanged
        ' Mirrors the XML download toggle for the SAT and NFC group: checking selects path mode,
        ' and unchecking clears the path, extraction type, e-mail, credentials and inbox option.
        If chkDownloadSATNFC.Checked = True Then
            grpDownloadSATNFC.Enabled = True
            optDownloadDestinoPathSATNFC.Checked = True
        Else
            grpDownloadSATNFC.Enabled = False
            optDownloadDestinoPathSATNFC.Checked = False
            txtDownloadPathSATNFC.Text = ""
            ' SelectedIndex -1 leaves the extraction type combo with no selection.
            cmbTipoExtracaoSATNFC.SelectedIndex = -1
            optDownloadDestinoEmailSATNFC.Checked = False
            txtDownloadEmailSATNFC.Text = ""
            txtDownloadUsuarioSATNFC.Text = ""
            txtDownloadSenhaSATNFC.Text = ""
            chkArquivosCaixaEntrada.Checked = False
        End If
    End Sub

    Private Sub cmdDownloadPathSATNFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownloadPathSATNFC.Click
        ' The shared dialog is configured again here for the SAT and NFC folder, and cancelling
        ' clears the path.
        fbd.Description = "Selecione uma pasta para o Download dos SAT e NFCs"
        fbd.RootFolder = Environment.SpecialFolder.MyComputer
        fbd.ShowNewFolderButton = True
        If fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtDownloadPathSATNFC.Text = fbd.SelectedPath
        Else
            txtDownloadPathSATNFC.Text = ""
        End If
    End Sub

    Private Sub optDownloadDestinoPathSATNFC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDownloadDestinoEmailSATNFC.CheckedChanged, optDownloadDestinoPathSATNFC.CheckedChanged
        ' Path mode also enables the extraction type combo; leaving path mode clears both the path
        ' and the combo selection.
        If optDownloadDestinoPathSATNFC.Checked = True Then
            txtDownloadPathSATNFC.Enabled = True
            cmbTipoExtracaoSATNFC.Enabled = True
        Else
            txtDownloadPathSATNFC.Enabled = False
            cmbTipoExtracaoSATNFC.Enabled = False
            txtDownloadPathSATNFC.Text = ""
            cmbTipoExtracaoSATNFC.SelectedIndex = -1
        End If
        ' The e-mail address box is enabled only for e-mail mode and is cleared otherwise.
        If optDownloadDestinoEmailSATNFC.Checked = True Then
            txtDownloadEmailSATNFC.Enabled = True
        Else
            txtDownloadEmailSATNFC.Enabled = False
            txtDownloadEmailSATNFC.Text = ""
        End If
    End Sub

    Private Sub cmbDestinoEnvioModo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDestinoEnvioModo.SelectedIndexChanged
        ' Only an option whose text starts with "3" shows the move destination path. Any other
        ' option, including empty text, where Mid returns "", hides the path and clears it.
        If Mid(cmbDestinoEnvioModo.Text, 1, 1) = "3" Then
            txtMoverPathDestino.Visible = True
        Else
            txtMoverPathDestino.Visible = False
            txtMoverPathDestino.Text = ""
        End If
    End Sub

End Class
