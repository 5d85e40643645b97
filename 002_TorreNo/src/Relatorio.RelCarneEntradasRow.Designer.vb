Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DeclanFaturamentoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVl_FaturamentoNull() As Boolean
            Return Me.IsNull(Me.tableDeclanFaturamento.Vl_FaturamentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVl_FaturamentoNull()
            Me(Me.tableDeclanFaturamento.Vl_FaturamentoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RelCarneEntradasRow
        Inherits Global.System.Data.DataRow
        
        Private tableRelCarneEntradas As RelCarneEntradasDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelCarneEntradas = CType(Me.Table,RelCarneEntradasDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Emissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.EmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Emissao' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.EmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Atividade() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.AtividadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atividade' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.AtividadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProduto() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.CodigoProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProduto' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.CodigoProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.XML_CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_CFOP' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.XML_CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_CST() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.XML_CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_CST' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.XML_CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_VL_BASE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.XML_VL_BASEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_VL_BASE' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.XML_VL_BASEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_ALIQ() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.XML_ALIQColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_ALIQ' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.XML_ALIQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_REDUC() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.XML_REDUCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_REDUC' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.XML_REDUCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_VL_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.XML_VL_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_VL_ICMS' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.XML_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_CST() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.CADPROD_CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_CST' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.CADPROD_CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_VL_BASE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.CADPROD_VL_BASEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_VL_BASE' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.CADPROD_VL_BASEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_ALIQ() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.CADPROD_ALIQColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_ALIQ' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.CADPROD_ALIQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_REDUC() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.CADPROD_REDUCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_REDUC' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.CADPROD_REDUCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_VL_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.CADPROD_VL_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_VL_ICMS' in table 'RelCarneEntradas' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.CADPROD_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DIFERENCA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.DIFERENCAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIFERENCA' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.DIFERENCAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_VL_ICMS_PAUTA() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.CADPROD_VL_ICMS_PAUTAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_VL_ICMS_PAUTA' in table 'RelCarneEntradas' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.CADPROD_VL_ICMS_PAUTAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Emitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.EmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Emitente' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.EmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Observacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelCarneEntradas.ObservacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Observacao' in table 'RelCarneEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelCarneEntradas.ObservacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.EmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmissaoNull()
            Me(Me.tableRelCarneEntradas.EmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableRelCarneEntradas.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtividadeNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.AtividadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtividadeNull()
            Me(Me.tableRelCarneEntradas.AtividadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoProdutoNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.CodigoProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoNull()
            Me(Me.tableRelCarneEntradas.CodigoProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableRelCarneEntradas.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_CFOPNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.XML_CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_CFOPNull()
            Me(Me.tableRelCarneEntradas.XML_CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_CSTNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.XML_CSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_CSTNull()
            Me(Me.tableRelCarneEntradas.XML_CSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_VL_BASENull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.XML_VL_BASEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_VL_BASENull()
            Me(Me.tableRelCarneEntradas.XML_VL_BASEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_ALIQNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.XML_ALIQColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_ALIQNull()
            Me(Me.tableRelCarneEntradas.XML_ALIQColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_REDUCNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.XML_REDUCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_REDUCNull()
            Me(Me.tableRelCarneEntradas.XML_REDUCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.XML_VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_VL_ICMSNull()
            Me(Me.tableRelCarneEntradas.XML_VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_CSTNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.CADPROD_CSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_CSTNull()
            Me(Me.tableRelCarneEntradas.CADPROD_CSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_VL_BASENull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.CADPROD_VL_BASEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_VL_BASENull()
            Me(Me.tableRelCarneEntradas.CADPROD_VL_BASEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_ALIQNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.CADPROD_ALIQColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_ALIQNull()
            Me(Me.tableRelCarneEntradas.CADPROD_ALIQColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_REDUCNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.CADPROD_REDUCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_REDUCNull()
            Me(Me.tableRelCarneEntradas.CADPROD_REDUCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.CADPROD_VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_VL_ICMSNull()
            Me(Me.tableRelCarneEntradas.CADPROD_VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDIFERENCANull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.DIFERENCAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDIFERENCANull()
            Me(Me.tableRelCarneEntradas.DIFERENCAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCADPROD_VL_ICMS_PAUTANull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.CADPROD_VL_ICMS_PAUTAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCADPROD_VL_ICMS_PAUTANull()
            Me(Me.tableRelCarneEntradas.CADPROD_VL_ICMS_PAUTAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableRelCarneEntradas.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.EmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmitenteNull()
            Me(Me.tableRelCarneEntradas.EmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsObservacaoNull() As Boolean
            Return Me.IsNull(Me.tableRelCarneEntradas.ObservacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetObservacaoNull()
            Me(Me.tableRelCarneEntradas.ObservacaoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CalculoDeRessarcimentoRow
        Inherits Global.System.Data.DataRow
        
        Private tableCalculoDeRessarcimento As CalculoDeRessarcimentoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCalculoDeRessarcimento = CType(Me.Table,CalculoDeRessarcimentoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataDocumento() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCalculoDeRessarcimento.DataDocumentoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataDocumento' in table 'CalculoDeRessarcimento' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCalculoDeRessarcimento.DataDocumentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroDocumento() As String
            Get
                Try 
                    Return CType(Me(Me.tableCalculoDeRessarcimento.NumeroDocumentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroDocumento' in table 'CalculoDeRessarcimento' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCalculoDeRessarcimento.NumeroDocumentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProduto() As String
            Get
                Try 
                    Return CType(Me(Me.tableCalculoDeRessarcimento.CodigoProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProduto' in table 'CalculoDeRessarcimento' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCalculoDeRessarcimento.CodigoProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorItem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCalculoDeRessarcimento.ValorItemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorItem' in table 'CalculoDeRessarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCalculoDeRessarcimento.ValorItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorUnitarioICMSST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCalculoDeRessarcimento.ValorUnitarioICMSSTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorUnitarioICMSST' in table 'CalculoDeRessarcimento' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCalculoDeRessarcimento.ValorUnitarioICMSSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorTotalICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCalculoDeRessarcimento.ValorTotalICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorTotalICMS' in table 'CalculoDeRessarcimento' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCalculoDeRessarcimento.ValorTotalICMSColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
