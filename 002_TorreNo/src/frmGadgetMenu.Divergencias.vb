' Each handler here opens a modal child screen for the inbox selected in the main form's toolbar.
' Every handler first runs the same gates in the same order: a permission check through
' Seguranca.TelaAutorizada, then a specific inbox chosen in cmbCaixaEntrada, then a non-blank
' CaixaEntradaSelecionada, then CaixaEntradaBloqueada being False. Each then copies connection
' strings, flags and values from My.Settings, Diversos and the form's own fields onto the child
' form before calling ShowDialog. Most handlers also load the inbox record through
' TORROREXFuncoes.CaixaEntrada and quietly give up if SelectRegistro returns False. Only the
' ticket-queue handler reads values back from its child and saves them.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Net

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' On top of the shared gates, this handler needs a non-blank centralizer label and
    ''' PermCadastroProdutos equal to "S". It loads the inbox record before building the child form,
    ''' because AssumirCNPJPLU is taken from that record. It is the only handler that writes
    ''' settings back after the child closes.
    ''' </summary>
    Private Sub btnAcompanhamentoTicketTurboSPEDNFEEnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcompanhamentoTicketTurboSPEDNFEEnt.Click
        'Usado para tratar permissão de usuário
        Try
            ' Seguranca is built with the login from My.Settings, while the database and profile
            ' come from Diversos. The clicked control itself is passed to TelaAutorizada as
            ' sender.
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            ' Any exception raised while checking permission is handled like a denial: the error
            ' text is shown and the screen does not open.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' The placeholder entry stands for every permitted inbox at once, and this screen needs a
        ' single one. If the user picks that entry, SelectedIndex is not -1 but Text matches, so
        ' the handler still exits. With no selection at all, SelectedIndex is -1 and it exits as
        ' well.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' The combo check alone is not enough, because the inbox key is held separately in
        ' CaixaEntradaSelecionada. A key made only of spaces counts as empty here.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the handler with no message shown at this point.
        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If


        'Baseada na Chave da Caixa de Entrada
        Dim logCxEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

        ' The connection string is set explicitly on the record's DB object before the lookup.
        ' Identificacao must be assigned before SelectRegistro, because it is the key the lookup
        ' uses. A False result exits silently.
        logCxEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        logCxEntrada.Identificacao = CaixaEntradaSelecionada
        If logCxEntrada.SelectRegistro = False Then
            Exit Sub
        End If

        ' An empty or all-space centralizer label means no centralizer is chosen, so the queue is
        ' not opened.
        If lblCentralizador.Text.Trim.Length = 0 Then
            MsgBox("Selecione um Centralizador", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Only the exact value "S" grants access. An empty value, "N" or a lowercase "s" all block
        ' the screen.
        If My.Settings.PermCadastroProdutos <> "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para a Funcionalidade de Manutenção Cadastro de Produtos/Relacionamento" & vbCrLf & vbCrLf & "Funcionalidade Indisponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If


        Dim frmTicketsAppFilasTSped2 As New frmAppFilasTSped

        ' Only profile "6" gets FiltroCentralizador, set to the trimmed centralizer name. For
        ' every other profile the filter is left as the child form's default.
        If PerfilUsuario = "6" Then frmTicketsAppFilasTSped2.FiltroCentralizador = NomeCentralizador.Trim
        frmTicketsAppFilasTSped2.ConnectionStringDB2 = ConnectionStringDB2
        frmTicketsAppFilasTSped2.UsuarioLogin = Diversos.UsuarioLogin
        frmTicketsAppFilasTSped2.PerfilUsuario = Diversos.PerfilUsuario
        frmTicketsAppFilasTSped2.AdminUser = Diversos.AdminUser
        frmTicketsAppFilasTSped2.MySettingsHabilitarAutoRefreshDashTicketTSPED = My.Settings.HabilitarAutoRefreshDashTicketTSPED
        frmTicketsAppFilasTSped2.MySettingsMinutosAutoRefreshDashTicketTSPED = My.Settings.MinutosAutoRefreshDashTicketTSPED
        frmTicketsAppFilasTSped2.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frmTicketsAppFilasTSped2.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frmTicketsAppFilasTSped2.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frmTicketsAppFilasTSped2.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmTicketsAppFilasTSped2.MySettingsValidaNCM = My.Settings.ValidaNCM
        frmTicketsAppFilasTSped2.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmTicketsAppFilasTSped2.MySettingsIPServerHist = Diversos.IPServerHist
        frmTicketsAppFilasTSped2.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frmTicketsAppFilasTSped2.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frmTicketsAppFilasTSped2.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frmTicketsAppFilasTSped2.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        'tem caso onde a connection string do centralizador é substituida por outra connection string e quando retorna para esta tela tem que ser ajustada para a inicial
        Diversos.ConnectionStringDBMenuPrincipal = Diversos.ConnectionStringDB

        ' AssumirCNPJPLU comes from the inbox record loaded above, so the SelectRegistro check
        ' must run before this line. CStr turns the value into the string the child expects.
        frmTicketsAppFilasTSped2.AssumirCNPJPLU = CStr(logCxEntrada.AssumirCNPJPLU)

        ' ShowDialog blocks until the queue screen closes. Because of this, the connection-string
        ' restore and the settings read-back below run only after the user leaves that screen.
        frmTicketsAppFilasTSped2.ShowDialog()

        'tem caso onde a connection string do centralizador é substituida por outra connection string e quando retorna para esta tela tem que ser ajustada para a inicial
        Diversos.ConnectionStringDB = Diversos.ConnectionStringDBMenuPrincipal

        ' Para trabalhar com configurações em tempo de execução
        My.Settings.HabilitarAutoRefreshDashTicketTSPED = frmTicketsAppFilasTSped2.MySettingsHabilitarAutoRefreshDashTicketTSPED
        ' Only the two auto-refresh values are read back; the other settings handed to the child
        ' are not. Save persists them, so the next session starts with whatever the user changed
        ' in the queue screen.
        My.Settings.MinutosAutoRefreshDashTicketTSPED = frmTicketsAppFilasTSped2.MySettingsMinutosAutoRefreshDashTicketTSPED
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' The IPI divergence form receives its three connection strings and the inbox key through its
    ''' constructor. It is fully configured before the inbox record is checked, and if that check
    ''' fails the form is thrown away without being shown.
    ''' </summary>
    Private Sub mnuDivergenciasIPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDivergenciasIPI.Click
        'Usado para tratar permissão de usuário
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If


        ' The constructor receives the inbox key directly, unlike the other child forms, which get
        ' it through a property.
        Dim frmTORROREXDivergenciasIPI As New frmTORROREXDivergenciasIPI(ConnectionStringDB2, ConnectionStringDB, ConnectionStringSPED, CaixaEntradaSelecionada)
        frmTORROREXDivergenciasIPI.Text = "Divergências IPI -  (" & cmbCaixaEntrada.Text.Trim & ")"
        frmTORROREXDivergenciasIPI.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frmTORROREXDivergenciasIPI.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frmTORROREXDivergenciasIPI.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        frmTORROREXDivergenciasIPI.MySettingsIDCentralizador = Diversos.IDCentralizador
        frmTORROREXDivergenciasIPI.MySettingsNomeCentralizador = Diversos.NomeCentralizador
        frmTORROREXDivergenciasIPI.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frmTORROREXDivergenciasIPI.MySettingsValidaNCM = My.Settings.ValidaNCM
        frmTORROREXDivergenciasIPI.MySettingsPerfilUsuario = Diversos.PerfilUsuario
        frmTORROREXDivergenciasIPI.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmTORROREXDivergenciasIPI.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        ' Mid from position 1 with length 33 keeps at most the first 33 characters of the trimmed
        ' inbox name. For example, a 40-character name becomes 33 characters, and a 20-character
        ' name passes through unchanged.
        frmTORROREXDivergenciasIPI.MySettingsNomeCxEntrada = Mid(cmbCaixaEntrada.Text.Trim, 1, 33)
        frmTORROREXDivergenciasIPI.PRD = PRD
        frmTORROREXDivergenciasIPI.INTE = INTE
        frmTORROREXDivergenciasIPI.TSPED = TSPED
        frmTORROREXDivergenciasIPI.INV = INV
        frmTORROREXDivergenciasIPI.WSProducaoPRD = WSProducaoPRD
        ' Only the part of the host name before the first dot is kept, and it is uppercased. For
        ' example, "pc01.corp.local" becomes "PC01", and a name with no dot is just uppercased.
        frmTORROREXDivergenciasIPI.NomeComputador = NomeComputador.HostName.Split("."c)(0).ToUpper
        frmTORROREXDivergenciasIPI.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frmTORROREXDivergenciasIPI.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frmTORROREXDivergenciasIPI.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        'Baseada na Chave da Caixa de Entrada
        Dim logCxEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

        logCxEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        ' The lookup key is read back from the child form's CaixaEntrada property rather than from
        ' CaixaEntradaSelecionada.
        logCxEntrada.Identificacao = frmTORROREXDivergenciasIPI.CaixaEntrada
        If logCxEntrada.SelectRegistro = False Then
            Exit Sub
        End If
        ' None of the loaded record's fields are copied to this form. Here the lookup serves only
        ' as a gate that must succeed before the screen opens.
        frmTORROREXDivergenciasIPI.ShowDialog()
    End Sub


    ''' <summary>
    ''' The events screen skips the inbox record lookup entirely. Its UF comes from the form-level
    ''' CaixaEntradaUF field, not from a CaixaEntrada record.
    ''' </summary>
    Private Sub btnEventos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEventos.Click
        'Usado para tratar permissão de usuário
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frmNFEEventos As New frmNFEEventos

        frmNFEEventos.Text = "Eventos -   (" & cmbCaixaEntrada.Text.Trim & ")"
        frmNFEEventos.CaixaEntrada = CaixaEntradaSelecionada
        frmNFEEventos.ConnectionStringSPED = ConnectionStringSPED
        frmNFEEventos.CaixaEntradaNome = CaixaEntradaNome
        frmNFEEventos.UF = CaixaEntradaUF
        frmNFEEventos.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmNFEEventos.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        ' The wait cursor is set first, and DoEvents lets it repaint before ShowDialog starts the
        ' child form's loading work.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmNFEEventos.ShowDialog()
        ' The cursor is reset only after the modal screen closes. During the dialog, the main form
        ' keeps the wait cursor.
        Me.Cursor = Cursors.Default
    End Sub




    ''' <summary>
    ''' The manual-entry screen receives the most values of any child here. Its inbox record is
    ''' looked up after the form is configured, because IndAtiv and LiminarEnergia are copied from
    ''' that record once SelectRegistro succeeds.
    ''' </summary>
    Private Sub mnuNF1Digitar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNF1Digitar.Click
        'Usado para tratar permissão de usuário
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' The form type is written with its TorreNo namespace, unlike the other child forms in
        ' this class.
        Dim frmNF1Entrada As New TorreNo.frmNF1Entrada

        'Essas Propriedades São Encontradas Em Frms e Passadas Para Os Botões Que Executam as Telas de Subfrms
        frmNF1Entrada.Text = "Lançamento NF/Documentos Não Eletronicos-     (" & cmbCaixaEntrada.Text.Trim & ")"
        ' The same inbox key is assigned twice, here to Identificacao and again to CaixaEntrada
        ' further down. Both properties are set so each reader of either one gets the same key.
        frmNF1Entrada.Identificacao = CaixaEntradaSelecionada
        frmNF1Entrada.PRD = PRD
        frmNF1Entrada.INTE = INTE
        frmNF1Entrada.TSPED = TSPED
        frmNF1Entrada.INV = INV
        frmNF1Entrada.WSProducaoPRD = WSProducaoPRD
        frmNF1Entrada.ConnectionStringSPED = ConnectionStringSPED
        frmNF1Entrada.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmNF1Entrada.MySettingsExcluirNF1 = My.Settings.ExcluirNF1
        frmNF1Entrada.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frmNF1Entrada.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frmNF1Entrada.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT
        ' This form gets the connection strings and user values from the main form's own members
        ' rather than through Diversos.
        frmNF1Entrada.MySettingsConnectionStringDB2 = ConnectionStringDB2
        frmNF1Entrada.MySettingsConnectionStringDB = ConnectionStringDB
        frmNF1Entrada.MySettingsUsuarioLogin = UsuarioLogin
        frmNF1Entrada.MySettingsAdminUser = AdminUser
        frmNF1Entrada.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frmNF1Entrada.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frmNF1Entrada.MySettingsIDCentralizador = IDCentralizador
        frmNF1Entrada.MySettingsNomeCentralizador = NomeCentralizador
        frmNF1Entrada.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frmNF1Entrada.MySettingsValidaNCM = My.Settings.ValidaNCM
        frmNF1Entrada.MySettingsPerfilUsuario = PerfilUsuario
        ' These three settings are passed as empty strings, not read from My.Settings.
        frmNF1Entrada.MySettingsleiauteConsultaCadastro = ""
        frmNF1Entrada.MySettingsPathNFeXML = ""
        frmNF1Entrada.MySettingsPathNFeWSDL = ""
        ' The UF here comes from the form-level UFCaixaEntrada field, which is a different member
        ' from the CaixaEntradaUF used by the events handler.
        frmNF1Entrada.CaixaEntradaUF = UFCaixaEntrada
        frmNF1Entrada.TicketCompetenciaFechada = My.Settings.TicketCompetenciaFechada
        frmNF1Entrada.CaixaEntrada = CaixaEntradaSelecionada

        'Baseada na Chave da Caixa de Entrada
        Dim logCxEntrada As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)

        logCxEntrada.DB.ConnectionString = ConnectionStringDB
        logCxEntrada.Identificacao = CaixaEntradaSelecionada
        If logCxEntrada.SelectRegistro = False Then
            Exit Sub
        End If
        ' IndAtiv and LiminarEnergia hold record values only after SelectRegistro has returned
        ' True. Moving these lines above the lookup would pass values that were never loaded.
        frmNF1Entrada.IndAtiv = logCxEntrada.IndAtiv
        ' NomeCaixaEntrada is passed as it stands, while the window title uses the trimmed combo
        ' text.
        frmNF1Entrada.MySettingsNomeCaixaEntrada = NomeCaixaEntrada
        frmNF1Entrada.LiminarEnergia = logCxEntrada.LiminarEnergia

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmNF1Entrada.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' The PIS/COFINS divergence screen receives RegimeTributario from the main form. IndAtiv and
    ''' UF are taken from the inbox record, so the lookup must succeed before they are assigned.
    ''' </summary>
    Private Sub mnuDivergencias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDivergencias.Click
        'Usado para tratar permissão de usuário
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frmDivergencia As New frmTORROREXDivergencias
        frmDivergencia.Text = "Divergências PIS/COFINS -    (" & cmbCaixaEntrada.Text.Trim & ")"
        frmDivergencia.CaixaEntrada = CaixaEntradaSelecionada
        frmDivergencia.ConnectionStringSPED = ConnectionStringSPED
        frmDivergencia.NomeCaixaEntrada = NomeCaixaEntrada
        frmDivergencia.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmDivergencia.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmDivergencia.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmDivergencia.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frmDivergencia.TSPED = TSPED
        frmDivergencia.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmDivergencia.RegimeTributario = RegimeTributario

        'Baseada na Chave da Caixa de Entrada
        Dim logCxEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

        logCxEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        logCxEntrada.Identificacao = CaixaEntradaSelecionada
        If logCxEntrada.SelectRegistro = False Then
            Exit Sub
        End If
        frmDivergencia.IndAtiv = logCxEntrada.IndAtiv
        ' The UF comes from the loaded record, not from a form-level field as in the events and
        ' manual-entry handlers.
        frmDivergencia.UF = logCxEntrada.UF

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmDivergencia.ShowDialog()
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' The 1300 and 1700 handlers both open the same form class, frmR1300F. Only the Tabela value
    ''' and the title tell the two apart. Neither handler loads the inbox record.
    ''' </summary>
    Private Sub mnu1300_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1300.Click
        'Usado para tratar permissão de usuário
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim frmFrmR1300F As New frmR1300F
        ' Tabela is the value that separates this screen from the 1700 one, which uses "R1700F".
        ' The title text should name the same register.
        frmFrmR1300F.Tabela = "R1300F"
        frmFrmR1300F.Text = "Valores Retidos na Fonte - PIS/PASEP (1300) -    (" & cmbCaixaEntrada.Text.Trim & ")"
        frmFrmR1300F.CaixaEntrada = CaixaEntradaSelecionada
        frmFrmR1300F.ConnectionStringSPED = ConnectionStringSPED
        frmFrmR1300F.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmFrmR1300F.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmFrmR1300F.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmFrmR1300F.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frmFrmR1300F.TSPED = TSPED

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmFrmR1300F.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnu1700_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu1700.Click
        'Usado para tratar permissão de usuário
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If Seguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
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

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' Although the variable is named for 1700, the instance is still frmR1300F. It is the
        ' Tabela value below that makes the form work on the 1700 register.
        Dim frmFrmR1700F As New frmR1300F
        frmFrmR1700F.Tabela = "R1700F"
        frmFrmR1700F.Text = "Valores Retidos na Fonte - COFINS (1700) -    (" & cmbCaixaEntrada.Text.Trim & ")"
        frmFrmR1700F.CaixaEntrada = CaixaEntradaSelecionada
        frmFrmR1700F.ConnectionStringSPED = ConnectionStringSPED
        frmFrmR1700F.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmFrmR1700F.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmFrmR1700F.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmFrmR1700F.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frmFrmR1700F.TSPED = TSPED
        ' Here the wait cursor is set directly after the last property assignment, with the same
        ' DoEvents repaint and the same reset after the dialog as in the other handlers.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmFrmR1700F.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

End Class
