Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DivergenciasVeiculosUsadosRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorPisCalculado() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.ValorPisCalculadoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorPisCalculado' in table 'DivergenciasVeiculosUsados' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.ValorPisCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseCofinsCalculada() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.BaseCofinsCalculadaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseCofinsCalculada' in table 'DivergenciasVeiculosUsados' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.BaseCofinsCalculadaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorCofinsCalculado() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.ValorCofinsCalculadoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorCofinsCalculado' in table 'DivergenciasVeiculosUsados' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.ValorCofinsCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiferencaBasePis() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.DiferencaBasePisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiferencaBasePis' in table 'DivergenciasVeiculosUsados' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.DiferencaBasePisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiferencaValorPis() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.DiferencaValorPisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiferencaValorPis' in table 'DivergenciasVeiculosUsados' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.DiferencaValorPisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiferencaBaseCofins() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.DiferencaBaseCofinsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiferencaBaseCofins' in table 'DivergenciasVeiculosUsados' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.DiferencaBaseCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DiferencaValorCofins() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.DiferencaValorCofinsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DiferencaValorCofins' in table 'DivergenciasVeiculosUsados' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.DiferencaValorCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliqCofinsCadastro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.AliqCofinsCadastroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliqCofinsCadastro' in table 'DivergenciasVeiculosUsados' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.AliqCofinsCadastroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AliqPISCadastro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasVeiculosUsados.AliqPISCadastroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AliqPISCadastro' in table 'DivergenciasVeiculosUsados' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasVeiculosUsados.AliqPISCadastroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableDivergenciasVeiculosUsados.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableDivergenciasVeiculosUsados.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoProdutoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.CodigoProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoNull()
            Me(Me.tableDivergenciasVeiculosUsados.CodigoProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableDivergenciasVeiculosUsados.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableDivergenciasVeiculosUsados.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBasePisXMLNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.BasePisXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBasePisXMLNull()
            Me(Me.tableDivergenciasVeiculosUsados.BasePisXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliqPISNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.AliqPISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliqPISNull()
            Me(Me.tableDivergenciasVeiculosUsados.AliqPISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorPISNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.ValorPISColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorPISNull()
            Me(Me.tableDivergenciasVeiculosUsados.ValorPISColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseCofinsXMLNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.BaseCofinsXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseCofinsXMLNull()
            Me(Me.tableDivergenciasVeiculosUsados.BaseCofinsXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliqCOFINSNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.AliqCOFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliqCOFINSNull()
            Me(Me.tableDivergenciasVeiculosUsados.AliqCOFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorCOFINSNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.ValorCOFINSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorCOFINSNull()
            Me(Me.tableDivergenciasVeiculosUsados.ValorCOFINSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBasePisCalculadaNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.BasePisCalculadaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBasePisCalculadaNull()
            Me(Me.tableDivergenciasVeiculosUsados.BasePisCalculadaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorPisCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.ValorPisCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorPisCalculadoNull()
            Me(Me.tableDivergenciasVeiculosUsados.ValorPisCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseCofinsCalculadaNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.BaseCofinsCalculadaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseCofinsCalculadaNull()
            Me(Me.tableDivergenciasVeiculosUsados.BaseCofinsCalculadaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorCofinsCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.ValorCofinsCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorCofinsCalculadoNull()
            Me(Me.tableDivergenciasVeiculosUsados.ValorCofinsCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencaBasePisNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.DiferencaBasePisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencaBasePisNull()
            Me(Me.tableDivergenciasVeiculosUsados.DiferencaBasePisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencaValorPisNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.DiferencaValorPisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencaValorPisNull()
            Me(Me.tableDivergenciasVeiculosUsados.DiferencaValorPisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencaBaseCofinsNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.DiferencaBaseCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencaBaseCofinsNull()
            Me(Me.tableDivergenciasVeiculosUsados.DiferencaBaseCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencaValorCofinsNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.DiferencaValorCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencaValorCofinsNull()
            Me(Me.tableDivergenciasVeiculosUsados.DiferencaValorCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliqCofinsCadastroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.AliqCofinsCadastroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliqCofinsCadastroNull()
            Me(Me.tableDivergenciasVeiculosUsados.AliqCofinsCadastroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliqPISCadastroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasVeiculosUsados.AliqPISCadastroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliqPISCadastroNull()
            Me(Me.tableDivergenciasVeiculosUsados.AliqPISCadastroColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class REINFGeralR2010Row
        Inherits Global.System.Data.DataRow
        
        Private tableREINFGeralR2010 As REINFGeralR2010DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableREINFGeralR2010 = CType(Me.Table,REINFGeralR2010DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nrInsc() As String
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.nrInscColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nrInsc' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.nrInscColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cnpjPrestador() As String
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.cnpjPrestadorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cnpjPrestador' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.cnpjPrestadorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrTotalBruto() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrTotalBrutoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrTotalBruto' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrTotalBrutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VlrTotalBaseRet() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.VlrTotalBaseRetColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrTotalBaseRet' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.VlrTotalBaseRetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrTotalRetPrinc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrTotalRetPrincColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrTotalRetPrinc' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrTotalRetPrincColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrTotalRetAdic() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrTotalRetAdicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrTotalRetAdic' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrTotalRetAdicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrTotalNRetPrinc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrTotalNRetPrincColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrTotalNRetPrinc' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrTotalNRetPrincColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrTotalNRetAdic() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrTotalNRetAdicColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrTotalNRetAdic' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrTotalNRetAdicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumDocto() As String
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.NumDoctoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumDocto' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.NumDoctoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.serieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'serie' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.serieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dtEmissaoNF() As String
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.dtEmissaoNFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dtEmissaoNF' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.dtEmissaoNFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrBruto() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrBrutoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrBruto' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrBrutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tpServico() As String
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.tpServicoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tpServico' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.tpServicoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrBaseRet() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrBaseRetColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrBaseRet' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrBaseRetColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrRetencao() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrRetencaoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrRetencao' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrRetencaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VlrRetSub() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.VlrRetSubColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VlrRetSub' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.VlrRetSubColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vlrNRetPrinc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.vlrNRetPrincColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vlrNRetPrinc' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.vlrNRetPrincColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
