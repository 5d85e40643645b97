''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the screen they open
''' is still left out of the build or exists nowhere (the line above each says which). This piece stays
''' in the left-out block; once the screen builds, the handler goes back to its piece.
''' </summary>
Partial Public Class frmGadgetMenu

    ' btnZalsaLixImpMovDOC_Click, from frmGadgetMenu.Subapuracao.vb: opens a screen that exists nowhere: frmTORROREXGadGetGestaoDoc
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

    ' btnInvFiscalEditar_Click, from frmGadgetMenu.Subapuracao.vb: opens a screen that exists nowhere: frmTORROREXInvEditar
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

    ' btnAjusteCreditoPerdas_Click, from frmGadgetMenu.Subapuracao.vb: opens a screen that exists nowhere: frmGeraAjusteCreditoPerda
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

    ' MnuDivergenciasProdutorRural_Click, from frmGadgetMenu.SimplesNacionalGuias.vb: opens a screen that exists nowhere: frmDivergeciasProdutorRural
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

    ' mnuRegistro0500_Click, from frmGadgetMenu.EvolucaoImpostos.vb: opens a screen that exists nowhere: frmTORROREXRegistro0500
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

    ' mnuApuracaoImpCSLL_Click, from frmGadgetMenu.EvolucaoImpostos.vb: opens a screen that exists nowhere: frmTORROREXApuracaoImpCSLL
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

    ' btnBloqueioTicketsTurboSped_Click, from frmGadgetMenu.ReinfR1000R2070.vb: opens RaldaTor.frmTORROREXBloqueioCompTurboSped: 002 cannot reference 003, and the screen exists nowhere in 003 either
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

    ' RelatoriosDeServicosMenuItem_Click, from frmGadgetMenu.ReinfR2060R9000.vb: opens a screen that exists nowhere: frmTORROREXDivergenciasServicos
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

    ' mnuRelNFArmazenGeral_Click, from frmGadgetMenu.DiferencialSN.vb: opens a screen that exists nowhere: frmRelNFArmazenGeral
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

    ' mnuLanctoC857_C897_Click, from frmGadgetMenu.ReinfR4010R4020.vb: opens a screen that exists nowhere: frmGerarC857_C897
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

    ' mnuR4040_Click, from frmGadgetMenu.CreditosFiscais1200.vb: opens a screen that exists nowhere: R4040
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

    ' mnuR4080_Click, from frmGadgetMenu.CreditosFiscais1200.vb: opens a screen that exists nowhere: R4080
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

    ' SPEDReverso_Click, from frmGadgetMenu.CreditosFiscais1200.vb: opens a screen still left out: frmSPEDReverso
    Private Sub SPEDReverso_Click(sender As Object, e As EventArgs) Handles SPEDReverso.Click
        Dim SPED As New frmSPEDReverso
        SPED.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        SPED.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        SPED.CaixaEntrada = CaixaEntradaSelecionada
        SPED.ShowDialog()
    End Sub

    ' mnuManutProdutoEmitente_Click, from frmGadgetMenu.CargaPermissoes.vb: opens a screen that exists nowhere: frmProdutoEmitente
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

    ' mnuF130_Click, from frmGadgetMenu.BlocoF.vb: opens a screen that exists nowhere: frmF130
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

    ' mnuSincronizacao_Click, from frmGadgetMenu.ConsultaCaixaEntrada.vb: opens a screen that exists nowhere: frmSincro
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

    ' btnConfrontarPlanilha_Click, from frmGadgetMenu.LivrosFiscais.vb: opens a screen that exists nowhere: TORROREXPlanilhaConferencia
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

    ' MnuBlocoH_Click, from frmGadgetMenu.LancamentosAjuste.vb: opens a screen that exists nowhere: frmInventario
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

End Class
