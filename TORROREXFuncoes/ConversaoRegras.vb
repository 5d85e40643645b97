''' <summary>
''' Regras de conversão "DE/PARA" da integração das NF de entrada (TORROREXRegrasConvCFOP da base do
''' centralizador, ConnectionStringDB): as regras faltantes de um imposto são as combinações de CFOP,
''' CST e aplicação dos itens das NF de entrada da caixa de entrada no período que ainda não têm regra
''' com aquele nome de regra e tipo de imposto.
''' Nomes das tabelas e colunas tirados de: ArquivoNF1.PopulaDadosGeralNF (003; itens em
''' TORROREXNota1Item: CFOPItem, Tributacao, TributacaoIPI, TributacaoPIS, UsoNFEntrada, e a junção com
''' TORROREXRegrasConvCFOP por TipoImposto, NomeRegra, CFOP, CST e Aplicacao = isnull(UsoNFEntrada, uso
''' padrão), 'ICMS-SN' quando a Tributacao tem 3 posições), frm08.ImpressaoCTeEntrada.vb (003; NF de entrada em
''' TORROREXNota1 com TipoEntrada = 'X' no período por isnull(DataEntradaSaida, DataEmissao)),
''' frm08ConvINTE (colunas das regras) e TORROREXMonitorFuncoes.CriaComboCFOP (RFDCFOP: CFOP, descricao).
''' </summary>
Public Class ConversaoRegras

    Private ConnectionStringDB As String = ""

    ''' <summary>Os documentos e as regras estão na base do centralizador (ConnectionStringDB).</summary>
    Public Sub New(ByVal ConnectionStringDB2 As String, ByVal ConnectionStringDB As String)
        Me.ConnectionStringDB = If(ConnectionStringDB, "")
    End Sub

    ''' <summary>Colunas da tabela das regras faltantes, na ordem em que a tela as mostra.</summary>
    Public Shared Function NovaTabela() As DataTable
        Dim Tabela As New DataTable("Tabela")
        For Each Coluna As String In New String() {"CFOP", "Descricao", "CST", "Aplicacao", "CFOPPara", "CSTPara", "AplicacaoComportamento", "CodContIntegracao", "CodContAux1", "UsuarioManutencao"}
            Tabela.Columns.Add(Coluna, GetType(String))
        Next
        Tabela.Columns.Add("DataHoraManutencao", GetType(Date))
        Return Tabela
    End Function

    ''' <summary>A coluna do item que tem o CST do imposto.</summary>
    Public Shared Function ColunaCST(ByVal CodigoImposto As String) As String
        Select Case If(CodigoImposto, "").Trim.ToUpper
            Case "ICMS", "ICMS-SN" : Return "Tributacao"
            Case "IPI" : Return "TributacaoIPI"
            Case "PIS/COFINS" : Return "TributacaoPIS"
        End Select
        Throw New ArgumentException("Imposto Desconhecido: " & CodigoImposto)
    End Function

    ''' <summary>
    ''' As combinações CFOP/CST/aplicação dos documentos que não têm regra em Regras (CFOP, CST,
    ''' Aplicacao), uma vez cada, em ordem de CFOP, CST e aplicação.
    ''' </summary>
    Public Shared Function RegrasFaltantes(ByVal Documentos As DataTable, ByVal Regras As DataTable) As DataTable
        Dim Tabela As DataTable = NovaTabela()
        Dim Existentes As New HashSet(Of String)
        For Each Regra As DataRow In Regras.Rows
            Existentes.Add(Chave(Regra("CFOP"), Regra("CST"), Regra("Aplicacao")))
        Next
        For Each Documento As DataRow In Documentos.Rows
            If Not Existentes.Add(Chave(Documento("CFOP"), Documento("CST"), Documento("Aplicacao"))) Then Continue For
            Dim Linha As DataRow = Tabela.NewRow
            Linha("CFOP") = Documento("CFOP").ToString.Trim
            Linha("Descricao") = If(Documentos.Columns.Contains("Descricao"), Documento("Descricao").ToString.Trim, "")
            Linha("CST") = Documento("CST").ToString.Trim
            Linha("Aplicacao") = Documento("Aplicacao").ToString.Trim
            Tabela.Rows.Add(Linha)
        Next
        Tabela.DefaultView.Sort = "CFOP, CST, Aplicacao"
        Return Tabela.DefaultView.ToTable("Tabela")
    End Function

    Private Shared Function Chave(ByVal CFOP As Object, ByVal CST As Object, ByVal Aplicacao As Object) As String
        Return CFOP.ToString.Trim & "|" & CST.ToString.Trim & "|" & Aplicacao.ToString.Trim
    End Function

    ''' <summary>
    ''' Põe no grid (DataSet, tabela 0) as regras de CodigoImposto que faltam sob NomeRegra para os
    ''' itens das NF de entrada da caixa de entrada Identificacao entre De e Ate (dd/MM/yyyy); um item
    ''' sem aplicação vale com o uso padrão da NF de entrada.
    ''' </summary>
    Public Sub PopulaGridRegrasFaltantes(ByRef Grid As DataGridView, ByVal Identificacao As String, ByVal De As String, ByVal Ate As String,
                                         ByVal CodigoImposto As String, ByVal NomeRegra As String, ByVal DefaulUsoNFEntrada As String)
        Dim Faltantes As DataTable
        Try
            Dim SQL As String = "SELECT DISTINCT CFOP = i.CFOPItem, Descricao = isnull(c.descricao, ''), CST = i." & ColunaCST(CodigoImposto) & "," &
                                " Aplicacao = isnull(i.UsoNFEntrada, ?)" &
                                " FROM TORROREXNota1 n (NOLOCK)" &
                                " JOIN TORROREXNota1Item i (NOLOCK) ON (n.CaixaEntrada = i.CaixaEntrada AND n.CNPJCPFEmitente = i.CNPJCPFEmitente" &
                                " AND n.Serie = i.Serie AND n.Numero = i.Numero)" &
                                " LEFT JOIN RFDCFOP c (NOLOCK) ON (c.CFOP = i.CFOPItem)" &
                                " WHERE n.CaixaEntrada = ? AND n.TipoEntrada = 'X'" &
                                " AND isnull(n.DataEntradaSaida, n.DataEmissao) >= ? AND isnull(n.DataEntradaSaida, n.DataEmissao) <= ?"
            Dim Valores As New List(Of Object) From {If(DefaulUsoNFEntrada, "").Trim, If(Identificacao, "").Trim, E111.Data(De), E111.Data(Ate)}
            If ColunaCST(CodigoImposto) = "Tributacao" Then
                SQL &= " AND (CASE len(i.Tributacao) WHEN 3 THEN 'ICMS-SN' ELSE 'ICMS' END) = ?"
                Valores.Add(CodigoImposto.Trim.ToUpper)
            End If
            Dim Documentos As DataTable = AcessoBanco.Consultar(ConnectionStringDB, SQL, Valores.ToArray)
            Dim Regras As DataTable = AcessoBanco.Consultar(ConnectionStringDB,
                "SELECT CFOP, CST, Aplicacao FROM TORROREXRegrasConvCFOP (NOLOCK) WHERE TipoImposto = ? AND NomeRegra = ?",
                CodigoImposto.Trim, If(NomeRegra, "").Trim)
            Faltantes = RegrasFaltantes(Documentos, Regras)
        Catch ex As Exception
            MsgBox("Erro ao Verificar as Regras Faltantes: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Faltantes = NovaTabela()
        End Try
        Dim Dados As New DataSet
        Dados.Tables.Add(Faltantes)
        Grid.DataSource = Nothing
        Grid.Columns.Clear()
        Grid.DataSource = Dados
        Grid.DataMember = Faltantes.TableName
    End Sub

End Class
