' Menu and button handlers on the main gadget form that open the tax-adjustment screens
' (C197/D197, C597, E111, E220, granted credit, Block K, adjustment observations) for the inbox
' chosen in the toolbar. Every handler follows the same sequence: it asks Seguranca.TelaAutorizada
' whether the profile may use the clicked item, checks that one specific inbox is selected, and
' quits if the inbox is blocked. It then creates the target form, copies connection strings,
' settings and shared objects (TSPED, PRD, INTE and others) from this form into it, sets the wait
' cursor and shows it modally. Some handlers first load the inbox record through
' CaixaEntrada.SelectRegistro and pass its fields along or use them to decide whether to open at
' all.
Imports TORROREXFuncoes
Imports System.Net

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region " Menu Escrituração Fiscal Digital "

    ''' <summary>
    ''' One handler serves both the C197 and the D197 menu items; the clicked item arrives as sender
    ''' and later picks the block letter and title.
    ''' </summary>
    Private Sub mnuLanctoC197_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLanctoC197.Click, mnuLanctoD197.Click
        Dim Tela As frmGerarC197
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            ' The check receives sender, so permission is decided per menu item rather than per
            ' form. Any exception from the check is shown and treated like a denial: the handler
            ' exits before any form is built.
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' The screens need exactly one inbox, so both "nothing selected" (index -1) and the
        ' aggregate entry that stands for all permitted inboxes are rejected here with the toolbar
        ' hint.
        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            ' When the inbox is blocked the handler exits with no message of its own, after the
            ' permission and selection checks have already passed.
            If Me.CaixaEntradaBloqueada = True Then Exit Sub
            Tela = New frmGerarC197
            ' sender is System.Object, so .name is resolved late-bound. Only the exact name
            ' "mnuLanctoC197" selects block C; any other sender, which here means mnuLanctoD197,
            ' falls to the D branch, so renaming the C197 item would silently open it as D197.
            If sender.name = "mnuLanctoC197" Then
                Tela.Text = "Lanctos. de Ajustes em NF/Documento Específicos (C197) -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
                ' Bloco tells the shared frmGerarC197 screen which register family it is editing,
                ' "C" here and "D" in the other branch.
                Tela.Bloco = "C"
            Else
                Tela.Text = "Lanctos. de Ajustes em NF/Documento Específicos (D197) -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
                Tela.Bloco = "D"
            End If
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            ' DB2 is always handed over as the MYGASGER string and DB as the CENTRALIZADOR string;
            ' the handlers below keep the same pairing, and swapping them would point the screens
            ' at the wrong database.
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            Tela.TSPED = Me.TSPED
            Tela.NomeCaixaEntrada = Me.NomeCaixaEntrada
            Tela.MySettingsUsuarioLogin = UsuarioLogin
            ' The wait cursor is set just before the modal call, and DoEvents lets the form
            ' repaint the cursor before ShowDialog starts its own message loop.
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            ' ShowDialog blocks this handler until the user closes the screen.
            Tela.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same path as the C197 handler, but bound to a single menu item, so the block is fixed at "C"
    ''' with no sender test.
    ''' </summary>
    Private Sub mnuLanctoC597_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLanctoC597.Click
        Dim Tela As frmGerarC597
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            If Me.CaixaEntradaBloqueada = True Then Exit Sub
            Tela = New frmGerarC597
            ' The title names the invoice models 06, 28, 29 and 66 that this C597 screen covers.
            Tela.Text = "Lanctos. de Ajustes em NF Mod.(06, 28, 29 e 66) - (C597) - (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.Bloco = "C"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            Tela.TSPED = Me.TSPED
            Tela.NomeCaixaEntrada = Me.NomeCaixaEntrada
            Tela.MySettingsUsuarioLogin = UsuarioLogin
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub




#End Region

#Region " Menu NF-e "




