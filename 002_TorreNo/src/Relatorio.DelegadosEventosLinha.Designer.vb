Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DiferimentoSaidaRowChangeEvent
        Inherits Global.System.EventArgs
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DiferimentoSaidaRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class RetencoesNaoPreenchidasRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RetencoesNaoPreenchidasRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RetencoesNaoPreenchidasRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RetencoesNaoPreenchidasRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class NFEEventosManifestacaoVsCancelamentoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As NFEEventosManifestacaoVsCancelamentoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As NFEEventosManifestacaoVsCancelamentoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As NFEEventosManifestacaoVsCancelamentoRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class InterestaduaisUso3_4_7_ARowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As InterestaduaisUso3_4_7_ARow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As InterestaduaisUso3_4_7_ARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As InterestaduaisUso3_4_7_ARow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Public Delegate Sub AjusteEstornoImpostoRowChangeEventHandler(ByVal sender As Object, ByVal e As AjusteEstornoImpostoRowChangeEvent)
    
    Public Delegate Sub AjusteEstornoImposto_SUMRowChangeEventHandler(ByVal sender As Object, ByVal e As AjusteEstornoImposto_SUMRowChangeEvent)
    
    Public Delegate Sub AnaliseICMSProprioRowChangeEventHandler(ByVal sender As Object, ByVal e As AnaliseICMSProprioRowChangeEvent)
    
    Public Delegate Sub ApuracaoIRPJCSLLRowChangeEventHandler(ByVal sender As Object, ByVal e As ApuracaoIRPJCSLLRowChangeEvent)
    
    Public Delegate Sub ApuracaoISSRowChangeEventHandler(ByVal sender As Object, ByVal e As ApuracaoISSRowChangeEvent)
    
    Public Delegate Sub Ausencias_FCIRowChangeEventHandler(ByVal sender As Object, ByVal e As Ausencias_FCIRowChangeEvent)
    
    Public Delegate Sub BUFFER_C400RowChangeEventHandler(ByVal sender As Object, ByVal e As BUFFER_C400RowChangeEvent)
    
    Public Delegate Sub BufferBem_G125RowChangeEventHandler(ByVal sender As Object, ByVal e As BufferBem_G125RowChangeEvent)
    
    Public Delegate Sub Buffer_C800RowChangeEventHandler(ByVal sender As Object, ByVal e As Buffer_C800RowChangeEvent)
    
    Public Delegate Sub CIAPRowChangeEventHandler(ByVal sender As Object, ByVal e As CIAPRowChangeEvent)
    
    Public Delegate Sub CIAP_ApropriacaoRowChangeEventHandler(ByVal sender As Object, ByVal e As CIAP_ApropriacaoRowChangeEvent)
    
    Public Delegate Sub CONTABILISTARowChangeEventHandler(ByVal sender As Object, ByVal e As CONTABILISTARowChangeEvent)
    
    Public Delegate Sub CPRB_ReceitasRowChangeEventHandler(ByVal sender As Object, ByVal e As CPRB_ReceitasRowChangeEvent)
    
    Public Delegate Sub CPRB_ResumoRowChangeEventHandler(ByVal sender As Object, ByVal e As CPRB_ResumoRowChangeEvent)
    
    Public Delegate Sub CRED_OUTORGADORowChangeEventHandler(ByVal sender As Object, ByVal e As CRED_OUTORGADORowChangeEvent)
    
    Public Delegate Sub CalculoDeRessarcimentoRowChangeEventHandler(ByVal sender As Object, ByVal e As CalculoDeRessarcimentoRowChangeEvent)
    
    Public Delegate Sub Conferencia_ST_IPIRowChangeEventHandler(ByVal sender As Object, ByVal e As Conferencia_ST_IPIRowChangeEvent)
    
    Public Delegate Sub ConsultaLogAlteracaoRowChangeEventHandler(ByVal sender As Object, ByVal e As ConsultaLogAlteracaoRowChangeEvent)
    
    Public Delegate Sub ConsultaLogAlteracaoSATRowChangeEventHandler(ByVal sender As Object, ByVal e As ConsultaLogAlteracaoSATRowChangeEvent)
    
    Public Delegate Sub DIVERGENCIASRowChangeEventHandler(ByVal sender As Object, ByVal e As DIVERGENCIASRowChangeEvent)
    
    Public Delegate Sub DIVERGENCIAS_IPIRowChangeEventHandler(ByVal sender As Object, ByVal e As DIVERGENCIAS_IPIRowChangeEvent)
    
    Public Delegate Sub DTE113RowChangeEventHandler(ByVal sender As Object, ByVal e As DTE113RowChangeEvent)
    
    Public Delegate Sub DeclanFaturamentoRowChangeEventHandler(ByVal sender As Object, ByVal e As DeclanFaturamentoRowChangeEvent)
    
    Public Delegate Sub DiferimentoSaidaRowChangeEventHandler(ByVal sender As Object, ByVal e As DiferimentoSaidaRowChangeEvent)
    
    Public Delegate Sub DivergFatorConvxFatorXMLRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergFatorConvxFatorXMLRowChangeEvent)
    
    Public Delegate Sub DivergenciaCESTRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergenciaCESTRowChangeEvent)
    
    Public Delegate Sub DivergenciaCESTSATRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergenciaCESTSATRowChangeEvent)
    
    Public Delegate Sub DivergenciaCESTSAT_PorProdutoRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergenciaCESTSAT_PorProdutoRowChangeEvent)
    
    Public Delegate Sub DivergenciasNCMRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergenciasNCMRowChangeEvent)
    
    Public Delegate Sub DivergenciasNCM_Escrituracao_vs_CadastroRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergenciasNCM_Escrituracao_vs_CadastroRowChangeEvent)
    
    Public Delegate Sub DivergenciasOrigemMercadoriaRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergenciasOrigemMercadoriaRowChangeEvent)
    
    Public Delegate Sub DivergenciasTipoItemRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergenciasTipoItemRowChangeEvent)
    
    Public Delegate Sub DivergenciasVeiculosUsadosRowChangeEventHandler(ByVal sender As Object, ByVal e As DivergenciasVeiculosUsadosRowChangeEvent)
    
    Public Delegate Sub EANNotaCadastroRowChangeEventHandler(ByVal sender As Object, ByVal e As EANNotaCadastroRowChangeEvent)
    
    Public Delegate Sub FEEFRowChangeEventHandler(ByVal sender As Object, ByVal e As FEEFRowChangeEvent)
    
    Public Delegate Sub FPC_RJRowChangeEventHandler(ByVal sender As Object, ByVal e As FPC_RJRowChangeEvent)
    
    Public Delegate Sub G110RowChangeEventHandler(ByVal sender As Object, ByVal e As G110RowChangeEvent)
    
    Public Delegate Sub G126RowChangeEventHandler(ByVal sender As Object, ByVal e As G126RowChangeEvent)
    
    Public Delegate Sub GAREICMSRowChangeEventHandler(ByVal sender As Object, ByVal e As GAREICMSRowChangeEvent)
    
    Public Delegate Sub ITENSRowChangeEventHandler(ByVal sender As Object, ByVal e As ITENSRowChangeEvent)
    
    Public Delegate Sub InconsistenciasGIARowChangeEventHandler(ByVal sender As Object, ByVal e As InconsistenciasGIARowChangeEvent)
    
    Public Delegate Sub InterestaduaisUso3_4RowChangeEventHandler(ByVal sender As Object, ByVal e As InterestaduaisUso3_4RowChangeEvent)
    
    Public Delegate Sub Livro_E_SRowChangeEventHandler(ByVal sender As Object, ByVal e As Livro_E_SRowChangeEvent)
    
    Public Delegate Sub Livro_RegistroApuracaoICMSRowChangeEventHandler(ByVal sender As Object, ByVal e As Livro_RegistroApuracaoICMSRowChangeEvent)
    
    Public Delegate Sub Livro_RegistroApuracaoIPIRowChangeEventHandler(ByVal sender As Object, ByVal e As Livro_RegistroApuracaoIPIRowChangeEvent)
    
    Public Delegate Sub MapaResumoRowChangeEventHandler(ByVal sender As Object, ByVal e As MapaResumoRowChangeEvent)
    
    Public Delegate Sub MapaResumoSubRowChangeEventHandler(ByVal sender As Object, ByVal e As MapaResumoSubRowChangeEvent)
    
    Public Delegate Sub MeioPagamentoRowChangeEventHandler(ByVal sender As Object, ByVal e As MeioPagamentoRowChangeEvent)
    
    Public Delegate Sub NFEEventosRowChangeEventHandler(ByVal sender As Object, ByVal e As NFEEventosRowChangeEvent)
    
    Public Delegate Sub NFEReferenciada2RowChangeEventHandler(ByVal sender As Object, ByVal e As NFEReferenciada2RowChangeEvent)
    
    Public Delegate Sub NFEReferenciada3RowChangeEventHandler(ByVal sender As Object, ByVal e As NFEReferenciada3RowChangeEvent)
    
    Public Delegate Sub NFEReferenciadaRowChangeEventHandler(ByVal sender As Object, ByVal e As NFEReferenciadaRowChangeEvent)
    
    Public Delegate Sub NFEventosRecusaRowChangeEventHandler(ByVal sender As Object, ByVal e As NFEventosRecusaRowChangeEvent)
    
    Public Delegate Sub NotasVendaRJRowChangeEventHandler(ByVal sender As Object, ByVal e As NotasVendaRJRowChangeEvent)
    
    Public Delegate Sub PermissaoCreditoEntradasRowChangeEventHandler(ByVal sender As Object, ByVal e As PermissaoCreditoEntradasRowChangeEvent)
    
    Public Delegate Sub Portaria66CFOPEntradasRowChangeEventHandler(ByVal sender As Object, ByVal e As Portaria66CFOPEntradasRowChangeEvent)
    
    Public Delegate Sub Portaria66CFOPSaidasRowChangeEventHandler(ByVal sender As Object, ByVal e As Portaria66CFOPSaidasRowChangeEvent)
    
    Public Delegate Sub Portaria66EntradasRowChangeEventHandler(ByVal sender As Object, ByVal e As Portaria66EntradasRowChangeEvent)
    
    Public Delegate Sub Portaria66RowChangeEventHandler(ByVal sender As Object, ByVal e As Portaria66RowChangeEvent)
    
    Public Delegate Sub Portaria66SaidasRowChangeEventHandler(ByVal sender As Object, ByVal e As Portaria66SaidasRowChangeEvent)
    
    Public Delegate Sub ProdutorRuralConsolidadoRowChangeEventHandler(ByVal sender As Object, ByVal e As ProdutorRuralConsolidadoRowChangeEvent)
    
    Public Delegate Sub ProdutorRuralDetalhadoRowChangeEventHandler(ByVal sender As Object, ByVal e As ProdutorRuralDetalhadoRowChangeEvent)
    
    Public Delegate Sub R1400ItensRowChangeEventHandler(ByVal sender As Object, ByVal e As R1400ItensRowChangeEvent)
    
    Public Delegate Sub R1400RowChangeEventHandler(ByVal sender As Object, ByVal e As R1400RowChangeEvent)
    
    Public Delegate Sub REINFGeralR2010RowChangeEventHandler(ByVal sender As Object, ByVal e As REINFGeralR2010RowChangeEvent)
    
    Public Delegate Sub RelCarneEntradasRowChangeEventHandler(ByVal sender As Object, ByVal e As RelCarneEntradasRowChangeEvent)
    
    Public Delegate Sub RelNFEntradasRecebidasDORMENIARowChangeEventHandler(ByVal sender As Object, ByVal e As RelNFEntradasRecebidasDORMENIARowChangeEvent)
    
    Public Delegate Sub RelNFeRowChangeEventHandler(ByVal sender As Object, ByVal e As RelNFeRowChangeEvent)
    
    Public Delegate Sub RelatorioFaturamentoRowChangeEventHandler(ByVal sender As Object, ByVal e As RelatorioFaturamentoRowChangeEvent)
    
    Public Delegate Sub ServicosRowChangeEventHandler(ByVal sender As Object, ByVal e As ServicosRowChangeEvent)
    
    Public Delegate Sub SubstituicaoExternaRowChangeEventHandler(ByVal sender As Object, ByVal e As SubstituicaoExternaRowChangeEvent)
    
    Public Delegate Sub Tabela1RowChangeEventHandler(ByVal sender As Object, ByVal e As Tabela1RowChangeEvent)
    
    Public Delegate Sub Tabela2RowChangeEventHandler(ByVal sender As Object, ByVal e As Tabela2RowChangeEvent)
    
    Public Delegate Sub Tabela3RowChangeEventHandler(ByVal sender As Object, ByVal e As Tabela3RowChangeEvent)
    
    Public Delegate Sub _REINFRecibo_R2010RowChangeEventHandler(ByVal sender As Object, ByVal e As _REINFRecibo_R2010RowChangeEvent)
    
    Public Delegate Sub relatorioRowChangeEventHandler(ByVal sender As Object, ByVal e As relatorioRowChangeEvent)
    
    Public Delegate Sub RetencoesNaoPreenchidasRowChangeEventHandler(ByVal sender As Object, ByVal e As RetencoesNaoPreenchidasRowChangeEvent)
    
    Public Delegate Sub NFEEventosManifestacaoVsCancelamentoRowChangeEventHandler(ByVal sender As Object, ByVal e As NFEEventosManifestacaoVsCancelamentoRowChangeEvent)
    
    Public Delegate Sub InterestaduaisUso3_4_7_ARowChangeEventHandler(ByVal sender As Object, ByVal e As InterestaduaisUso3_4_7_ARowChangeEvent)
End Class
