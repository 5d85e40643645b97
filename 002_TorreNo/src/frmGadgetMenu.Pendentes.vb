''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the screen they open
''' is still left out of the build or exists nowhere (the line above each says which). This piece stays
''' in the left-out block; once the screen builds, the handler goes back to its piece.
''' </summary>
Partial Public Class frmGadgetMenu

    ' btnZalsaLixImpMovDOC_Click, from frmGadgetMenu.10.vb: opens a screen that exists nowhere: frmTORROREXGadGetGestaoDoc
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

    ' mnu1921_Click, from frmGadgetMenu.10.vb: opens a screen still left out: frmR1921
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

    ' mnu1925_Click, from frmGadgetMenu.10.vb: opens a screen that exists nowhere: frmR1925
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

    ' mnu1926_Click, from frmGadgetMenu.10.vb: opens a screen that exists nowhere: frmR1926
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

    ' btnInvFiscalGestao_Click, from frmGadgetMenu.10.vb: opens a screen still left out: frmTORROREXInvGestao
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

    ' btnInvFiscalManutCFOP_Click, from frmGadgetMenu.10.vb: opens a screen still left out: frmRFDInvGestaoCFOP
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

        Dim TelaCFOP As New frmRFDInvGestaoCFOP
        TelaCFOP.ShowDialog()
    End Sub

    ' btnInvFiscalEditar_Click, from frmGadgetMenu.10.vb: opens a screen that exists nowhere: frmTORROREXInvEditar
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

    ' btnAjusteCreditoPerdas_Click, from frmGadgetMenu.10.vb: opens a screen that exists nowhere: frmGeraAjusteCreditoPerda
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

    ' MnuDARF_Click, from frmGadgetMenu.11.vb: opens a screen still left out: frmDarfPisCofins
    Private Sub MnuDARF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDARFPISCOFINS.Click
        Dim Form As frmDarfPisCofins
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        ' Exact, case-sensitive match against the lowercase text. The message shows "<MATRIZ>" in
        ' uppercase, but only "<matriz>" passes.
        If Me.cmbGrupoEconomico.Text.Trim <> "<matriz>" Then
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Form = New frmDarfPisCofins
        Form.Text = "DARF - PIS/COFINS"
        Form.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        Form.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        ' Mid is 1-based and takes the first 8 characters, for example "12345678000199" gives
        ' "12345678". A shorter id is returned whole.
        Form.CaixaEntradaMatriz = Mid(Me.CaixaEntradaSelecionada, 1, 8)
        Form.CaixaEntradaCodigoCidade = Me.CaixaEntradaCodigoCidade
        Form.CaixaEntradaUF = Me.CaixaEntradaUF
        Form.TSPED = Me.TSPED
        Form.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        Form.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Form.ShowDialog()
    End Sub

    ' MnuDivergenciasProdutorRural_Click, from frmGadgetMenu.11.vb: opens a screen that exists nowhere: frmDivergeciasProdutorRural
    ''' <summary>
    ''' Loads the inbox record again before opening the form. GrupoEconomico, UF and the regime
    ''' values come from that record, not from this form's fields.
    ''' </summary>
    Private Sub MnuDivergenciasProdutorRural_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDivergenciasProdutorRural.Click
        Dim CaixaEntrada As TORROREXFuncoes.CaixaEntrada
        Dim Divergencias As frmDivergeciasProdutorRural
        Dim Linha As String
        Dim ListaCaixasCentralizadores As String
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        CaixaEntrada = New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ' Points the record lookup at ConnectionStringDB before the read below.
        CaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        CaixaEntrada.Identificacao = Me.CaixaEntradaSelecionada
        ' If the record cannot be read, the handler exits without a message.
        If Not CaixaEntrada.SelectRegistro Then Exit Sub
        Linha = ""
        ' Builds a "|"-separated list of every other inbox in the toolbar, skipping the selected
        ' one and the "all inboxes" entry.
        For index As Integer = 0 To Me.cmbCaixaEntrada.Items.Count - 1
            ' Each item is trimmed before the comparison, but the combo text is not, so the
            ' selected inbox is skipped only when its text has no surrounding spaces.
            If cmbCaixaEntrada.Items(index).ToString.Trim <> cmbCaixaEntrada.Text And cmbCaixaEntrada.Items(index).ToString.Trim <> "<todas as caixas de entrada que tenho permissão>" Then
                Linha = Linha & cmbCaixaEntrada.Items(index).ToString.Trim & "|"
            End If
        Next
        If Linha.Trim.Length <> 0 Then
            ' Drops the trailing "|". For example, items A, B and C with C selected give "A|B|",
            ' which becomes "A|B". With no other inboxes, Linha stays "" and this is skipped.
            Linha = Mid(Linha, 1, Linha.Trim.Length - 1)
        End If
        ListaCaixasCentralizadores = Linha
        Divergencias = New frmDivergeciasProdutorRural
        Divergencias.Text = "Divergências - Produtor Rural (" & Me.cmbCaixaEntrada.Text.Trim & ") - Até 12/2020"
        Divergencias.CaixaEntrada = Me.CaixaEntradaSelecionada
        Divergencias.NomeCaixaEntrada = Me.NomeCaixaEntrada
        Divergencias.Origem = "T"
        Divergencias.Centralizador = Diversos.IDCentralizador
        Divergencias.GrupoEconomico = CaixaEntrada.GrupoEconomico
        Divergencias.CaixaEntradaBaseRelacionaProdu = CaixaEntrada.CaixaEntradaBaseRelacionaProduto
        Divergencias.UFCaixaEntrada = CaixaEntrada.UF
        Divergencias.ListaCaixasCentralizadores = ListaCaixasCentralizadores
        Divergencias.RegimeTributario = CaixaEntrada.RegimeTributario
        ' CStr turns these record values into strings for the form's properties.
        Divergencias.RegimeEspecialICMS2 = CStr(CaixaEntrada.RegimeEspecialICMS2)
        Divergencias.RegimeBenefEspICMS = CStr(CaixaEntrada.RegimeBenefEspICMS)
        Divergencias.RegimeEspecialICMSDePara = CStr(CaixaEntrada.RegimeEspecialICMSDePara)
        Divergencias.CaixaEntradaBaseRelacionaProdu = CaixaEntrada.CaixaEntradaBaseRelacionaProduto
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Divergencias.ShowDialog()
    End Sub

    ' btnInvFiscalAjuste_Click, from frmGadgetMenu.11.vb: opens a screen still left out: frmRFDInvAjustes
    Private Sub btnInvFiscalAjuste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvFiscalAjuste.Click
        Dim Form As frmRFDInvAjustes
        Try
            Dim oSeguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Me.CaixaEntradaBloqueada Then Exit Sub
        ' "S" marks a connection to the historical database. This screen is refused there, while
        ' other screens receive the flag and open anyway.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        ' Only an exact "S" enables the screen. Empty or any other value is refused.
        If Me.INV <> "S" Then
            MsgBox("Caixa de Entrada Não Possui Contratado Esta Funcionalidade", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Form = New frmRFDInvAjustes
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        Form.CaixaEntrada = Me.CaixaEntradaSelecionada
        Form.ShowDialog()
    End Sub

    ' mnuEvolucaoImpostosSefaz_Click, from frmGadgetMenu.12.vb: opens a screen that exists nowhere: frmEvolucaoImpostosSefaz
    ''' <summary>
    ''' Opens the ICMS evolution chart for the selected inbox after the common gates.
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

        ' VB compares Nothing as equal to "", so an unset ConnectionStringSPED also falls back to
        ' ConnectionStringDB.
        If (ConnectionStringSPED = "") Then
            frm.ConnectionStringSPED = ConnectionStringDB
        Else
            frm.ConnectionStringSPED = ConnectionStringSPED
        End If

        frm.MySettingsExercicioEscolhido = ExercicioEscolhido
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.TSPED = TSPED
        frm.ShowDialog()
    End Sub

    ' btnConfrontarLivroApuracao_Click, from frmGadgetMenu.12.vb: opens a screen still left out: TORROREXConferenciaLivroApuracao
    ''' <summary>
    ''' Opens the ledger comparison after the common gates and refuses historical-database
    ''' connections.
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

        Dim frm As New TORROREXConferenciaLivroApuracao
        frm.TSPED = TSPED
        frm.CaixaEntrada = CaixaEntradaSelecionada
        ' Both the SPED and the centralizer connections use ConnectionStringDB here.
        frm.ConnectionStringSPED = ConnectionStringDB
        frm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.ConnectionStringMYGASGER = ConnectionStringDB2
        frm.UsuarioLogin = My.Settings.UsuarioLogin
        frm.ShowDialog()
    End Sub

    ' mnuRegistro0500_Click, from frmGadgetMenu.12.vb: opens a screen that exists nowhere: frmTORROREXRegistro0500
    ''' <summary>
    ''' Opens the chart-of-accounts (0500) form after the common gates and passes the inbox settings
    ''' through.
    ''' </summary>
    Private Sub mnuRegistro0500_Click(sender As Object, e As EventArgs) Handles mnuRegistro0500.Click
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

        Dim frm As New frmTORROREXRegistro0500
        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.ConnectionStringSPED = ConnectionStringDB
        frm.EstaServidorHistorico = My.Settings.EstaServidorHistorico


        frm.PRD = PRD
        frm.INTE = INTE
        frm.TSPED = TSPED
        frm.MySettingsPerfilUsuario = PerfilUsuario
        frm.MySettingsUsuarioLogin = UsuarioLogin
        frm.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.MySettingsIDCentralizador = IDCentralizador
        frm.RegimeTributario = RegimeTributario
        frm.MySettingsUsuarioLogin = UsuarioLogin
        frm.CaixaEntradaBaseRelacionaProduto = ""
        frm.IndAtiv = IndAtiv
        frm.TelaOrigem = "GADGETS"
        frm.Text = "Plano de Contas Contábeis (0500)"

        frm.ShowDialog()
    End Sub

    ' mnuApuracaoImpCSLL_Click, from frmGadgetMenu.12.vb: opens a screen that exists nowhere: frmTORROREXApuracaoImpCSLL
    ''' <summary>
    ''' Opens the CSLL calculation form after the common gates.
    ''' </summary>
    Private Sub mnuApuracaoImpCSLL_Click(sender As Object, e As EventArgs) Handles mnuApuracaoImpCSLL.Click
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

        Dim frm As New frmTORROREXApuracaoImpCSLL
        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.TSPED = TSPED
        frm.NomeCaixaEntrada = NomeCaixaEntrada

        frm.ShowDialog()
    End Sub

    ' btnBloqueioTicketsTurboSped_Click, from frmGadgetMenu.13.vb: opens RaldaTor.frmTORROREXBloqueioCompTurboSped: 002 cannot reference 003, and the screen exists nowhere in 003 either
    ''' <summary>
    ''' Opens the period-locking screen for the selected inbox. Besides the shared guards, it also
    ''' requires PermGestaoCompetencia to be something other than "N".
    ''' </summary>
    Private Sub btnBloqueioTicketsTurboSped_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBloqueioTicketsTurboSped.Click
        Try
            Dim Seguranca As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            ' The clicked menu item is passed as sender, so permission is decided per screen. Any
            ' exception raised by the check is shown and treated as a denial.
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' The combo holds a sentinel entry that stands for all permitted inboxes. These screens
        ' work on one inbox only, so both the sentinel and no selection (index -1) are rejected.
        If Me.cmbCaixaEntrada.SelectedIndex = -1 Or Me.cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A locked inbox is refused silently. The user gets no prompt here, unlike the checks
        ' above.
        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' This is an extra per-user switch on top of the screen permission. Only the exact value
        ' "N" blocks. An empty or any other value lets the user through.
        If My.Settings.PermGestaoCompetencia = "N" Then
            MsgBox("Seu Usuário Não Possui Permissão Para Esta Funcionalidade", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim frmBloqueio As New RaldaTor.frmTORROREXBloqueioCompTurboSped

        ' The inbox name is appended to the title so the dialog shows which inbox it is working
        ' on.
        frmBloqueio.Text = frmBloqueio.Text & "   (" & Me.cmbCaixaEntrada.Text.Trim & ")"
        frmBloqueio.CaixaEntrada = Me.CaixaEntradaSelecionada
        frmBloqueio.NomeCaixaEntrada = Me.cmbCaixaEntrada.Text.Trim
        frmBloqueio.ConnectionStringSPED = Me.ConnectionStringSPED
        frmBloqueio.ConnectionStringDB2 = ConnectionStringDB2
        frmBloqueio.MySettingsPermGestaoCompetencia = My.Settings.PermGestaoCompetencia
        frmBloqueio.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frmBloqueio.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmBloqueio.MySettingsConnectionStringDB = ConnectionStringDB
        frmBloqueio.MySettingsIDCentralizador = IDCentralizador
        frmBloqueio.MySettingsAdminUser = PerfilUsuario
        frmBloqueio.MySettingsCaixasEntradasRestritas = CaixasEntradasRestritas
        frmBloqueio.GCD = Me.GCD
        frmBloqueio.MySettingsPathNFeXML = My.Settings.PathNFeXML
        ' The wait cursor is set before DoEvents so it is painted before the modal dialog starts
        ' its own loading.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmBloqueio.ShowDialog()

    End Sub

    ' mnuR2010_Click, from frmGadgetMenu.13.vb: opens a screen still left out: R2010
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
        ' The same R2010 form also backs the R2020 menu item. TipoServico is the only value that
        ' tells the two apart here ("T" here, "P" there).
        frm.TipoServico = "T"
        frm.ShowDialog()

    End Sub

    ' mnuR2020_Click, from frmGadgetMenu.13.vb: opens a screen still left out: R2010
    ''' <summary>
    ''' Opens the R2010 form with TipoServico "P". Unlike the R2010 handler, it sets only the
    ''' connection strings and the inbox.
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

    ' mnu711_Click, from frmGadgetMenu.14.vb: opens a screen that exists nowhere: TORROREXReinfPrincipal
    Private Sub mnu711_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu711.Click
        ' Any exception from the permission lookup counts as a refusal: its text is shown and the
        ' screen does not open. This check runs before the inbox checks, so a user without access
        ' never sees the inbox prompts.
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim frmSpedReinf As New TORROREXReinfPrincipal

        frmSpedReinf.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmSpedReinf.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB

        frmSpedReinf.CaixaEntrada = CaixaEntradaSelecionada
        ' GCD is passed only to the Reinf screen.
        frmSpedReinf.GCD = GCD
        frmSpedReinf.ShowDialog()
    End Sub

    ' RelatoriosDeServicosMenuItem_Click, from frmGadgetMenu.14.vb: opens a screen that exists nowhere: frmTORROREXDivergenciasServicos
    Private Sub RelatoriosDeServicosMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelatoriosDeServicosMenuItem.Click
        Try
            Dim AutorizacaoUsuario As New TORROREXFuncoes.Seguranca(My.MySettings.Default.UsuarioLogin)
            If Not AutorizacaoUsuario.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) Then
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim frmDivergenciaServicos As New frmTORROREXDivergenciasServicos
        frmDivergenciaServicos.Text = "Relatório de Serviços - (" & cmbCaixaEntrada.Text.Trim & ")"
        frmDivergenciaServicos.CaixaEntrada = CaixaEntradaSelecionada
        frmDivergenciaServicos.ConnectionStringSPED = ConnectionStringSPED
        frmDivergenciaServicos.NomeCaixaEntrada = NomeCaixaEntrada
        frmDivergenciaServicos.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmDivergenciaServicos.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmDivergenciaServicos.MySettingsEstaServidorHistorico = My.MySettings.Default.EstaServidorHistorico
        frmDivergenciaServicos.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frmDivergenciaServicos.TSPED = TSPED
        frmDivergenciaServicos.MySettingsUsuarioLogin = My.MySettings.Default.UsuarioLogin
        frmDivergenciaServicos.RegimeTributario = RegimeTributario

        ' IndAtiv and UF are read fresh from the inbox record rather than taken from this form's
        ' fields. If the record is missing, the already-configured form is dropped without being
        ' shown and without a message.
        Dim ClsCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ' The record is read through ConnectionStringDB, which is set explicitly here after
        ' construction.
        ClsCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        ClsCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        If Not ClsCaixaEntrada.SelectRegistro Then
            Return
        End If
        frmDivergenciaServicos.IndAtiv = ClsCaixaEntrada.IndAtiv
        frmDivergenciaServicos.UF = ClsCaixaEntrada.UF

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmDivergenciaServicos.ShowDialog()
        Me.Cursor = Cursors.Default

    End Sub

    ' mnuRelatorioDiferencialSN_Click, from frmGadgetMenu.15.vb: opens a screen still left out: frmTORROREXDivergenciasICMS
    ''' <summary>
    ''' Opens the ICMS divergence report (registration versus XML) for the selected inbox. Gates run
    ''' in order: screen permission, a specific inbox, a non-blank id, not blocked, 'Ignorar Sefaz'
    ''' off, PRD not "N", and a loadable inbox record.
    ''' </summary>
    Private Sub mnuRelatorioDiferencialSN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRelatorioDiferencialSN.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            ' The clicked menu item itself is passed as sender, so permission is checked per item.
            ' Any exception during the check is shown and the screen is not opened.
            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' SelectedIndex -1 means nothing was picked from the list. The placeholder entry covers
        ' every permitted inbox, and this report needs a single one. Both conditions are always
        ' evaluated because Or does not short-circuit.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' Rejects a blank or whitespace-only id. CaixaEntradaSelecionada must already hold a
        ' string for Trim to run.
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the action with no message.
        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        If Me.VerificarSeIgnoraSefaz Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The constructor already receives the connection strings and inbox id. The same
        ' connection strings are assigned again below through properties.
        Dim frm As New frmTORROREXDivergenciasICMS(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB, Me.ConnectionStringSPED, Me.CaixaEntradaSelecionada)
        frm.Text = "Divergências ICMS Cadastro versus XML -     (" & cmbCaixaEntrada.Text.Trim & ")"
        frm.TSPED = Me.TSPED
        frm.PRD = Me.PRD
        frm.INV = Me.INV
        frm.WSProducaoPRD = Me.WSProducaoPRD

        ' PRD = "N" disables this report. The child form is already built at this point but is
        ' never shown.
        If Me.PRD = "N" Then
            MsgBox("Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frm.NomeDatabaseSPED = Me.NomeDatabaseSPED
        frm.CaixaEntradaUF = Me.CaixaEntradaUF
        frm.NomeCaixaEntrada = Me.CaixaEntradaNome
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        frm.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frm.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frm.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        ' Loads the inbox record from the centralizer database so the report gets the current
        ' adjustment codes, limits and flags.
        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        objCaixaEntrada.Identificacao = frm.CaixaEntrada

        ' If the inbox record cannot be loaded, the action stops here with no message.
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        frm.UF = objCaixaEntrada.UF
        frm.NomeCaixaEntrada = objCaixaEntrada.Nome
        frm.IndAtiv = objCaixaEntrada.IndAtiv

        ' The numbered apuração adjustment codes are copied one by one. The record's _11 and _12
        ' codes map to the report's unsuffixed COD_AJ_APUR and COD_AJ_APUR_ENTRADA.
        frm.COD_AJ_APUR = objCaixaEntrada.COD_AJ_APUR_11
        frm.COD_AJ_APUR_ENTRADA = objCaixaEntrada.COD_AJ_APUR_12
        frm.COD_AJ_APUR_13 = objCaixaEntrada.COD_AJ_APUR_13
        frm.COD_AJ_APUR_16 = objCaixaEntrada.COD_AJ_APUR_16
        frm.COD_AJ_APUR_19 = objCaixaEntrada.COD_AJ_APUR_19
        frm.COD_AJ_APUR_15 = objCaixaEntrada.COD_AJ_APUR_15
        frm.COD_AJ_APUR_21 = objCaixaEntrada.COD_AJ_APUR_21
        frm.COD_AJ_APUR_22 = objCaixaEntrada.COD_AJ_APUR_22
        frm.COD_AJ_APUR_23 = objCaixaEntrada.COD_AJ_APUR_23
        frm.COD_AJ_APUR_24 = objCaixaEntrada.COD_AJ_APUR_24
        frm.COD_AJ_APUR_25 = objCaixaEntrada.COD_AJ_APUR_25
        frm.COD_AJ_APUR_26 = objCaixaEntrada.COD_AJ_APUR_26
        frm.COD_AJ_APUR_27 = objCaixaEntrada.COD_AJ_APUR_27
        frm.COD_AJ_APUR_28 = objCaixaEntrada.COD_AJ_APUR_28
        frm.COD_AJ_APUR_38 = objCaixaEntrada.COD_AJ_APUR_38
        frm.COD_AJ_APUR_39 = objCaixaEntrada.COD_AJ_APUR_39

        ' Default divergence value taken from the inbox record.
        frm.VL_PADRAO_DIVERGENCIA = objCaixaEntrada.VL_PADRAO_DIVERGENCIA

        ' IIf turns the record's Boolean flags into the "S"/"N" strings the report expects.
        frm.RegimeEspecialICMS2 = IIf(objCaixaEntrada.RegimeEspecialICMS2, "S", "N")
        frm.CaixaEntradaIE = objCaixaEntrada.IE
        frm.CaixaEntradaEndereco = objCaixaEntrada.Endereco
        frm.LimiteCredito = IIf(objCaixaEntrada.LimiteCredito, "S", "N")

        ' Always "S" here, whatever regime the inbox record holds.
        frm.RegimeTributario = "S"

        Me.Cursor = Cursors.WaitCursor
        ' Lets the wait cursor paint before the modal dialog takes over the message loop.
        Application.DoEvents()

        frm.ShowDialog()
    End Sub

    ' mnuIntervencaoCFOPTipoItem_Click, from frmGadgetMenu.15.vb: opens a screen still left out: TORROREXIntervencaoCFOPTipoItem
    ''' <summary>
    ''' Opens the entry-side CFOP x item-type review. It needs a specific, unblocked inbox whose
    ''' record loads. IndAtiv comes from that freshly loaded record, not from the form field.
    ''' </summary>
    Private Sub mnuIntervencaoCFOPTipoItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIntervencaoCFOPTipoItem.Click
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.Identificacao = Me.CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim objfrmTORROREXIntervencaoCFOPTipoItemSaida As New TORROREXIntervencaoCFOPTipoItem

        objfrmTORROREXIntervencaoCFOPTipoItemSaida.CaixaEntrada = Me.CaixaEntradaSelecionada
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.MySettingsConnectionStringSPED = ConnectionStringSPED
        objfrmTORROREXIntervencaoCFOPTipoItemSaida.IndAtiv = objCaixaEntrada.IndAtiv

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        objfrmTORROREXIntervencaoCFOPTipoItemSaida.ShowDialog()
    End Sub

    ' btnNovoCIAP_Click, from frmGadgetMenu.15.vb: opens a screen still left out: frmTORROREXGestaoCIAP
    ''' <summary>
    ''' Opens CIAP asset-credit entries for the selected inbox. This screen also refuses inboxes
    ''' flagged 'Ignorar Sefaz'.
    ''' </summary>
    Private Sub btnNovoCIAP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNovoCIAP.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        If Me.VerificarSeIgnoraSefaz Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf & "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB

        objCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim frm As New frmTORROREXGestaoCIAP

        frm.TSPED = Me.TSPED
        frm.INV = Me.INV
        frm.WSProducaoPRD = Me.WSProducaoPRD

        ' The title shows the trimmed inbox id and the name from the freshly loaded record.
        frm.Text = "Lançamentos do CIAP    -    (" & CaixaEntradaSelecionada.Trim & " - " & objCaixaEntrada.Nome & ")"

        frm.CaixaEntrada = CaixaEntradaSelecionada
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frm.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        ' lblCentralizador must read as "id - name", for example "12 - Matriz" gives "12" and
        ' "Matriz". Without a hyphen, index 1 throws. A name that contains a hyphen keeps only the
        ' part before it.
        frm.MySettingsIDCentralizador = lblCentralizador.Text.Split("-")(0).ToString.Trim
        frm.MySettingsNomeCentralizador = lblCentralizador.Text.Split("-")(1).ToString.Trim
        frm.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frm.MySettingsValidaNCM = My.Settings.ValidaNCM
        frm.MySettingsPerfilUsuario = Diversos.PerfilUsuario
        frm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico

        ' The Bloco G calculation period criterion is taken from the inbox record.
        frm.CriterioPeriodoCalculoBlocoG = objCaixaEntrada.CriterioPeriodoCalculoBlocoG

        frm.CaixaEntradaNome = objCaixaEntrada.Nome
        ' The IE comes from this form's field, while name, UF and city come from the loaded
        ' record.
        frm.CaixaEntradaIE = CaixaEntradaIE
        frm.CaixaEntradaUF = objCaixaEntrada.UF
        frm.CaixaEntradaMunicipio = objCaixaEntrada.Cidade

        frm.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frm.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frm.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        frm.IndAtiv = objCaixaEntrada.IndAtiv

        frm.ShowDialog()

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
    End Sub

    ' mnuR2055_Click, from frmGadgetMenu.15.vb: opens a screen that exists nowhere: R2055
    ''' <summary>
    ''' Opens R-2055 for the selected inbox. The login is passed from Diversos.UsuarioLogin, not
    ''' from My.Settings.
    ''' </summary>
    Private Sub mnuR2055_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuR2055.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        objCaixaEntrada.Identificacao = Me.CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim objfrmR2055 As New R2055

        objfrmR2055.ConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        objfrmR2055.ConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        objfrmR2055.CaixaEntrada = Me.CaixaEntradaSelecionada
        objfrmR2055.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        ' The economic group comes from the loaded inbox record.
        objfrmR2055.GrupoEconomico = objCaixaEntrada.GrupoEconomico

        objfrmR2055.ShowDialog()
    End Sub

    ' MnuDivergenciasProdutorRuralNovo_Click, from frmGadgetMenu.15.vb: opens a screen still left out: frmDivergeciasProdutorRuralNovo
    ''' <summary>
    ''' Opens the rural producer divergence screen for the selected inbox. Beyond the usual checks,
    ''' the contract options must load. The screen also receives the other toolbar inboxes as a "|"
    ''' list.
    ''' </summary>
    Private Sub MnuDivergenciasProdutorRuralNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MnuDivergenciasProdutorRuralNovo.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB

        objCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        ' Contract options for this centralizer and inbox must load, or the screen is not opened.
        If Not objCaixaEntrada.TrazOpcoesContrato(Diversos.IDCentralizador, CaixaEntradaSelecionada) Then
            Exit Sub
        End If

        Dim ListaCaixasCentralizadores As String = ""

        ' Collects every other inbox in the toolbar combo, skipping the current one and the
        ' placeholder. Entries are joined with "|". For example, items "A", "B", "C" with "B"
        ' selected give "A|C".
        For n As Integer = 0 To cmbCaixaEntrada.Items.Count - 1
            If cmbCaixaEntrada.Items.Item(n).ToString.Trim <> cmbCaixaEntrada.Text And cmbCaixaEntrada.Items.Item(n).ToString.Trim <> "<todas as caixas de entrada que tenho permissão>" Then
                ListaCaixasCentralizadores += cmbCaixaEntrada.Items.Item(n).ToString.Trim & "|"
            End If
        Next

        If ListaCaixasCentralizadores.Trim.Length <> 0 Then
            ' Drops the trailing "|". The list stays empty when the combo holds only the current
            ' inbox and the placeholder.
            ListaCaixasCentralizadores = Mid(ListaCaixasCentralizadores, 1, ListaCaixasCentralizadores.Trim.Length - 1)
        End If

        Dim objfrmDivergeciasProdutorRuralNovo As New frmDivergeciasProdutorRuralNovo

        objfrmDivergeciasProdutorRuralNovo.Text = "Divergências - Produtor Rural (" & cmbCaixaEntrada.Text.Trim & ") - A Partir 01/2021"
        objfrmDivergeciasProdutorRuralNovo.CaixaEntrada = Me.CaixaEntradaSelecionada
        ' The name comes from this form's field, while UF and regime come from the loaded record.
        objfrmDivergeciasProdutorRuralNovo.NomeCaixaEntrada = Me.NomeCaixaEntrada
        objfrmDivergeciasProdutorRuralNovo.TSPED = Me.TSPED
        objfrmDivergeciasProdutorRuralNovo.Origem = "T"
        objfrmDivergeciasProdutorRuralNovo.Centralizador = Diversos.IDCentralizador
        objfrmDivergeciasProdutorRuralNovo.GrupoEconomico = objCaixaEntrada.GrupoEconomico
        ' Regime flags, base-product inbox and GCD are passed as read from the record, with no
        ' "S"/"N" conversion.
        objfrmDivergeciasProdutorRuralNovo.CaixaEntradaBaseRelacionaProdu = objCaixaEntrada.CaixaEntradaBaseRelacionaProduto
        objfrmDivergeciasProdutorRuralNovo.UFCaixaEntrada = objCaixaEntrada.UF
        objfrmDivergeciasProdutorRuralNovo.ListaCaixasCentralizadores = ListaCaixasCentralizadores
        objfrmDivergeciasProdutorRuralNovo.RegimeTributario = objCaixaEntrada.RegimeTributario
        objfrmDivergeciasProdutorRuralNovo.RegimeEspecialICMS2 = objCaixaEntrada.RegimeEspecialICMS2
        objfrmDivergeciasProdutorRuralNovo.RegimeBenefEspICMS = objCaixaEntrada.RegimeBenefEspICMS
        objfrmDivergeciasProdutorRuralNovo.RegimeEspecialICMSDePara = objCaixaEntrada.RegimeEspecialICMSDePara
        objfrmDivergeciasProdutorRuralNovo.CaixaEntradaBaseRelacionaProdu = objCaixaEntrada.CaixaEntradaBaseRelacionaProduto
        objfrmDivergeciasProdutorRuralNovo.GCD = objCaixaEntrada.GCD
        objfrmDivergeciasProdutorRuralNovo.MySettingsPathNFeXML = My.Settings.PathNFeXML

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        objfrmDivergeciasProdutorRuralNovo.ShowDialog()
    End Sub

    ' mnuRelNFArmazenGeral_Click, from frmGadgetMenu.15.vb: opens a screen that exists nowhere: frmRelNFArmazenGeral
    ''' <summary>
    ''' Opens the general-warehouse invoice report for the selected inbox, after permission, inbox
    ''' selection, block status and record load all pass.
    ''' </summary>
    Private Sub mnuRelNFArmazenGeral_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRelNFArmazenGeral.Click
        Try
            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)

            If Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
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

        If CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim objCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        objCaixaEntrada.DB.ConnectionString = Diversos.ConnectionStringDB
        objCaixaEntrada.Identificacao = Me.CaixaEntradaSelecionada
        If Not objCaixaEntrada.SelectRegistro Then
            Exit Sub
        End If

        Dim ListaCaixasCentralizadores As String = ""

        For n As Integer = 0 To cmbCaixaEntrada.Items.Count - 1
            If cmbCaixaEntrada.Items.Item(n).ToString.Trim <> cmbCaixaEntrada.Text And cmbCaixaEntrada.Items.Item(n).ToString.Trim <> "<todas as caixas de entrada que tenho permissão>" Then
                ListaCaixasCentralizadores += cmbCaixaEntrada.Items.Item(n).ToString.Trim & "|"
            End If
        Next

        If ListaCaixasCentralizadores.Trim.Length <> 0 Then
            ListaCaixasCentralizadores = Mid(ListaCaixasCentralizadores, 1, ListaCaixasCentralizadores.Trim.Length - 1)
        End If

        Dim frmrel As New frmRelNFArmazenGeral

        frmrel.CaixaEntrada = Me.CaixaEntradaSelecionada
        frmrel.ConnectionStringSPED = ConnectionStringSPED
        frmrel.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmrel.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmrel.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmrel.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frmrel.NomeCaixaEntrada = Me.NomeCaixaEntrada

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmrel.ShowDialog()
    End Sub

    ' mnuLanctoC857_C897_Click, from frmGadgetMenu.16.vb: opens a screen that exists nowhere: frmGerarC857_C897
    ''' <summary>
    ''' One handler serves both C857 and C897; the block is chosen from the sender's name.
    ''' </summary>
    Private Sub mnuLanctoC857_C897_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLanctoC857.Click, mnuLanctoC897.Click
        Try
            Dim Permissao As New Seguranca(My.Settings.UsuarioLogin)
            If Permissao.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' Here the inbox record supplies the EFD ICMS/IPI profile for the title and the form; a
        ' missing record ends the action silently.
        Dim Perfil As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        Perfil.Identificacao = CaixaEntradaSelecionada
        If Perfil.SelectRegistro = False Then
            Exit Sub
        End If

        Dim Gestao As New frmGerarC857_C897
        ' Late-bound lookup of the control name; it must match the designer name exactly, and any
        ' other sender falls through to C897.
        If sender.name = "mnuLanctoC857" Then
            ' Space(40) pushes the profile label away from the inbox name within the title bar.
            Gestao.Text = "Lanctos. de Ajustes em NF/Documento Específicos (C857) -    (" + cmbCaixaEntrada.Text.Trim + ")" + Space(40) + "Perfil de Apresentação EFD ICMS/IPI: " + Perfil.Perfil
            Gestao.Bloco = "C857"
        Else
            Gestao.Text = "Lanctos. de Ajustes em NF/Documento Específicos (C897) -    (" + cmbCaixaEntrada.Text.Trim + ")" + Space(40) + "Perfil de Apresentação EFD ICMS/IPI: " + Perfil.Perfil
            Gestao.Bloco = "C897"
        End If

        Gestao.CaixaEntrada = CaixaEntradaSelecionada
        Gestao.ConnectionStringSPED = ConnectionStringSPED
        Gestao.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        Gestao.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = ExercicioEscolhido
        Gestao.TSPED = TSPED
        Gestao.NomeCaixaEntrada = NomeCaixaEntrada
        Gestao.MySettingsUsuarioLogin = UsuarioLogin
        Gestao.PerfilCX = Perfil.Perfil

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Gestao.ShowDialog()

    End Sub

    ' mnuRegraConversaoOrigemMercadoria_Click, from frmGadgetMenu.16.vb: opens a screen still left out: RFDRegraConversaoOrigemMercadoria
    Private Sub mnuRegraConversaoOrigemMercadoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegraConversaoOrigemMercadoria.Click
        Try
            Dim Permissao As New Seguranca(My.Settings.UsuarioLogin)
            If Permissao.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' The loaded record is not used below; the lookup only stops the screen from opening for
        ' an inbox that cannot be read.
        Dim Perfil As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        Perfil.Identificacao = CaixaEntradaSelecionada
        If Perfil.SelectRegistro = False Then
            Exit Sub
        End If

        Dim RegraOrigemConversaoMerc As New RFDRegraConversaoOrigemMercadoria
        RegraOrigemConversaoMerc.CaixaEntrada = CaixaEntradaSelecionada
        ' Appends the inbox name to the title set at design time instead of replacing it.
        RegraOrigemConversaoMerc.Text &= "   (" + cmbCaixaEntrada.Text.Trim + ")"
        RegraOrigemConversaoMerc.ConnectionStringSPED = ConnectionStringSPED
        RegraOrigemConversaoMerc.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        RegraOrigemConversaoMerc.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        RegraOrigemConversaoMerc.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        RegraOrigemConversaoMerc.MySettingsNomeUsuarioLogin = UsuarioNome

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        RegraOrigemConversaoMerc.ShowDialog()
    End Sub

    ' mnuLanctoD737_Click, from frmGadgetMenu.16.vb: opens a screen that exists nowhere: frmGerarD737
    Private Sub mnuLanctoD737_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLanctoD737.Click
        Try
            Dim Permissao As New Seguranca(My.Settings.UsuarioLogin)
            If Permissao.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim Gestao As New frmGerarD737
        Gestao.Text = "Lanctos. de Ajustes em NF/Documento Específicos (D737) -    (" + cmbCaixaEntrada.Text.Trim + ")"
        Gestao.Bloco = "C"
        Gestao.CaixaEntrada = CaixaEntradaSelecionada
        Gestao.ConnectionStringSPED = ConnectionStringSPED
        Gestao.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        Gestao.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = ExercicioEscolhido
        Gestao.TSPED = TSPED
        Gestao.NomeCaixaEntrada = NomeCaixaEntrada
        Gestao.MySettingsUsuarioLogin = UsuarioLogin

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Gestao.ShowDialog()

    End Sub

    ' mnuR4010_Click, from frmGadgetMenu.16.vb: opens a screen still left out: R4010
    Private Sub mnuR4010_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR4010.Click
        Try
            Dim Permissao As New Seguranca(My.Settings.UsuarioLogin)
            If Permissao.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "MENSAGEM")
            Exit Sub
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim R4010 As New R4010

        R4010.ConnectionStringMYGASGER = ConnectionStringDB2
        R4010.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        R4010.CaixaEntrada = CaixaEntradaSelecionada
        R4010.MySettingsUsuarioLogin = UsuarioLogin
        R4010.ShowDialog()

    End Sub

    ' mnuR4040_Click, from frmGadgetMenu.17.vb: opens a screen that exists nowhere: R4040
    Private Sub mnuR4040_Click(sender As Object, e As EventArgs) Handles mnuR4040.Click
        Try

            ' ----------------------------------------------------------------------
            ' VALIDAR PERMISSÃO DO USUÁRIO CONECTADO PARA ACESSAR ESTA OPÇÃO DE MENU
            ' ----------------------------------------------------------------------
            Dim seg As New Seguranca(My.Settings.UsuarioLogin)
            If Not seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Sub
        End Try

        ' ----------------------------------------------------------------------------------------
        ' CAIXA DE ENTRADA NÃO PODE ESTA SELECIONADA COMO "TODAS AS CAIXAS DE ENTRADA QUE TENHO PERMISSÃO"
        ' ----------------------------------------------------------------------------------------
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' -----------------------
        ' VALIDA CAIXA SELECIONADA
        ' -----------------------
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' ----------------------------------
        ' APLICAR VALIDAÇÃO DE CAIXA BLOQUEADA
        ' ----------------------------------
        If CaixaEntradaBloqueada Then Exit Sub ' Sai em silêncio

        ' ------------
        ' ABRIR TELA R4040
        ' ------------
        Dim R4040 As New R4040
        R4040.ConnectionStringMYGASGER = ConnectionStringDB2
        R4040.ConnectionStringCENTRALIZADOR = ConnectionStringDB


        R4040.CaixaEntrada = CaixaEntradaSelecionada

        R4040.MySettingsUsuarioLogin = UsuarioLogin
        R4040.ShowDialog()
    End Sub

    ' mnuR4080_Click, from frmGadgetMenu.17.vb: opens a screen that exists nowhere: R4080
    Private Sub mnuR4080_Click(sender As Object, e As EventArgs) Handles mnuR4080.Click
        Try

            ' ----------------------------------------------------------------------
            ' VALIDAR PERMISSÃO DO USUÁRIO CONECTADO PARA ACESSAR ESTA OPÇÃO DE MENU
            ' ----------------------------------------------------------------------
            Dim seg As New Seguranca(My.Settings.UsuarioLogin)
            If Not seg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
            Exit Sub
        End Try

        ' ----------------------------------------------------------------------------------------
        ' CAIXA DE ENTRADA NÃO PODE ESTA SELECIONADA COMO "TODAS AS CAIXAS DE ENTRADA QUE TENHO PERMISSÃO"
        ' ----------------------------------------------------------------------------------------
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' -----------------------
        ' VALIDA CAIXA SELECIONADA
        ' -----------------------
        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' ----------------------------------
        ' APLICAR VALIDAÇÃO DE CAIXA BLOQUEADA
        ' ----------------------------------
        If CaixaEntradaBloqueada Then Exit Sub ' Sai em silêncio

        ' ------------
        ' ABRIR TELA R4080
        ' ------------
        Dim R4080 As New R4080
        R4080.ConnectionStringMYGASGER = ConnectionStringDB2
        R4080.ConnectionStringCENTRALIZADOR = ConnectionStringDB


        R4080.CaixaEntrada = CaixaEntradaSelecionada

        R4080.MySettingsUsuarioLogin = UsuarioLogin
        R4080.ShowDialog()
    End Sub

    ' SPEDReverso_Click, from frmGadgetMenu.17.vb: opens a screen still left out: frmSPEDReverso
    Private Sub SPEDReverso_Click(sender As Object, e As EventArgs) Handles SPEDReverso.Click
        Dim SPED As New frmSPEDReverso
        SPED.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        SPED.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        SPED.CaixaEntrada = CaixaEntradaSelecionada
        SPED.ShowDialog()
    End Sub

    ' mnuManutProdutoEmitente_Click, from frmGadgetMenu.2.vb: opens a screen that exists nowhere: frmProdutoEmitente
    Private Sub mnuManutProdutoEmitente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuManutProdutoEmitente.Click

        Try

            Dim oSeg As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then

                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        End Try

        ' Unlike btnManutCadProd, this screen does not check PermCadastroProdutos, the regime or
        ' the activity indicator.
        If cmbCaixaEntrada.SelectedIndex = -1 Or (cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>") Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then

            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        If CaixaEntradaBloqueada Then

            Exit Sub

        End If

        Dim fProdEmitente As New frmProdutoEmitente

        ' The label shows the combo text, while the form's CaixaEntrada property gets the inbox
        ' id.
        fProdEmitente.lblCaixaEntrada.Text = cmbCaixaEntrada.Text.Trim

        fProdEmitente.DefaulUsoNFEntrada = DefaulUsoNFEntrada
        fProdEmitente.CaixaEntrada = CaixaEntradaSelecionada
        fProdEmitente.ConnectionStringSPED = ConnectionStringSPED
        fProdEmitente.TSPED = TSPED
        fProdEmitente.PRD = PRD
        fProdEmitente.MinhaCaixaEntradaBaseRelacionaProduto = MinhaCaixaEntradaBaseRelacionaProduto
        fProdEmitente.ShowDialog()

    End Sub

    ' btnGFEDImpDOC_Click, from frmGadgetMenu.3.vb: opens a screen still left out: frmTurboSpedImpMovDOC
    ''' <summary>
    ''' Opens the fiscal document import for the selected company. Each check below stops the action
    ''' on its own, in order: screen permission, a specific company, not blocked, the user's answer
    ''' to the Sefaz warning, tax regime, activity indicator, and a readable company record.
    ''' </summary>
    Private Sub btnGFEDImpDOC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGFEDImpDOC.Click
        Try

            ' Permission is checked again on every click against the user's profile. Any exception
            ' is shown and aborts, so a failed lookup never falls through to open the screen.
            Dim ClasseSeguranca As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If ClasseSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End Try

        ' The "all companies" entry and an empty selection are refused here, because the screens
        ' below work on one company identifier.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' The flag is True unless the last company selection passed the block check. No message is
        ' shown here because the status label already reports the block.
        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim Msg As String = ""

        If VerificarSeIgnoraSefaz = True Then
            Beep()
            Msg = "ALERTA:" & vbNewLine
            Msg = Msg & vbNewLine & "Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbNewLine
            Msg = Msg & vbNewLine & "Se esta Importação é feita também para atender a obrigação do EFD/ICMS, importar com esta condição implica que NÃO SERÃO FEITAS verificações que Ajudam Garantir a integridade do processamento para o PVA."
            Msg = Msg & vbNewLine & "Deseja Prosseguir ?"
            ' The default button is No, so pressing Enter cancels an import that would skip the
            ' Sefaz consistency checks.
            If MsgBox(Msg, vbQuestion + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then
                Exit Sub
            End If
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The company record is read again here. If it is not found, the action stops silently.
        Dim cxe As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        cxe.DB.ConnectionString = Diversos.ConnectionStringDB
        cxe.Identificacao = CaixaEntradaSelecionada
        If cxe.SelectRegistro = False Then
            Exit Sub
        End If

        ' The import screen opens only when TSPED is "S". For any other value, the click ends
        ' after the checks with no screen shown.
        If TSPED = "S" Then
            Dim frmTurboSped As New frmTurboSpedImpMovDOC

            frmTurboSped.WorkStation = lblWorkstation.Text
            frmTurboSped.DefaulUsoNFEntrada = DefaulUsoNFEntrada
            frmTurboSped.IndAtivSPEDFederal = IndAtivSPEDFederal
            frmTurboSped.OptanteSimplesNacional = OptanteSimplesNacional
            frmTurboSped.RegimeTributario = RegimeTributario
            frmTurboSped.CaixaEntrada = CaixaEntradaSelecionada
            frmTurboSped.NomeCaixaEntrada = cmbCaixaEntrada.Text.Trim
            frmTurboSped.NomeRegraConversaoICMS = NomeRegraConversaoICMS
            frmTurboSped.NomeRegraConversaoIPI = NomeRegraConversaoIPI
            frmTurboSped.CodContribuicaoDefault = CodContribuicao
            frmTurboSped.MinhaCaixaEntradaBaseRelacionaProduto = MinhaCaixaEntradaBaseRelacionaProduto
            frmTurboSped.MySettingsUsuarioLogin = Diversos.UsuarioLogin
            frmTurboSped.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
            frmTurboSped.ConnectionStringSPED = ConnectionStringSPED
            frmTurboSped.TSPED = TSPED
            frmTurboSped.INV = INV
            frmTurboSped.WSProducaoPRD = WSProducaoPRD
            frmTurboSped.GCD = GCD
            frmTurboSped.CriterioPeriodoCalculoBlocoG = cxe.CriterioPeriodoCalculoBlocoG
            frmTurboSped.COD_AJ_APUR = cxe.COD_AJ_APUR_11
            frmTurboSped.COD_AJ_APUR_ENTRADA = cxe.COD_AJ_APUR_12
            frmTurboSped.COD_AJ_APUR_13 = cxe.COD_AJ_APUR_13
            frmTurboSped.IndAtiv = cxe.IndAtiv
            frmTurboSped.UF = cxe.UF
            frmTurboSped.COD_AJ_APUR_19 = cxe.COD_AJ_APUR_19
            frmTurboSped.COD_AJ_APUR_36 = cxe.COD_AJ_APUR_36
            frmTurboSped.COD_AJ_APUR_37 = cxe.COD_AJ_APUR_37
            frmTurboSped.PRD = PRD
            frmTurboSped.PerfilUsuario = Diversos.PerfilUsuario
            frmTurboSped.NomeDatabaseSPED = NomeDatabaseSPED
            frmTurboSped.AssumirCNPJPLU = cxe.AssumirCNPJPLU
            frmTurboSped.ShowDialog()
        End If
    End Sub

    ' mnuPISCOFINS_Click, from frmGadgetMenu.3.vb: opens a screen still left out: frmTORROREXCadgetApurPisCofins3
    Private Sub mnuPISCOFINS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPISCOFINS.Click
        Try

            Dim ClasseSeguranca As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If ClasseSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' PIS/COFINS work requires the "<matriz>" group.
        If cmbGrupoEconomico.Text.Trim() <> "<matriz>" Then
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If RegimeTributario.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim CaixaEntradaMatriz As String = ""

        ' When this check returns True, the selected company must equal CaixaEntradaMatriz after
        ' the call. Otherwise any company in the group may continue.
        If VerificaConsiderarComoMatrizFederal(CaixaEntradaMatriz) = True Then
            If CaixaEntradaMatriz <> CaixaEntradaSelecionada Then
                MsgBox("Caixa de Selecionada não é a Matriz do Grupo!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        Dim frmPISCOFINs As New frmTORROREXCadgetApurPisCofins3

        frmPISCOFINs.Text = "Apuração do PIS/PASEP & COFINS -     (" & cmbCaixaEntrada.Text.Trim & ")"
        ' An empty SPED connection falls back to the main database connection.
        If ConnectionStringSPED = "" Then
            frmPISCOFINs.ConnectionStringSPED = Diversos.ConnectionStringDB
        Else
            frmPISCOFINs.ConnectionStringSPED = ConnectionStringSPED
        End If

        Dim CXE As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        CXE.DB.ConnectionString = Diversos.ConnectionStringDB
        CXE.Identificacao = CaixaEntradaSelecionada
        If CXE.SelectRegistro = False Then
            Exit Sub
        End If
        ' Only the first eight characters are passed. For the CNPJ "12345678000190" this is
        ' "12345678", the root shared by all of a company's establishments.
        frmPISCOFINs.CaixaEntradaMatriz = Mid(CaixaEntradaSelecionada, 1, 8)
        frmPISCOFINs.RegimeTributario = RegimeTributario
        frmPISCOFINs.CaixaEntradaCNPJ = CaixaEntradaSelecionada
        frmPISCOFINs.NomeCaixaEntrada = NomeCaixaEntrada
        frmPISCOFINs.CodContribuicaoDefault = CodContribuicao
        frmPISCOFINs.TSPED = TSPED
        frmPISCOFINs.PRD = PRD
        frmPISCOFINs.NomeDatabaseSPED = NomeDatabaseSPED
        frmPISCOFINs.IPServidorSPED = IPServidorSPED
        frmPISCOFINs.IndAtiv = IndAtiv
        frmPISCOFINs.ConsiderarIPInoPISCOFINS = CXE.ConsiderarIPInoPISCOFINS
        frmPISCOFINs.DeduzirICMSdePisConfins = CXE.DeduzirICMSdePisConfins
        frmPISCOFINs.GerarEstornoDevulucaoVendas = CXE.GerarEstornoDevulucaoVendas

        ' The wait cursor is not reset here. It stays until another step sets the cursor again.
        Me.Cursor = Cursors.WaitCursor

        Application.DoEvents()
        frmPISCOFINs.ShowDialog()

    End Sub

    ' btnPVAFederal_Click, from frmGadgetMenu.3.vb: opens a screen still left out: frmTORROREXGerarTXTFederal
    Private Sub btnPVAFederal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPVAFederal.Click
        Try

            Dim ClasseSeguranca As TORROREXFuncoes.Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)

            If ClasseSeguranca.TelaAutorizada(Diversos.ConnectionStringDB2, sender, Diversos.PerfilUsuario) = False Then
                MsgBox("Usuário Sem Permissão de Acesso!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return
        End Try

        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        If cmbGrupoEconomico.Text.Trim() <> "<matriz>" Then
            MsgBox("As Caixas de Entrada Devem Estar Selecionadas com o Grupo '<MATRIZ>'", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' CodIncTrib and CodTipoCont are always required. IndAproCred is required only when the
        ' regime is not "P".
        If CodIncTrib.Trim.Length = 0 Or (IndAproCred.Trim.Length = 0 And RegimeTributario.Trim() <> "P") Or CodTipoCont.Trim.Length = 0 Then
            MsgBox("Campos Referentes ao Registro 0110 na aba SPED da Caixa de Entrada Não Configurados.", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        ' This reminder is shown on every run, whatever the value of BlocoP.
        MsgBox("ATENÇÃO: Se a empresa esta obrigada a Declarar o Bloco 'P' (Contribuição Previdenciaria Sobre a Receita Bruta), não se esqueça de Gerar os Registros P100 no Menu Federal antes de gerar o arquivo para o PVA.", vbExclamation, "MENSAGEM")
        Dim frmPISCOFINs As New frmTORROREXGerarTXTFederal

        frmPISCOFINs.Text = "Geração do PVA do PIS/PASEP & COFINS -     (" & cmbCaixaEntrada.Text.Trim & ")"
        frmPISCOFINs.CaixaEntradaMatriz = CaixaEntradaSelecionada
        frmPISCOFINs.TSPED = TSPED

        Me.Cursor = Cursors.WaitCursor

        Application.DoEvents()
        frmPISCOFINs.ShowDialog()
    End Sub

    ' mnuF100_Click, from frmGadgetMenu.4.vb: opens a screen still left out: frmF100
    ''' <summary>
    ''' Opens the F100 screen. This requires permission, one specific unblocked inbox, a tax regime
    ''' and an activity indicator. It also loads the inbox record to get the contribution code.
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

        ' F100 and the later F screens share these configuration checks. The order fixes which
        ' message appears when several settings are missing.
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
        If clasCaixaEntrada.SelectRegistro = False Then Exit Sub

        Dim prgBlocoF100_Compilado As frmF100 = New frmF100

        prgBlocoF100_Compilado.CaixaEntrada = CaixaEntradaSelecionada
        prgBlocoF100_Compilado.RegimeTributario = RegimeTributario
        ' Unlike the cached CodContribuicao field that the service invoice screen gets, F100 takes
        ' the code from the inbox record loaded just above.
        prgBlocoF100_Compilado.CodContribuicao = clasCaixaEntrada.CodContribuicao
        prgBlocoF100_Compilado.TSPED = TSPED
        prgBlocoF100_Compilado.PRD = PRD
        prgBlocoF100_Compilado.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgBlocoF100_Compilado.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgBlocoF100_Compilado.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgBlocoF100_Compilado.MySettingsExercicioEscolhido = ExercicioEscolhido
        prgBlocoF100_Compilado.MySettingsIDCentralizador = IDCentralizador
        ' This passes the UsuarioLogin member, while the service invoice screen and the permission
        ' check use My.Settings.UsuarioLogin.
        prgBlocoF100_Compilado.MySettingsUsuarioLogin = UsuarioLogin

        prgBlocoF100_Compilado.ConnectionStringSPED = ConnectionStringSPED
        prgBlocoF100_Compilado.ShowDialog()

    End Sub

    ' mnuF120_Click, from frmGadgetMenu.4.vb: opens a screen still left out: frmF120
    ''' <summary>
    ''' Opens the F120 depreciation and amortization screen. The same checks as F100 apply, and
    ''' Lucro Presumido inboxes are refused.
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

        ' Lucro Presumido inboxes, with regime "P", have no F120 data. This test runs before the
        ' activity indicator test, so a "P" inbox with no indicator gets this message.
        If RegimeTributario.Trim = "P" Then
            MsgBox("Clientes de Lucro Presumido não Possuem Informação no Registro F120!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If IndAtivSPEDFederal.Trim.Length = 0 Then
            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' No inbox record is loaded for this screen. It gets only the cached fields and the
        ' connection strings.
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

    ' mnuF130_Click, from frmGadgetMenu.4.vb: opens a screen that exists nowhere: frmF130
    ''' <summary>
    ''' Opens the F130 screen. It has the same checks as F100 but does not load the inbox record.
    ''' </summary>
    Private Sub mnuF130_Click(sender As Object, e As EventArgs) Handles mnuF130.Click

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

        Dim prgBlocoF130_Compilado As frmF130 = New frmF130

        prgBlocoF130_Compilado.Text = "Aquisições e Contribuições dos Bens Incorporados ao Ativo Imobilizado -    (" & cmbCaixaEntrada.Text.Trim & ")"
        prgBlocoF130_Compilado.CaixaEntrada = CaixaEntradaSelecionada
        prgBlocoF130_Compilado.ConnectionStringSPED = ConnectionStringSPED
        prgBlocoF130_Compilado.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        prgBlocoF130_Compilado.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        prgBlocoF130_Compilado.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        prgBlocoF130_Compilado.MySettingsExercicioEscolhido = ExercicioEscolhido
        prgBlocoF130_Compilado.TSPED = TSPED
        prgBlocoF130_Compilado.ShowDialog()


    End Sub

    ' mnuF700_Click, from frmGadgetMenu.4.vb: opens a screen that exists nowhere: frmF700
    ''' <summary>
    ''' Opens the F700 screen for miscellaneous deductions. It has the same checks as F130.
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

    ' mnuF800_Click, from frmGadgetMenu.4.vb: opens a screen that exists nowhere: frmF800
    ''' <summary>
    ''' Opens the F800 screen for credits from incorporation, merger and split events. It has the
    ''' same checks as F130.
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

    ' mnuSincronizacao_Click, from frmGadgetMenu.5.vb: opens a screen that exists nowhere: frmSincro
    Private Sub mnuSincronizacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSincronizacao.Click

        Try

            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)
            If (Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, Diversos.PerfilUsuario)) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        ' The placeholder entry for all permitted inboxes is rejected by its text, so the screens
        ' below only ever open for one specific inbox.
        If (cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>") Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' A blocked inbox ends the handler with no message, after the permission and selection
        ' checks have already passed.
        If Me.CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim frmSincro As New frmSincro
        frmSincro.PRD = PRD

        frmSincro.Text = "Sincronização de Tabelas -    " & " (" & cmbCaixaEntrada.Text.Trim() & ")"
        frmSincro.MySettingsConnectionStringLANROBEX = ConnectionStringDB2
        frmSincro.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frmSincro.MySettingsConnectionStringSPED = ConnectionStringSPED
        frmSincro.MySettingsIDCentralizador = IDCentralizador
        frmSincro.MySettingsUsuarioLogin = UsuarioLogin
        frmSincro.MySettingsPermSincronizacaoCad = "S"
        frmSincro.CaixaEntrada = CaixaEntradaSelecionada
        frmSincro.EstaServidorHistorico = My.Settings.EstaServidorHistorico

        frmSincro.TSPED = TSPED
        frmSincro.PRD = PRD
        frmSincro.NomeDatabaseSPED = NomeDatabaseSPED

        ' DoEvents lets the wait cursor paint before the modal dialog takes over the message loop.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmSincro.ShowDialog()
        Exit Sub


    End Sub

    ' mnuIntFisc_Click, from frmGadgetMenu.5.vb: opens a screen still left out: frmIntFisc
    Private Sub mnuIntFisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIntFisc.Click

        Try

            Dim Seguranca As New Seguranca(My.Settings.UsuarioLogin)
            If (Not Seguranca.TelaAutorizada(ConnectionStringDB2, sender, Diversos.PerfilUsuario)) Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        If (cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>") Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada Then
            Exit Sub
        End If

        Dim FormIntFisc As New frmIntFisc
        Dim TORROREXCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)

        TORROREXCaixaEntrada.DB.ConnectionString = ConnectionStringDB
        TORROREXCaixaEntrada.Identificacao = CaixaEntradaSelecionada
        ' If the inbox record cannot be loaded, the screen is not opened and no message is shown
        ' here.
        If Not (TORROREXCaixaEntrada.SelectRegistro) Then Exit Sub

        FormIntFisc.CaixaEntradaNome = TORROREXCaixaEntrada.Nome
        ' Only IE and Telefone are trimmed; the other inbox fields pass through as read.
        FormIntFisc.CaixaEntradaIE = TORROREXCaixaEntrada.IE.Trim
        FormIntFisc.CaixaEntradaCidade = TORROREXCaixaEntrada.Cidade
        FormIntFisc.CaixaEntradaUF = TORROREXCaixaEntrada.UF
        FormIntFisc.CaixaEntradaFone = TORROREXCaixaEntrada.Telefone.Trim
        FormIntFisc.CaixaEntradaEndereco = TORROREXCaixaEntrada.Endereco
        FormIntFisc.CaixaEntradaNro = TORROREXCaixaEntrada.Nro
        FormIntFisc.CaixaEntradaComplemento = TORROREXCaixaEntrada.Complemento
        FormIntFisc.CaixaEntradaBairro = TORROREXCaixaEntrada.Bairro
        FormIntFisc.CaixaEntradaCEP = TORROREXCaixaEntrada.CEP
        FormIntFisc.CaixaEntradaContato = TORROREXCaixaEntrada.Contato

        FormIntFisc.Text = FormIntFisc.Text & " -    " & "(" & cmbCaixaEntrada.Text.Trim() & ")"
        FormIntFisc.CaixaEntrada = CaixaEntradaSelecionada
        FormIntFisc.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        FormIntFisc.MySettingsConnectionStringLANROBEX = ConnectionStringDB2
        FormIntFisc.ConnectionStringSPED = ConnectionStringSPED
        FormIntFisc.RegimeTributario = RegimeTributario

        FormIntFisc.ConnectionString = ConnectionStringDB
        FormIntFisc.Centralizador = IDCentralizador
        FormIntFisc.TSPED = TSPED
        FormIntFisc.PRD = PRD

        FormIntFisc.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        FormIntFisc.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        FormIntFisc.MySettingsExercicioEscolhido = ExercicioEscolhido

        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        FormIntFisc.ShowDialog()
        Exit Sub

    End Sub

    ' mnuInfoSobreValoresAgregados_Click, from frmGadgetMenu.7.vb: opens a screen that exists nowhere: frmR1400
    ''' <summary>
    ''' Every handler runs the same gates in the same order: screen permission, a specific inbox
    ''' chosen in the combo, a non-blank inbox id, and the inbox not blocked. Most handlers then
    ''' load the inbox record and open the tool as a modal dialog.
    ''' </summary>
    Private Sub mnuInfoSobreValoresAgregados_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInfoSobreValoresAgregados.Click
        Dim UsuarioNaoTemAcesso As Boolean

        ' Only the permission check is inside this Try. Any error while checking shows the message
        ' and exits, so a failed check never opens the screen.
        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            ' The clicked menu item is passed as sender, so the permission is decided per item and
            ' not per form.
            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            ' The placeholder entry stands for all permitted inboxes. It is treated the same as
            ' having nothing selected, because these tools work on a single inbox.
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' This runs outside the Try, so it relies on CaixaEntradaSelecionada already being set
        ' (possibly to an empty string). Trim on Nothing would throw.
        If Me.CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim myForm As frmR1400 = New frmR1400()

        Dim oCX As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        ' The DB connection string is set again after construction, so the record is read from
        ' ConnectionStringDB whatever the constructor chose.
        oCX.DB.ConnectionString = ConnectionStringDB
        oCX.Identificacao = CaixaEntradaSelecionada
        ' If the inbox record cannot be loaded, the form built above is dropped without being
        ' shown and without a message.
        If oCX.SelectRegistro = False Then
            Exit Sub
        End If

        myForm.Text = "Informação sobre valores agregados -   (" & cmbCaixaEntrada.Text.Trim & ")"
        myForm.CaixaEntrada = CaixaEntradaSelecionada
        myForm.NomeCaixaEntrada = NomeCaixaEntrada
        myForm.MySettingsConnectionStringSPED = ConnectionStringDB
        myForm.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        myForm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.MySettingsIDCentralizador = IDCentralizador
        myForm.MySettingsUsuarioLogin = UsuarioLogin
        myForm.Origem = "T" 'tsped
        myForm.BaseSPED = "N"
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido
        myForm.UF = oCX.UF
        myForm.COD_AJ_APUR_36 = oCX.COD_AJ_APUR_36
        ' DoEvents lets the wait cursor paint before ShowDialog blocks this thread until the tool
        ' is closed.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        myForm.ShowDialog()

    End Sub

    ' mnuDivergenciasICMS_Click, from frmGadgetMenu.7.vb: opens a screen still left out: frmTORROREXDivergenciasICMS
    Private Sub mnuDivergenciasICMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDivergenciasICMSHomologacao.Click

        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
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

        ' The 'Ignorar Sefaz' refusal takes priority. The PRD rule is checked only when it is off:
        ' with PRD = "N", only profile "2" may continue.
        If Me.VerificarSeIgnoraSefaz = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." & vbCrLf &
                   "Impossível Operar Esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        Else
            If PRD = "N" And PerfilUsuario <> "2" Then
                MsgBox("Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        Dim myForm As frmTORROREXDivergenciasICMS = New frmTORROREXDivergenciasICMS(ConnectionStringDB2, ConnectionStringDB, ConnectionStringSPED, CaixaEntradaSelecionada)
        myForm.Text = "Divergências ICMS Cadastro versus Escriturado -     (" & cmbCaixaEntrada.Text.Trim & ")"
        myForm.TSPED = Me.TSPED
        myForm.PRD = Me.PRD
        myForm.INV = Me.INV
        myForm.WSProducaoPRD = Me.WSProducaoPRD
        myForm.ConnectionStringSPED = Me.ConnectionStringSPED
        myForm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.ConnectionStringMYGASGER = ConnectionStringDB2
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido
        myForm.NomeDatabaseSPED = NomeDatabaseSPED
        myForm.CaixaEntradaUF = CaixaEntradaUF
        ' This name is provisional. It is overwritten with oCX.Nome once the record loads, so the
        ' loaded name is the one the form sees.
        myForm.NomeCaixaEntrada = CaixaEntradaNome
        myForm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        myForm.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        myForm.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        myForm.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        Dim oCX As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        oCX.DB.ConnectionString = ConnectionStringDB


        oCX.Identificacao = myForm.CaixaEntrada

        ' The form already carries all the settings above. If the load fails, it is discarded
        ' silently.
        If oCX.SelectRegistro = False Then
            Exit Sub
        End If

        myForm.UF = oCX.UF
        myForm.NomeCaixaEntrada = oCX.Nome

        myForm.IndAtiv = oCX.IndAtiv
        ' The numbered codes are renamed for the first two only: _11 feeds COD_AJ_APUR and _12
        ' feeds COD_AJ_APUR_ENTRADA. The rest keep their numbers.
        myForm.COD_AJ_APUR = oCX.COD_AJ_APUR_11
        myForm.COD_AJ_APUR_ENTRADA = oCX.COD_AJ_APUR_12
        myForm.COD_AJ_APUR_13 = oCX.COD_AJ_APUR_13
        myForm.COD_AJ_APUR_16 = oCX.COD_AJ_APUR_16
        myForm.COD_AJ_APUR_19 = oCX.COD_AJ_APUR_19
        myForm.COD_AJ_APUR_15 = oCX.COD_AJ_APUR_15
        myForm.COD_AJ_APUR_21 = oCX.COD_AJ_APUR_21
        myForm.COD_AJ_APUR_22 = oCX.COD_AJ_APUR_22
        myForm.COD_AJ_APUR_23 = oCX.COD_AJ_APUR_23
        myForm.COD_AJ_APUR_24 = oCX.COD_AJ_APUR_24
        myForm.COD_AJ_APUR_25 = oCX.COD_AJ_APUR_25
        myForm.COD_AJ_APUR_26 = oCX.COD_AJ_APUR_26
        myForm.COD_AJ_APUR_27 = oCX.COD_AJ_APUR_27
        myForm.COD_AJ_APUR_28 = oCX.COD_AJ_APUR_28
        myForm.COD_AJ_APUR_38 = oCX.COD_AJ_APUR_38
        myForm.COD_AJ_APUR_39 = oCX.COD_AJ_APUR_39
        myForm.COD_AJ_APUR_40 = oCX.COD_AJ_APUR_40
        myForm.COD_AJ_APUR_41 = oCX.COD_AJ_APUR_41
        myForm.COD_AJ_APUR_42 = oCX.COD_AJ_APUR_42
        myForm.COD_AJ_APUR_43 = oCX.COD_AJ_APUR_43
        myForm.COD_AJ_APUR_44 = oCX.COD_AJ_APUR_44
        myForm.COD_AJ_APUR_45 = oCX.COD_AJ_APUR_45
        myForm.COD_AJ_APUR_46 = oCX.COD_AJ_APUR_46
        myForm.COD_AJ_APUR_47 = oCX.COD_AJ_APUR_47
        myForm.COD_AJ_APUR_52 = oCX.COD_AJ_APUR_52
        myForm.COD_AJ_APUR_53 = oCX.COD_AJ_APUR_53
        myForm.COD_AJ_APUR_54 = oCX.COD_AJ_APUR_54
        myForm.CX_Data_Vencimento = oCX.Dt_vencimento


        myForm.VL_PADRAO_DIVERGENCIA = oCX.VL_PADRAO_DIVERGENCIA
        ' The Boolean is turned into the "S"/"N" flag form the tool expects, e.g. True gives "S".
        ' IIf evaluates both branches and returns Object.
        myForm.RegimeEspecialICMS2 = IIf(oCX.RegimeEspecialICMS2 = True, "S", "N")
        myForm.CaixaEntradaIE = oCX.IE
        myForm.CaixaEntradaEndereco = oCX.Endereco
        ' Same "S"/"N" conversion as RegimeEspecialICMS2.
        myForm.LimiteCredito = IIf(oCX.LimiteCredito = True, "S", "N")

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myForm.ShowDialog()

    End Sub

    ' mnuLivrosFiscais_Click, from frmGadgetMenu.7.vb: opens a screen still left out: frmLivrosFiscais
    ''' <summary>
    ''' Public, so it can be invoked from outside this form. It still runs the full gate sequence.
    ''' </summary>
    Public Sub mnuLivrosFiscais_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLivrosFiscais.Click

        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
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

        Dim myForm As frmLivrosFiscais = New frmLivrosFiscais()
        myForm.Text = "Livros Fiscais -   (" & cmbCaixaEntrada.Text.Trim & ")"
        myForm.ConnectionStringDB = ConnectionStringDB
        myForm.ConnectionStringSPED = ConnectionStringSPED
        myForm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.ConnectionStringMYGASGER = ConnectionStringDB2
        myForm.MySettingsUsuarioLogin = UsuarioLogin
        myForm.CaixaEntradaNome = CaixaEntradaNome
        myForm.CaixaEntradaEndereco = CaixaEntradaEndereco
        myForm.CaixaEntradaNumero = CaixaEntradaNumero
        myForm.CaixaEntradaBairro = CaixaEntradaBairro
        myForm.CaixaEntradaCidade = CaixaEntradaCidade
        myForm.CaixaEntradaUF = CaixaEntradaUF
        myForm.CaixaEntradaIE = CaixaEntradaIE
        myForm.CaixaEntrada = CaixaEntradaSelecionada
        myForm.CaixaEntradaSegmento = CaixaEntradaSegmento
        myForm.TSPED = TSPED
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido

        Dim oCX As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        oCX.DB.ConnectionString = ConnectionStringDB
        ' The inbox is identified through the value just assigned to the form.
        oCX.Identificacao = myForm.CaixaEntrada
        ' A failed load exits silently, and the form is never shown.
        If oCX.SelectRegistro = False Then
            Exit Sub
        End If


        'LIVROS FISCAIS
        myForm.IncluirSTLivroFiscal = oCX.IncluirSTLivroFiscal


        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myForm.ShowDialog()

    End Sub

    ' mnuNovoLivrosFiscais_Click, from frmGadgetMenu.7.vb: opens a screen still left out: TORROREXGadgetLivrosFiscais
    ''' <summary>
    ''' Same gates and record load as mnuLivrosFiscais_Click. This form receives neither
    ''' ConnectionStringDB, ConnectionStringSPED nor the segment.
    ''' </summary>
    Public Sub mnuNovoLivrosFiscais_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNovoLivrosFiscais.Click

        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim myForm As TORROREXGadgetLivrosFiscais = New TORROREXGadgetLivrosFiscais()
        myForm.Text = "Livros Fiscais -   (" & cmbCaixaEntrada.Text.Trim & ")"
        myForm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.ConnectionStringMYGASGER = ConnectionStringDB2
        myForm.MySettingsUsuarioLogin = UsuarioLogin
        myForm.CaixaEntradaNome = CaixaEntradaNome
        myForm.CaixaEntradaEndereco = CaixaEntradaEndereco
        myForm.CaixaEntradaNumero = CaixaEntradaNumero
        myForm.CaixaEntradaBairro = CaixaEntradaBairro
        myForm.CaixaEntradaCidade = CaixaEntradaCidade
        myForm.CaixaEntradaUF = CaixaEntradaUF
        myForm.CaixaEntradaIE = CaixaEntradaIE
        myForm.CaixaEntrada = CaixaEntradaSelecionada
        myForm.TSPED = TSPED
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido

        Dim oCX As CaixaEntrada = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        oCX.DB.ConnectionString = ConnectionStringDB
        oCX.Identificacao = myForm.CaixaEntrada
        If oCX.SelectRegistro = False Then
            Exit Sub
        End If

        'LIVROS FISCAIS
        myForm.IncluirSTLivroFiscal = oCX.IncluirSTLivroFiscal


        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myForm.ShowDialog()

    End Sub

    ' mnuGeraGIA_Click, from frmGadgetMenu.7.vb: opens a screen still left out: frmGia2
    ''' <summary>
    ''' Unlike the other tools, no inbox record is loaded here. The GIA form gets only the inbox
    ''' fields this menu already holds, so it opens even if the record could not be read.
    ''' </summary>
    Private Sub mnuGeraGIA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGeraGIA.Click
        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        Dim myForm As frmGia2 = New frmGia2()
        myForm.ConnectionStringDB = ConnectionStringDB
        myForm.ConnectionStringSPED = ConnectionStringSPED
        myForm.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        myForm.ConnectionStringMyGASGER = ConnectionStringDB2
        myForm.CaixaEntradaNome = CaixaEntradaNome
        myForm.CaixaEntradaEndereco = CaixaEntradaEndereco
        myForm.CaixaEntradaNumero = CaixaEntradaNumero
        myForm.CaixaEntradaBairro = CaixaEntradaBairro
        myForm.CaixaEntradaCidade = CaixaEntradaCidade
        myForm.CaixaEntradaUF = CaixaEntradaUF
        myForm.CaixaEntradaIE = CaixaEntradaIE
        myForm.CaixaEntrada = CaixaEntradaSelecionada
        myForm.CaixaEntradaSegmento = CaixaEntradaSegmento
        myForm.CaixaEntradaCNAE = CaixaEntradaCNAE
        myForm.TSPED = TSPED
        myForm.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        myForm.MySettingsExercicioEscolhido = ExercicioEscolhido
        myForm.Centralizador = IDCentralizador
        myForm.MySettingsUsuarioLogin = My.Settings.UsuarioLogin


        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        myForm.ShowDialog()
    End Sub

    ' btnConfrontarPlanilha_Click, from frmGadgetMenu.7.vb: opens a screen that exists nowhere: TORROREXPlanilhaConferencia
    Private Sub btnConfrontarPlanilha_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConfrontarPlanilha.Click
        Dim UsuarioNaoTemAcesso As Boolean

        Try
            ' VERIFICAR PERMISSÃO DE ACESSO A ESTA FUNCIONALIDADE
            Dim oSeg As Seguranca = New Seguranca(My.Settings.UsuarioLogin)

            UsuarioNaoTemAcesso = Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario)

            If UsuarioNaoTemAcesso = True Then
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        'VERIFICA SE ESTÁ SELECIONADA UMA CAIXA DE ENTRADA 
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If Me.CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' The history-server setting is compared as the string "S". It is checked only after the
        ' permission and inbox gates, so those messages come first.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim AbrirTela As New TORROREXPlanilhaConferencia

        AbrirTela.TSPED = TSPED
        AbrirTela.CaixaEntrada = CaixaEntradaSelecionada
        ' Both the SPED and the centralizer strings receive ConnectionStringDB. The
        ' ConnectionStringSPED field is not used here.
        AbrirTela.ConnectionStringSPED = ConnectionStringDB
        AbrirTela.OrigemTela = "TSPED/SPED"
        AbrirTela.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        AbrirTela.UsuarioLogin = My.Settings.UsuarioLogin

        ' No wait cursor is set before this dialog, unlike the other tools.
        AbrirTela.ShowDialog()

    End Sub

    ' mnuDivergencias_Click, from frmGadgetMenu.8.vb: opens a screen still left out: frmTORROREXDivergencias
    ''' <summary>
    ''' Opens the PIS/COFINS divergence screen for the selected inbox.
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
        ' IndAtiv and UF come from the inbox record just loaded, not from this form's own fields.
        frmDivergencia.IndAtiv = logCxEntrada.IndAtiv
        frmDivergencia.UF = logCxEntrada.UF

        ' DoEvents lets the wait cursor paint before the modal screen starts its loading work.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmDivergencia.ShowDialog()


    End Sub

    ' mnu1300_Click, from frmGadgetMenu.8.vb: opens a screen that exists nowhere: frmR1300F
    ''' <summary>
    ''' Opens the PIS/PASEP withheld-at-source register (1300).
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

        ' The same form class serves both withheld-tax registers. Tabela picks the table, here
        ' "R1300F".
        Dim frmFrmR1300F As New frmR1300F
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
    End Sub

    ' mnu1700_Click, from frmGadgetMenu.8.vb: opens a screen that exists nowhere: frmR1300F
    ''' <summary>
    ''' Opens the COFINS withheld-at-source register (1700). It differs from the 1300 action only in
    ''' Tabela and the window title.
    ''' </summary>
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

        Dim frmFrmR1700F As New frmR1300F
        ' Same form class as the 1300 register, pointed at table "R1700F".
        frmFrmR1700F.Tabela = "R1700F"
        frmFrmR1700F.Text = "Valores Retidos na Fonte - COFINS (1700) -    (" & cmbCaixaEntrada.Text.Trim & ")"
        frmFrmR1700F.CaixaEntrada = CaixaEntradaSelecionada
        frmFrmR1700F.ConnectionStringSPED = ConnectionStringSPED
        frmFrmR1700F.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frmFrmR1700F.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frmFrmR1700F.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmFrmR1700F.MySettingsExercicioEscolhido = Diversos.ExercicioEscolhido
        frmFrmR1700F.TSPED = TSPED
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        frmFrmR1700F.ShowDialog()
    End Sub

    ' mnuE111_Click, from frmGadgetMenu.9.vb: opens a screen still left out: frmE111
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
            ' The inbox record is read first so that its due date can be passed to the screen. If
            ' SelectRegistro fails, the handler exits without any message.
            CX = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            ' The constructor receives both connections, but the record lookup runs on
            ' ConnectionStringDB, which is set here.
            CX.DB.ConnectionString = ConnectionStringDB
            CX.Identificacao = Me.CaixaEntradaSelecionada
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
            Tela.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
            Tela.TSPED = Me.TSPED
            Tela.CX_Data_Vencimento = CX.Dt_vencimento
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ' E220ToolStripMenuItem_Click, from frmGadgetMenu.9.vb: opens a screen still left out: frmE220
    ''' <summary>
    ''' Unlike the other screens, E220 also receives IDCentralizador.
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

    ' btnTabelaObsAjustes_Click, from frmGadgetMenu.9.vb: opens a screen that exists nowhere: frmObservacoes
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
            ' The inbox name is appended to the title set in the designer rather than replacing
            ' it.
            Tela.Text = Tela.Text & " -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            ' This screen receives ConnectionStringDB as its SPED connection, not
            ' Me.ConnectionStringSPED.
            Tela.ConnectionStringSPED = ConnectionStringDB
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ' MnuBlocoH_Click, from frmGadgetMenu.9.vb: opens a screen that exists nowhere: frmInventario
    Private Sub MnuBlocoH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlocoH.Click
        Dim Tela As frmInventario, CX As CaixaEntrada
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
            ' The record supplies the UF and the adjustment codes 29 and 51 used by the inventory
            ' screen, so a failed lookup stops before the screen is created.
            CX = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            CX.DB.ConnectionString = ConnectionStringDB
            CX.Identificacao = Me.CaixaEntradaSelecionada
            If CX.SelectRegistro = False Then Exit Sub
            Tela = New frmInventario
            Tela.Text = "Inventário Bloco H -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            Tela.PRD = Me.PRD : Tela.INV = Me.INV : Tela.INTE = Me.INTE
            Tela.TSPED = Me.TSPED
            Tela.NomeDatabaseSPED = Me.NomeDatabaseSPED
            Tela.Usuario = UsuarioLogin
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            Tela.LogadoAmbienteHomologacao = LogadoAmbienteHomologacao
            Tela.UF = CX.UF
            Tela.COD_AJ_APUR_29 = CX.COD_AJ_APUR_29
            Tela.COD_AJ_APUR_51 = CX.COD_AJ_APUR_51
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            ' "GADGETS" tells the inventory screen which menu opened it.
            Tela.TelaOrigem = "GADGETS"
            Tela.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.MySettingsExercicioEscolhido = ExercicioEscolhido
            Tela.IndAtiv = Me.IndAtiv
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ' MnuBlocoK_Click, from frmGadgetMenu.9.vb: opens a screen that exists nowhere: frmBlocoK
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
            ' The record is needed for TipoLeiauteK010. If the lookup fails, the handler exits
            ' without any message.
            CX = New CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            CX.DB.ConnectionString = ConnectionStringDB
            CX.Identificacao = Me.CaixaEntradaSelecionada
            If CX.SelectRegistro = False Then Exit Sub
            Tela = New frmBlocoK
            Tela.Text = "Inventário Bloco K -    (" & Me.cmbCaixaEntrada.Text.Trim & ")"
            Tela.CaixaEntrada = Me.CaixaEntradaSelecionada
            ' This assignment changes the form's own field, so once it runs, every later screen
            ' opened from this menu receives ConnectionStringDB as its SPED connection whenever
            ' the SPED string started out empty.
            If ConnectionStringSPED.ToString.Length = 0 Then ConnectionStringSPED = ConnectionStringDB
            Tela.ConnectionStringSPED = Me.ConnectionStringSPED
            Tela.PRD = Me.PRD : Tela.INTE = Me.INTE
            Tela.TSPED = Me.TSPED
            Tela.UsuarioLogin = My.Settings.UsuarioLogin
            Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
            Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            Tela.TelaOrigem = "GADGETS"
            Tela.EstaServidorHistorico = My.Settings.EstaServidorHistorico
            Tela.TipoLeiauteK010 = CX.TipoLeiauteK010
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

    ' MnuCreditoOrtogado_Click, from frmGadgetMenu.9.vb: opens a screen still left out: frmTORROREXDivergenciasICMS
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

            ' The constructor takes both connections, the SPED connection and the selected inbox;
            ' the other settings are assigned after construction.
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
            ' Only the first label of the host name is kept, in upper case, so "pc01.corp.local"
            ' becomes "PC01". NomeComputador must be set before this runs, or the access throws.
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
            ' Unlike the other handlers, this record is read through ConnectionStringSPED rather
            ' than ConnectionStringDB, so the inbox must exist in the SPED database for the screen
            ' to open.
            CX.DB.ConnectionString = ConnectionStringSPED
            ' The lookup key is read back from the dialog, not from CaixaEntradaSelecionada.
            CX.Identificacao = Tela.CaixaEntrada
            ' The record is loaded only after the dialog has been built and configured; if it is
            ' not found, the handler exits with no message and the dialog is discarded unshown.
            If CX.SelectRegistro = False Then Exit Sub
            Tela.UF = CX.UF
            Tela.NomeCaixaEntrada = CX.Nome
            Tela.IndAtiv = CX.IndAtiv
            ' The names do not line up: _11 feeds COD_AJ_APUR and _12 feeds COD_AJ_APUR_ENTRADA,
            ' while the remaining codes keep their numbers.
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
            ' CreditoOutorgado must convert to Boolean, or CBool throws an exception that this
            ' handler does not catch. When the credit is disabled, the dialog is never shown, even
            ' though it has already been fully configured.
            If CBool(CX.CreditoOutorgado) = False Then
                MsgBox("Crédito Outorgado não habilitado para Caixa de Entrada Selecionada!", MsgBoxStyle.Critical, "MENSAGEM")
                Exit Sub
            Else
                ' The dialog takes the flag as the string "S", not as a Boolean.
                Tela.CredOutorgado = "S"
                Tela.VigenciaInicialCreditoOutorgado = CX.VigenciaInicialCreditoOutorgado
                Tela.VigenciaFinalCreditoOutorgado = CX.VigenciaFinalCreditoOutorgado
            End If
            Me.Cursor = Cursors.WaitCursor : Application.DoEvents()
            Tela.ShowDialog()
        End If
    End Sub

End Class
