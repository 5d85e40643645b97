Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BufferBem_G125Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_IND_BEMNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.COD_IND_BEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_IND_BEMNull()
            Me(Me.tableBufferBem_G125.COD_IND_BEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.TipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoNull()
            Me(Me.tableBufferBem_G125.TipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableBufferBem_G125.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVidaUtilMesesNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.VidaUtilMesesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVidaUtilMesesNull()
            Me(Me.tableBufferBem_G125.VidaUtilMesesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoUsoBemNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.DescricaoUsoBemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoUsoBemNull()
            Me(Me.tableBufferBem_G125.DescricaoUsoBemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContaContabilBemNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.ContaContabilBemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContaContabilBemNull()
            Me(Me.tableBufferBem_G125.ContaContabilBemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoContaContabilNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.DescricaoContaContabilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoContaContabilNull()
            Me(Me.tableBufferBem_G125.DescricaoContaContabilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_MOVNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.DT_MOVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_MOVNull()
            Me(Me.tableBufferBem_G125.DT_MOVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIPO_MOVNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.TIPO_MOVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIPO_MOVNull()
            Me(Me.tableBufferBem_G125.TIPO_MOVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_IMOB_ICMS_OPNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.VL_IMOB_ICMS_OPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_IMOB_ICMS_OPNull()
            Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_OPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_IMOB_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.VL_IMOB_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_IMOB_ICMS_STNull()
            Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_IMOB_ICMS_FRTNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.VL_IMOB_ICMS_FRTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_IMOB_ICMS_FRTNull()
            Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_FRTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_IMOB_ICMS_DIFNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.VL_IMOB_ICMS_DIFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_IMOB_ICMS_DIFNull()
            Me(Me.tableBufferBem_G125.VL_IMOB_ICMS_DIFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_PARCNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.NUM_PARCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_PARCNull()
            Me(Me.tableBufferBem_G125.NUM_PARCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_PARC_PASSNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.VL_PARC_PASSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_PARC_PASSNull()
            Me(Me.tableBufferBem_G125.VL_PARC_PASSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCentroCustoNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.CentroCustoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCentroCustoNull()
            Me(Me.tableBufferBem_G125.CentroCustoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoBemPrincipalNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.CodigoBemPrincipalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoBemPrincipalNull()
            Me(Me.tableBufferBem_G125.CodigoBemPrincipalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoBemPrincipalNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.DescricaoBemPrincipalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoBemPrincipalNull()
            Me(Me.tableBufferBem_G125.DescricaoBemPrincipalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContaBemPrincipalNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.ContaBemPrincipalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContaBemPrincipalNull()
            Me(Me.tableBufferBem_G125.ContaBemPrincipalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoContaBemPrincipalNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.DescricaoContaBemPrincipalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoContaBemPrincipalNull()
            Me(Me.tableBufferBem_G125.DescricaoContaBemPrincipalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableBufferBem_G125.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_MODNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_MODNull()
            Me(Me.tableBufferBem_G125.COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHV_NFENull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.CHV_NFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHV_NFENull()
            Me(Me.tableBufferBem_G125.CHV_NFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCNPJCPFNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.CNPJCPFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCNPJCPFNull()
            Me(Me.tableBufferBem_G125.CNPJCPFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableBufferBem_G125.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRAZAOSOCIALNull() As Boolean
            Return Me.IsNull(Me.tableBufferBem_G125.RAZAOSOCIALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRAZAOSOCIALNull()
            Me(Me.tableBufferBem_G125.RAZAOSOCIALColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class G126Row
        Inherits Global.System.Data.DataRow
        
        Private tableG126 As G126DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableG126 = CType(Me.Table,G126DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ano() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ano' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mes() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mes' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_IND_BEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.COD_IND_BEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_IND_BEM' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.COD_IND_BEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_INI() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.DT_INIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_INI' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.DT_INIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_FIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.DT_FIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_FIM' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.DT_FIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_PARC() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.NUM_PARCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_PARC' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.NUM_PARCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_PARC_PASS() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.VL_PARC_PASSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_PARC_PASS' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.VL_PARC_PASSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_TRIB_OC() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.VL_TRIB_OCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_TRIB_OC' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.VL_TRIB_OCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_TOTAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.VL_TOTALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_TOTAL' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.VL_TOTALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IND_PER_SAI() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.IND_PER_SAIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IND_PER_SAI' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.IND_PER_SAIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_PARC_APROP() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.VL_PARC_APROPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_PARC_APROP' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.VL_PARC_APROPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoBem() As String
            Get
                Try 
                    Return CType(Me(Me.tableG126.DescricaoBemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescricaoBem' in table 'G126' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableG126.DescricaoBemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoNull() As Boolean
            Return Me.IsNull(Me.tableG126.AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoNull()
            Me(Me.tableG126.AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesNull() As Boolean
            Return Me.IsNull(Me.tableG126.MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesNull()
            Me(Me.tableG126.MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableG126.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableG126.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_IND_BEMNull() As Boolean
            Return Me.IsNull(Me.tableG126.COD_IND_BEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_IND_BEMNull()
            Me(Me.tableG126.COD_IND_BEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_ININull() As Boolean
            Return Me.IsNull(Me.tableG126.DT_INIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_ININull()
            Me(Me.tableG126.DT_INIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_FIMNull() As Boolean
            Return Me.IsNull(Me.tableG126.DT_FIMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_FIMNull()
            Me(Me.tableG126.DT_FIMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_PARCNull() As Boolean
            Return Me.IsNull(Me.tableG126.NUM_PARCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_PARCNull()
            Me(Me.tableG126.NUM_PARCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_PARC_PASSNull() As Boolean
            Return Me.IsNull(Me.tableG126.VL_PARC_PASSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_PARC_PASSNull()
            Me(Me.tableG126.VL_PARC_PASSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_TRIB_OCNull() As Boolean
            Return Me.IsNull(Me.tableG126.VL_TRIB_OCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_TRIB_OCNull()
            Me(Me.tableG126.VL_TRIB_OCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_TOTALNull() As Boolean
            Return Me.IsNull(Me.tableG126.VL_TOTALColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_TOTALNull()
            Me(Me.tableG126.VL_TOTALColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIND_PER_SAINull() As Boolean
            Return Me.IsNull(Me.tableG126.IND_PER_SAIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIND_PER_SAINull()
            Me(Me.tableG126.IND_PER_SAIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_PARC_APROPNull() As Boolean
            Return Me.IsNull(Me.tableG126.VL_PARC_APROPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_PARC_APROPNull()
            Me(Me.tableG126.VL_PARC_APROPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoBemNull() As Boolean
            Return Me.IsNull(Me.tableG126.DescricaoBemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoBemNull()
            Me(Me.tableG126.DescricaoBemColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DivergenciasNCM_Escrituracao_vs_CadastroRow
        Inherits Global.System.Data.DataRow
        
        Private tableDivergenciasNCM_Escrituracao_vs_Cadastro As DivergenciasNCM_Escrituracao_vs_CadastroDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro = CType(Me.Table,DivergenciasNCM_Escrituracao_vs_CadastroDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'DivergenciasNCM_Escrituracao_vs_Cadast"& _ 
                            "ro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOME_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NOME_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOME_PART' in table 'DivergenciasNCM_Escrituracao_vs_Cadast"& _ 
                            "ro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NOME_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_MOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_MODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOD' in table 'DivergenciasNCM_Escrituracao_vs_Cadastro"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'DivergenciasNCM_Escrituracao_vs_Cadastro"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NUM_DOCColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
