Imports System.Data.SqlClient
Imports RaldaTor
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmGadgetMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every string field starts empty rather than Nothing, so the handlers below can call Trim on
    ''' them (for example CaixaEntradaSelecionada.Trim) before an inbox has ever been chosen.
    ''' </summary>
    Public Sub New()
        Funcoes = New TORROREXFuncoes.TORROREXMonitorFuncoes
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
        ' Starts locked, so every menu handler exits silently until other code clears this flag
        ' for the chosen inbox.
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
        ' Resolves the local host name through DNS while the form is being built; if resolution
        ' throws, the form is never created. Only the first label is used later, so
        ' "pc01.corp.local" becomes "PC01".
        NomeComputador = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        InitializeComponent()
    End Sub


    Private Sub mnuR1601_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR1601.Click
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

        ' Only this screen also refuses inboxes flagged to ignore Sefaz; the other handlers skip
        ' this check.
        If VerificarSeIgnoraSefaz = True Then
            Beep()
            MsgBox("Caixa de Entrada Esta Com o Indicador 'Ignorar Sefaz' como 'SIM'." + vbCrLf + "Impossível Operar Esta Funcionalidade!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Gestao As New TORROREXFuncoes.frmR1601
        Gestao.Text = "Operações com instrumentos de pagamentos eletrônicos (R1601) -     (" + Me.cmbCaixaEntrada.Text.Trim + ")"
        Gestao.CaixaEntrada = CaixaEntradaSelecionada
        Gestao.NomeCaixaEntrada = NomeCaixaEntrada
        Gestao.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        Gestao.ConnectionStringSPED = ConnectionStringDB
        Gestao.ConnectionStringMYGASGER = ConnectionStringDB2
        Gestao.INTENativ = INTENativ
        Gestao.TSPED = TSPED

        Gestao.MySettingsEstaServidorHistorico = My.Settings.EstaServidorHistorico
        Gestao.MySettingsExercicioEscolhido = ExercicioEscolhido
        Gestao.MySettingsUsuarioLogin = My.Settings.UsuarioLogin

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Gestao.ShowDialog()
    End Sub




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

        ' R1050, R4010 and R4020 open straight away, with no wait cursor and no DoEvents.
        Dim Produtos As New R1050

        Produtos.ConnectionStringMYGASGER = ConnectionStringDB2
        Produtos.ConnectionStringCENTRALIZADOR = ConnectionStringDB
        Produtos.CaixaEntrada = CaixaEntradaSelecionada
        Produtos.MySettingsUsuarioLogin = UsuarioLogin
        Produtos.ShowDialog()

    End Sub




End Class
