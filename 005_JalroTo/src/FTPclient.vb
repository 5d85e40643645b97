''' <summary>
''' The FTP client of the delivery step of Processamento (PathEntrega "FTP"): uploads a file and
''' renames it on the server, through System.Net.FtpWebRequest. Remote paths are taken from the
''' root of the host ("/Temp2/arquivo").
''' </summary>
Public Class FTPclient

    Private Hostname As String = ""
    Private Usuario As String = ""
    Private Senha As String = ""
    Private KeepAlive As Boolean = False

    Public Sub New()
    End Sub

    ''' <summary>Hostname as "ftp://servidor"; KeepAlive keeps the control connection open between requests.</summary>
    Public Sub New(ByVal Hostname As String, ByVal Usuario As String, ByVal Senha As String, ByVal KeepAlive As Boolean)
        Me.Hostname = If(Hostname, "").Trim.TrimEnd("/"c)
        Me.Usuario = If(Usuario, "")
        Me.Senha = If(Senha, "")
        Me.KeepAlive = KeepAlive
    End Sub

    ''' <summary>Sends the local file (binary) to the remote path. A server refusal raises WebException.</summary>
    Public Function Upload(ByVal ArquivoLocal As String, ByVal ArquivoRemoto As String) As Boolean
        Dim Conteudo As Byte() = IO.File.ReadAllBytes(ArquivoLocal)
        Dim Pedido As Net.FtpWebRequest = CriaPedido(ArquivoRemoto, Net.WebRequestMethods.Ftp.UploadFile)
        Pedido.ContentLength = Conteudo.Length
        Using Fluxo As IO.Stream = Pedido.GetRequestStream()
            Fluxo.Write(Conteudo, 0, Conteudo.Length)
        End Using
        Using Resposta As Net.FtpWebResponse = CType(Pedido.GetResponse(), Net.FtpWebResponse)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Renames a remote file. With SubstituirExistente a file already standing under the new name
    ''' is deleted first (a rename onto an existing name is refused by the servers).
    ''' </summary>
    Public Function FtpRename(ByVal ArquivoRemoto As String, ByVal NovoNome As String, ByVal SubstituirExistente As Boolean) As Boolean
        If SubstituirExistente Then
            Try
                Using Resposta As Net.FtpWebResponse = CType(CriaPedido(NovoNome, Net.WebRequestMethods.Ftp.DeleteFile).GetResponse(), Net.FtpWebResponse)
                End Using
            Catch ex As Net.WebException When TypeOf ex.Response Is Net.FtpWebResponse AndAlso
                                               CType(ex.Response, Net.FtpWebResponse).StatusCode = Net.FtpStatusCode.ActionNotTakenFileUnavailable
                ' Nothing stood under the new name.
            End Try
        End If
        Dim Pedido As Net.FtpWebRequest = CriaPedido(ArquivoRemoto, Net.WebRequestMethods.Ftp.Rename)
        Pedido.RenameTo = NovoNome
        Using Resposta As Net.FtpWebResponse = CType(Pedido.GetResponse(), Net.FtpWebResponse)
        End Using
        Return True
    End Function

    Private Function CriaPedido(ByVal CaminhoRemoto As String, ByVal Metodo As String) As Net.FtpWebRequest
        Dim Caminho As String = If(CaminhoRemoto, "").Replace("\"c, "/"c)
        If Not Caminho.StartsWith("/") Then Caminho = "/" & Caminho
        Dim Pedido As Net.FtpWebRequest = CType(Net.WebRequest.Create(Hostname & Caminho), Net.FtpWebRequest)
        Pedido.Method = Metodo
        Pedido.Credentials = New Net.NetworkCredential(Usuario, Senha)
        Pedido.UseBinary = True
        Pedido.KeepAlive = KeepAlive
        Return Pedido
    End Function

End Class
