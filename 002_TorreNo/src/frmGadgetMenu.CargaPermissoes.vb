' Builds the main menu form's startup state, shows or hides menu items by user, environment and
' selected inbox, and remembers the last selections between runs. Load sets the environment
' labels, workstation and version labels, and per-user visibility, then either opens the
' centralizer flow for admins or adjusts the selection for others. AjustaMenuPermissoes starts
' from a mostly hidden menu and reveals items from the flags INTE, TSPED and PRD. It then asks
' VerificaSimplesNacional whether the selected inbox is Simples Nacional and hides many items if
' so. The product-registry click runs a fixed chain of permission and configuration checks before
' opening frmCadProd modally with the inbox context.
Imports TORROREXFuncoes
Imports TorreNo.TORROREXFuncoes

Imports System
Imports System.Data
Imports System.Type
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

Imports TORROREXFuncoes.Diversos

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' End stops the whole application once the menu is closed. FormClosing has already run by
    ''' then, so the settings below are saved first.
    ''' </summary>
    Private Sub frmMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        End

    End Sub


    Private Sub frmGadgetMenu_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        My.Settings.UltimaCaixaEntradaSelecionada = cmbCaixaEntrada.Text
        ' "<filtrar>" is the combo's placeholder text, so it is not saved as a real group. The
        ' previous saved group is kept instead.
        If (cmbGrupoEconomico.Text <> "<filtrar>") Then
            My.Settings.UltimoGrupoEconomicoSelecionado = cmbGrupoEconomico.Text
        End If

        ' Without Save the two values above would only live for this session.
        My.Settings.Save()

    End Sub

    Private Sub frmGadgetMenu_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        Cursor = Cursors.Default
    End Sub


    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both timers start stopped. The blink interval of 1000 ms means one toggle per second
        ' once the timer is started.
        TimerVerificaBaseParada.Enabled = False
        TimerVerificaBaseParada.Stop()

        tmrPiscarBotao.Enabled = False
        tmrPiscarBotao.Stop()
        tmrPiscarBotao.Interval = 1000

        pnlAlertaHomologacao.Visible = False


        lblAmbienteLogado.Text = "PRODUÇÃO"

        ' The production label and hidden alert are the default. Only the flag value "S" switches
        ' to homologation and shows the warning panel.
        If Diversos.LogadoAmbienteHomologacao = "S" Then
            lblAmbienteLogado.Text = "HOMOLOGAÇÃO"
            pnlAlertaHomologacao.Visible = True
        End If


        If Funcoes.UsuarioHomologacaoInterna(Diversos.UsuarioLogin) Then
            mnuLanctoD737.Visible = True
        Else
            mnuLanctoD737.Visible = False
        End If

        pctPowered.Visible = False
        lblCentralizador.Text = ""
        lblMensagemCaixaBloqueada.Visible = False


        Dim sNodes() As String
        ' Only the first dot-separated label of the host name is shown, e.g. "pc01.domain.local"
        ' gives "pc01".
        sNodes = (NomeComputador.HostName).Split("."c)

        lblWorkstation.Text = "Estação: " & sNodes(0).Trim

        lblVersao.Text = "Versão: " & Diversos.VersaoExecutavel() & "-" & Diversos.VersaoBuildExecutavel()
        lblDataHoraUltimoPacoteSetupAtualizacao.Text = "Ultimo Setup: " & Funcoes.DataHoraUltimoPacoteSetupAtualizacao()

        lblServidorValidacao.Text = "Autenticação: (DEFAULT)"

        ' The check is case-insensitive because the connection string is upper-cased before the
        ' substring search.
        If Diversos.ConnectionStringDB2.ToUpper().IndexOf("PRETO") >= 0 Then

            lblServidorValidacao.Text = "Autenticação: (CONTINGÊNCIA)"

        End If

        ' A login of ADMSUP in any case or with spaces counts as admin, as does any AdminUser
        ' string whose Val is non-zero. For example, "1" counts, while "" or "abc" give 0 and do
        ' not.
        If (UCase(Diversos.UsuarioLogin.Trim()) = "ADMSUP" Or Val(Diversos.AdminUser) <> 0) Then

            btnCentralizador.Enabled = True
            ' The click handler is invoked directly so admins start in the centralizer flow
            ' without pressing the button.
            btnCentralizador_Click(btnCentralizador, e)

        Else

            btnCentralizador.Enabled = False

            ' An empty DB connection string is treated as an unregistered user.
            If (Diversos.ConnectionStringDB.Trim() = "") Then

                MsgBox("Usuário não Cadastrado! Entre em contato com o Suporte Técnico!", MsgBoxStyle.Exclamation, "ERRO")

                Me.Close()

            End If

            AjustaSelecaoCentralizador()

        End If

        Me.Cursor = Cursors.Default


        btnHelpCaixasEntrada.Visible = False
        pnlConsultaCaixaEntrada.Visible = False

        ' Both controls default to off. Only users that UsuarioInternoAutorizado accepts get the
        ' help button and the PVA monitor.
        btnAcompanhamentoPVAServidorAPP.Enabled = False
        If (Funcoes.UsuarioInternoAutorizado(Diversos.UsuarioLogin, Diversos.AdminUser)) Then

            btnHelpCaixasEntrada.Visible = True
            btnAcompanhamentoPVAServidorAPP.Enabled = True

        End If


        If Funcoes.UsuarioHomologacaoInterna(My.Settings.UsuarioLogin) Then
            btnCalculoFEEF.Visible = True
        End If

        ' This comparison ignores case and surrounding spaces, like the UCase and Trim check on the
        ' same login above.
        If UCase(My.Settings.UsuarioLogin.Trim()) <> "ADMSUP" Then
            mnuApuracaoImpCSLL.Visible = False
        End If

        mnuLanctoC597.Visible = False

        mnuLivrosFiscais.Visible = False

        If Funcoes.UsuarioHomologacaoInterna(Diversos.UsuarioLogin) Then
            mnuLanctoC597.Visible = True

        End If

        mnuR2055.Visible = True

        mnuR2060.Visible = False
        If Funcoes.UsuarioHomologacaoInterna(Diversos.UsuarioLogin) Then
            mnuR2060.Visible = True
        End If


        ' The two button captions depend on whether the current date is before the cutoff in the
        ' code. After it, the C855/C895 records are added to the caption.
        If Now < CDate("2023/01/01") Then
            btnTabelaObsAjustes.Text = "(T310) - Tabela de Observações para Ajustes C195/C595/D195"
            btnZalsaLixImpMovDOC.Text = "(T102) - Gestão de Observações Registros C195/C595/D195"

        Else
            btnTabelaObsAjustes.Text = "(T310) - Tabela de Observações para Ajustes C195/C595/D195/C855/C895"
            btnZalsaLixImpMovDOC.Text = "(T102) - Gestão de Observações Registros C195/C595/D195/C855/C895"

        End If

        SPEDReverso.Visible = False
        TicktsImportacao_SPEDReverso.Visible = False

        If Funcoes.UsuarioHomologacaoInterna(Diversos.UsuarioLogin) Then

            SPEDReverso.Visible = True
            TicktsImportacao_SPEDReverso.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Sets menu visibility for the selected inbox. Every item it touches is reset first, so
    ''' calling it again after an inbox change does not keep stale visibility.
    ''' </summary>
    Private Sub AjustaMenuPermissoes()

        btnGestaoAppFilas.Visible = True

        ' Servers flagged as historical never show the queue management button.
        If My.Settings.EstaServidorHistorico = "S" Then
            btnGestaoAppFilas.Visible = False
        End If

        mnuMovimentacaoSPED.Visible = False
        mnuSPEDFederal.Visible = False
        mnuSPEDSefaz.Visible = False
        mnuArquivos.Visible = False
        mnuManutProdutoEmitente.Visible = True

        mnuAuditoria.Visible = False
        mnuSimplesNacional.Visible = False
        mnuREINF.Visible = False

        ' A blocked inbox leaves all SPED, audit, Simples Nacional and REINF menus hidden, because
        ' they were reset just above.
        If CaixaEntradaBloqueada Then

            Exit Sub

        End If

        '//verifica permissões de acesso no sistema sped
        If INTE = "S" Then
            mnuArquivos.Visible = True
        End If

        mnuMovimentacaoSPED.Visible = True
        mnuSPEDFederal.Visible = True
        mnuSPEDSefaz.Visible = True

        mnuCadastroProdutos.Visible = False
        mnuAuditoria.Visible = True

        ' Testing mnuArquivos here ties this branch to the INTE check above. The TSPED-only items
        ' appear only when INTE is also "S".
        If TSPED = "S" And mnuArquivos.Visible = True Then
            btnManutCadProd.Visible = False
            mnuCadastroProdutos.Visible = True
            mnuManutProdutoEmitente.Visible = False
            mnuSimplesNacional.Visible = True
            mnuREINF.Visible = True
        End If

        If PRD = "S" And mnuArquivos.Visible = True Then

            mnuSincronizacao.Visible = True

        End If

        ' From here on, the Simples Nacional and REINF items depend only on the checks below: the
        ' homologation user or login list, and the Simples Nacional inbox test.
        mnuSimplesNacional.Visible = False
        mnuREINF.Visible = False

        mnuDeclan.Visible = True
        mnuRelatorioDiferencialSN.Visible = False

        Dim pCGC As String = "11111111111,22222222222,33333333333,44444444444,55555555555"

        ' Contains tests for a substring of the comma-joined text rather than comparing each
        ' entry.
        If Funcoes.UsuarioHomologacaoInterna(Diversos.UsuarioLogin) Or pCGC.Contains(Diversos.UsuarioLogin) Then

            mnuREINF.Visible = True

        End If

        '//verifica se a caixa eh do simples nacional
        If (cmbCaixaEntrada.Text <> "<todas as caixas de entrada que tenho permissão>") Then
            If VerificaSimplesNacional() Then

                ' For a Simples Nacional inbox, the regular ICMS/IPI tools, divergence menus,
                ' guides and their separators are hidden. The SN-specific report and parameters
                ' are shown instead.
                mnuSimplesNacional.Visible = True
                mnuCadastroFeriados.Visible = False
                btnConfrontarPlanilha.Visible = False
                btnConfrontarLivroApuracao.Visible = False

                mnuInventario.Visible = False

                LançamentosDiretoDeAjustesToolStripMenuItem.Visible = False
                MnuApuracaoICMSDetalhamentoCFOP.Visible = False
                mnuGeraGIA.Visible = False
                mnuDeclan.Visible = False


                ' The PVA Sefaz button and its separator are hidden only for Simples Nacional
                ' inboxes in SP.
                If UFCaixaEntrada = "SP" Then

                    ToolStripSeparator3.Visible = False
                    btnPVASefaz.Visible = False

                End If

                mnuSPEDFederal.Visible = False

                mnuDivergenciasICMSHomologacao.Visible = False
                mnuDivergenciasIPI.Visible = False

                mnuDivergencias.Visible = False


                MnuCreditoOrtogado.Visible = False

                btnCalculoFEEF.Visible = False

                MnuGuiasRecolhimento.Visible = False

                FaturamentoConsolidadoToolStripMenuItem.Visible = False

                MnuDivergenciasProdutorRural.Visible = False

                ToolStripMenuItem5.Visible = False

                ToolStripSeparator20.Visible = False

                ToolStripSeparator17.Visible = False

                ToolStripSeparator18.Visible = False


                ToolStripMenuItem2.Visible = False

                ToolStripMenuItem22.Visible = False

                ToolStripSeparator13.Visible = False

                ToolStripSeparator16.Visible = False

                ToolStripSeparator10.Visible = False

                ToolStripMenuItem8.Visible = False

                ToolStripSeparator21.Visible = False

                ToolStripSeparator9.Visible = False

                ToolStripSeparator11.Visible = False

                ToolStripSeparator7.Visible = False

                ToolStripMenuItem20.Visible = False

                ToolStripMenuItem21.Visible = False

                ToolStripMenuItem23.Visible = False

                mnuRelatorioDiferencialSN.Visible = True

                mnuREINF.Visible = False
                mnuParametrosSN.Visible = True

            End If

            ' The inbox record must load before CIAP is enabled. If SelectRegistro fails, the
            ' method leaves with mnuCIAP in whatever state it already had.
            Dim ca As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)

            ca.DB.ConnectionString = Diversos.ConnectionStringDB

            ca.Identificacao = CaixaEntradaSelecionada

            If Not ca.SelectRegistro Then

                Exit Sub

            End If

            mnuCIAP.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Returns False only when OptanteSimplesNacional is "3" or when a database or other error
    ''' occurs. Any other returned value gives True. Errors are also shown to the user in a message
    ''' box.
    ''' </summary>
    Private Function VerificaSimplesNacional() As Boolean

        '// é uma caixa de entrada do simples nacional?

        Dim dbconSimpNac As New OleDb.OleDbConnection
        Dim dbcmdSimpNac As New OleDb.OleDbCommand

        dbconSimpNac.ConnectionString = ConnectionStringDB
        dbcmdSimpNac.Connection = dbconSimpNac

        Try

            If dbconSimpNac.State = ConnectionState.Closed Then

                dbconSimpNac.Open()

            End If

            Dim sSQL As String = ""
            sSQL = "select OptanteSimplesNacional"
            sSQL &= " from TORROREXCaixaEntrada (Nolock) "
            sSQL &= " Where Identificacao = ?"

            dbcmdSimpNac.CommandText = sSQL
            ' OleDb binds parameters by position to the "?" placeholders, so the name
            ' "@Identificacao" is not used for matching. Only the order counts.
            dbcmdSimpNac.Parameters.AddWithValue("@Identificacao", CaixaEntradaSelecionada)

            Dim sRet As String

            sRet = dbcmdSimpNac.ExecuteScalar

            If (sRet = "3") Then

                VerificaSimplesNacional = False

                ' The Finally block still runs on this early exit, so the connection is closed.
                Exit Function

            End If

            VerificaSimplesNacional = True

            If dbconSimpNac.State = ConnectionState.Open Then
                dbconSimpNac.Close()
            End If

        Catch ex1 As OleDb.OleDbException

            VerificaSimplesNacional = False
            MsgBox("Aviso do Banco de Dados: " + ex1.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Catch ex As Exception

            VerificaSimplesNacional = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")

        Finally

            If dbconSimpNac.State = ConnectionState.Open Then

                dbconSimpNac.Close()

            End If

        End Try

    End Function

    ''' <summary>
    ''' Pins the logo to the bottom-right corner. For example, with Width 1000 and a logo 120 wide,
    ''' Left = 1000 - (120 + 20) = 860. Top also leaves room for the status bar and the 42-pixel
    ''' footer.
    ''' </summary>
    Private Sub frmMenu_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Const sMargem As Integer = 20
        Const ALTURA_RODAPE As Integer = 42

        pctPowered.Left = Me.Width - (pctPowered.Width + sMargem)
        pctPowered.Top = Me.Height - (pctPowered.Height + BarraStatus.Height + ALTURA_RODAPE)

    End Sub
    
    Private Sub btnManutCadProd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManutCadProd.Click
        
        Try

            Dim oSeg As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            ' The clicked control (sender) is passed so the security check can identify which
            ' screen is being opened. An exception here is shown and also blocks the screen.
            If Not oSeg.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) Then

                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        End Try

        '//ABRE TELA DE CADASTRO DE PRODUTOS

        If cmbCaixaEntrada.SelectedIndex = -1 Or (cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>") Then

            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        If CaixaEntradaSelecionada.Trim.Length = 0 Then

            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        ' A blocked inbox leaves silently, with no message.
        If CaixaEntradaBloqueada Then

            Exit Sub

        End If

        If My.Settings.PermCadastroProdutos <> "S" Then

            MsgBox("Seu Usuário Não Possui Permissão Para Esta Funcionalidade", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        ' The inbox passes if either PRD or TSPED is "S". It is refused only when neither is.
        If PRD.Trim <> "S" And TSPED.Trim <> "S" Then


            MsgBox("Caixa de Entrada Não Configurada Para Utilizar o Gadgets. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        If RegimeTributario.Trim.Length = 0 Then

            MsgBox("Caixa de Entrada Não Possui Configurado o Regime Tributário. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If


        If IndAtivSPEDFederal.Trim.Length = 0 Then

            MsgBox("Caixa de Entrada Não Possui Configurado o Indicador de Atividade. Impossivel Prosseguir o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        ' The new form gets the inbox identity, the tax configuration and the SPED connection
        ' details through its properties before it is shown.
        Dim fGadgets As New frmCadProd

        fGadgets.lblCaixaEntrada.Text = CaixaEntradaSelecionada
        fGadgets.Text = "Manutenção Cadastro de Produtos -     (" + cmbCaixaEntrada.Text.Trim + ")"

        fGadgets.WorkStation = lblWorkstation.Text 'Workstation
        fGadgets.IndAtivSPEDFederal = IndAtivSPEDFederal
        fGadgets.RegimeTributario = RegimeTributario
        fGadgets.CaixaEntrada = CaixaEntradaSelecionada

        fGadgets.PLUEspecifico = ""

        fGadgets.UFCaixaEntrada = UFCaixaEntrada
        fGadgets.NomeDatabaseSPED = NomeDatabaseSPED
        fGadgets.ConnectionStringSPED = ConnectionStringSPED
        fGadgets.TSPED = TSPED
        fGadgets.PRD = PRD

        fGadgets.IndAtiv = IndAtiv

        ' ShowDialog blocks the menu until the product registry is closed.
        fGadgets.ShowDialog()


    End Sub



End Class
