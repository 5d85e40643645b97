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
    Public Sub frmGadgetMenu_AbreQuandoMostrada()
        ' Closing the menu ends the program (FormClosed runs End), so the test only hides it.
        Dim Menu As New TorreNo.frmGadgetMenu
        Menu.Show()
        Try
            Assert.True(Menu.Visible)
        Finally
            Menu.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub frmGadgetMenu_ParticipantesPedeUmaCaixaDeEntrada()
        ' The menu item is joined to its handler, which opens the register only for a chosen inbox.
        Dim Menu As New TorreNo.frmGadgetMenu
        Dim Item As ToolStripMenuItem = CType(GetType(TorreNo.frmGadgetMenu).GetProperty("mnuParticipante", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Menu), ToolStripMenuItem)
        Menu.Show()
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
