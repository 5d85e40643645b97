Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TSPED_RessarcimentoFase2Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CST_ICMS_XML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_CST_ICMS_XMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CST_ICMS_XML' in table 'TSPED_RessarcimentoFase2' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_CST_ICMS_XMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_BC_ICMS_XML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_XMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_BC_ICMS_XML' in table 'TSPED_RessarcimentoFase2' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_XMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_BC_ICMS_ST_XML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_ST_XMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_BC_ICMS_ST_XML' in table 'TSPED_RessarcimentoFase2' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_ST_XMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_ALIQ_ICMS_XML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_XMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_ALIQ_ICMS_XML' in table 'TSPED_RessarcimentoFase2' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_XMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ICMSReducOpeInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.ICMSReducOpeIntColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ICMSReducOpeInt' in table 'TSPED_RessarcimentoFase2' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.ICMSReducOpeIntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IVAOpeInt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.IVAOpeIntColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IVAOpeInt' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.IVAOpeIntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS_ST_UNIT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.VL_ICMS_ST_UNITColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS_ST_UNIT' in table 'TSPED_RessarcimentoFase2' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.VL_ICMS_ST_UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS_ST_UNIT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.VL_BC_ICMS_ST_UNITColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS_ST_UNIT' in table 'TSPED_RessarcimentoFase2' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.VL_BC_ICMS_ST_UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoNull()
            Me(Me.tableTSPED_RessarcimentoFase2.AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesNull()
            Me(Me.tableTSPED_RessarcimentoFase2.MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIND_OPERNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.IND_OPERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIND_OPERNull()
            Me(Me.tableTSPED_RessarcimentoFase2.IND_OPERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIND_EMITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.IND_EMITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIND_EMITNull()
            Me(Me.tableTSPED_RessarcimentoFase2.IND_EMITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableTSPED_RessarcimentoFase2.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_MODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_MODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_SITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.COD_SITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_SITNull()
            Me(Me.tableTSPED_RessarcimentoFase2.COD_SITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.SERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERNull()
            Me(Me.tableTSPED_RessarcimentoFase2.SERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableTSPED_RessarcimentoFase2.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_NUM_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_NUM_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_NUM_ITEMNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_NUM_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_COD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_COD_ITEMNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableTSPED_RessarcimentoFase2.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHV_NFENull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.CHV_NFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHV_NFENull()
            Me(Me.tableTSPED_RessarcimentoFase2.CHV_NFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CFOPNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CFOPNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_QTDNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_QTDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_QTDNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_QTDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ITEMNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_ALIQ_ICMS_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_ALIQ_ICMS_CADPRODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMS_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMS_CADPRODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMS_ST_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_ST_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMS_ST_CADPRODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_ST_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferenca_BCNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.Diferenca_BCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferenca_BCNull()
            Me(Me.tableTSPED_RessarcimentoFase2.Diferenca_BCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferenca_VLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.Diferenca_VLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferenca_VLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.Diferenca_VLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoCredNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.AnoCredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoCredNull()
            Me(Me.tableTSPED_RessarcimentoFase2.AnoCredColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesCredNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.MesCredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesCredNull()
            Me(Me.tableTSPED_RessarcimentoFase2.MesCredColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_AnoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_AnoNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_MesNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_MesNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_IND_OPERNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_IND_OPERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_IND_OPERNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_IND_OPERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_IND_EMITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_IND_EMITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_IND_EMITNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_IND_EMITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_COD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_COD_PARTNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_COD_MODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_COD_MODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_COD_SITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_COD_SITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_COD_SITNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_COD_SITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_SERNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_SERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_SERNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_SERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_NUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_NUM_DOCNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_C170_NUM_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_C170_NUM_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_C170_NUM_ITEMNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_C170_NUM_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPKNotaSaidaNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.PKNotaSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPKNotaSaidaNull()
            Me(Me.tableTSPED_RessarcimentoFase2.PKNotaSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_C170_QTDNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_C170_QTDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_C170_QTDNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_C170_QTDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReducaoBaseICMS_XMLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.ReducaoBaseICMS_XMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReducaoBaseICMS_XMLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.ReducaoBaseICMS_XMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR_C170_COD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R_C170_COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR_C170_COD_ITEMNull()
            Me(Me.tableTSPED_RessarcimentoFase2.R_C170_COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_E_SNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.DT_E_SColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_E_SNull()
            Me(Me.tableTSPED_RessarcimentoFase2.DT_E_SColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMS_XMLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_XMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMS_XMLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_XMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_ICMS_ST_XMLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_ST_XMLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_ICMS_ST_XMLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_ST_XMLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCST_ICMS_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.CST_ICMS_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCST_ICMS_CADPRODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.CST_ICMS_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_BC_ICMS_ST_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_ST_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_BC_ICMS_ST_CADPRODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_ST_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_VL_BC_ICMS_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_VL_BC_ICMS_CADPRODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_ALIQ_ICMS_ST_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_ST_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_ALIQ_ICMS_ST_CADPRODNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_ST_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_DESCR_COMPLNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.C170_DESCR_COMPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_DESCR_COMPLNull()
            Me(Me.tableTSPED_RessarcimentoFase2.C170_DESCR_COMPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsR150_PART_NOMENull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.R150_PART_NOMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetR150_PART_NOMENull()
            Me(Me.tableTSPED_RessarcimentoFase2.R150_PART_NOMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFatorConvEstoqueNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.FatorConvEstoqueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFatorConvEstoqueNull()
            Me(Me.tableTSPED_RessarcimentoFase2.FatorConvEstoqueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtividadeNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RessarcimentoFase2.AtividadeColumn)
        End Function
        
    End Class
    
End Class
