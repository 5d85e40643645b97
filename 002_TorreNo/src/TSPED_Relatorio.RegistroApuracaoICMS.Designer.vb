Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TSPED_RegistroApuracaoICMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of TSPED_RegistroApuracaoICMSRow)
        
        Private columnCFOP As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnVL_CONTABIL As Global.System.Data.DataColumn
        
        Private columnVL_BC_ICMS As Global.System.Data.DataColumn
        
        Private columnVL_ICMS As Global.System.Data.DataColumn
        
        Private columnVL_ISENTOS As Global.System.Data.DataColumn
        
        Private columnVL_OUTRAS As Global.System.Data.DataColumn
        
        Private columnTipoDocumento As Global.System.Data.DataColumn
        
        Private columnUF As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TSPED_RegistroApuracaoICMS"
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
        Public ReadOnly Property CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_CONTABILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_CONTABIL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ISENTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ISENTOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_OUTRASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_OUTRAS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TipoDocumentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoDocumento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUF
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TSPED_RegistroApuracaoICMSRow
            Get
                Return CType(Me.Rows(index),TSPED_RegistroApuracaoICMSRow)
            End Get
        End Property
        
        Public Event TSPED_RegistroApuracaoICMSRowChanging As TSPED_RegistroApuracaoICMSRowChangeEventHandler
        
        Public Event TSPED_RegistroApuracaoICMSRowChanged As TSPED_RegistroApuracaoICMSRowChangeEventHandler
        
        Public Event TSPED_RegistroApuracaoICMSRowDeleting As TSPED_RegistroApuracaoICMSRowChangeEventHandler
        
        Public Event TSPED_RegistroApuracaoICMSRowDeleted As TSPED_RegistroApuracaoICMSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTSPED_RegistroApuracaoICMSRow(ByVal row As TSPED_RegistroApuracaoICMSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTSPED_RegistroApuracaoICMSRow(ByVal CFOP As String, ByVal Descricao As String, ByVal VL_CONTABIL As Decimal, ByVal VL_BC_ICMS As Decimal, ByVal VL_ICMS As Decimal, ByVal VL_ISENTOS As Decimal, ByVal VL_OUTRAS As Decimal, ByVal TipoDocumento As String, ByVal UF As String) As TSPED_RegistroApuracaoICMSRow
            Dim rowTSPED_RegistroApuracaoICMSRow As TSPED_RegistroApuracaoICMSRow = CType(Me.NewRow,TSPED_RegistroApuracaoICMSRow)
            Dim columnValuesArray() As Object = New Object() {CFOP, Descricao, VL_CONTABIL, VL_BC_ICMS, VL_ICMS, VL_ISENTOS, VL_OUTRAS, TipoDocumento, UF}
            rowTSPED_RegistroApuracaoICMSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTSPED_RegistroApuracaoICMSRow)
            Return rowTSPED_RegistroApuracaoICMSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TSPED_RegistroApuracaoICMSDataTable = CType(MyBase.Clone,TSPED_RegistroApuracaoICMSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TSPED_RegistroApuracaoICMSDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCFOP = MyBase.Columns("CFOP")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnVL_CONTABIL = MyBase.Columns("VL_CONTABIL")
            Me.columnVL_BC_ICMS = MyBase.Columns("VL_BC_ICMS")
            Me.columnVL_ICMS = MyBase.Columns("VL_ICMS")
            Me.columnVL_ISENTOS = MyBase.Columns("VL_ISENTOS")
            Me.columnVL_OUTRAS = MyBase.Columns("VL_OUTRAS")
            Me.columnTipoDocumento = MyBase.Columns("TipoDocumento")
            Me.columnUF = MyBase.Columns("UF")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCFOP = New Global.System.Data.DataColumn("CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOP)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnVL_CONTABIL = New Global.System.Data.DataColumn("VL_CONTABIL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_CONTABIL)
            Me.columnVL_BC_ICMS = New Global.System.Data.DataColumn("VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ICMS)
            Me.columnVL_ICMS = New Global.System.Data.DataColumn("VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS)
            Me.columnVL_ISENTOS = New Global.System.Data.DataColumn("VL_ISENTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ISENTOS)
            Me.columnVL_OUTRAS = New Global.System.Data.DataColumn("VL_OUTRAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_OUTRAS)
            Me.columnTipoDocumento = New Global.System.Data.DataColumn("TipoDocumento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoDocumento)
            Me.columnUF = New Global.System.Data.DataColumn("UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUF)
            Me.columnVL_CONTABIL.DefaultValue = CType(0,Decimal)
            Me.columnVL_BC_ICMS.DefaultValue = CType(0,Decimal)
            Me.columnVL_ICMS.DefaultValue = CType(0,Decimal)
            Me.columnVL_ISENTOS.DefaultValue = CType(0,Decimal)
            Me.columnVL_OUTRAS.DefaultValue = CType(0,Decimal)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTSPED_RegistroApuracaoICMSRow() As TSPED_RegistroApuracaoICMSRow
            Return CType(Me.NewRow,TSPED_RegistroApuracaoICMSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TSPED_RegistroApuracaoICMSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TSPED_RegistroApuracaoICMSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TSPED_RegistroApuracaoICMSRowChangedEvent) Is Nothing) Then
                RaiseEvent TSPED_RegistroApuracaoICMSRowChanged(Me, New TSPED_RegistroApuracaoICMSRowChangeEvent(CType(e.Row,TSPED_RegistroApuracaoICMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TSPED_RegistroApuracaoICMSRowChangingEvent) Is Nothing) Then
                RaiseEvent TSPED_RegistroApuracaoICMSRowChanging(Me, New TSPED_RegistroApuracaoICMSRowChangeEvent(CType(e.Row,TSPED_RegistroApuracaoICMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TSPED_RegistroApuracaoICMSRowDeletedEvent) Is Nothing) Then
                RaiseEvent TSPED_RegistroApuracaoICMSRowDeleted(Me, New TSPED_RegistroApuracaoICMSRowChangeEvent(CType(e.Row,TSPED_RegistroApuracaoICMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TSPED_RegistroApuracaoICMSRowDeletingEvent) Is Nothing) Then
                RaiseEvent TSPED_RegistroApuracaoICMSRowDeleting(Me, New TSPED_RegistroApuracaoICMSRowChangeEvent(CType(e.Row,TSPED_RegistroApuracaoICMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTSPED_RegistroApuracaoICMSRow(ByVal row As TSPED_RegistroApuracaoICMSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As TSPED_Relatorio = New TSPED_Relatorio
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TSPED_RegistroApuracaoICMSDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class APUR_SUB01DataTable
        Inherits Global.System.Data.TypedTableBase(Of APUR_SUB01Row)
        
        Private columnCOL1 As Global.System.Data.DataColumn
        
        Private columnCOL2 As Global.System.Data.DataColumn
        
        Private columnCOL3 As Global.System.Data.DataColumn
        
        Private columnCOL4 As Global.System.Data.DataColumn
        
        Private columnCOL5 As Global.System.Data.DataColumn
        
        Private columnCOL6 As Global.System.Data.DataColumn
        
        Private columnCOL7 As Global.System.Data.DataColumn
        
        Private columnCOL8 As Global.System.Data.DataColumn
        
        Private columnCOL9 As Global.System.Data.DataColumn
        
        Private columnCOL10 As Global.System.Data.DataColumn
        
        Private columnCOL12 As Global.System.Data.DataColumn
        
        Private columnCOL11 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "APUR_SUB01"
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
        Public ReadOnly Property COL1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL11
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As APUR_SUB01Row
            Get
                Return CType(Me.Rows(index),APUR_SUB01Row)
            End Get
        End Property
        
        Public Event APUR_SUB01RowChanging As APUR_SUB01RowChangeEventHandler
        
        Public Event APUR_SUB01RowChanged As APUR_SUB01RowChangeEventHandler
        
        Public Event APUR_SUB01RowDeleting As APUR_SUB01RowChangeEventHandler
        
        Public Event APUR_SUB01RowDeleted As APUR_SUB01RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAPUR_SUB01Row(ByVal row As APUR_SUB01Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAPUR_SUB01Row(ByVal COL1 As String, ByVal COL2 As Decimal, ByVal COL3 As Decimal, ByVal COL4 As Decimal, ByVal COL5 As Decimal, ByVal COL6 As Decimal, ByVal COL7 As Decimal, ByVal COL8 As Decimal, ByVal COL9 As Decimal, ByVal COL10 As Decimal, ByVal COL12 As Decimal, ByVal COL11 As Decimal) As APUR_SUB01Row
            Dim rowAPUR_SUB01Row As APUR_SUB01Row = CType(Me.NewRow,APUR_SUB01Row)
            Dim columnValuesArray() As Object = New Object() {COL1, COL2, COL3, COL4, COL5, COL6, COL7, COL8, COL9, COL10, COL12, COL11}
            rowAPUR_SUB01Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowAPUR_SUB01Row)
            Return rowAPUR_SUB01Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As APUR_SUB01DataTable = CType(MyBase.Clone,APUR_SUB01DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New APUR_SUB01DataTable
        End Function
        
    End Class
    
End Class
