Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports TORROREXFuncoes
Imports Microsoft.Win32

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region "SELECIONAR CENTRALIZADOR"

#End Region

#Region "CADASTRO DE PRODUTOS"
    Private Sub mnuCadastroProdutos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadastroProdutos.Click


        Dim frmProduto As TORROREXFuncoes.frmProduto
        Dim CaixaEntrada As TORROREXFuncoes.CaixaEntrada
        Dim Seguranca As TORROREXFuncoes.Seguranca

        Try

            Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            ' Any exception during the permission check is shown and blocks the screen, just like
            ' a refusal.
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                ' Usuário Sem Permissão de Acesso
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try


        ' The "all inboxes" entry is a real list item, so it is rejected by its text along with
        ' having no selection. These screens need a single inbox.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then

            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        ElseIf CaixaEntradaSelecionada.Trim.Length() = 0 Then

            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        ' A blocked inbox (no SPED base) exits without a message.
        If CaixaEntradaBloqueada = True Then Exit Sub

        CaixaEntrada = New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        ' The inbox record is read from the centralizer database, not from ConnectionStringDB2.
        CaixaEntrada.DB.ConnectionString = ConnectionStringDB
        CaixaEntrada.Identificacao = CaixaEntradaSelecionada

        ' If the inbox record cannot be loaded, the screen does not open and no message is shown
        ' here.
        If CaixaEntrada.SelectRegistro() = False Then

            Exit Sub

        End If

        frmProduto = New TORROREXFuncoes.frmProduto
        frmProduto.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        frmProduto.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        frmProduto.MySettingsUsuarioLogin = UsuarioLogin
        frmProduto.MySettingsIDCentralizador = IDCentralizador
        frmProduto.MySettingsNomeCentralizador = NomeCentralizador
        frmProduto.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        frmProduto.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        frmProduto.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        frmProduto.MySettingsValidaNCM = My.Settings.ValidaNCM
        frmProduto.ConnectionStringSPED = ConnectionStringSPED
        frmProduto.NomeDatabaseSPED = NomeDatabaseSPED
        frmProduto.PRD = PRD
        frmProduto.INV = INV
        frmProduto.INTE = INTE ' INTE
        frmProduto.TSPED = TSPED
        frmProduto.WSProducaoPRD = WSProducaoPRD
        frmProduto.MySettingsPerfilUsuario = PerfilUsuario
        frmProduto.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frmProduto.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        frmProduto.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        frmProduto.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT
        frmProduto.Centralizador = IDCentralizador
        frmProduto.CaixaEntradaUF = CaixaEntradaUF


        frmProduto.Text = frmProduto.Text & " -    (" & CaixaEntradaSelecionada & ")"
        frmProduto.CaixaEntrada = CaixaEntradaSelecionada
        frmProduto.IndAtiv = IndAtiv
        frmProduto.NomeCaixaEntrada = NomeCaixaEntrada
        frmProduto.TelaOrigemNaoMenu = "C" ' CADASTRO
        ' DoEvents lets the wait cursor paint before the modal dialog takes over the message loop.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        frmProduto.ShowDialog()
        Cursor = Cursors.Default

    End Sub

#End Region

