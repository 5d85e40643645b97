''' <summary>
''' Look-ups of one product in the SPED base and of NCMs, referentials and collections in the
''' tax matrix (RFDCAT).
''' </summary>
Partial Public Class Produtos

    ''' <summary>
    ''' The description of the item of that code (by its bar code when PorCB), "" when there is
    ''' none (or, with SomenteAtivos, when it is deactivated). Also returns whether the item
    ''' keeps stock (Inventario "S"/"N"), its CEST (of its state taxes in force) and its service code.
    ''' </summary>
    Public Function SelectItem(ByVal Codigo As String, ByVal PorCB As Boolean, ByRef Inventario As String, ByRef CEST As String,
                               ByVal SomenteAtivos As Boolean, ByRef CodigoServico As String) As String
        Inventario = "" : CEST = "" : CodigoServico = ""
        Dim SQL As String = "SELECT p.Descricao, Inventario = ISNULL(p.FlagControlaEstoque, 'N'), CEST = ISNULL((SELECT TOP 1 s.CEST FROM ProdutosSefaz s WITH (NOLOCK) WHERE s.Produto = p.Produto AND GETDATE() BETWEEN s.VigenciaInicio AND s.VigenciaFinal), ''), CodigoServico = ISNULL(CONVERT(varchar(10), p.CodigoServico), '')" &
            " FROM Produtos p WITH (NOLOCK) WHERE p.cnpjcpfMandatorio = ?" &
            If(PorCB, " AND p.CB = ?", " AND p.Produto = ?")
        If SomenteAtivos Then SQL &= " AND ISNULL(p.Desativado, 'N') <> 'S'"
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringSPED, SQL, CnpjCpfMandatorioPadrao, If(Codigo, "").Trim)
        If Dados.Rows.Count = 0 Then Return ""
        Dim Linha As DataRow = Dados.Rows(0)
        Inventario = Linha("Inventario").ToString.Trim
        CEST = Linha("CEST").ToString.Trim
        CodigoServico = Linha("CodigoServico").ToString.Trim
        Return Linha("Descricao").ToString.Trim
    End Function

    ''' <summary>True when chapter and item are four digits each (the 8 digits of an NCM).</summary>
    Public Shared Function FormatoNCMValido(ByVal Capitulo As String, ByVal Item As String) As Boolean
        Return SoDigitos(Capitulo, 4) AndAlso SoDigitos(Item, 4)
    End Function

    Private Shared Function SoDigitos(ByVal Texto As String, ByVal Tamanho As Integer) As Boolean
        Dim Valor As String = If(Texto, "").Trim
        Return Valor.Length = Tamanho AndAlso Valor.All(Function(c) Char.IsDigit(c))
    End Function

    ''' <summary>
    ''' True when the NCM of that chapter and item stands in the matrix (EFDMatrizNCM); its
    ''' description comes back in Descricao. A chapter or item that is not four digits is
    ''' refused without asking the base.
    ''' </summary>
    Public Function ValidaNCM(ByVal Capitulo As String, ByVal Item As String, ByRef Descricao As String) As Boolean
        Descricao = ""
        If Not FormatoNCMValido(Capitulo, Item) Then Return False
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringMYGASGER,
            "SELECT Descricao FROM RFDCAT.dbo.EFDMatrizNCM WITH (NOLOCK) WHERE capitulo = ? AND item = ?", Capitulo.Trim, Item.Trim)
        If Dados.Rows.Count = 0 Then Return False
        Descricao = Dados.Rows(0)("Descricao").ToString.Trim
        Return True
    End Function

    ''' <summary>
    ''' Loads NCM (chapter and item) of the product and the use (UsoNFEntrada) that its link
    ''' to that issuer gives it on entry notes; both stay "" when there is none.
    ''' </summary>
    Public Sub SelectProdutoNCMUsoItem(ByVal CodigoProduto As String, ByVal CnpjCpfEmitente As String)
        NCM = "" : UsoNFEntrada = ""
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringSPED,
            "SELECT NCM = ISNULL(p.Capitulo, '') + ISNULL(p.Item, ''), UsoNFEntrada = ISNULL((SELECT TOP 1 pe.UsoNFEntrada FROM ProdutoEmitente pe WITH (NOLOCK)" &
            " WHERE pe.cnpjcpf = ? AND pe.Produto = p.Produto AND ISNULL(pe.Desativado, 'N') <> 'S'), '')" &
            " FROM Produtos p WITH (NOLOCK) WHERE p.cnpjcpfMandatorio = ? AND p.Produto = ?",
            If(CnpjCpfEmitente, "").Trim, CnpjCpfMandatorioPadrao, If(CodigoProduto, "").Trim)
        If Dados.Rows.Count = 0 Then Exit Sub
        NCM = Dados.Rows(0)("NCM").ToString.Trim
        UsoNFEntrada = Dados.Rows(0)("UsoNFEntrada").ToString.Trim
    End Sub

    ''' <summary>
    ''' The referential of an EAN in the product collection (EFDCOLECAO): its NCM, referential
    ''' (NCM + "." + suffix), description, series, fuel flag and ANP code. SomenteComReferencial
    ''' takes only rows that carry a referential; SomenteColecaoIndustria only the industry
    ''' collection (series 995 and 996). False, with a message, when nothing is found.
    ''' </summary>
    Public Function TrazerReferencialEANColecaoIndustria(ByVal EAN As String, ByRef NCMColecao As String, ByRef ProdutoReferencialSPED As String,
                                                          ByRef DescricaoColecao As String, ByRef Mensagem As String, ByVal SomenteComReferencial As Boolean,
                                                          ByRef Serie As String, ByVal SomenteColecaoIndustria As Boolean,
                                                          ByRef flagCombustivel As String, ByRef cProdANP As String) As Boolean
        NCMColecao = "" : ProdutoReferencialSPED = "" : DescricaoColecao = "" : Mensagem = "" : Serie = "" : flagCombustivel = "" : cProdANP = ""
        Dim SQL As String = "SELECT TOP 1 NCM, ProdutoReferencialSPED, Descricao, Serie, flagCombustivel = ISNULL(flagCombustivel, 'N'), cProdANP" &
            " FROM RFDCAT.dbo.EFDCOLECAO WITH (NOLOCK) WHERE EAN = ?"
        If SomenteComReferencial Then SQL &= " AND ISNULL(ProdutoReferencialSPED, '') <> ''"
        If SomenteColecaoIndustria Then SQL &= " AND Serie IN ('995', '996')"
        SQL &= " ORDER BY Serie"
        ' The EAN is numeric in the collection: leading zeros do not count.
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringMYGASGER, SQL, CStr(Val(If(EAN, "").Trim)))
        If Dados.Rows.Count = 0 Then
            Mensagem = "EAN " & If(EAN, "").Trim & " Não Localizado na Coleção"
            Return False
        End If
        Dim Linha As DataRow = Dados.Rows(0)
        NCMColecao = Linha("NCM").ToString.Trim
        ProdutoReferencialSPED = Linha("ProdutoReferencialSPED").ToString.Trim
        DescricaoColecao = Linha("Descricao").ToString.Trim
        Serie = Linha("Serie").ToString.Trim
        flagCombustivel = Linha("flagCombustivel").ToString.Trim
        cProdANP = Linha("cProdANP").ToString.Trim
        Return True
    End Function

    ''' <summary>
    ''' The single referential of the matrix (EFDMatrizProdutos, in force) for an NCM:
    ''' "NAO_TEM" when the NCM has none, "TEM_MULTIPLOS" when it has more than one. The matrix
    ''' keeps referentials as the NCM followed by a suffix ("22021000.001"). NCM is the 8
    ''' digits; Capitulo and Item, when given, make it up instead.
    ''' </summary>
    Public Function RecuperaImpostosMatriz(ByVal NCM As String, ByVal Capitulo As String, ByVal Item As String, ByVal Operacao As String,
                                           ByVal NomeDatabaseSPED As String, ByVal UF As String, ByVal CaixaEntrada As String,
                                           ByVal TipoItem As String, ByVal ProdutoReferencialAtual As String, ByVal Complemento As String) As String
        Dim CodigoNCM As String = If(NCM, "").Trim
        If If(Capitulo, "").Trim.Length <> 0 OrElse If(Item, "").Trim.Length <> 0 Then CodigoNCM = If(Capitulo, "").Trim & If(Item, "").Trim
        If CodigoNCM.Length = 0 Then Return "NAO_TEM"
        Dim Dados As DataTable = AcessoBanco.Consultar(ConnectionStringMYGASGER,
            "SELECT DISTINCT Produto FROM RFDCAT.dbo.EFDMatrizProdutos WITH (NOLOCK) WHERE Produto LIKE ? AND DataHoraMudanca IS NULL",
            CodigoNCM & ".%")
        Return ReferencialUnico(Dados)
    End Function

    ''' <summary>"NAO_TEM" for no row, "TEM_MULTIPLOS" for several, else the one referential.</summary>
    Friend Shared Function ReferencialUnico(ByVal Dados As DataTable) As String
        If Dados Is Nothing OrElse Dados.Rows.Count = 0 Then Return "NAO_TEM"
        If Dados.Rows.Count > 1 Then Return "TEM_MULTIPLOS"
        Return Dados.Rows(0)(0).ToString.Trim
    End Function

    ''' <summary>
    ''' The ICMS of a referential in one scenario of operation (issuer and recipient: UF,
    ''' special regime, activity, Simples Nacional; destination, imported product, 4% rule),
    ''' as the matrix server works it out in its procedure PrTORROREXImpostosPorCenariosICMS:
    ''' tables "IDA" (the operation), "VOLTA" (the return operation) and "IMPOSTOS" (Produto,
    ''' pICMS, pRedBC, pFCP, pMVAST, pICMSST, pRedBCST, pFCPST, pICMSUFDest, CST, cBenef,
    ''' AliqInter, pRedBCEfetiva, pAliqICMSEfetiva, CFOP, CEST, Lei) are put in Resultado.
    ''' </summary>
    Public Sub RetornaImpostosPorCenariosICMS(ByVal CaixaEntrada As String, ByVal CFOP As String, ByVal DestUF As String, ByVal EmitUF As String,
                                              ByVal ProdutoReferencialSPED As String, ByVal Operacao As String, ByVal EmitRegEsp As String,
                                              ByVal EmitAtiv As String, ByVal EmitSNAC As String, ByVal Destinacao As String, ByVal DestAtiv As String,
                                              ByVal DestSNAC As String, ByVal DestRegEsp As String, ByVal ProdutoImp As String, ByVal Trib4Perc As String,
                                              ByRef Resultado As DataSet)
        If Resultado Is Nothing Then Resultado = New DataSet
        Dim Conexao As New System.Data.OleDb.OleDbConnection(ConnectionStringMYGASGER)
        Dim Comando As New System.Data.OleDb.OleDbCommand("EXEC RFDCAT.dbo.PrTORROREXImpostosPorCenariosICMS ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?", Conexao)
        Comando.CommandTimeout = 0
        For Each Valor As String In New String() {CaixaEntrada, CFOP, DestUF, EmitUF, ProdutoReferencialSPED, Operacao, EmitRegEsp, EmitAtiv,
                                                   EmitSNAC, Destinacao, DestAtiv, DestSNAC, DestRegEsp, ProdutoImp, Trib4Perc}
            Comando.Parameters.AddWithValue("?", If(Valor, "").Trim)
        Next
        Dim Adaptador As New System.Data.OleDb.OleDbDataAdapter(Comando)
        Adaptador.TableMappings.Add("Table", "IDA")
        Adaptador.TableMappings.Add("Table1", "VOLTA")
        Adaptador.TableMappings.Add("Table2", "IMPOSTOS")
        Try
            Conexao.Open()
            Adaptador.Fill(Resultado)
        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()
        End Try
    End Sub

End Class
