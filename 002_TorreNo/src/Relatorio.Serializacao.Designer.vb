Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Relatorio"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Relatorio.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableRelNFe = New RelNFeDataTable()
        MyBase.Tables.Add(Me.tableRelNFe)
        Me.tableDivergenciasNCM = New DivergenciasNCMDataTable()
        MyBase.Tables.Add(Me.tableDivergenciasNCM)
        Me.tablerelatorio = New relatorioDataTable()
        MyBase.Tables.Add(Me.tablerelatorio)
        Me.tableSubstituicaoExterna = New SubstituicaoExternaDataTable()
        MyBase.Tables.Add(Me.tableSubstituicaoExterna)
        Me.tableMapaResumo = New MapaResumoDataTable()
        MyBase.Tables.Add(Me.tableMapaResumo)
        Me.tableMapaResumoSub = New MapaResumoSubDataTable()
        MyBase.Tables.Add(Me.tableMapaResumoSub)
        Me.tableAnaliseICMSProprio = New AnaliseICMSProprioDataTable()
        MyBase.Tables.Add(Me.tableAnaliseICMSProprio)
        Me.tableInterestaduaisUso3_4 = New InterestaduaisUso3_4DataTable()
        MyBase.Tables.Add(Me.tableInterestaduaisUso3_4)
        Me.tableDTE113 = New DTE113DataTable()
        MyBase.Tables.Add(Me.tableDTE113)
        Me.tableCIAP_Apropriacao = New CIAP_ApropriacaoDataTable()
        MyBase.Tables.Add(Me.tableCIAP_Apropriacao)
        Me.tableCIAP = New CIAPDataTable()
        MyBase.Tables.Add(Me.tableCIAP)
        Me.tableR1400 = New R1400DataTable()
        MyBase.Tables.Add(Me.tableR1400)
        Me.tableBUFFER_C400 = New BUFFER_C400DataTable()
        MyBase.Tables.Add(Me.tableBUFFER_C400)
        Me.tableDIVERGENCIAS = New DIVERGENCIASDataTable()
        MyBase.Tables.Add(Me.tableDIVERGENCIAS)
        Me.tableLivro_E_S = New Livro_E_SDataTable()
        MyBase.Tables.Add(Me.tableLivro_E_S)
        Me.tableLivro_RegistroApuracaoIPI = New Livro_RegistroApuracaoIPIDataTable()
        MyBase.Tables.Add(Me.tableLivro_RegistroApuracaoIPI)
        Me.tableLivro_RegistroApuracaoICMS = New Livro_RegistroApuracaoICMSDataTable()
        MyBase.Tables.Add(Me.tableLivro_RegistroApuracaoICMS)
        Me.tableCRED_OUTORGADO = New CRED_OUTORGADODataTable()
        MyBase.Tables.Add(Me.tableCRED_OUTORGADO)
        Me.tableBuffer_C800 = New Buffer_C800DataTable()
        MyBase.Tables.Add(Me.tableBuffer_C800)
        Me.tableDIVERGENCIAS_IPI = New DIVERGENCIAS_IPIDataTable()
        MyBase.Tables.Add(Me.tableDIVERGENCIAS_IPI)
        Me.tableNFEEventos = New NFEEventosDataTable()
        MyBase.Tables.Add(Me.tableNFEEventos)
        Me.tableConferencia_ST_IPI = New Conferencia_ST_IPIDataTable()
        MyBase.Tables.Add(Me.tableConferencia_ST_IPI)
        Me.tableITENS = New ITENSDataTable()
        MyBase.Tables.Add(Me.tableITENS)
        Me.tableCONTABILISTA = New CONTABILISTADataTable()
        MyBase.Tables.Add(Me.tableCONTABILISTA)
        Me.tableAjusteEstornoImposto = New AjusteEstornoImpostoDataTable()
        MyBase.Tables.Add(Me.tableAjusteEstornoImposto)
        Me.tableInconsistenciasGIA = New InconsistenciasGIADataTable()
        MyBase.Tables.Add(Me.tableInconsistenciasGIA)
        Me.tableAjusteEstornoImposto_SUM = New AjusteEstornoImposto_SUMDataTable()
        MyBase.Tables.Add(Me.tableAjusteEstornoImposto_SUM)
        Me.tableRelatorioFaturamento = New RelatorioFaturamentoDataTable()
        MyBase.Tables.Add(Me.tableRelatorioFaturamento)
        Me.tableGAREICMS = New GAREICMSDataTable()
        MyBase.Tables.Add(Me.tableGAREICMS)
        Me.tableCPRB_Receitas = New CPRB_ReceitasDataTable()
        MyBase.Tables.Add(Me.tableCPRB_Receitas)
        Me.tableCPRB_Resumo = New CPRB_ResumoDataTable()
        MyBase.Tables.Add(Me.tableCPRB_Resumo)
        Me.tableRelNFEntradasRecebidasDORMENIA = New RelNFEntradasRecebidasDORMENIADataTable()
        MyBase.Tables.Add(Me.tableRelNFEntradasRecebidasDORMENIA)
        Me.tableFEEF = New FEEFDataTable()
        MyBase.Tables.Add(Me.tableFEEF)
        Me.tableG110 = New G110DataTable()
        MyBase.Tables.Add(Me.tableG110)
        Me.tableTabela1 = New Tabela1DataTable()
        MyBase.Tables.Add(Me.tableTabela1)
        Me.tableTabela2 = New Tabela2DataTable()
        MyBase.Tables.Add(Me.tableTabela2)
        Me.tableTabela3 = New Tabela3DataTable()
        MyBase.Tables.Add(Me.tableTabela3)
        Me.tableDivergenciaCEST = New DivergenciaCESTDataTable()
        MyBase.Tables.Add(Me.tableDivergenciaCEST)
        Me.tableR1400Itens = New R1400ItensDataTable()
        MyBase.Tables.Add(Me.tableR1400Itens)
        Me.tableDivergenciasOrigemMercadoria = New DivergenciasOrigemMercadoriaDataTable()
        MyBase.Tables.Add(Me.tableDivergenciasOrigemMercadoria)
        Me.tableEANNotaCadastro = New EANNotaCadastroDataTable()
        MyBase.Tables.Add(Me.tableEANNotaCadastro)
        Me.tableNFEReferenciada = New NFEReferenciadaDataTable()
        MyBase.Tables.Add(Me.tableNFEReferenciada)
        Me.tableApuracaoIRPJCSLL = New ApuracaoIRPJCSLLDataTable()
        MyBase.Tables.Add(Me.tableApuracaoIRPJCSLL)
        Me.tableAusencias_FCI = New Ausencias_FCIDataTable()
        MyBase.Tables.Add(Me.tableAusencias_FCI)
        Me.tableFPC_RJ = New FPC_RJDataTable()
        MyBase.Tables.Add(Me.tableFPC_RJ)
        Me.tableDivergenciasVeiculosUsados = New DivergenciasVeiculosUsadosDataTable()
        MyBase.Tables.Add(Me.tableDivergenciasVeiculosUsados)
        Me.tableREINFGeralR2010 = New REINFGeralR2010DataTable()
        MyBase.Tables.Add(Me.tableREINFGeralR2010)
        Me.tableDivergenciasTipoItem = New DivergenciasTipoItemDataTable()
        MyBase.Tables.Add(Me.tableDivergenciasTipoItem)
        Me.tablePortaria66Entradas = New Portaria66EntradasDataTable()
        MyBase.Tables.Add(Me.tablePortaria66Entradas)
        Me.tablePortaria66Saidas = New Portaria66SaidasDataTable()
        MyBase.Tables.Add(Me.tablePortaria66Saidas)
        Me.tableNFEReferenciada2 = New NFEReferenciada2DataTable()
        MyBase.Tables.Add(Me.tableNFEReferenciada2)
        Me._tableREINFRecibo_R2010 = New _REINFRecibo_R2010DataTable()
        MyBase.Tables.Add(Me._tableREINFRecibo_R2010)
        Me.tableNotasVendaRJ = New NotasVendaRJDataTable()
        MyBase.Tables.Add(Me.tableNotasVendaRJ)
        Me.tableDeclanFaturamento = New DeclanFaturamentoDataTable()
        MyBase.Tables.Add(Me.tableDeclanFaturamento)
        Me.tableRelCarneEntradas = New RelCarneEntradasDataTable()
        MyBase.Tables.Add(Me.tableRelCarneEntradas)
        Me.tableCalculoDeRessarcimento = New CalculoDeRessarcimentoDataTable()
        MyBase.Tables.Add(Me.tableCalculoDeRessarcimento)
        Me.tableNFEventosRecusa = New NFEventosRecusaDataTable()
        MyBase.Tables.Add(Me.tableNFEventosRecusa)
        Me.tableProdutorRuralConsolidado = New ProdutorRuralConsolidadoDataTable()
        MyBase.Tables.Add(Me.tableProdutorRuralConsolidado)
        Me.tableNFEReferenciada3 = New NFEReferenciada3DataTable()
        MyBase.Tables.Add(Me.tableNFEReferenciada3)
        Me.tableDivergenciaCESTSAT = New DivergenciaCESTSATDataTable()
        MyBase.Tables.Add(Me.tableDivergenciaCESTSAT)
        Me.tableDivergenciaCESTSAT_PorProduto = New DivergenciaCESTSAT_PorProdutoDataTable()
        MyBase.Tables.Add(Me.tableDivergenciaCESTSAT_PorProduto)
        Me.tableDivergFatorConvxFatorXML = New DivergFatorConvxFatorXMLDataTable()
        MyBase.Tables.Add(Me.tableDivergFatorConvxFatorXML)
        Me.tableConsultaLogAlteracaoSAT = New ConsultaLogAlteracaoSATDataTable()
        MyBase.Tables.Add(Me.tableConsultaLogAlteracaoSAT)
        Me.tableMeioPagamento = New MeioPagamentoDataTable()
        MyBase.Tables.Add(Me.tableMeioPagamento)
        Me.tablePortaria66CFOPEntradas = New Portaria66CFOPEntradasDataTable()
        MyBase.Tables.Add(Me.tablePortaria66CFOPEntradas)
        Me.tablePortaria66CFOPSaidas = New Portaria66CFOPSaidasDataTable()
        MyBase.Tables.Add(Me.tablePortaria66CFOPSaidas)
        Me.tablePortaria66 = New Portaria66DataTable()
        MyBase.Tables.Add(Me.tablePortaria66)
        Me.tableProdutorRuralDetalhado = New ProdutorRuralDetalhadoDataTable()
        MyBase.Tables.Add(Me.tableProdutorRuralDetalhado)
        Me.tableBufferBem_G125 = New BufferBem_G125DataTable()
        MyBase.Tables.Add(Me.tableBufferBem_G125)
        Me.tableG126 = New G126DataTable()
        MyBase.Tables.Add(Me.tableG126)
        Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro = New DivergenciasNCM_Escrituracao_vs_CadastroDataTable()
        MyBase.Tables.Add(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro)
        Me.tablePermissaoCreditoEntradas = New PermissaoCreditoEntradasDataTable()
        MyBase.Tables.Add(Me.tablePermissaoCreditoEntradas)
        Me.tableConsultaLogAlteracao = New ConsultaLogAlteracaoDataTable()
        MyBase.Tables.Add(Me.tableConsultaLogAlteracao)
        Me.tableServicos = New ServicosDataTable()
        MyBase.Tables.Add(Me.tableServicos)
        Me.tableApuracaoISS = New ApuracaoISSDataTable()
        MyBase.Tables.Add(Me.tableApuracaoISS)
        Me.tableDiferimentoSaida = New DiferimentoSaidaDataTable()
        MyBase.Tables.Add(Me.tableDiferimentoSaida)
        Me.tableRetencoesNaoPreenchidas = New RetencoesNaoPreenchidasDataTable()
        MyBase.Tables.Add(Me.tableRetencoesNaoPreenchidas)
        Me.tableNFEEventosManifestacaoVsCancelamento = New NFEEventosManifestacaoVsCancelamentoDataTable()
        MyBase.Tables.Add(Me.tableNFEEventosManifestacaoVsCancelamento)
        Me.tableInterestaduaisUso3_4_7_A = New InterestaduaisUso3_4_7_ADataTable()
        MyBase.Tables.Add(Me.tableInterestaduaisUso3_4_7_A)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRelNFe() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergenciasNCM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerialize_relatorio() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSubstituicaoExterna() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMapaResumo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMapaResumoSub() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAnaliseICMSProprio() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInterestaduaisUso3_4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDTE113() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCIAP_Apropriacao() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCIAP() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeR1400() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBUFFER_C400() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDIVERGENCIAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLivro_E_S() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLivro_RegistroApuracaoIPI() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLivro_RegistroApuracaoICMS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCRED_OUTORGADO() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBuffer_C800() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDIVERGENCIAS_IPI() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNFEEventos() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeConferencia_ST_IPI() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeITENS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCONTABILISTA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAjusteEstornoImposto() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInconsistenciasGIA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAjusteEstornoImposto_SUM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRelatorioFaturamento() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeGAREICMS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCPRB_Receitas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCPRB_Resumo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRelNFEntradasRecebidasDORMENIA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFEEF() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeG110() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTabela1() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTabela2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTabela3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergenciaCEST() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeR1400Itens() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergenciasOrigemMercadoria() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEANNotaCadastro() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNFEReferenciada() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeApuracaoIRPJCSLL() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAusencias_FCI() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFPC_RJ() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergenciasVeiculosUsados() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeREINFGeralR2010() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergenciasTipoItem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePortaria66Entradas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePortaria66Saidas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNFEReferenciada2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerialize_REINFRecibo_R2010() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNotasVendaRJ() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDeclanFaturamento() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRelCarneEntradas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCalculoDeRessarcimento() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNFEventosRecusa() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeProdutorRuralConsolidado() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNFEReferenciada3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergenciaCESTSAT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergenciaCESTSAT_PorProduto() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergFatorConvxFatorXML() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeConsultaLogAlteracaoSAT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeMeioPagamento() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePortaria66CFOPEntradas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePortaria66CFOPSaidas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePortaria66() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeProdutorRuralDetalhado() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBufferBem_G125() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeG126() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDivergenciasNCM_Escrituracao_vs_Cadastro() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePermissaoCreditoEntradas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeConsultaLogAlteracao() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeServicos() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeApuracaoISS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDiferimentoSaida() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRetencoesNaoPreenchidas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNFEEventosManifestacaoVsCancelamento() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInterestaduaisUso3_4_7_A() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As Relatorio = New Relatorio()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RelNFeDataTable
        Inherits Global.System.Data.TypedTableBase(Of RelNFeRow)
        
        Private columnSerie As Global.System.Data.DataColumn
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnCnpjCpf As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnValorTotal As Global.System.Data.DataColumn
        
        Private columnNumeroNFe As Global.System.Data.DataColumn
        
        Private columnChaveAcessoNFe As Global.System.Data.DataColumn
        
        Private columnSeqRecepcao As Global.System.Data.DataColumn
        
        Private columnAmbienteSubmetido As Global.System.Data.DataColumn
        
        Private columnDataHoraEnvio As Global.System.Data.DataColumn
        
        Private columnUF As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnCodigoResposta As Global.System.Data.DataColumn
        
        Private columnMensagemResposta As Global.System.Data.DataColumn
        
        Private columnReciboSefaz As Global.System.Data.DataColumn
        
        Private columnDataHoraRecibo As Global.System.Data.DataColumn
        
        Private columnProtocoloSefaz As Global.System.Data.DataColumn
        
        Private columnCNPJCPFEmitente As Global.System.Data.DataColumn
        
        Private columnRazaoSocialEmitente As Global.System.Data.DataColumn
        
        Private columnStatusConsultaNFe As Global.System.Data.DataColumn
        
        Private columnDataHoraConsultaNFe As Global.System.Data.DataColumn
        
        Private columnCodigoDoEvento As Global.System.Data.DataColumn
        
        Private columnDescricaoEvento As Global.System.Data.DataColumn
        
        Private columnModeloDocumento As Global.System.Data.DataColumn
        
        Private columnProtocoloSefazManif As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RelNFe"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SerieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumeroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumero
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataEmissaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEmissao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CnpjCpfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCnpjCpf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumeroNFeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroNFe
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event RelNFeRowChanging As RelNFeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event RelNFeRowChanged As RelNFeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event RelNFeRowDeleting As RelNFeRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event RelNFeRowDeleted As RelNFeRowChangeEventHandler
        
    End Class
    
End Class
