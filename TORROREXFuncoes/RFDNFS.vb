''' <summary>
''' The service invoices (NFS-e) of an inbox read from the XML files of the prefectures'
''' systems (GINFES / ABRASF layout: CompNfse/Nfse/InfNfse, cancellations in NfseCancelamento)
''' and kept in table RFDNFS. An invoice counts for the inbox when its CNPJ is the provider's
''' (TipoOperacao "1", service rendered) or the taker's ("0", service taken); the others are
''' ignored and counted.
''' </summary>
Public Class RFDNFS

    Private ConnectionStringDB2 As String = ""
    Private ConnectionStringDB As String = ""
    Private ConnectionStringSPED As String = ""
    Private CaixaEntrada As String = ""

    ''' <summary>The invoices read by ProcessarArquivosXML, saved by SalvarRegistrosZALSALIXLight.</summary>
    Public TabelaRFDNFS As DataTable

    Public Sub New(ByVal _ConnectionStringDB2 As String, ByVal _ConnectionStringDB As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)
        ConnectionStringDB2 = If(_ConnectionStringDB2, "")
        ConnectionStringDB = If(_ConnectionStringDB, "")
        ConnectionStringSPED = If(_ConnectionStringSPED, "")
        CaixaEntrada = If(_CaixaEntrada, "").Trim
        CriarTabelaImportacaoGINFES()
    End Sub

    ''' <summary>A new, empty TabelaRFDNFS with the columns of RFDNFS.</summary>
    Public Sub CriarTabelaImportacaoGINFES()
        TabelaRFDNFS = New DataTable("RFDNFS")
        For Each Coluna As String In New String() {"CaixaEntrada", "TipoOperacao", "CNPJCPFEmitente", "RazaoSocialEmitente", "InscricaoMunicipalEmitente",
                                                   "CNPJCPFTomador", "RazaoSocialTomador", "CPFCNPJ", "RazaoSocial", "Endereco", "NumeroEndereco",
                                                   "ComplementoEndereco", "Bairro", "Cidade", "UF", "CEP", "NumeroNFe", "Serie", "CodigoVerificacao", "DataEmissao",
                                                   "CodigoMunicipio", "CodigoServico", "Discriminacao", "TributacaoNFe", "OpcaoSimples", "ValorServicos",
                                                   "ValorDeducoes", "ValorPIS", "ValorCOFINS", "ValorINSS", "ValorIR", "ValorCSLL", "BaseCalculo",
                                                   "AliquotaServicos", "ValorISS", "ISSRetido", "ValorCredito", "ValorLiquidoNfse", "StatusNFe", "DataCancelamento", "ArquivoXML"}
            TabelaRFDNFS.Columns.Add(Coluna, GetType(String))
        Next
    End Sub

    Private Shared Function Texto(ByVal No As Xml.XmlNode, ByVal Caminho As String) As String
        If No Is Nothing Then Return ""
        Dim Atual As Xml.XmlNode = No
        For Each Nome As String In Caminho.Split("/"c)
            Atual = Atual.SelectSingleNode(".//*[local-name()='" & Nome & "']")
            If Atual Is Nothing Then Return ""
        Next
        Return Atual.InnerText.Trim
    End Function

    Private Shared Function Documento(ByVal No As Xml.XmlNode, ByVal Parte As String) As String
        Dim CNPJ As String = Texto(No, Parte & "/Cnpj")
        If CNPJ = "" Then CNPJ = Texto(No, Parte & "/Cpf")
        Return CNPJ
    End Function

    ''' <summary>
    ''' Reads every .xml file of the folder into TabelaRFDNFS; QtdeRegistrosIgnorados counts the
    ''' invoices of which the inbox is neither provider nor taker. A cancellation in the file
    ''' marks its invoice (StatusNFe "C", DataCancelamento).
    ''' </summary>
    Public Sub ProcessarArquivosXML(ByVal Pasta As String, ByRef QtdeRegistrosIgnorados As Integer)
        Dim Caixa As String = New String(CaixaEntrada.Where(AddressOf Char.IsDigit).ToArray)
        For Each Arquivo As String In IO.Directory.GetFiles(Pasta, "*.xml")
            Dim XML As New Xml.XmlDocument
            XML.XmlResolver = Nothing
            XML.Load(Arquivo)
            For Each Nota As Xml.XmlNode In XML.SelectNodes("//*[local-name()='InfNfse']")
                Dim Prestador As String = Documento(Nota, "PrestadorServico/IdentificacaoPrestador")
                If Prestador = "" Then Prestador = Documento(Nota, "PrestadorServico")
                Dim Tomador As String = Documento(Nota, "TomadorServico/IdentificacaoTomador")
                Dim Tipo As String
                If Prestador = Caixa And Caixa <> "" Then
                    Tipo = "1"
                ElseIf Tomador = Caixa And Caixa <> "" Then
                    Tipo = "0"
                Else
                    QtdeRegistrosIgnorados += 1
                    Continue For
                End If
                Dim Linha As DataRow = TabelaRFDNFS.NewRow
                Linha("CaixaEntrada") = CaixaEntrada
                Linha("TipoOperacao") = Tipo
                Linha("CNPJCPFEmitente") = Prestador
                Linha("RazaoSocialEmitente") = Texto(Nota, "PrestadorServico/RazaoSocial")
                Linha("InscricaoMunicipalEmitente") = Texto(Nota, "PrestadorServico/InscricaoMunicipal")
                Linha("CNPJCPFTomador") = Tomador
                Linha("RazaoSocialTomador") = Texto(Nota, "TomadorServico/RazaoSocial")
                ' CPFCNPJ, RazaoSocial and the address are the other party's: the taker of a service
                ' rendered, the provider of a service taken (as the NFS-e screen shows them).
                Dim Outro As String = If(Tipo = "1", "TomadorServico", "PrestadorServico")
                Linha("CPFCNPJ") = If(Tipo = "1", Tomador, Prestador)
                Linha("RazaoSocial") = Texto(Nota, Outro & "/RazaoSocial")
                Linha("Endereco") = Texto(Nota, Outro & "/Endereco/Endereco")
                Linha("NumeroEndereco") = Texto(Nota, Outro & "/Endereco/Numero")
                Linha("ComplementoEndereco") = Texto(Nota, Outro & "/Endereco/Complemento")
                Linha("Bairro") = Texto(Nota, Outro & "/Endereco/Bairro")
                Linha("Cidade") = Texto(Nota, Outro & "/Endereco/CodigoMunicipio")
                Linha("UF") = Texto(Nota, Outro & "/Endereco/Uf")
                Linha("CEP") = Texto(Nota, Outro & "/Endereco/Cep")
                Linha("NumeroNFe") = Texto(Nota, "Numero")
                Linha("Serie") = Texto(Nota, "IdentificacaoRps/Serie")
                Linha("CodigoVerificacao") = Texto(Nota, "CodigoVerificacao")
                Linha("DataEmissao") = NFE.DataHora(Texto(Nota, "DataEmissao"))
                Linha("CodigoMunicipio") = Texto(Nota, "Servico/CodigoMunicipio")
                Linha("CodigoServico") = Texto(Nota, "Servico/ItemListaServico")
                Linha("Discriminacao") = Texto(Nota, "Servico/Discriminacao")
                Linha("TributacaoNFe") = Texto(Nota, "NaturezaOperacao")
                Linha("OpcaoSimples") = Texto(Nota, "OptanteSimplesNacional")
                Linha("ValorServicos") = Texto(Nota, "Valores/ValorServicos")
                Linha("ValorDeducoes") = Texto(Nota, "Valores/ValorDeducoes")
                Linha("ValorPIS") = Texto(Nota, "Valores/ValorPis")
                Linha("ValorCOFINS") = Texto(Nota, "Valores/ValorCofins")
                Linha("ValorINSS") = Texto(Nota, "Valores/ValorInss")
                Linha("ValorIR") = Texto(Nota, "Valores/ValorIr")
                Linha("ValorCSLL") = Texto(Nota, "Valores/ValorCsll")
                Linha("BaseCalculo") = Texto(Nota, "Valores/BaseCalculo")
                Linha("AliquotaServicos") = Texto(Nota, "Valores/Aliquota")
                Linha("ValorISS") = Texto(Nota, "Valores/ValorIss")
                ' The layout's IssRetido is 1 (retained) or 2 (not); the table keeps S or N.
                Linha("ISSRetido") = If(Texto(Nota, "Valores/IssRetido") = "1", "S", "N")
                Linha("ValorCredito") = Texto(Nota, "ValorCredito")
                Linha("ValorLiquidoNfse") = Texto(Nota, "Valores/ValorLiquidoNfse")
                Linha("StatusNFe") = "N"
                Linha("DataCancelamento") = ""
                Linha("ArquivoXML") = IO.Path.GetFileName(Arquivo)
                Dim Comp As Xml.XmlNode = Nota.ParentNode
                While Comp IsNot Nothing AndAlso Comp.LocalName <> "CompNfse"
                    Comp = Comp.ParentNode
                End While
                Dim Cancelada As String = Texto(Comp, "NfseCancelamento/DataHora")
                If Cancelada = "" Then Cancelada = Texto(Comp, "NfseCancelamento/DataHoraCancelamento")
                If Cancelada <> "" Then
                    Linha("StatusNFe") = "C"
                    Linha("DataCancelamento") = NFE.DataHora(Cancelada)
                End If
                TabelaRFDNFS.Rows.Add(Linha)
            Next
        Next
    End Sub

    Private Shared Function Numero(ByVal Valor As Object) As Object
        Dim Texto As String = If(Valor, "").ToString.Trim
        If Texto = "" Then Return DBNull.Value
        Return CDec(Val(Texto))
    End Function

    Private Shared Function DataOuNulo(ByVal Valor As Object) As Object
        Dim Texto As String = If(Valor, "").ToString.Trim
        If IsDate(Texto) Then Return CDate(Texto)
        Return DBNull.Value
    End Function

    ''' <summary>Saves the invoices read (replacing each one of the same provider, number and verification code) in RFDNFS.</summary>
    Public Sub SalvarRegistrosZALSALIXLight(ByVal Workstation As String)
        Using Conexao As New OleDb.OleDbConnection(ConnectionStringDB)
            Conexao.Open()
            Dim Transacao As OleDb.OleDbTransaction = Conexao.BeginTransaction
            Try
                For Each Linha As DataRow In TabelaRFDNFS.Rows
                    Using Apaga As New OleDb.OleDbCommand("DELETE FROM RFDNFS WHERE CaixaEntrada = ? AND CNPJCPFEmitente = ? AND NumeroNFe = ? AND CodigoVerificacao = ?", Conexao, Transacao)
                        Apaga.Parameters.AddWithValue("@p0", CaixaEntrada)
                        Apaga.Parameters.AddWithValue("@p1", Linha("CNPJCPFEmitente"))
                        Apaga.Parameters.AddWithValue("@p2", Linha("NumeroNFe"))
                        Apaga.Parameters.AddWithValue("@p3", Linha("CodigoVerificacao"))
                        Apaga.ExecuteNonQuery()
                    End Using
                    Dim Colunas As New List(Of String)
                    Dim Valores As New List(Of Object)
                    For Each Coluna As DataColumn In TabelaRFDNFS.Columns
                        Colunas.Add(Coluna.ColumnName)
                        If Coluna.ColumnName = "CaixaEntrada" Then
                            Valores.Add(CaixaEntrada)
                        ElseIf Coluna.ColumnName.StartsWith("Data") Then
                            Valores.Add(DataOuNulo(Linha(Coluna)))
                        ElseIf Coluna.ColumnName.StartsWith("Valor") Or Coluna.ColumnName = "BaseCalculo" Or Coluna.ColumnName = "AliquotaServicos" Then
                            Valores.Add(Numero(Linha(Coluna)))
                        Else
                            Valores.Add(Linha(Coluna))
                        End If
                    Next
                    Colunas.Add("Microcomputador") : Valores.Add(If(Workstation, ""))
                    Using Insere As New OleDb.OleDbCommand("INSERT INTO RFDNFS (" & String.Join(", ", Colunas) & ", DataHoraGravacao) VALUES (" &
                                                           String.Join(", ", Colunas.Select(Function(c) "?")) & ", GETDATE())", Conexao, Transacao)
                        For i As Integer = 0 To Valores.Count - 1
                            Insere.Parameters.AddWithValue("@p" & i, Valores(i))
                        Next
                        Insere.ExecuteNonQuery()
                    End Using
                Next
                Transacao.Commit()
            Catch
                Transacao.Rollback()
                Throw
            End Try
        End Using
    End Sub

    ''' <summary>The invoices of the inbox of a kind (TipoOperacao "1" rendered, "0" taken) issued between two dates, into DS.</summary>
    Public Sub CarregaNotasRFDNFSParaExportar(ByRef DS As DataSet, ByVal TipoOperacao As String, ByVal DataInicial As String, ByVal DataFinal As String)
        Dim Tabela As DataTable = AcessoBanco.Consultar(ConnectionStringDB,
            "SELECT * FROM RFDNFS WITH (NOLOCK) WHERE CaixaEntrada = ? AND TipoOperacao = ? AND DataEmissao >= ? AND DataEmissao < DATEADD(day, 1, ?)" &
            " ORDER BY DataEmissao, NumeroNFe", CaixaEntrada, If(TipoOperacao, "").Trim, E111.Data(DataInicial), E111.Data(DataFinal))
        If DS.Tables.Contains(Tabela.TableName) Then DS.Tables.Remove(Tabela.TableName)
        DS.Tables.Add(Tabela)
    End Sub

End Class
