Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TSPED_RegistroApuracaoICMSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_CONTABILNull()
            Me(Me.tableTSPED_RegistroApuracaoICMS.VL_CONTABILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMS.VL_BC_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMSNull()
            Me(Me.tableTSPED_RegistroApuracaoICMS.VL_BC_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMS.VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMSNull()
            Me(Me.tableTSPED_RegistroApuracaoICMS.VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ISENTOSNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMS.VL_ISENTOSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ISENTOSNull()
            Me(Me.tableTSPED_RegistroApuracaoICMS.VL_ISENTOSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_OUTRASNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMS.VL_OUTRASColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_OUTRASNull()
            Me(Me.tableTSPED_RegistroApuracaoICMS.VL_OUTRASColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoDocumentoNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMS.TipoDocumentoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoDocumentoNull()
            Me(Me.tableTSPED_RegistroApuracaoICMS.TipoDocumentoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableTSPED_RegistroApuracaoICMS.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableTSPED_RegistroApuracaoICMS.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class APUR_SUB01Row
        Inherits Global.System.Data.DataRow
        
        Private tableAPUR_SUB01 As APUR_SUB01DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAPUR_SUB01 = CType(Me.Table,APUR_SUB01DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL1' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL2' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL3' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL4' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL5' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL6' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL7' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL8' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL9' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL10' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL12' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB01.COL11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL11' in table 'APUR_SUB01' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB01.COL11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL1Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL1Null()
            Me(Me.tableAPUR_SUB01.COL1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL2Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL2Null()
            Me(Me.tableAPUR_SUB01.COL2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL3Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL3Null()
            Me(Me.tableAPUR_SUB01.COL3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL4Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL4Null()
            Me(Me.tableAPUR_SUB01.COL4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL5Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL5Null()
            Me(Me.tableAPUR_SUB01.COL5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL6Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL6Null()
            Me(Me.tableAPUR_SUB01.COL6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL7Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL7Null()
            Me(Me.tableAPUR_SUB01.COL7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL8Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL8Null()
            Me(Me.tableAPUR_SUB01.COL8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL9Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL9Null()
            Me(Me.tableAPUR_SUB01.COL9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL10Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL10Null()
            Me(Me.tableAPUR_SUB01.COL10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL12Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL12Null()
            Me(Me.tableAPUR_SUB01.COL12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL11Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB01.COL11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL11Null()
            Me(Me.tableAPUR_SUB01.COL11Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class APUR_SUB02Row
        Inherits Global.System.Data.DataRow
        
        Private tableAPUR_SUB02 As APUR_SUB02DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAPUR_SUB02 = CType(Me.Table,APUR_SUB02DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB02.COL1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL1' in table 'APUR_SUB02' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB02.COL1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB02.COL2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL2' in table 'APUR_SUB02' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB02.COL2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL1Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB02.COL1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL1Null()
            Me(Me.tableAPUR_SUB02.COL1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL2Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB02.COL2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL2Null()
            Me(Me.tableAPUR_SUB02.COL2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class APUR_SUB03Row
        Inherits Global.System.Data.DataRow
        
        Private tableAPUR_SUB03 As APUR_SUB03DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAPUR_SUB03 = CType(Me.Table,APUR_SUB03DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL01() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL01' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL02' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL03' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL04' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL05' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL06Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL06' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL07Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL07' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL08Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL08' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL09() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL09Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL09' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL10() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL10' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL11' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL12' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL13' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL00() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL00Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL00' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL00Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL14() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL14' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL14Column) = value
            End Set
        End Property
        
    End Class
    
End Class
