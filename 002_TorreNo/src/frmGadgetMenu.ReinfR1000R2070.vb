' Menu handlers on the main form open the tax bookkeeping screens. Each one runs the same guard
' sequence. First it checks the user's screen permission for the clicked item, and any exception
' there aborts the handler. It then requires one specific inbox in the toolbar combo, a non-blank
' CaixaEntradaSelecionada, and CaixaEntradaBloqueada being False. Only after that does it create
' the target dialog, copy the form's shared state into it (both connection strings, the selected
' inbox, the login, and in some cases the centralizer ID or GCD), and show it modally.
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports TORROREXFuncoes
Imports System.Security.Cryptography
Imports System.Security.Principal

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region "MENU"

#Region "SPED CONTABIL"


    ''' <summary>
    ''' The conversion screen needs the inbox record itself. After the common guards,
    ''' CaixaEntrada.SelectRegistro loads the record, and its OptanteSimplesNacional value goes into
    ''' the dialog along with the form's TSPED object. If SelectRegistro returns False, the handler
    ''' exits with no message.
    ''' </summary>
    Private Sub mnuConversaoSintegra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConversaoSintegra.Click
        ' The permission check runs inside Try so that a failure while building Seguranca or
        ' querying ConnectionStringDB2 shows a critical message and stops, rather than opening the
        ' screen unchecked. Passing sender makes the check specific to the menu item or button
        ' that was clicked.
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' Or evaluates both sides without short-circuiting. SelectedIndex -1 means nothing is
        ' picked. The placeholder text stands for every permitted inbox, and it is rejected
        ' because the dialogs work on a single inbox.
        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' CaixaEntradaSelecionada is a form member separate from the combo text. Even with a valid
        ' combo choice, an empty or all-space value stops the handler here.
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the handler silently, with no message box.
        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim objCE As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        objCE.Identificacao = Me.CaixaEntradaSelecionada
        If objCE.SelectRegistro() = False Then
            Exit Sub
        End If

        Dim frm08ConvINTE As New TORROREXFuncoes.frm08ConvINTE
        ' The inbox name is appended to the dialog's own caption, so a caption "Conversão" with
        ' inbox "LOJA1" becomes "Conversão   (LOJA1)".
        frm08ConvINTE.Text = frm08ConvINTE.Text & "   (" & Me.cmbCaixaEntrada.Text.Trim & ")"
        frm08ConvINTE.Identificacao = Me.CaixaEntradaSelecionada
        frm08ConvINTE.MySettingsConnectionStringDB2 = ConnectionStringDB2
        frm08ConvINTE.MySettingsConnectionStringDB = ConnectionStringDB
        frm08ConvINTE.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm08ConvINTE.OptanteSimplesNacional = objCE.OptanteSimplesNacional
        frm08ConvINTE.TSPED = Me.TSPED
        ' The wait cursor is set before the modal dialog opens. DoEvents lets the form repaint
        ' with that cursor before ShowDialog blocks.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frm08ConvINTE.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the SPED movement editor. The status of the inbox's validation queue decides whether
    ''' the editor opens limited to SomenteSaida.
    ''' </summary>
    Private Sub btnMovtoSPED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMovtoSPED.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim U_TSPED As New TORROREXFuncoes.TSPED
        'Caixa em Modo Manual:
        Dim ModoValidacao As String = ""
        Dim InicioExecucao As String = ""
        Dim EncerramentoExecucao As String = ""
        ' The three strings start empty and are passed to the call together with the centralizer
        ' and the inbox. If they come back unchanged, InicioExecucao < EncerramentoExecucao is
        ' False and ModoValidacao is not "P", so no restriction follows.
        U_TSPED.StatusTicketTSPEDFilaNFEntradaHabilitado(ConnectionStringDB2, IDCentralizador, Me.CaixaEntradaSelecionada, ModoValidacao, InicioExecucao, EncerramentoExecucao)
        'Se Caixa em Modo Manual:
        Dim StatusFilaTSPED As String = U_TSPED.StatusFilaTicketTSPED(ConnectionStringDB2, IDCentralizador, Me.CaixaEntradaSelecionada)
        Dim SomenteSaida As Boolean = False
        ' The restriction applies only when all three tests hold: the queue status is not "P", the
        ' start string is not lower than the end string, and the mode is "P". For example, with
        ' status "A", start "18:00", end "08:00" and mode "P", the warning shows and SomenteSaida
        ' becomes True. With start "08:00" and end "18:00" the comparison is true and the editor
        ' opens unrestricted. Equal strings also count as "not lower" and trigger the restriction.
        If StatusFilaTSPED <> "P" Then
            If Not (InicioExecucao < EncerramentoExecucao) Then
                If ModoValidacao = "P" Then
                    MsgBox("Caixa de Entrada Configurada para Validação de Documentos de Entrada em Modo Manual." & vbCrLf & vbCrLf _
                     & "Funcionalidade Disponível Somente para Notas Extemporânea!", MsgBoxStyle.Exclamation, "MENSAGEM")
                    SomenteSaida = True
                End If
            End If
        End If

        ' The editor still opens after the warning. SomenteSaida carries the restriction into it,
        ' alongside the SPED connection, the historical-server setting, the chosen fiscal year and
        ' the TrocarStatusNFE setting.
        Dim frmEditar As New TORROREXFuncoes.frmEditarMovtoSPED

        frmEditar.CaixaEntrada = Me.CaixaEntradaSelecionada
        frmEditar.ConnectionStringSPED = Me.ConnectionStringSPED
        frmEditar.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmEditar.MySettingsExercicioEscolhido = ExercicioEscolhido
        frmEditar.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frmEditar.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frmEditar.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmEditar.Text = frmEditar.Text & "   (" & Me.cmbCaixaEntrada.Text.Trim & ")"
        frmEditar.SomenteSaida = SomenteSaida
        frmEditar.MySettingsTrocarStatusNFE = My.Settings.TrocarStatusNFE

        frmEditar.ShowDialog()

    End Sub

    ''' <summary>
    ''' Tax assessment screen. The inbox guards must pass before it opens, yet only the two
    ''' connection strings are handed to it.
    ''' </summary>
    Private Sub mnuApuracaoImpostos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuApuracaoImpostos.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frm As New RFDApuracaoImpostos
        frm.ConnectionStringMYGASGER = ConnectionStringDB2
        frm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' R1000 screen. It also receives the form's GCD value. The login passed is the form's
    ''' UsuarioLogin member, not My.Settings.UsuarioLogin, which the permission check uses. This
    ''' method declares no Handles clause, so it runs only through an event attached with
    ''' AddHandler.
    ''' </summary>
    Private Sub mnuR1000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frm As New frmR1000
        frm.ConnectionStringMYGASGER = ConnectionStringDB2
        frm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.CaixaEntrada = Me.CaixaEntradaSelecionada
        frm.MySettingsUsuarioLogin = UsuarioLogin
        frm.GCD = Me.GCD
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' R1070 screen. It receives both connection strings, the selected inbox and the form's
    ''' UsuarioLogin.
    ''' </summary>
    Private Sub mnuR1070_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR1070.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frm As New R1070
        frm.ConnectionStringMYGASGER = ConnectionStringDB2
        frm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.CaixaEntrada = Me.CaixaEntradaSelecionada
        frm.MySettingsUsuarioLogin = UsuarioLogin
        frm.ShowDialog()

    End Sub


    ''' <summary>
    ''' CFOP parameter monitor. Besides the selected inbox, it receives every other inbox in the
    ''' toolbar combo as one pipe-separated string.
    ''' </summary>
    Private Sub btnParametrosContasSpedCFOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParametrosContasSpedCFOP.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim I As Integer
        Dim ListaCaixasCentralizadores As String = ""
        ' Each item is trimmed and compared with the combo text as it stands, and the placeholder
        ' item is skipped. For example, with items "<todas as caixas de entrada que tenho
        ' permissão>", "A", "B" and "C" and "B" selected, the loop builds "A|C|".
        For I = 0 To Me.cmbCaixaEntrada.Items.Count - 1
            If Me.cmbCaixaEntrada.Items(I).ToString.Trim <> Me.cmbCaixaEntrada.Text And _
            Me.cmbCaixaEntrada.Items(I).ToString.Trim <> "<todas as caixas de entrada que tenho permissão>" Then
                ListaCaixasCentralizadores = ListaCaixasCentralizadores & Me.cmbCaixaEntrada.Items(I).ToString.Trim & "|"
            End If
        Next

        ' This drops the trailing pipe, turning "A|C|" into "A|C". When the selected inbox is the
        ' only real item, the list stays empty, and the check keeps Mid from getting a length of
        ' -1.
        If ListaCaixasCentralizadores.Trim.Length <> 0 Then
            ListaCaixasCentralizadores = Mid(ListaCaixasCentralizadores, 1, (ListaCaixasCentralizadores.Trim.Length - 1))
        End If

        Dim objCE As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        objCE.Identificacao = Me.CaixaEntradaSelecionada
        ' Only the success of loading the inbox record is used here. If it fails, the monitor is
        ' not opened.
        If objCE.SelectRegistro() = False Then
            Exit Sub
        End If

        Dim frm As New TORROREXFuncoes.frmTORROREXMonitorCFOP
        frm.IDCentralizador = IDCentralizador
        frm.CaixaEntrada = Me.CaixaEntradaSelecionada
        frm.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.CaixaEntradaBaseRelacionaProduto = MinhaCaixaEntradaBaseRelacionaProduto
        frm.ListaCaixasCentralizadores = ListaCaixasCentralizadores
        frm.UsuarioLogin = My.Settings.UsuarioLogin
        ' The monitor receives the fixed origin code "C302" and
        ' MinhaCaixaEntradaBaseRelacionaProduto, both taken as they stand.
        frm.OrigemTela = "C302"
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frm.ShowDialog()

    End Sub


    ''' <summary>
    ''' R2070 screen. It uses the same four values as R1070: both connection strings, the inbox and
    ''' the form's UsuarioLogin.
    ''' </summary>
    Private Sub mnuR2070_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR2070.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frm As New R2070
        frm.ConnectionStringMYGASGER = ConnectionStringDB2
        frm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.CaixaEntrada = Me.CaixaEntradaSelecionada
        frm.MySettingsUsuarioLogin = UsuarioLogin
        frm.ShowDialog()
    End Sub

#End Region

#End Region


    ''' <summary>
    ''' R2010 screen with TipoServico "T". Unlike the R2020 path, this one also passes the login,
    ''' the centralizer name and IDCentralizador.
    ''' </summary>
    Private Sub mnuR2010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR2010.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frm As New R2010
        frm.ConnectionStringMYGASGER = ConnectionStringDB2
        frm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.CaixaEntrada = Me.CaixaEntradaSelecionada
        frm.MySettingsUsuarioLogin = UsuarioLogin
        frm.MySettingsNomeCentralizador = NomeCentralizador
        frm.MySettingsCentralizador = IDCentralizador
        frm.TipoServico = "T"
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' R2020 reuses the R2010 dialog with TipoServico "P". It sets only the connection strings and
    ''' the inbox, so the login and centralizer properties keep whatever values R2010 starts with.
    ''' </summary>
    Private Sub mnuR2020_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR2020.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frm2010 As New R2010
        frm2010.ConnectionStringMYGASGER = ConnectionStringDB2
        frm2010.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm2010.CaixaEntrada = Me.CaixaEntradaSelecionada
        frm2010.TipoServico = "P"

        frm2010.ShowDialog()
    End Sub
End Class
