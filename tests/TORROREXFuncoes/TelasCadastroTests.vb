''' <summary>
''' O que as telas de cadastro e consulta do TORROREXFuncoes montam e conferem sem banco de dados:
''' as consultas, as consistências antes de gravar e as linhas que preparam para o usuário.
''' </summary>
<Xunit.Collection("Telas sob Xvfb")>
Public Class TelasCadastroTests

    Private Const CNPJValido As String = "11222333000181"

    Private Shared Function Linha(ByVal ParamArray Campos() As String) As DataRow
        Dim Tabela As New DataTable
        For i As Integer = 0 To Campos.Length - 1 Step 2
            Tabela.Columns.Add(Campos(i), GetType(String))
        Next
        Dim Nova As DataRow = Tabela.NewRow
        For i As Integer = 0 To Campos.Length - 1 Step 2
            Nova(Campos(i)) = Campos(i + 1)
        Next
        Tabela.Rows.Add(Nova)
        Return Nova
    End Function

    <Xunit.Fact>
    Public Sub frm99_PesquisaMunicipiosDaUFPelaCidadeEAsOutrasTabelasPelasSuasColunas()
        Using Tela As New TORROREXFuncoes.frm99
            Dim Valores As New List(Of Object)
            Tela.Tabela = "RFDMunicipio"
            Tela.UF = "SP"
            Xunit.Assert.Equal("SELECT Codigo, Descricao = Cidade FROM RFDMunicipio (NOLOCK) WHERE UPPER(Cidade) LIKE ? AND UF = ? ORDER BY Cidade", Tela.MontaConsulta("campinas", Valores))
            Xunit.Assert.Equal(New Object() {"%CAMPINAS%", "SP"}, Valores.ToArray)

            Tela.Tabela = "EFDMatrizNCM"
            Tela.RestringeVisaoNCMPermissoesUsuario = "JOAO"
            Xunit.Assert.Contains("EFDUsuarioCapitulo", Tela.MontaConsulta("2203", Valores))

            Tela.Tabela = "CadastroAtivoImobilizado"
            Tela.CaixaEntrada = "12345678000199"
            Tela.MontaConsulta("", Valores)
            Xunit.Assert.Equal("12345678000199", Valores(0))

            Tela.Tabela = "TabelaQualquer"
            Xunit.Assert.Throws(Of ArgumentException)(Function() Tela.MontaConsulta("", Valores))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub frmTORROREXParticipante_ConfereCNPJRazaoSocialEUFAntesDeGravar()
        Dim Campos() As String = {"CNPJCPF", CNPJValido, "RazaoSocial", "EMPRESA TESTE LTDA", "UF", "SP", "IE", ""}
        Xunit.Assert.Equal("", TORROREXFuncoes.frmTORROREXParticipante.ConsistenciaParticipante(Linha(Campos)))
        Campos(1) = "11222333000182"
        Xunit.Assert.StartsWith("CNPJ/CPF Inválido", TORROREXFuncoes.frmTORROREXParticipante.ConsistenciaParticipante(Linha(Campos)))
        Campos(1) = CNPJValido : Campos(3) = ""
        Xunit.Assert.StartsWith("Razão Social Não Informada", TORROREXFuncoes.frmTORROREXParticipante.ConsistenciaParticipante(Linha(Campos)))
        Campos(3) = "EMPRESA" : Campos(5) = "XX"
        Xunit.Assert.StartsWith("UF Inválida", TORROREXFuncoes.frmTORROREXParticipante.ConsistenciaParticipante(Linha(Campos)))
    End Sub

    <Xunit.Fact>
    Public Sub frmTORROREXParticipante_DevolveOParticipanteEscolhidoNosCamposDoPrompt()
        Using Tela As New TORROREXFuncoes.frmTORROREXParticipante
            Tela.ModoPrompt = True
            Tela.RetornarParticipante(Linha("CNPJCPF", CNPJValido & " ", "RazaoSocial", "EMPRESA", "Endereco", "RUA A", "Nro", "10", "Bairro", "CENTRO",
                                            "CodigoCidade", "3550308", "CodigoPais", "1058", "IE", "ISENTO", "Suframa", "", "Complemento", "SALA 1", "UF", "SP"))
            Xunit.Assert.Equal(CNPJValido, Tela.PromptCodigoRetorno)
            Xunit.Assert.Equal("EMPRESA", Tela.PromptRAZAOSOCIALRetorno)
            Xunit.Assert.Equal("3550308", Tela.PromptPARTCODMUNRetorno)
            Xunit.Assert.Equal("SALA 1", Tela.PromptPARTCOMPLRetorno)
            Xunit.Assert.Equal("SP", Tela.PromptPARTUFRetorno)
            Xunit.Assert.Equal(DialogResult.OK, Tela.DialogResult)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub frmProduto_ConfereCodigoDescricaoNCMEANETipoDoItem()
        Dim Campos() As String = {"Produto", "1001", "Descricao", "CERVEJA LATA", "capitulo", "2203", "item", "0000", "CB", "7891234567895", "TipoItem", "00"}
        Xunit.Assert.Equal("", TORROREXFuncoes.frmProduto.ConsistenciaProduto(Linha(Campos)))
        Campos(9) = "7891234567890"
        Xunit.Assert.StartsWith("EAN Inválido", TORROREXFuncoes.frmProduto.ConsistenciaProduto(Linha(Campos)))
        Campos(9) = "" : Campos(7) = "00"
        Xunit.Assert.StartsWith("NCM Inválido", TORROREXFuncoes.frmProduto.ConsistenciaProduto(Linha(Campos)))
        Campos(7) = "0000" : Campos(11) = "11"
        Xunit.Assert.StartsWith("Tipo do Item Inválido", TORROREXFuncoes.frmProduto.ConsistenciaProduto(Linha(Campos)))
        Campos(11) = "" : Campos(3) = " "
        Xunit.Assert.StartsWith("Descrição Não Informada", TORROREXFuncoes.frmProduto.ConsistenciaProduto(Linha(Campos)))
    End Sub

    <Xunit.Fact>
    Public Sub frmProduto_PesquisaPelaOpcaoEscolhida()
        Dim Valores As New List(Of Object)
        Xunit.Assert.Contains("capitulo + item LIKE ?", TORROREXFuncoes.frmProduto.MontaConsulta(3, "2203.00", Valores))
        Xunit.Assert.Equal("220300%", Valores(0))
        Xunit.Assert.Contains("UPPER(Descricao) LIKE ?", TORROREXFuncoes.frmProduto.MontaConsulta(0, "lata", Valores))
        Xunit.Assert.Equal("%LATA%", Valores(0))
    End Sub

    <Xunit.Fact>
    Public Sub frmPRD_FiltraPelosCamposDadosEPreparaOProdutoDoFabricante()
        Using Tela As New TORROREXFuncoes.frmPRD
            Dim Valores As New List(Of Object)
            Tela.FiltroEANTrib = "7891234567895"
            Tela.FiltroNCM = "2203.00.00"
            Dim SQL As String = Tela.MontaConsulta(Valores)
            Xunit.Assert.Contains("ProdutosCB", SQL)
            Xunit.Assert.DoesNotContain("p.CB = ? AND", SQL.Substring(0, SQL.IndexOf("ProdutosCB")))
            Xunit.Assert.Equal(New Object() {"7891234567895", "7891234567895", "22030000"}, Valores.ToArray)

            Tela.AtalhoPLUdaGrid = "1001"
            Tela.AtalhoNCMFabricante = "2203.00.00"
            Tela.AtalhoDescricaoFabricante = "cerveja lata"
            Dim Produto As DataRow = Tela.ProdutoDoFabricante()
            Xunit.Assert.Equal("2203", Produto("capitulo"))
            Xunit.Assert.Equal("0000", Produto("item"))
            Xunit.Assert.Equal("CERVEJA LATA", Produto("Descricao"))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub frmF600_TrazARetencaoDaNotaComOValorRetidoSomadoEConfereACompetencia()
        Using Tela As New TORROREXFuncoes.frmF600
            Tela.CaixaEntrada = "12345678000199"
            Tela.nfCNPJ = CNPJValido
            Tela.nfVL_RET_PIS = "1.234,56"
            Tela.nfVL_RET_COFINS = "5.698,44"
            Tela.nfVL_BC_RET = 189900.5D
            Dim Tabela As DataTable = TORROREXFuncoes.frmF600.NovaTabela()
            Dim Retencao As DataRow = Tela.NovaRetencaoDaNota(Tabela, "2024", "03")
            Xunit.Assert.Equal(6933D, CDec(Retencao("VL_RET")))
            Xunit.Assert.Equal(189900.5D, CDec(Retencao("VL_BC_RET")))

            Retencao("IND_NAT_RET") = "03"
            Retencao("DT_RET") = New Date(2024, 3, 15)
            Xunit.Assert.Equal("", TORROREXFuncoes.frmF600.ConsistenciaRetencao(Retencao))
            Retencao("DT_RET") = New Date(2024, 4, 1)
            Xunit.Assert.StartsWith("Data da Retenção Fora da Competência", TORROREXFuncoes.frmF600.ConsistenciaRetencao(Retencao))
            Retencao("DT_RET") = New Date(2024, 3, 1)
            Retencao("IND_NAT_RET") = "06"
            Xunit.Assert.StartsWith("Natureza da Retenção Inválida", TORROREXFuncoes.frmF600.ConsistenciaRetencao(Retencao))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub frm08ConvINTE_TrazAsRegrasFaltantesSemRepetirEConfereOCFOPDeDestino()
        Using Tela As New TORROREXFuncoes.frm08ConvINTE
            Tela.TipoImpostoIntegracao = "ICMS"
            Tela.NomeRegraIntegracao = "REGRA1"
            Tela.DefaulUsoNFEntrada = "1"
            Dim Regras As DataTable = TORROREXFuncoes.frm08ConvINTE.NovaTabela()
            Regras.Rows.Add("ICMS", "REGRA1", "5102", "00", "1", "1102", "00")
            Dim Faltantes As New DataTable
            Faltantes.Columns.Add("CFOP") : Faltantes.Columns.Add("CST") : Faltantes.Columns.Add("Aplicacao")
            Faltantes.Rows.Add("5102", "00", "")
            Faltantes.Rows.Add("5405", "60", "2")
            Tela.IncluirRegrasFaltantes(Regras, Faltantes)
            Xunit.Assert.Equal(2, Regras.Rows.Count)
            Dim Nova As DataRow = Regras.Rows(1)
            Xunit.Assert.Equal(New Object() {"ICMS", "REGRA1", "5405", "60", "2"}, New Object() {Nova("TipoImposto"), Nova("NomeRegra"), Nova("CFOP"), Nova("CST"), Nova("Aplicacao")})
            Xunit.Assert.StartsWith("CFOP Para Inválido", TORROREXFuncoes.frm08ConvINTE.ConsistenciaRegra(Nova))
            Nova("CFOPPara") = "1403" : Nova("CSTPara") = "60"
            Xunit.Assert.Equal("", TORROREXFuncoes.frm08ConvINTE.ConsistenciaRegra(Nova))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub frmR1601_ExigeInstituicaoDePagamentoValidaEValoresNaoNegativos()
        Dim Tabela As DataTable = TORROREXFuncoes.frmR1601.NovaTabela()
        Dim Nova As DataRow = Tabela.Rows.Add("12345678000199", "2024", "03", CNPJValido, "", 1000D, 0D, 0D)
        Xunit.Assert.Equal("", TORROREXFuncoes.frmR1601.ConsistenciaR1601(Nova))
        Nova("TOT_ISS") = -1D
        Xunit.Assert.StartsWith("Valor Negativo", TORROREXFuncoes.frmR1601.ConsistenciaR1601(Nova))
        Nova("COD_PART_IP") = ""
        Xunit.Assert.StartsWith("CNPJ da Instituição de Pagamento Inválido", TORROREXFuncoes.frmR1601.ConsistenciaR1601(Nova))
    End Sub

    <Xunit.Fact>
    Public Sub frmTORROREXMonitorCFOP_ConfereMovimentaEstoqueEOComplementoDoHistorico()
        Dim Campos() As String = {"CFOP", "5102", "MovimentaEstoque", "s", "CodigoHistoricoPadrao", "", "ComplementoHistoricoPadrao", ""}
        Xunit.Assert.Equal("", TORROREXFuncoes.frmTORROREXMonitorCFOP.ConsistenciaCFOP(Linha(Campos)))
        Campos(3) = "X"
        Xunit.Assert.StartsWith("Movimenta Estoque Deve Ser S ou N", TORROREXFuncoes.frmTORROREXMonitorCFOP.ConsistenciaCFOP(Linha(Campos)))
        Campos(3) = "N" : Campos(7) = "REF NF"
        Xunit.Assert.StartsWith("Complemento Sem Histórico Padrão", TORROREXFuncoes.frmTORROREXMonitorCFOP.ConsistenciaCFOP(Linha(Campos)))
    End Sub

    <Xunit.Fact>
    Public Sub frmSPEDConsultaLOG_ConsultaOLogDaOrigemComOsUsuariosDaLista()
        Using Tela As New TORROREXFuncoes.frmSPEDConsultaLOG("", "", "")
            Dim Valores As New List(Of Object)
            Tela.CaixaEntrada = "12345678000199"
            Tela.ListaUsuarios = "101|205"
            Dim SQL As String = Tela.MontaConsulta(New Date(2024, 3, 1), New Date(2024, 3, 31), Valores)
            Xunit.Assert.Contains("FROM Buffer_C100_LogAlteracao", SQL)
            Xunit.Assert.Contains("AND Usuario IN (?, ?)", SQL)
            Xunit.Assert.Equal(New Object() {New Date(2024, 3, 1), New Date(2024, 4, 1), "12345678000199", "101", "205"}, Valores.ToArray)

            Tela.OrigemConsulta = "GFE_CADUSU"
            Xunit.Assert.Contains("FROM TORROREXUsuariosAdmin_LogAlteracao", Tela.MontaConsulta(New Date(2024, 3, 1), New Date(2024, 3, 31), Valores))
            Xunit.Assert.Equal(2, Valores.Count)
        End Using
        Xunit.Assert.Equal("NOTA MARCADA PARA IMPORTAÇÃO NO SPED", TORROREXFuncoes.frmSPEDConsultaLOG.DescricaoOperacao("M"))
    End Sub

    <Xunit.Fact>
    Public Sub frmEditarMovtoSPED_SomenteSaidaLimitaAsSaidasEOMovimentoExigeOutraCompetencia()
        Using Tela As New TORROREXFuncoes.frmEditarMovtoSPED
            Dim Valores As New List(Of Object)
            Tela.CaixaEntrada = "12345678000199"
            Tela.SomenteSaida = True
            Xunit.Assert.Contains("AND IND_OPER = ?", Tela.MontaConsulta("2024", "03", "", "", Valores))
            Xunit.Assert.Equal(New Object() {"12345678000199", "2024", "03", "1"}, Valores.ToArray)
        End Using
        Xunit.Assert.Equal("", TORROREXFuncoes.frmEditarMovtoSPED.ConsistenciaMovimentacao("2024", "03", "2024", "04"))
        Xunit.Assert.Equal("A Competência de Destino é a Mesma dos Documentos", TORROREXFuncoes.frmEditarMovtoSPED.ConsistenciaMovimentacao("2024", "03", "2024", "3"))
        Xunit.Assert.Equal("Competência de Destino Inválida", TORROREXFuncoes.frmEditarMovtoSPED.ConsistenciaMovimentacao("2024", "03", "2024", "13"))
    End Sub

    <Xunit.Fact>
    Public Sub frmGadgetGIAItem_TotalizaPorDocumentoNaGIAELimitaOsDebitosTributados()
        Using Tela As New TORROREXFuncoes.frmGadgetGIAItem
            Dim Valores As New List(Of Object)
            Tela.TelaOrigem = "GIA"
            Tela.CaixaEntrada = "12345678000199"
            Tela.Ano = "2024" : Tela.Mes = "03"
            Tela.CFOP = "5.102"
            Xunit.Assert.Contains("GROUP BY", Tela.MontaConsulta(Valores))
            Xunit.Assert.Equal("5102", Valores(3))
            Tela.SemFiltro = True
            Xunit.Assert.DoesNotContain("GROUP BY", Tela.MontaConsulta(Valores))

            Tela.TelaOrigem = "Buffer_Deb"
            Tela.TipoMovimento = "TRIBUTADO"
            Tela.CaixaEntrada = ""
            Tela.CaixaEntradaMatriz = "12345678000199"
            Dim SQL As String = Tela.MontaConsulta(Valores)
            Xunit.Assert.Contains("C170_CST_PIS IN ('01', '02', '03', '05')", SQL)
            Xunit.Assert.Equal(New Object() {"2024", "03", "12345678", "1"}, Valores.ToArray)
        End Using
        Dim Itens As New DataTable
        Itens.Columns.Add("C170_VL_ITEM", GetType(Decimal))
        Itens.Rows.Add(10.5D) : Itens.Rows.Add(DBNull.Value) : Itens.Rows.Add(2D)
        Xunit.Assert.Equal("Linhas: 3   VL_ITEM: " & 12.5D.ToString("N2"), TORROREXFuncoes.frmGadgetGIAItem.Totais(Itens))
    End Sub

    <Xunit.Fact>
    Public Sub frmImpExp_LeOArquivoPeloCabecalhoEApontaAsLinhasInconsistentes()
        Dim Arquivo As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(Arquivo, "Descricao;Produto;capitulo;item;Outra" & vbCrLf &
                                      """CERVEJA; LATA"";1001;2203;0000;x" & vbCrLf &
                                      ";1002;2203;0000;y" & vbCrLf & vbCrLf, New System.Text.UTF8Encoding(False))
        Try
            Dim Produtos As DataTable = TORROREXFuncoes.frmImpExp.LerArquivoProdutos(Arquivo)
            Xunit.Assert.Equal(2, Produtos.Rows.Count)
            Xunit.Assert.Equal("CERVEJA; LATA", Produtos.Rows(0)("Descricao"))
            Xunit.Assert.Equal("", Produtos.Rows(0)("CB"))
            Xunit.Assert.Equal("", Produtos.Rows(0)("Inconsistencia"))
            Xunit.Assert.StartsWith("Descrição Não Informada", Produtos.Rows(1)("Inconsistencia").ToString)
        Finally
            IO.File.Delete(Arquivo)
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub frmRFDConsultaNFEEventosSaidas_ConsultaOsEventosDasNotasEmitidasPelaCaixa()
        Using Tela As New TORROREXFuncoes.frmRFDConsultaNFEEventosSaidas
            Dim Valores As New List(Of Object)
            Tela.CaixaEntrada = "12345678000199"
            Dim SQL As String = Tela.MontaConsulta(New Date(2024, 3, 1), New Date(2024, 3, 31), "123", Valores)
            Xunit.Assert.Contains("e.CNPJCPFEmitente = ?", SQL)
            Xunit.Assert.Equal(New Object() {"12345678000199", "12345678000199", New Date(2024, 3, 1), New Date(2024, 4, 1), "123"}, Valores.ToArray)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub frmFilasAPP_TiraOCodigoDaSituacaoDoFiltro()
        Xunit.Assert.Equal("3", TORROREXFuncoes.frmFilasAPP.CodigoStatus("3-Com Erro"))
        Xunit.Assert.Equal("", TORROREXFuncoes.frmFilasAPP.CodigoStatus("<todas>"))
    End Sub

    <Xunit.Theory>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frm99))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmProduto))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmPRD))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmTORROREXParticipante))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmImpExp))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmFilasAPP))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmF600))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frm08ConvINTE))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmTORROREXNotificacoes))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmTORROREXMonitorCFOP))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmRFDConsultaNFEEventosSaidas))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmR1601))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmEditarMovtoSPED))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmGadgetGIAItem))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmSuperFiltro))>
    <Xunit.InlineData(GetType(TORROREXFuncoes.frmSPEDConsultaLOG))>
    Public Sub Tela_AbreEFechaSemBanco(ByVal Tipo As Type)
        Dim Argumentos() As Object = If(Tipo Is GetType(TORROREXFuncoes.frmSPEDConsultaLOG), New Object() {"", "", ""}, New Object() {})
        Using Tela As Form = DirectCast(Activator.CreateInstance(Tipo, Argumentos), Form)
            Tela.Show()
            Application.DoEvents()
            Xunit.Assert.True(Tela.Visible)
            Tela.Close()
        End Using
    End Sub

End Class
