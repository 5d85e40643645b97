Partial Public Class TORROREXGia
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ERROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ERROSRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ERROSRowChanging(Me, New ERROSRowChangeEvent(CType(e.Row,ERROSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ERROSRowDeleted(Me, New ERROSRowChangeEvent(CType(e.Row,ERROSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ERROSRowDeleting(Me, New ERROSRowChangeEvent(CType(e.Row,ERROSRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveERROSRow(ByVal row As ERROSRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TORROREXGia = New TORROREXGia()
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
            attribute2.FixedValue = "ERROSDataTable"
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
    Partial Public Class DIVERGENCIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of DIVERGENCIASRow)
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnSER As Global.System.Data.DataColumn
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnDT_E_S As Global.System.Data.DataColumn
        
        Private columnCOD_ITEM As Global.System.Data.DataColumn
        
        Private columnXML_CSTPis As Global.System.Data.DataColumn
        
        Private columnCSTPisSaida As Global.System.Data.DataColumn
        
        Private columnXML_CSTCofins As Global.System.Data.DataColumn
        
        Private columnCSTCofinsSaida As Global.System.Data.DataColumn
        
        Private columnCAIXAENTRADA As Global.System.Data.DataColumn
        
        Private columnCOMPETENCIA As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_PIS As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_PIS As Global.System.Data.DataColumn
        
        Private columnC170_VL_PIS As Global.System.Data.DataColumn
        
        Private columnLRealPISAliq As Global.System.Data.DataColumn
        
        Private columnCALC_PIS As Global.System.Data.DataColumn
        
        Private columnDIF_PIS As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_COFINS As Global.System.Data.DataColumn
        
        Private columnC170_VL_COFINS As Global.System.Data.DataColumn
        
        Private columnLRealCOFINSAliq As Global.System.Data.DataColumn
        
        Private columnCALC_COFINS As Global.System.Data.DataColumn
        
        Private columnDIF_COFINS As Global.System.Data.DataColumn
        
        Private columnC170_DESCR_COMPL As Global.System.Data.DataColumn
        
        Private columnCOD_MOD As Global.System.Data.DataColumn
        
        Private columnR150_PART_NOME As Global.System.Data.DataColumn
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS As Global.System.Data.DataColumn
        
        Private columnXMLCST_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_CST_ICMS As Global.System.Data.DataColumn
        
        Private columnR200_ALIQ_ICMS As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnVL_ESTORNO As Global.System.Data.DataColumn
        
        Private columnCOBRAR_NF_COMPL As Global.System.Data.DataColumn
        
        Private columnTIPO_E_S As Global.System.Data.DataColumn
        
        Private columnXML_REDUCAOBASEICMS As Global.System.Data.DataColumn
        
        Private columnVL_BC_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnCADPROD_ICMSREDUCOPEINT As Global.System.Data.DataColumn
        
        Private columnC170_CFOP As Global.System.Data.DataColumn
        
        Private columnHEADER As Global.System.Data.DataColumn
        
        Private columnTITLE_REPORT As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DIVERGENCIAS"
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
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_E_SColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_E_S
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_CSTPisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_CSTPis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTPisSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTPisSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_CSTCofinsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_CSTCofins
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTCofinsSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTCofinsSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CAIXAENTRADAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAIXAENTRADA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMPETENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPETENCIA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRealPISAliqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRealPISAliq
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CALC_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALC_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIF_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIF_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_COFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_COFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRealCOFINSAliqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRealCOFINSAliq
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CALC_COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALC_COFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIF_COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIF_COFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_DESCR_COMPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_DESCR_COMPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R150_PART_NOMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR150_PART_NOME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XMLCST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXMLCST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R200_ALIQ_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR200_ALIQ_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ESTORNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ESTORNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COBRAR_NF_COMPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOBRAR_NF_COMPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIPO_E_SColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_E_S
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_REDUCAOBASEICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_REDUCAOBASEICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_ICMSREDUCOPEINTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_ICMSREDUCOPEINT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HEADERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEADER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TITLE_REPORTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTITLE_REPORT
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DIVERGENCIASRow
            Get
                Return CType(Me.Rows(index),DIVERGENCIASRow)
            End Get
        End Property
        
        Public Event DIVERGENCIASRowChanging As DIVERGENCIASRowChangeEventHandler
        
        Public Event DIVERGENCIASRowChanged As DIVERGENCIASRowChangeEventHandler
        
        Public Event DIVERGENCIASRowDeleting As DIVERGENCIASRowChangeEventHandler
        
        Public Event DIVERGENCIASRowDeleted As DIVERGENCIASRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDIVERGENCIASRow(ByVal row As DIVERGENCIASRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDIVERGENCIASRow( _
                    ByVal COD_PART As String,  _
                    ByVal SER As String,  _
                    ByVal NUM_DOC As String,  _
                    ByVal DT_E_S As String,  _
                    ByVal COD_ITEM As String,  _
                    ByVal XML_CSTPis As String,  _
                    ByVal CSTPisSaida As String,  _
                    ByVal XML_CSTCofins As String,  _
                    ByVal CSTCofinsSaida As String,  _
                    ByVal CAIXAENTRADA As String,  _
                    ByVal COMPETENCIA As String,  _
                    ByVal C170_VL_BC_PIS As Decimal,  _
                    ByVal C170_ALIQ_PIS As Decimal,  _
                    ByVal C170_VL_PIS As Decimal,  _
                    ByVal LRealPISAliq As Decimal,  _
                    ByVal CALC_PIS As Decimal,  _
                    ByVal DIF_PIS As Decimal,  _
                    ByVal C170_ALIQ_COFINS As Decimal,  _
                    ByVal C170_VL_COFINS As Decimal,  _
                    ByVal LRealCOFINSAliq As Decimal,  _
                    ByVal CALC_COFINS As Decimal,  _
                    ByVal DIF_COFINS As Decimal,  _
                    ByVal C170_DESCR_COMPL As String,  _
                    ByVal COD_MOD As String,  _
                    ByVal R150_PART_NOME As String,  _
                    ByVal DT_DOC As String,  _
                    ByVal C170_VL_BC_ICMS As Decimal,  _
                    ByVal XMLCST_ICMS As String,  _
                    ByVal C170_ALIQ_ICMS As Decimal,  _
                    ByVal C170_VL_ICMS As Decimal,  _
                    ByVal C170_CST_ICMS As String,  _
                    ByVal R200_ALIQ_ICMS As Decimal,  _
                    ByVal VL_ICMS_CADPROD As Decimal,  _
                    ByVal VL_ESTORNO As Decimal,  _
                    ByVal COBRAR_NF_COMPL As String,  _
                    ByVal TIPO_E_S As String,  _
                    ByVal XML_REDUCAOBASEICMS As Decimal,  _
                    ByVal VL_BC_ICMS_CADPROD As Decimal,  _
                    ByVal CADPROD_ICMSREDUCOPEINT As Decimal,  _
                    ByVal C170_CFOP As String,  _
                    ByVal HEADER As String,  _
                    ByVal TITLE_REPORT As String) As DIVERGENCIASRow
            Dim rowDIVERGENCIASRow As DIVERGENCIASRow = CType(Me.NewRow,DIVERGENCIASRow)
            Dim columnValuesArray() As Object = New Object() {COD_PART, SER, NUM_DOC, DT_E_S, COD_ITEM, XML_CSTPis, CSTPisSaida, XML_CSTCofins, CSTCofinsSaida, CAIXAENTRADA, COMPETENCIA, C170_VL_BC_PIS, C170_ALIQ_PIS, C170_VL_PIS, LRealPISAliq, CALC_PIS, DIF_PIS, C170_ALIQ_COFINS, C170_VL_COFINS, LRealCOFINSAliq, CALC_COFINS, DIF_COFINS, C170_DESCR_COMPL, COD_MOD, R150_PART_NOME, DT_DOC, C170_VL_BC_ICMS, XMLCST_ICMS, C170_ALIQ_ICMS, C170_VL_ICMS, C170_CST_ICMS, R200_ALIQ_ICMS, VL_ICMS_CADPROD, VL_ESTORNO, COBRAR_NF_COMPL, TIPO_E_S, XML_REDUCAOBASEICMS, VL_BC_ICMS_CADPROD, CADPROD_ICMSREDUCOPEINT, C170_CFOP, HEADER, TITLE_REPORT}
            rowDIVERGENCIASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDIVERGENCIASRow)
            Return rowDIVERGENCIASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DIVERGENCIASDataTable = CType(MyBase.Clone,DIVERGENCIASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DIVERGENCIASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnSER = MyBase.Columns("SER")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnDT_E_S = MyBase.Columns("DT_E_S")
            Me.columnCOD_ITEM = MyBase.Columns("COD_ITEM")
            Me.columnXML_CSTPis = MyBase.Columns("XML_CSTPis")
            Me.columnCSTPisSaida = MyBase.Columns("CSTPisSaida")
            Me.columnXML_CSTCofins = MyBase.Columns("XML_CSTCofins")
            Me.columnCSTCofinsSaida = MyBase.Columns("CSTCofinsSaida")
            Me.columnCAIXAENTRADA = MyBase.Columns("CAIXAENTRADA")
            Me.columnCOMPETENCIA = MyBase.Columns("COMPETENCIA")
            Me.columnC170_VL_BC_PIS = MyBase.Columns("C170_VL_BC_PIS")
            Me.columnC170_ALIQ_PIS = MyBase.Columns("C170_ALIQ_PIS")
            Me.columnC170_VL_PIS = MyBase.Columns("C170_VL_PIS")
            Me.columnLRealPISAliq = MyBase.Columns("LRealPISAliq")
            Me.columnCALC_PIS = MyBase.Columns("CALC_PIS")
            Me.columnDIF_PIS = MyBase.Columns("DIF_PIS")
            Me.columnC170_ALIQ_COFINS = MyBase.Columns("C170_ALIQ_COFINS")
            Me.columnC170_VL_COFINS = MyBase.Columns("C170_VL_COFINS")
            Me.columnLRealCOFINSAliq = MyBase.Columns("LRealCOFINSAliq")
            Me.columnCALC_COFINS = MyBase.Columns("CALC_COFINS")
            Me.columnDIF_COFINS = MyBase.Columns("DIF_COFINS")
            Me.columnC170_DESCR_COMPL = MyBase.Columns("C170_DESCR_COMPL")
            Me.columnCOD_MOD = MyBase.Columns("COD_MOD")
            Me.columnR150_PART_NOME = MyBase.Columns("R150_PART_NOME")
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnC170_VL_BC_ICMS = MyBase.Columns("C170_VL_BC_ICMS")
            Me.columnXMLCST_ICMS = MyBase.Columns("XMLCST_ICMS")
            Me.columnC170_ALIQ_ICMS = MyBase.Columns("C170_ALIQ_ICMS")
            Me.columnC170_VL_ICMS = MyBase.Columns("C170_VL_ICMS")
            Me.columnC170_CST_ICMS = MyBase.Columns("C170_CST_ICMS")
            Me.columnR200_ALIQ_ICMS = MyBase.Columns("R200_ALIQ_ICMS")
            Me.columnVL_ICMS_CADPROD = MyBase.Columns("VL_ICMS_CADPROD")
            Me.columnVL_ESTORNO = MyBase.Columns("VL_ESTORNO")
            Me.columnCOBRAR_NF_COMPL = MyBase.Columns("COBRAR_NF_COMPL")
            Me.columnTIPO_E_S = MyBase.Columns("TIPO_E_S")
            Me.columnXML_REDUCAOBASEICMS = MyBase.Columns("XML_REDUCAOBASEICMS")
            Me.columnVL_BC_ICMS_CADPROD = MyBase.Columns("VL_BC_ICMS_CADPROD")
            Me.columnCADPROD_ICMSREDUCOPEINT = MyBase.Columns("CADPROD_ICMSREDUCOPEINT")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnHEADER = MyBase.Columns("HEADER")
            Me.columnTITLE_REPORT = MyBase.Columns("TITLE_REPORT")
        End Sub
        
    End Class
    
End Class
