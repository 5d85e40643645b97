Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class APUR_SUB03Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL15() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL15' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL16() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL16' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL17() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL17' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL19() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL19' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL18() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR_SUB03.COL18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL18' in table 'APUR_SUB03' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR_SUB03.COL18Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL01Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL01Null()
            Me(Me.tableAPUR_SUB03.COL01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL02Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL02Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL02Null()
            Me(Me.tableAPUR_SUB03.COL02Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL03Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL03Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL03Null()
            Me(Me.tableAPUR_SUB03.COL03Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL04Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL04Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL04Null()
            Me(Me.tableAPUR_SUB03.COL04Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL05Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL05Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL05Null()
            Me(Me.tableAPUR_SUB03.COL05Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL06Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL06Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL06Null()
            Me(Me.tableAPUR_SUB03.COL06Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL07Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL07Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL07Null()
            Me(Me.tableAPUR_SUB03.COL07Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL08Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL08Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL08Null()
            Me(Me.tableAPUR_SUB03.COL08Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL09Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL09Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL09Null()
            Me(Me.tableAPUR_SUB03.COL09Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL10Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL10Null()
            Me(Me.tableAPUR_SUB03.COL10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL11Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL11Null()
            Me(Me.tableAPUR_SUB03.COL11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL12Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL12Null()
            Me(Me.tableAPUR_SUB03.COL12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL13Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL13Null()
            Me(Me.tableAPUR_SUB03.COL13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL00Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL00Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL00Null()
            Me(Me.tableAPUR_SUB03.COL00Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL14Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL14Null()
            Me(Me.tableAPUR_SUB03.COL14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL15Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL15Null()
            Me(Me.tableAPUR_SUB03.COL15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL16Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL16Null()
            Me(Me.tableAPUR_SUB03.COL16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL17Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL17Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL17Null()
            Me(Me.tableAPUR_SUB03.COL17Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL19Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL19Null()
            Me(Me.tableAPUR_SUB03.COL19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL18Null() As Boolean
            Return Me.IsNull(Me.tableAPUR_SUB03.COL18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL18Null()
            Me(Me.tableAPUR_SUB03.COL18Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class APURRow
        Inherits Global.System.Data.DataRow
        
        Private tableAPUR As APURDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAPUR = CType(Me.Table,APURDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL01() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL01Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL01' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL02() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL02Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL02' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL03() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL03Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL03' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL04() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL04Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL04' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL05() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL05Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL05' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL06() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL06Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL06' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL07() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL07Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL07' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL08() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL08Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL08' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL09() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL09Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL09' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL10' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL11' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL12' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COL13() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.COL13Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COL13' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.COL13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Consolidado() As String
            Get
                Try 
                    Return CType(Me(Me.tableAPUR.ConsolidadoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Consolidado' in table 'APUR' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAPUR.ConsolidadoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL01Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL01Null()
            Me(Me.tableAPUR.COL01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL02Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL02Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL02Null()
            Me(Me.tableAPUR.COL02Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL03Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL03Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL03Null()
            Me(Me.tableAPUR.COL03Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL04Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL04Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL04Null()
            Me(Me.tableAPUR.COL04Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL05Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL05Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL05Null()
            Me(Me.tableAPUR.COL05Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL06Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL06Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL06Null()
            Me(Me.tableAPUR.COL06Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL07Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL07Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL07Null()
            Me(Me.tableAPUR.COL07Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL08Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL08Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL08Null()
            Me(Me.tableAPUR.COL08Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL09Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL09Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL09Null()
            Me(Me.tableAPUR.COL09Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL10Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL10Null()
            Me(Me.tableAPUR.COL10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL11Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL11Null()
            Me(Me.tableAPUR.COL11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL12Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL12Null()
            Me(Me.tableAPUR.COL12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOL13Null() As Boolean
            Return Me.IsNull(Me.tableAPUR.COL13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOL13Null()
            Me(Me.tableAPUR.COL13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConsolidadoNull() As Boolean
            Return Me.IsNull(Me.tableAPUR.ConsolidadoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConsolidadoNull()
            Me(Me.tableAPUR.ConsolidadoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TSPED_RegistroApuracaoICMSAliquotasRow
        Inherits Global.System.Data.DataRow
        
        Private tableTSPED_RegistroApuracaoICMSAliquotas As TSPED_RegistroApuracaoICMSAliquotasDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTSPED_RegistroApuracaoICMSAliquotas = CType(Me.Table,TSPED_RegistroApuracaoICMSAliquotasDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Aliquota() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.AliquotaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aliquota' in table 'TSPED_RegistroApuracaoICMSAliquotas'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.AliquotaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ENT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_BC_ENTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ENT' in table 'TSPED_RegistroApuracaoICMSAliquotas'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_BC_ENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ENT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_ENTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ENT' in table 'TSPED_RegistroApuracaoICMSAliquotas' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_ENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_SAI() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_BC_SAIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_SAI' in table 'TSPED_RegistroApuracaoICMSAliquotas'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTSPED_RegistroApuracaoICMSAliquotas.VL_BC_SAIColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
