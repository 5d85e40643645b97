'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Relatorio"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Private tableRelNFe As RelNFeDataTable
    
    Private tableDivergenciasNCM As DivergenciasNCMDataTable
    
    Private tablerelatorio As relatorioDataTable
    
    Private tableSubstituicaoExterna As SubstituicaoExternaDataTable
    
    Private tableMapaResumo As MapaResumoDataTable
    
    Private tableMapaResumoSub As MapaResumoSubDataTable
    
    Private tableAnaliseICMSProprio As AnaliseICMSProprioDataTable
    
    Private tableInterestaduaisUso3_4 As InterestaduaisUso3_4DataTable
    
    Private tableDTE113 As DTE113DataTable
    
    Private tableCIAP_Apropriacao As CIAP_ApropriacaoDataTable
    
    Private tableCIAP As CIAPDataTable
    
    Private tableR1400 As R1400DataTable
    
    Private tableBUFFER_C400 As BUFFER_C400DataTable
    
    Private tableDIVERGENCIAS As DIVERGENCIASDataTable
    
    Private tableLivro_E_S As Livro_E_SDataTable
    
    Private tableLivro_RegistroApuracaoIPI As Livro_RegistroApuracaoIPIDataTable
    
    Private tableLivro_RegistroApuracaoICMS As Livro_RegistroApuracaoICMSDataTable
    
    Private tableCRED_OUTORGADO As CRED_OUTORGADODataTable
    
    Private tableBuffer_C800 As Buffer_C800DataTable
    
    Private tableDIVERGENCIAS_IPI As DIVERGENCIAS_IPIDataTable
    
    Private tableNFEEventos As NFEEventosDataTable
    
    Private tableConferencia_ST_IPI As Conferencia_ST_IPIDataTable
    
    Private tableITENS As ITENSDataTable
    
    Private tableCONTABILISTA As CONTABILISTADataTable
    
    Private tableAjusteEstornoImposto As AjusteEstornoImpostoDataTable
    
    Private tableInconsistenciasGIA As InconsistenciasGIADataTable
    
    Private tableAjusteEstornoImposto_SUM As AjusteEstornoImposto_SUMDataTable
    
    Private tableRelatorioFaturamento As RelatorioFaturamentoDataTable
    
    Private tableGAREICMS As GAREICMSDataTable
    
    Private tableCPRB_Receitas As CPRB_ReceitasDataTable
    
    Private tableCPRB_Resumo As CPRB_ResumoDataTable
    
    Private tableRelNFEntradasRecebidasDORMENIA As RelNFEntradasRecebidasDORMENIADataTable
    
    Private tableFEEF As FEEFDataTable
    
    Private tableG110 As G110DataTable
    
    Private tableTabela1 As Tabela1DataTable
    
    Private tableTabela2 As Tabela2DataTable
    
    Private tableTabela3 As Tabela3DataTable
    
    Private tableDivergenciaCEST As DivergenciaCESTDataTable
    
    Private tableR1400Itens As R1400ItensDataTable
    
    Private tableDivergenciasOrigemMercadoria As DivergenciasOrigemMercadoriaDataTable
    
    Private tableEANNotaCadastro As EANNotaCadastroDataTable
    
    Private tableNFEReferenciada As NFEReferenciadaDataTable
    
    Private tableApuracaoIRPJCSLL As ApuracaoIRPJCSLLDataTable
    
    Private tableAusencias_FCI As Ausencias_FCIDataTable
    
    Private tableFPC_RJ As FPC_RJDataTable
    
    Private tableDivergenciasVeiculosUsados As DivergenciasVeiculosUsadosDataTable
    
    Private tableREINFGeralR2010 As REINFGeralR2010DataTable
    
    Private tableDivergenciasTipoItem As DivergenciasTipoItemDataTable
    
    Private tablePortaria66Entradas As Portaria66EntradasDataTable
    
    Private tablePortaria66Saidas As Portaria66SaidasDataTable
    
    Private tableNFEReferenciada2 As NFEReferenciada2DataTable
    
    Private _tableREINFRecibo_R2010 As _REINFRecibo_R2010DataTable
    
    Private tableNotasVendaRJ As NotasVendaRJDataTable
    
    Private tableDeclanFaturamento As DeclanFaturamentoDataTable
    
    Private tableRelCarneEntradas As RelCarneEntradasDataTable
    
    Private tableCalculoDeRessarcimento As CalculoDeRessarcimentoDataTable
    
    Private tableNFEventosRecusa As NFEventosRecusaDataTable
    
    Private tableProdutorRuralConsolidado As ProdutorRuralConsolidadoDataTable
    
    Private tableNFEReferenciada3 As NFEReferenciada3DataTable
    
    Private tableDivergenciaCESTSAT As DivergenciaCESTSATDataTable
    
    Private tableDivergenciaCESTSAT_PorProduto As DivergenciaCESTSAT_PorProdutoDataTable
    
    Private tableDivergFatorConvxFatorXML As DivergFatorConvxFatorXMLDataTable
    
    Private tableConsultaLogAlteracaoSAT As ConsultaLogAlteracaoSATDataTable
    
    Private tableMeioPagamento As MeioPagamentoDataTable
    
    Private tablePortaria66CFOPEntradas As Portaria66CFOPEntradasDataTable
    
    Private tablePortaria66CFOPSaidas As Portaria66CFOPSaidasDataTable
    
    Private tablePortaria66 As Portaria66DataTable
    
    Private tableProdutorRuralDetalhado As ProdutorRuralDetalhadoDataTable
    
    Private tableBufferBem_G125 As BufferBem_G125DataTable
    
    Private tableG126 As G126DataTable
    
    Private tableDivergenciasNCM_Escrituracao_vs_Cadastro As DivergenciasNCM_Escrituracao_vs_CadastroDataTable
    
    Private tablePermissaoCreditoEntradas As PermissaoCreditoEntradasDataTable
    
    Private tableConsultaLogAlteracao As ConsultaLogAlteracaoDataTable
    
    Private tableServicos As ServicosDataTable
    
    Private tableApuracaoISS As ApuracaoISSDataTable
    
    Private tableDiferimentoSaida As DiferimentoSaidaDataTable
    
    Private tableRetencoesNaoPreenchidas As RetencoesNaoPreenchidasDataTable
    
    Private tableNFEEventosManifestacaoVsCancelamento As NFEEventosManifestacaoVsCancelamentoDataTable
    
    Private tableInterestaduaisUso3_4_7_A As InterestaduaisUso3_4_7_ADataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("RelNFe")) Is Nothing) Then
                MyBase.Tables.Add(New RelNFeDataTable(ds.Tables("RelNFe")))
            End If
            If (Not (ds.Tables("DivergenciasNCM")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasNCMDataTable(ds.Tables("DivergenciasNCM")))
            End If
            If (Not (ds.Tables("relatorio")) Is Nothing) Then
                MyBase.Tables.Add(New relatorioDataTable(ds.Tables("relatorio")))
            End If
            If (Not (ds.Tables("SubstituicaoExterna")) Is Nothing) Then
                MyBase.Tables.Add(New SubstituicaoExternaDataTable(ds.Tables("SubstituicaoExterna")))
            End If
            If (Not (ds.Tables("MapaResumo")) Is Nothing) Then
                MyBase.Tables.Add(New MapaResumoDataTable(ds.Tables("MapaResumo")))
            End If
            If (Not (ds.Tables("MapaResumoSub")) Is Nothing) Then
                MyBase.Tables.Add(New MapaResumoSubDataTable(ds.Tables("MapaResumoSub")))
            End If
            If (Not (ds.Tables("AnaliseICMSProprio")) Is Nothing) Then
                MyBase.Tables.Add(New AnaliseICMSProprioDataTable(ds.Tables("AnaliseICMSProprio")))
            End If
            If (Not (ds.Tables("InterestaduaisUso3_4")) Is Nothing) Then
                MyBase.Tables.Add(New InterestaduaisUso3_4DataTable(ds.Tables("InterestaduaisUso3_4")))
            End If
            If (Not (ds.Tables("DTE113")) Is Nothing) Then
                MyBase.Tables.Add(New DTE113DataTable(ds.Tables("DTE113")))
            End If
            If (Not (ds.Tables("CIAP_Apropriacao")) Is Nothing) Then
                MyBase.Tables.Add(New CIAP_ApropriacaoDataTable(ds.Tables("CIAP_Apropriacao")))
            End If
            If (Not (ds.Tables("CIAP")) Is Nothing) Then
                MyBase.Tables.Add(New CIAPDataTable(ds.Tables("CIAP")))
            End If
            If (Not (ds.Tables("R1400")) Is Nothing) Then
                MyBase.Tables.Add(New R1400DataTable(ds.Tables("R1400")))
            End If
            If (Not (ds.Tables("BUFFER_C400")) Is Nothing) Then
                MyBase.Tables.Add(New BUFFER_C400DataTable(ds.Tables("BUFFER_C400")))
            End If
            If (Not (ds.Tables("DIVERGENCIAS")) Is Nothing) Then
                MyBase.Tables.Add(New DIVERGENCIASDataTable(ds.Tables("DIVERGENCIAS")))
            End If
            If (Not (ds.Tables("Livro_E_S")) Is Nothing) Then
                MyBase.Tables.Add(New Livro_E_SDataTable(ds.Tables("Livro_E_S")))
            End If
            If (Not (ds.Tables("Livro_RegistroApuracaoIPI")) Is Nothing) Then
                MyBase.Tables.Add(New Livro_RegistroApuracaoIPIDataTable(ds.Tables("Livro_RegistroApuracaoIPI")))
            End If
            If (Not (ds.Tables("Livro_RegistroApuracaoICMS")) Is Nothing) Then
                MyBase.Tables.Add(New Livro_RegistroApuracaoICMSDataTable(ds.Tables("Livro_RegistroApuracaoICMS")))
            End If
            If (Not (ds.Tables("CRED_OUTORGADO")) Is Nothing) Then
                MyBase.Tables.Add(New CRED_OUTORGADODataTable(ds.Tables("CRED_OUTORGADO")))
            End If
            If (Not (ds.Tables("Buffer_C800")) Is Nothing) Then
                MyBase.Tables.Add(New Buffer_C800DataTable(ds.Tables("Buffer_C800")))
            End If
            If (Not (ds.Tables("DIVERGENCIAS_IPI")) Is Nothing) Then
                MyBase.Tables.Add(New DIVERGENCIAS_IPIDataTable(ds.Tables("DIVERGENCIAS_IPI")))
            End If
            If (Not (ds.Tables("NFEEventos")) Is Nothing) Then
                MyBase.Tables.Add(New NFEEventosDataTable(ds.Tables("NFEEventos")))
            End If
            If (Not (ds.Tables("Conferencia_ST_IPI")) Is Nothing) Then
                MyBase.Tables.Add(New Conferencia_ST_IPIDataTable(ds.Tables("Conferencia_ST_IPI")))
            End If
            If (Not (ds.Tables("ITENS")) Is Nothing) Then
                MyBase.Tables.Add(New ITENSDataTable(ds.Tables("ITENS")))
            End If
            If (Not (ds.Tables("CONTABILISTA")) Is Nothing) Then
                MyBase.Tables.Add(New CONTABILISTADataTable(ds.Tables("CONTABILISTA")))
            End If
            If (Not (ds.Tables("AjusteEstornoImposto")) Is Nothing) Then
                MyBase.Tables.Add(New AjusteEstornoImpostoDataTable(ds.Tables("AjusteEstornoImposto")))
            End If
            If (Not (ds.Tables("InconsistenciasGIA")) Is Nothing) Then
                MyBase.Tables.Add(New InconsistenciasGIADataTable(ds.Tables("InconsistenciasGIA")))
            End If
            If (Not (ds.Tables("AjusteEstornoImposto_SUM")) Is Nothing) Then
                MyBase.Tables.Add(New AjusteEstornoImposto_SUMDataTable(ds.Tables("AjusteEstornoImposto_SUM")))
            End If
            If (Not (ds.Tables("RelatorioFaturamento")) Is Nothing) Then
                MyBase.Tables.Add(New RelatorioFaturamentoDataTable(ds.Tables("RelatorioFaturamento")))
            End If
            If (Not (ds.Tables("GAREICMS")) Is Nothing) Then
                MyBase.Tables.Add(New GAREICMSDataTable(ds.Tables("GAREICMS")))
            End If
            If (Not (ds.Tables("CPRB_Receitas")) Is Nothing) Then
                MyBase.Tables.Add(New CPRB_ReceitasDataTable(ds.Tables("CPRB_Receitas")))
            End If
            If (Not (ds.Tables("CPRB_Resumo")) Is Nothing) Then
                MyBase.Tables.Add(New CPRB_ResumoDataTable(ds.Tables("CPRB_Resumo")))
            End If
            If (Not (ds.Tables("RelNFEntradasRecebidasDORMENIA")) Is Nothing) Then
                MyBase.Tables.Add(New RelNFEntradasRecebidasDORMENIADataTable(ds.Tables("RelNFEntradasRecebidasDORMENIA")))
            End If
            If (Not (ds.Tables("FEEF")) Is Nothing) Then
                MyBase.Tables.Add(New FEEFDataTable(ds.Tables("FEEF")))
            End If
            If (Not (ds.Tables("G110")) Is Nothing) Then
                MyBase.Tables.Add(New G110DataTable(ds.Tables("G110")))
            End If
            If (Not (ds.Tables("Tabela1")) Is Nothing) Then
                MyBase.Tables.Add(New Tabela1DataTable(ds.Tables("Tabela1")))
            End If
            If (Not (ds.Tables("Tabela2")) Is Nothing) Then
                MyBase.Tables.Add(New Tabela2DataTable(ds.Tables("Tabela2")))
            End If
            If (Not (ds.Tables("Tabela3")) Is Nothing) Then
                MyBase.Tables.Add(New Tabela3DataTable(ds.Tables("Tabela3")))
            End If
            If (Not (ds.Tables("DivergenciaCEST")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciaCESTDataTable(ds.Tables("DivergenciaCEST")))
            End If
            If (Not (ds.Tables("R1400Itens")) Is Nothing) Then
                MyBase.Tables.Add(New R1400ItensDataTable(ds.Tables("R1400Itens")))
            End If
            If (Not (ds.Tables("DivergenciasOrigemMercadoria")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasOrigemMercadoriaDataTable(ds.Tables("DivergenciasOrigemMercadoria")))
            End If
            If (Not (ds.Tables("EANNotaCadastro")) Is Nothing) Then
                MyBase.Tables.Add(New EANNotaCadastroDataTable(ds.Tables("EANNotaCadastro")))
            End If
            If (Not (ds.Tables("NFEReferenciada")) Is Nothing) Then
                MyBase.Tables.Add(New NFEReferenciadaDataTable(ds.Tables("NFEReferenciada")))
            End If
            If (Not (ds.Tables("ApuracaoIRPJCSLL")) Is Nothing) Then
                MyBase.Tables.Add(New ApuracaoIRPJCSLLDataTable(ds.Tables("ApuracaoIRPJCSLL")))
            End If
            If (Not (ds.Tables("Ausencias_FCI")) Is Nothing) Then
                MyBase.Tables.Add(New Ausencias_FCIDataTable(ds.Tables("Ausencias_FCI")))
            End If
            If (Not (ds.Tables("FPC_RJ")) Is Nothing) Then
                MyBase.Tables.Add(New FPC_RJDataTable(ds.Tables("FPC_RJ")))
            End If
            If (Not (ds.Tables("DivergenciasVeiculosUsados")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasVeiculosUsadosDataTable(ds.Tables("DivergenciasVeiculosUsados")))
            End If
            If (Not (ds.Tables("REINFGeralR2010")) Is Nothing) Then
                MyBase.Tables.Add(New REINFGeralR2010DataTable(ds.Tables("REINFGeralR2010")))
            End If
            If (Not (ds.Tables("DivergenciasTipoItem")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasTipoItemDataTable(ds.Tables("DivergenciasTipoItem")))
            End If
            If (Not (ds.Tables("Portaria66Entradas")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66EntradasDataTable(ds.Tables("Portaria66Entradas")))
            End If
            If (Not (ds.Tables("Portaria66Saidas")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66SaidasDataTable(ds.Tables("Portaria66Saidas")))
            End If
            If (Not (ds.Tables("NFEReferenciada2")) Is Nothing) Then
                MyBase.Tables.Add(New NFEReferenciada2DataTable(ds.Tables("NFEReferenciada2")))
            End If
            If (Not (ds.Tables("REINFRecibo-R2010")) Is Nothing) Then
                MyBase.Tables.Add(New _REINFRecibo_R2010DataTable(ds.Tables("REINFRecibo-R2010")))
            End If
            If (Not (ds.Tables("NotasVendaRJ")) Is Nothing) Then
                MyBase.Tables.Add(New NotasVendaRJDataTable(ds.Tables("NotasVendaRJ")))
            End If
            If (Not (ds.Tables("DeclanFaturamento")) Is Nothing) Then
                MyBase.Tables.Add(New DeclanFaturamentoDataTable(ds.Tables("DeclanFaturamento")))
            End If
            If (Not (ds.Tables("RelCarneEntradas")) Is Nothing) Then
                MyBase.Tables.Add(New RelCarneEntradasDataTable(ds.Tables("RelCarneEntradas")))
            End If
            If (Not (ds.Tables("CalculoDeRessarcimento")) Is Nothing) Then
                MyBase.Tables.Add(New CalculoDeRessarcimentoDataTable(ds.Tables("CalculoDeRessarcimento")))
            End If
            If (Not (ds.Tables("NFEventosRecusa")) Is Nothing) Then
                MyBase.Tables.Add(New NFEventosRecusaDataTable(ds.Tables("NFEventosRecusa")))
            End If
            If (Not (ds.Tables("ProdutorRuralConsolidado")) Is Nothing) Then
                MyBase.Tables.Add(New ProdutorRuralConsolidadoDataTable(ds.Tables("ProdutorRuralConsolidado")))
            End If
            If (Not (ds.Tables("NFEReferenciada3")) Is Nothing) Then
                MyBase.Tables.Add(New NFEReferenciada3DataTable(ds.Tables("NFEReferenciada3")))
            End If
            If (Not (ds.Tables("DivergenciaCESTSAT")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciaCESTSATDataTable(ds.Tables("DivergenciaCESTSAT")))
            End If
            If (Not (ds.Tables("DivergenciaCESTSAT_PorProduto")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciaCESTSAT_PorProdutoDataTable(ds.Tables("DivergenciaCESTSAT_PorProduto")))
            End If
            If (Not (ds.Tables("DivergFatorConvxFatorXML")) Is Nothing) Then
                MyBase.Tables.Add(New DivergFatorConvxFatorXMLDataTable(ds.Tables("DivergFatorConvxFatorXML")))
            End If
            If (Not (ds.Tables("ConsultaLogAlteracaoSAT")) Is Nothing) Then
                MyBase.Tables.Add(New ConsultaLogAlteracaoSATDataTable(ds.Tables("ConsultaLogAlteracaoSAT")))
            End If
            If (Not (ds.Tables("MeioPagamento")) Is Nothing) Then
                MyBase.Tables.Add(New MeioPagamentoDataTable(ds.Tables("MeioPagamento")))
            End If
            If (Not (ds.Tables("Portaria66CFOPEntradas")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66CFOPEntradasDataTable(ds.Tables("Portaria66CFOPEntradas")))
            End If
            If (Not (ds.Tables("Portaria66CFOPSaidas")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66CFOPSaidasDataTable(ds.Tables("Portaria66CFOPSaidas")))
            End If
            If (Not (ds.Tables("Portaria66")) Is Nothing) Then
                MyBase.Tables.Add(New Portaria66DataTable(ds.Tables("Portaria66")))
            End If
            If (Not (ds.Tables("ProdutorRuralDetalhado")) Is Nothing) Then
                MyBase.Tables.Add(New ProdutorRuralDetalhadoDataTable(ds.Tables("ProdutorRuralDetalhado")))
            End If
            If (Not (ds.Tables("BufferBem_G125")) Is Nothing) Then
                MyBase.Tables.Add(New BufferBem_G125DataTable(ds.Tables("BufferBem_G125")))
            End If
            If (Not (ds.Tables("G126")) Is Nothing) Then
                MyBase.Tables.Add(New G126DataTable(ds.Tables("G126")))
            End If
            If (Not (ds.Tables("DivergenciasNCM_Escrituracao_vs_Cadastro")) Is Nothing) Then
                MyBase.Tables.Add(New DivergenciasNCM_Escrituracao_vs_CadastroDataTable(ds.Tables("DivergenciasNCM_Escrituracao_vs_Cadastro")))
            End If
            If (Not (ds.Tables("PermissaoCreditoEntradas")) Is Nothing) Then
                MyBase.Tables.Add(New PermissaoCreditoEntradasDataTable(ds.Tables("PermissaoCreditoEntradas")))
            End If
            If (Not (ds.Tables("ConsultaLogAlteracao")) Is Nothing) Then
                MyBase.Tables.Add(New ConsultaLogAlteracaoDataTable(ds.Tables("ConsultaLogAlteracao")))
            End If
            If (Not (ds.Tables("SERVICOS")) Is Nothing) Then
                MyBase.Tables.Add(New ServicosDataTable(ds.Tables("SERVICOS")))
            End If
            If (Not (ds.Tables("ApuracaoISS")) Is Nothing) Then
                MyBase.Tables.Add(New ApuracaoISSDataTable(ds.Tables("ApuracaoISS")))
            End If
            If (Not (ds.Tables("DiferimentoSaida")) Is Nothing) Then
                MyBase.Tables.Add(New DiferimentoSaidaDataTable(ds.Tables("DiferimentoSaida")))
            End If
            If (Not (ds.Tables("RetencoesNaoPreenchidas")) Is Nothing) Then
                MyBase.Tables.Add(New RetencoesNaoPreenchidasDataTable(ds.Tables("RetencoesNaoPreenchidas")))
            End If
            If (Not (ds.Tables("NFEEventosManifestacaoVsCancelamento")) Is Nothing) Then
                MyBase.Tables.Add(New NFEEventosManifestacaoVsCancelamentoDataTable(ds.Tables("NFEEventosManifestacaoVsCancelamento")))
            End If
            If (Not (ds.Tables("InterestaduaisUso3_4_7_A")) Is Nothing) Then
                MyBase.Tables.Add(New InterestaduaisUso3_4_7_ADataTable(ds.Tables("InterestaduaisUso3_4_7_A")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RelNFe() As RelNFeDataTable
        Get
            Return Me.tableRelNFe
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DivergenciasNCM() As DivergenciasNCMDataTable
        Get
            Return Me.tableDivergenciasNCM
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _relatorio() As relatorioDataTable
        Get
            Return Me.tablerelatorio
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SubstituicaoExterna() As SubstituicaoExternaDataTable
        Get
            Return Me.tableSubstituicaoExterna
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MapaResumo() As MapaResumoDataTable
        Get
            Return Me.tableMapaResumo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MapaResumoSub() As MapaResumoSubDataTable
        Get
            Return Me.tableMapaResumoSub
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AnaliseICMSProprio() As AnaliseICMSProprioDataTable
        Get
            Return Me.tableAnaliseICMSProprio
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InterestaduaisUso3_4() As InterestaduaisUso3_4DataTable
        Get
            Return Me.tableInterestaduaisUso3_4
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DTE113() As DTE113DataTable
        Get
            Return Me.tableDTE113
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CIAP_Apropriacao() As CIAP_ApropriacaoDataTable
        Get
            Return Me.tableCIAP_Apropriacao
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CIAP() As CIAPDataTable
        Get
            Return Me.tableCIAP
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property R1400() As R1400DataTable
        Get
            Return Me.tableR1400
        End Get
    End Property
    
End Class
