' Handles seven menu and toolbar clicks on the main form, each opening a modal child form for a
' DARF or GARE payment form, an inventory report, a tax evolution view or an assessment-book
' comparison. Every handler runs the same gate in the same order. First comes a screen permission
' check through Seguranca.TelaAutorizada, then checks that one specific inbox is chosen in
' cmbCaixaEntrada and in CaixaEntradaSelecionada, then a silent stop when CaixaEntradaBloqueada is
' set. Some handlers add guards on the economic group, the historical-server setting, the INV flag
' or the tax configuration. Only after every guard passes is the child form filled from this
' form's shared state and shown with ShowDialog.
Imports System.IO.FileStream
Imports RaldaTor
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.Windows.Forms
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens frmDarfIPI for the chosen inbox after the permission, inbox, block and &lt;matriz&gt;
    ''' group checks.
    ''' </summary>
    Private Sub DARFIPI_Click(sender As Object, e As EventArgs) Handles DARFIPI.Click

        Try
            ' The check receives sender, so access is decided per clicked control for the
            ' logged-in user and PerfilUsuario. Any exception while building Seguranca or checking
            ' through ConnectionStringDB2 is shown as a critical message, and the handler stops,
            ' so a failing check never reaches the form below.
            Dim verificaSenha As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If verificaSenha.TelaAutorizada(Diversos.ConnectionStringDB2, sender, PerfilUsuario) = False Then
                Dim texto As String = "Usuário Sem Permissão de Acesso!"
                MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE TEM CAIXA DE ENTRADA SELECIONADA:
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            ' Reached when nothing is selected (index -1) or when the aggregate entry covering
            ' every permitted inbox is selected. The child forms need one concrete inbox, so the
            ' aggregate is refused like an empty selection.
            Dim texto As String = "Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If


        ' This second guard is on the stored selection. Even with a concrete combo entry, a blank
        ' or whitespace-only CaixaEntradaSelecionada stops here, because every later step passes
        ' that value on.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            Dim texto As String = "Selecione Uma Caixa de Entrada"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox makes this handler return without any message, unlike the other guards.
        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If


        ' The economic group combo must read exactly <matriz> after trimming. Any other group,
        ' including an empty one, stops the handler before frmDarfIPI is created.
        If cmbGrupoEconomico.Text.Trim <> "<matriz>" Then
            Dim texto As String = "As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' All properties are assigned before ShowDialog, so the child form already has its
        ' connection strings and inbox data when it loads. ConnectionStringDB2 goes to the
        ' MYGASGER property and ConnectionStringDB to the CENTRALIZADOR property.
        Dim frm As New frmDarfIPI
        frm.Text = "DARF - IPI"
        frm.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.CaixaEntrada = CaixaEntradaSelecionada
        ' Mid is 1-based and takes the first 8 characters, so a selection of 12345678000195 yields
        ' 12345678. A value shorter than 8 characters is passed whole.
        frm.CaixaEntradaMatriz = Mid(CaixaEntradaSelecionada, 1, 8)
        frm.CaixaEntradaUF = CaixaEntradaUF
        frm.CaixaEntradaCodigoCidade = CaixaEntradaCodigoCidade
        frm.TSPED = TSPED
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        ' ShowDialog is modal, so this handler waits here until the DARF form closes.
        frm.ShowDialog()
        Exit Sub


    End Sub


    ''' <summary>
    ''' Opens the inventory position report for the chosen inbox. Besides the common guards, it
    ''' refuses historical-server connections and inboxes whose INV flag is not S.
    ''' </summary>
    Private Sub btnInvRelPosicao_Click(sender As Object, e As EventArgs) Handles btnInvRelPosicao.Click
        Try
            Dim verificaSenha As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            ' As in the other handlers, rights are evaluated for the clicked control itself
            ' because sender is passed.
            If verificaSenha.TelaAutorizada(Diversos.ConnectionStringDB2, sender, PerfilUsuario) = False Then
                Dim texto As String = "Usuário Sem Permissão de Acesso!"
                MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End Try


        'VERIFICA SE TEM CAIXA DE ENTRADA SELECIONADA:
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            Dim texto As String = "Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            Dim texto As String = "Selecione Uma Caixa de Entrada"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If


        ' EstaServidorHistorico equal to S marks a historical-database session, where this report
        ' is refused. Any other value lets it continue.
        If My.Settings.EstaServidorHistorico = "S" Then
            Dim texto As String = "Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!"
            MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' INV must be exactly S. An empty or any other value is treated as the feature not being
        ' contracted for this inbox, and the form is not opened.
        If INV <> "S" Then
            Dim texto As String = "Caixa de Entrada Não Possui Contratado Esta Funcionalidade"
            MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Only the inbox and the option are passed. This report form receives no connection
        ' strings or user login from here.
        Dim frm As New frmTORROREXInvRelatorios
        frm.CaixaEntrada = CaixaEntradaSelecionada
        ' Both inventory handlers share frmTORROREXInvRelatorios and differ only in this Opcao
        ' value.
        frm.Opcao = "POSICAO"
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Uses the same guard sequence as the position report, including the historical-server and INV
    ''' checks, but opens the shared report form in its movement mode.
    ''' </summary>
    Private Sub btnInvRelMovto_Click(sender As Object, e As EventArgs) Handles btnInvRelMovto.Click
        Try
            Dim verificaSenha As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If verificaSenha.TelaAutorizada(Diversos.ConnectionStringDB2, sender, PerfilUsuario) = False Then
                Dim texto As String = "Usuário Sem Permissão de Acesso!"
                MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End Try


        'VERIFICA SE TEM CAIXA DE ENTRADA SELECIONADA:
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            Dim texto As String = "Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            Dim texto As String = "Selecione Uma Caixa de Entrada"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        If My.Settings.EstaServidorHistorico = "S" Then
            Dim texto As String = "Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!"
            MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' The INV flag is checked only after the historical-server test, so a historical session
        ' reports that message even when INV is not S.
        If INV <> "S" Then
            Dim texto As String = "Caixa de Entrada Não Possui Contratado Esta Funcionalidade"
            MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim frm As New frmTORROREXInvRelatorios
        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.Opcao = "MOVIMENTO"
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frmGareICMS for the chosen inbox. Unlike the DARF handler, it neither requires the
    ''' &lt;matriz&gt; group nor passes city, state or historical-server data.
    ''' </summary>
    Private Sub MnuGAREST_Click(sender As Object, e As EventArgs) Handles MnuGAREST.Click
        'VERIFICAÇÃO SE O USUÁRIO POSSUI PERMISSÃO DE ACESSO NA TELA

        Try
            Dim verificaSenha As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If verificaSenha.TelaAutorizada(Diversos.ConnectionStringDB2, sender, PerfilUsuario) = False Then
                Dim texto As String = "Usuário Sem Permissão de Acesso!"
                MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE TEM CAIXA DE ENTRADA SELECIONADA:
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            Dim texto As String = "Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            Dim texto As String = "Selecione Uma Caixa de Entrada"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If


        ' A blocked inbox makes the handler return silently, so the GARE form is never built for
        ' it.
        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If



        Dim frm As New frmGareICMS
        frm.Text = "GARE ICMS ST"
        frm.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.TSPED = TSPED
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        ' ST is set to S, matching the GARE ICMS ST title assigned above.
        frm.ST = "S"
        frm.ShowDialog()
    End Sub



    ''' <summary>
    ''' Opens the PIS/COFINS evolution form. It has the strictest gate in this code, adding the
    ''' &lt;matriz&gt; group check and two tax-configuration checks to the common ones.
    ''' </summary>
    Private Sub mnuEvolucaoImpostosFederal_Click(sender As Object, e As EventArgs) Handles mnuEvolucaoImpostosFederal.Click

        'VERIFICAÇÃO SE O USUÁRIO POSSUI PERMISSÃO DE ACESSO NA TELA

        Try
            Dim verificaSenha As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If verificaSenha.TelaAutorizada(Diversos.ConnectionStringDB2, sender, PerfilUsuario) = False Then
                Dim texto As String = "Usuário Sem Permissão de Acesso!"
                MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE TEM CAIXA DE ENTRADA SELECIONADA:

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            Dim texto As String = "Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            Dim texto As String = "Selecione Uma Caixa de Entrada"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        If cmbGrupoEconomico.Text.Trim <> "<matriz>" Then
            Dim texto As String = "As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' A blank RegimeTributario stops processing with a warning, so the evolution form only
        ' opens for an inbox with a configured tax regime.
        If RegimeTributario.Trim.Length = 0 Then
            Dim texto As String = "Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!"
            MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' IndAtivSPEDFederal must likewise be non-blank. The two checks run in this order, so an
        ' inbox missing both reports only the tax regime.
        If IndAtivSPEDFederal.Trim.Length = 0 Then
            Dim texto As String = "Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!"
            MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim frm As New frmEvolucaoImpostosFederal
        ' The window title embeds the trimmed combo text, so the open form shows which inbox it
        ' belongs to.
        frm.Text = "Evolução do PIS/COFINS Apurado -  (" + cmbCaixaEntrada.Text.Trim + ")"
        ' The same selection is passed whole as CaixaEntradaCNPJ and cut to its first 8 characters
        ' as CaixaEntradaMatriz.
        frm.CaixaEntradaCNPJ = CaixaEntradaSelecionada
        frm.CaixaEntradaMatriz = Mid(CaixaEntradaSelecionada, 1, 8)

        ' Falls back to ConnectionStringDB when no SPED connection string is set. In VB, = treats
        ' Nothing as equal to an empty string, so an unassigned value also takes the fallback.
        If (ConnectionStringSPED = "") Then
            frm.ConnectionStringSPED = ConnectionStringDB
        Else
            frm.ConnectionStringSPED = ConnectionStringSPED
        End If

        ' The exercise comes from this form's ExercicioEscolhido field, not from My.Settings, and
        ' is read when the menu is clicked.
        frm.MySettingsExercicioEscolhido = ExercicioEscolhido
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.TSPED = TSPED
        frm.ShowDialog()
    End Sub





    ''' <summary>
    ''' Opens the assessment-book comparison form. It has no group check but refuses
    ''' historical-server connections.
    ''' </summary>
    Private Sub btnConfrontarLivroApuracao_Click(sender As Object, e As EventArgs) Handles btnConfrontarLivroApuracao.Click
        'VERIFICAÇÃO SE O USUÁRIO POSSUI PERMISSÃO DE ACESSO NA TELA

        Try
            Dim verificaSenha As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If verificaSenha.TelaAutorizada(Diversos.ConnectionStringDB2, sender, PerfilUsuario) = False Then
                Dim texto As String = "Usuário Sem Permissão de Acesso!"
                MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE TEM CAIXA DE ENTRADA SELECIONADA:

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            Dim texto As String = "Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            Dim texto As String = "Selecione Uma Caixa de Entrada"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        If My.Settings.EstaServidorHistorico = "S" Then
            Dim texto As String = "Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!"
            MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' ConnectionStringDB fills both the SPED and CENTRALIZADOR properties here, without the
        ' ConnectionStringSPED fallback used by the evolution handlers.
        Dim frm As New TORROREXConferenciaLivroApuracao
        frm.TSPED = TSPED
        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.ConnectionStringSPED = ConnectionStringDB
        frm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.ConnectionStringMYGASGER = ConnectionStringDB2
        ' The login comes straight from My.Settings, the same value that was used for the
        ' permission check above.
        frm.UsuarioLogin = My.Settings.UsuarioLogin
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the ICMS evolution form with only the common guards. Unlike the federal variant, it
    ''' makes no group, tax regime or activity-indicator checks.
    ''' </summary>
    Private Sub mnuEvolucaoImpostosSefaz_Click(sender As Object, e As EventArgs) Handles mnuEvolucaoImpostosSefaz.Click
        'VERIFICAÇÃO SE O USUÁRIO POSSUI PERMISSÃO DE ACESSO NA TELA

        Try
            Dim verificaSenha As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If verificaSenha.TelaAutorizada(Diversos.ConnectionStringDB2, sender, PerfilUsuario) = False Then
                Dim texto As String = "Usuário Sem Permissão de Acesso!"
                MsgBox(texto, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE TEM CAIXA DE ENTRADA SELECIONADA:
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            Dim texto As String = "Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            Dim texto As String = "Selecione Uma Caixa de Entrada"
            MsgBox(texto, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If


        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frm As New frmEvolucaoImpostosSefaz
        frm.Text = "Evolução do ICMS Apurado -  (" + cmbCaixaEntrada.Text.Trim + ")"
        frm.CaixaEntrada = CaixaEntradaSelecionada

        ' Uses the same SPED connection fallback as the federal evolution handler, so an empty or
        ' Nothing ConnectionStringSPED becomes ConnectionStringDB.
        If (ConnectionStringSPED = "") Then
            frm.ConnectionStringSPED = ConnectionStringDB
        Else
            frm.ConnectionStringSPED = ConnectionStringSPED
        End If

        frm.MySettingsExercicioEscolhido = ExercicioEscolhido
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.TSPED = TSPED
        ' The form is shown modally, and the handler ends when the ICMS evolution form closes.
        frm.ShowDialog()
    End Sub
End Class
