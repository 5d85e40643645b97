Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REINFGeralR2010Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroRecibo() As String
            Get
                Try 
                    Return CType(Me(Me.tableREINFGeralR2010.NumeroReciboColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroRecibo' in table 'REINFGeralR2010' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableREINFGeralR2010.NumeroReciboColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tableREINFGeralR2010.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnrInscNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.nrInscColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnrInscNull()
            Me(Me.tableREINFGeralR2010.nrInscColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscnpjPrestadorNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.cnpjPrestadorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcnpjPrestadorNull()
            Me(Me.tableREINFGeralR2010.cnpjPrestadorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrTotalBrutoNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrTotalBrutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrTotalBrutoNull()
            Me(Me.tableREINFGeralR2010.vlrTotalBrutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVlrTotalBaseRetNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.VlrTotalBaseRetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVlrTotalBaseRetNull()
            Me(Me.tableREINFGeralR2010.VlrTotalBaseRetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrTotalRetPrincNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrTotalRetPrincColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrTotalRetPrincNull()
            Me(Me.tableREINFGeralR2010.vlrTotalRetPrincColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrTotalRetAdicNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrTotalRetAdicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrTotalRetAdicNull()
            Me(Me.tableREINFGeralR2010.vlrTotalRetAdicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrTotalNRetPrincNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrTotalNRetPrincColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrTotalNRetPrincNull()
            Me(Me.tableREINFGeralR2010.vlrTotalNRetPrincColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrTotalNRetAdicNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrTotalNRetAdicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrTotalNRetAdicNull()
            Me(Me.tableREINFGeralR2010.vlrTotalNRetAdicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumDoctoNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.NumDoctoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumDoctoNull()
            Me(Me.tableREINFGeralR2010.NumDoctoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsserieNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.serieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetserieNull()
            Me(Me.tableREINFGeralR2010.serieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdtEmissaoNFNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.dtEmissaoNFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdtEmissaoNFNull()
            Me(Me.tableREINFGeralR2010.dtEmissaoNFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrBrutoNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrBrutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrBrutoNull()
            Me(Me.tableREINFGeralR2010.vlrBrutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstpServicoNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.tpServicoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettpServicoNull()
            Me(Me.tableREINFGeralR2010.tpServicoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrBaseRetNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrBaseRetColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrBaseRetNull()
            Me(Me.tableREINFGeralR2010.vlrBaseRetColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrRetencaoNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrRetencaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrRetencaoNull()
            Me(Me.tableREINFGeralR2010.vlrRetencaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVlrRetSubNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.VlrRetSubColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVlrRetSubNull()
            Me(Me.tableREINFGeralR2010.VlrRetSubColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvlrNRetPrincNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.vlrNRetPrincColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvlrNRetPrincNull()
            Me(Me.tableREINFGeralR2010.vlrNRetPrincColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroReciboNull() As Boolean
            Return Me.IsNull(Me.tableREINFGeralR2010.NumeroReciboColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroReciboNull()
            Me(Me.tableREINFGeralR2010.NumeroReciboColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DivergenciasTipoItemRow
        Inherits Global.System.Data.DataRow
        
        Private tableDivergenciasTipoItem As DivergenciasTipoItemDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDivergenciasTipoItem = CType(Me.Table,DivergenciasTipoItemDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Produto() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.ProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Produto' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.ProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoItemCadastro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.TipoItemCadastroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoItemCadastro' in table 'DivergenciasTipoItem' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.TipoItemCadastroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NCM' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJCPFEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.CNPJCPFEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJCPFEmitente' in table 'DivergenciasTipoItem' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.CNPJCPFEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.SerieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serie' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.SerieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoItemNota() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.TipoItemNotaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoItemNota' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.TipoItemNotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Atividade() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.AtividadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atividade' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.AtividadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasTipoItem.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'DivergenciasTipoItem' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasTipoItem.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableDivergenciasTipoItem.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableDivergenciasTipoItem.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoItemCadastroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.TipoItemCadastroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoItemCadastroNull()
            Me(Me.tableDivergenciasTipoItem.TipoItemCadastroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNCMNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNCMNull()
            Me(Me.tableDivergenciasTipoItem.NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableDivergenciasTipoItem.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableDivergenciasTipoItem.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieNull()
            Me(Me.tableDivergenciasTipoItem.SerieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableDivergenciasTipoItem.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableDivergenciasTipoItem.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoItemNotaNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.TipoItemNotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoItemNotaNull()
            Me(Me.tableDivergenciasTipoItem.TipoItemNotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtividadeNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.AtividadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtividadeNull()
            Me(Me.tableDivergenciasTipoItem.AtividadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasTipoItem.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableDivergenciasTipoItem.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Portaria66EntradasRow
        Inherits Global.System.Data.DataRow
        
        Private tablePortaria66Entradas As Portaria66EntradasDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePortaria66Entradas = CType(Me.Table,Portaria66EntradasDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_CONTABIL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.VL_CONTABILColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_CONTABIL' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.VL_CONTABILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISENTOS_N_TRIB() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.ISENTOS_N_TRIBColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISENTOS_N_TRIB' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.ISENTOS_N_TRIBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OUTROS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.OUTROSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OUTROS' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.OUTROSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ST' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.VL_IPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IPI' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.VL_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Modelo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66Entradas.ModeloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Modelo' in table 'Portaria66Entradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66Entradas.ModeloColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
