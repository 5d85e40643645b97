Imports Newtonsoft.Json
Imports RestSharp
Imports TORROREXFuncoes

Public Class AtualizarProduto
    Private Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' Returns True on a 200 or 201 status; any other status is written to the operation log and
    ''' gives False.
    ''' </summary>
    Public Function PorProdutoKey(APIKey As String, Produto As Produto, TipoAmbiente As BlueSoftUtilidades.TipoAmbiente) As Boolean


        ' The key goes in the path; for example, produtoKey 123 gives the service address, less its
        ' trailing slash, followed by "/123".
        Dim Url As String = BlueSoftFuncoes.ObterEnderecoServico(BlueSoftUtilidades.TipoServico.AtualizaProduto, TipoAmbiente).TrimEnd("/"c) & "/" & Produto.produtoKey.ToString

        ' Sets TLS 1.2 for the whole process before the request is made.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        Dim settings As JsonSerializerSettings = New JsonSerializerSettings()
        Dim client As New RestClient(Url)
        ' -1 leaves the request without a client-side time limit.
        client.Timeout = -1
        Dim request = New RestRequest(Method.PUT)
        request.AddHeader("x-CustomToken", APIKey)
        request.AddHeader("Content-Type", "application/json")
        ' Drops Nothing-valued fields from the body, so unset nullable fields are not sent.
        settings.NullValueHandling = NullValueHandling.Ignore
        request.AddParameter("application/json", JsonConvert.SerializeObject(Produto, Formatting.Indented, settings), ParameterType.RequestBody)
        Dim response As IRestResponse = client.Execute(request)
        ' Both 200 and 201 count as success.
        If response.StatusCode <> System.Net.HttpStatusCode.OK And response.StatusCode <> System.Net.HttpStatusCode.Created Then
            Funcoes.GravaLogOperacao("", "", "Erro na resposta da requisição do metodo Atualizar produto BlueSoft: " & (response.StatusCode) & ", descrição: " & response.Content, MelraVio.ArquivoLogOperacao)
            Return False
        Else
            ' Runs only after a success status.
            Dim objRetornoAtualizaProduto As RetornoAtualizaProduto = JsonConvert.DeserializeObject(Of RetornoAtualizaProduto)(response.Content.ToString())
        End If

        Return True

    End Function

End Class
