Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class APUR_SUB03DataTable
        Inherits Global.System.Data.TypedTableBase(Of APUR_SUB03Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL00Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL00
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As APUR_SUB03Row
            Get
                Return CType(Me.Rows(index),APUR_SUB03Row)
            End Get
        End Property
        
        Public Event APUR_SUB03RowChanging As APUR_SUB03RowChangeEventHandler
        
        Public Event APUR_SUB03RowChanged As APUR_SUB03RowChangeEventHandler
        
        Public Event APUR_SUB03RowDeleting As APUR_SUB03RowChangeEventHandler
        
        Public Event APUR_SUB03RowDeleted As APUR_SUB03RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAPUR_SUB03Row(ByVal row As APUR_SUB03Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAPUR_SUB03Row(ByVal COL01 As String, ByVal COL02 As Decimal, ByVal COL03 As Decimal, ByVal COL04 As Decimal, ByVal COL05 As Decimal, ByVal COL06 As Decimal, ByVal COL07 As Decimal, ByVal COL08 As Decimal, ByVal COL09 As String, ByVal COL10 As String, ByVal COL11 As Decimal, ByVal COL12 As Decimal, ByVal COL13 As Decimal, ByVal COL00 As String, ByVal COL14 As String, ByVal COL15 As String, ByVal COL16 As String, ByVal COL17 As String, ByVal COL19 As String, ByVal COL18 As String) As APUR_SUB03Row
            Dim rowAPUR_SUB03Row As APUR_SUB03Row = CType(Me.NewRow,APUR_SUB03Row)
            Dim columnValuesArray() As Object = New Object() {COL01, COL02, COL03, COL04, COL05, COL06, COL07, COL08, COL09, COL10, COL11, COL12, COL13, COL00, COL14, COL15, COL16, COL17, COL19, COL18}
            rowAPUR_SUB03Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowAPUR_SUB03Row)
            Return rowAPUR_SUB03Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As APUR_SUB03DataTable = CType(MyBase.Clone,APUR_SUB03DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New APUR_SUB03DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCOL01 = MyBase.Columns("COL01")
            Me.columnCOL02 = MyBase.Columns("COL02")
            Me.columnCOL03 = MyBase.Columns("COL03")
            Me.columnCOL04 = MyBase.Columns("COL04")
            Me.columnCOL05 = MyBase.Columns("COL05")
            Me.columnCOL06 = MyBase.Columns("COL06")
            Me.columnCOL07 = MyBase.Columns("COL07")
            Me.columnCOL08 = MyBase.Columns("COL08")
            Me.columnCOL09 = MyBase.Columns("COL09")
            Me.columnCOL10 = MyBase.Columns("COL10")
            Me.columnCOL11 = MyBase.Columns("COL11")
            Me.columnCOL12 = MyBase.Columns("COL12")
            Me.columnCOL13 = MyBase.Columns("COL13")
            Me.columnCOL00 = MyBase.Columns("COL00")
            Me.columnCOL14 = MyBase.Columns("COL14")
            Me.columnCOL15 = MyBase.Columns("COL15")
            Me.columnCOL16 = MyBase.Columns("COL16")
            Me.columnCOL17 = MyBase.Columns("COL17")
            Me.columnCOL19 = MyBase.Columns("COL19")
            Me.columnCOL18 = MyBase.Columns("COL18")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCOL01 = New Global.System.Data.DataColumn("COL01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL01)
            Me.columnCOL02 = New Global.System.Data.DataColumn("COL02", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL02)
            Me.columnCOL03 = New Global.System.Data.DataColumn("COL03", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL03)
            Me.columnCOL04 = New Global.System.Data.DataColumn("COL04", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL04)
            Me.columnCOL05 = New Global.System.Data.DataColumn("COL05", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL05)
            Me.columnCOL06 = New Global.System.Data.DataColumn("COL06", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL06)
            Me.columnCOL07 = New Global.System.Data.DataColumn("COL07", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL07)
            Me.columnCOL08 = New Global.System.Data.DataColumn("COL08", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL08)
            Me.columnCOL09 = New Global.System.Data.DataColumn("COL09", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL09)
            Me.columnCOL10 = New Global.System.Data.DataColumn("COL10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL10)
            Me.columnCOL11 = New Global.System.Data.DataColumn("COL11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL11)
            Me.columnCOL12 = New Global.System.Data.DataColumn("COL12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL12)
            Me.columnCOL13 = New Global.System.Data.DataColumn("COL13", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL13)
            Me.columnCOL00 = New Global.System.Data.DataColumn("COL00", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL00)
            Me.columnCOL14 = New Global.System.Data.DataColumn("COL14", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL14)
            Me.columnCOL15 = New Global.System.Data.DataColumn("COL15", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL15)
            Me.columnCOL16 = New Global.System.Data.DataColumn("COL16", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL16)
            Me.columnCOL17 = New Global.System.Data.DataColumn("COL17", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL17)
            Me.columnCOL19 = New Global.System.Data.DataColumn("COL19", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL19)
            Me.columnCOL18 = New Global.System.Data.DataColumn("COL18", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL18)
            Me.columnCOL19.Caption = "COL19"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAPUR_SUB03Row() As APUR_SUB03Row
            Return CType(Me.NewRow,APUR_SUB03Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New APUR_SUB03Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(APUR_SUB03Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.APUR_SUB03RowChangedEvent) Is Nothing) Then
                RaiseEvent APUR_SUB03RowChanged(Me, New APUR_SUB03RowChangeEvent(CType(e.Row,APUR_SUB03Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.APUR_SUB03RowChangingEvent) Is Nothing) Then
                RaiseEvent APUR_SUB03RowChanging(Me, New APUR_SUB03RowChangeEvent(CType(e.Row,APUR_SUB03Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.APUR_SUB03RowDeletedEvent) Is Nothing) Then
                RaiseEvent APUR_SUB03RowDeleted(Me, New APUR_SUB03RowChangeEvent(CType(e.Row,APUR_SUB03Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.APUR_SUB03RowDeletingEvent) Is Nothing) Then
                RaiseEvent APUR_SUB03RowDeleting(Me, New APUR_SUB03RowChangeEvent(CType(e.Row,APUR_SUB03Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAPUR_SUB03Row(ByVal row As APUR_SUB03Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TSPED_Relatorio = New TSPED_Relatorio()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "APUR_SUB03DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class APURDataTable
        Inherits Global.System.Data.TypedTableBase(Of APURRow)
        
        Private columnCOL01 As Global.System.Data.DataColumn
        
        Private columnCOL02 As Global.System.Data.DataColumn
        
        Private columnCOL03 As Global.System.Data.DataColumn
        
        Private columnCOL04 As Global.System.Data.DataColumn
        
        Private columnCOL05 As Global.System.Data.DataColumn
        
        Private columnCOL06 As Global.System.Data.DataColumn
        
        Private columnCOL07 As Global.System.Data.DataColumn
        
        Private columnCOL08 As Global.System.Data.DataColumn
        
        Private columnCOL09 As Global.System.Data.DataColumn
        
        Private columnCOL10 As Global.System.Data.DataColumn
        
        Private columnCOL11 As Global.System.Data.DataColumn
        
        Private columnCOL12 As Global.System.Data.DataColumn
        
        Private columnCOL13 As Global.System.Data.DataColumn
        
        Private columnConsolidado As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "APUR"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL02
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL03
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL04
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL05
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL06
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL07
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL08
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL09
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ConsolidadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConsolidado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As APURRow
            Get
                Return CType(Me.Rows(index),APURRow)
            End Get
        End Property
        
        Public Event APURRowChanging As APURRowChangeEventHandler
        
        Public Event APURRowChanged As APURRowChangeEventHandler
        
        Public Event APURRowDeleting As APURRowChangeEventHandler
        
        Public Event APURRowDeleted As APURRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAPURRow(ByVal row As APURRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAPURRow(ByVal COL01 As Decimal, ByVal COL02 As Decimal, ByVal COL03 As Decimal, ByVal COL04 As Decimal, ByVal COL05 As Decimal, ByVal COL06 As Decimal, ByVal COL07 As Decimal, ByVal COL08 As Decimal, ByVal COL09 As Decimal, ByVal COL10 As Decimal, ByVal COL11 As Decimal, ByVal COL12 As Decimal, ByVal COL13 As Decimal, ByVal Consolidado As String) As APURRow
            Dim rowAPURRow As APURRow = CType(Me.NewRow,APURRow)
            Dim columnValuesArray() As Object = New Object() {COL01, COL02, COL03, COL04, COL05, COL06, COL07, COL08, COL09, COL10, COL11, COL12, COL13, Consolidado}
            rowAPURRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAPURRow)
            Return rowAPURRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As APURDataTable = CType(MyBase.Clone,APURDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New APURDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCOL01 = MyBase.Columns("COL01")
            Me.columnCOL02 = MyBase.Columns("COL02")
            Me.columnCOL03 = MyBase.Columns("COL03")
            Me.columnCOL04 = MyBase.Columns("COL04")
            Me.columnCOL05 = MyBase.Columns("COL05")
            Me.columnCOL06 = MyBase.Columns("COL06")
            Me.columnCOL07 = MyBase.Columns("COL07")
            Me.columnCOL08 = MyBase.Columns("COL08")
            Me.columnCOL09 = MyBase.Columns("COL09")
            Me.columnCOL10 = MyBase.Columns("COL10")
            Me.columnCOL11 = MyBase.Columns("COL11")
            Me.columnCOL12 = MyBase.Columns("COL12")
            Me.columnCOL13 = MyBase.Columns("COL13")
            Me.columnConsolidado = MyBase.Columns("Consolidado")
        End Sub
        
    End Class
    
End Class
