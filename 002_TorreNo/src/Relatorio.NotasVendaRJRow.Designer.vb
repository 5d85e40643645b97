Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NFEReferenciada2Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoNull()
            Me(Me.tableNFEReferenciada2.CodigoProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencaNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada2.DiferencaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencaNull()
            Me(Me.tableNFEReferenciada2.DiferencaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class _REINFRecibo_R2010Row
        Inherits Global.System.Data.DataRow
        
        Private _tableREINFRecibo_R2010 As _REINFRecibo_R2010DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._tableREINFRecibo_R2010 = CType(Me.Table,_REINFRecibo_R2010DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cnpjPrestador() As String
            Get
                Try 
                    Return CType(Me(Me._tableREINFRecibo_R2010.cnpjPrestadorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cnpjPrestador' in table 'REINFRecibo-R2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._tableREINFRecibo_R2010.cnpjPrestadorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrTotalBaseRet() As Decimal
            Get
                Try 
                    Return CType(Me(Me._tableREINFRecibo_R2010.vlrTotalBaseRetColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrTotalBaseRet' in table 'REINFRecibo-R2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._tableREINFRecibo_R2010.vlrTotalBaseRetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CRTom() As String
            Get
                Try 
                    Return CType(Me(Me._tableREINFRecibo_R2010.CRTomColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CRTom' in table 'REINFRecibo-R2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._tableREINFRecibo_R2010.CRTomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VlrCRTom() As Decimal
            Get
                Try 
                    Return CType(Me(Me._tableREINFRecibo_R2010.VlrCRTomColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VlrCRTom' in table 'REINFRecibo-R2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._tableREINFRecibo_R2010.VlrCRTomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VlrCRTomSusp() As Decimal
            Get
                Try 
                    Return CType(Me(Me._tableREINFRecibo_R2010.VlrCRTomSuspColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VlrCRTomSusp' in table 'REINFRecibo-R2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._tableREINFRecibo_R2010.VlrCRTomSuspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property razaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me._tableREINFRecibo_R2010.razaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'razaoSocial' in table 'REINFRecibo-R2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._tableREINFRecibo_R2010.razaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscnpjPrestadorNull() As Boolean
            Return Me.IsNull(Me._tableREINFRecibo_R2010.cnpjPrestadorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcnpjPrestadorNull()
            Me(Me._tableREINFRecibo_R2010.cnpjPrestadorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrTotalBaseRetNull() As Boolean
            Return Me.IsNull(Me._tableREINFRecibo_R2010.vlrTotalBaseRetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrTotalBaseRetNull()
            Me(Me._tableREINFRecibo_R2010.vlrTotalBaseRetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCRTomNull() As Boolean
            Return Me.IsNull(Me._tableREINFRecibo_R2010.CRTomColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCRTomNull()
            Me(Me._tableREINFRecibo_R2010.CRTomColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVlrCRTomNull() As Boolean
            Return Me.IsNull(Me._tableREINFRecibo_R2010.VlrCRTomColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVlrCRTomNull()
            Me(Me._tableREINFRecibo_R2010.VlrCRTomColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVlrCRTomSuspNull() As Boolean
            Return Me.IsNull(Me._tableREINFRecibo_R2010.VlrCRTomSuspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVlrCRTomSuspNull()
            Me(Me._tableREINFRecibo_R2010.VlrCRTomSuspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrazaoSocialNull() As Boolean
            Return Me.IsNull(Me._tableREINFRecibo_R2010.razaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrazaoSocialNull()
            Me(Me._tableREINFRecibo_R2010.razaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NotasVendaRJRow
        Inherits Global.System.Data.DataRow
        
        Private tableNotasVendaRJ As NotasVendaRJDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNotasVendaRJ = CType(Me.Table,NotasVendaRJDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.SerieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serie' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.SerieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJ() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.CNPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJ' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.CNPJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Produto() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.ProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Produto' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.ProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorItem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.ValorItemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorItem' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.ValorItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorContabil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.ValorContabilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorContabil' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.ValorContabilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorFrete() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.ValorFreteColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorFrete' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.ValorFreteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorItem_Frete() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.ValorItem_FreteColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorItem_Frete' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.ValorItem_FreteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorContabil_Frete() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.ValorContabil_FreteColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorContabil_Frete' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.ValorContabil_FreteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalFrete() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableNotasVendaRJ.TotalFreteColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalFrete' in table 'NotasVendaRJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotasVendaRJ.TotalFreteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableNotasVendaRJ.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieNull()
            Me(Me.tableNotasVendaRJ.SerieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableNotasVendaRJ.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.CNPJColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJNull()
            Me(Me.tableNotasVendaRJ.CNPJColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableNotasVendaRJ.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableNotasVendaRJ.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableNotasVendaRJ.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableNotasVendaRJ.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorItemNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.ValorItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorItemNull()
            Me(Me.tableNotasVendaRJ.ValorItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorContabilNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.ValorContabilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorContabilNull()
            Me(Me.tableNotasVendaRJ.ValorContabilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorFreteNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.ValorFreteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorFreteNull()
            Me(Me.tableNotasVendaRJ.ValorFreteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorItem_FreteNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.ValorItem_FreteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorItem_FreteNull()
            Me(Me.tableNotasVendaRJ.ValorItem_FreteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorContabil_FreteNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.ValorContabil_FreteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorContabil_FreteNull()
            Me(Me.tableNotasVendaRJ.ValorContabil_FreteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalFreteNull() As Boolean
            Return Me.IsNull(Me.tableNotasVendaRJ.TotalFreteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalFreteNull()
            Me(Me.tableNotasVendaRJ.TotalFreteColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DeclanFaturamentoRow
        Inherits Global.System.Data.DataRow
        
        Private tableDeclanFaturamento As DeclanFaturamentoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDeclanFaturamento = CType(Me.Table,DeclanFaturamentoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ano() As String
            Get
                Try 
                    Return CType(Me(Me.tableDeclanFaturamento.AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ano' in table 'DeclanFaturamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDeclanFaturamento.AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mes() As String
            Get
                Try 
                    Return CType(Me(Me.tableDeclanFaturamento.MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mes' in table 'DeclanFaturamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDeclanFaturamento.MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_Receita() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDeclanFaturamento.VL_ReceitaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_Receita' in table 'DeclanFaturamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDeclanFaturamento.VL_ReceitaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vl_Servico() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDeclanFaturamento.Vl_ServicoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vl_Servico' in table 'DeclanFaturamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDeclanFaturamento.Vl_ServicoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vl_Faturamento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDeclanFaturamento.Vl_FaturamentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vl_Faturamento' in table 'DeclanFaturamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDeclanFaturamento.Vl_FaturamentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoNull() As Boolean
            Return Me.IsNull(Me.tableDeclanFaturamento.AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoNull()
            Me(Me.tableDeclanFaturamento.AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesNull() As Boolean
            Return Me.IsNull(Me.tableDeclanFaturamento.MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesNull()
            Me(Me.tableDeclanFaturamento.MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ReceitaNull() As Boolean
            Return Me.IsNull(Me.tableDeclanFaturamento.VL_ReceitaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ReceitaNull()
            Me(Me.tableDeclanFaturamento.VL_ReceitaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVl_ServicoNull() As Boolean
            Return Me.IsNull(Me.tableDeclanFaturamento.Vl_ServicoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVl_ServicoNull()
            Me(Me.tableDeclanFaturamento.Vl_ServicoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
