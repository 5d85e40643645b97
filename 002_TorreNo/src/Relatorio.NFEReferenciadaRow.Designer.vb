Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EANNotaCadastroRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableEANNotaCadastro.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'EANNotaCadastro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEANNotaCadastro.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableEANNotaCadastro.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableEANNotaCadastro.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableEANNotaCadastro.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableEANNotaCadastro.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableEANNotaCadastro.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableEANNotaCadastro.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableEANNotaCadastro.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableEANNotaCadastro.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableEANNotaCadastro.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableEANNotaCadastro.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableEANNotaCadastro.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableEANNotaCadastro.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableEANNotaCadastro.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableEANNotaCadastro.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NFEReferenciadaRow
        Inherits Global.System.Data.DataRow
        
        Private tableNFEReferenciada As NFEReferenciadaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNFEReferenciada = CType(Me.Table,NFEReferenciadaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOPREF() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.CFOPREFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOPREF' in table 'NFEReferenciada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.CFOPREFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChaveAcessoNFEREF() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.ChaveAcessoNFEREFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChaveAcessoNFEREF' in table 'NFEReferenciada' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.ChaveAcessoNFEREFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJCPFEmitenteREF() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.CNPJCPFEmitenteREFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJCPFEmitenteREF' in table 'NFEReferenciada' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.CNPJCPFEmitenteREFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissaoREF() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.DataEmissaoREFColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissaoREF' in table 'NFEReferenciada' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.DataEmissaoREFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroREF() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.NumeroREFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroREF' in table 'NFEReferenciada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.NumeroREFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SerieREF() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.SerieREFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SerieREF' in table 'NFEReferenciada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.SerieREFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'NFEReferenciada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChaveAcessoNFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.ChaveAcessoNFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChaveAcessoNFE' in table 'NFEReferenciada' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.ChaveAcessoNFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJCPFEmitente() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.CNPJCPFEmitenteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJCPFEmitente' in table 'NFEReferenciada' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.CNPJCPFEmitenteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As Date
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.DataEmissaoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'NFEReferenciada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'NFEReferenciada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableNFEReferenciada.SerieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serie' in table 'NFEReferenciada' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNFEReferenciada.SerieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPREFNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.CFOPREFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPREFNull()
            Me(Me.tableNFEReferenciada.CFOPREFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChaveAcessoNFEREFNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.ChaveAcessoNFEREFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveAcessoNFEREFNull()
            Me(Me.tableNFEReferenciada.ChaveAcessoNFEREFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteREFNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.CNPJCPFEmitenteREFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteREFNull()
            Me(Me.tableNFEReferenciada.CNPJCPFEmitenteREFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoREFNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.DataEmissaoREFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoREFNull()
            Me(Me.tableNFEReferenciada.DataEmissaoREFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroREFNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.NumeroREFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroREFNull()
            Me(Me.tableNFEReferenciada.NumeroREFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieREFNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.SerieREFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieREFNull()
            Me(Me.tableNFEReferenciada.SerieREFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableNFEReferenciada.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChaveAcessoNFENull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.ChaveAcessoNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveAcessoNFENull()
            Me(Me.tableNFEReferenciada.ChaveAcessoNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFEmitenteNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.CNPJCPFEmitenteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFEmitenteNull()
            Me(Me.tableNFEReferenciada.CNPJCPFEmitenteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableNFEReferenciada.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableNFEReferenciada.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tableNFEReferenciada.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieNull()
            Me(Me.tableNFEReferenciada.SerieColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ApuracaoIRPJCSLLRow
        Inherits Global.System.Data.DataRow
        
        Private tableApuracaoIRPJCSLL As ApuracaoIRPJCSLLDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableApuracaoIRPJCSLL = CType(Me.Table,ApuracaoIRPJCSLLDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Presuncao16() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.Presuncao16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Presuncao16' in table 'ApuracaoIRPJCSLL' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.Presuncao16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Presuncao8() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.Presuncao8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Presuncao8' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.Presuncao8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Presuncao160() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.Presuncao160Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Presuncao160' in table 'ApuracaoIRPJCSLL' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.Presuncao160Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Presuncao32() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.Presuncao32Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Presuncao32' in table 'ApuracaoIRPJCSLL' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.Presuncao32Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LucroPresumido() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.LucroPresumidoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LucroPresumido' in table 'ApuracaoIRPJCSLL' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.LucroPresumidoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OutrasReceitasGanhosCapital() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.OutrasReceitasGanhosCapitalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OutrasReceitasGanhosCapital' in table 'ApuracaoIRPJCSL"& _ 
                            "L' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.OutrasReceitasGanhosCapitalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IRSobreGanhoCapital() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.IRSobreGanhoCapitalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IRSobreGanhoCapital' in table 'ApuracaoIRPJCSLL' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.IRSobreGanhoCapitalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseCalculo() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.BaseCalculoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseCalculo' in table 'ApuracaoIRPJCSLL' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.BaseCalculoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ImpostoRenda() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.ImpostoRendaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImpostoRenda' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.ImpostoRendaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdicoesCalculos() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.AdicoesCalculosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdicoesCalculos' in table 'ApuracaoIRPJCSLL' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.AdicoesCalculosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Adicional() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.AdicionalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Adicional' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.AdicionalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IRAdicional() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.IRAdicionalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IRAdicional' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.IRAdicionalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rendimento() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.RendimentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rendimento' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.RendimentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IRRF() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.IRRFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IRRF' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.IRRFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IRDevido() As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoIRPJCSLL.IRDevidoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IRDevido' in table 'ApuracaoIRPJCSLL' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoIRPJCSLL.IRDevidoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
