' Event handlers on the main menu form that open modal sub-screens: competence management, three
' ICMS sub-assessment screens, and two tax-inventory screens. Each handler first asks
' TORROREXFuncoes.Seguranca whether the user's profile may use the clicked control, passing the
' control itself as sender. Any exception from that check is shown and ends the click. All
' handlers except the CFOP one then require one specific inbox chosen in the toolbar combo, a
' non-empty CaixaEntradaSelecionada, and an inbox that is not blocked. Feature flags follow, and
' then the handler builds the target form, copies connection strings and context from Diversos,
' My.Settings and this form's fields, and shows it with ShowDialog.
Imports TORROREXFuncoes.VariaveisPublicas
Imports TORROREXFuncoes.Functions

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens competence management. The guards run in a fixed order: screen permission, specific
    ''' inbox, non-empty selected inbox, not blocked, the user's GestaoCompetencia setting, and the
    ''' "&lt;matriz&gt;" economic group. Only after all of them pass is the inbox record read and
    ''' the form filled. A failure at any step exits before any form is created.
    ''' </summary>
    Private Sub btnGestaoCompTSPED_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGestaoCompTSPED.Click
        '--------------- Verifica Segurança do Usuário para esta Tela -------------
        Try
            ' The security object is built from the saved login in My.Settings, but the profile
            ' comes from Diversos.PerfilUsuario. Both must refer to the same user for the check to
            ' make sense.
            Dim mSEG As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            Dim mUsuAut As Boolean = mSEG.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario)
            If mUsuAut = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            ' An error while checking permission counts as a refusal. The message is shown and
            ' nothing opens.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        '----------- Verifica Se Caixa de Entrada é Válida para Executar Processo -----------
        Dim mCxaEntradaValida As Boolean
        ' True means no usable choice: either nothing is selected (index -1) or the catch-all
        ' entry is selected. For example, an index of 3 with text "<todas as caixas de entrada que
        ' tenho permissão>" still yields True, because Or is true if either comparison is true.
        mCxaEntradaValida = cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>"
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' The variable is reused with its meaning inverted. Here True means the selected inbox
        ' code is blank or whitespace, which blocks the action even when the combo looks valid.
        mCxaEntradaValida = CaixaEntradaSelecionada.Trim.Length = 0
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Exits quietly at this point. Any notice to the user is left to whatever
        ' CaixaEntradaBloqueada does.
        If CaixaEntradaBloqueada = True Then Exit Sub

        '----------------------------------------------------------------------------------
        If My.Settings.GestaoCompetencia <> "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para Esta Funcionalidade", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        '--------
        If cmbGrupoEconomico.Text.Trim <> "<matriz>" Then
            ' The group is compared with its trimmed text, so "<matriz> " passes. The comparison
            ' is case-sensitive, so "<MATRIZ>" typed in upper case would fail.
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        '--------------------------------------------------------------------------------
        Dim mCaixaEnt = New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ' The constructor receives both connection strings, and this line then points the record's
        ' DB object at ConnectionStringDB. It must come before SelectRegistro, which reads the
        ' inbox through that connection.
        mCaixaEnt.DB.ConnectionString = Diversos.ConnectionStringDB

        mCaixaEnt.Identificacao = CaixaEntradaSelecionada
        ' If the inbox record cannot be loaded, the screen does not open. The flags copied below
        ' come from this loaded record, so this call must stay ahead of them.
        If mCaixaEnt.SelectRegistro = False Then Exit Sub

        Dim mGestao_Comp As New frmGestaoCompTurboSped

        mGestao_Comp.UsuarioLogin = Diversos.UsuarioLogin
        mGestao_Comp.ConnectionStringDB = Diversos.ConnectionStringDB
        ' The ConnectionStringMYGASGER property receives ConnectionStringDB2, the same connection
        ' used for the permission check.
        mGestao_Comp.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mGestao_Comp.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        mGestao_Comp.ConsiderarComoMatrizFederal = mCaixaEnt.ConsiderarComoMatrizFederal
        mGestao_Comp.OptanteSimplesNacional = mCaixaEnt.OptanteSimplesNacional
        ' OptanteCIAP is filled from CriterioPeriodoCalculoBlocoG rather than from a property of
        ' the same name. Any change to either side must keep this pairing.
        mGestao_Comp.OptanteCIAP = mCaixaEnt.CriterioPeriodoCalculoBlocoG
        ' The setting is passed on even though only "S" can reach this point. The target form
        ' therefore always receives "S" from this handler.
        mGestao_Comp.GestaoCompetencia = My.Settings.GestaoCompetencia

        ' Modal: the menu is blocked until competence management closes.
        mGestao_Comp.ShowDialog()
    End Sub
