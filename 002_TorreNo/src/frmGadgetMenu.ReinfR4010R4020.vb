' Holds the part of the main menu form that starts up shared state and opens the fiscal
' maintenance dialogs. The constructor gives every state field a default before the designer
' builds the controls. Each menu handler then runs the same gates in the same order: a permission
' check through Seguranca.TelaAutorizada, then a specific inbox chosen in the toolbar combo, then
' a non-empty CaixaEntradaSelecionada, and finally CaixaEntradaBloqueada being False. Only after
' all gates pass does a handler create a child form. It copies the shared connection strings,
' inbox identity and settings into that form and shows it modally.
Imports System.Data.SqlClient
Imports RaldaTor
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' String fields start as empty strings rather than Nothing. This matters because the click
    ''' handlers call CaixaEntradaSelecionada.Trim directly, which would throw a
    ''' NullReferenceException if the field were still Nothing.
    ''' </summary>
    Public Sub New()
        Funcoes = New TORROREXFuncoes.TORROREXMonitorFuncoes
        ' Records the moment of construction. Nothing in this file reads the value back.
        UltimaConsultaSeCentralizadorManutencao = Now
        DataOriginalDetectadoVersaoSistema = ""
        IndAtivSPEDFederal = ""
        IndAtiv = ""
        OptanteSimplesNacional = ""
        VerificarSeIgnoraSefaz = False
        RegimeTributario = ""
        DefaulUsoNFEntrada = ""
        MinhaCaixaEntradaBaseRelacionaProduto = ""
        NomeRegraConversaoICMS = ""
        NomeRegraConversaoIPI = ""
        CodContribuicao = ""
        InscricaoMunicipal = ""
        CodigoCidadeCaixaEntrada = ""
        CodIncTrib = ""
        IndAproCred = ""
        CodTipoCont = ""
        BlocoP = ""
        ConnectionStringSPED = ""
        IPServidorSPED = ""
        NomeDatabaseSPED = ""
        ' Starts as True, so every handler below returns silently with no message. The menus stay
        ' inert until this flag is set to False.
        CaixaEntradaBloqueada = True
        BAK = ""
        PRD = ""
        INTE = ""
        GCD = ""
        SPK = ""
        OrigemCliente = ""
        TSPED = ""
        WSProducaoPRD = ""
        INTENativ = ""
        NFCSAT = ""
        INV = ""
        TipoClienteGestaoEmalote = ""
        DataInicioEnvioXML = ""
        DataInicioEnvioECF = ""
        DataInicioEnvioNFCSAT = ""
        COD_AJ_APUR = ""
        COD_AJ_APUR_ENTRADA = ""
        COD_AJ_APUR_13 = ""
        CaixaEntradaSelecionada = ""
        NomeCaixaEntrada = ""
        UFCaixaEntrada = ""
        CaixaEntradaNome = ""
        CaixaEntradaEndereco = ""
        CaixaEntradaNumero = ""
        CaixaEntradaBairro = ""
        CaixaEntradaCidade = ""
        CaixaEntradaCodigoCidade = ""
        CaixaEntradaUF = ""
        CaixaEntradaIE = ""
        CaixaEntradaCNPJ = ""
        CaixaEntradaSegmento = ""
        CaixaEntradaCNAE = ""
        CodigoGenericoNFServico = ""
        ' Resolves this machine's host entry once, at construction. GetHostEntry throws if name
        ' resolution fails, and that would abort creating the form. The result is reused later to
        ' derive a short computer name.
        NomeComputador = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Opens the R1601 electronic payment instrument dialog. It is the only handler here that also
    ''' refuses to open when the inbox has 'Ignorar Sefaz' set.
    ''' </summary>
    Private Sub mnuR1601_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR1601.Click
        ' Any exception raised by the permission check is shown to the user and treated the same
        ' as a denial. Either way the handler stops.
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

        ' The placeholder text stands for all permitted inboxes at once, but these dialogs need
        ' exactly one. Because Or does not short-circuit, both conditions are always evaluated.
        If cmbCaixaEntrada.SelectedIndex = -1 Or cmbCaixaEntrada.Text = "<todas as caixas de entrada que tenho permissão>" Then
            MsgBox("Selecione Uma Caixa de Entrada Específica na Barra de Ferramentas", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        ElseIf CaixaEntradaSelecionada.Trim.Length = 0 Then
            MsgBox("Selecione Uma Caixa de Entrada", vbInformation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Unlike the other gates, this exit shows no message to the user.
        If CaixaEntradaBloqueada = True Then
            Exit Sub
        End If

        ' VerificarSeIgnoraSefaz is expected to reflect the currently selected inbox. Opening the
        ' dialog is refused while it is True.
        If VerificarSeIgnoraSefaz = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." + vbCrLf + "Impossível Operar Esta Funcionalidade!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Gestao As New TORROREXFuncoes.frmR1601
        ' The window title carries the trimmed combo text, so the user can see which inbox the
        ' dialog is working on.
        Gestao.Text = "Operações com instrumentos de pagamentos eletrônicos (R1601) -     (" + Me.cmbCaixaEntrada.Text.Trim + ")"
        Gestao.CaixaEntrada = CaixaEntradaSelecionada
        Gestao.NomeCaixaEntrada = NomeCaixaEntrada
        ' The R1601 form receives ConnectionStringDB for both its centralizador connection and its
        ' SPED connection. It receives ConnectionStringDB2 as MYGASGER.
        Gestao.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        Gestao.ConnectionStringSPED = ConnectionStringDB
        Gestao.ConnectionStringMYGASGER = ConnectionStringDB2
        Gestao.INTENativ = INTENativ
        Gestao.TSPED = TSPED

        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = ExercicioEscolhido
        Gestao.MySettingsUsuarioLogin = My.Settings.UsuarioLogin

        ' Switches to the wait cursor, and DoEvents lets that cursor change paint before
        ' ShowDialog blocks this thread.
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        ' Blocks until the user closes the dialog. Execution of this handler continues only after
        ' that.
        Gestao.ShowDialog()
    End Sub




    ''' <summary>
    ''' Opens the R1050 dialog after the standard gates. Only the connection strings, the inbox and
    ''' the login are passed. The login comes from the UsuarioLogin field rather than from
    ''' My.Settings.
    ''' </summary>
    Private Sub mnuR1050_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR1050.Click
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

        Dim Produtos As New R1050

        Produtos.ConnectionStringMYGASGER = ConnectionStringDB2
        Produtos.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        Produtos.CaixaEntrada = CaixaEntradaSelecionada
        Produtos.MySettingsUsuarioLogin = UsuarioLogin
        Produtos.ShowDialog()

    End Sub




    ''' <summary>
    ''' Opens the granted-credit (crédito outorgado) divergence form. It differs from the other
    ''' handlers in that it loads the inbox record first. It aborts if that record cannot be read or
    ''' if the inbox does not have granted credit enabled.
    ''' </summary>
    Private Sub MnuGestaoCreditoOutorgado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGestaoCreditoOutorgado.Click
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

        ' The constructor receives the MYGASGER, centralizador and SPED connection strings
        ' together with the selected inbox.
        Dim Gestao As New frmTORROREXDivergenciasICMSCreditoOutorgado(ConnectionStringDB2, ConnectionStringDB, ConnectionStringSPED, CaixaEntradaSelecionada)
        Gestao.Text = "Crédito Outorgado Entrada/Saída -  (" + Me.cmbCaixaEntrada.Text.Trim + ")"
        Gestao.MySettingsDigitarProdutoRelacionado = My.Settings.DigitarProdutoRelacionado
        Gestao.MySettingsPermSincronizacaoCad = My.Settings.PermSincronizacaoCad
        Gestao.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        Gestao.MySettingsIDCentralizador = IDCentralizador
        Gestao.MySettingsNomeCentralizador = NomeCentralizador
        Gestao.MySettingsPermCadastroProdutos = My.Settings.PermCadastroProdutos
        Gestao.MySettingsValidaNCM = My.Settings.ValidaNCM
        Gestao.MySettingsPerfilUsuario = PerfilUsuario
        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = ExercicioEscolhido

        Gestao.PRD = PRD
        Gestao.INTE = INTE
        Gestao.TSPED = TSPED
        Gestao.INV = INV
        Gestao.WSProducaoPRD = WSProducaoPRD

        ' Keeps only the first DNS label of the host name, in upper case. For example,
        ' "pc01.empresa.local" becomes "PC01".
        Gestao.NomeComputador = NomeComputador.HostName.Split("."c)(0).ToUpper

        Gestao.MySettingsClassificarSolicitacao = My.Settings.ClassificarSolicitacao
        Gestao.MySettingsAtenderSolicitacao = My.Settings.AtenderSolicitacao
        Gestao.MySettingsCriarProdutosCAT = My.Settings.CriarProdutosCAT

        ' Builds an inbox lookup and points its DB connection at the SPED database before
        ' querying. The identifier is read back from the Gestao form.
        Dim CaixaEntrada As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        CaixaEntrada.DB.ConnectionString = ConnectionStringSPED
        CaixaEntrada.Identificacao = Gestao.CaixaEntrada

        ' If the inbox record cannot be loaded, the handler exits without telling the user.
        If CaixaEntrada.SelectRegistro = False Then
            Exit Sub
        End If
        ' UF, name, activity indicator, adjustment code and default divergence value are copied
        ' from the loaded record. This happens before the granted-credit check, so these values
        ' are set even when the form is never shown.
        Gestao.UF = CaixaEntrada.UF
        Gestao.NomeCaixaEntrada = CaixaEntrada.Nome
        Gestao.IndAtiv = CaixaEntrada.IndAtiv
        Gestao.COD_AJ_APUR_18 = CaixaEntrada.COD_AJ_APUR_18
        Gestao.VL_PADRAO_DIVERGENCIA = CaixaEntrada.VL_PADRAO_DIVERGENCIA

        ' The form is shown only for inboxes whose CreditoOutorgado flag is True. For any other
        ' inbox the user sees an error message.
        If CaixaEntrada.CreditoOutorgado = False Then
            MsgBox("Crédito Outorgado não habilitado para Caixa de Entrada Selecionada!", vbCritical + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Tells the form it runs in granted-credit mode ("S"). The validity window is taken from
        ' the inbox record.
        Gestao.CredOutorgado = "S"
        Gestao.VigenciaInicialCreditoOutorgado = CaixaEntrada.VigenciaInicialCreditoOutorgado
        Gestao.VigenciaFinalCreditoOutorgado = CaixaEntrada.VigenciaFinalCreditoOutorgado

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()
        Gestao.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the R4020 dialog after the standard gates. In addition to what R4010 gets, it also
    ''' receives the centralizador name and the centralizador ID.
    ''' </summary>
    Private Sub mnuR4020_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR4020.Click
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

        ' The local variable has the same name as its type. New R4020 still resolves to the type.
        Dim R4020 As New R4020

        R4020.ConnectionStringMYGASGER = ConnectionStringDB2
        R4020.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        R4020.CaixaEntrada = CaixaEntradaSelecionada
        R4020.MySettingsUsuarioLogin = UsuarioLogin
        R4020.MySettingsNomeCentralizador = NomeCentralizador
        R4020.MySettingsCentralizador = IDCentralizador
        R4020.ShowDialog()

    End Sub


    ''' <summary>
    ''' Opens the merchandise-origin conversion rule editor. The inbox profile is loaded only as an
    ''' existence check, and none of its values are passed on.
    ''' </summary>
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

        ' This lookup keeps the default DB connection from its constructor. That differs from the
        ' granted-credit handler, which repoints the lookup to the SPED connection.
        Dim Perfil As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
        Perfil.Identificacao = CaixaEntradaSelecionada
        ' If the profile cannot be loaded, the editor is not opened and no message is shown.
        If Perfil.SelectRegistro = False Then
            Exit Sub
        End If

        Dim RegraOrigemConversaoMerc As New RFDRegraConversaoOrigemMercadoria
        RegraOrigemConversaoMerc.CaixaEntrada = CaixaEntradaSelecionada
        ' Appends the selected inbox name to the title the form already has, instead of replacing
        ' that title.
        RegraOrigemConversaoMerc.Text &= "   (" + cmbCaixaEntrada.Text.Trim + ")"
        RegraOrigemConversaoMerc.ConnectionStringSPED = ConnectionStringSPED
        ' The MYGASGER and centralizador connection strings go through the MySettings-prefixed
        ' properties. The SPED string is set directly.
        RegraOrigemConversaoMerc.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        RegraOrigemConversaoMerc.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        RegraOrigemConversaoMerc.MySettingsUsuarioLogin = My.Settings.UsuarioLogin
        RegraOrigemConversaoMerc.MySettingsNomeUsuarioLogin = UsuarioNome

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        RegraOrigemConversaoMerc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the R4010 dialog with only the connection strings, the inbox and the login. There is
    ''' no wait cursor, so the dialog appears without the DoEvents step.
    ''' </summary>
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

    ''' <summary>
    ''' Opens the D737 adjustment-entry generator for specific invoices and documents, with the
    ''' block fixed to "C".
    ''' </summary>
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
        ' Bloco is hard-coded to "C" here. No other value is chosen in this handler.
        Gestao.Bloco = "C"
        Gestao.CaixaEntrada = CaixaEntradaSelecionada
        ' The SPED connection string is passed alongside the MYGASGER and centralizador strings,
        ' together with the chosen fiscal year and the history-server setting.
        Gestao.ConnectionStringSPED = ConnectionStringSPED
        Gestao.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        Gestao.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = ExercicioEscolhido
        Gestao.TSPED = TSPED
        Gestao.NomeCaixaEntrada = NomeCaixaEntrada
        Gestao.MySettingsUsuarioLogin = UsuarioLogin

        ' As in the other dialogs, the wait cursor is painted through DoEvents before the modal
        ' call blocks.
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Gestao.ShowDialog()

    End Sub
End Class
