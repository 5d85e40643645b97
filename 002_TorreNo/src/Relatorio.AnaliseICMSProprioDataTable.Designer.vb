Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MapaResumoSubDataTable
        Inherits Global.System.Data.TypedTableBase(Of MapaResumoSubRow)
        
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
            attribute2.FixedValue = "MapaResumoSubDataTable"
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class AnaliseICMSProprioDataTable
        Inherits Global.System.Data.TypedTableBase(Of AnaliseICMSProprioRow)
        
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
        
        Private columnXML_CFOP As Global.System.Data.DataColumn
        
        Private columnCST_Observavao As Global.System.Data.DataColumn
        
        Private columnBaseCalculo_Observavao As Global.System.Data.DataColumn
        
        Private columnAliquota_Observacao As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AnaliseICMSProprio"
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
        Public ReadOnly Property XML_CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_CFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CST_ObservavaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_Observavao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseCalculo_ObservavaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseCalculo_Observavao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Aliquota_ObservacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliquota_Observacao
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AnaliseICMSProprioRow
            Get
                Return CType(Me.Rows(index),AnaliseICMSProprioRow)
            End Get
        End Property
        
        Public Event AnaliseICMSProprioRowChanging As AnaliseICMSProprioRowChangeEventHandler
        
        Public Event AnaliseICMSProprioRowChanged As AnaliseICMSProprioRowChangeEventHandler
        
        Public Event AnaliseICMSProprioRowDeleting As AnaliseICMSProprioRowChangeEventHandler
        
        Public Event AnaliseICMSProprioRowDeleted As AnaliseICMSProprioRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAnaliseICMSProprioRow(ByVal row As AnaliseICMSProprioRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAnaliseICMSProprioRow(ByVal DT_DOC As String, ByVal NUM_DOC As String, ByVal COD_PART As String, ByVal R150_PART_NOME As String, ByVal UsoItem As String, ByVal R150_PART_UF As String, ByVal Ativ39ICMS As String, ByVal NCM As String, ByVal C170_NUM_ITEM As String, ByVal C170_COD_ITEM As String, ByVal C170_DESCR_COMPL As String, ByVal C170_CFOP As String, ByVal C170_CST_ICMS As String, ByVal C170_VL_BC_ICMS As Decimal, ByVal C170_ALIQ_ICMS As Decimal, ByVal C170_ICMSReducOpeInt As Decimal, ByVal C170_VL_ICMS As Decimal, ByVal CADPROD_CST_ICMS As String, ByVal CADPROD_VL_BC_ICMS As Decimal, ByVal CADPROD_ALIQ_ICMS As Decimal, ByVal CADPROD_ICMSReducOpeInt As Decimal, ByVal CADPROD_VL_ICMS As Decimal, ByVal DIFERENCA As Decimal, ByVal XML_CFOP As String, ByVal CST_Observavao As String, ByVal BaseCalculo_Observavao As String, ByVal Aliquota_Observacao As String) As AnaliseICMSProprioRow
            Dim rowAnaliseICMSProprioRow As AnaliseICMSProprioRow = CType(Me.NewRow,AnaliseICMSProprioRow)
            Dim columnValuesArray() As Object = New Object() {DT_DOC, NUM_DOC, COD_PART, R150_PART_NOME, UsoItem, R150_PART_UF, Ativ39ICMS, NCM, C170_NUM_ITEM, C170_COD_ITEM, C170_DESCR_COMPL, C170_CFOP, C170_CST_ICMS, C170_VL_BC_ICMS, C170_ALIQ_ICMS, C170_ICMSReducOpeInt, C170_VL_ICMS, CADPROD_CST_ICMS, CADPROD_VL_BC_ICMS, CADPROD_ALIQ_ICMS, CADPROD_ICMSReducOpeInt, CADPROD_VL_ICMS, DIFERENCA, XML_CFOP, CST_Observavao, BaseCalculo_Observavao, Aliquota_Observacao}
            rowAnaliseICMSProprioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAnaliseICMSProprioRow)
            Return rowAnaliseICMSProprioRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AnaliseICMSProprioDataTable = CType(MyBase.Clone,AnaliseICMSProprioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AnaliseICMSProprioDataTable()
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
            Me.columnXML_CFOP = MyBase.Columns("XML_CFOP")
            Me.columnCST_Observavao = MyBase.Columns("CST_Observavao")
            Me.columnBaseCalculo_Observavao = MyBase.Columns("BaseCalculo_Observavao")
            Me.columnAliquota_Observacao = MyBase.Columns("Aliquota_Observacao")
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
            Me.columnXML_CFOP = New Global.System.Data.DataColumn("XML_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_CFOP)
            Me.columnCST_Observavao = New Global.System.Data.DataColumn("CST_Observavao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_Observavao)
            Me.columnBaseCalculo_Observavao = New Global.System.Data.DataColumn("BaseCalculo_Observavao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseCalculo_Observavao)
            Me.columnAliquota_Observacao = New Global.System.Data.DataColumn("Aliquota_Observacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliquota_Observacao)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAnaliseICMSProprioRow() As AnaliseICMSProprioRow
            Return CType(Me.NewRow,AnaliseICMSProprioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AnaliseICMSProprioRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AnaliseICMSProprioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AnaliseICMSProprioRowChanged(Me, New AnaliseICMSProprioRowChangeEvent(CType(e.Row,AnaliseICMSProprioRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AnaliseICMSProprioRowChanging(Me, New AnaliseICMSProprioRowChangeEvent(CType(e.Row,AnaliseICMSProprioRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AnaliseICMSProprioRowDeleted(Me, New AnaliseICMSProprioRowChangeEvent(CType(e.Row,AnaliseICMSProprioRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AnaliseICMSProprioRowDeleting(Me, New AnaliseICMSProprioRowChangeEvent(CType(e.Row,AnaliseICMSProprioRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAnaliseICMSProprioRow(ByVal row As AnaliseICMSProprioRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
