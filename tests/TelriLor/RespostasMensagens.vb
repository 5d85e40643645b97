''' <summary>
''' Answers each message box opened on this thread, keeping its text, with the answers queued in
''' Seguintes first and then Resposta; a file dialog gets ArquivoSalvar typed as its file name and
''' confirmed.
''' </summary>
Friend NotInheritable Class RespostasMensagens
    Implements IDisposable

    Public ReadOnly Mensagens As New List(Of String)
    Private ReadOnly Relogio As New Timer With {.Interval = 100}
    Private ReadOnly Resposta As DialogResult
    Public ArquivoSalvar As String = ""
    Public ReadOnly Seguintes As New Queue(Of DialogResult)

    Public Sub New(ByVal Resposta As DialogResult)
        Me.Resposta = Resposta
        AddHandler Relogio.Tick, AddressOf Responde
        Relogio.Start()
    End Sub

    Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
        For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Caixa.InvokeRequired OrElse Not Caixa.Modal Then Continue For
            If Caixa.GetType.Name = "DialogForm" Then
                Dim Dialogo = TryCast(Caixa.GetType.GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Caixa), FileDialog)
                If Dialogo Is Nothing OrElse ArquivoSalvar.Length = 0 Then Continue For
                Dim Campos = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                CType(GetType(FileDialog).GetField("fileNameComboBox", Campos).GetValue(Dialogo), ComboBox).Text = ArquivoSalvar
                CType(GetType(FileDialog).GetField("openSaveButton", Campos).GetValue(Dialogo), Button).PerformClick()
                Continue For
            End If
            If Caixa.GetType.Name <> "MessageBoxForm" Then Continue For
            Dim Campo = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Mensagens.Add(If(Campo Is Nothing, "", CStr(Campo.GetValue(Caixa))))
            Caixa.DialogResult = If(Seguintes.Count > 0, Seguintes.Dequeue(), Resposta)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Relogio.Stop()
        Relogio.Dispose()
    End Sub
End Class
