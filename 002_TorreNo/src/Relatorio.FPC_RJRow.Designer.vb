Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Ausencias_FCIRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Produto() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.ProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Produto' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.ProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrigemMercadoria() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.OrigemMercadoriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrigemMercadoria' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.OrigemMercadoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FCI() As String
            Get
                Try 
                    Return CType(Me(Me.tableAusencias_FCI.FCIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FCI' in table 'Ausencias_FCI' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAusencias_FCI.FCIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableAusencias_FCI.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableAusencias_FCI.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableAusencias_FCI.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtividadeNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.AtividadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtividadeNull()
            Me(Me.tableAusencias_FCI.AtividadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableAusencias_FCI.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableAusencias_FCI.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieNull()
            Me(Me.tableAusencias_FCI.SerieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableAusencias_FCI.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableAusencias_FCI.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrigemMercadoriaNull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.OrigemMercadoriaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrigemMercadoriaNull()
            Me(Me.tableAusencias_FCI.OrigemMercadoriaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFCINull() As Boolean
            Return Me.IsNull(Me.tableAusencias_FCI.FCIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFCINull()
            Me(Me.tableAusencias_FCI.FCIColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FPC_RJRow
        Inherits Global.System.Data.DataRow
        
        Private tableFPC_RJ As FPC_RJDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFPC_RJ = CType(Me.Table,FPC_RJDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoEs() As String
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.TipoEsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoEs' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.TipoEsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Especie() As String
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.EspecieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Especie' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.EspecieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SER() As String
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.SERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.SERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ITEM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.VL_ITEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ITEM' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.VL_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALIQ_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.ALIQ_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ_ICMS' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.ALIQ_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALIQ_ICMS_FCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.ALIQ_ICMS_FCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ_ICMS_FCP' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.ALIQ_ICMS_FCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS_FCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.VL_BC_ICMS_FCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS_FCP' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.VL_BC_ICMS_FCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS_FCP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFPC_RJ.VL_ICMS_FCPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS_FCP' in table 'FPC_RJ' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFPC_RJ.VL_ICMS_FCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableFPC_RJ.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoEsNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.TipoEsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoEsNull()
            Me(Me.tableFPC_RJ.TipoEsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEspecieNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.EspecieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEspecieNull()
            Me(Me.tableFPC_RJ.EspecieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableFPC_RJ.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.SERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERNull()
            Me(Me.tableFPC_RJ.SERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.VL_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ITEMNull()
            Me(Me.tableFPC_RJ.VL_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALIQ_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.ALIQ_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALIQ_ICMSNull()
            Me(Me.tableFPC_RJ.ALIQ_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALIQ_ICMS_FCPNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.ALIQ_ICMS_FCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALIQ_ICMS_FCPNull()
            Me(Me.tableFPC_RJ.ALIQ_ICMS_FCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMS_FCPNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.VL_BC_ICMS_FCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMS_FCPNull()
            Me(Me.tableFPC_RJ.VL_BC_ICMS_FCPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMSNull()
            Me(Me.tableFPC_RJ.VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_FCPNull() As Boolean
            Return Me.IsNull(Me.tableFPC_RJ.VL_ICMS_FCPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_FCPNull()
            Me(Me.tableFPC_RJ.VL_ICMS_FCPColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DivergenciasVeiculosUsadosRow
        Inherits Global.System.Data.DataRow
        
        Private tableDivergenciasVeiculosUsados As DivergenciasVeiculosUsadosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDivergenciasVeiculosUsados = CType(Me.Table,DivergenciasVeiculosUsadosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'DivergenciasVeiculosUsados' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'DivergenciasVeiculosUsados' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProduto() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.CodigoProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProduto' in table 'DivergenciasVeiculosUsados' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.CodigoProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'DivergenciasVeiculosUsados' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'DivergenciasVeiculosUsados' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BasePisXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.BasePisXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BasePisXML' in table 'DivergenciasVeiculosUsados' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.BasePisXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliqPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.AliqPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliqPIS' in table 'DivergenciasVeiculosUsados' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.AliqPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorPIS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.ValorPISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorPIS' in table 'DivergenciasVeiculosUsados' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.ValorPISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseCofinsXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.BaseCofinsXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseCofinsXML' in table 'DivergenciasVeiculosUsados' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.BaseCofinsXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliqCOFINS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.AliqCOFINSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliqCOFINS' in table 'DivergenciasVeiculosUsados' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.AliqCOFINSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorCOFINS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.ValorCOFINSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorCOFINS' in table 'DivergenciasVeiculosUsados' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.ValorCOFINSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BasePisCalculada() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.BasePisCalculadaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BasePisCalculada' in table 'DivergenciasVeiculosUsados' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.BasePisCalculadaColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
