Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AnaliseICMSProprioDataTable
        Inherits Global.System.Data.TypedTableBase(Of AnaliseICMSProprioRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Relatorio = New Relatorio()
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
            attribute2.FixedValue = "AnaliseICMSProprioDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class InterestaduaisUso3_4DataTable
        Inherits Global.System.Data.TypedTableBase(Of InterestaduaisUso3_4Row)
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnR150_PART_NOME As Global.System.Data.DataColumn
        
        Private columnUsoItem As Global.System.Data.DataColumn
        
        Private columnR150_PART_UF As Global.System.Data.DataColumn
        
        Private columnAtiv39ICMS As Global.System.Data.DataColumn
        
        Private columnNCM As Global.System.Data.DataColumn
        
        Private columnC170_NUM_ITEM As Global.System.Data.DataColumn
        
        Private columnC170_COD_ITEM As Global.System.Data.DataColumn
        
        Private columnC170_DESCR_COMPL As Global.System.Data.DataColumn
        
        Private columnC170_CFOP As Global.System.Data.DataColumn
        
        Private columnC170_CST_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_ICMSReducOpeInt As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnCADPROD_CST_ICMS As Global.System.Data.DataColumn
        
        Private columnCADPROD_VL_BC_ICMS As Global.System.Data.DataColumn
        
        Private columnCADPROD_ALIQ_ICMS As Global.System.Data.DataColumn
        
        Private columnCADPROD_ICMSReducOpeInt As Global.System.Data.DataColumn
        
        Private columnCADPROD_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnDIFERENCA As Global.System.Data.DataColumn
        
        Private columnC197 As Global.System.Data.DataColumn
        
        Private columnTotalC197 As Global.System.Data.DataColumn
        
        Private columnobs1 As Global.System.Data.DataColumn
        
        Private columnobs2 As Global.System.Data.DataColumn
        
        Private columnobs3 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InterestaduaisUso3_4"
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
        Public ReadOnly Property DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R150_PART_NOMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR150_PART_NOME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsoItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsoItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R150_PART_UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR150_PART_UF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ativ39ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtiv39ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_NUM_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_NUM_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_COD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_DESCR_COMPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_DESCR_COMPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ICMSReducOpeIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ICMSReducOpeInt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_CST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_CST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_ALIQ_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_ALIQ_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_ICMSReducOpeIntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_ICMSReducOpeInt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIFERENCAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIFERENCA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C197Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnC197
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalC197Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalC197
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs3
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InterestaduaisUso3_4Row
            Get
                Return CType(Me.Rows(index),InterestaduaisUso3_4Row)
            End Get
        End Property
        
        Public Event InterestaduaisUso3_4RowChanging As InterestaduaisUso3_4RowChangeEventHandler
        
        Public Event InterestaduaisUso3_4RowChanged As InterestaduaisUso3_4RowChangeEventHandler
        
        Public Event InterestaduaisUso3_4RowDeleting As InterestaduaisUso3_4RowChangeEventHandler
        
        Public Event InterestaduaisUso3_4RowDeleted As InterestaduaisUso3_4RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInterestaduaisUso3_4Row(ByVal row As InterestaduaisUso3_4Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInterestaduaisUso3_4Row( _
                    ByVal DT_DOC As String,  _
                    ByVal NUM_DOC As String,  _
                    ByVal COD_PART As String,  _
                    ByVal R150_PART_NOME As String,  _
                    ByVal UsoItem As String,  _
                    ByVal R150_PART_UF As String,  _
                    ByVal Ativ39ICMS As String,  _
                    ByVal NCM As String,  _
                    ByVal C170_NUM_ITEM As String,  _
                    ByVal C170_COD_ITEM As String,  _
                    ByVal C170_DESCR_COMPL As String,  _
                    ByVal C170_CFOP As String,  _
                    ByVal C170_CST_ICMS As String,  _
                    ByVal C170_VL_BC_ICMS As Decimal,  _
                    ByVal C170_ALIQ_ICMS As Decimal,  _
                    ByVal C170_ICMSReducOpeInt As Decimal,  _
                    ByVal C170_VL_ICMS As Decimal,  _
                    ByVal CADPROD_CST_ICMS As String,  _
                    ByVal CADPROD_VL_BC_ICMS As Decimal,  _
                    ByVal CADPROD_ALIQ_ICMS As Decimal,  _
                    ByVal CADPROD_ICMSReducOpeInt As Decimal,  _
                    ByVal CADPROD_VL_ICMS As Decimal,  _
                    ByVal DIFERENCA As Decimal,  _
                    ByVal C197 As String,  _
                    ByVal TotalC197 As Decimal,  _
                    ByVal obs1 As String,  _
                    ByVal obs2 As String,  _
                    ByVal obs3 As String) As InterestaduaisUso3_4Row
            Dim rowInterestaduaisUso3_4Row As InterestaduaisUso3_4Row = CType(Me.NewRow,InterestaduaisUso3_4Row)
            Dim columnValuesArray() As Object = New Object() {DT_DOC, NUM_DOC, COD_PART, R150_PART_NOME, UsoItem, R150_PART_UF, Ativ39ICMS, NCM, C170_NUM_ITEM, C170_COD_ITEM, C170_DESCR_COMPL, C170_CFOP, C170_CST_ICMS, C170_VL_BC_ICMS, C170_ALIQ_ICMS, C170_ICMSReducOpeInt, C170_VL_ICMS, CADPROD_CST_ICMS, CADPROD_VL_BC_ICMS, CADPROD_ALIQ_ICMS, CADPROD_ICMSReducOpeInt, CADPROD_VL_ICMS, DIFERENCA, C197, TotalC197, obs1, obs2, obs3}
            rowInterestaduaisUso3_4Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowInterestaduaisUso3_4Row)
            Return rowInterestaduaisUso3_4Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InterestaduaisUso3_4DataTable = CType(MyBase.Clone,InterestaduaisUso3_4DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InterestaduaisUso3_4DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnR150_PART_NOME = MyBase.Columns("R150_PART_NOME")
            Me.columnUsoItem = MyBase.Columns("UsoItem")
            Me.columnR150_PART_UF = MyBase.Columns("R150_PART_UF")
            Me.columnAtiv39ICMS = MyBase.Columns("Ativ39ICMS")
            Me.columnNCM = MyBase.Columns("NCM")
            Me.columnC170_NUM_ITEM = MyBase.Columns("C170_NUM_ITEM")
            Me.columnC170_COD_ITEM = MyBase.Columns("C170_COD_ITEM")
            Me.columnC170_DESCR_COMPL = MyBase.Columns("C170_DESCR_COMPL")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnC170_CST_ICMS = MyBase.Columns("C170_CST_ICMS")
            Me.columnC170_VL_BC_ICMS = MyBase.Columns("C170_VL_BC_ICMS")
            Me.columnC170_ALIQ_ICMS = MyBase.Columns("C170_ALIQ_ICMS")
            Me.columnC170_ICMSReducOpeInt = MyBase.Columns("C170_ICMSReducOpeInt")
            Me.columnC170_VL_ICMS = MyBase.Columns("C170_VL_ICMS")
            Me.columnCADPROD_CST_ICMS = MyBase.Columns("CADPROD_CST_ICMS")
            Me.columnCADPROD_VL_BC_ICMS = MyBase.Columns("CADPROD_VL_BC_ICMS")
            Me.columnCADPROD_ALIQ_ICMS = MyBase.Columns("CADPROD_ALIQ_ICMS")
            Me.columnCADPROD_ICMSReducOpeInt = MyBase.Columns("CADPROD_ICMSReducOpeInt")
            Me.columnCADPROD_VL_ICMS = MyBase.Columns("CADPROD_VL_ICMS")
            Me.columnDIFERENCA = MyBase.Columns("DIFERENCA")
            Me.columnC197 = MyBase.Columns("C197")
            Me.columnTotalC197 = MyBase.Columns("TotalC197")
            Me.columnobs1 = MyBase.Columns("obs1")
            Me.columnobs2 = MyBase.Columns("obs2")
            Me.columnobs3 = MyBase.Columns("obs3")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnR150_PART_NOME = New Global.System.Data.DataColumn("R150_PART_NOME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR150_PART_NOME)
            Me.columnUsoItem = New Global.System.Data.DataColumn("UsoItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsoItem)
            Me.columnR150_PART_UF = New Global.System.Data.DataColumn("R150_PART_UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR150_PART_UF)
            Me.columnAtiv39ICMS = New Global.System.Data.DataColumn("Ativ39ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtiv39ICMS)
            Me.columnNCM = New Global.System.Data.DataColumn("NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNCM)
            Me.columnC170_NUM_ITEM = New Global.System.Data.DataColumn("C170_NUM_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_NUM_ITEM)
            Me.columnC170_COD_ITEM = New Global.System.Data.DataColumn("C170_COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_COD_ITEM)
            Me.columnC170_DESCR_COMPL = New Global.System.Data.DataColumn("C170_DESCR_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_DESCR_COMPL)
            Me.columnC170_CFOP = New Global.System.Data.DataColumn("C170_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CFOP)
            Me.columnC170_CST_ICMS = New Global.System.Data.DataColumn("C170_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CST_ICMS)
            Me.columnC170_VL_BC_ICMS = New Global.System.Data.DataColumn("C170_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_BC_ICMS)
            Me.columnC170_ALIQ_ICMS = New Global.System.Data.DataColumn("C170_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_ICMS)
            Me.columnC170_ICMSReducOpeInt = New Global.System.Data.DataColumn("C170_ICMSReducOpeInt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ICMSReducOpeInt)
            Me.columnC170_VL_ICMS = New Global.System.Data.DataColumn("C170_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS)
            Me.columnCADPROD_CST_ICMS = New Global.System.Data.DataColumn("CADPROD_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_CST_ICMS)
            Me.columnCADPROD_VL_BC_ICMS = New Global.System.Data.DataColumn("CADPROD_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_BC_ICMS)
            Me.columnCADPROD_ALIQ_ICMS = New Global.System.Data.DataColumn("CADPROD_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_ALIQ_ICMS)
            Me.columnCADPROD_ICMSReducOpeInt = New Global.System.Data.DataColumn("CADPROD_ICMSReducOpeInt", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_ICMSReducOpeInt)
            Me.columnCADPROD_VL_ICMS = New Global.System.Data.DataColumn("CADPROD_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_ICMS)
            Me.columnDIFERENCA = New Global.System.Data.DataColumn("DIFERENCA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIFERENCA)
            Me.columnC197 = New Global.System.Data.DataColumn("C197", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC197)
            Me.columnTotalC197 = New Global.System.Data.DataColumn("TotalC197", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalC197)
            Me.columnobs1 = New Global.System.Data.DataColumn("obs1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs1)
            Me.columnobs2 = New Global.System.Data.DataColumn("obs2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs2)
            Me.columnobs3 = New Global.System.Data.DataColumn("obs3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs3)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInterestaduaisUso3_4Row() As InterestaduaisUso3_4Row
            Return CType(Me.NewRow,InterestaduaisUso3_4Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InterestaduaisUso3_4Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InterestaduaisUso3_4Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent InterestaduaisUso3_4RowChanged(Me, New InterestaduaisUso3_4RowChangeEvent(CType(e.Row,InterestaduaisUso3_4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent InterestaduaisUso3_4RowChanging(Me, New InterestaduaisUso3_4RowChangeEvent(CType(e.Row,InterestaduaisUso3_4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent InterestaduaisUso3_4RowDeleted(Me, New InterestaduaisUso3_4RowChangeEvent(CType(e.Row,InterestaduaisUso3_4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent InterestaduaisUso3_4RowDeleting(Me, New InterestaduaisUso3_4RowChangeEvent(CType(e.Row,InterestaduaisUso3_4Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInterestaduaisUso3_4Row(ByVal row As InterestaduaisUso3_4Row)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
