' Defines a typed DataSet for a report, with each nested DataTable class fixing its own columns,
' row class, events and XML schema. A table's constructor sets its name and builds its columns in
' InitClass, inside BeginInit/EndInit. InitClass keeps each column in a private field. The
' deserialization constructor and Clone do not run InitClass, so they call InitVars to point those
' fields at the table's columns again, looking them up by name. Rows are made through
' NewRowFromBuilder, which lets every cast to the typed row class succeed. The four row events are
' passed on as typed events. GetTypedTableSchema describes each table to the XML serializer and
' adds the dataset schema to the caller's schema set at most once.
Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet

    Partial Public Class APURDataTable
        Inherits Global.System.Data.TypedTableBase(Of APURRow)

        ''' <summary>
        ''' Builds fourteen columns in a fixed order: thirteen Decimal columns COL01 to COL13, then
        ''' the String column Consolidado. This order fixes each column's position in a row's
        ''' ItemArray.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            ' A Nothing expression makes this a plain stored column rather than a computed one.
            ' MappingType.Element makes the value serialize as a child element in XML, not as an
            ' attribute.
            Me.columnCOL01 = New Global.System.Data.DataColumn("COL01", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL01)
            Me.columnCOL02 = New Global.System.Data.DataColumn("COL02", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL02)
            Me.columnCOL03 = New Global.System.Data.DataColumn("COL03", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL03)
            Me.columnCOL04 = New Global.System.Data.DataColumn("COL04", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL04)
            Me.columnCOL05 = New Global.System.Data.DataColumn("COL05", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL05)
            Me.columnCOL06 = New Global.System.Data.DataColumn("COL06", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL06)
            Me.columnCOL07 = New Global.System.Data.DataColumn("COL07", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL07)
            Me.columnCOL08 = New Global.System.Data.DataColumn("COL08", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL08)
            Me.columnCOL09 = New Global.System.Data.DataColumn("COL09", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL09)
            Me.columnCOL10 = New Global.System.Data.DataColumn("COL10", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL10)
            Me.columnCOL11 = New Global.System.Data.DataColumn("COL11", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL11)
            Me.columnCOL12 = New Global.System.Data.DataColumn("COL12", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL12)
            Me.columnCOL13 = New Global.System.Data.DataColumn("COL13", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL13)
            ' Consolidado is the only text column; every column before it holds Decimal values.
            Me.columnConsolidado = New Global.System.Data.DataColumn("Consolidado", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConsolidado)
            ' Caption changes only the displayed header. Lookups by name, such as
            ' Columns("COL01"), still use the COLnn name, so COL01 is shown as "COL1" but found as
            ' "COL01".
            Me.columnCOL01.Caption = "COL1"
            Me.columnCOL02.Caption = "COL2"
            Me.columnCOL03.Caption = "COL3"
            Me.columnCOL04.Caption = "COL4"
            Me.columnCOL05.Caption = "COL5"
            Me.columnCOL06.Caption = "COL6"
            Me.columnCOL07.Caption = "COL7"
            Me.columnCOL08.Caption = "COL8"
        End Sub

        ''' <summary>
        ''' NewRow goes through the NewRowFromBuilder override, so the cast cannot fail. The row is
        ''' detached until it is added to Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewAPURRow() As APURRow
            Return CType(Me.NewRow, APURRow)
        End Function

        ''' <summary>
        ''' DataTable calls this for every row it makes, including rows from NewRow and rows loaded
        ''' from data. Returning the typed row here is what makes the casts in Item and the event
        ''' relays valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New APURRow(builder)
        End Function

        ''' <summary>
        ''' Must name the same class that NewRowFromBuilder builds, or the base table's row array
        ''' typing would disagree.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(APURRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so ordinary RowChanged subscribers see the change before
        ''' the typed event fires. The check on the event's backing delegate skips building event
        ''' args when no one listens.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.APURRowChangedEvent) Is Nothing) Then
                RaiseEvent APURRowChanged(Me, New APURRowChangeEvent(CType(e.Row, APURRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Fires before the change is committed. An exception thrown by a typed handler comes out
        ''' of the edit or add that triggered it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.APURRowChangingEvent) Is Nothing) Then
                RaiseEvent APURRowChanging(Me, New APURRowChangeEvent(CType(e.Row, APURRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Passes e.Action through unchanged, so handlers can tell a delete from other actions.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.APURRowDeletedEvent) Is Nothing) Then
                RaiseEvent APURRowDeleted(Me, New APURRowChangeEvent(CType(e.Row, APURRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised while the row is still readable, before the delete is applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.APURRowDeletingEvent) Is Nothing) Then
                RaiseEvent APURRowDeleting(Me, New APURRowChangeEvent(CType(e.Row, APURRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the table completely, unlike DataRow.Delete, which
        ''' leaves a Deleted row that can be sent in a later update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveAPURRow(ByVal row As APURRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Found through the XmlSchemaProvider attribute. Returns a complex type made of two lax
        ''' wildcards: optional inline schema elements and one required diffgram element. It also
        ''' makes sure xs holds the dataset schema without adding a duplicate copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new dataset instance is made only to read its Namespace and its serializable
            ' schema.
            Dim ds As TSPED_Relatorio = New TSPED_Relatorio()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' Allows zero to unbounded elements from the XML Schema namespace, so an inline schema
            ' may appear. Lax means an element is checked only if a declaration for it is known.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' The fixed namespace and tableTypeName attributes let a consumer map the XML back to
            ' this dataset and this table class.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "APURDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Compares bytes only when xs already has schemas for this target namespace. Otherwise
            ' the schema is added at the end without comparison.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    ' The dataset schema is written to s1 once. Each candidate schema is rewritten
                    ' into s2 after SetLength(0) clears the bytes from the previous candidate.
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' If the lengths differ, the schemas cannot be equal, so the byte loop is
                        ' skipped.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            ' ReadByte moves both streams forward before the compare, and the loop
                            ' stops at the first mismatch or at the end of s1. For two 10-byte
                            ' schemas that match fully, Position reaches 10 and equals Length. If
                            ' the mismatch is at the fourth byte, Position stops at 4 and the next
                            ' candidate is tried.
                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                ' An identical schema is already registered, so returning here
                                ' skips xs.Add and avoids adding a duplicate.
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' The Finally block closes both streams whether the search returns early, ends
                    ' without a match or throws.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' Reached when the namespace was absent or when no candidate matched byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class TSPED_RegistroApuracaoICMSAliquotasDataTable
        Inherits Global.System.Data.TypedTableBase(Of TSPED_RegistroApuracaoICMSAliquotasRow)

        ''' <summary>
        ''' These column fields are set by InitClass when the table is built, and by InitVars after
        ''' deserialization or Clone. The Column properties return them.
        ''' </summary>
        Private columnAliquota As Global.System.Data.DataColumn

        Private columnVL_BC_ENT As Global.System.Data.DataColumn

        Private columnVL_ENT As Global.System.Data.DataColumn

        Private columnVL_BC_SAI As Global.System.Data.DataColumn

        Private columnVL_SAI As Global.System.Data.DataColumn

        ''' <summary>
        ''' The table name is set before InitClass, and BeginInit/EndInit group the column setup
        ''' into one initialization.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "TSPED_RegistroApuracaoICMSAliquotas"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from an existing table but not its columns. CaseSensitive,
        ''' Locale and Namespace are copied only when they differ from that table's DataSet, so the
        ''' containing dataset otherwise supplies them. table.DataSet must not be Nothing, or these
        ''' comparisons throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        ''' <summary>
        ''' The base constructor restores the columns from the serialized data. InitClass is not
        ''' run, so InitVars must bind the fields to the restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property AliquotaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliquota
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VL_BC_ENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ENT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VL_ENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ENT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VL_BC_SAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_SAI
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property VL_SAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_SAI
            End Get
        End Property

        ''' <summary>
        ''' Reports Rows.Count. Browsable(False) hides it from designer property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' The cast is valid because rows come from NewRowFromBuilder. An index outside 0 to
        ''' Count-1 throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TSPED_RegistroApuracaoICMSAliquotasRow
            Get
                Return CType(Me.Rows(index), TSPED_RegistroApuracaoICMSAliquotasRow)
            End Get
        End Property

        ''' <summary>
        ''' The typed events carry the row already cast to TSPED_RegistroApuracaoICMSAliquotasRow.
        ''' They are raised only by the OnRow overrides below.
        ''' </summary>
        Public Event TSPED_RegistroApuracaoICMSAliquotasRowChanging As TSPED_RegistroApuracaoICMSAliquotasRowChangeEventHandler

        Public Event TSPED_RegistroApuracaoICMSAliquotasRowChanged As TSPED_RegistroApuracaoICMSAliquotasRowChangeEventHandler

        Public Event TSPED_RegistroApuracaoICMSAliquotasRowDeleting As TSPED_RegistroApuracaoICMSAliquotasRowChangeEventHandler

        Public Event TSPED_RegistroApuracaoICMSAliquotasRowDeleted As TSPED_RegistroApuracaoICMSAliquotasRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddTSPED_RegistroApuracaoICMSAliquotasRow(ByVal row As TSPED_RegistroApuracaoICMSAliquotasRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The array order must match the column order in InitClass: Aliquota, VL_BC_ENT, VL_ENT,
        ''' VL_BC_SAI, VL_SAI. Swapping two Decimal arguments stores them in the wrong columns
        ''' without any error. For example, arguments (12, 1000, 120, 500, 60) give Aliquota 12 and
        ''' VL_SAI 60.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddTSPED_RegistroApuracaoICMSAliquotasRow(ByVal Aliquota As Decimal, ByVal VL_BC_ENT As Decimal, ByVal VL_ENT As Decimal, ByVal VL_BC_SAI As Decimal, ByVal VL_SAI As Decimal) As TSPED_RegistroApuracaoICMSAliquotasRow
            Dim rowTSPED_RegistroApuracaoICMSAliquotasRow As TSPED_RegistroApuracaoICMSAliquotasRow = CType(Me.NewRow, TSPED_RegistroApuracaoICMSAliquotasRow)
            Dim columnValuesArray() As Object = New Object() {Aliquota, VL_BC_ENT, VL_ENT, VL_BC_SAI, VL_SAI}
            rowTSPED_RegistroApuracaoICMSAliquotasRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTSPED_RegistroApuracaoICMSAliquotasRow)
            Return rowTSPED_RegistroApuracaoICMSAliquotasRow
        End Function

        ''' <summary>
        ''' The base Clone copies the schema into an instance from CreateInstance. The clone's
        ''' fields may not point at the clone's own columns, so InitVars looks them up again by name
        ''' before the clone is returned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TSPED_RegistroApuracaoICMSAliquotasDataTable = CType(MyBase.Clone, TSPED_RegistroApuracaoICMSAliquotasDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base class calls this when it copies or clones, so copies stay of this typed class
        ''' and not a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TSPED_RegistroApuracaoICMSAliquotasDataTable()
        End Function

        ''' <summary>
        ''' Looks each column up by name. If a name is missing, the indexer returns Nothing and the
        ''' matching field and Column property become Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnAliquota = MyBase.Columns("Aliquota")
            Me.columnVL_BC_ENT = MyBase.Columns("VL_BC_ENT")
            Me.columnVL_ENT = MyBase.Columns("VL_ENT")
            Me.columnVL_BC_SAI = MyBase.Columns("VL_BC_SAI")
            Me.columnVL_SAI = MyBase.Columns("VL_SAI")
        End Sub

        ''' <summary>
        ''' Builds five Decimal columns in a fixed order, which sets their positions in ItemArray
        ''' for the Add overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnAliquota = New Global.System.Data.DataColumn("Aliquota", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliquota)
            Me.columnVL_BC_ENT = New Global.System.Data.DataColumn("VL_BC_ENT", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ENT)
            Me.columnVL_ENT = New Global.System.Data.DataColumn("VL_ENT", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ENT)
            Me.columnVL_BC_SAI = New Global.System.Data.DataColumn("VL_BC_SAI", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_SAI)
            Me.columnVL_SAI = New Global.System.Data.DataColumn("VL_SAI", GetType(System.Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_SAI)
        End Sub

        ''' <summary>
        ''' The row is detached. Fill it, then pass it to AddTSPED_RegistroApuracaoICMSAliquotasRow
        ''' to put it in the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewTSPED_RegistroApuracaoICMSAliquotasRow() As TSPED_RegistroApuracaoICMSAliquotasRow
            Return CType(Me.NewRow, TSPED_RegistroApuracaoICMSAliquotasRow)
        End Function

        ''' <summary>
        ''' Every row this table makes goes through here, so Item,
        ''' NewTSPED_RegistroApuracaoICMSAliquotasRow and the event relays can cast safely.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TSPED_RegistroApuracaoICMSAliquotasRow(builder)
        End Function

        ''' <summary>
        ''' Agrees with NewRowFromBuilder about the row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TSPED_RegistroApuracaoICMSAliquotasRow)
        End Function

        ''' <summary>
        ''' Base subscribers run first. The delegate check avoids building typed args when the typed
        ''' event has no handlers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TSPED_RegistroApuracaoICMSAliquotasRowChangedEvent) Is Nothing) Then
                RaiseEvent TSPED_RegistroApuracaoICMSAliquotasRowChanged(Me, New TSPED_RegistroApuracaoICMSAliquotasRowChangeEvent(CType(e.Row, TSPED_RegistroApuracaoICMSAliquotasRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before the change is committed, with the same action that the base args report.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TSPED_RegistroApuracaoICMSAliquotasRowChangingEvent) Is Nothing) Then
                RaiseEvent TSPED_RegistroApuracaoICMSAliquotasRowChanging(Me, New TSPED_RegistroApuracaoICMSAliquotasRowChangeEvent(CType(e.Row, TSPED_RegistroApuracaoICMSAliquotasRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised after the row is marked deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TSPED_RegistroApuracaoICMSAliquotasRowDeletedEvent) Is Nothing) Then
                RaiseEvent TSPED_RegistroApuracaoICMSAliquotasRowDeleted(Me, New TSPED_RegistroApuracaoICMSAliquotasRowChangeEvent(CType(e.Row, TSPED_RegistroApuracaoICMSAliquotasRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before the delete is applied, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TSPED_RegistroApuracaoICMSAliquotasRowDeletingEvent) Is Nothing) Then
                RaiseEvent TSPED_RegistroApuracaoICMSAliquotasRowDeleting(Me, New TSPED_RegistroApuracaoICMSAliquotasRowChangeEvent(CType(e.Row, TSPED_RegistroApuracaoICMSAliquotasRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Takes the row out of Rows entirely, so no Deleted row remains for a later update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveTSPED_RegistroApuracaoICMSAliquotasRow(ByVal row As TSPED_RegistroApuracaoICMSAliquotasRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Works the same way as the APUR schema provider. Only the tableTypeName fixed value
        ''' differs, and the dataset schema is still added to xs at most once.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
            ' This fixed value must match this class's name so the XML can be mapped back to
            ' TSPED_RegistroApuracaoICMSAliquotasDataTable.
            attribute2.FixedValue = "TSPED_RegistroApuracaoICMSAliquotasDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When xs has no schema for this namespace, the comparison is skipped and the schema
            ' is added directly.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal lengths are required before the bytes are compared one by one.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            ' A full match returns without adding, so repeated calls leave a
                            ' single copy in xs.
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    ' The streams are closed even when the loop returns early or throws.
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            ' No registered schema matched, so the dataset schema is added here once.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class APUR_SUB04DataTable
        Inherits Global.System.Data.TypedTableBase(Of APUR_SUB04Row)

        ''' <summary>
        ''' Sets the table name to APUR_SUB04 before InitClass builds the columns, inside the
        ''' BeginInit/EndInit pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "APUR_SUB04"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

    End Class

End Class