#End Region


    ''' <summary>
    ''' E111 differs from the C197/C597 path because it reads the inbox record first, since the
    ''' screen needs the inbox due date.
    ''' </summary>
    Private Sub mnuE111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuE111.Click
        Dim Tela As frmE111, CX As CaixaEntrada
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            If Me.CaixaEntradaBloqueada = True Then Exit Sub
            ' The constructor receives both connection strings, but DB.ConnectionString is then
            ' replaced with ConnectionStringDB, so the record is read from the centralizer
            ' database.
            CX = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            CX.DB.ConnectionString = ConnectionStringDB
            CX.Identificacao = Me.CaixaEntradaSelecionada
            ' If the record can't be loaded the handler exits without a message and without
            ' creating the form.
            If CX.SelectRegistro = False Then Exit Sub
            Tela = New frmE111
            Tela.Text = "Ajuste, Benefício e Incentivo da Apuração do ICMS -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            Tela.NomeCaixaEntrada = Me.NomeCaixaEntrada
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            ' The user login here comes straight from My.Settings, whereas the C197 and C597
            ' handlers pass the UsuarioLogin member.
            Tela.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
            Tela.TSPED = Me.TSPED
            ' Dt_vencimento from the loaded inbox record is handed to the screen; it is the only
            ' inbox field this handler passes.
            Tela.CX_Data_Vencimento = CX.Dt_vencimento
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' E220 opens without reading the inbox record; it adds the centralizer identifier to the
    ''' settings the E111 screen receives.
    ''' </summary>
    Private Sub E220ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuE220.Click
        Dim Tela As frmE220
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            If Me.CaixaEntradaBloqueada = True Then Exit Sub
            Tela = New frmE220
            Tela.Text = "Ajuste, Benefício e Incentivo da Apuração do ICMS Subst. Tributária -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            Tela.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
            Tela.MySettingsIDCentralizador = IDCentralizador
            Tela.TSPED = Me.TSPED
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The granted-credit screen takes the most setup: the constructor gets the connection strings
    ''' and inbox, many user settings and shared objects follow, and then the inbox record decides
    ''' whether the screen opens at all.
    ''' </summary>
    Private Sub MnuCreditoOrtogado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCreditoOrtogado.Click
        Dim Tela As frmTORROREXDivergenciasICMS, CX As CaixaEntrada
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            If Me.CaixaEntradaBloqueada = True Then Exit Sub

            ' Connections and inbox go through the constructor here instead of properties. The
            ' inbox identifier is later read back from Tela.CaixaEntrada, so the lookup depends on
            ' the form exposing the value it was built with.
            Tela = New frmTORROREXDivergenciasICMS(ConnectionStringDB2, ConnectionStringDB, ConnectionStringSPED, Me.CaixaEntradaSelecionada)
            Tela.Text = "Crédito Outorgado Entrada/Saída -  (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
            Tela.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
            Tela.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
            Tela.MySettingsIDCentralizador = IDCentralizador
            Tela.MySettingsNomeCentralizador = NomeCentralizador
            Tela.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
            Tela.MySettingsValidaNCM = My.Settings.ValidaNCM
            Tela.MySettingsPerfilUsuario = PerfilUsuario
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            Tela.PRD = Me.PRD : Tela.INTE = Me.INTE : Tela.TSPED = Me.TSPED
            Tela.INV = Me.INV : Tela.WSProducaoPRD = Me.WSProducaoPRD
            ' Only the first dot-separated label of the host name is kept, in upper case; for
            ' example "pc01.example.local" becomes "PC01".
            Tela.NomeComputador = NomeComputador.HostName.Split(".")(0).ToUpper
            '-----------------------------------------------------------------------------------------------
            ' 02/12/2011
            ' Permissoes específicas para classificação da taref e atendimento
            Tela.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
            Tela.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
            '-----------------------------------------------------------------------------------------------
            ' 20/08/2012
            ' Criação de Produtos CAT no cadastro de de-para
            Tela.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT
            '-----------------------------------------------------------------------------------------------
            CX = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            CX.DB.ConnectionString = ConnectionStringSPED
            CX.Identificacao = Tela.CaixaEntrada
            ' A failed read exits silently, and the form already constructed above is discarded
            ' without ever being shown.
            If CX.SelectRegistro = False Then Exit Sub
            Tela.UF = CX.UF
            Tela.NomeCaixaEntrada = CX.Nome
            Tela.IndAtiv = CX.IndAtiv
            ' Code 11 goes to COD_AJ_APUR and code 12 to COD_AJ_APUR_ENTRADA; from 13 on each code
            ' maps to the property with the same number.
            Tela.COD_AJ_APUR = CX.COD_AJ_APUR_11
            Tela.COD_AJ_APUR_ENTRADA = CX.COD_AJ_APUR_12
            Tela.COD_AJ_APUR_13 = CX.COD_AJ_APUR_13
            Tela.COD_AJ_APUR_16 = CX.COD_AJ_APUR_16
            Tela.COD_AJ_APUR_15 = CX.COD_AJ_APUR_15
            Tela.COD_AJ_APUR_18 = CX.COD_AJ_APUR_18
            Tela.COD_AJ_APUR_21 = CX.COD_AJ_APUR_21
            Tela.COD_AJ_APUR_22 = CX.COD_AJ_APUR_22
            Tela.COD_AJ_APUR_23 = CX.COD_AJ_APUR_23
            Tela.COD_AJ_APUR_24 = CX.COD_AJ_APUR_24
            Tela.COD_AJ_APUR_25 = CX.COD_AJ_APUR_25
            Tela.COD_AJ_APUR_26 = CX.COD_AJ_APUR_26
            Tela.COD_AJ_APUR_27 = CX.COD_AJ_APUR_27
            Tela.COD_AJ_APUR_28 = CX.COD_AJ_APUR_28
            Tela.VL_PADRAO_DIVERGENCIA = CX.VL_PADRAO_DIVERGENCIA
            ' CreditoOutorgado is converted with CBool. A False value shows the error and stops
            ' before the screen opens; otherwise the screen is flagged "S" and gets the credit's
            ' validity range.
            If CBool(CX.CreditoOutorgado) = False Then
                MsgBox("Crédito Outorgado não habilitado para Caixa de Entrada Selecionada!", MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            Else
                Tela.CredOutorgado = "S"
                Tela.VigenciaInicialCreditoOutorgado = CX.VigenciaInicialCreditoOutorgado
                Tela.VigenciaFinalCreditoOutorgado = CX.VigenciaFinalCreditoOutorgado
            End If
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Block K reads the inbox record from the centralizer database because the screen needs the
    ''' K010 layout type stored there.
    ''' </summary>
    Private Sub MnuBlocoK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlocoK.Click
        Dim Tela As frmBlocoK, CX As CaixaEntrada
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            If Me.CaixaEntradaBloqueada = True Then Exit Sub
            CX = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            CX.DB.ConnectionString = ConnectionStringDB
            CX.Identificacao = Me.CaixaEntradaSelecionada
            ' If the inbox record can't be loaded the handler exits without a message, before the
            ' Block K form exists.
            If CX.SelectRegistro = False Then Exit Sub
            Tela = New frmBlocoK
            Tela.Text = "Inventário Bloco K -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            ' When the SPED connection string is empty it is replaced with ConnectionStringDB on
            ' this form itself, not just on the screen. Handlers run after this one therefore also
            ' receive the centralizer string as their SPED connection.
            If ConnectionStringSPED.ToString.Length = 0 Then ConnectionStringSPED = ConnectionStringDB
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            Tela.PRD = Me.PRD : Tela.INTE = Me.INTE
            Tela.TSPED = Me.TSPED
            Tela.UsuarioLogin = My.Settings.UsuarioLogin
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            ' TelaOrigem "GADGETS" tells the shared Block K screen that it was opened from this
            ' menu.
            Tela.TelaOrigem = "GADGETS"
            Tela.EstaServidorHistorico = My.Settings.EstaServidorHistorico
            ' TipoLeiauteK010 is copied from the inbox record loaded above.
            Tela.TipoLeiauteK010 = CX.TipoLeiauteK010
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The adjustment-observations table opens with less setup than the other screens: it gets no
    ''' TSPED, exercise year or user login.
    ''' </summary>
    Private Sub btnTabelaObsAjustes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTabelaObsAjustes.Click
        Dim Tela As frmObservacoes
        Try
            Dim Seg As New Seguranca(My.Settings.UsuarioLogin)
            If Seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
        Else
            If Me.CaixaEntradaBloqueada = True Then Exit Sub
            Tela = New frmObservacoes
            ' The inbox name is appended to the title the form already carries, instead of
            ' replacing it with a fixed text.
            Tela.Text = Tela.Text & " -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            ' This screen gets the centralizer string as its SPED connection, where the other
            ' handlers pass ConnectionStringSPED.
            Tela.ConnectionStringSPED = ConnectionStringDB
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

End Class
