Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DivergenciasNCMRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NCMNota() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM.NCMNotaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NCMNota' in table 'DivergenciasNCM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM.NCMNotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Atividade() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM.AtividadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atividade' in table 'DivergenciasNCM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM.AtividadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EANTrib() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM.EANTribColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EANTrib' in table 'DivergenciasNCM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM.EANTribColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableDivergenciasNCM.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableDivergenciasNCM.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNCMCadastroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.NCMCadastroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNCMCadastroNull()
            Me(Me.tableDivergenciasNCM.NCMCadastroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableDivergenciasNCM.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableDivergenciasNCM.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableDivergenciasNCM.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieNull()
            Me(Me.tableDivergenciasNCM.SerieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableDivergenciasNCM.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableDivergenciasNCM.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNCMNotaNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.NCMNotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNCMNotaNull()
            Me(Me.tableDivergenciasNCM.NCMNotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtividadeNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.AtividadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtividadeNull()
            Me(Me.tableDivergenciasNCM.AtividadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEANTribNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM.EANTribColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEANTribNull()
            Me(Me.tableDivergenciasNCM.EANTribColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Partial Class relatorioRow
        Inherits Global.System.Data.DataRow
        
        Private tablerelatorio As relatorioDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerelatorio = CType(Me.Table,relatorioDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property estacao() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.estacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'estacao' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.estacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Identificacao() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.IdentificacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Identificacao' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.IdentificacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nome() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.NomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nome' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.NomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d1() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd1' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d2() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd2' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d3() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd3' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d4() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd4' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d5() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd5' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d6() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd6' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d7() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd7' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d8() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd8' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d9() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd9' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d10() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd10' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d11() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd11' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d12() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd12' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d13() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd13' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d14() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd14' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d15() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd15' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d16() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd16' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d17() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd17' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d18() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd18' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d19() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd19' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d20() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d20Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd20' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d20Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d21() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d21Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd21' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d21Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d22() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d22Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd22' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d22Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d23() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d23Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd23' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d23Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d24() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d24Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd24' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d24Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d25() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d25Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd25' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d25Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d26() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d26Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd26' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d26Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d27() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d27Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd27' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d27Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d28() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d28Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd28' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d28Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d29() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d29Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd29' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d29Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d30() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d30Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd30' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d30Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property d31() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.d31Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'd31' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.d31Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.dataColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'data' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NroFabricacao() As String
            Get
                Try 
                    Return CType(Me(Me.tablerelatorio.NroFabricacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NroFabricacao' in table 'relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerelatorio.NroFabricacaoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
