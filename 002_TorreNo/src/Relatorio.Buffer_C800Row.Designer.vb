Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CRED_OUTORGADORow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCRI_COMPLNull()
            Me(Me.tableCRED_OUTORGADO.DESCRI_COMPLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableCRED_OUTORGADO.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNroFabricacaoNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.NroFabricacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNroFabricacaoNull()
            Me(Me.tableCRED_OUTORGADO.NroFabricacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsECF_CXNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.ECF_CXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetECF_CXNull()
            Me(Me.tableCRED_OUTORGADO.ECF_CXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALIQNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.ALIQColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALIQNull()
            Me(Me.tableCRED_OUTORGADO.ALIQColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMSNull()
            Me(Me.tableCRED_OUTORGADO.VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.CSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTNull()
            Me(Me.tableCRED_OUTORGADO.CSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.VL_BC_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMSNull()
            Me(Me.tableCRED_OUTORGADO.VL_BC_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_ExtornoNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.VL_ICMS_ExtornoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_ExtornoNull()
            Me(Me.tableCRED_OUTORGADO.VL_ICMS_ExtornoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_MODNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_MODNull()
            Me(Me.tableCRED_OUTORGADO.COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALI_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.ALI_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALI_ICMSNull()
            Me(Me.tableCRED_OUTORGADO.ALI_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BCNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.VL_BCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BCNull()
            Me(Me.tableCRED_OUTORGADO.VL_BCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.VL_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ITEMNull()
            Me(Me.tableCRED_OUTORGADO.VL_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_NCMNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.COD_NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_NCMNull()
            Me(Me.tableCRED_OUTORGADO.COD_NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsXML_ReducaoBaseICMSNull() As Boolean
            Return Me.IsNull(Me.tableCRED_OUTORGADO.XML_ReducaoBaseICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetXML_ReducaoBaseICMSNull()
            Me(Me.tableCRED_OUTORGADO.XML_ReducaoBaseICMSColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Buffer_C800Row
        Inherits Global.System.Data.DataRow
        
        Private tableBuffer_C800 As Buffer_C800DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBuffer_C800 = CType(Me.Table,Buffer_C800DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHV_CFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.CHV_CFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHV_CFE' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.CHV_CFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_SIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.COD_SITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_SIT' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.COD_SITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NR_SAT() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.NR_SATColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NR_SAT' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.NR_SATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_CFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.NUM_CFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_CFE' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.NUM_CFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroCaixa() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.NumeroCaixaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroCaixa' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.NumeroCaixaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CNPJ_CPF() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.CNPJ_CPFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CNPJ_CPF' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.CNPJ_CPFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_CFE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.VL_CFEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_CFE' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.VL_CFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C800_VL_PIS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.C800_VL_PISColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C800_VL_PIS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.C800_VL_PISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C800_VL_COFINS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.C800_VL_COFINSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C800_VL_COFINS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.C800_VL_COFINSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C800_VL_DESC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.C800_VL_DESCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C800_VL_DESC' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.C800_VL_DESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C800_VL_MERC() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.C800_VL_MERCColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C800_VL_MERC' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.C800_VL_MERCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C800_VL_OUT_DA() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.C800_VL_OUT_DAColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C800_VL_OUT_DA' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.C800_VL_OUT_DAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C800_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.C800_VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C800_VL_ICMS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.C800_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C800_VL_PIS_ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.C800_VL_PIS_STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C800_VL_PIS_ST' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.C800_VL_PIS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C800_VL_COFINS_ST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.C800_VL_COFINS_STColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C800_VL_COFINS_ST' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.C800_VL_COFINS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.CST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST_ICMS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.CST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALIQ_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.ALIQ_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALIQ_ICMS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.ALIQ_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ITEM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.VL_ITEMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ITEM' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.VL_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_OBS() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.COD_OBSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_OBS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.COD_OBSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_ITEM_REF_SPED() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.COD_ITEM_REF_SPEDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_ITEM_REF_SPED' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.COD_ITEM_REF_SPEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_ITEM' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NCM' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EAN() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.EANColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EAN' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.EANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UNID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.UNIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UNID' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.UNIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NatRec() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.NatRecColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NatRec' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.NatRecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodContribuicao() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.CodContribuicaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodContribuicao' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.CodContribuicaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST_PIS() As String
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.CST_PISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST_PIS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.CST_PISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_PIS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBuffer_C800.VL_BC_PISColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_PIS' in table 'Buffer_C800' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBuffer_C800.VL_BC_PISColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
