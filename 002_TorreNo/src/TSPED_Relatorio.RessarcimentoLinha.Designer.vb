Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TSPED_RessarcimentoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C176_VL_ICMS_UNIT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C176_VL_ICMS_UNITColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C176_VL_ICMS_UNIT' in table 'TSPED_Ressarcimento' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C176_VL_ICMS_UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C176_VL_ICMS_ST_UNIT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C176_VL_ICMS_ST_UNITColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C176_VL_ICMS_ST_UNIT' in table 'TSPED_Ressarcimento' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C176_VL_ICMS_ST_UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C197_VL_ICMS_UNIT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C197_VL_ICMS_UNITColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C197_VL_ICMS_UNIT' in table 'TSPED_Ressarcimento' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C197_VL_ICMS_UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C197_VL_ICMS_ST_UNIT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C197_VL_ICMS_ST_UNITColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C197_VL_ICMS_ST_UNIT' in table 'TSPED_Ressarcimento' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C197_VL_ICMS_ST_UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnoCred() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.AnoCredColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnoCred' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.AnoCredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MesCred() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.MesCredColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MesCred' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.MesCredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_Ano() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_Ano' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_Mes() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_Mes' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_IND_OPER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_IND_OPERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_IND_OPER' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_IND_OPERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_IND_EMIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_IND_EMITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_IND_EMIT' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_IND_EMITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_COD_PART' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_COD_MOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_COD_MODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_COD_MOD' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_COD_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_COD_SIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_COD_SITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_COD_SIT' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_COD_SITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_SER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_SERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_SER' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_SERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_NUM_DOC' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_C170_NUM_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_C170_NUM_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_C170_NUM_ITEM' in table 'TSPED_Ressarcimento' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_C170_NUM_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PKNotaSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.PKNotaSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PKNotaSaida' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.PKNotaSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_C170_QTD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_C170_QTDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_C170_QTD' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_C170_QTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C176_QTD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C176_QTDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C176_QTD' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C176_QTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_C170_COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R_C170_COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_C170_COD_ITEM' in table 'TSPED_Ressarcimento' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R_C170_COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_E_S() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.DT_E_SColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_E_S' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.DT_E_SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ICMS' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS_ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_VL_ICMS_STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ICMS_ST' in table 'TSPED_Ressarcimento' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_VL_ICMS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DA() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.NUM_DAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DA' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.NUM_DAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMSCalculado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.ValorICMSCalculadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMSCalculado' in table 'TSPED_Ressarcimento' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.ValorICMSCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMSSubsCalculado() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.ValorICMSSubsCalculadoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMSSubsCalculado' in table 'TSPED_Ressarcimento' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.ValorICMSSubsCalculadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_ALIQ_ICMS_ST_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_ALIQ_ICMS_ST_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_ALIQ_ICMS_ST_CADPROD' in table 'TSPED_Ressarcimento'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_ALIQ_ICMS_ST_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_DESCR_COMPL() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_DESCR_COMPLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_DESCR_COMPL' in table 'TSPED_Ressarcimento' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_DESCR_COMPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.R150_PART_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_NOME' in table 'TSPED_Ressarcimento' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.R150_PART_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FatorConvEstoque() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.FatorConvEstoqueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FatorConvEstoque' in table 'TSPED_Ressarcimento' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.FatorConvEstoqueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Atividade() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.AtividadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atividade' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.AtividadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_UNID() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_UNIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_UNID' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_UNIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.AnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnoNull()
            Me(Me.tableTSPED_Ressarcimento.AnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMesNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.MesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMesNull()
            Me(Me.tableTSPED_Ressarcimento.MesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIND_OPERNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.IND_OPERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIND_OPERNull()
            Me(Me.tableTSPED_Ressarcimento.IND_OPERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIND_EMITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.IND_EMITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIND_EMITNull()
            Me(Me.tableTSPED_Ressarcimento.IND_EMITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableTSPED_Ressarcimento.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_MODNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_MODNull()
            Me(Me.tableTSPED_Ressarcimento.COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_SITNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.COD_SITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_SITNull()
            Me(Me.tableTSPED_Ressarcimento.COD_SITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSERNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.SERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSERNull()
            Me(Me.tableTSPED_Ressarcimento.SERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableTSPED_Ressarcimento.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_NUM_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_NUM_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_NUM_ITEMNull()
            Me(Me.tableTSPED_Ressarcimento.C170_NUM_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_COD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_COD_ITEMNull()
            Me(Me.tableTSPED_Ressarcimento.C170_COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableTSPED_Ressarcimento.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHV_NFENull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.CHV_NFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHV_NFENull()
            Me(Me.tableTSPED_Ressarcimento.CHV_NFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_CFOPNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC170_CFOPNull()
            Me(Me.tableTSPED_Ressarcimento.C170_CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC170_QTDNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_Ressarcimento.C170_QTDColumn)
        End Function
        
    End Class
    
End Class
