Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DivergFatorConvxFatorXMLRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableDivergFatorConvxFatorXML.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFarorEscrituracaoNull() As Boolean
            Return Me.IsNull(Me.tableDivergFatorConvxFatorXML.FarorEscrituracaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFarorEscrituracaoNull()
            Me(Me.tableDivergFatorConvxFatorXML.FarorEscrituracaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFatorXMLNull() As Boolean
            Return Me.IsNull(Me.tableDivergFatorConvxFatorXML.FatorXMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFatorXMLNull()
            Me(Me.tableDivergFatorConvxFatorXML.FatorXMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodFornecedorNull() As Boolean
            Return Me.IsNull(Me.tableDivergFatorConvxFatorXML.CodFornecedorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodFornecedorNull()
            Me(Me.tableDivergFatorConvxFatorXML.CodFornecedorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFornecedorNull() As Boolean
            Return Me.IsNull(Me.tableDivergFatorConvxFatorXML.FornecedorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFornecedorNull()
            Me(Me.tableDivergFatorConvxFatorXML.FornecedorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ConsultaLogAlteracaoSATRow
        Inherits Global.System.Data.DataRow
        
        Private tableConsultaLogAlteracaoSAT As ConsultaLogAlteracaoSATDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableConsultaLogAlteracaoSAT = CType(Me.Table,ConsultaLogAlteracaoSATDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NomeCaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.NomeCaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomeCaixaEntrada' in table 'ConsultaLogAlteracaoSAT' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.NomeCaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ano() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ano' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mes() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mes' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Chave() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.ChaveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Chave' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.ChaveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.SerieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serie' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.SerieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CamposSalvos() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.CamposSalvosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CamposSalvos' in table 'ConsultaLogAlteracaoSAT' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.CamposSalvosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_SIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.COD_SITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SIT' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.COD_SITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_ITEM' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Usuario() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.UsuarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Usuario' in table 'ConsultaLogAlteracaoSAT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.UsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NomeUsuario() As String
            Get
                Try 
                    Return CType(Me(Me.tableConsultaLogAlteracaoSAT.NomeUsuarioColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NomeUsuario' in table 'ConsultaLogAlteracaoSAT' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableConsultaLogAlteracaoSAT.NomeUsuarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableConsultaLogAlteracaoSAT.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNomeCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.NomeCaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNomeCaixaEntradaNull()
            Me(Me.tableConsultaLogAlteracaoSAT.NomeCaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoNull()
            Me(Me.tableConsultaLogAlteracaoSAT.AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesNull()
            Me(Me.tableConsultaLogAlteracaoSAT.MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChaveNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.ChaveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveNull()
            Me(Me.tableConsultaLogAlteracaoSAT.ChaveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieNull()
            Me(Me.tableConsultaLogAlteracaoSAT.SerieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableConsultaLogAlteracaoSAT.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCamposSalvosNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.CamposSalvosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCamposSalvosNull()
            Me(Me.tableConsultaLogAlteracaoSAT.CamposSalvosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_SITNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.COD_SITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_SITNull()
            Me(Me.tableConsultaLogAlteracaoSAT.COD_SITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_ITEMNull()
            Me(Me.tableConsultaLogAlteracaoSAT.COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableConsultaLogAlteracaoSAT.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.UsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsuarioNull()
            Me(Me.tableConsultaLogAlteracaoSAT.UsuarioColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNomeUsuarioNull() As Boolean
            Return Me.IsNull(Me.tableConsultaLogAlteracaoSAT.NomeUsuarioColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNomeUsuarioNull()
            Me(Me.tableConsultaLogAlteracaoSAT.NomeUsuarioColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MeioPagamentoRow
        Inherits Global.System.Data.DataRow
        
        Private tableMeioPagamento As MeioPagamentoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMeioPagamento = CType(Me.Table,MeioPagamentoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tableMeioPagamento.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAIXAENTRADA' in table 'MeioPagamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeioPagamento.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VLR_TELA_CREDITO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMeioPagamento.VLR_TELA_CREDITOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VLR_TELA_CREDITO' in table 'MeioPagamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeioPagamento.VLR_TELA_CREDITOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VLR_TELA_DEBITO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMeioPagamento.VLR_TELA_DEBITOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VLR_TELA_DEBITO' in table 'MeioPagamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeioPagamento.VLR_TELA_DEBITOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VLR_XML_CREDITO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMeioPagamento.VLR_XML_CREDITOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VLR_XML_CREDITO' in table 'MeioPagamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeioPagamento.VLR_XML_CREDITOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VLR_XML_DEBITO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMeioPagamento.VLR_XML_DEBITOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VLR_XML_DEBITO' in table 'MeioPagamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeioPagamento.VLR_XML_DEBITOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VLR_DIFERENCA_CREDITO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMeioPagamento.VLR_DIFERENCA_CREDITOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VLR_DIFERENCA_CREDITO' in table 'MeioPagamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeioPagamento.VLR_DIFERENCA_CREDITOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VLR_DIFERENCA_DEBITO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMeioPagamento.VLR_DIFERENCA_DEBITOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VLR_DIFERENCA_DEBITO' in table 'MeioPagamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeioPagamento.VLR_DIFERENCA_DEBITOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COMPETENCIA() As String
            Get
                Try 
                    Return CType(Me(Me.tableMeioPagamento.COMPETENCIAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COMPETENCIA' in table 'MeioPagamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMeioPagamento.COMPETENCIAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableMeioPagamento.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableMeioPagamento.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVLR_TELA_CREDITONull() As Boolean
            Return Me.IsNull(Me.tableMeioPagamento.VLR_TELA_CREDITOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVLR_TELA_CREDITONull()
            Me(Me.tableMeioPagamento.VLR_TELA_CREDITOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVLR_TELA_DEBITONull() As Boolean
            Return Me.IsNull(Me.tableMeioPagamento.VLR_TELA_DEBITOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVLR_TELA_DEBITONull()
            Me(Me.tableMeioPagamento.VLR_TELA_DEBITOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVLR_XML_CREDITONull() As Boolean
            Return Me.IsNull(Me.tableMeioPagamento.VLR_XML_CREDITOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVLR_XML_CREDITONull()
            Me(Me.tableMeioPagamento.VLR_XML_CREDITOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVLR_XML_DEBITONull() As Boolean
            Return Me.IsNull(Me.tableMeioPagamento.VLR_XML_DEBITOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVLR_XML_DEBITONull()
            Me(Me.tableMeioPagamento.VLR_XML_DEBITOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVLR_DIFERENCA_CREDITONull() As Boolean
            Return Me.IsNull(Me.tableMeioPagamento.VLR_DIFERENCA_CREDITOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVLR_DIFERENCA_CREDITONull()
            Me(Me.tableMeioPagamento.VLR_DIFERENCA_CREDITOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVLR_DIFERENCA_DEBITONull() As Boolean
            Return Me.IsNull(Me.tableMeioPagamento.VLR_DIFERENCA_DEBITOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVLR_DIFERENCA_DEBITONull()
            Me(Me.tableMeioPagamento.VLR_DIFERENCA_DEBITOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOMPETENCIANull() As Boolean
            Return Me.IsNull(Me.tableMeioPagamento.COMPETENCIAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOMPETENCIANull()
            Me(Me.tableMeioPagamento.COMPETENCIAColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Portaria66CFOPEntradasRow
        Inherits Global.System.Data.DataRow
        
        Private tablePortaria66CFOPEntradas As Portaria66CFOPEntradasDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePortaria66CFOPEntradas = CType(Me.Table,Portaria66CFOPEntradasDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tablePortaria66CFOPEntradas.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'Portaria66CFOPEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePortaria66CFOPEntradas.CaixaEntradaColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
