Imports TORROREXFuncoes.VariaveisPublicas
Imports TORROREXFuncoes.Functions

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the C195/C595/D195 observation screen. The steps run in order: permission check,
    ''' specific inbox selected, inbox not blocked, inbox record loaded, then data copied into the
    ''' screen. Each failed step ends the click before anything is shown.
    ''' </summary>
    Private Sub btnZalsaLixImpMovDOC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZalsaLixImpMovDOC.Click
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
        ' The "all inboxes" entry is a real item in the combo, so SelectedIndex alone cannot catch
        ' it. The text comparison is exact and case-sensitive, so any change to that item's
        ' wording must be made here too. Or evaluates both sides, so the combo text is always
        ' read.
        mCxaEntradaValida = cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>"
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Expects the field to hold a string, which may be empty. A value of only spaces counts as
        ' no selection.
        mCxaEntradaValida = CaixaEntradaSelecionada.Trim.Length = 0
        If mCxaEntradaValida = True Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the click here with no message shown.
        If CaixaEntradaBloqueada = True Then Exit Sub

        '------------------------------------------------------------------------------------
        Dim mGestaoDoc As frmTORROREXGadGetGestaoDoc
        mGestaoDoc = New frmTORROREXGadGetGestaoDoc
        ' The title shows the trimmed combo text, so the user can see which inbox the screen was
        ' opened for.
        mGestaoDoc.Text = "Gestão de Observações Registros C195/C595/D195 -   (" & cmbCaixaEntrada.Text.Trim & ")"

        mGestaoDoc.CaixaEntrada = CaixaEntradaSelecionada


        '--- Dados da Caixa de Entrada
        Dim objCxaEntrada = New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ' The connection must be assigned before SelectRegistro below, because the lookup reads
        ' from it.
        objCxaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        objCxaEntrada.Identificacao = mGestaoDoc.CaixaEntrada
        '---
        mCxaEntradaValida = objCxaEntrada.SelectRegistro() = False
        If mCxaEntradaValida = True Then
            Exit Sub
        End If

        mGestaoDoc.RegimeTributario = objCxaEntrada.RegimeTributario
        mGestaoDoc.RegimeEspecialICMS = objCxaEntrada.RegimeEspecialICMS
        mGestaoDoc.IndAtiv = objCxaEntrada.IndAtiv
        mGestaoDoc.UF = objCxaEntrada.UF
        mGestaoDoc.PRD = PRD
        mGestaoDoc.NomeCaixaEntrada = objCxaEntrada.Nome
        mGestaoDoc.TSPED = TSPED
        mGestaoDoc.INV = INV
        mGestaoDoc.WSProducaoPRD = WSProducaoPRD
        mGestaoDoc.GCD = GCD
        ' The workstation name is taken from the status-bar label text as it currently stands.
        mGestaoDoc.WorkStation = Me.lblWorkstation.Text
        mGestaoDoc.DefaulUsoNFEntrada = DefaulUsoNFEntrada
        mGestaoDoc.IndAtivSPEDFederal = IndAtivSPEDFederal
        mGestaoDoc.OptanteSimplesNacional = OptanteSimplesNacional
        mGestaoDoc.RegimeTributario = RegimeTributario
        mGestaoDoc.CaixaEntrada = CaixaEntradaSelecionada
        mGestaoDoc.NomeRegraConversaoICMS = NomeRegraConversaoICMS
        mGestaoDoc.NomeRegraConversaoIPI = NomeRegraConversaoIPI
        mGestaoDoc.CodContribuicaoDefault = CodContribuicao
        mGestaoDoc.MinhaCaixaEntradaBaseRelacionaProduto = MinhaCaixaEntradaBaseRelacionaProduto
        mGestaoDoc.ConnectionStringSPED = ConnectionStringSPED

        ' The wait cursor is set before showing the modal screen, and DoEvents lets it repaint
        ' first. ShowDialog then blocks this handler until the child screen closes.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        mGestaoDoc.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens competence management. Besides the usual permission and inbox checks, it needs the
    ''' GestaoCompetencia setting and the "&lt;matriz&gt;" group. It passes connections and flags
    ''' from the loaded inbox record.
    ''' </summary>
    Private Sub btnGestaoCompTSPED_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGestaoCompTSPED.Click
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

        ' A blocked inbox stops here before the settings and group checks run.
        If CaixaEntradaBloqueada = True Then Exit Sub

        '----------------------------------------------------------------------------------
        If My.Settings.GestaoCompetencia <> "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para Esta Funcionalidade", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        '--------
        If cmbGrupoEconomico.Text.Trim <> "<matriz>" Then
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        '--------------------------------------------------------------------------------
        Dim mCaixaEnt = New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ' The connection must be assigned before SelectRegistro on the next lines.
        mCaixaEnt.DB.ConnectionString = Diversos.ConnectionStringDB

        mCaixaEnt.Identificacao = CaixaEntradaSelecionada
        ' If the inbox record cannot be loaded, the click ends silently.
        If mCaixaEnt.SelectRegistro = False Then Exit Sub

        Dim mGestao_Comp As New frmGestaoCompTurboSped

        mGestao_Comp.UsuarioLogin = Diversos.UsuarioLogin
        mGestao_Comp.ConnectionStringDB = Diversos.ConnectionStringDB
        mGestao_Comp.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mGestao_Comp.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        mGestao_Comp.ConsiderarComoMatrizFederal = mCaixaEnt.ConsiderarComoMatrizFederal
        mGestao_Comp.OptanteSimplesNacional = mCaixaEnt.OptanteSimplesNacional
        mGestao_Comp.OptanteCIAP = mCaixaEnt.CriterioPeriodoCalculoBlocoG
        mGestao_Comp.GestaoCompetencia = My.Settings.GestaoCompetencia

        mGestao_Comp.ShowDialog()
    End Sub
