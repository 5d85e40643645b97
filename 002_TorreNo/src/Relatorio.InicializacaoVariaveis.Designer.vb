Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Inicializa as variáveis wrapping de acesso a tabela.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableRelNFe = CType(MyBase.Tables("RelNFe"),RelNFeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRelNFe) Is Nothing) Then
                Me.tableRelNFe.InitVars
            End If
        End If
        Me.tableDivergenciasNCM = CType(MyBase.Tables("DivergenciasNCM"),DivergenciasNCMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergenciasNCM) Is Nothing) Then
                Me.tableDivergenciasNCM.InitVars
            End If
        End If
        Me.tablerelatorio = CType(MyBase.Tables("relatorio"),relatorioDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerelatorio) Is Nothing) Then
                Me.tablerelatorio.InitVars
            End If
        End If
        Me.tableSubstituicaoExterna = CType(MyBase.Tables("SubstituicaoExterna"),SubstituicaoExternaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSubstituicaoExterna) Is Nothing) Then
                Me.tableSubstituicaoExterna.InitVars
            End If
        End If
        Me.tableMapaResumo = CType(MyBase.Tables("MapaResumo"),MapaResumoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMapaResumo) Is Nothing) Then
                Me.tableMapaResumo.InitVars
            End If
        End If
        Me.tableMapaResumoSub = CType(MyBase.Tables("MapaResumoSub"),MapaResumoSubDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMapaResumoSub) Is Nothing) Then
                Me.tableMapaResumoSub.InitVars
            End If
        End If
        Me.tableAnaliseICMSProprio = CType(MyBase.Tables("AnaliseICMSProprio"),AnaliseICMSProprioDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAnaliseICMSProprio) Is Nothing) Then
                Me.tableAnaliseICMSProprio.InitVars
            End If
        End If
        Me.tableInterestaduaisUso3_4 = CType(MyBase.Tables("InterestaduaisUso3_4"),InterestaduaisUso3_4DataTable)
        If (initTable = true) Then
            If (Not (Me.tableInterestaduaisUso3_4) Is Nothing) Then
                Me.tableInterestaduaisUso3_4.InitVars
            End If
        End If
        Me.tableDTE113 = CType(MyBase.Tables("DTE113"),DTE113DataTable)
        If (initTable = true) Then
            If (Not (Me.tableDTE113) Is Nothing) Then
                Me.tableDTE113.InitVars
            End If
        End If
        Me.tableCIAP_Apropriacao = CType(MyBase.Tables("CIAP_Apropriacao"),CIAP_ApropriacaoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCIAP_Apropriacao) Is Nothing) Then
                Me.tableCIAP_Apropriacao.InitVars
            End If
        End If
        Me.tableCIAP = CType(MyBase.Tables("CIAP"),CIAPDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCIAP) Is Nothing) Then
                Me.tableCIAP.InitVars
            End If
        End If
        Me.tableR1400 = CType(MyBase.Tables("R1400"),R1400DataTable)
        If (initTable = true) Then
            If (Not (Me.tableR1400) Is Nothing) Then
                Me.tableR1400.InitVars
            End If
        End If
        Me.tableBUFFER_C400 = CType(MyBase.Tables("BUFFER_C400"),BUFFER_C400DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBUFFER_C400) Is Nothing) Then
                Me.tableBUFFER_C400.InitVars
            End If
        End If
        Me.tableDIVERGENCIAS = CType(MyBase.Tables("DIVERGENCIAS"),DIVERGENCIASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDIVERGENCIAS) Is Nothing) Then
                Me.tableDIVERGENCIAS.InitVars
            End If
        End If
        Me.tableLivro_E_S = CType(MyBase.Tables("Livro_E_S"),Livro_E_SDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLivro_E_S) Is Nothing) Then
                Me.tableLivro_E_S.InitVars
            End If
        End If
        Me.tableLivro_RegistroApuracaoIPI = CType(MyBase.Tables("Livro_RegistroApuracaoIPI"),Livro_RegistroApuracaoIPIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLivro_RegistroApuracaoIPI) Is Nothing) Then
                Me.tableLivro_RegistroApuracaoIPI.InitVars
            End If
        End If
        Me.tableLivro_RegistroApuracaoICMS = CType(MyBase.Tables("Livro_RegistroApuracaoICMS"),Livro_RegistroApuracaoICMSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLivro_RegistroApuracaoICMS) Is Nothing) Then
                Me.tableLivro_RegistroApuracaoICMS.InitVars
            End If
        End If
        Me.tableCRED_OUTORGADO = CType(MyBase.Tables("CRED_OUTORGADO"),CRED_OUTORGADODataTable)
        If (initTable = true) Then
            If (Not (Me.tableCRED_OUTORGADO) Is Nothing) Then
                Me.tableCRED_OUTORGADO.InitVars
            End If
        End If
        Me.tableBuffer_C800 = CType(MyBase.Tables("Buffer_C800"),Buffer_C800DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBuffer_C800) Is Nothing) Then
                Me.tableBuffer_C800.InitVars
            End If
        End If
        Me.tableDIVERGENCIAS_IPI = CType(MyBase.Tables("DIVERGENCIAS_IPI"),DIVERGENCIAS_IPIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDIVERGENCIAS_IPI) Is Nothing) Then
                Me.tableDIVERGENCIAS_IPI.InitVars
            End If
        End If
        Me.tableNFEEventos = CType(MyBase.Tables("NFEEventos"),NFEEventosDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNFEEventos) Is Nothing) Then
                Me.tableNFEEventos.InitVars
            End If
        End If
        Me.tableConferencia_ST_IPI = CType(MyBase.Tables("Conferencia_ST_IPI"),Conferencia_ST_IPIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableConferencia_ST_IPI) Is Nothing) Then
                Me.tableConferencia_ST_IPI.InitVars
            End If
        End If
        Me.tableITENS = CType(MyBase.Tables("ITENS"),ITENSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableITENS) Is Nothing) Then
                Me.tableITENS.InitVars
            End If
        End If
        Me.tableCONTABILISTA = CType(MyBase.Tables("CONTABILISTA"),CONTABILISTADataTable)
        If (initTable = true) Then
            If (Not (Me.tableCONTABILISTA) Is Nothing) Then
                Me.tableCONTABILISTA.InitVars
            End If
        End If
        Me.tableAjusteEstornoImposto = CType(MyBase.Tables("AjusteEstornoImposto"),AjusteEstornoImpostoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAjusteEstornoImposto) Is Nothing) Then
                Me.tableAjusteEstornoImposto.InitVars
            End If
        End If
        Me.tableInconsistenciasGIA = CType(MyBase.Tables("InconsistenciasGIA"),InconsistenciasGIADataTable)
        If (initTable = true) Then
            If (Not (Me.tableInconsistenciasGIA) Is Nothing) Then
                Me.tableInconsistenciasGIA.InitVars
            End If
        End If
        Me.tableAjusteEstornoImposto_SUM = CType(MyBase.Tables("AjusteEstornoImposto_SUM"),AjusteEstornoImposto_SUMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAjusteEstornoImposto_SUM) Is Nothing) Then
                Me.tableAjusteEstornoImposto_SUM.InitVars
            End If
        End If
        Me.tableRelatorioFaturamento = CType(MyBase.Tables("RelatorioFaturamento"),RelatorioFaturamentoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRelatorioFaturamento) Is Nothing) Then
                Me.tableRelatorioFaturamento.InitVars
            End If
        End If
        Me.tableGAREICMS = CType(MyBase.Tables("GAREICMS"),GAREICMSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGAREICMS) Is Nothing) Then
                Me.tableGAREICMS.InitVars
            End If
        End If
        Me.tableCPRB_Receitas = CType(MyBase.Tables("CPRB_Receitas"),CPRB_ReceitasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCPRB_Receitas) Is Nothing) Then
                Me.tableCPRB_Receitas.InitVars
            End If
        End If
        Me.tableCPRB_Resumo = CType(MyBase.Tables("CPRB_Resumo"),CPRB_ResumoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCPRB_Resumo) Is Nothing) Then
                Me.tableCPRB_Resumo.InitVars
            End If
        End If
        Me.tableRelNFEntradasRecebidasDORMENIA = CType(MyBase.Tables("RelNFEntradasRecebidasDORMENIA"),RelNFEntradasRecebidasDORMENIADataTable)
        If (initTable = true) Then
            If (Not (Me.tableRelNFEntradasRecebidasDORMENIA) Is Nothing) Then
                Me.tableRelNFEntradasRecebidasDORMENIA.InitVars
            End If
        End If
        Me.tableFEEF = CType(MyBase.Tables("FEEF"),FEEFDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFEEF) Is Nothing) Then
                Me.tableFEEF.InitVars
            End If
        End If
        Me.tableG110 = CType(MyBase.Tables("G110"),G110DataTable)
        If (initTable = true) Then
            If (Not (Me.tableG110) Is Nothing) Then
                Me.tableG110.InitVars
            End If
        End If
        Me.tableTabela1 = CType(MyBase.Tables("Tabela1"),Tabela1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableTabela1) Is Nothing) Then
                Me.tableTabela1.InitVars
            End If
        End If
        Me.tableTabela2 = CType(MyBase.Tables("Tabela2"),Tabela2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableTabela2) Is Nothing) Then
                Me.tableTabela2.InitVars
            End If
        End If
        Me.tableTabela3 = CType(MyBase.Tables("Tabela3"),Tabela3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableTabela3) Is Nothing) Then
                Me.tableTabela3.InitVars
            End If
        End If
        Me.tableDivergenciaCEST = CType(MyBase.Tables("DivergenciaCEST"),DivergenciaCESTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergenciaCEST) Is Nothing) Then
                Me.tableDivergenciaCEST.InitVars
            End If
        End If
        Me.tableR1400Itens = CType(MyBase.Tables("R1400Itens"),R1400ItensDataTable)
        If (initTable = true) Then
            If (Not (Me.tableR1400Itens) Is Nothing) Then
                Me.tableR1400Itens.InitVars
            End If
        End If
        Me.tableDivergenciasOrigemMercadoria = CType(MyBase.Tables("DivergenciasOrigemMercadoria"),DivergenciasOrigemMercadoriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergenciasOrigemMercadoria) Is Nothing) Then
                Me.tableDivergenciasOrigemMercadoria.InitVars
            End If
        End If
        Me.tableEANNotaCadastro = CType(MyBase.Tables("EANNotaCadastro"),EANNotaCadastroDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEANNotaCadastro) Is Nothing) Then
                Me.tableEANNotaCadastro.InitVars
            End If
        End If
        Me.tableNFEReferenciada = CType(MyBase.Tables("NFEReferenciada"),NFEReferenciadaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNFEReferenciada) Is Nothing) Then
                Me.tableNFEReferenciada.InitVars
            End If
        End If
        Me.tableApuracaoIRPJCSLL = CType(MyBase.Tables("ApuracaoIRPJCSLL"),ApuracaoIRPJCSLLDataTable)
        If (initTable = true) Then
            If (Not (Me.tableApuracaoIRPJCSLL) Is Nothing) Then
                Me.tableApuracaoIRPJCSLL.InitVars
            End If
        End If
        Me.tableAusencias_FCI = CType(MyBase.Tables("Ausencias_FCI"),Ausencias_FCIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAusencias_FCI) Is Nothing) Then
                Me.tableAusencias_FCI.InitVars
            End If
        End If
        Me.tableFPC_RJ = CType(MyBase.Tables("FPC_RJ"),FPC_RJDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFPC_RJ) Is Nothing) Then
                Me.tableFPC_RJ.InitVars
            End If
        End If
        Me.tableDivergenciasVeiculosUsados = CType(MyBase.Tables("DivergenciasVeiculosUsados"),DivergenciasVeiculosUsadosDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergenciasVeiculosUsados) Is Nothing) Then
                Me.tableDivergenciasVeiculosUsados.InitVars
            End If
        End If
        Me.tableREINFGeralR2010 = CType(MyBase.Tables("REINFGeralR2010"),REINFGeralR2010DataTable)
        If (initTable = true) Then
            If (Not (Me.tableREINFGeralR2010) Is Nothing) Then
                Me.tableREINFGeralR2010.InitVars
            End If
        End If
        Me.tableDivergenciasTipoItem = CType(MyBase.Tables("DivergenciasTipoItem"),DivergenciasTipoItemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergenciasTipoItem) Is Nothing) Then
                Me.tableDivergenciasTipoItem.InitVars
            End If
        End If
        Me.tablePortaria66Entradas = CType(MyBase.Tables("Portaria66Entradas"),Portaria66EntradasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePortaria66Entradas) Is Nothing) Then
                Me.tablePortaria66Entradas.InitVars
            End If
        End If
        Me.tablePortaria66Saidas = CType(MyBase.Tables("Portaria66Saidas"),Portaria66SaidasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePortaria66Saidas) Is Nothing) Then
                Me.tablePortaria66Saidas.InitVars
            End If
        End If
        Me.tableNFEReferenciada2 = CType(MyBase.Tables("NFEReferenciada2"),NFEReferenciada2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableNFEReferenciada2) Is Nothing) Then
                Me.tableNFEReferenciada2.InitVars
            End If
        End If
        Me._tableREINFRecibo_R2010 = CType(MyBase.Tables("REINFRecibo-R2010"),_REINFRecibo_R2010DataTable)
        If (initTable = true) Then
            If (Not (Me._tableREINFRecibo_R2010) Is Nothing) Then
                Me._tableREINFRecibo_R2010.InitVars
            End If
        End If
        Me.tableNotasVendaRJ = CType(MyBase.Tables("NotasVendaRJ"),NotasVendaRJDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNotasVendaRJ) Is Nothing) Then
                Me.tableNotasVendaRJ.InitVars
            End If
        End If
        Me.tableDeclanFaturamento = CType(MyBase.Tables("DeclanFaturamento"),DeclanFaturamentoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDeclanFaturamento) Is Nothing) Then
                Me.tableDeclanFaturamento.InitVars
            End If
        End If
        Me.tableRelCarneEntradas = CType(MyBase.Tables("RelCarneEntradas"),RelCarneEntradasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRelCarneEntradas) Is Nothing) Then
                Me.tableRelCarneEntradas.InitVars
            End If
        End If
        Me.tableCalculoDeRessarcimento = CType(MyBase.Tables("CalculoDeRessarcimento"),CalculoDeRessarcimentoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCalculoDeRessarcimento) Is Nothing) Then
                Me.tableCalculoDeRessarcimento.InitVars
            End If
        End If
        Me.tableNFEventosRecusa = CType(MyBase.Tables("NFEventosRecusa"),NFEventosRecusaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNFEventosRecusa) Is Nothing) Then
                Me.tableNFEventosRecusa.InitVars
            End If
        End If
        Me.tableProdutorRuralConsolidado = CType(MyBase.Tables("ProdutorRuralConsolidado"),ProdutorRuralConsolidadoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProdutorRuralConsolidado) Is Nothing) Then
                Me.tableProdutorRuralConsolidado.InitVars
            End If
        End If
        Me.tableNFEReferenciada3 = CType(MyBase.Tables("NFEReferenciada3"),NFEReferenciada3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableNFEReferenciada3) Is Nothing) Then
                Me.tableNFEReferenciada3.InitVars
            End If
        End If
        Me.tableDivergenciaCESTSAT = CType(MyBase.Tables("DivergenciaCESTSAT"),DivergenciaCESTSATDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergenciaCESTSAT) Is Nothing) Then
                Me.tableDivergenciaCESTSAT.InitVars
            End If
        End If
        Me.tableDivergenciaCESTSAT_PorProduto = CType(MyBase.Tables("DivergenciaCESTSAT_PorProduto"),DivergenciaCESTSAT_PorProdutoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergenciaCESTSAT_PorProduto) Is Nothing) Then
                Me.tableDivergenciaCESTSAT_PorProduto.InitVars
            End If
        End If
        Me.tableDivergFatorConvxFatorXML = CType(MyBase.Tables("DivergFatorConvxFatorXML"),DivergFatorConvxFatorXMLDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergFatorConvxFatorXML) Is Nothing) Then
                Me.tableDivergFatorConvxFatorXML.InitVars
            End If
        End If
        Me.tableConsultaLogAlteracaoSAT = CType(MyBase.Tables("ConsultaLogAlteracaoSAT"),ConsultaLogAlteracaoSATDataTable)
        If (initTable = true) Then
            If (Not (Me.tableConsultaLogAlteracaoSAT) Is Nothing) Then
                Me.tableConsultaLogAlteracaoSAT.InitVars
            End If
        End If
        Me.tableMeioPagamento = CType(MyBase.Tables("MeioPagamento"),MeioPagamentoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMeioPagamento) Is Nothing) Then
                Me.tableMeioPagamento.InitVars
            End If
        End If
        Me.tablePortaria66CFOPEntradas = CType(MyBase.Tables("Portaria66CFOPEntradas"),Portaria66CFOPEntradasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePortaria66CFOPEntradas) Is Nothing) Then
                Me.tablePortaria66CFOPEntradas.InitVars
            End If
        End If
        Me.tablePortaria66CFOPSaidas = CType(MyBase.Tables("Portaria66CFOPSaidas"),Portaria66CFOPSaidasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePortaria66CFOPSaidas) Is Nothing) Then
                Me.tablePortaria66CFOPSaidas.InitVars
            End If
        End If
        Me.tablePortaria66 = CType(MyBase.Tables("Portaria66"),Portaria66DataTable)
        If (initTable = true) Then
            If (Not (Me.tablePortaria66) Is Nothing) Then
                Me.tablePortaria66.InitVars
            End If
        End If
        Me.tableProdutorRuralDetalhado = CType(MyBase.Tables("ProdutorRuralDetalhado"),ProdutorRuralDetalhadoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProdutorRuralDetalhado) Is Nothing) Then
                Me.tableProdutorRuralDetalhado.InitVars
            End If
        End If
        Me.tableBufferBem_G125 = CType(MyBase.Tables("BufferBem_G125"),BufferBem_G125DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBufferBem_G125) Is Nothing) Then
                Me.tableBufferBem_G125.InitVars
            End If
        End If
        Me.tableG126 = CType(MyBase.Tables("G126"),G126DataTable)
        If (initTable = true) Then
            If (Not (Me.tableG126) Is Nothing) Then
                Me.tableG126.InitVars
            End If
        End If
        Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro = CType(MyBase.Tables("DivergenciasNCM_Escrituracao_vs_Cadastro"),DivergenciasNCM_Escrituracao_vs_CadastroDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro) Is Nothing) Then
                Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.InitVars
            End If
        End If
        Me.tablePermissaoCreditoEntradas = CType(MyBase.Tables("PermissaoCreditoEntradas"),PermissaoCreditoEntradasDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePermissaoCreditoEntradas) Is Nothing) Then
                Me.tablePermissaoCreditoEntradas.InitVars
            End If
        End If
        Me.tableConsultaLogAlteracao = CType(MyBase.Tables("ConsultaLogAlteracao"),ConsultaLogAlteracaoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableConsultaLogAlteracao) Is Nothing) Then
                Me.tableConsultaLogAlteracao.InitVars
            End If
        End If
        Me.tableServicos = CType(MyBase.Tables("SERVICOS"),ServicosDataTable)
        If (initTable = true) Then
            If (Not (Me.tableServicos) Is Nothing) Then
                Me.tableServicos.InitVars
            End If
        End If
        Me.tableApuracaoISS = CType(MyBase.Tables("ApuracaoISS"),ApuracaoISSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableApuracaoISS) Is Nothing) Then
                Me.tableApuracaoISS.InitVars
            End If
        End If
        Me.tableDiferimentoSaida = CType(MyBase.Tables("DiferimentoSaida"),DiferimentoSaidaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDiferimentoSaida) Is Nothing) Then
                Me.tableDiferimentoSaida.InitVars
            End If
        End If
        Me.tableRetencoesNaoPreenchidas = CType(MyBase.Tables("RetencoesNaoPreenchidas"),RetencoesNaoPreenchidasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRetencoesNaoPreenchidas) Is Nothing) Then
                Me.tableRetencoesNaoPreenchidas.InitVars
            End If
        End If
        Me.tableNFEEventosManifestacaoVsCancelamento = CType(MyBase.Tables("NFEEventosManifestacaoVsCancelamento"),NFEEventosManifestacaoVsCancelamentoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNFEEventosManifestacaoVsCancelamento) Is Nothing) Then
                Me.tableNFEEventosManifestacaoVsCancelamento.InitVars
            End If
        End If
        Me.tableInterestaduaisUso3_4_7_A = CType(MyBase.Tables("InterestaduaisUso3_4_7_A"),InterestaduaisUso3_4_7_ADataTable)
        If (initTable = true) Then
            If (Not (Me.tableInterestaduaisUso3_4_7_A) Is Nothing) Then
                Me.tableInterestaduaisUso3_4_7_A.InitVars
            End If
        End If
    End Sub
    
End Class
