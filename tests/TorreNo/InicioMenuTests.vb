''' <summary>
''' The start of TorreNo: frmLogin, the first screen, and frmGadgetMenu, the menu it opens.
''' </summary>
Public Class InicioMenuTests

    <Fact>
    Public Sub frmLogin_ComORFDINIMostraALoginComAVersao()
        ' Without RFD.INI the Load runs TalveZo.EXE instead; with it, the login screen stays open.
        Dim Ini As String = System.AppDomain.CurrentDomain.BaseDirectory & "RFD.INI"
        Dim Existia As Boolean = System.IO.File.Exists(Ini)
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim Tela As TorreNo.frmLogin = Nothing
        Try
            If Not Existia Then System.IO.File.WriteAllText(Ini, "[RFDMONITORSERVICES]" & vbCrLf & "ServidorTelveza=servidor.do.ini" & vbCrLf & "Centralizador=1" & vbCrLf)
            Tela = New TorreNo.frmLogin
            Tela.Show()
            Assert.True(Tela.Visible)
            Assert.Contains(" - Versão: ", Tela.Text)
        Finally
            If Tela IsNot Nothing Then Tela.Hide()
            If Not Existia Then System.IO.File.Delete(Ini)
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

    <Fact>
    Public Sub frmGadgetMenu_AbreComOLoadDaSessao()
        ' An operational user (no administrator profile) keeps the centralizer frmLogin chose: the
        ' Load fills the labels, locks the centralizer button, shows the centralizer and reads its
        ' inboxes, where it reaches the database (Mono has no OLE DB) and the menu stays open.
        Dim Erros As New List(Of Exception)
        Dim Menu As TorreNo.frmGadgetMenu = MenuAberto("N", Erros)
        Try
            Assert.True(Menu.Visible)
            Assert.Equal("PRODUÇÃO", Controle(Menu, "lblAmbienteLogado").Text)
            Assert.StartsWith("Estação: ", Controle(Menu, "lblWorkstation").Text)
            Assert.False(Controle(Menu, "btnCentralizador").Enabled)
            Assert.Equal("C1 - Centralizador Um", Controle(Menu, "lblCentralizador").Text)
            Assert.Contains("AjustaSelecaoCentralizador", Assert.IsType(Of NotImplementedException)(Assert.Single(Erros)).StackTrace)
        Finally
            Menu.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub frmGadgetMenu_AdministradorEscolheOCentralizadorNoLoad()
        ' An administrator profile opens the centralizer choice from the Load, which first looks
        ' the centralizers up in the central base.
        Dim Erros As New List(Of Exception)
        Dim Menu As TorreNo.frmGadgetMenu = MenuAberto("5", Erros)
        Try
            Assert.True(Menu.Visible)
            Assert.True(Controle(Menu, "btnCentralizador").Enabled)
            Assert.Contains("btnCentralizador_Click", Assert.IsType(Of NotImplementedException)(Assert.Single(Erros)).StackTrace)
        Finally
            Menu.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the menu after the session values frmLogin leaves in Diversos, keeping what the Load
    ''' throws (the message loop's handler gets it, as on Windows, and the menu still opens).
    ''' Closing the menu ends the program (FormClosed runs End), so the tests only hide it.
    ''' </summary>
    Private Shared Function MenuAberto(ByVal AdminUser As String, ByVal Erros As List(Of Exception)) As TorreNo.frmGadgetMenu
        TorreNo.Diversos.UsuarioLogin = "usuario"
        TorreNo.Diversos.AdminUser = AdminUser
        TorreNo.Diversos.PerfilUsuario = AdminUser
        TorreNo.Diversos.IDCentralizador = "C1"
        TorreNo.Diversos.NomeCentralizador = "Centralizador Um"
        TorreNo.Diversos.CaixasEntradasRestritas = ""
        TorreNo.Diversos.ExercicioEscolhido = ""
        TorreNo.Diversos.IPServerHist = ""
        TorreNo.Diversos.ConnectionStringDB2 = "Provider=SQLOLEDB;Data Source=servidor.do.ini;Initial Catalog=MYGASGER"
        TorreNo.Diversos.ConnectionStringDB = "Provider=SQLOLEDB;Data Source=servidor.do.ini;Initial Catalog=C1"
        Dim Menu As New TorreNo.frmGadgetMenu
        Dim Registra As Threading.ThreadExceptionEventHandler = Sub(s, ev) Erros.Add(ev.Exception)
        AddHandler Application.ThreadException, Registra
        Try
            Menu.Show()
        Finally
            RemoveHandler Application.ThreadException, Registra
        End Try
        ' The Load starts the 9-second check of the centralizer's maintenance status; the hidden
        ' menus of the tests must not keep asking the central base.
        CType(Controle(Menu, "TimerVerificaBaseParada"), Timer).Stop()
        Return Menu
    End Function

    ''' <summary>A control of the menu by its name (the designer's members are Friend).</summary>
    Private Shared Function Controle(ByVal Menu As TorreNo.frmGadgetMenu, ByVal Nome As String) As Object
        Return GetType(TorreNo.frmGadgetMenu).GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Menu)
    End Function

    <Fact>
    Public Sub frmGadgetMenu_ParticipantesPedeUmaCaixaDeEntrada()
        ' The menu item is joined to its handler, which opens the register only for a chosen inbox.
        Dim Menu As TorreNo.frmGadgetMenu = MenuAberto("N", New List(Of Exception))
        Dim Item As ToolStripMenuItem = CType(Controle(Menu, "mnuParticipante"), ToolStripMenuItem)
        Try
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Item.PerformClick()
                Assert.StartsWith("Selecione Uma Caixa de Entrada", Assert.Single(Respostas.Mensagens))
            End Using
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is TORROREXFuncoes.frmTORROREXParticipante)
        Finally
            Menu.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub frmGadgetMenu_TurboSpedCartoesEApuracaoPedemUmaCaixaDeEntrada()
        ' The e-Malote bookkeeping (frmTurboSpedImpMovDOC), the card totals (frmR1600) and the
        ' ICMS/IPI assessment (frmApuracaoICMS) are joined to their menu items and open only for
        ' a chosen inbox.
        Dim Menu As TorreNo.frmGadgetMenu = MenuAberto("N", New List(Of Exception))
        Try
            For Each Nome As String In New String() {"btnGFEDImpDOC", "mnuTotaisOperacoesCartoes", "mnuGIA"}
                Using Respostas As New RespostasMensagens(DialogResult.OK)
                    CType(Controle(Menu, Nome), ToolStripMenuItem).PerformClick()
                    Assert.StartsWith("Selecione Uma Caixa de Entrada", Assert.Single(Respostas.Mensagens))
                End Using
            Next
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is TorreNo.frmTurboSpedImpMovDOC OrElse TypeOf f Is TorreNo.frmR1600 OrElse TypeOf f Is TorreNo.frmApuracaoICMS)
        Finally
            Menu.Hide()
        End Try
    End Sub

    ''' <summary>Answers each message box opened on this thread, keeping its text.</summary>
    Private NotInheritable Class RespostasMensagens
        Implements IDisposable

        Public ReadOnly Mensagens As New List(Of String)
        Private ReadOnly Relogio As New Timer With {.Interval = 100}
        Private ReadOnly Resposta As DialogResult

        Public Sub New(ByVal Resposta As DialogResult)
            Me.Resposta = Resposta
            AddHandler Relogio.Tick, AddressOf Responde
            Relogio.Start()
        End Sub

        Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Caixa.InvokeRequired OrElse Not Caixa.Modal OrElse Caixa.GetType.Name <> "MessageBoxForm" Then Continue For
                Dim Campo = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Mensagens.Add(If(Campo Is Nothing, "", CStr(Campo.GetValue(Caixa))))
                Caixa.DialogResult = Resposta
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

End Class