#Region "MENSAGENS / ANOTAÇÕES REGISTRO 1900 "
    ''' <summary>
    ''' The three sub-assessment handlers in this region follow the same checks. They differ only in
    ''' the screen type and its title, and each passes the inbox id, both connection strings and the
    ''' historical flag.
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
        Dim mTela As frmR1921
        mTela = New frmR1921
        mTela.Text = "Ajustes, Benefícios e Incentivos - Sub-Apuração ICMS  -  (" & cmbCaixaEntrada.Text.Trim & ")"

        mTela.CaixaEntrada = CaixaEntradaSelecionada
        mTela.ConnectionStringSPED = ConnectionStringSPED
        mTela.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        mTela.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mTela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico


        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        mTela.ShowDialog()
    End Sub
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
        mTela.Text = "Informações Adicionais - Sub-Apuração ICMS  -  (" & cmbCaixaEntrada.Text.Trim & ")"

        mTela.CaixaEntrada = CaixaEntradaSelecionada
        mTela.ConnectionStringSPED = ConnectionStringSPED
        mTela.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        mTela.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mTela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico


        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        mTela.ShowDialog()
    End Sub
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
        mTela.Text = "Obrigações do ICMS a Recolher - Sub-Apuração ICMS  -  (" & cmbCaixaEntrada.Text.Trim & ")"

        mTela.CaixaEntrada = CaixaEntradaSelecionada
        mTela.ConnectionStringSPED = ConnectionStringSPED
        mTela.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        mTela.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mTela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico


        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        mTela.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Opens fiscal inventory management after the permission, inbox and INV checks. It hands over
    ''' the SPED connection, the database name and the product flags.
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
        Dim mInv As New frmTORROREXInvGestao
        mInv.CaixaEntrada = CaixaEntradaSelecionada
        mInv.ConnectionStringSPED = ConnectionStringSPED
        mInv.PRD = PRD
        mInv.INTE = INTE
        mInv.TSPED = TSPED
        mInv.NomeDatabaseSPED = NomeDatabaseSPED

        mInv.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens CFOP maintenance for the fiscal inventory. It is refused on the historical server or
    ''' when INV is not "S".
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
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        If INV <> "S" Then
            MsgBox("Caixa de Entrada Não Possui Contratado Esta Funcionalidade", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim TelaCFOP As New frmTORROREXInvGestaoCFOP
        TelaCFOP.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the inventory editor. It requires a specific inbox that is not blocked, a
    ''' non-historical server and INV equal to "S".
    ''' </summary>
    Private Sub btnInvFiscalEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvFiscalEditar.Click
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
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If INV <> "S" Then
            MsgBox("Caixa de Entrada Não Possui Contratado Esta Funcionalidade", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        Dim mInv As New frmTORROREXInvEditar
        mInv.CaixaEntrada = CaixaEntradaSelecionada
        mInv.CaixaEntrada = CaixaEntradaSelecionada

        mInv.ShowDialog()
    End Sub

#Region " AJUSTES DE PERDAS - PIS / PASEP / COFINS "
    ''' <summary>
    ''' Opens the PIS/COFINS credit-loss adjustment screen. It loads the inbox record twice, once
    ''' before and once after the wait cursor is set, and shows the screen only if both loads
    ''' succeed.
    ''' </summary>
    Private Sub btnAjusteCreditoPerdas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAjusteCreditoPerdas.Click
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

        '----- Dados da Caixa de Entrada
        Dim mCaixaEnt = New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        mCaixaEnt.DB.ConnectionString = Diversos.ConnectionStringDB
        mCaixaEnt.Identificacao = CaixaEntradaSelecionada
        ' This first lookup supplies the credit-outorgado value and its validity range passed
        ' below. If it fails, no screen opens.
        If mCaixaEnt.SelectRegistro = False Then Exit Sub

        Dim mTela As frmGeraAjusteCreditoPerda
        mTela = New frmGeraAjusteCreditoPerda

        ' The title carries the inbox shown in the toolbar combo, and the inbox name is passed
        ' separately below.
        mTela.Text = "Lanctos. de Ajustes em NF/Documentos Específicos (Estorno de Crédito) -    " & "(" & cmbCaixaEntrada.Text.Trim & ")"
        mTela.OrigemTela = "C"
        mTela.CaixaEntrada = CaixaEntradaSelecionada
        mTela.ConnectionStringSPED = ConnectionStringSPED
        mTela.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        mTela.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        mTela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        mTela.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        mTela.TSPED = TSPED
        mTela.NomeCaixaEntrada = NomeCaixaEntrada
        mTela.CreditoOutorgado = mCaixaEnt.CreditoOutorgado
        mTela.VigenciaInicialCreditoOutorgado = mCaixaEnt.VigenciaInicialCreditoOutorgado
        mTela.VigenciaFinalCreditoOutorgado = mCaixaEnt.VigenciaFinalCreditoOutorgado
        mTela.RegimeTributario = RegimeTributario
        '----
        mTela.MySettingsUsuarioLogin = My.Settings.UsuarioLogin

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        '--- Dados da Caixa de Entrada
        Dim objCxaEntrada = New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCxaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        objCxaEntrada.Identificacao = mTela.CaixaEntrada
        '---
        mCxaEntradaValida = objCxaEntrada.SelectRegistro() = False
        If mCxaEntradaValida = True Then
            Exit Sub
        End If

        mTela.COD_AJ_APUR_17 = objCxaEntrada.COD_AJ_APUR_17
        mTela.IndAtiv = objCxaEntrada.IndAtiv

        mTela.ShowDialog()
    End Sub
#End Region

End Class
