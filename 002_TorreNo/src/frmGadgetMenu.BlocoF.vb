' Menu handlers that open the tax-record maintenance screens for the inbox currently chosen on the
' toolbar. Each handler runs the same gate in a fixed order: a per-menu permission check, then
' checks that a specific, non-blocked inbox is selected and has the required settings. Only after
' all of these pass does it build a new modal form, copy the form-level connection strings,
' exercise and inbox values into it, and show it. Two handlers also load the inbox record through
' CaixaEntrada and take extra fields from it. The handlers share only form-level state that they
' read, never write.
Imports TORROREXFuncoes
Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Opens the opening-stock presumed-credit screen. It applies the full gate: permission,
    ''' specific inbox, not blocked, tax regime set and activity indicator set.
    ''' </summary>
    Private Sub mnuF150_Click(sender As Object, e As EventArgs) Handles mnuF150.Click

        ' Only the permission check is inside Try. If the check throws, for example because the
        ' database cannot be reached, the exception text is shown and the handler stops, so a
        ' check that cannot finish never opens the screen.
        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
            ' The clicked menu item is passed as sender, so permission is decided per menu entry
            ' for the profile in PerfilUsuario. The lookup uses ConnectionStringDB2.
            If objSeguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' Rejects both the no-selection case (index -1) and the combo's aggregate entry, which is
        ' matched by its literal display text. Or evaluates both sides, and both are plain
        ' property reads.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Even with a combo choice, the form-level inbox identifier must have text after trimming,
        ' so "   " counts as empty.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the handler without a message from this code.
        If CaixaEntradaBloqueada = True Then Exit Sub

        ' A blank or whitespace-only regime stops processing before any form is built.
        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The activity indicator is checked after the regime, so an inbox missing both only shows
        ' the regime message.
        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim prgBlocoF150 As frmF150 = New frmF150

        ' The title ends with the trimmed combo text in parentheses. For example, a combo text of
        ' " Loja 1 " gives "... -    (Loja 1)".
        prgBlocoF150.Text = "Crédito Presumido Sobre Estoque de Abertura -    (" & cmbCaixaEntrada.Text.Trim & ")"
        prgBlocoF150.CaixaEntrada = CaixaEntradaSelecionada
        ' Throughout this file the property named CENTRALIZADOR receives ConnectionStringDB and
        ' the one named MYGASGER receives ConnectionStringDB2. Swapping them would point the
        ' dialog at the other database.
        prgBlocoF150.ConnectionStringSPED = ConnectionStringSPED
        prgBlocoF150.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgBlocoF150.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgBlocoF150.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgBlocoF150.MySettingsExercicioEscolhido = ExercicioEscolhido
        prgBlocoF150.TSPED = TSPED
        ' ShowDialog blocks this handler until the dialog closes. A new instance is created on
        ' each click, so no state carries over between openings.
        prgBlocoF150.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs the same full gate as the F150 handler. The dialog comes from TORROREXFuncoes and gets
    ''' no custom title here.
    ''' </summary>
    Private Sub mnuF600_Click(sender As Object, e As EventArgs) Handles mnuF600.Click

        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
            If objSeguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The namespace-qualified name selects the form from TORROREXFuncoes. The local variable
        ' has the same name as the form class.
        Dim frmF600 As New TORROREXFuncoes.frmF600

        ' All values are assigned before ShowDialog, so they are in place when the modal form
        ' runs.
        frmF600.CaixaEntrada = CaixaEntradaSelecionada
        frmF600.ConnectionStringSPED = ConnectionStringSPED
        frmF600.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frmF600.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frmF600.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmF600.MySettingsExercicioEscolhido = ExercicioEscolhido
        frmF600.TSPED = TSPED
        frmF600.ShowDialog()

    End Sub


    ''' <summary>
    ''' Opens the service-invoice screen. This gate checks the regime but not the activity
    ''' indicator. It then loads the inbox record to supply codes and responsible-person data.
    ''' </summary>
    Private Sub mnuNFServico_Click(sender As Object, e As EventArgs) Handles mnuNFServico.Click

        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
            If objSeguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The lookup object is built with both connection strings, then its DB connection is set
        ' to ConnectionStringDB. Identificacao picks the record that SelectRegistro loads. If
        ' SelectRegistro returns False, the handler exits without opening the dialog.
        Dim clasCaixaEntrada As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        clasCaixaEntrada.DB.ConnectionString = ConnectionStringDB
        clasCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        If clasCaixaEntrada.SelectRegistro = False Then Exit Sub

        Dim prgNFServico As frmNFServico = New frmNFServico

        ' The title uses the trimmed combo text, the same way as the other handlers.
        prgNFServico.Text = "Notas Fiscais de Serviço (Série A) -    (" & cmbCaixaEntrada.Text.Trim & ")"
        prgNFServico.CaixaEntrada = CaixaEntradaSelecionada
        prgNFServico.BaseSPED = False
        prgNFServico.ConnectionStringSPED = ConnectionStringSPED
        prgNFServico.TSPED = TSPED
        prgNFServico.GCD = GCD
        ' These settings are read from My.Settings at click time, so changes to the settings take
        ' effect on the next opening.
        prgNFServico.MySettingsPermNotaServico = My.Settings.PermNotaServico
        prgNFServico.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgNFServico.MySettingsExercicioEscolhido = ExercicioEscolhido

        prgNFServico.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgNFServico.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgNFServico.MySettingsIDCentralizador = IDCentralizador
        prgNFServico.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        prgNFServico.MySettingsPathNFeXML = My.Settings.PathNFeXML
        prgNFServico.OpcaoCertificadoPublico = My.Settings.OpcaoCertificadoPublico
        prgNFServico.MySettingsCertificadoSerial = My.Settings.CertificadoSerial

        ' CodContribuicao comes from the form-level value, not from the loaded record. This is the
        ' value tested for blank a few lines below.
        prgNFServico.CodContribuicao = CodContribuicao
        prgNFServico.CodigoCidadeCaixaEntrada = CodigoCidadeCaixaEntrada
        prgNFServico.InscricaoMunicipal = InscricaoMunicipal

        ' The provided-service code is assigned only when the record holds a non-blank value, so a
        ' blank record leaves the dialog's own value in place. The contracted-service code is
        ' always copied, even when blank.
        If clasCaixaEntrada.CodigoGenericoNFServico.Trim.Length <> 0 Then
            prgNFServico.CodigoGenericoNFServicoPrestado = clasCaixaEntrada.CodigoGenericoNFServico
        End If
        prgNFServico.CodigoGenericoNFServicoContratado = clasCaixaEntrada.CodigoGenericoNFServicoContratado

        ' This check runs after the dialog is constructed but before it is shown. If the code is
        ' blank, the instance is dropped unshown and an error is reported.
        If prgNFServico.CodContribuicao.Trim.Length = 0 Then
            MsgBox("Codigo de Contribuição PIS/COFINS Default Não Especificado na Caixa de Entrada", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

        ' The responsible-person fields reflect the record as loaded at the time of the click.
        prgNFServico.CpfResponsavel = clasCaixaEntrada.CpfResponsavel
        prgNFServico.NomeResponsavel = clasCaixaEntrada.NomeResponsavel
        prgNFServico.EMailResponsavel = clasCaixaEntrada.EMailResponsavel
        prgNFServico.CodigoUsuario = clasCaixaEntrada.CodigoUsuario
        prgNFServico.CodigoContribuinte = clasCaixaEntrada.CodigoContribuinte

        ' NatRendPadraoR4080 is copied straight from the loaded inbox record.
        prgNFServico.NatRendPadraoR4080 = clasCaixaEntrada.NatRendPadraoR4080

        ' The wait cursor is set, and DoEvents handles pending messages so the cursor change is
        ' painted before ShowDialog blocks. The default cursor is restored only after the dialog
        ' closes.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        prgNFServico.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Opens the F100 screen. It runs the full gate, including the activity indicator, then loads
    ''' the inbox record as the service-invoice handler does.
    ''' </summary>
    Private Sub mnuF100_Click(sender As Object, e As EventArgs) Handles mnuF100.Click

        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
            If objSeguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim clasCaixaEntrada As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        clasCaixaEntrada.DB.ConnectionString = ConnectionStringDB
        clasCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        ' A failed record load ends the handler without opening the screen.
        If clasCaixaEntrada.SelectRegistro = False Then Exit Sub

        Dim prgBlocoF100_Compilado As frmF100 = New frmF100

        prgBlocoF100_Compilado.CaixaEntrada = CaixaEntradaSelecionada
        prgBlocoF100_Compilado.RegimeTributario = RegimeTributario
        ' Unlike the service-invoice handler, this one uses the CodContribuicao from the loaded
        ' record, and it does not check whether that value is blank.
        prgBlocoF100_Compilado.CodContribuicao = clasCaixaEntrada.CodContribuicao
        prgBlocoF100_Compilado.TSPED = TSPED
        ' PRD is passed alongside TSPED. Among these handlers only this one sets it.
        prgBlocoF100_Compilado.PRD = PRD
        prgBlocoF100_Compilado.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgBlocoF100_Compilado.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgBlocoF100_Compilado.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgBlocoF100_Compilado.MySettingsExercicioEscolhido = ExercicioEscolhido
        prgBlocoF100_Compilado.MySettingsIDCentralizador = IDCentralizador
        ' This passes the form-level UsuarioLogin, while the permission checks build Seguranca
        ' from My.Settings.UsuarioLogin.
        prgBlocoF100_Compilado.MySettingsUsuarioLogin = UsuarioLogin

        prgBlocoF100_Compilado.ConnectionStringSPED = ConnectionStringSPED
        ' The SPED connection string is set last but still before the modal dialog opens.
        prgBlocoF100_Compilado.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the depreciation and amortization screen. It adds one regime rule between the
    ''' blank-regime check and the activity-indicator check.
    ''' </summary>
    Private Sub mnuF120_Click(sender As Object, e As EventArgs) Handles mnuF120.Click

        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
            If objSeguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The value is trimmed, then compared case-sensitively. "P" and " P " are blocked, while
        ' "p" or any other code passes. Because this test comes before the indicator check, a
        ' presumed-profit inbox with no indicator gets the presumed-profit message.
        If RegimeTributario.Trim = "P" Then
            MsgBox("Clientes de Lucro Presumido não Possuem Informação no Registro F120!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' A fresh dialog is built only after every gate has passed.
        Dim prgBlocoF120_Compilado As frmF120 = New frmF120

        prgBlocoF120_Compilado.Text = "Depreciação e Amortização dos Bens Incorporados ao Ativo Imobilizado -    (" & cmbCaixaEntrada.Text.Trim & ")"
        prgBlocoF120_Compilado.CaixaEntrada = CaixaEntradaSelecionada
        prgBlocoF120_Compilado.ConnectionStringSPED = ConnectionStringSPED
        prgBlocoF120_Compilado.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgBlocoF120_Compilado.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgBlocoF120_Compilado.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgBlocoF120_Compilado.MySettingsExercicioEscolhido = ExercicioEscolhido
        prgBlocoF120_Compilado.TSPED = TSPED
        prgBlocoF120_Compilado.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the miscellaneous-deductions screen. It uses the same full gate and property set as
    ''' the F150 handler; only the dialog type and title differ.
    ''' </summary>
    Private Sub mnuF700_Click(sender As Object, e As EventArgs) Handles mnuF700.Click

        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
            If objSeguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim prgBlocoF700 As frmF700 = New frmF700

        ' The title suffix is built from the trimmed combo text, like the other screens.
        prgBlocoF700.Text = "Deduções Diversas -    (" & cmbCaixaEntrada.Text.Trim & ")"
        prgBlocoF700.CaixaEntrada = CaixaEntradaSelecionada
        prgBlocoF700.ConnectionStringSPED = ConnectionStringSPED
        prgBlocoF700.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgBlocoF700.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgBlocoF700.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgBlocoF700.MySettingsExercicioEscolhido = ExercicioEscolhido
        prgBlocoF700.TSPED = TSPED
        prgBlocoF700.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the incorporation, merger and split credits screen. It uses the same full gate and
    ''' property mapping as the F150 and F700 handlers.
    ''' </summary>
    Private Sub mnuF800_Click(sender As Object, e As EventArgs) Handles mnuF800.Click

        Try
            Dim objSeguranca As Seguranca = New Seguranca(My.Settings.UsuarioLogin)
            If objSeguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' A new instance is created per click and shown modally, so the menu form waits until this
        ' screen is closed.
        Dim prgF800_Compilado As frmF800 = New frmF800

        prgF800_Compilado.Text = "Créditos Decorrentes de Eventos de Incorporação, Fusão e Cisão -    (" & cmbCaixaEntrada.Text.Trim & ")"
        prgF800_Compilado.CaixaEntrada = CaixaEntradaSelecionada
        prgF800_Compilado.ConnectionStringSPED = ConnectionStringSPED
        prgF800_Compilado.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgF800_Compilado.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgF800_Compilado.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgF800_Compilado.MySettingsExercicioEscolhido = ExercicioEscolhido
        prgF800_Compilado.TSPED = TSPED
        prgF800_Compilado.ShowDialog()


    End Sub

End Class
