Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TSPED_RegistroApuracaoICMSAliquotasRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_SAI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_SAIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_SAI' in table 'TSPED_RegistroApuracaoICMSAliquotas' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_SAIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAliquotaNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMSAliquotas.AliquotaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAliquotaNull()
            Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.AliquotaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ENTNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_BC_ENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ENTNull()
            Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_BC_ENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ENTNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_ENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ENTNull()
            Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_ENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_SAINull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_BC_SAIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_SAINull()
            Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_BC_SAIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_SAINull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_SAIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_SAINull()
            Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_SAIColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class APUR_SUB04Row
        Inherits Global.System.Data.DataRow
        
        Private tableAPUR_SUB04 As APUR_SUB04DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAPUR_SUB04 = CType(Me.Table,APUR_SUB04DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB04.COL1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL1' in table 'APUR_SUB04' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB04.COL1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB04.COL2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL2' in table 'APUR_SUB04' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB04.COL2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL1Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB04.COL1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL1Null()
            Me(Me.tableAPUR_SUB04.COL1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL2Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB04.COL2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL2Null()
            Me(Me.tableAPUR_SUB04.COL2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TSPED_FiltrarPorUFRow
        Inherits Global.System.Data.DataRow
        
        Private tableTSPED_FiltrarPorUF As TSPED_FiltrarPorUFDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTSPED_FiltrarPorUF = CType(Me.Table,TSPED_FiltrarPorUFDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_CONTABIL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.VL_CONTABILColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_CONTABIL' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.VL_CONTABILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ISENTOS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.VL_ISENTOSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ISENTOS' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.VL_ISENTOSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_OUTRAS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.VL_OUTRASColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_OUTRAS' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.VL_OUTRASColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoDocumento() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.TipoDocumentoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoDocumento' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.TipoDocumentoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_FiltrarPorUF.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'TSPED_FiltrarPorUF' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_FiltrarPorUF.UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableTSPED_FiltrarPorUF.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableTSPED_FiltrarPorUF.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_CONTABILNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.VL_CONTABILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_CONTABILNull()
            Me(Me.tableTSPED_FiltrarPorUF.VL_CONTABILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.VL_BC_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMSNull()
            Me(Me.tableTSPED_FiltrarPorUF.VL_BC_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMSNull()
            Me(Me.tableTSPED_FiltrarPorUF.VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ISENTOSNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.VL_ISENTOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ISENTOSNull()
            Me(Me.tableTSPED_FiltrarPorUF.VL_ISENTOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_OUTRASNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.VL_OUTRASColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_OUTRASNull()
            Me(Me.tableTSPED_FiltrarPorUF.VL_OUTRASColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoDocumentoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.TipoDocumentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoDocumentoNull()
            Me(Me.tableTSPED_FiltrarPorUF.TipoDocumentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_FiltrarPorUF.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableTSPED_FiltrarPorUF.UFColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TSPED_RessarcimentoRow
        Inherits Global.System.Data.DataRow
        
        Private tableTSPED_Ressarcimento As TSPED_RessarcimentoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTSPED_Ressarcimento = CType(Me.Table,TSPED_RessarcimentoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ano() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.AnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ano' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.AnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mes() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.MesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mes' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.MesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IND_OPER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.IND_OPERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IND_OPER' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.IND_OPERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IND_EMIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.IND_EMITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IND_EMIT' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.IND_EMITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_MOD() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.COD_MODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_MOD' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.COD_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_SIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.COD_SITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SIT' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.COD_SITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SER() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.SERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SER' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.SERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_NUM_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_NUM_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_NUM_ITEM' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_NUM_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_COD_ITEM' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHV_NFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.CHV_NFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHV_NFE' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.CHV_NFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CFOP' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_QTD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_QTDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_QTD' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_QTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ITEM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_VL_ITEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ITEM' in table 'TSPED_Ressarcimento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_VL_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_ALIQ_ICMS_CADPROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_Ressarcimento.C170_ALIQ_ICMS_CADPRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_ALIQ_ICMS_CADPROD' in table 'TSPED_Ressarcimento' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_Ressarcimento.C170_ALIQ_ICMS_CADPRODColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
