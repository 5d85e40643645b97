Partial Public Class ArquivoSAT

    ''' <summary>
    ''' The auxiliary billing map of the SAT of the inbox between De and Ate (dd/MM/yyyy), from the
    ''' TORROREXSatMapa rows recalculated before by Arquivos.RecalcularSATFaturamento: the days are
    ''' shown in the grid (DataSet, table "Tabela") and printed with the totals per series; Quebras
    ''' are the sequence gaps found, printed on the map. SeriesSAT restricts the map to those SAT
    ''' series; SomenteTotais prints the totals per series without the days.
    ''' </summary>
    Public Sub PopulaGridMapaSAT(ByRef Grid As DataGridView, ByVal Identificacao As String, ByVal De As String, ByVal Ate As String,
                                 ByVal Endereco As String, ByVal IE As String, ByVal Nome As String, ByVal Quebras As String,
                                 Optional ByVal SeriesSAT As IList(Of String) = Nothing, Optional ByVal SomenteTotais As Boolean = False)
        Const Colunas As String = " nserieSAT, PrimeiroCFe, UltimoCFe, Movimento, Cancelados, Descontos, ValorContabil, SubsTrib, Isento, NaoTrib, ISS," &
            " Base1, Base2, Base3, Base4, Base5, Base6, Base7, TotalICMS, Dinheiro, Outros"
        Dim Filtro As String = " FROM TORROREXSatMapa (NOLOCK) WHERE PrimeiroCFe > 0 AND DataEmissao >= ? AND DataEmissao <= ? AND CaixaEntrada = ?"
        If SeriesSAT IsNot Nothing AndAlso SeriesSAT.Count > 0 Then Filtro &= " AND nserieSAT IN (" & String.Join(",", SeriesSAT.Select(Function(x) "?")) & ")"
        Dim Dias As String = "SELECT DataEmissao, nserieSAT, PrimeiroCFe, UltimoCFe, Movimento, Cancelados, Descontos, ValorContabil, SubsTrib, Isento, NaoTrib, ISS," &
            " Base1 = isnull(Base1,0), Base2 = isnull(Base2,0), Base3 = isnull(Base3,0), Base4 = isnull(Base4,0), Base5 = isnull(Base5,0)," &
            " Base6 = isnull(Base6,0), Base7 = isnull(Base7,0), TotalICMS, Dinheiro = isnull(Dinheiro,0) - isnull(Troco,0)," &
            " Outros = isnull(Outros,0) + isnull(Cheque,0) + isnull(Eletronicos,0) + isnull(Vales,0)" & Filtro & " ORDER BY DataEmissao, nserieSAT"
        Dim Series As String = "SELECT nserieSAT, PrimeiroCFe = MIN(PrimeiroCFe), UltimoCFe = MAX(UltimoCFe), Movimento = SUM(Movimento), Cancelados = SUM(Cancelados)," &
            " Descontos = SUM(Descontos), ValorContabil = SUM(ValorContabil), SubsTrib = SUM(SubsTrib), Isento = SUM(Isento), NaoTrib = SUM(NaoTrib), ISS = SUM(ISS)," &
            " Base1 = SUM(isnull(Base1,0)), Base2 = SUM(isnull(Base2,0)), Base3 = SUM(isnull(Base3,0)), Base4 = SUM(isnull(Base4,0)), Base5 = SUM(isnull(Base5,0))," &
            " Base6 = SUM(isnull(Base6,0)), Base7 = SUM(isnull(Base7,0)), TotalICMS = SUM(TotalICMS), Dinheiro = SUM(isnull(Dinheiro,0) - isnull(Troco,0))," &
            " Outros = SUM(isnull(Outros,0) + isnull(Cheque,0) + isnull(Eletronicos,0) + isnull(Vales,0))" & Filtro & " GROUP BY nserieSAT ORDER BY nserieSAT"
        Dim Dados As New DataSet
        Using Conexao As New OleDb.OleDbConnection(My.Settings.ConnectionStringDB)
            For Each Consulta As String() In New String()() {New String() {Dias, "Tabela"}, New String() {Series, "TabelaSub"}}
                Dim Comando As New OleDb.OleDbCommand(Consulta(0), Conexao)
                Comando.CommandTimeout = 0
                Comando.Parameters.AddWithValue("@DataInicial", CDate(De))
                Comando.Parameters.AddWithValue("@DataFinal", CDate(Ate))
                Comando.Parameters.AddWithValue("@CaixaEntrada", If(Identificacao, ""))
                If SeriesSAT IsNot Nothing Then
                    For Each Serie As String In SeriesSAT
                        Comando.Parameters.AddWithValue("@nserieSAT", Serie)
                    Next
                End If
                Dim Adaptador As New OleDb.OleDbDataAdapter(Comando)
                Adaptador.Fill(Dados, Consulta(1))
            Next
        End Using
        Grid.DataSource = Nothing
        Grid.Columns.Clear()
        Grid.DataSource = Dados
        Grid.DataMember = "Tabela"

        Dim Principal As New TorreNo.Relatorio.MapaResumoDataTable
        Dim PorSerie As New TorreNo.Relatorio.MapaResumoSubDataTable
        If Not SomenteTotais Then MapaResumoRelatorio.Preencher(Principal, Dados.Tables("Tabela"), Identificacao, Nome)
        MapaResumoRelatorio.Preencher(PorSerie, Dados.Tables("TabelaSub"), Identificacao, Nome)
        MapaResumoRelatorio.Mostrar(New TORROREXFuncoes.rptSAT_MapaResumo, "rptSAT_MapaResumoSUB.rpt", Principal, PorSerie,
                                    "1 - Relatório Auxiliar de Faturamento SAT", Identificacao, Nome, IE, Endereco,
                                    Mid(De, 4, 7), "", Quebras)
    End Sub

End Class
