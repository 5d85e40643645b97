Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BUFFER_C400DataTable
        Inherits Global.System.Data.TypedTableBase(Of BUFFER_C400Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BUFFER_C400RowDeleting(Me, New BUFFER_C400RowChangeEvent(CType(e.Row,BUFFER_C400Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBUFFER_C400Row(ByVal row As BUFFER_C400Row)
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
            attribute2.FixedValue = "BUFFER_C400DataTable"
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
        
        Private columnC170_ALIQ_ICMS_CADPROD As Global.System.Data.DataColumn
        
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
        
        Private columnC470_COD_ITEM As Global.System.Data.DataColumn
        
        Private columnC481_CST_PIS As Global.System.Data.DataColumn
        
        Private columnC481_ALIQ_PIS As Global.System.Data.DataColumn
        
        Private columnC481_CST_COFINS As Global.System.Data.DataColumn
        
        Private columnC481_ALIQ_COFINS As Global.System.Data.DataColumn
        
        Private columnC405_DT_DOC As Global.System.Data.DataColumn
        
        Private columnLRealPISAliqSaida As Global.System.Data.DataColumn
        
        Private columnLRealCOFINSAliqSaida As Global.System.Data.DataColumn
        
        Private columnDIF_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnECF_FAB As Global.System.Data.DataColumn
        
        Private columnAtiv39ICMS As Global.System.Data.DataColumn
        
        Private columnOrigemMercadoria As Global.System.Data.DataColumn
        
        Private columnIVA_XML As Global.System.Data.DataColumn
        
        Private columnIVAAjustado_CADPROD As Global.System.Data.DataColumn
        
        Private columnIVAOpeInt_CADPROD As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS_ST As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS_ST As Global.System.Data.DataColumn
        
        Private columnVL_BC_ICMS_ST_CADPROD As Global.System.Data.DataColumn
        
        Private columnICMSAliqOpeInt_CADPROD As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_ST_CADPROD As Global.System.Data.DataColumn
        
        Private columnDIF_VL_ICMS_ST As Global.System.Data.DataColumn
        
        Private columnICMSValorPauta As Global.System.Data.DataColumn
        
        Private columnR200_COD_NCM As Global.System.Data.DataColumn
        
        Private columnC170_VL_OUT_DA As Global.System.Data.DataColumn
        
        Private columnIVAAjustadoImp_CADPROD As Global.System.Data.DataColumn
        
        Private columnVL_OPER As Global.System.Data.DataColumn
        
        Private columnC170_VL_FRT As Global.System.Data.DataColumn
        
        Private columnC170_VL_SEG As Global.System.Data.DataColumn
        
        Private columnC170_CST_PIS As Global.System.Data.DataColumn
        
        Private columnConvenioProtocolo As Global.System.Data.DataColumn
        
        Private columnE113 As Global.System.Data.DataColumn
        
        Private columnTotalE113 As Global.System.Data.DataColumn
        
        Private columnC170_CST_COFINS As Global.System.Data.DataColumn
        
        Private columnXML_ALIQ_PIS As Global.System.Data.DataColumn
        
        Private columnXML_ALIQ_COFINS As Global.System.Data.DataColumn
        
        Private columnAliq_PIS_Escr As Global.System.Data.DataColumn
        
        Private columnAliq_COFINS_Escr As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_ST_FCP As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS_ST_Ref As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS_ST_Ref As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_ST_FCP_Ref As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property C170_ALIQ_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_ICMS_CADPROD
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C470_COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC470_COD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C481_CST_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC481_CST_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C481_ALIQ_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC481_ALIQ_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C481_CST_COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC481_CST_COFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C481_ALIQ_COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC481_ALIQ_COFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C405_DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC405_DT_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRealPISAliqSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRealPISAliqSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LRealCOFINSAliqSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLRealCOFINSAliqSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIF_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIF_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ECF_FABColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECF_FAB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ativ39ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtiv39ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrigemMercadoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrigemMercadoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IVA_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVA_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IVAAjustado_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVAAjustado_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IVAOpeInt_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVAOpeInt_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_ICMS_STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS_ST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMS_STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS_ST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_ICMS_ST_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ICMS_ST_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICMSAliqOpeInt_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICMSAliqOpeInt_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_ST_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_ST_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIF_VL_ICMS_STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIF_VL_ICMS_ST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICMSValorPautaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICMSValorPauta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R200_COD_NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR200_COD_NCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_OUT_DAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_OUT_DA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IVAAjustadoImp_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVAAjustadoImp_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_OPERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_OPER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_FRTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_FRT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_SEGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_SEG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CST_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CST_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ConvenioProtocoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConvenioProtocolo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property E113Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnE113
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalE113Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalE113
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CST_COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CST_COFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_ALIQ_PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_ALIQ_PIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_ALIQ_COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_ALIQ_COFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Aliq_PIS_EscrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliq_PIS_Escr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Aliq_COFINS_EscrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliq_COFINS_Escr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_ST_FCPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_ST_FCP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_ICMS_ST_RefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS_ST_Ref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMS_ST_RefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS_ST_Ref
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_ST_FCP_RefColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_ST_FCP_Ref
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
        
    End Class
    
End Class
