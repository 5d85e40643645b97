Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DTE113Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOM_PARTNull()
            Me(Me.tableDTE113.NOM_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCR_COMPLNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.DESCR_COMPLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCR_COMPLNull()
            Me(Me.tableDTE113.DESCR_COMPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALIQ_PARTNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.ALIQ_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALIQ_PARTNull()
            Me(Me.tableDTE113.ALIQ_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMSNull()
            Me(Me.tableDTE113.VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCST_ICMS_Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.CST_ICMS_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCST_ICMS_Null()
            Me(Me.tableDTE113.CST_ICMS_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_BC_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMS_STNull()
            Me(Me.tableDTE113.VL_BC_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALIQ_STNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.ALIQ_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALIQ_STNull()
            Me(Me.tableDTE113.ALIQ_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_STNull()
            Me(Me.tableDTE113.VL_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableDTE113.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_OPRNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_OPRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_OPRNull()
            Me(Me.tableDTE113.VL_OPRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOP_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.CFOP_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOP_ITEMNull()
            Me(Me.tableDTE113.CFOP_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_SITNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.COD_SITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_SITNull()
            Me(Me.tableDTE113.COD_SITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataHoraEventoNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.DataHoraEventoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataHoraEventoNull()
            Me(Me.tableDTE113.DataHoraEventoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTVarNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.CSTVarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTVarNull()
            Me(Me.tableDTE113.CSTVarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICMSAliqFinalOpeIntVarNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.ICMSAliqFinalOpeIntVarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICMSAliqFinalOpeIntVarNull()
            Me(Me.tableDTE113.ICMSAliqFinalOpeIntVarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_CalcVarNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_ICMS_CalcVarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_CalcVarNull()
            Me(Me.tableDTE113.VL_ICMS_CalcVarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_DiferencaNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_DiferencaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_DiferencaNull()
            Me(Me.tableDTE113.VL_DiferencaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoEventoNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.DescricaoEventoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoEventoNull()
            Me(Me.tableDTE113.DescricaoEventoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataInutilizacaoNFENull() As Boolean
            Return Me.IsNull(Me.tableDTE113.DataInutilizacaoNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataInutilizacaoNFENull()
            Me(Me.tableDTE113.DataInutilizacaoNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMS_CalcNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_BC_ICMS_CalcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMS_CalcNull()
            Me(Me.tableDTE113.VL_BC_ICMS_CalcColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_AJ_APURNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.COD_AJ_APURColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_AJ_APURNull()
            Me(Me.tableDTE113.COD_AJ_APURColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUsoItemNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.UsoItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUsoItemNull()
            Me(Me.tableDTE113.UsoItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_CreditarNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_CreditarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_CreditarNull()
            Me(Me.tableDTE113.VL_CreditarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliquotaEfetivaReducaoNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.AliquotaEfetivaReducaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliquotaEfetivaReducaoNull()
            Me(Me.tableDTE113.AliquotaEfetivaReducaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliq_ICMS_EstornoNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.Aliq_ICMS_EstornoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliq_ICMS_EstornoNull()
            Me(Me.tableDTE113.Aliq_ICMS_EstornoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_EstornoNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.VL_ICMS_EstornoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_EstornoNull()
            Me(Me.tableDTE113.VL_ICMS_EstornoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCReferenciadoNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.NUM_DOCReferenciadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCReferenciadoNull()
            Me(Me.tableDTE113.NUM_DOCReferenciadoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConvenioProtocoloNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.ConvenioProtocoloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConvenioProtocoloNull()
            Me(Me.tableDTE113.ConvenioProtocoloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSAIDACSTpEstornoNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.SAIDACSTpEstornoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSAIDACSTpEstornoNull()
            Me(Me.tableDTE113.SAIDACSTpEstornoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICMSReducOpeInterEstNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.ICMSReducOpeInterEstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICMSReducOpeInterEstNull()
            Me(Me.tableDTE113.ICMSReducOpeInterEstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroOrdemNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.NumeroOrdemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroOrdemNull()
            Me(Me.tableDTE113.NumeroOrdemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAtiv39ICMSNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.Ativ39ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAtiv39ICMSNull()
            Me(Me.tableDTE113.Ativ39ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAcima24Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.Acima24Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAcima24Null()
            Me(Me.tableDTE113.Acima24Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsE113Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.E113Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetE113Null()
            Me(Me.tableDTE113.E113Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliquotaSNNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.AliquotaSNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliquotaSNNull()
            Me(Me.tableDTE113.AliquotaSNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreditoSNNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.CreditoSNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreditoSNNull()
            Me(Me.tableDTE113.CreditoSNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencaSNNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.DiferencaSNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencaSNNull()
            Me(Me.tableDTE113.DiferencaSNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiferencaTotalNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.DiferencaTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiferencaTotalNull()
            Me(Me.tableDTE113.DiferencaTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorCredICMSSimplesNacNull() As Boolean
            Return Me.IsNull(Me.tableDTE113.ValorCredICMSSimplesNacColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorCredICMSSimplesNacNull()
            Me(Me.tableDTE113.ValorCredICMSSimplesNacColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs1Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.obs1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs1Null()
            Me(Me.tableDTE113.obs1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs2Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.obs2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs2Null()
            Me(Me.tableDTE113.obs2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs3Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.obs3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs3Null()
            Me(Me.tableDTE113.obs3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs4Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.obs4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs4Null()
            Me(Me.tableDTE113.obs4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs5Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.obs5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs5Null()
            Me(Me.tableDTE113.obs5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isosb6Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.osb6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setosb6Null()
            Me(Me.tableDTE113.osb6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobs7Null() As Boolean
            Return Me.IsNull(Me.tableDTE113.obs7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobs7Null()
            Me(Me.tableDTE113.obs7Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CIAP_ApropriacaoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCIAP_Apropriacao = CType(Me.Table,CIAP_ApropriacaoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL01' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL02' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL03' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL04' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL05' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL06Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL06' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL07Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL07' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL08Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL08' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL09Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL09' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL10' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL11' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL12' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL13' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL14() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCIAP_Apropriacao.COL14Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL14' in table 'CIAP_Apropriacao' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCIAP_Apropriacao.COL14Column) = value
            End Set
        End Property
        
    End Class
    
End Class
