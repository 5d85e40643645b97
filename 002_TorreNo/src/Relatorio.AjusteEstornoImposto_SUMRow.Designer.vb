Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InconsistenciasGIARow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableInconsistenciasGIA.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableInconsistenciasGIA.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliquotaNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.AliquotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliquotaNull()
            Me(Me.tableInconsistenciasGIA.AliquotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableInconsistenciasGIA.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableInconsistenciasGIA.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorContabilNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorContabilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorContabilNull()
            Me(Me.tableInconsistenciasGIA.ValorContabilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorBaseNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorBaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorBaseNull()
            Me(Me.tableInconsistenciasGIA.ValorBaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorImpostoNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorImpostoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorImpostoNull()
            Me(Me.tableInconsistenciasGIA.ValorImpostoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorIsentoNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorIsentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorIsentoNull()
            Me(Me.tableInconsistenciasGIA.ValorIsentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorOutrasNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorOutrasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorOutrasNull()
            Me(Me.tableInconsistenciasGIA.ValorOutrasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorSTNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorSTNull()
            Me(Me.tableInconsistenciasGIA.ValorSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorDescontoNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorDescontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorDescontoNull()
            Me(Me.tableInconsistenciasGIA.ValorDescontoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorIPINull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorIPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorIPINull()
            Me(Me.tableInconsistenciasGIA.ValorIPIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorCanceladasNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorCanceladasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorCanceladasNull()
            Me(Me.tableInconsistenciasGIA.ValorCanceladasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencaNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.DiferencaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencaNull()
            Me(Me.tableInconsistenciasGIA.DiferencaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorIPIDevolucaoNull() As Boolean
            Return Me.IsNull(Me.tableInconsistenciasGIA.ValorIPIDevolucaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorIPIDevolucaoNull()
            Me(Me.tableInconsistenciasGIA.ValorIPIDevolucaoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AjusteEstornoImposto_SUMRow
        Inherits Global.System.Data.DataRow
        
        Private tableAjusteEstornoImposto_SUM As AjusteEstornoImposto_SUMDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAjusteEstornoImposto_SUM = CType(Me.Table,AjusteEstornoImposto_SUMDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrigemTela() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto_SUM.OrigemTelaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrigemTela' in table 'AjusteEstornoImposto_SUM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto_SUM.OrigemTelaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorItem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto_SUM.ValorItemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorItem' in table 'AjusteEstornoImposto_SUM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto_SUM.ValorItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto_SUM.ValorICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMS' in table 'AjusteEstornoImposto_SUM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto_SUM.ValorICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorBase() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto_SUM.ValorBaseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorBase' in table 'AjusteEstornoImposto_SUM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto_SUM.ValorBaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorPis() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto_SUM.ValorPisColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorPis' in table 'AjusteEstornoImposto_SUM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto_SUM.ValorPisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorCofins() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAjusteEstornoImposto_SUM.ValorCofinsColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorCofins' in table 'AjusteEstornoImposto_SUM' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAjusteEstornoImposto_SUM.ValorCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrigemTelaNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto_SUM.OrigemTelaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrigemTelaNull()
            Me(Me.tableAjusteEstornoImposto_SUM.OrigemTelaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorItemNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto_SUM.ValorItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorItemNull()
            Me(Me.tableAjusteEstornoImposto_SUM.ValorItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto_SUM.ValorICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSNull()
            Me(Me.tableAjusteEstornoImposto_SUM.ValorICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorBaseNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto_SUM.ValorBaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorBaseNull()
            Me(Me.tableAjusteEstornoImposto_SUM.ValorBaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorPisNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto_SUM.ValorPisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorPisNull()
            Me(Me.tableAjusteEstornoImposto_SUM.ValorPisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorCofinsNull() As Boolean
            Return Me.IsNull(Me.tableAjusteEstornoImposto_SUM.ValorCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorCofinsNull()
            Me(Me.tableAjusteEstornoImposto_SUM.ValorCofinsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RelatorioFaturamentoRow
        Inherits Global.System.Data.DataRow
        
        Private tableRelatorioFaturamento As RelatorioFaturamentoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelatorioFaturamento = CType(Me.Table,RelatorioFaturamentoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Data() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorioFaturamento.DataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Data' in table 'RelatorioFaturamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorioFaturamento.DataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ReceitaVendas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRelatorioFaturamento.VL_ReceitaVendasColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ReceitaVendas' in table 'RelatorioFaturamento' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorioFaturamento.VL_ReceitaVendasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_Servicos() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRelatorioFaturamento.VL_ServicosColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_Servicos' in table 'RelatorioFaturamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorioFaturamento.VL_ServicosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_Faturamento() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRelatorioFaturamento.VL_FaturamentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_Faturamento' in table 'RelatorioFaturamento' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorioFaturamento.VL_FaturamentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataNull() As Boolean
            Return Me.IsNull(Me.tableRelatorioFaturamento.DataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataNull()
            Me(Me.tableRelatorioFaturamento.DataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ReceitaVendasNull() As Boolean
            Return Me.IsNull(Me.tableRelatorioFaturamento.VL_ReceitaVendasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ReceitaVendasNull()
            Me(Me.tableRelatorioFaturamento.VL_ReceitaVendasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ServicosNull() As Boolean
            Return Me.IsNull(Me.tableRelatorioFaturamento.VL_ServicosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ServicosNull()
            Me(Me.tableRelatorioFaturamento.VL_ServicosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_FaturamentoNull() As Boolean
            Return Me.IsNull(Me.tableRelatorioFaturamento.VL_FaturamentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_FaturamentoNull()
            Me(Me.tableRelatorioFaturamento.VL_FaturamentoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class GAREICMSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGAREICMS = CType(Me.Table,GAREICMSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.ValorTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorTotal' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.ValorTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorHonorariosAdvocaticios() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.ValorHonorariosAdvocaticiosColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorHonorariosAdvocaticios' in table 'GAREICMS' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.ValorHonorariosAdvocaticiosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorAcrescFinanceiro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.ValorAcrescFinanceiroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorAcrescFinanceiro' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.ValorAcrescFinanceiroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorMultaMora() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.ValorMultaMoraColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorMultaMora' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.ValorMultaMoraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorJuroMora() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.ValorJuroMoraColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorJuroMora' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.ValorJuroMoraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorReceita() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.ValorReceitaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorReceita' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.ValorReceitaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataReferencia() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.DataReferenciaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataReferencia' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.DataReferenciaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodReceita() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.CodReceitaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodReceita' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.CodReceitaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataVencimento() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.DataVencimentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataVencimento' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.DataVencimentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Observacoes() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.ObservacoesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Observacoes' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.ObservacoesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IE() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.IEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IE' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.IEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJ() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.CNPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJ' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.CNPJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Telefone() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.TelefoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Telefone' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.TelefoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableGAREICMS.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'GAREICMS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGAREICMS.UFColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
