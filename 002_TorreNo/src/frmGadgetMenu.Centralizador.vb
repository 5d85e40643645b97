' Lets the user pick a centralizer from a modal chooser and opens product, import/export and queue
' screens for it. The centralizer handler checks the chosen record's status and trial period in
' the ConnectionStringDB2 database. It then builds ConnectionStringDB, colours the instance label,
' writes the choice to the INI file and fills the permission flags in My.Settings before calling
' AjustaSelecaoCentralizador. The other handlers share one pattern: a screen authorization check,
' a required specific and unblocked inbox, and a modal form fed with the form-level connection
' strings and fields. Those handlers rely on the values the centralizer handler stores.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports TORROREXFuncoes
Imports Microsoft.Win32

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

#Region "SELECIONAR CENTRALIZADOR"

    ''' <summary>
    ''' Any failed check exits before AjustaSelecaoCentralizador runs. Steps already done stay in
    ''' effect, so a later failure can leave the connection string, label or INI updated.
    ''' </summary>
    Private Sub btnCentralizador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCentralizador.Click
        Dim CONEXAO2 As New OleDbConnection
        Dim Con2Master As New OleDbConnection
        Dim Con3 As New OleDbCommand
        Dim Sql As String
        Dim ConnectionString As String
        Dim Resultado As OleDbDataReader
        Dim TipoBase As String
        Dim ServidorLocalRemoto As String
        Dim PortaIP As String
        Dim FORM As FRMTrocaCentralizador2
        Dim BaseDadosTrial As Boolean

        CONEXAO2.ConnectionString = ConnectionStringDB2


        If CONEXAO2.State = ConnectionState.Open Then CONEXAO2.Close()
        ' The reader below needs an open connection to the ConnectionStringDB2 database, where the
        ' centralizer table is queried.
        If CONEXAO2.State = ConnectionState.Closed Then CONEXAO2.Open()

        ' These are cleared before the dialog opens, so a cancelled dialog leaves
        ' ExercicioEscolhido and IPServerHist empty while the other form-level fields keep their
        ' earlier values.
        ExercicioEscolhido = ""
        IPServerHist = ""
        TipoBase = ""
        ServidorLocalRemoto = ""
        PortaIP = ""

        FORM = New FRMTrocaCentralizador2

        ' The dialog receives the current context and returns the chosen ID, exercise, historic
        ' server, profile and restricted inboxes through these same properties.
        FORM.ConnectionStringDB2 = ConnectionStringDB2
        FORM.IDCentralizador = IDCentralizador
        FORM.UsuarioLogin = UCase(UsuarioLogin.Trim)
        FORM.OrigemTela = "GADGET"
        FORM.AdminUser = AdminUser
        FORM.PerfilUsuario = PerfilUsuario
        FORM.ExercicioEscolhido = ""
        FORM.IPServerHist = ""

        FORM.ShowDialog()


        Me.Cursor = Cursors.Default

        ' Cancelling the chooser ends the handler here without touching ConnectionStringDB or the
        ' permission settings.
        If FORM.OKEscolha = False Then Exit Sub

        ' OleDb binds parameters by position, so the single "?" takes the one value added below
        ' and the "@Identificacao" name is only a label. Rows with a null TipoRegistro count as
        ' type 'C'.
        Sql = "select c.DataTrial, c.SenhaAdmin, OrigemCliente = isnull(c.OrigemCliente,''),"
        Sql = Sql & "c.TipoBase,"
        Sql = Sql & "StatusCentralizador = c.status,"
        Sql = Sql & "Agora = GetDate(),"
        Sql = Sql & "c.Email,"
        Sql = Sql & "NomeCentralizador = c.nome,"
        Sql = Sql & "EmailRemetenteXML = isnull(c.EmailRemetenteXML,''),"
        Sql = Sql & "c.ServidorLocalRemoto,"
        Sql = Sql & "c.PortaIP"
        Sql = Sql & " from TORROREXCentralizador c (nolock)"
        Sql = Sql & " where c.Identificacao = ?"
        Sql = Sql & " AND isnull(c.TipoRegistro,'C') = 'C'"


        Con3.Connection = CONEXAO2
        Con3.CommandText = Sql
        Con3.Parameters.AddWithValue("@Identificacao", FORM.IDCentralizador)
        Resultado = Con3.ExecuteReader

        ' No matching centralizer row means the user may not use it.
        If Resultado.Read = False Then
            MsgBox("Voce Não Está Autorizado a Transmitir para Este Escritorio/Centralizador", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        Else
            ' Status "M" blocks access for maintenance and "T" goes through the trial check. Any
            ' other value except "A" is rejected.
            If Resultado("StatusCentralizador") = "M" Then
                MsgBox("Desculpe! A Base de Dados do Centralizador se encontra neste momento em Manutenção/Upgrade." & vbNewLine & vbNewLine & _
                    "Tente conexão mais tarde ou entre em contato com o Departamento de Suporte para previsão de conclusão dos trabalhos de Manutenção/Upgrade!" _
                    , MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            ElseIf Resultado("StatusCentralizador") = "T" Then
                ' TRIAL
                BaseDadosTrial = False
                ' The trial counts as expired when DataTrial is null, is not a date, or falls
                ' before the server's current time "Agora". The comparison uses yyyyMMdd strings,
                ' so a DataTrial on the same calendar day as Agora gives equal strings and is
                ' still accepted.
                If IsDBNull(Resultado("DataTrial")) Then

                    BaseDadosTrial = True

                ElseIf IsDate(Resultado("DataTrial")) = False Then

                    BaseDadosTrial = True

                ElseIf Format(Resultado("DataTrial"), "yyyyMMdd") < Format(Resultado("Agora"), "yyyyMMdd") Then

                    BaseDadosTrial = True

                End If

                If BaseDadosTrial = True Then

                    MsgBox("Período de Trial/Teste do Seu Centralizador Esta Expirado", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub

                End If

            ElseIf Resultado("StatusCentralizador") <> "A" Then
                MsgBox("Centralizador Nao Está Ativo para Utilizar o Sistema!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            ' The form-level centralizer fields are overwritten only after every status check has
            ' passed.
            NomeCentralizador = Resultado("NomeCentralizador").ToString.Trim
            IDCentralizador = FORM.IDCentralizador
            CaixasEntradasRestritas = FORM.CaixasEntradasRestritas.Trim
            PerfilUsuario = FORM.PerfilUsuario.Trim
            ExercicioEscolhido = FORM.ExercicioEscolhido
            IPServerHist = FORM.IPServerHist

            TipoBase = Resultado("TipoBase").ToString.Trim
            ServidorLocalRemoto = Resultado("ServidorLocalRemoto").ToString.Trim
            PortaIP = Resultado("PortaIP").ToString.Trim

            ' The reader is closed here on the success path; the early exits above leave it open.
            Resultado.Close()
        End If


        ' The centralizer's connection string is built from the record's base type, server and
        ' port, plus the historic server and exercise chosen in the dialog. An empty result is
        ' treated below as an unconfigured installation.
        ConnectionString = Funcoes.RetornaProviderDatabaseCentralizador(FORM.IDCentralizador, _
                                                                        TipoBase, _
                                                                        ServidorLocalRemoto, _
                                                                        PortaIP, _
                                                                        UsuarioLogin.Trim, _
                                                                        IPServerHist, _
                                                                        ExercicioEscolhido)

        ' The historic flag is reset, then set to "S" only when a historic server IP was chosen
        ' and the exercise is at least 2011. Val("2010") gives 2010 and stays "N"; an empty
        ' exercise gives 0.
        My.Settings.EstaServidorHistorico = "N"


        If IPServerHist.Trim.Length <> 0 And Val(ExercicioEscolhido) >= "2011" Then  ' historico

            My.Settings.EstaServidorHistorico = "S"

        End If

        ' By this point EstaServidorHistorico has already been updated for the new choice.
        If Len(Trim(ConnectionString)) = 0 Then
            MsgBox("Instalação Não Configurada para TORROREXMonitor Central (ServidorLocalRemoto)", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' The shared server name comes from the record's ServidorLocalRemoto value. The label text
        ' below is derived from the full connection string instead.
        Diversos.ServidorLocalRemoto = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(ServidorLocalRemoto)

        ConnectionStringDB = ConnectionString

        lblInstancia.Text = Funcoes.RetornaNomeInstanciaServidorLocalRemoto(ConnectionStringDB)

        ' Only the four known instance names get a colour; any other result is shown as "LOCAL" in
        ' black on white.
        If lblInstancia.Text = "AMARELO" Then

            lblInstancia.BackColor = Color.Yellow
            lblInstancia.ForeColor = Color.Black

        ElseIf lblInstancia.Text = "AZUL" Then

            lblInstancia.BackColor = Color.Blue
            lblInstancia.ForeColor = Color.White

        ElseIf lblInstancia.Text = "VERDE" Then

            lblInstancia.BackColor = Color.Green
            lblInstancia.ForeColor = Color.White

        ElseIf lblInstancia.Text = "VERMELHO" Then

            lblInstancia.BackColor = Color.Red
            lblInstancia.ForeColor = Color.White

        Else

            lblInstancia.Text = "LOCAL"
            lblInstancia.BackColor = Color.White
            lblInstancia.ForeColor = Color.Black

        End If

        Dim FileIni As String
        ' BaseDirectory already ends with a path separator, so the file name is appended directly.
        FileIni = System.AppDomain.CurrentDomain.BaseDirectory + "TORROREX.INI"
        ' Stores the chosen centralizer in TORROREX.INI in the application folder.
        Funcoes.INIWrite(FileIni, "RFDMONITORSERVICES", "Centralizador", IDCentralizador)

        ' The first part already requires AdminUser other than "6", so this branch runs exactly
        ' when neither PerfilUsuario nor AdminUser equals "6". Example: PerfilUsuario "6" goes to
        ' the per-user lookup even for USRADMIN.
        If Not (PerfilUsuario = "6" Or AdminUser = "6") AndAlso (UCase(UsuarioLogin.Trim) = "USRADMIN" Or AdminUser <> "6") Then ' com permissao total

            My.Settings.PermCadastroProdutos = "S"
            My.Settings.PermNotaServico = "S"
            My.Settings.ClassificarSolicitacao = "S"
            My.Settings.AtenderSolicitacao = "S"
            My.Settings.CriarProdutosCAT = "S"
            My.Settings.ExcluirNF1 = "S"
            My.Settings.DigitarProdutoRelacionado = "S"
            My.Settings.ValidaNCM = "S"
            My.Settings.PermSincronizacaoCad = "S"
            My.Settings.PermGestaoCompetencia = "S"
            My.Settings.HabilitarFilaTSPED = "S"
            ' In the full-permission branch, Intervencao is the one flag set to "N" rather than
            ' "S".
            My.Settings.Intervencao = "N"
            My.Settings.GestaoCompetencia = "S"
            My.Settings.TicketCompetenciaFechada = "S"
            My.Settings.PermMovimento = "S"
            My.Settings.TrocarStatusNFE = "S"

        Else

            ' Permissions are read from the centralizer database through the newly built
            ' ConnectionStringDB, so this must come after that assignment.
            Dim Seguranca As New Seguranca(UsuarioLogin)

            ' A failed lookup exits after the label, INI file and ConnectionStringDB have already
            ' been changed to the new centralizer.
            If Seguranca.TrazerPermissoesUsuarioNaBaseCentralizador(ConnectionStringDB, "", UsuarioLogin) = False Then
                MsgBox("Usuario Nao existe no Centralizador. Possivelmente sem CPF no Cadastro de Usuário", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            My.Settings.PermCadastroProdutos = Seguranca.PermCadastroProdutos
            My.Settings.PermNotaServico = Seguranca.PermNotaServico
            My.Settings.ClassificarSolicitacao = Seguranca.ClassificarSolicitacao
            My.Settings.AtenderSolicitacao = Seguranca.AtenderSolicitacao
            My.Settings.CriarProdutosCAT = Seguranca.CriarProdutosCAT
            My.Settings.ExcluirNF1 = Seguranca.ExcluirNF1
            My.Settings.DigitarProdutoRelacionado = Seguranca.DigitarProdutoRelacionado
            My.Settings.ValidaNCM = Seguranca.ValidaNCM
            My.Settings.PermSincronizacaoCad = Seguranca.PermSincronizacaoCad
            My.Settings.HabilitarFilaTSPED = Seguranca.HabilitarFilaTSPED
            My.Settings.Intervencao = Seguranca.Intervencao
            My.Settings.GestaoCompetencia = Seguranca.GestaoCompetencia
            My.Settings.TicketCompetenciaFechada = Seguranca.TicketCompetenciaFechada
            My.Settings.TrocarStatusNFE = Seguranca.TrocarStatusNFE
            My.Settings.PermMovimento = Seguranca.PermMovimento

        End If

        ' Runs only when the chooser, status checks, connection string and permission load have
        ' all succeeded.
        AjustaSelecaoCentralizador()

    End Sub

#End Region

#Region "CADASTRO DE PRODUTOS"
    ''' <summary>
    ''' Opens the product register for the selected inbox after the authorization, inbox and
    ''' inbox-record checks.
    ''' </summary>
    Private Sub mnuCadastroProdutos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCadastroProdutos.Click


        Dim frmProduto As TORROREXFuncoes.frmProduto
        Dim CaixaEntrada As TORROREXFuncoes.CaixaEntrada
        Dim Seguranca As TORROREXFuncoes.Seguranca

        Try

            Seguranca = New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
            ' The clicked menu item is passed as sender so the authorization is decided for this
            ' particular screen and profile. Any exception from the check is shown and also denies
            ' access.
            If Seguranca.TelaAutorizada(ConnectionStringDB2, sender, PerfilUsuario) = False Then
                ' Usuário Sem Permissão de Acesso
                MsgBox("Usuário Sem Permissão de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try


        ' No selection, or the catch-all "all inboxes" entry, is rejected because the screens
        ' below work on one inbox.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then

            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        ElseIf CaixaEntradaSelecionada.Trim.Length() = 0 Then

            MsgBox("Selecione Uma Caixa de Entrada", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub

        End If

        ' A blocked inbox ends the handler without a message.
        If CaixaEntradaBloqueada = True Then Exit Sub

        ' The inbox record is loaded from the centralizer database. If SelectRegistro returns
        ' False, the handler exits with no message of its own.
        CaixaEntrada = New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        CaixaEntrada.DB.ConnectionString = ConnectionStringDB
        CaixaEntrada.Identificacao = CaixaEntradaSelecionada

        If CaixaEntrada.SelectRegistro() = False Then

            Exit Sub

        End If

        ' The product form gets every setting, connection string and environment value it uses
        ' through properties set before it is shown.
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
        ' "C" marks the register as the origin of this opening.
        frmProduto.TelaOrigemNaoMenu = "C" ' CADASTRO
        Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the modal dialog takes over; the default
        ' cursor comes back once the dialog closes.
        Application.DoEvents()
        frmProduto.ShowDialog()
        Cursor = Cursors.Default

    End Sub

#End Region

#Region "ACOMPANHAR FILA DE TICKETS TSPED"
    ''' <summary>
    ''' Opens the TSPED ticket-queue monitor. Besides the inbox checks, it requires a centralizer
    ''' name in lblCentralizador.
    ''' </summary>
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

        ' This is a string comparison, so profiles "5" through "9" pass. Under binary ordering,
        ' "10" sorts before "5" and would not pass.
        If PerfilUsuario >= "5" Then  ' perfil de Desenvolvimento

            ' Only non-USRADMIN users in these profiles have their CPF looked up in the
            ' centralizer and passed to the queue form. A user missing from the centralizer is
            ' refused.
            If UsuarioLogin <> "USRADMIN" Then

                Dim SegurancaUsuario As New Seguranca(UsuarioLogin)
                If SegurancaUsuario.TrazerPermissoesUsuarioNaBaseCentralizador(ConnectionStringDB, "", UsuarioLogin) = False Then
                    MsgBox("Usuario Nao existe no Centralizador. Possivelmente sem CPF no Cadastro de Usuário", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Sub
                End If

                frmApp.CPF = SegurancaUsuario.CPF

            End If

        End If


        ' ConnectionStringDB is restored after the dialog from the copy taken just before it
        ' opened.
        ConnectionStringDBMenuPrincipal = ConnectionStringDB

        frmApp.ShowDialog()

        ConnectionStringDB = ConnectionStringDBMenuPrincipal

    End Sub


#End Region

#Region "ACOMPANHAR FILA DE TICKETS PVA SERVIDOR APP"
    ''' <summary>
    ''' Opens the application-server queue screen. It goes through the same authorization, inbox and
    ''' centralizer checks, but the form receives only the ConnectionStringDB2 connection.
    ''' </summary>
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

        frmApp = New TORROREXFuncoes.frmFilasAPP
        frmApp.ConnectionStringDB2 = ConnectionStringDB2

        frmApp.ShowDialog()


    End Sub


#End Region

#Region "IMPORTACAO E EXPORTACAO"
    ''' <summary>
    ''' Opens import/export for the selected inbox. The inbox record is loaded first because its
    ''' RegimeEspecialICMS2 value is passed to the form.
    ''' </summary>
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

        ' A failed inbox lookup exits before the form is configured or shown.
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
        ' No related product base inbox is given, and "GADGETS" tells the form where it was opened
        ' from.
        FORM.CaixaEntradaBaseRelacionaProduto = ""
        FORM.IndAtiv = IndAtiv

        FORM.TelaOrigem = "GADGETS"
        FORM.WSProducaoPRD = WSProducaoPRD

        FORM.ShowDialog()

    End Sub


#End Region

End Class
