' Reads products from the product-query service in three ways: all products changed since a
' date-time, gathered page by page, or one product by key or by GTIN. Each request takes its
' address from BlueSoftFuncoes.ObterEnderecoServico for the given environment, sends the API key
' in the x-CustomToken header and parses the JSON reply with Newtonsoft. A non-200 status is
' written to the operation log and yields Nothing. Any thrown error is rethrown as a plain
' Exception holding only its message.
Imports Newtonsoft.Json
Imports RestSharp
Imports TORROREXFuncoes

Public Class ConsultarProduto
    Private Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' Returns an empty list when nothing changed. Returns Nothing if any page gets a non-200
    ''' status, which also drops the pages already gathered.
    ''' </summary>
    Public Function ListaPorDataDeAlteracao(DataHoraAlteracao As String, APIKey As String, TipoAmbiente As BlueSoftUtilidades.TipoAmbiente) As List(Of Produto)

        Dim Pagina As Integer = 0
        Dim Url As String
        Dim vCurrentPage As String = ""

        Dim ListaTotalProdutos As New List(Of Produto)

        Try
            Do
                ' CDate reads the date text in the current culture and only minutes are sent, so
                ' seconds are lost. Pages hold up to 1000 items and are numbered from 0.
                Url = BlueSoftFuncoes.ObterEnderecoServico(BlueSoftUtilidades.TipoServico.ConsultaProduto, TipoAmbiente) & "?currentPage=" & (Pagina) & "&pageSize=" & 1000 & "&ultimaAlteracao=" & Format(CDate(DataHoraAlteracao), "dd/MM/yyyy HH:mm")

                ' ServicePointManager is process-wide, so this setting also applies to other HTTP
                ' calls in the process.
                System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Dim client As New RestClient(Url)
                client.Timeout = -1
                Dim request = New RestRequest(Method.GET)

                request.AddHeader("x-CustomToken", APIKey)
                Dim response As IRestResponse = client.Execute(request)

                If response.StatusCode <> System.Net.HttpStatusCode.OK Then
                    Funcoes.GravaLogOperacao("", "", "Erro na resposta da requisição do método Consultar produto BlueSoft: " & response.StatusCode & ", descrição: " & response.Content, MelraVio.ArquivoLogOperacao)
                    Return Nothing
                End If

                Dim objRetornoProduto As RetornoConsultaListaProdutos = JsonConvert.DeserializeObject(Of RetornoConsultaListaProdutos)(response.Content.ToString())

                Funcoes.GravaLogOperacao("", "", "Quantidade de Produtos BlueSoft novos ou alterados de " & DataHoraAlteracao & " em diante: " & objRetornoProduto.ListaProdutos.Count & " [Pagina: " & Pagina & "]", MelraVio.ArquivoLogOperacao)

                ' An empty page, including an empty page 0, ends paging and returns what has been
                ' gathered so far.
                If objRetornoProduto.ListaProdutos.Count = 0 Then
                    Return ListaTotalProdutos
                End If

                ListaTotalProdutos.AddRange(objRetornoProduto.ListaProdutos)

                vCurrentPage = objRetornoProduto.currentPage

                ' If page 0 has fewer than 1000 items, paging ends after one request. Otherwise
                ' pages are read until one comes back empty. For example, 2,500 changes arrive as
                ' pages of 1000, 1000, 500 and 0, which is four requests. Exactly 1000 items on
                ' page 0 still goes on to page 1.
                If Pagina = 0 And ListaTotalProdutos.Count < 1000 Then
                    Exit Do
                End If

                Pagina = Pagina + 1

            Loop Until vCurrentPage.ToString = ""

        Catch ex As Exception
            ' The original exception type and stack trace are not carried over.
            Throw New Exception(ex.Message)
        End Try

        Return ListaTotalProdutos
    End Function

    ''' <summary>
    ''' The trimmed key follows the address after a slash, and the reply is a single product object
    ''' rather than the paged list.
    ''' </summary>
    Public Function PorProdutoKey(ByVal ProdutoKey As String, APIKey As String, TipoAmbiente As BlueSoftUtilidades.TipoAmbiente) As Produto
        Try
            Dim Url As String = BlueSoftFuncoes.ObterEnderecoServico(BlueSoftUtilidades.TipoServico.ConsultaProduto, TipoAmbiente) & "/" & ProdutoKey.Trim

            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Dim client As New RestClient(Url)

            client.Timeout = -1

            Dim request = New RestRequest(Method.GET)
            request.AddHeader("x-CustomToken", APIKey)
            Dim response As IRestResponse = client.Execute(request)

            If response.StatusCode <> System.Net.HttpStatusCode.OK Then
                Funcoes.GravaLogOperacao("", "", "Erro na resposta da requisição do método Consulta produto especifico BlueSoft: " & response.StatusCode & ", descrição: " & response.Content, MelraVio.ArquivoLogOperacao)
                Return Nothing
            End If

            Dim objRetornoProduto As Produto = JsonConvert.DeserializeObject(Of Produto)(response.Content.ToString())

            Return objRetornoProduto
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The trimmed GTIN goes in the query string. The reply uses the paged list shape, and only its
    ''' first product is returned, or Nothing if the list is empty.
    ''' </summary>
    Public Function PorGTIN(ByVal GTIN As String, APIKey As String, TipoAmbiente As BlueSoftUtilidades.TipoAmbiente) As Produto
        Try
            Dim Url As String = BlueSoftFuncoes.ObterEnderecoServico(BlueSoftUtilidades.TipoServico.ConsultaProduto, TipoAmbiente) & "?gtin=" & GTIN.Trim

            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Dim client As New RestClient(Url)

            client.Timeout = -1

            Dim request = New RestRequest(Method.GET)
            request.AddHeader("x-CustomToken", APIKey)
            Dim response As IRestResponse = client.Execute(request)

            If response.StatusCode <> System.Net.HttpStatusCode.OK Then
                Funcoes.GravaLogOperacao("", "", "Erro na resposta da requisição do método Consulta produto especifico por GTIN BlueSoft: " & response.StatusCode & ", descrição: " & response.Content, MelraVio.ArquivoLogOperacao)
                Return Nothing
            End If

            Dim objRetornoProdutos As RetornoConsultaListaProdutos = JsonConvert.DeserializeObject(Of RetornoConsultaListaProdutos)(response.Content.ToString())

            If objRetornoProdutos.ListaProdutos.Count = 0 Then
                Return Nothing
            End If

            Return objRetornoProdutos.ListaProdutos(0)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Function


End Class
