' Moves product data in both directions between a remote product API and a SPED database reached
' through OleDb. CadastroProdutosBlueSoftParaEmalote pulls products changed since a date, filters
' them with Consistencias, builds an InclusaoProduto XML with values passed through EscapaXml, and
' sends it to a SOAP web service. AtualizaImpostosProdutosEmaloteParaBlueSoft reads federal tax
' rows for the codes in ListaTeste and, per product, the state tax rows. It merges both into a
' Produto built from the API's current record and pushes it back. The constructor must run first,
' because both methods rely on the connection string, environment and key it stores in fields.
Imports System.Web.Services
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Xml
Imports BlueSoftUtilidades
Imports BlueSoftImportacaoDeProduto

''' <summary>
''' Shares one OleDb connection and two commands across both sync methods. Only the tax update opens
''' the connection, and it closes it again in its own Finally block.
''' </summary>
Public Class BlueSoftStart
    ''' <summary>
    ''' Helper object used for logging, the EAN check digit, right-hand substrings and reading the
    ''' tax flags.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' cmd and cmd2 both run on this connection. The tax update keeps RS open on cmd while cmd2
    ''' reads each product's state rows.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim cmd2 As New OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' RS is the outer reader over federal rows. RsEstadual is the inner reader, opened and closed
    ''' again for each product.
    ''' </summary>
    Dim RS As OleDbDataReader
    Dim RsEstadual As OleDbDataReader
    ''' <summary>
    ''' Rows carry a NomeDatabaseSPED column. The import only runs for rows whose trimmed name
    ''' equals BaseSPEDComandando, brackets included.
    ''' </summary>
    Dim TabelaBasesSPED As DataTable
    Dim SQL As String = ""
    ''' <summary>
    ''' Stored in brackets, e.g. "BASE1" becomes "[BASE1]". The brackets are stripped again before
    ''' the web service call.
    ''' </summary>
    Dim BaseSPEDComandando As String = ""
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Dim ConnectionStringCentralizador As String = ""
    Dim APIKey As String = ""
    ''' <summary>
    ''' In Homologacao, product descriptions are sent with a "TESTE BS " prefix.
    ''' </summary>
    Dim TipoAmbiente As TipoAmbiente
    Dim UrlWs As String = ""
    ''' <summary>
    ''' Passed to IncluirProduto as the access code, exactly as this literal text.
    ''' </summary>
    Dim CodigoAcessoWs As String = "CODIGO_ACESSO_WS"

    ''' <summary>
    ''' Product codes for the tax update. Each one becomes one positional OleDb parameter in the IN
    ''' list of the federal query.
    ''' </summary>
    Dim ListaTeste = New List(Of String)

    ''' <summary>
    ''' Stores the settings that both sync methods read. vBaseSPEDComandando is given without
    ''' brackets, and vTipoAmbiente is a one-letter code.
    ''' </summary>
    Sub New(vTipoAmbiente As String, vAPIKey As String, vConnectionStringSPED As String, vTabelaBasesSPED As DataTable, vBaseSPEDComandando As String, vConnectionStringMYGASGER As String, vConnectionStringCentralizador As String)
        ConnectionStringSPED = vConnectionStringSPED
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        TabelaBasesSPED = vTabelaBasesSPED
        ' The brackets are added so this value compares equal to the NomeDatabaseSPED values read
        ' from TabelaBasesSPED.
        BaseSPEDComandando = "[" & vBaseSPEDComandando & "]"
        ConnectionStringMYGASGER = vConnectionStringMYGASGER
        ConnectionStringCentralizador = vConnectionStringCentralizador
        ' Only an exact "P" selects Producao. Any other value, including an empty string or a
        ' lowercase "p", selects Homologacao.
        TipoAmbiente = IIf(vTipoAmbiente = "P", BlueSoftUtilidades.TipoAmbiente.Producao, BlueSoftUtilidades.TipoAmbiente.Homologacao)
        APIKey = vAPIKey
        ' Every IncluirProduto call goes to this one fixed service address, whichever TipoAmbiente
        ' is set.
        UrlWs = "https://app1.servicos.example/servicos/ws/TORROREXProdutoWS.asmx"
    End Sub

    ''' <summary>
    ''' Returns True when the listing is empty or every product has been handled. Products that fail
    ''' Consistencias or come back with a non-empty Tipo are logged and skipped. An exception around
    ''' the web service call, or anywhere else, ends the whole run with False.
    ''' </summary>
    Function CadastroProdutosBlueSoftParaEmalote(DataHoraAlteracao As String) As Boolean
        Try
            Dim Tipo As String = String.Empty
            Dim DetalheTipo As String = String.Empty
            Dim MsgXML As String = String.Empty
            Dim ProdutoReferencialSPED As String = String.Empty
            Dim XmlDadosBasicos As String = String.Empty

            Console.WriteLine(vbNewLine & "Iniciando a busca dos Produtos incluídos/alterados de " & DataHoraAlteracao & " em diante na API da BlueSoft")
            Funcoes.GravaLogOperacao("", "", "Iniciando a busca dos Produtos incluídos/alterados de " & DataHoraAlteracao & " em diante na API da BlueSoft", ArquivoLogOperacao)

            Dim ListaProdutos = New ConsultarProduto()
            ' DataHoraAlteracao is passed through as text, so its format is whatever
            ' ListaPorDataDeAlteracao accepts.
            Dim ListagemDeProdutos = ListaProdutos.ListaPorDataDeAlteracao(DataHoraAlteracao, APIKey, TipoAmbiente)

            ' An empty listing goes straight to the closing log lines and still returns True.
            If ListagemDeProdutos.Count = 0 Then
                ''--Não faz nada
            Else
                Dim XMLprodutoConsultado As XmlDocument

                ' The product loop runs once for each table row whose name matches. Two matching
                ' rows would send every product twice. No matching row means nothing is sent, yet
                ' the method still returns True.
                For iDB = 0 To (TabelaBasesSPED.Rows.Count() - 1)
                    If TabelaBasesSPED.Rows(iDB).Item("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then
                        For Each ProdutoItem As Produto In ListagemDeProdutos

                            ' Products with a missing or empty gtinPrincipal or descricao are
                            ' skipped here. Consistencias has already logged the reason.
                            If Consistencias(ProdutoItem, BlueSoftUtilidades.TipoServico.ConsultaProduto) = False Then
                                Continue For
                            Else
                                Funcoes.GravaLogOperacao("", "", "Iniciando Inclusão/Alteração do Produto BlueSoft GTIN: " & ProdutoItem.gtinPrincipal & " [ProdutoKey: " & ProdutoItem.produtoKey.ToString() & "]", ArquivoLogOperacao)

                                ' A new proxy is created for each product, and its Url is set
                                ' before any call.
                                Dim objTORROREXProdutoWS As New RFDProdutoWS.RFDProdutoWS
                                objTORROREXProdutoWS.Url = UrlWs

                                'carrega objeto WS para preenchimento do Cadastro de Produtos BlueSoft
                                Dim DescricaoProduto As String = ProdutoItem.descricao.ToString()
                                ' The 9-character prefix counts toward the truncations below. A
                                ' 30-character Apelido therefore keeps only 21 characters of the
                                ' real description.
                                If TipoAmbiente = BlueSoftUtilidades.TipoAmbiente.Homologacao Then DescricaoProduto = "TESTE BS " + DescricaoProduto
                                XmlDadosBasicos = "<InclusaoProduto>"
                                XmlDadosBasicos = XmlDadosBasicos & "<DadosBasicos>"
                                ' The mandatory document number is a fixed literal here. It is
                                ' never taken from the product.
                                XmlDadosBasicos = XmlDadosBasicos & "<cnpjcpfMandatorio>" & "99999999999999" & "</cnpjcpfMandatorio>"
                                Dim GTIN As String
                                ' A Nothing GTIN becomes an empty string so that Trim cannot fail.
                                ' Consistencias has already rejected both Nothing and empty
                                ' values.
                                GTIN = If(ProdutoItem.gtinPrincipal, String.Empty)
                                ' The result of CalculaDigitoEAN is compared below with the GTIN's
                                ' last character to decide whether CB is filled.
                                Dim GTIN1 As String = Funcoes.CalculaDigitoEAN(GTIN.Trim)
                                XmlDadosBasicos = XmlDadosBasicos & "<Produto>" & EscapaXml(GTIN.Trim) & "</Produto>"
                                ' On a mismatch, CB is sent empty. The GTIN still goes into
                                ' Produto and ProdutoRegistroSped.
                                If Funcoes.MyRight(GTIN.Trim, 1) <> GTIN1 Then
                                    XmlDadosBasicos = XmlDadosBasicos & "<CB></CB>"
                                Else
                                    XmlDadosBasicos = XmlDadosBasicos & "<CB>" & EscapaXml(GTIN.Trim) & "</CB>"
                                End If
                                ' Left returns the whole string when it is shorter than the limit.
                                ' Apelido is cut to 30 characters and Descricao to 120, each
                                ' trimmed before and after the cut.
                                XmlDadosBasicos = XmlDadosBasicos & "<Apelido>" & EscapaXml(Left(DescricaoProduto.Trim, 30).Trim) & "</Apelido>"
                                XmlDadosBasicos = XmlDadosBasicos & "<Descricao>" & EscapaXml(Left(DescricaoProduto.Trim, 120).Trim) & "</Descricao>"
                                ' The text is not trimmed before the cut, so leading spaces count
                                ' toward the 29 characters. Two leading spaces leave 27 characters
                                ' of text.
                                XmlDadosBasicos = XmlDadosBasicos & "<DescricaoFiscal>" & EscapaXml(Left(DescricaoProduto, 29).Trim) & "</DescricaoFiscal>"
                                ' The stock unit and the commercial unit both come from
                                ' embalagemKey. The conversion factor comes from fatorEstoque.
                                XmlDadosBasicos = XmlDadosBasicos & "<UnidadeEstoque>" & EscapaXml(ProdutoItem.embalagemKey.ToString.Trim) & "</UnidadeEstoque>"
                                XmlDadosBasicos = XmlDadosBasicos & "<UnidadeComercial>" & EscapaXml(ProdutoItem.embalagemKey.ToString.Trim) & "</UnidadeComercial>"
                                XmlDadosBasicos = XmlDadosBasicos & "<FatorConvComercial>" & EscapaXml(ProdutoItem.fatorEstoque.ToString.Trim) & "</FatorConvComercial>"
                                XmlDadosBasicos = XmlDadosBasicos & "<TipoItem>00</TipoItem>"
                                ' The NCM is split into prefixes, e.g. "22021000" gives GeneroItem
                                ' "22", Capitulo "2202" and Item "1000". Without an ncm, all three
                                ' elements are left out. With a 4-character code, Capitulo and
                                ' Item both become the full code.
                                If Not (ProdutoItem.ncm Is Nothing) Then
                                    XmlDadosBasicos = XmlDadosBasicos & "<GeneroItem>" & EscapaXml(Left(ProdutoItem.ncm.ToString.Trim, 2)) & "</GeneroItem>"
                                    XmlDadosBasicos = XmlDadosBasicos & "<Capitulo>" & EscapaXml(Left(ProdutoItem.ncm.ToString.Trim, 4)) & "</Capitulo>"
                                    XmlDadosBasicos = XmlDadosBasicos & "<Item>" & EscapaXml(Right(ProdutoItem.ncm.ToString.Trim, 4)) & "</Item>"
                                End If
                                ' These values, the two ledger accounts included, are constants
                                ' sent the same way for every product.
                                XmlDadosBasicos = XmlDadosBasicos & "<CodigoServico>0</CodigoServico>"
                                XmlDadosBasicos = XmlDadosBasicos & "<ContaContabil>504</ContaContabil>"
                                XmlDadosBasicos = XmlDadosBasicos & "<ContaContabilEntradas>585</ContaContabilEntradas>"
                                XmlDadosBasicos = XmlDadosBasicos & "<EX_IPI></EX_IPI>"
                                XmlDadosBasicos = XmlDadosBasicos & "<IndicadorPropriedade>0</IndicadorPropriedade>"
                                XmlDadosBasicos = XmlDadosBasicos & "<CnpjCpfPropriedade></CnpjCpfPropriedade>"
                                XmlDadosBasicos = XmlDadosBasicos & "<ProdutoReferencialSPED></ProdutoReferencialSPED>"
                                XmlDadosBasicos = XmlDadosBasicos & "<flagCombustivel>N</flagCombustivel>"
                                XmlDadosBasicos = XmlDadosBasicos & "<FormulacaoDireta>N</FormulacaoDireta>"
                                ' A status equal to "0" marks the product as deactivated ("S").
                                ' Any other value sends "N".
                                XmlDadosBasicos += "<Desativado>" & IIf(ProdutoItem.status = "0", "S", "N") & "</Desativado>"
                                ' The GTIN also serves as the SPED registry product code. The tax
                                ' update depends on this when it looks products up by code.
                                XmlDadosBasicos = XmlDadosBasicos & "<ProdutoRegistroSped>" & EscapaXml(GTIN.Trim) & "</ProdutoRegistroSped>"
                                XmlDadosBasicos = XmlDadosBasicos & "<NaoSincBuffer>N</NaoSincBuffer>"
                                XmlDadosBasicos = XmlDadosBasicos & "</DadosBasicos>"
                                XmlDadosBasicos = XmlDadosBasicos & "</InclusaoProduto>"

                                'Cria e/ou Atualiza o Produto na Base do SPED para o Flex, porém no Database Mater
                                Try
                                    'webservice para inclusão do produto
                                    If objTORROREXProdutoWS.IncluirProduto(BaseSPEDComandando.Replace("[", "").Replace("]", ""), CaixaEntradaMandatoria, CodigoAcessoWs, XmlDadosBasicos, Tipo, DetalheTipo, MsgXML) = False Then
                                        ' The response is read from Tipo and DetalheTipo after the
                                        ' call. A False result throws with Tipo as its message.
                                        ' The Catch below logs it and returns False, which
                                        ' abandons the remaining products and databases.
                                        Throw New System.Exception(Tipo)
                                    Else
                                        ' A blank Tipo means success. A non-blank Tipo with a True
                                        ' result is treated as a rejection of this one product.
                                        If Tipo.Trim.Length = 0 Then
                                            If DetalheTipo.ToString.Length > 0 Then
                                                XMLprodutoConsultado = New XmlDocument()
                                                ProdutoReferencialSPED = String.Empty

                                                ' DetalheTipo must be well-formed XML. If the
                                                ' ProdutoReferencialSPED node is missing,
                                                ' SelectSingleNode returns Nothing, InnerText
                                                ' throws, and the run ends through the Catch with
                                                ' False.
                                                XMLprodutoConsultado.LoadXml(DetalheTipo)
                                                ProdutoReferencialSPED = XMLprodutoConsultado.SelectSingleNode("/ConsultaProduto/Produto/DadosBasicos/ProdutoReferencialSPED").InnerText()
                                            End If

                                            ' The log names the database from the matching table
                                            ' row, together with the referential code read from
                                            ' the response.
                                            Funcoes.GravaLogOperacao("", "", "Inclusão/alteração pelo WebService para o Produto BlueSoft GTIN: " & ProdutoItem.gtinPrincipal & " [ProdutoKey: " & ProdutoItem.produtoKey.ToString() & "] no Database " & TabelaBasesSPED.Rows(iDB).Item("NomeDatabaseSPED").ToString.Trim & " realizada com sucesso. ProdutoReferencialSPED = [" & ProdutoReferencialSPED & "]", ArquivoLogOperacao)
                                        Else
                                            ' The log records the full XML that was sent, so the
                                            ' rejected payload can be checked.
                                            Funcoes.GravaLogOperacao("", "", "Erro no WebService ao Incluir o Produto BlueSoft GTIN: " & ProdutoItem.gtinPrincipal & " [ProdutoKey: " & ProdutoItem.produtoKey.ToString() & "]. Resposta do WebService: " & Tipo & ". XmlDadosBasicosProduto = " & XmlDadosBasicos, ArquivoLogOperacao)
                                            ' This moves to the next product in the innermost For
                                            ' Each. The database loop is not left.
                                            Continue For
                                        End If
                                    End If
                                Catch EX As Exception
                                    ' Tipo may be empty here when the error did not come from the
                                    ' service response.
                                    Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Código de Produto BlueSoft GTIN: " & ProdutoItem.gtinPrincipal & " [ProdutoKey: " & ProdutoItem.produtoKey.ToString() & "] por meio do WS : " & Tipo, ArquivoLogOperacao)
                                    ' One failing product stops the whole import. Products already
                                    ' sent stay registered.
                                    Return False
                                End Try
                            End If

                        Next
                    End If
                Next

            End If

            Console.WriteLine(vbNewLine & "========= Fim do Processamento dos Produtos BlueSoft ============")
            Funcoes.GravaLogOperacao("", "", "========= Fim do Processamento dos Produtos BlueSoft ============", ArquivoLogOperacao)

            Return True
        Catch EX As Exception
            ' Failures outside the per-product block end up here, such as an error from the
            ' listing call, and are logged to CaixaEntradaBaseRelacionaProduto.
            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro no Processamento dos Produtos BlueSoft: " & EX.Message, ArquivoLogOperacao)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns False and logs the reason for a missing or empty gtinPrincipal or descricao. Both
    ''' sync methods use it as a gate before anything is sent.
    ''' </summary>
    Private Function Consistencias(Produto As Produto, TipoServico As TipoServico) As Boolean
        Dim TextoAux As String
        ' ConsultaProduto gives the consult label. Any other TipoServico value gives the update
        ' label. The tax update also passes ConsultaProduto, so its logs carry the consult label.
        TextoAux = "[Serviço: " & IIf(TipoServico = BlueSoftUtilidades.TipoServico.ConsultaProduto, "Consultar para incluir/atualizar no e-Malote", "Atualizar na BlueSoft") & "]"

        'Verifica se o Produto tem GTIN (código de barras), pois é o identificador único do produto
        If Produto.gtinPrincipal Is Nothing Then
            ' Nothing and an empty string are checked apart so that the log can tell an absent tag
            ' from an empty one. A GTIN made only of spaces passes.
            Funcoes.GravaLogOperacao("", "", "Erro: Produto BlueSoft [ProdutoKey: " & Produto.produtoKey.ToString() & "] sem a tag gtinPrincipal. " & TextoAux, ArquivoLogOperacao)
            Return False
        ElseIf Produto.gtinPrincipal = String.Empty Then
            Funcoes.GravaLogOperacao("", "", "Erro: Produto BlueSoft " & Produto.produtoKey.ToString() & " com gtinPrincipal vazio. " & TextoAux, ArquivoLogOperacao)
            Return False
        End If

        'Verifica se o Produto tem descrição
        If Produto.descricao Is Nothing Then
            Funcoes.GravaLogOperacao("", "", "Produto BlueSoft " & Produto.produtoKey.ToString() & " com descricao vazio. " & TextoAux, ArquivoLogOperacao)
            Return False
        ElseIf Produto.descricao.ToString.Length = 0 Then
            Funcoes.GravaLogOperacao("", "", "Produto BlueSoft " & Produto.produtoKey.ToString() & " com descricao vazio. " & TextoAux, ArquivoLogOperacao)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' SecurityElement.Escape turns &lt;, &gt;, &amp;, " and ' into entities so that text cannot
    ''' break the XML. A Nothing input gives Nothing, which VB concatenation treats as empty.
    ''' </summary>
    Private Function EscapaXml(Valor As String) As String
        Return System.Security.SecurityElement.Escape(Valor)
    End Function

    ''' <summary>
    ''' Reads the federal tax rows for the codes in ListaTeste and adds each product's state rows.
    ''' Each result is merged into a copy of the API record and sent. The method returns False at
    ''' the first failed validation, failed update or exception, and the connection is closed on
    ''' every path.
    ''' </summary>
    Function AtualizaImpostosProdutosEmaloteParaBlueSoft(DataUltimaExecucaoImpostos As String) As Boolean
        Try
            Console.WriteLine(vbNewLine & "Iniciando a Atualização de Impostos dos Produtos incluídos/alterados a partir de " & DataUltimaExecucaoImpostos & " no E-Malote")
            Funcoes.GravaLogOperacao("", "", "Iniciando a Atualização de Impostos dos Produtos incluídos/alterados a partir de " & DataUltimaExecucaoImpostos & " no E-Malote", ArquivoLogOperacao)

            ' These are filled by RecuperaFlagsTributarias. AtivoImobilizado goes into the
            ' state-tax filter below.
            Dim NatDaReceitaEntrada As String = ""
            Dim AtivoImobilizado As String = ""
            Dim IndIPI As String = ""
            Dim ContaContabil As String = ""
            Dim ContaContabilEntradas As String = ""
            Dim IndAtivProd As String = ""
            Dim CodigoPerfil As String = ""
            Dim CBenef As String = ""
            Dim CSOSN As String = ""
            Dim CEST As String = ""

            'Le as Flags de Parametrizações para produto mandatória
            'Verifica se existe alguma flag de imposto
            Call Funcoes.RecuperaFlagsTributarias(ConnectionStringCentralizador, CaixaEntradaMandatoria, NatDaReceitaEntrada, AtivoImobilizado, IndIPI, CaixaEntradaBaseRelacionaProduto, ContaContabil, ContaContabilEntradas, IndAtivProd, CodigoPerfil, CBenef, CSOSN, True, CEST)

            ' Both commands are bound to DB again before use, since they are class fields.
            cmd.Connection = DB
            cmd2.Connection = DB

            ' A ConnectionString can only be set while the connection is closed. The Finally block
            ' closes DB after each run, so the next run starts closed.
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Aliases keep their table prefix, so the reader looks up names such as "p.produto".
            ' Lookups written with different case, like RS("p.Produto"), still resolve because the
            ' reader falls back to a case-insensitive name match.
            SQL = "select "
            SQL = SQL & "p.produto as 'p.produto', "
            SQL = SQL & "p.CB as 'p.CB', "
            SQL = SQL & "p.descricao as 'p.descricao', "
            SQL = SQL & "p.descricaoFiscal as 'p.descricaoFiscal', "
            SQL = SQL & "p.UnidadeEstoque as 'p.UnidadeEstoque', "
            SQL = SQL & "p.CnpjCpfPropriedade as 'p.CnpjCpfPropriedade', "
            SQL = SQL & "p.cb as 'p.cb', "
            SQL = SQL & "p.capitulo as 'p.capitulo', "
            SQL = SQL & "p.item as 'p.item', "
            ' isnull turns a NULL into 0, so Convert.ToDecimal below receives "0" instead of an
            ' empty string.
            SQL = SQL & "isnull(p.OrigemMercadoria,0) as 'p.OrigemMercadoria', "
            'imposto federal
            SQL = SQL & "isnull(f.LRealCofinsAliq,0) as 'f.LRealCofinsAliq', "
            SQL = SQL & "f.CSTPis as 'f.CSTPis', "
            SQL = SQL & "isnull(f.LPresPisAliq,0) as 'f.LPresPisAliq', "
            SQL = SQL & "isnull(f.LPresCofinsAliq,0) as 'f.LPresCofinsAliq', "
            SQL = SQL & "isnull(f.LRealPisAliq,0) as 'f.LRealPisAliq', "
            SQL = SQL & "isnull(f.LRealCofinsAliqSaida,0) as 'f.LRealCofinsAliqSaida', "
            SQL = SQL & "f.CSTPisSaida as 'f.CSTPisSaida', "
            SQL = SQL & "isnull(f.LRealPisAliqSaida,0) as 'f.LRealPisAliqSaida', "
            SQL = SQL & "f.CSTPisSaidaLP as 'f.CSTPisSaidaLP', "
            SQL = SQL & "f.CSTPisLP as 'f.CSTPisLP', "
            SQL = SQL & "f.NatRecPIS as 'f.NatRecPIS' "
            ' NOLOCK lets the query read rows that are not yet committed.
            SQL = SQL & "from Produtos p with (NOLOCK) "
            SQL = SQL & "inner join ProdutosFederal f "
            SQL = SQL & "on p.cnpjcpfMandatorio	= f.cnpjcpfMandatorio "
            SQL = SQL & "and p.Produto = f.Produto "
            SQL = SQL & "where "
            ' Only the federal row whose validity window contains the server's current date is
            ' returned.
            SQL = SQL & " GETDATE() between f.VigenciaInicio AND f.VigenciaFinal "
            SQL = SQL & " and p.produto in ("

            Dim ProdutoItem As String

            ' Parameters left over from an earlier run are cleared, since OleDb placeholders are
            ' positional and must match the "?" marks in order.
            cmd.Parameters.Clear()
            ' Three codes produce "in (?,?,?," here. Left then drops the trailing comma, and ")"
            ' closes the list.
            For Each ProdutoItem In ListaTeste
                SQL = SQL & "?,"
                cmd.Parameters.AddWithValue("?", ProdutoItem.ToString)
            Next

            SQL = Left(SQL, SQL.Length - 1)
            SQL = SQL & ")"

            cmd.CommandText = SQL
            ' This reader stays open for the whole product loop while cmd2 runs nested queries.
            RS = cmd.ExecuteReader()

            'imposto federal
            Do While RS.Read
                ' The SPED product code is the key used for the API lookup and the state query.
                Dim codigoProduto As String = RS("p.Produto").ToString.Trim
                Dim GTIN As String = RS("p.CB").ToString.Trim
                Funcoes.GravaLogOperacao("", "", "Atualizando informações dos impostos do Produto " & codigoProduto & " na API da BlueSoft", ArquivoLogOperacao)
                'Verificar se o Produto existe na API BlueSoft
                Dim FindProdutoBlueSoft = New ConsultarProduto()
                ' The lookup uses the product code as the GTIN. This matches the import, which
                ' sends the GTIN as Produto.
                Dim ProdutoBlueSoft = FindProdutoBlueSoft.PorGTIN(codigoProduto, APIKey, TipoAmbiente)
                ' A product missing from the API is logged and skipped. The run continues.
                If ProdutoBlueSoft Is Nothing Then
                    Funcoes.GravaLogOperacao("", "", "Produto BlueSoft " & codigoProduto & " não encontrado na API!", ArquivoLogOperacao)
                    Continue Do
                End If

                ' The update object copies the API's current values so that they are sent back
                ' unchanged. Descriptions are cut to 60, 20 and 60 characters.
                Dim ProdutoParaAtualizar = New Produto
                ProdutoParaAtualizar.produtoKey = ProdutoBlueSoft.produtoKey
                ProdutoParaAtualizar.altura = ProdutoBlueSoft.altura
                ProdutoParaAtualizar.comprimento = ProdutoBlueSoft.comprimento
                ProdutoParaAtualizar.descricao = Left(ProdutoBlueSoft.descricao, 60).Trim
                ProdutoParaAtualizar.descricaoCupom = Left(ProdutoBlueSoft.descricaoCupom, 20).Trim
                ProdutoParaAtualizar.descricaoGondola = Left(ProdutoBlueSoft.descricaoGondola, 60).Trim
                ProdutoParaAtualizar.embalagemKey = ProdutoBlueSoft.embalagemKey
                ProdutoParaAtualizar.gtinPrincipal = ProdutoBlueSoft.gtinPrincipal
                ProdutoParaAtualizar.largura = ProdutoBlueSoft.largura
                ' The NCM is rebuilt from SPED, e.g. capitulo "2202" plus item "1000" gives
                ' "22021000", which reverses the split made on import.
                ProdutoParaAtualizar.ncm = RS("p.capitulo").ToString.Trim & RS("p.item").ToString.Trim
                ProdutoParaAtualizar.pedidoMaximo = ProdutoBlueSoft.pedidoMaximo
                ProdutoParaAtualizar.pedidoMinimo = ProdutoBlueSoft.pedidoMinimo
                ProdutoParaAtualizar.pesoBruto = ProdutoBlueSoft.pesoBruto
                ProdutoParaAtualizar.pesoLiquido = ProdutoBlueSoft.pesoLiquido
                ProdutoParaAtualizar.pontoPedido = ProdutoBlueSoft.pontoPedido
                ProdutoParaAtualizar.quebraMargem = ProdutoBlueSoft.quebraMargem
                ProdutoParaAtualizar.subGrupoProduto = ProdutoBlueSoft.subGrupoProduto
                ProdutoParaAtualizar.subGrupoProdutoKey = ProdutoBlueSoft.subGrupoProdutoKey
                ProdutoParaAtualizar.valorMargem = ProdutoBlueSoft.valorMargem

                'ATUALIZA ABA "IMPOSTOS" DO CADASTRO DE PRODUTOS DA BLUESOFT
                'REGIME ANTIGO (LUCRO PRESUMIDO) - Pis/Confins Cumulativo
                ProdutoParaAtualizar.pisCofinsEntradaCumulativo = New Piscofinsentradacumulativo
                ' Cumulative entry keeps the API's PIS and COFINS rates. Only its CST is taken
                ' from CSTPisLP.
                ProdutoParaAtualizar.pisCofinsEntradaCumulativo.cofinsAliquota = ProdutoBlueSoft.pisCofinsEntradaCumulativo.cofinsAliquota
                ProdutoParaAtualizar.pisCofinsEntradaCumulativo.cst = RS("f.CSTPisLP").ToString.Trim
                ProdutoParaAtualizar.pisCofinsEntradaCumulativo.pisAliquota = ProdutoBlueSoft.pisCofinsEntradaCumulativo.pisAliquota
                'REGIME NOVO (LUCRO REAL) - Pis/Confins Não-Cumulativo
                ProdutoParaAtualizar.pisCofinsEntradaNaoCumulativo = New Piscofinsentradanaocumulativo
                ' The rates are converted back from their text form. This works because isnull in
                ' the query keeps them from being empty.
                ProdutoParaAtualizar.pisCofinsEntradaNaoCumulativo.cofinsAliquota = Convert.ToDecimal(RS("f.LRealCofinsAliq").ToString.Trim)
                ProdutoParaAtualizar.pisCofinsEntradaNaoCumulativo.cst = RS("f.CSTPis").ToString.Trim
                ProdutoParaAtualizar.pisCofinsEntradaNaoCumulativo.pisAliquota = Convert.ToDecimal(RS("f.LRealPisAliq").ToString.Trim)
                'PIS/COFINS SAÍDA (REGIME ANTIGO)
                ProdutoParaAtualizar.pisCofinsSaidaCumulativo = New Piscofinssaidacumulativo
                ' Cumulative exit rates come from the LPres columns. The non-cumulative ones below
                ' come from the LReal exit columns.
                ProdutoParaAtualizar.pisCofinsSaidaCumulativo.cofinsAliquota = Convert.ToDecimal(RS("f.LPresCofinsAliq").ToString.Trim)
                ProdutoParaAtualizar.pisCofinsSaidaCumulativo.cst = RS("f.CSTPisSaidaLP").ToString.Trim
                ProdutoParaAtualizar.pisCofinsSaidaCumulativo.pisAliquota = Convert.ToDecimal(RS("f.LPresPisAliq").ToString.Trim)
                'PIS/COFINS SAÍDA (REGIME NOVO)
                ProdutoParaAtualizar.pisCofinsSaidaNaoCumulativo = New Piscofinssaidanaocumulativo
                ProdutoParaAtualizar.pisCofinsSaidaNaoCumulativo.cofinsAliquota = Convert.ToDecimal(RS("f.LRealCofinsAliqSaida").ToString.Trim)
                ProdutoParaAtualizar.pisCofinsSaidaNaoCumulativo.cst = RS("f.CSTPisSaida").ToString.Trim
                ' The name differs in case from the alias "f.LRealPisAliqSaida". It resolves
                ' through the reader's case-insensitive fallback.
                ProdutoParaAtualizar.pisCofinsSaidaNaoCumulativo.pisAliquota = Convert.ToDecimal(RS("f.LRealPISAliqSaida").ToString.Trim)

                'Trata-se de variável duplicada com informação divergente
                '    'ou seja, o objeto retorna apenas um Caminho de lista. Variável escalar.
                '    'retornado no objeto -> <string prop="natureza_receita_id">49</string>
                '    'informação no banco de dados verificado -> 999
                If RS("f.NatRecPIS").ToString.Trim().Length > 0 Then
                    ' tributacaoFederal is set only when NatRecPIS has a value. It then holds a
                    ' single entry paired with the exit CST. Otherwise it is left unset on the
                    ' object that is sent.
                    ProdutoParaAtualizar.tributacaoFederal = New Tributacaofederal
                    ProdutoParaAtualizar.tributacaoFederal.tiposDeReceitasNaoTributadas = New List(Of Tiposdereceitasnaotributada)

                    Dim AddtiposDeReceitasNaoTributadas = New Tiposdereceitasnaotributada
                    AddtiposDeReceitasNaoTributadas.codigoDaReceita = RS("f.NatRecPIS").ToString.Trim
                    AddtiposDeReceitasNaoTributadas.cstPisCofins = RS("f.CSTPisSaida").ToString.Trim
                    ProdutoParaAtualizar.tributacaoFederal.tiposDeReceitasNaoTributadas.Add(AddtiposDeReceitasNaoTributadas)
                End If

                'Le dados do ICMS (tributação estadmal)
                SQL = "select "
                SQL = SQL & "s.cest as 's.cest', "
                SQL = SQL & "s.UF as 's.UF', "
                SQL = SQL & "isnull(s.ICMSAliqOpeInt,0) as 's.ICMSAliqOpeInt', "
                SQL = SQL & "isnull(s.ICMSAliqOpeIntVar,0) as 's.ICMSAliqOpeIntVar', "
                SQL = SQL & "isnull(s.ICMSAliqOpeIntAtc,0) as 's.ICMSAliqOpeIntAtc', "
                SQL = SQL & "isnull(s.SaidaICMSAliq,0) as 's.SaidaICMSAliq', "
                SQL = SQL & "isnull(s.ICMSAliqOpeIntFCPVar,0) as 's.ICMSAliqOpeIntFCPVar', "
                SQL = SQL & "isnull(s.ICMSAliqOpeIntFCPAtc,0) as 's.ICMSAliqOpeIntFCPAtc', "
                SQL = SQL & "isnull(s.ICMSAliqOpeIntFCP,0) as 's.ICMSAliqOpeIntFCP', "
                SQL = SQL & "isnull(s.SaidaICMSAliqFCP,0) as 's.SaidaICMSAliqFCP', "
                SQL = SQL & "s.CST as 's.CST', "
                SQL = SQL & "s.CSTInd as 's.CSTInd', "
                SQL = SQL & "s.CSTVar as 's.CSTVar', "
                SQL = SQL & "s.SaidaCST as 's.SaidaCST', "
                SQL = SQL & "s.LeiICMSOpetIntFCP as 's.LeiICMSOpetIntFCP', "
                SQL = SQL & "s.LeiICMSOpetIntFCPVar as 's.LeiICMSOpetIntFCPVar', "
                SQL = SQL & "s.LeiICMSOpetIntFCPAtc as 's.LeiICMSOpetIntFCPAtc', "
                SQL = SQL & "s.SaidaLeiICMSFCP as 's.SaidaLeiICMSFCP', "
                SQL = SQL & "isnull(s.SaidaICMSAliqReducao,0) as 's.SaidaICMSAliqReducao', "
                SQL = SQL & "isnull(s.ICMSReducOpeInt,0) as 's.ICMSReducOpeInt', "
                SQL = SQL & "isnull(s.ICMSReducOpeIntVar,0) as 's.ICMSReducOpeIntVar', "
                SQL = SQL & "isnull(s.ICMSReducOpeIntAtc,0) as 's.ICMSReducOpeIntAtc', "
                SQL = SQL & "isnull(s.ICMSReducOpeInterEst,0) as 's.ICMSReducOpeInterEst', "
                SQL = SQL & "isnull(s.SaidaICMSAliqECF,0) as 's.SaidaICMSAliqECF', "
                SQL = SQL & "s.SaidaCSTECF as 's.SaidaCSTECF', "
                SQL = SQL & "isnull(s.SaidaICMSAliqConsFinalReducao,0) as 's.SaidaICMSAliqConsFinalReducao', "
                SQL = SQL & "isnull(s.IVAOpeInt,0) as 's.IVAOpeInt', "
                SQL = SQL & "isnull(s.IVAAjustadoImp,0) as 's.IVAAjustadoImp', "
                SQL = SQL & "isnull(s.IVAOpeIntVar,0) as 's.IVAOpeIntVar', "
                SQL = SQL & "isnull(s.IVAAjustadoVar,0) as 's.IVAAjustadoVar', "
                SQL = SQL & "isnull(s.IVAAjustadoImpVar,0) as 's.IVAAjustadoImpVar', "
                SQL = SQL & "isnull(s.IVAOpeIntAtc,0) as 's.IVAOpeIntAtc', "
                SQL = SQL & "isnull(s.IVAAjustadoAtc,0) as 's.IVAAjustadoAtc', "
                SQL = SQL & "isnull(s.IVAAjustadoImpAtc,0) as 's.IVAAjustadoImpAtc', "
                SQL = SQL & "isnull(s.IVAAjustado,0) as 's.IVAAjustado', "
                SQL = SQL & "isnull(s.ICMSValorPautaOpeInt,0) as 's.ICMSValorPautaOpeInt', "
                SQL = SQL & "isnull(s.ICMSValorPautaOpeIntVar,0) as 's.ICMSValorPautaOpeIntVar', "
                SQL = SQL & "isnull(s.ICMSValorPautaOpeIntAtc,0) as 's.ICMSValorPautaOpeIntAtc', "
                SQL = SQL & "isnull(s.ICMSAliqEfetiva,0) as 's.ICMSAliqEfetiva' "
                SQL = SQL & "from ProdutosSefaz s with (NOLOCK) "
                SQL = SQL & "where "
                ' AtivoImobilizado is inserted into the SQL text as it stands, so it must already
                ' be valid SQL in this position. The product code is bound as a parameter instead.
                SQL = SQL & " s.IndAtivProd = " & AtivoImobilizado
                SQL = SQL & " and GETDATE() between s.VigenciaInicio AND s.VigenciaFinal "
                SQL = SQL & " and s.produto = ?"
                ' A second command is used so the open RS reader on cmd is left undisturbed.
                cmd2.CommandText = SQL
                cmd2.Parameters.Clear()
                cmd2.Parameters.AddWithValue("?", codigoProduto)
                RsEstadual = cmd2.ExecuteReader()

                'Ao contrário do Tributação Federal, lista automaticamente e sem restrição, com indexador, no objeto de Tributação Estadual
                ProdutoParaAtualizar.tributacaoEstadual = New List(Of Tributacaoestadual)

                'TRIBUTAÇÃO ESTADUAL - Envia um array com as informações estaduais
                Do While RsEstadual.Read
                    ' Dots are removed from the CEST, e.g. "17.001.00" becomes "1700100". When
                    ' several rows carry one, the last row read wins.
                    If RsEstadual("s.cest").ToString.Trim.Replace(".", String.Empty).Length > 0 Then ProdutoParaAtualizar.cest = RsEstadual("s.cest").ToString.Trim.Replace(".", String.Empty)

                    Dim etapaUnidadeFederativa = New Tributacaoestadual
                    etapaUnidadeFederativa.uf = RsEstadual("s.UF").ToString.Trim

                    'Verifica todos os estados listados com o estado levantado em Produtossefaz para atualizar o cadastro
                    Dim IndexContadorDeUnidadeFederativa As Tributacaoestadual = ProdutoBlueSoft.tributacaoEstadual.FindLast(Function(p) p.uf = etapaUnidadeFederativa.uf)
                    If IndexContadorDeUnidadeFederativa Is Nothing Then
                        'Não existe o Estado de origem para a atualização automática pelo services
                        Funcoes.GravaLogOperacao("", "", "Produto BlueSoft " & codigoProduto & " não possui tributação estadual definida na API para a UF [" & etapaUnidadeFederativa.uf & "]", ArquivoLogOperacao)
                    End If

                    ' The internal rate comes from the effective ICMS rate, and the ICMS-ST base
                    ' comes from the pauta value.
                    etapaUnidadeFederativa.aliquotaInterna = Convert.ToDecimal(RsEstadual("s.ICMSAliqEfetiva").ToString.Trim)
                    etapaUnidadeFederativa.baseIcmr = Convert.ToDecimal(RsEstadual("s.ICMSValorPautaOpeInt").ToString.Trim)

                    'ICMS DE ENTRADA
                    etapaUnidadeFederativa.icmsDeEntrada = New Icmsdeentrada
                    ' Entry ICMS takes the internal-operation rate and reduction, with CSTInd as
                    ' its CST.
                    etapaUnidadeFederativa.icmsDeEntrada.aliquota = Convert.ToDecimal(RsEstadual("s.ICMSAliqOpeInt").ToString.Trim)
                    etapaUnidadeFederativa.icmsDeEntrada.cst = RsEstadual("s.CSTInd").ToString.Trim
                    etapaUnidadeFederativa.icmsDeEntrada.reducao = Convert.ToDecimal(RsEstadual("s.ICMSReducOpeInt").ToString.Trim)

                    'ICMS DE ENTRADA ENTRE LOJAS
                    etapaUnidadeFederativa.icmsDeEntradaEntreLojas = New Icmsdeentradaentrelojas
                    ' Entry between stores reuses the SPED exit rate, exit CST and exit reduction.
                    etapaUnidadeFederativa.icmsDeEntradaEntreLojas.aliquota = Convert.ToDecimal(RsEstadual("s.SaidaICMSAliq").ToString.Trim)
                    etapaUnidadeFederativa.icmsDeEntradaEntreLojas.cst = RsEstadual("s.SaidaCST").ToString.Trim
                    etapaUnidadeFederativa.icmsDeEntradaEntreLojas.reducao = Convert.ToDecimal(RsEstadual("s.SaidaICMSAliqReducao").ToString.Trim)

                    'ICMS DE SAÍDA PARA CLIENTE FINAL
                    etapaUnidadeFederativa.icmsDeSaidaClienteFinal = New Icmsdesaidaclientefinal
                    'verifica se a origem é o estado de MG ainda que indevidamente, e passa as informações de forma específica para fins de enquadramento junto à SEF/MG
                    'ICMS DE SAÍDA PARA FINS DE CONSUMIDOR FINAL (5102 - contribuinte, 5405 - ST destinado tbm ao cliente final) - MG
                    If Convert.ToDecimal(RsEstadual("s.SaidaICMSAliqECF").ToString.Trim) = Convert.ToDecimal(4.5) Then
                        ' This branch is tested first. An ECF rate of exactly 4.5 (4.50 compares
                        ' equal) forces CST "00" with no reduction, even when the CSTs would match
                        ' the next branch.
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.aliquota = Convert.ToDecimal(4.5)
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.cst = "00"
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.reducao = 0

                        'ICMS DE SAÍDA PARA FINS DE CONSUMIDOR FINAL (5102 - contribuinte, 5405 - ST destinado tbm ao cliente final)
                    ElseIf RsEstadual("s.SaidaCST").ToString.Trim = "20" And RsEstadual("s.SaidaCSTECF").ToString.Trim = "40" Then
                        ' An exit CST of "20" together with an ECF CST of "40" sends a zero rate
                        ' under CST "40". VB's And evaluates both reads, which is harmless here.
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.aliquota = 0
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.cst = "40"
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.reducao = 0
                    Else
                        ' Otherwise the exit rate and exit CST apply, with the consumer-specific
                        ' reduction.
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.aliquota = Convert.ToDecimal(RsEstadual("s.SaidaICMSAliq").ToString.Trim)
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.cst = RsEstadual("s.SaidaCST").ToString.Trim
                        etapaUnidadeFederativa.icmsDeSaidaClienteFinal.reducao = Convert.ToDecimal(RsEstadual("s.SaidaICMSAliqConsFinalReducao").ToString.Trim)
                    End If

                    'ICMS DE SAÍDA PARA CLIENTE REVENDA
                    etapaUnidadeFederativa.icmsDeSaidaClienteRevenda = New Icmsdesaidaclienterevenda
                    ' The resale and transfer blocks repeat the same exit rate, CST and reduction.
                    etapaUnidadeFederativa.icmsDeSaidaClienteRevenda.aliquota = Convert.ToDecimal(RsEstadual("s.SaidaICMSAliq").ToString.Trim)
                    etapaUnidadeFederativa.icmsDeSaidaClienteRevenda.cst = RsEstadual("s.SaidaCST").ToString.Trim
                    etapaUnidadeFederativa.icmsDeSaidaClienteRevenda.reducao = Convert.ToDecimal(RsEstadual("s.SaidaICMSAliqReducao").ToString.Trim)

                    'ICMS DE SAÍDA PARA CLIENTE TRANSFERÊNCIA
                    etapaUnidadeFederativa.icmsDeSaidaClienteTransferencia = New Icmsdesaidaclientetransferencia
                    etapaUnidadeFederativa.icmsDeSaidaClienteTransferencia.aliquota = Convert.ToDecimal(RsEstadual("s.SaidaICMSAliq").ToString.Trim)
                    etapaUnidadeFederativa.icmsDeSaidaClienteTransferencia.cst = RsEstadual("s.SaidaCST").ToString.Trim
                    etapaUnidadeFederativa.icmsDeSaidaClienteTransferencia.reducao = Convert.ToDecimal(RsEstadual("s.SaidaICMSAliqReducao").ToString.Trim)

                    'Informação de ST
                    etapaUnidadeFederativa.ivaSt = Convert.ToDecimal(RsEstadual("s.IVAOpeInt").ToString.Trim)

                    'inclui o Estado (UF) atual à lista de Estados
                    ProdutoParaAtualizar.tributacaoEstadual.Add(etapaUnidadeFederativa)
                Loop
                ' The inner reader must be closed before the next RS.Read, because cmd2 runs again
                ' for the next product.
                RsEstadual.Close()
                'END TRIBUTAÇÃO ESTADUAL-----------------------------------

                'Se houver tributação para atualização, prossegui com a atualização
                If ProdutoParaAtualizar.tributacaoEstadual.Count <> 0 Then
                    'Validação de confimidade de dados corrigido para o retorno apenas do ProdutoParaAtualizar, quando levantado
                    If Consistencias(ProdutoParaAtualizar, BlueSoftUtilidades.TipoServico.ConsultaProduto) = False Then
                        ' Failing validation here ends the whole run with False. Products with no
                        ' state rows are never validated or sent.
                        Return False
                    End If

                    'Atualizar o Produto na API BlueSoft
                    Dim ProdutoBlueSoftAtualizado = New AtualizarProduto()
                    ' A failed update stops the remaining products. Updates already made stay in
                    ' place.
                    If ProdutoBlueSoftAtualizado.PorProdutoKey(APIKey, ProdutoParaAtualizar, TipoAmbiente) = False Then
                        Return False
                    Else
                        Funcoes.GravaLogOperacao("", "", "Atualização das informações dos impostos do Produto " & codigoProduto & " na API da BlueSoft realizada com sucesso.", ArquivoLogOperacao)
                    End If
                End If
            Loop

            ' This is reached only after every federal row has been processed without an early
            ' return.
            RS.Close()

            Console.WriteLine(vbNewLine & "========= Fim da Atualização de Impostos dos Produtos BlueSoft ============")
            Funcoes.GravaLogOperacao("", "", "========= Fim da Atualização de Impostos dos Produtos BlueSoft ============", ArquivoLogOperacao)

            Return True
        Catch EX As Exception
            ' Conversion errors, a failing query or an API exception all end up here with False.
            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro na Atualização de Impostos do Produto na API BlueSoft: " & EX.Message, ArquivoLogOperacao)
            Return False
        Finally
            ' The connection is closed on every path, early returns included, which also ends any
            ' reader left open on it.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Function

End Class
