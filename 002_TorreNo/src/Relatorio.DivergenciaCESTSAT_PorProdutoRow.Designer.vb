Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NFEReferenciada3Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveAcessoNFENull()
            Me(Me.tableNFEReferenciada3.ChaveAcessoNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChaveAcessoNFERefNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada3.ChaveAcessoNFERefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveAcessoNFERefNull()
            Me(Me.tableNFEReferenciada3.ChaveAcessoNFERefColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada3.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableNFEReferenciada3.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteRefNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada3.CNPJCPFEmitenteRefColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteRefNull()
            Me(Me.tableNFEReferenciada3.CNPJCPFEmitenteRefColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DivergenciaCESTSATRow
        Inherits Global.System.Data.DataRow
        
        Private tableDivergenciaCESTSAT As DivergenciaCESTSATDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDivergenciaCESTSAT = CType(Me.Table,DivergenciaCESTSATDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nserieSAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT.nserieSATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nserieSAT' in table 'DivergenciaCESTSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT.nserieSATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroNFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT.NumeroNFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroNFE' in table 'DivergenciaCESTSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT.NumeroNFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'DivergenciaCESTSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProduto() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT.CodigoProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProduto' in table 'DivergenciaCESTSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT.CodigoProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'DivergenciaCESTSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CESTNota() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT.CESTNotaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CESTNota' in table 'DivergenciaCESTSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT.CESTNotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CESTCadastro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT.CESTCadastroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CESTCadastro' in table 'DivergenciaCESTSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT.CESTCadastroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProdutoCadastro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT.CodigoProdutoCadastroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProdutoCadastro' in table 'DivergenciaCESTSAT' is DBNul" & _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT.CodigoProdutoCadastroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnserieSATNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT.nserieSATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnserieSATNull()
            Me(Me.tableDivergenciaCESTSAT.nserieSATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNFENull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT.NumeroNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNFENull()
            Me(Me.tableDivergenciaCESTSAT.NumeroNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableDivergenciaCESTSAT.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoProdutoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT.CodigoProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoNull()
            Me(Me.tableDivergenciaCESTSAT.CodigoProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableDivergenciaCESTSAT.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCESTNotaNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT.CESTNotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCESTNotaNull()
            Me(Me.tableDivergenciaCESTSAT.CESTNotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCESTCadastroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT.CESTCadastroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCESTCadastroNull()
            Me(Me.tableDivergenciaCESTSAT.CESTCadastroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoProdutoCadastroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT.CodigoProdutoCadastroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoCadastroNull()
            Me(Me.tableDivergenciaCESTSAT.CodigoProdutoCadastroColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DivergenciaCESTSAT_PorProdutoRow
        Inherits Global.System.Data.DataRow
        
        Private tableDivergenciaCESTSAT_PorProduto As DivergenciaCESTSAT_PorProdutoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDivergenciaCESTSAT_PorProduto = CType(Me.Table,DivergenciaCESTSAT_PorProdutoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nserieSAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT_PorProduto.nserieSATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nserieSAT' in table 'DivergenciaCESTSAT_PorProduto' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT_PorProduto.nserieSATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroNFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT_PorProduto.NumeroNFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroNFE' in table 'DivergenciaCESTSAT_PorProduto' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT_PorProduto.NumeroNFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT_PorProduto.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'DivergenciaCESTSAT_PorProduto' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT_PorProduto.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProduto() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT_PorProduto.CodigoProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProduto' in table 'DivergenciaCESTSAT_PorProduto' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT_PorProduto.CodigoProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT_PorProduto.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'DivergenciaCESTSAT_PorProduto' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT_PorProduto.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CESTNota() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT_PorProduto.CESTNotaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CESTNota' in table 'DivergenciaCESTSAT_PorProduto' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT_PorProduto.CESTNotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CESTCadastro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT_PorProduto.CESTCadastroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CESTCadastro' in table 'DivergenciaCESTSAT_PorProduto' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT_PorProduto.CESTCadastroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProdutoCadastro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciaCESTSAT_PorProduto.CodigoProdutoCadastroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProdutoCadastro' in table 'DivergenciaCESTSAT_PorProdu"& _ 
                            "to' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciaCESTSAT_PorProduto.CodigoProdutoCadastroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnserieSATNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT_PorProduto.nserieSATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnserieSATNull()
            Me(Me.tableDivergenciaCESTSAT_PorProduto.nserieSATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNFENull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT_PorProduto.NumeroNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNFENull()
            Me(Me.tableDivergenciaCESTSAT_PorProduto.NumeroNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT_PorProduto.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableDivergenciaCESTSAT_PorProduto.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoProdutoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT_PorProduto.CodigoProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoNull()
            Me(Me.tableDivergenciaCESTSAT_PorProduto.CodigoProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT_PorProduto.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableDivergenciaCESTSAT_PorProduto.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCESTNotaNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT_PorProduto.CESTNotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCESTNotaNull()
            Me(Me.tableDivergenciaCESTSAT_PorProduto.CESTNotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCESTCadastroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT_PorProduto.CESTCadastroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCESTCadastroNull()
            Me(Me.tableDivergenciaCESTSAT_PorProduto.CESTCadastroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoProdutoCadastroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciaCESTSAT_PorProduto.CodigoProdutoCadastroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoCadastroNull()
            Me(Me.tableDivergenciaCESTSAT_PorProduto.CodigoProdutoCadastroColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DivergFatorConvxFatorXMLRow
        Inherits Global.System.Data.DataRow
        
        Private tableDivergFatorConvxFatorXML As DivergFatorConvxFatorXMLDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDivergFatorConvxFatorXML = CType(Me.Table,DivergFatorConvxFatorXMLDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergFatorConvxFatorXML.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'DivergFatorConvxFatorXML' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergFatorConvxFatorXML.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DatadaEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergFatorConvxFatorXML.DatadaEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DatadaEmissao' in table 'DivergFatorConvxFatorXML' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergFatorConvxFatorXML.DatadaEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Produto() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergFatorConvxFatorXML.ProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Produto' in table 'DivergFatorConvxFatorXML' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergFatorConvxFatorXML.ProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergFatorConvxFatorXML.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'DivergFatorConvxFatorXML' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergFatorConvxFatorXML.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FarorEscrituracao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergFatorConvxFatorXML.FarorEscrituracaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FarorEscrituracao' in table 'DivergFatorConvxFatorXML' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergFatorConvxFatorXML.FarorEscrituracaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FatorXML() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergFatorConvxFatorXML.FatorXMLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FatorXML' in table 'DivergFatorConvxFatorXML' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergFatorConvxFatorXML.FatorXMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodFornecedor() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergFatorConvxFatorXML.CodFornecedorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodFornecedor' in table 'DivergFatorConvxFatorXML' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergFatorConvxFatorXML.CodFornecedorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fornecedor() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergFatorConvxFatorXML.FornecedorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fornecedor' in table 'DivergFatorConvxFatorXML' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergFatorConvxFatorXML.FornecedorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableDivergFatorConvxFatorXML.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableDivergFatorConvxFatorXML.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatadaEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergFatorConvxFatorXML.DatadaEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatadaEmissaoNull()
            Me(Me.tableDivergFatorConvxFatorXML.DatadaEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableDivergFatorConvxFatorXML.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableDivergFatorConvxFatorXML.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergFatorConvxFatorXML.DescricaoColumn)
        End Function
        
    End Class
    
End Class
