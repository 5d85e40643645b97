Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class TSPED_RessarcimentoFase2Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ICMS_CADPROD' in table 'TSPED_RessarcimentoFase2' is" & _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS_ST_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_ST_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ICMS_ST_CADPROD' in table 'TSPED_RessarcimentoFase2' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_ST_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diferenca_BC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.Diferenca_BCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diferenca_BC' in table 'TSPED_RessarcimentoFase2' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.Diferenca_BCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diferenca_VL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.Diferenca_VLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diferenca_VL' in table 'TSPED_RessarcimentoFase2' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.Diferenca_VLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnoCred() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.AnoCredColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnoCred' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.AnoCredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MesCred() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.MesCredColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MesCred' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.MesCredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_Ano() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_Ano' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_Mes() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_Mes' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_IND_OPER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_IND_OPERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_IND_OPER' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_IND_OPERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_IND_EMIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_IND_EMITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_IND_EMIT' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_IND_EMITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_COD_PART' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_COD_MOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_COD_MODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_COD_MOD' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_COD_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_COD_SIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_COD_SITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_COD_SIT' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_COD_SITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_SER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_SERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_SER' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_SERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_NUM_DOC' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_C170_NUM_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_C170_NUM_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_C170_NUM_ITEM' in table 'TSPED_RessarcimentoFase2' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_C170_NUM_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PKNotaSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.PKNotaSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PKNotaSaida' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.PKNotaSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_C170_QTD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_C170_QTDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_C170_QTD' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_C170_QTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReducaoBaseICMS_XML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.ReducaoBaseICMS_XMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReducaoBaseICMS_XML' in table 'TSPED_RessarcimentoFase2' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.ReducaoBaseICMS_XMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R_C170_COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R_C170_COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_C170_COD_ITEM' in table 'TSPED_RessarcimentoFase2' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R_C170_COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_E_S() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.DT_E_SColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_E_S' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.DT_E_SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS_XML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_XMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ICMS_XML' in table 'TSPED_RessarcimentoFase2' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_XMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS_ST_XML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_ST_XMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ICMS_ST_XML' in table 'TSPED_RessarcimentoFase2' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_ICMS_ST_XMLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST_ICMS_CADPROD() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.CST_ICMS_CADPRODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST_ICMS_CADPROD' in table 'TSPED_RessarcimentoFase2' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.CST_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_BC_ICMS_ST_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_ST_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_BC_ICMS_ST_CADPROD' in table 'TSPED_RessarcimentoFase2'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_ST_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_BC_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_BC_ICMS_CADPROD' in table 'TSPED_RessarcimentoFase2' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_BC_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_ALIQ_ICMS_ST_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_ST_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_ALIQ_ICMS_ST_CADPROD' in table 'TSPED_RessarcimentoFase2' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_ALIQ_ICMS_ST_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_DESCR_COMPL() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_DESCR_COMPLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_DESCR_COMPL' in table 'TSPED_RessarcimentoFase2' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_DESCR_COMPLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R150_PART_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_NOME' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R150_PART_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FatorConvEstoque() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.FatorConvEstoqueColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FatorConvEstoque' in table 'TSPED_RessarcimentoFase2' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.FatorConvEstoqueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Atividade() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.AtividadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atividade' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.AtividadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_UNID() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_UNIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_UNID' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_UNIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property R150_PART_UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.R150_PART_UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R150_PART_UF' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.R150_PART_UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_DESC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_DESCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_DESC' in table 'TSPED_RessarcimentoFase2' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_DESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_FRT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_FRTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_FRT' in table 'TSPED_RessarcimentoFase2' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_FRTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_SEG() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_SEGColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_SEG' in table 'TSPED_RessarcimentoFase2' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_SEGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_OUT_DA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_OUT_DAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_OUT_DA' in table 'TSPED_RessarcimentoFase2' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_OUT_DAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_IPI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_IPIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_IPI' in table 'TSPED_RessarcimentoFase2' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.C170_VL_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IVA_XML() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RessarcimentoFase2.IVA_XMLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IVA_XML' in table 'TSPED_RessarcimentoFase2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RessarcimentoFase2.IVA_XMLColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
