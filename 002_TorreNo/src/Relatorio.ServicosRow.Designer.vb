Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ServicosRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableServicos = CType(Me.Table,ServicosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao As String
            Get
                Try 
                    Return CType(Me(Me.tableServicos.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NF As String
            Get
                Try 
                    Return CType(Me(Me.tableServicos.NFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NF' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.NFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Participante As String
            Get
                Try 
                    Return CType(Me(Me.tableServicos.ParticipanteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Participante' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.ParticipanteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorContabil As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServicos.ValorContabilColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorContabil' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.ValorContabilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseCalculo As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServicos.BaseCalculoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseCalculo' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.BaseCalculoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Aliquota As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServicos.AliquotaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aliquota' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.AliquotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tipo As String
            Get
                Try 
                    Return CType(Me(Me.tableServicos.TipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tipo' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorImpTrib As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServicos.ValorImpTribColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorImpTrib' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.ValorImpTribColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Codigo As String
            Get
                Try 
                    Return CType(Me(Me.tableServicos.CodigoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Codigo' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.CodigoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataRecebimento As String
            Get
                Try 
                    Return CType(Me(Me.tableServicos.DataRecebimentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataRecebimento' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.DataRecebimentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorRecebimento As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableServicos.ValorRecebimentoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorRecebimento' in table 'SERVICOS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableServicos.ValorRecebimentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableServicos.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableServicos.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNFNull() As Boolean
            Return Me.IsNull(Me.tableServicos.NFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNFNull()
            Me(Me.tableServicos.NFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParticipanteNull() As Boolean
            Return Me.IsNull(Me.tableServicos.ParticipanteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParticipanteNull()
            Me(Me.tableServicos.ParticipanteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorContabilNull() As Boolean
            Return Me.IsNull(Me.tableServicos.ValorContabilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorContabilNull()
            Me(Me.tableServicos.ValorContabilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseCalculoNull() As Boolean
            Return Me.IsNull(Me.tableServicos.BaseCalculoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseCalculoNull()
            Me(Me.tableServicos.BaseCalculoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliquotaNull() As Boolean
            Return Me.IsNull(Me.tableServicos.AliquotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliquotaNull()
            Me(Me.tableServicos.AliquotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoNull() As Boolean
            Return Me.IsNull(Me.tableServicos.TipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoNull()
            Me(Me.tableServicos.TipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorImpTribNull() As Boolean
            Return Me.IsNull(Me.tableServicos.ValorImpTribColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorImpTribNull()
            Me(Me.tableServicos.ValorImpTribColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoNull() As Boolean
            Return Me.IsNull(Me.tableServicos.CodigoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoNull()
            Me(Me.tableServicos.CodigoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataRecebimentoNull() As Boolean
            Return Me.IsNull(Me.tableServicos.DataRecebimentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataRecebimentoNull()
            Me(Me.tableServicos.DataRecebimentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorRecebimentoNull() As Boolean
            Return Me.IsNull(Me.tableServicos.ValorRecebimentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorRecebimentoNull()
            Me(Me.tableServicos.ValorRecebimentoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ApuracaoISSRow
        Inherits Global.System.Data.DataRow
        
        Private tableApuracaoISS As ApuracaoISSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableApuracaoISS = CType(Me.Table,ApuracaoISSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ano As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ano' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mes As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mes' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC As String
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Aliq_ISS As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.Aliq_ISSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aliq_ISS' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.Aliq_ISSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ISS_RET As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.ISS_RETColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ISS_RET' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.ISS_RETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ISS As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.VL_ISSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ISS' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.VL_ISSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property A170_VL_ITEM As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableApuracaoISS.A170_VL_ITEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'A170_VL_ITEM' in table 'ApuracaoISS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableApuracaoISS.A170_VL_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoNull()
            Me(Me.tableApuracaoISS.AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesNull()
            Me(Me.tableApuracaoISS.MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableApuracaoISS.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableApuracaoISS.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableApuracaoISS.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliq_ISSNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.Aliq_ISSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliq_ISSNull()
            Me(Me.tableApuracaoISS.Aliq_ISSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsISS_RETNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.ISS_RETColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetISS_RETNull()
            Me(Me.tableApuracaoISS.ISS_RETColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ISSNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.VL_ISSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ISSNull()
            Me(Me.tableApuracaoISS.VL_ISSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsA170_VL_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableApuracaoISS.A170_VL_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetA170_VL_ITEMNull()
            Me(Me.tableApuracaoISS.A170_VL_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DiferimentoSaidaRow
        Inherits Global.System.Data.DataRow
        
        Private tableDiferimentoSaida As DiferimentoSaidaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDiferimentoSaida = CType(Me.Table,DiferimentoSaidaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHV_NFE As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.CHV_NFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHV_NFE' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.CHV_NFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SER As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.SERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.SERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_NOME As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.R150_PART_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_NOME' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.R150_PART_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_NCM As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.C170_NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_NCM' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.C170_NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_NUM_ITEM As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.C170_NUM_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_NUM_ITEM' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.C170_NUM_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_COD_ITEM As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.C170_COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_COD_ITEM' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.C170_COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_DESCR_COMPL As String
            Get
                Try 
                    Return CType(Me(Me.tableDiferimentoSaida.C170_DESCR_COMPLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_DESCR_COMPL' in table 'DiferimentoSaida' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDiferimentoSaida.C170_DESCR_COMPLColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
