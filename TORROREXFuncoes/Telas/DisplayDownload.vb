''' <summary>
''' Janela de progresso que baixa o arquivo de URLArquivoDownload para PathArquivoDestino assim que
''' aparece e se fecha sozinha ao terminar. Depois do ShowDialog o chamador lê DownloadOK e, quando
''' falhou, MensagemErro. ESC interrompe o download só quando PodeInterromperComESC é True; a
''' mensagem de erro só é mostrada aqui quando MostrarMensagemNoErro é True.
''' </summary>
Public Class DisplayDownload

    Public URLArquivoDownload As String = ""
    Public PathArquivoDestino As String = ""
    Public PodeInterromperComESC As Boolean = True
    Public MostrarMensagemNoErro As Boolean = True
    Public DownloadOK As Boolean = False
    Public MensagemErro As String = ""

    Private WithEvents Cliente As System.Net.WebClient
    Private Interrompido As Boolean = False

    ''' <summary>O título da janela.</summary>
    Public Property TituloTela As String
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = If(value, "")
        End Set
    End Property

    Private Sub DisplayDownload_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DownloadOK = False
        MensagemErro = ""
        Interrompido = False
        barProgresso.Value = 0
        lblBytes.Text = ""
        lblArquivo.Text = URLArquivoDownload
        Try
            If URLArquivoDownload.Trim.Length = 0 Then Throw New Exception("Endereço do Arquivo Para Download Não Informado")
            If PathArquivoDestino.Trim.Length = 0 Then Throw New Exception("Caminho de Destino do Download Não Informado")
            Dim Pasta As String = IO.Path.GetDirectoryName(PathArquivoDestino)
            If Not String.IsNullOrEmpty(Pasta) AndAlso Not IO.Directory.Exists(Pasta) Then IO.Directory.CreateDirectory(Pasta)
            Cliente = New System.Net.WebClient()
            Cliente.DownloadFileAsync(New Uri(URLArquivoDownload.Trim), PathArquivoDestino)
        Catch ex As Exception
            Terminar(ex)
        End Try
    End Sub

    Private Sub Cliente_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles Cliente.DownloadProgressChanged
        ' O WebClient avisa pelo contexto de sincronização de quem o chamou, que pode não ser o da janela.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New Action(Of Object, System.Net.DownloadProgressChangedEventArgs)(AddressOf Cliente_DownloadProgressChanged), sender, e)
            Exit Sub
        End If
        If e.TotalBytesToReceive > 0 Then
            barProgresso.Value = Math.Max(0, Math.Min(100, e.ProgressPercentage))
            lblBytes.Text = Format(e.BytesReceived / 1024, "#,##0") & " KB de " & Format(e.TotalBytesToReceive / 1024, "#,##0") & " KB"
        Else
            lblBytes.Text = Format(e.BytesReceived / 1024, "#,##0") & " KB"
        End If
    End Sub

    Private Sub Cliente_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles Cliente.DownloadFileCompleted
        If Me.InvokeRequired Then
            Me.BeginInvoke(New Action(Of Object, System.ComponentModel.AsyncCompletedEventArgs)(AddressOf Cliente_DownloadFileCompleted), sender, e)
            Exit Sub
        End If
        If e.Cancelled OrElse Interrompido Then
            Terminar(New Exception("Download Interrompido Pelo Usuário"))
        ElseIf e.Error IsNot Nothing Then
            Terminar(If(e.Error.InnerException, e.Error))
        Else
            Terminar(Nothing)
        End If
    End Sub

    ''' <summary>Registra o resultado, apaga o arquivo incompleto de um download que falhou e fecha a janela.</summary>
    Private Sub Terminar(ByVal Erro As Exception)
        If Erro Is Nothing Then
            DownloadOK = True
            MensagemErro = ""
            barProgresso.Value = 100
        Else
            DownloadOK = False
            MensagemErro = Erro.Message
            Try
                If PathArquivoDestino.Trim.Length <> 0 AndAlso IO.File.Exists(PathArquivoDestino) Then IO.File.Delete(PathArquivoDestino)
            Catch
            End Try
            If MostrarMensagemNoErro Then
                MsgBox("Erro ao Fazer o Download do Arquivo " & URLArquivoDownload & vbNewLine & vbNewLine & MensagemErro, MsgBoxStyle.Critical, "MENSAGEM")
            End If
        End If
        If Cliente IsNot Nothing Then
            Cliente.Dispose()
            Cliente = Nothing
        End If
        Me.DialogResult = If(DownloadOK, DialogResult.OK, DialogResult.Cancel)
        Me.Close()
    End Sub

    Private Sub DisplayDownload_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape AndAlso PodeInterromperComESC AndAlso Cliente IsNot Nothing Then
            Interrompido = True
            Cliente.CancelAsync()
        End If
    End Sub

    Private Sub DisplayDownload_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Enquanto o download corre a janela só fecha por ESC (quando permitido), que o interrompe.
        If Cliente IsNot Nothing AndAlso Cliente.IsBusy Then e.Cancel = True
    End Sub

End Class
