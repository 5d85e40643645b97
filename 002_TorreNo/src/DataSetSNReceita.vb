' Defines a typed DataSet with three strongly typed tables: Relatorio, with nine text columns;
' ValoresdaFolha, with the columns data and valor; and Detalhamento. In each table, InitClass
' builds the columns in a fixed order, and InitVars rebinds the column fields by name after
' cloning or deserialization. The order of the columns decides where each argument of the
' AddXxxRow overloads lands. Row events are first handled by the base DataTable and then raised
' again with typed rows. Each GetTypedTableSchema adds the dataset schema to the caller's
' XmlSchemaSet at most once by comparing serialized bytes.
Option Strict Off
Option Explicit On

Partial Public Class DataSetSNReceita
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RelatorioDataTable
        Inherits Global.System.Data.TypedTableBase(Of RelatorioRow)
        
        ''' <summary>
        ''' Raised from OnRowChanged after the base DataTable has notified its own RowChanged
        ''' handlers, so handlers here see the committed values.
        ''' </summary>
        Public Event RelatorioRowChanged As RelatorioRowChangeEventHandler
        
        Public Event RelatorioRowDeleting As RelatorioRowChangeEventHandler
        
        Public Event RelatorioRowDeleted As RelatorioRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row that already exists; it should come from NewRelatorioRow, because DataTable
        ''' rejects a row that belongs to another table or is already in this one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRelatorioRow(ByVal row As RelatorioRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a row in one call and returns it so the caller can keep a
        ''' reference.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRelatorioRow(ByVal nome As String, ByVal cnpjinterventor As String, ByVal anexo As String, ByVal descricao As String, ByVal receita_bruta As String, ByVal aliq As String, ByVal imposto As String, ByVal DataPeriodo As String, ByVal aliqCalc As String) As RelatorioRow
            Dim rowRelatorioRow As RelatorioRow = CType(Me.NewRow,RelatorioRow)
            ' Position matters: the nine values map onto the columns in the order InitClass added
            ' them, so receita_bruta, the fifth value, lands in the column named "receita bruta".
            ' Every column is String, so amounts and rates are stored as text.
            Dim columnValuesArray() As Object = New Object() {nome, cnpjinterventor, anexo, descricao, receita_bruta, aliq, imposto, DataPeriodo, aliqCalc}
            ' The row is still detached here, so the values are set before the table tracks it,
            ' and the Add below raises a single change notification with the Add action.
            rowRelatorioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRelatorioRow)
            Return rowRelatorioRow
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance obtained through CreateInstance,
        ''' but not this class's column fields, so InitVars must rebind them or the typed column
        ''' properties would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RelatorioDataTable = CType(MyBase.Clone,RelatorioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RelatorioDataTable()
        End Function
        
        ''' <summary>
        ''' Looks the columns up by name, not by position. A column that is absent from the
        ''' collection leaves its field as Nothing instead of raising an error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnnome = MyBase.Columns("nome")
            Me.columncnpjinterventor = MyBase.Columns("cnpjinterventor")
            Me.columnanexo = MyBase.Columns("anexo")
            Me.columndescricao = MyBase.Columns("descricao")
            ' The column name contains a space while the field uses an underscore; renaming either
            ' one breaks this lookup.
            Me.columnreceita_bruta = MyBase.Columns("receita bruta")
            Me.columnaliq = MyBase.Columns("aliq")
            Me.columnimposto = MyBase.Columns("imposto")
            Me.columnDataPeriodo = MyBase.Columns("DataPeriodo")
            Me.columnaliqCalc = MyBase.Columns("aliqCalc")
        End Sub
        
        ''' <summary>
        ''' Creates the nine columns as String elements in a fixed order. Inserting or reordering a
        ''' column here shifts every positional argument of AddRelatorioRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnnome = New Global.System.Data.DataColumn("nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnome)
            Me.columncnpjinterventor = New Global.System.Data.DataColumn("cnpjinterventor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncnpjinterventor)
            Me.columnanexo = New Global.System.Data.DataColumn("anexo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnanexo)
            Me.columndescricao = New Global.System.Data.DataColumn("descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescricao)
            Me.columnreceita_bruta = New Global.System.Data.DataColumn("receita bruta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreceita_bruta)
            Me.columnaliq = New Global.System.Data.DataColumn("aliq", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaliq)
            Me.columnimposto = New Global.System.Data.DataColumn("imposto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimposto)
            Me.columnDataPeriodo = New Global.System.Data.DataColumn("DataPeriodo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataPeriodo)
            Me.columnaliqCalc = New Global.System.Data.DataColumn("aliqCalc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaliqCalc)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's columns; it is not in Rows until
        ''' AddRelatorioRow is called.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRelatorioRow() As RelatorioRow
            Return CType(Me.NewRow,RelatorioRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow routes through here, which is why every row of this table is a
        ''' RelatorioRow and the casts in NewRelatorioRow and the events succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RelatorioRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row type to create, for example when it builds row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RelatorioRow)
        End Function
        
        ''' <summary>
        ''' The base call comes first so that untyped RowChanged subscribers run before the typed
        ''' event, with the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RelatorioRowChanged(Me, New RelatorioRowChangeEvent(CType(e.Row,RelatorioRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Same pattern for the pending change; a handler that throws here stops the change before
        ''' it is applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RelatorioRowChanging(Me, New RelatorioRowChangeEvent(CType(e.Row,RelatorioRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires after a delete is applied, passing the row that was deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RelatorioRowDeleted(Me, New RelatorioRowChangeEvent(CType(e.Row,RelatorioRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Fires before a delete is applied, so handlers can still read the row's current values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RelatorioRowDeleting(Me, New RelatorioRowChangeEvent(CType(e.Row,RelatorioRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row from the collection outright, unlike Delete, which only marks it as
        ''' Deleted until AcceptChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRelatorioRow(ByVal row As RelatorioRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Supplies the XML schema type for this table during XML serialization. It describes the
        ''' content as any XML Schema elements, followed by a required DiffGram element, and it tags
        ''' the type with the dataset namespace and the table's type name. It registers the dataset
        ''' schema in xs unless an identical one is already there.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway dataset, used only for its Namespace and its serializable schema.
            Dim ds As DataSetSNReceita = New DataSetSNReceita()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is the XmlSchemaAny way to express an unbounded number of
            ' occurrences.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs of 1, with the default MaxOccurs, makes the DiffGram element required
            ' exactly once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "RelatorioDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The schema that will be added to xs, or matched against schemas it already holds
            ' under the same target namespace.
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The byte comparison runs only if xs already has schemas for that namespace;
            ' otherwise the schema is added straight away.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The candidate is serialized once; each existing schema is then written into
                    ' s2 and compared with it.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Clears s2 so bytes left over from the previous schema do not affect the
                        ' length check.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Schemas of different length cannot match, so the byte loop runs only
                        ' when the two lengths are equal.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' The loop body is empty: the condition itself reads one byte from
                            ' each stream per pass and stops at the end of s1 or when two bytes
                            ' differ.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' Having reached the end of s1 is treated as a match, and the method
                            ' returns without adding, so xs never receives the same schema twice.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both streams, including when the match above
                    ' returns early.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace was not present or no existing schema matched byte for
            ' byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ValoresdaFolhaDataTable
        Inherits Global.System.Data.TypedTableBase(Of ValoresdaFolhaRow)
        
        ''' <summary>
        ''' Bound by InitClass for a new table, and by InitVars after Clone or deserialization.
        ''' </summary>
        Private columndata As Global.System.Data.DataColumn
        
        Private columnvalor As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' BeginInit and EndInit bracket the column setup, so the table is in its initialization
        ''' state while the columns are added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ValoresdaFolha"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies the table-level settings of an existing table but creates no columns. table must
        ''' belong to a DataSet, because each comparison reads table.DataSet, and a table without
        ''' one causes a NullReferenceException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when they differ from the owning
            ' dataset's, so otherwise they keep following the dataset that will hold this table.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity have no dataset-level counterpart, so they are always
            ' copied.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores the columns from the serialized data, so only the column
        ''' fields need rebinding through InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Exposes the bound "data" column, which is Nothing if InitVars found no column by that
        ''' name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndata
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor
            End Get
        End Property
        
        ''' <summary>
        ''' Hidden from property browsers; it equals Rows.Count, including rows marked Deleted that
        ''' have not yet been accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows directly, so an index outside 0 to Count-1 raises the collection's
        ''' out-of-range error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ValoresdaFolhaRow
            Get
                Return CType(Me.Rows(index),ValoresdaFolhaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the OnRowXxx overrides below, each after the
        ''' matching base handler has run.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event ValoresdaFolhaRowChanging As ValoresdaFolhaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event ValoresdaFolhaRowChanged As ValoresdaFolhaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event ValoresdaFolhaRowDeleting As ValoresdaFolhaRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event ValoresdaFolhaRowDeleted As ValoresdaFolhaRowChangeEventHandler
        
        ''' <summary>
        ''' As with Relatorio, the row must be new and not yet attached to a table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddValoresdaFolhaRow(ByVal row As ValoresdaFolhaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddValoresdaFolhaRow(ByVal data As String, ByVal valor As String) As ValoresdaFolhaRow
            Dim rowValoresdaFolhaRow As ValoresdaFolhaRow = CType(Me.NewRow,ValoresdaFolhaRow)
            ' The value for data fills the first column and valor the second, following the order
            ' in InitClass; both are stored as strings.
            Dim columnValuesArray() As Object = New Object() {data, valor}
            rowValoresdaFolhaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowValoresdaFolhaRow)
            Return rowValoresdaFolhaRow
        End Function
        
        ''' <summary>
        ''' Rebinds columndata and columnvalor on the copy, because the base Clone does not set
        ''' them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ValoresdaFolhaDataTable = CType(MyBase.Clone,ValoresdaFolhaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ValoresdaFolhaDataTable()
        End Function
        
        ''' <summary>
        ''' Name-based lookup keeps these fields valid on any instance whose columns were not built
        ''' by InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columndata = MyBase.Columns("data")
            Me.columnvalor = MyBase.Columns("valor")
        End Sub
        
        ''' <summary>
        ''' Declaring data before valor fixes their positions in ItemArray.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columndata = New Global.System.Data.DataColumn("data", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndata)
            Me.columnvalor = New Global.System.Data.DataColumn("valor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor)
        End Sub
        
        ''' <summary>
        ''' Returns a detached row; it must still be passed to AddValoresdaFolhaRow to appear in
        ''' Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewValoresdaFolhaRow() As ValoresdaFolhaRow
            Return CType(Me.NewRow,ValoresdaFolhaRow)
        End Function
        
        ''' <summary>
        ''' Makes every row of this table a ValoresdaFolhaRow, which the casts in Item and the
        ''' events rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ValoresdaFolhaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ValoresdaFolhaRow)
        End Function
        
        ''' <summary>
        ''' The base handlers run first, then the typed event, with the same action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ValoresdaFolhaRowChanged(Me, New ValoresdaFolhaRowChangeEvent(CType(e.Row,ValoresdaFolhaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ValoresdaFolhaRowChanging(Me, New ValoresdaFolhaRowChangeEvent(CType(e.Row,ValoresdaFolhaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ValoresdaFolhaRowDeleted(Me, New ValoresdaFolhaRowChangeEvent(CType(e.Row,ValoresdaFolhaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ValoresdaFolhaRowDeleting(Me, New ValoresdaFolhaRowChangeEvent(CType(e.Row,ValoresdaFolhaRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Detaches the row immediately instead of marking it Deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveValoresdaFolhaRow(ByVal row As ValoresdaFolhaRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Works as in the Relatorio table, but writes "ValoresdaFolhaDataTable" as the
        ''' tableTypeName attribute, and adds the dataset schema to xs only if no byte-identical
        ''' copy is already registered.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetSNReceita = New DataSetSNReceita()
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
            attribute2.FixedValue = "ValoresdaFolhaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Only an existing entry under the same target namespace can prevent the add below.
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
                            
                            ' Each pass reads one byte from each stream; the comparison stops at
                            ' the end of s1 or at the first difference.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Runs on the early Return as well as on normal completion.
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DetalhamentoDataTable
        Inherits Global.System.Data.TypedTableBase(Of DetalhamentoRow)
        
        ''' <summary>
        ''' Sets the table name "Detalhamento" before InitClass, and wraps the setup in BeginInit
        ''' and EndInit as the other tables do.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Detalhamento"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Mirrors the ValoresdaFolha constructor: settings are copied only where they differ from
        ''' the source's dataset, and the source must belong to a DataSet.
        ''' </summary>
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
        
    End Class
    
End Class
