Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TSPED_RessarcimentoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_QTDNull()
            Me(Me.tableTSPED_Ressarcimento.C170_QTDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_VL_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ITEMNull()
            Me(Me.tableTSPED_Ressarcimento.C170_VL_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_ALIQ_ICMS_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_ALIQ_ICMS_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_ALIQ_ICMS_CADPRODNull()
            Me(Me.tableTSPED_Ressarcimento.C170_ALIQ_ICMS_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC176_VL_ICMS_UNITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C176_VL_ICMS_UNITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC176_VL_ICMS_UNITNull()
            Me(Me.tableTSPED_Ressarcimento.C176_VL_ICMS_UNITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC176_VL_ICMS_ST_UNITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C176_VL_ICMS_ST_UNITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC176_VL_ICMS_ST_UNITNull()
            Me(Me.tableTSPED_Ressarcimento.C176_VL_ICMS_ST_UNITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC197_VL_ICMS_UNITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C197_VL_ICMS_UNITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC197_VL_ICMS_UNITNull()
            Me(Me.tableTSPED_Ressarcimento.C197_VL_ICMS_UNITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC197_VL_ICMS_ST_UNITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C197_VL_ICMS_ST_UNITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC197_VL_ICMS_ST_UNITNull()
            Me(Me.tableTSPED_Ressarcimento.C197_VL_ICMS_ST_UNITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoCredNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.AnoCredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoCredNull()
            Me(Me.tableTSPED_Ressarcimento.AnoCredColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesCredNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.MesCredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesCredNull()
            Me(Me.tableTSPED_Ressarcimento.MesCredColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_AnoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_AnoNull()
            Me(Me.tableTSPED_Ressarcimento.R_AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_MesNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_MesNull()
            Me(Me.tableTSPED_Ressarcimento.R_MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_IND_OPERNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_IND_OPERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_IND_OPERNull()
            Me(Me.tableTSPED_Ressarcimento.R_IND_OPERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_IND_EMITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_IND_EMITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_IND_EMITNull()
            Me(Me.tableTSPED_Ressarcimento.R_IND_EMITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_COD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_COD_PARTNull()
            Me(Me.tableTSPED_Ressarcimento.R_COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_COD_MODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_COD_MODNull()
            Me(Me.tableTSPED_Ressarcimento.R_COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_COD_SITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_COD_SITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_COD_SITNull()
            Me(Me.tableTSPED_Ressarcimento.R_COD_SITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_SERNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_SERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_SERNull()
            Me(Me.tableTSPED_Ressarcimento.R_SERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_NUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_NUM_DOCNull()
            Me(Me.tableTSPED_Ressarcimento.R_NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_C170_NUM_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_C170_NUM_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_C170_NUM_ITEMNull()
            Me(Me.tableTSPED_Ressarcimento.R_C170_NUM_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPKNotaSaidaNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.PKNotaSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPKNotaSaidaNull()
            Me(Me.tableTSPED_Ressarcimento.PKNotaSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_C170_QTDNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_C170_QTDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_C170_QTDNull()
            Me(Me.tableTSPED_Ressarcimento.R_C170_QTDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC176_QTDNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C176_QTDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC176_QTDNull()
            Me(Me.tableTSPED_Ressarcimento.C176_QTDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_C170_COD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R_C170_COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_C170_COD_ITEMNull()
            Me(Me.tableTSPED_Ressarcimento.R_C170_COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_E_SNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.DT_E_SColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_E_SNull()
            Me(Me.tableTSPED_Ressarcimento.DT_E_SColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMSNull()
            Me(Me.tableTSPED_Ressarcimento.C170_VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_VL_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMS_STNull()
            Me(Me.tableTSPED_Ressarcimento.C170_VL_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DANull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.NUM_DAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DANull()
            Me(Me.tableTSPED_Ressarcimento.NUM_DAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.ValorICMSCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSCalculadoNull()
            Me(Me.tableTSPED_Ressarcimento.ValorICMSCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSSubsCalculadoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.ValorICMSSubsCalculadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSSubsCalculadoNull()
            Me(Me.tableTSPED_Ressarcimento.ValorICMSSubsCalculadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_ALIQ_ICMS_ST_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_ALIQ_ICMS_ST_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_ALIQ_ICMS_ST_CADPRODNull()
            Me(Me.tableTSPED_Ressarcimento.C170_ALIQ_ICMS_ST_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_DESCR_COMPLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_DESCR_COMPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_DESCR_COMPLNull()
            Me(Me.tableTSPED_Ressarcimento.C170_DESCR_COMPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_NOMENull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.R150_PART_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_NOMENull()
            Me(Me.tableTSPED_Ressarcimento.R150_PART_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFatorConvEstoqueNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.FatorConvEstoqueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFatorConvEstoqueNull()
            Me(Me.tableTSPED_Ressarcimento.FatorConvEstoqueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtividadeNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.AtividadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtividadeNull()
            Me(Me.tableTSPED_Ressarcimento.AtividadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_UNIDNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_UNIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_UNIDNull()
            Me(Me.tableTSPED_Ressarcimento.C170_UNIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TSPED_RessarcimentoFase2Row
        Inherits Global.System.Data.DataRow
        
        Private tableTSPED_RessarcimentoFase2 As TSPED_RessarcimentoFase2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTSPED_RessarcimentoFase2 = CType(Me.Table,TSPED_RessarcimentoFase2DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ano() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ano' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mes() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mes' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IND_OPER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.IND_OPERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IND_OPER' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.IND_OPERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IND_EMIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.IND_EMITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IND_EMIT' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.IND_EMITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_MOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.COD_MODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOD' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.COD_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_SIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.COD_SITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SIT' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.COD_SITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.SERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.SERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'TSPED_RessarcimentoFase2' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_NUM_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_NUM_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_NUM_ITEM' in table 'TSPED_RessarcimentoFase2' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_NUM_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_COD_ITEM' in table 'TSPED_RessarcimentoFase2' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHV_NFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.CHV_NFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHV_NFE' in table 'TSPED_RessarcimentoFase2' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.CHV_NFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CFOP' in table 'TSPED_RessarcimentoFase2' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_QTD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_QTDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_QTD' in table 'TSPED_RessarcimentoFase2' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_QTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ITEM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ITEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ITEM' in table 'TSPED_RessarcimentoFase2' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_ALIQ_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_ALIQ_ICMS_CADPROD' in table 'TSPED_RessarcimentoFa"& _ 
                            "se2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