#Region "MENSAGENS / ANOTAÇÕES REGISTRO 1900 "
#End Region




#Region " AJUSTES DE PERDAS - PIS / PASEP / COFINS "
#End Region


    ''' <summary>
    ''' Opens the ICMS sub-assessment adjustments, benefits and incentives screen. It uses the same
    ''' permission and inbox guards as the other inbox-based handlers, but has no feature flag.
    ''' </summary>
    Private Sub mnu1921_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1921.Click
        '--------------- Verifica Segurança do Usuário para esta Tela -------------
        Try
            Dim mSEG As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            Dim mUsuAut As Boolean = mSEG.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario)
            If mUsuAut = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        '----------- Verifica Se Caixa de Entrada é Válida para Executar Processo -----------
        Dim mCxaEntradaValida As Boolean
        ' Same rule as in the other handlers. An unselected combo or the catch-all entry both stop
        ' the action.
        mCxaEntradaValida = cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>"
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        mCxaEntradaValida = CaixaEntradaSelecionada.Trim.Length = 0
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        ' The blocked-inbox check comes last among the guards. It only runs once a specific,
        ' non-blank inbox is known.
        If CaixaEntradaBloqueada = True Then Exit Sub
        '-------------------------------------------------------------------------------------
        Dim mTela As frmR1921
        mTela = New frmR1921
        ' The window title ends with the trimmed combo text in parentheses. For example, a combo
        ' showing "  Filial 01 " produces a title ending "(Filial 01)".
        mTela.Text = "Ajustes, Benefícios e Incentivos - Sub-Apuração ICMS  -  (" & cmbCaixaEntrada.Text.Trim & ")"

        mTela.CaixaEntrada = CaixaEntradaSelecionada
        ' ConnectionStringSPED is this form's own field, not a Diversos value. The other two
        ' strings come from Diversos under their CENTRALIZADOR and MYGASGER property names.
        mTela.ConnectionStringSPED = ConnectionStringSPED
        mTela.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        mTela.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mTela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico


        ' The wait cursor is set and DoEvents is pumped so the cursor change is drawn before the
        ' modal form's own loading starts.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        mTela.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens CFOP maintenance for the tax inventory. Unlike the other handlers, it does not check
    ''' the inbox selection or the blocked state.
    ''' </summary>
    Private Sub btnInvFiscalManutCFOP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvFiscalManutCFOP.Click
        '--------------- Verifica Segurança do Usuário para esta Tela -------------
        Try
            Dim mSEG As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            Dim mUsuAut As Boolean = mSEG.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario)
            If mUsuAut = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        '---------------------------------------------------------------------------
        If My.Settings.EstaServidorHistorico = "S" Then
            ' On a history-server connection the screen is refused outright. The check happens
            ' before the INV flag is looked at.
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        ' INV must be exactly "S" for the inventory feature to count as contracted. Any other
        ' value, including an empty one, refuses.
        If INV <> "S" Then
            MsgBox("Caixa de Entrada Não Possui Contratado Esta Funcionalidade", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' No context is copied into the CFOP form. Whatever it needs, it has to obtain by itself.
        Dim TelaCFOP As New frmRFDInvGestaoCFOP
        TelaCFOP.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens tax-inventory management. It runs the full inbox guard set, then the INV contract
    ''' flag, and passes the form the inbox and several of this form's flags.
    ''' </summary>
    Private Sub btnInvFiscalGestao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvFiscalGestao.Click
        '--------------- Verifica Segurança do Usuário para esta Tela -------------
        Try
            Dim mSEG As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            Dim mUsuAut As Boolean = mSEG.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario)
            If mUsuAut = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        '----------- Verifica Se Caixa de Entrada é Válida para Executar Processo -----------
        Dim mCxaEntradaValida As Boolean
        mCxaEntradaValida = cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>"
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        mCxaEntradaValida = CaixaEntradaSelecionada.Trim.Length = 0
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        '------------------------------------------------------------------------------------
        If INV <> "S" Then
            MsgBox("Caixa de Entrada Não Possui Contratado Esta Funcionalidade", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        ' The form receives the selected inbox and the SPED connection string. It also receives
        ' the PRD, INTE and TSPED fields and the SPED database name, all taken from this form as
        ' they stand.
        Dim mInv As New frmTORROREXInvGestao
        mInv.CaixaEntrada = CaixaEntradaSelecionada
        mInv.ConnectionStringSPED = ConnectionStringSPED
        mInv.PRD = PRD
        mInv.INTE = INTE
        mInv.TSPED = TSPED
        mInv.NomeDatabaseSPED = NomeDatabaseSPED

        ' Modal. Unlike the sub-assessment handlers, this one does not change the cursor first.
        mInv.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the ICMS sub-assessment additional information screen. It is built the same way as the
    ''' adjustments screen, with the same guards and connection strings.
    ''' </summary>
    Private Sub mnu1925_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1925.Click
        '--------------- Verifica Segurança do Usuário para esta Tela -------------
        Try
            Dim mSEG As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            Dim mUsuAut As Boolean = mSEG.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario)
            If mUsuAut = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        '----------- Verifica Se Caixa de Entrada é Válida para Executar Processo -----------
        Dim mCxaEntradaValida As Boolean
        mCxaEntradaValida = cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>"
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        mCxaEntradaValida = CaixaEntradaSelecionada.Trim.Length = 0
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        If CaixaEntradaBloqueada = True Then Exit Sub
        '-------------------------------------------------------------------------------------
        Dim mTela As New frmR1925
        ' The title repeats the inbox from the combo text, not from CaixaEntradaSelecionada. The
        ' two sources must stay in step for the title to be correct.
        mTela.Text = "Informações Adicionais - Sub-Apuração ICMS  -  (" & cmbCaixaEntrada.Text.Trim & ")"

        mTela.CaixaEntrada = CaixaEntradaSelecionada
        mTela.ConnectionStringSPED = ConnectionStringSPED
        mTela.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        mTela.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mTela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico


        ' Same cursor change and message pump before the modal form appears.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        mTela.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the ICMS sub-assessment obligations-to-collect screen. Its guards and property setup
    ''' match the other two sub-assessment handlers.
    ''' </summary>
    Private Sub mnu1926_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1926.Click
        '--------------- Verifica Segurança do Usuário para esta Tela -------------
        Try
            Dim mSEG As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            Dim mUsuAut As Boolean = mSEG.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario)
            If mUsuAut = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        '----------- Verifica Se Caixa de Entrada é Válida para Executar Processo -----------
        Dim mCxaEntradaValida As Boolean
        mCxaEntradaValida = cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>"
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        mCxaEntradaValida = CaixaEntradaSelecionada.Trim.Length = 0
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        If CaixaEntradaBloqueada = True Then Exit Sub
        '-------------------------------------------------------------------------------------
        Dim mTela As New frmR1926
        ' The title ends with the inbox shown in the combo, trimmed and in parentheses.
        mTela.Text = "Obrigações do ICMS a Recolher - Sub-Apuração ICMS  -  (" & cmbCaixaEntrada.Text.Trim & ")"

        ' The inbox and the three connection values are set before ShowDialog, so they are
        ' available when the form loads.
        mTela.CaixaEntrada = CaixaEntradaSelecionada
        mTela.ConnectionStringSPED = ConnectionStringSPED
        mTela.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        mTela.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mTela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico


        ' The cursor becomes a wait cursor and DoEvents lets it repaint before the modal form
        ' loads.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        mTela.ShowDialog()
    End Sub

End Class
