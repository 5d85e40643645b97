Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AjusteEstornoImpostoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaginaFake() As String
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.PaginaFakeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaginaFake' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.PaginaFakeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_CRED() As String
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.COD_CREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_CRED' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.COD_CREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'AjusteEstornoImposto' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableAjusteEstornoImposto.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableAjusteEstornoImposto.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataMovimentoNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.DataMovimentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataMovimentoNull()
            Me(Me.tableAjusteEstornoImposto.DataMovimentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorItemNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.ValorItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorItemNull()
            Me(Me.tableAjusteEstornoImposto.ValorItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorPisNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.ValorPisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorPisNull()
            Me(Me.tableAjusteEstornoImposto.ValorPisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliquotaPisNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.AliquotaPisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliquotaPisNull()
            Me(Me.tableAjusteEstornoImposto.AliquotaPisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorCofinsNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.ValorCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorCofinsNull()
            Me(Me.tableAjusteEstornoImposto.ValorCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliquotaCofinsNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.AliquotaCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliquotaCofinsNull()
            Me(Me.tableAjusteEstornoImposto.AliquotaCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.ValorICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSNull()
            Me(Me.tableAjusteEstornoImposto.ValorICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliquotaICMSNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.AliquotaICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliquotaICMSNull()
            Me(Me.tableAjusteEstornoImposto.AliquotaICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTPisCofinsNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.CSTPisCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTPisCofinsNull()
            Me(Me.tableAjusteEstornoImposto.CSTPisCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTICMSNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.CSTICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTICMSNull()
            Me(Me.tableAjusteEstornoImposto.CSTICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorBaseICMSNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.ValorBaseICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorBaseICMSNull()
            Me(Me.tableAjusteEstornoImposto.ValorBaseICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorBaseNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.ValorBaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorBaseNull()
            Me(Me.tableAjusteEstornoImposto.ValorBaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorBaseCofinsNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.ValorBaseCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorBaseCofinsNull()
            Me(Me.tableAjusteEstornoImposto.ValorBaseCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaginaFakeNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.PaginaFakeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaginaFakeNull()
            Me(Me.tableAjusteEstornoImposto.PaginaFakeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_CREDNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.COD_CREDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_CREDNull()
            Me(Me.tableAjusteEstornoImposto.COD_CREDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableAjusteEstornoImposto.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InconsistenciasGIARow
        Inherits Global.System.Data.DataRow
        
        Private tableInconsistenciasGIA As InconsistenciasGIADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInconsistenciasGIA = CType(Me.Table,InconsistenciasGIADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.DT_DOCColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_MOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.COD_MODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOD' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.COD_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_SIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.COD_SITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SIT' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.COD_SITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.R150_PART_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_NOME' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.R150_PART_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.CST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST_ICMS' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.CST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Aliquota() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.AliquotaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aliquota' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.AliquotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Produto() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Produto' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorContabil() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorContabilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorContabil' in table 'InconsistenciasGIA' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorContabilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorBase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorBaseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorBase' in table 'InconsistenciasGIA' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorBaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorImposto() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorImpostoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorImposto' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorImpostoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorIsento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorIsentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorIsento' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorIsentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorOutras() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorOutrasColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorOutras' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorOutrasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorSTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorST' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorDesconto() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorDescontoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorDesconto' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorDescontoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorIPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorIPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorIPI' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorIPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorCanceladas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorCanceladasColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorCanceladas' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorCanceladasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diferenca() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.DiferencaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diferenca' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.DiferencaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorIPIDevolucao() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableInconsistenciasGIA.ValorIPIDevolucaoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorIPIDevolucao' in table 'InconsistenciasGIA' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInconsistenciasGIA.ValorIPIDevolucaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableInconsistenciasGIA.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableInconsistenciasGIA.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_MODNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_MODNull()
            Me(Me.tableInconsistenciasGIA.COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_SITNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.COD_SITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_SITNull()
            Me(Me.tableInconsistenciasGIA.COD_SITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableInconsistenciasGIA.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_NOMENull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.R150_PART_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_NOMENull()
            Me(Me.tableInconsistenciasGIA.R150_PART_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCST_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.CST_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCST_ICMSNull()
            Me(Me.tableInconsistenciasGIA.CST_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.CFOPColumn)
        End Function
        
    End Class
    
End Class
