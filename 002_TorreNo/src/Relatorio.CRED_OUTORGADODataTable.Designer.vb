Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Livro_RegistroApuracaoICMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of Livro_RegistroApuracaoICMSRow)
        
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
            attribute2.FixedValue = "Livro_RegistroApuracaoICMSDataTable"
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
    Partial Public Class CRED_OUTORGADODataTable
        Inherits Global.System.Data.TypedTableBase(Of CRED_OUTORGADORow)
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private _columnNUM_DOC_COO As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnNOM_PART As Global.System.Data.DataColumn
        
        Private columnCOD_ITEM As Global.System.Data.DataColumn
        
        Private columnDESCRI_COMPL As Global.System.Data.DataColumn
        
        Private columnCFOP As Global.System.Data.DataColumn
        
        Private columnNroFabricacao As Global.System.Data.DataColumn
        
        Private columnECF_CX As Global.System.Data.DataColumn
        
        Private columnALIQ As Global.System.Data.DataColumn
        
        Private columnVL_ICMS As Global.System.Data.DataColumn
        
        Private columnCST As Global.System.Data.DataColumn
        
        Private columnVL_BC_ICMS As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_Extorno As Global.System.Data.DataColumn
        
        Private columnCOD_MOD As Global.System.Data.DataColumn
        
        Private columnALI_ICMS As Global.System.Data.DataColumn
        
        Private columnVL_BC As Global.System.Data.DataColumn
        
        Private columnVL_ITEM As Global.System.Data.DataColumn
        
        Private columnCOD_NCM As Global.System.Data.DataColumn
        
        Private columnXML_ReducaoBaseICMS As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CRED_OUTORGADO"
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
        Public ReadOnly Property _NUM_DOC_COOColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnNUM_DOC_COO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOM_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOM_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCRI_COMPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRI_COMPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NroFabricacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNroFabricacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ECF_CXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECF_CX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALIQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALIQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_ExtornoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_Extorno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALI_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALI_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_NCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_ReducaoBaseICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_ReducaoBaseICMS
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CRED_OUTORGADORow
            Get
                Return CType(Me.Rows(index),CRED_OUTORGADORow)
            End Get
        End Property
        
        Public Event CRED_OUTORGADORowChanging As CRED_OUTORGADORowChangeEventHandler
        
        Public Event CRED_OUTORGADORowChanged As CRED_OUTORGADORowChangeEventHandler
        
        Public Event CRED_OUTORGADORowDeleting As CRED_OUTORGADORowChangeEventHandler
        
        Public Event CRED_OUTORGADORowDeleted As CRED_OUTORGADORowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCRED_OUTORGADORow(ByVal row As CRED_OUTORGADORow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCRED_OUTORGADORow(ByVal DT_DOC As String, ByVal _NUM_DOC_COO As String, ByVal COD_PART As String, ByVal NOM_PART As String, ByVal COD_ITEM As String, ByVal DESCRI_COMPL As String, ByVal CFOP As String, ByVal NroFabricacao As String, ByVal ECF_CX As String, ByVal ALIQ As Decimal, ByVal VL_ICMS As Decimal, ByVal CST As String, ByVal VL_BC_ICMS As Decimal, ByVal VL_ICMS_Extorno As Decimal, ByVal COD_MOD As String, ByVal ALI_ICMS As String, ByVal VL_BC As Decimal, ByVal VL_ITEM As Decimal, ByVal COD_NCM As String, ByVal XML_ReducaoBaseICMS As Decimal) As CRED_OUTORGADORow
            Dim rowCRED_OUTORGADORow As CRED_OUTORGADORow = CType(Me.NewRow,CRED_OUTORGADORow)
            Dim columnValuesArray() As Object = New Object() {DT_DOC, _NUM_DOC_COO, COD_PART, NOM_PART, COD_ITEM, DESCRI_COMPL, CFOP, NroFabricacao, ECF_CX, ALIQ, VL_ICMS, CST, VL_BC_ICMS, VL_ICMS_Extorno, COD_MOD, ALI_ICMS, VL_BC, VL_ITEM, COD_NCM, XML_ReducaoBaseICMS}
            rowCRED_OUTORGADORow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCRED_OUTORGADORow)
            Return rowCRED_OUTORGADORow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CRED_OUTORGADODataTable = CType(MyBase.Clone,CRED_OUTORGADODataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CRED_OUTORGADODataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me._columnNUM_DOC_COO = MyBase.Columns("NUM_DOC/COO")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnNOM_PART = MyBase.Columns("NOM_PART")
            Me.columnCOD_ITEM = MyBase.Columns("COD_ITEM")
            Me.columnDESCRI_COMPL = MyBase.Columns("DESCRI_COMPL")
            Me.columnCFOP = MyBase.Columns("CFOP")
            Me.columnNroFabricacao = MyBase.Columns("NroFabricacao")
            Me.columnECF_CX = MyBase.Columns("ECF_CX")
            Me.columnALIQ = MyBase.Columns("ALIQ")
            Me.columnVL_ICMS = MyBase.Columns("VL_ICMS")
            Me.columnCST = MyBase.Columns("CST")
            Me.columnVL_BC_ICMS = MyBase.Columns("VL_BC_ICMS")
            Me.columnVL_ICMS_Extorno = MyBase.Columns("VL_ICMS_Extorno")
            Me.columnCOD_MOD = MyBase.Columns("COD_MOD")
            Me.columnALI_ICMS = MyBase.Columns("ALI_ICMS")
            Me.columnVL_BC = MyBase.Columns("VL_BC")
            Me.columnVL_ITEM = MyBase.Columns("VL_ITEM")
            Me.columnCOD_NCM = MyBase.Columns("COD_NCM")
            Me.columnXML_ReducaoBaseICMS = MyBase.Columns("XML_ReducaoBaseICMS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me._columnNUM_DOC_COO = New Global.System.Data.DataColumn("NUM_DOC/COO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me._columnNUM_DOC_COO.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnNUM_DOC_COO")
            Me._columnNUM_DOC_COO.ExtendedProperties.Add("Generator_UserColumnName", "NUM_DOC/COO")
            MyBase.Columns.Add(Me._columnNUM_DOC_COO)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnNOM_PART = New Global.System.Data.DataColumn("NOM_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_PART)
            Me.columnCOD_ITEM = New Global.System.Data.DataColumn("COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM)
            Me.columnDESCRI_COMPL = New Global.System.Data.DataColumn("DESCRI_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRI_COMPL)
            Me.columnCFOP = New Global.System.Data.DataColumn("CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOP)
            Me.columnNroFabricacao = New Global.System.Data.DataColumn("NroFabricacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNroFabricacao)
            Me.columnECF_CX = New Global.System.Data.DataColumn("ECF_CX", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECF_CX)
            Me.columnALIQ = New Global.System.Data.DataColumn("ALIQ", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ)
            Me.columnVL_ICMS = New Global.System.Data.DataColumn("VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS)
            Me.columnCST = New Global.System.Data.DataColumn("CST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST)
            Me.columnVL_BC_ICMS = New Global.System.Data.DataColumn("VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ICMS)
            Me.columnVL_ICMS_Extorno = New Global.System.Data.DataColumn("VL_ICMS_Extorno", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_Extorno)
            Me.columnCOD_MOD = New Global.System.Data.DataColumn("COD_MOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_MOD)
            Me.columnALI_ICMS = New Global.System.Data.DataColumn("ALI_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALI_ICMS)
            Me.columnVL_BC = New Global.System.Data.DataColumn("VL_BC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC)
            Me.columnVL_ITEM = New Global.System.Data.DataColumn("VL_ITEM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ITEM)
            Me.columnCOD_NCM = New Global.System.Data.DataColumn("COD_NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_NCM)
            Me.columnXML_ReducaoBaseICMS = New Global.System.Data.DataColumn("XML_ReducaoBaseICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_ReducaoBaseICMS)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCRED_OUTORGADORow() As CRED_OUTORGADORow
            Return CType(Me.NewRow,CRED_OUTORGADORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CRED_OUTORGADORow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CRED_OUTORGADORow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CRED_OUTORGADORowChangedEvent) Is Nothing) Then
                RaiseEvent CRED_OUTORGADORowChanged(Me, New CRED_OUTORGADORowChangeEvent(CType(e.Row,CRED_OUTORGADORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CRED_OUTORGADORowChangingEvent) Is Nothing) Then
                RaiseEvent CRED_OUTORGADORowChanging(Me, New CRED_OUTORGADORowChangeEvent(CType(e.Row,CRED_OUTORGADORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CRED_OUTORGADORowDeletedEvent) Is Nothing) Then
                RaiseEvent CRED_OUTORGADORowDeleted(Me, New CRED_OUTORGADORowChangeEvent(CType(e.Row,CRED_OUTORGADORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CRED_OUTORGADORowDeletingEvent) Is Nothing) Then
                RaiseEvent CRED_OUTORGADORowDeleting(Me, New CRED_OUTORGADORowChangeEvent(CType(e.Row,CRED_OUTORGADORow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCRED_OUTORGADORow(ByVal row As CRED_OUTORGADORow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "CRED_OUTORGADODataTable"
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
    
End Class
