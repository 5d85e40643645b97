Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DivergenciasNCM_Escrituracao_vs_CadastroRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'DivergenciasNCM_Escrituracao_vs_Cadastro' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_ITEM' in table 'DivergenciasNCM_Escrituracao_vs_Cadastro"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCR_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.DESCR_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCR_ITEM' in table 'DivergenciasNCM_Escrituracao_vs_Cadast"& _ 
                            "ro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.DESCR_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'DivergenciasNCM_Escrituracao_vs_Cadastro' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IND_OPER() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.IND_OPERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IND_OPER' in table 'DivergenciasNCM_Escrituracao_vs_Cadastro'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.IND_OPERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NCM_ESC() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NCM_ESCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NCM_ESC' in table 'DivergenciasNCM_Escrituracao_vs_Cadastro'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NCM_ESCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NCM_CADPROD() As String
            Get
                Try 
                    Return CType(Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NCM_CADPRODColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NCM_CADPROD' in table 'DivergenciasNCM_Escrituracao_vs_Cadas"& _ 
                            "tro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NCM_CADPRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOME_PARTNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NOME_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOME_PARTNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NOME_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_MODNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_MODNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNUM_DOCNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NUM_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNUM_DOCNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NUM_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDT_DOCNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.DT_DOCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDT_DOCNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.DT_DOCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_ITEMNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.COD_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCR_ITEMNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.DESCR_ITEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDESCR_ITEMNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.DESCR_ITEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIND_OPERNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.IND_OPERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIND_OPERNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.IND_OPERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNCM_ESCNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NCM_ESCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNCM_ESCNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NCM_ESCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNCM_CADPRODNull() As Boolean
            Return Me.IsNull(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NCM_CADPRODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNCM_CADPRODNull()
            Me(Me.tableDivergenciasNCM_Escrituracao_vs_Cadastro.NCM_CADPRODColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class PermissaoCreditoEntradasRow
        Inherits Global.System.Data.DataRow
        
        Private tablePermissaoCreditoEntradas As PermissaoCreditoEntradasDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePermissaoCreditoEntradas = CType(Me.Table,PermissaoCreditoEntradasDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_PART() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.COD_PARTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_PART' in table 'PermissaoCreditoEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.COD_PARTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PART_NOME() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.PART_NOMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PART_NOME' in table 'PermissaoCreditoEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.PART_NOMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Atividade() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.AtividadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Atividade' in table 'PermissaoCreditoEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.AtividadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NUM_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.NUM_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NUM_DOC' in table 'PermissaoCreditoEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.NUM_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DT_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.DT_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DT_DOC' in table 'PermissaoCreditoEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.DT_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COD_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.COD_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COD_ITEM' in table 'PermissaoCreditoEntradas' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.COD_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCR_ITEM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.DESCR_ITEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCR_ITEM' in table 'PermissaoCreditoEntradas' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.DESCR_ITEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.C170_CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CFOP' in table 'PermissaoCreditoEntradas' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.C170_CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_CST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.C170_CST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_CST_ICMS' in table 'PermissaoCreditoEntradas' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.C170_CST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.C170_VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_BC_ICMS' in table 'PermissaoCreditoEntradas' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.C170_VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_ALIQ_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.C170_ALIQ_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_ALIQ_ICMS' in table 'PermissaoCreditoEntradas' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.C170_ALIQ_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C170_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.C170_VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C170_VL_ICMS' in table 'PermissaoCreditoEntradas' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.C170_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XMLCST_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.XMLCST_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XMLCST_ICMS' in table 'PermissaoCreditoEntradas' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.XMLCST_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.XML_VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_VL_BC_ICMS' in table 'PermissaoCreditoEntradas' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.XML_VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_ALIQ_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.XML_ALIQ_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_ALIQ_ICMS' in table 'PermissaoCreditoEntradas' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.XML_ALIQ_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_ALIQ_ICMS_REDUCAO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.XML_ALIQ_ICMS_REDUCAOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_ALIQ_ICMS_REDUCAO' in table 'PermissaoCreditoEntradas'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.XML_ALIQ_ICMS_REDUCAOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property XML_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.XML_VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'XML_VL_ICMS' in table 'PermissaoCreditoEntradas' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.XML_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_VL_BC_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.CADPROD_VL_BC_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_VL_BC_ICMS' in table 'PermissaoCreditoEntradas' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.CADPROD_VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_ALIQ_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.CADPROD_ALIQ_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_ALIQ_ICMS' in table 'PermissaoCreditoEntradas' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.CADPROD_ALIQ_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_ALIQ_ICMS_REDUCAO() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.CADPROD_ALIQ_ICMS_REDUCAOColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_ALIQ_ICMS_REDUCAO' in table 'PermissaoCreditoEntrad"& _ 
                            "as' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.CADPROD_ALIQ_ICMS_REDUCAOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_VL_ICMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.CADPROD_VL_ICMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_VL_ICMS' in table 'PermissaoCreditoEntradas' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.CADPROD_VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CADPROD_OrigemMercadoria() As String
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.CADPROD_OrigemMercadoriaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CADPROD_OrigemMercadoria' in table 'PermissaoCreditoEntrad"& _ 
                            "as' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.CADPROD_OrigemMercadoriaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diferenca() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePermissaoCreditoEntradas.DiferencaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diferenca' in table 'PermissaoCreditoEntradas' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePermissaoCreditoEntradas.DiferencaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOD_PARTNull() As Boolean
            Return Me.IsNull(Me.tablePermissaoCreditoEntradas.COD_PARTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOD_PARTNull()
            Me(Me.tablePermissaoCreditoEntradas.COD_PARTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPART_NOMENull() As Boolean
            Return Me.IsNull(Me.tablePermissaoCreditoEntradas.PART_NOMEColumn)
        End Function
        
    End Class
    
End Class