#Region "ACOMPANHAR FILA DE TICKETS TSPED"
    Private Sub btnAcompanhamentoTicketTurboSPED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcompanhamentoTicketTurboSPED.Click
        Dim frmApp As frmAppFilasTSped
        Dim Seguranca As TORROREXFuncoes.Seguranca

        Try
            Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                ' Usuário Sem Permissão de Acesso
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

        ElseIf CaixaEntradaSelecionada.Trim.Length() = 0 Then

            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        ' Checked after the inbox checks, so a missing inbox is reported before a missing
        ' centralizer.
        If lblCentralizador.Text.Trim.Length = 0 Then

            MsgBox("Selecione um Centralizador", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        frmApp = New frmAppFilasTSped

        frmApp.PerfilUsuario = PerfilUsuario
        frmApp.WSProducaoPRD = WSProducaoPRD
        frmApp.PRD = PRD
        frmApp.INV = INV
        frmApp.ConnectionStringSPED = ConnectionStringSPED

        ' PerfilUsuario is compared as text, so the single-character profiles "5" to "9" pass.
        If PerfilUsuario >= "5" Then  ' perfil de Desenvolvimento

            ' Unlike the check made on selection, UsuarioLogin is compared here as stored, without
            ' trimming or upper-casing.
            If UsuarioLogin <> "USRADMIN" Then

                Dim SegurancaUsuario As New Seguranca(UsuarioLogin)
                If SegurancaUsuario.TrazerPermissoesUsuarioNaBaseCentralizador(ConnectionStringDB, "", UsuarioLogin) = False Then
                    MsgBox("Usuario Nao existe no Centralizador. Possivelmente sem CPF no Cadastro de Usuário", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If

                ' CPF is set only for profiles "5" and above that are not USRADMIN. For everyone
                ' else it keeps the form's default.
                frmApp.CPF = SegurancaUsuario.CPF

            End If

        End If


        ' Saves ConnectionStringDB before the dialog. Whatever it holds after the queue screen
        ' closes is overwritten with the saved value.
        ConnectionStringDBMenuPrincipal = ConnectionStringDB

        frmApp.ShowDialog()

        ConnectionStringDB = ConnectionStringDBMenuPrincipal

    End Sub


#End Region

#Region "ACOMPANHAR FILA DE TICKETS PVA SERVIDOR APP"
    Private Sub btnAcompanhamentoPVAServidorAPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcompanhamentoPVAServidorAPP.Click
        Dim frmApp As TORROREXFuncoes.frmFilasAPP
        Dim Seguranca As TORROREXFuncoes.Seguranca


        Try
            Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                ' Usuário Sem Permissão de Acesso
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

        ElseIf CaixaEntradaSelecionada.Trim.Length() = 0 Then

            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        If lblCentralizador.Text.Trim.Length = 0 Then

            MsgBox("Selecione um Centralizador", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub

        End If

        ' This screen receives only ConnectionStringDB2. The inbox and centralizer checks above
        ' gate access but are not passed in.
        frmApp = New TORROREXFuncoes.frmFilasAPP
        frmApp.ConnectionStringDB2 = ConnectionStringDB2

        frmApp.ShowDialog()


    End Sub


#End Region

#Region "IMPORTACAO E EXPORTACAO"
    Private Sub mnuImpExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImpExp.Click

        Dim FORM As TORROREXFuncoes.frmImpExp
        Dim CaixaEntrada As TORROREXFuncoes.CaixaEntrada
        Dim Seguranca As TORROREXFuncoes.Seguranca

        Try

            Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                ' Usuário Sem Permissão de Acesso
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
        ElseIf CaixaEntradaSelecionada.Trim.Length() = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If CaixaEntradaBloqueada = True Then Exit Sub

        FORM = New TORROREXFuncoes.frmImpExp

        CaixaEntrada = New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        CaixaEntrada.DB.ConnectionString = ConnectionStringDB
        CaixaEntrada.Identificacao = CaixaEntradaSelecionada

        ' Must run before RegimeEspecialICMS2 is read below, because that value comes from the
        ' loaded record.
        If CaixaEntrada.SelectRegistro() = False Then

            Exit Sub

        End If

        FORM.Text = "Importação e Exportação  -   (" & CaixaEntradaSelecionada & ")"
        FORM.CaixaEntrada = CaixaEntradaSelecionada
        FORM.ConnectionStringSPED = ConnectionStringSPED
        FORM.EstaServidorHistorico = My.Settings.EstaServidorHistorico

        FORM.INTE = INTE
        FORM.PRD = PRD
        FORM.TSPED = TSPED

        FORM.MySettingsPerfilUsuario = PerfilUsuario
        FORM.MySettingsUsuarioLogin = UsuarioLogin
        FORM.RegimeEspecialICMS2 = CaixaEntrada.RegimeEspecialICMS2

        FORM.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        FORM.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        FORM.MySettingsIDCentralizador = IDCentralizador

        FORM.RegimeTributario = RegimeTributario
        FORM.MySettingsUsuarioLogin = UsuarioLogin
        ' Always empty when opened from this menu.
        FORM.CaixaEntradaBaseRelacionaProduto = ""
        FORM.IndAtiv = IndAtiv

        FORM.TelaOrigem = "GADGETS"
        FORM.WSProducaoPRD = WSProducaoPRD

        FORM.ShowDialog()

    End Sub


#End Region

End Class
