Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Buffer_C800DataTable
        Inherits Global.System.Data.TypedTableBase(Of Buffer_C800Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCHV_CFE = New Global.System.Data.DataColumn("CHV_CFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHV_CFE)
            Me.columnCOD_SIT = New Global.System.Data.DataColumn("COD_SIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SIT)
            Me.columnNR_SAT = New Global.System.Data.DataColumn("NR_SAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNR_SAT)
            Me.columnNUM_CFE = New Global.System.Data.DataColumn("NUM_CFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_CFE)
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnNumeroCaixa = New Global.System.Data.DataColumn("NumeroCaixa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroCaixa)
            Me.columnCNPJ_CPF = New Global.System.Data.DataColumn("CNPJ_CPF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCNPJ_CPF)
            Me.columnVL_CFE = New Global.System.Data.DataColumn("VL_CFE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_CFE)
            Me.columnC800_VL_PIS = New Global.System.Data.DataColumn("C800_VL_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC800_VL_PIS)
            Me.columnC800_VL_COFINS = New Global.System.Data.DataColumn("C800_VL_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC800_VL_COFINS)
            Me.columnC800_VL_DESC = New Global.System.Data.DataColumn("C800_VL_DESC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC800_VL_DESC)
            Me.columnC800_VL_MERC = New Global.System.Data.DataColumn("C800_VL_MERC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC800_VL_MERC)
            Me.columnC800_VL_OUT_DA = New Global.System.Data.DataColumn("C800_VL_OUT_DA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC800_VL_OUT_DA)
            Me.columnC800_VL_ICMS = New Global.System.Data.DataColumn("C800_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC800_VL_ICMS)
            Me.columnC800_VL_PIS_ST = New Global.System.Data.DataColumn("C800_VL_PIS_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC800_VL_PIS_ST)
            Me.columnC800_VL_COFINS_ST = New Global.System.Data.DataColumn("C800_VL_COFINS_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC800_VL_COFINS_ST)
            Me.columnCST_ICMS = New Global.System.Data.DataColumn("CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_ICMS)
            Me.columnCFOP = New Global.System.Data.DataColumn("CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOP)
            Me.columnALIQ_ICMS = New Global.System.Data.DataColumn("ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ_ICMS)
            Me.columnVL_ITEM = New Global.System.Data.DataColumn("VL_ITEM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ITEM)
            Me.columnVL_BC_ICMS = New Global.System.Data.DataColumn("VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ICMS)
            Me.columnVL_ICMS = New Global.System.Data.DataColumn("VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS)
            Me.columnCOD_OBS = New Global.System.Data.DataColumn("COD_OBS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_OBS)
            Me.columnCOD_ITEM_REF_SPED = New Global.System.Data.DataColumn("COD_ITEM_REF_SPED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM_REF_SPED)
            Me.columnCOD_ITEM = New Global.System.Data.DataColumn("COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM)
            Me.columnNCM = New Global.System.Data.DataColumn("NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNCM)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnEAN = New Global.System.Data.DataColumn("EAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEAN)
            Me.columnUNID = New Global.System.Data.DataColumn("UNID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNID)
            Me.columnNatRec = New Global.System.Data.DataColumn("NatRec", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNatRec)
            Me.columnCodContribuicao = New Global.System.Data.DataColumn("CodContribuicao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodContribuicao)
            Me.columnCST_PIS = New Global.System.Data.DataColumn("CST_PIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_PIS)
            Me.columnVL_BC_PIS = New Global.System.Data.DataColumn("VL_BC_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_PIS)
            Me.columnQUANT_BC_PIS = New Global.System.Data.DataColumn("QUANT_BC_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQUANT_BC_PIS)
            Me.columnALIQ_PIS = New Global.System.Data.DataColumn("ALIQ_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ_PIS)
            Me.columnALIQ_PIS_QUANT = New Global.System.Data.DataColumn("ALIQ_PIS_QUANT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ_PIS_QUANT)
            Me.columnVL_PIS = New Global.System.Data.DataColumn("VL_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_PIS)
            Me.columnCST_COFINS = New Global.System.Data.DataColumn("CST_COFINS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_COFINS)
            Me.columnVL_BC_COFINS = New Global.System.Data.DataColumn("VL_BC_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_COFINS)
            Me.columnQUANT_BC_COFINS = New Global.System.Data.DataColumn("QUANT_BC_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQUANT_BC_COFINS)
            Me.columnALIQ_COFINS = New Global.System.Data.DataColumn("ALIQ_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ_COFINS)
            Me.columnALIQ_COFINS_QUANT = New Global.System.Data.DataColumn("ALIQ_COFINS_QUANT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ_COFINS_QUANT)
            Me.columnVL_COFINS = New Global.System.Data.DataColumn("VL_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_COFINS)
            Me.columnCOD_CTA = New Global.System.Data.DataColumn("COD_CTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_CTA)
            Me.columnP100_COD_ATIV_ECON = New Global.System.Data.DataColumn("P100_COD_ATIV_ECON", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnP100_COD_ATIV_ECON)
            Me.columnOKNaoConverteDePara = New Global.System.Data.DataColumn("OKNaoConverteDePara", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOKNaoConverteDePara)
            Me.columnEditadoDadosCadastroFederais = New Global.System.Data.DataColumn("EditadoDadosCadastroFederais", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEditadoDadosCadastroFederais)
            Me.columnDataHoraImportacao = New Global.System.Data.DataColumn("DataHoraImportacao", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraImportacao)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnColecaoErros = New Global.System.Data.DataColumn("ColecaoErros", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColecaoErros)
            Me.columnUsuarioIMPSped = New Global.System.Data.DataColumn("UsuarioIMPSped", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsuarioIMPSped)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBuffer_C800Row() As Buffer_C800Row
            Return CType(Me.NewRow,Buffer_C800Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Buffer_C800Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Buffer_C800Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Buffer_C800RowChangedEvent) Is Nothing) Then
                RaiseEvent Buffer_C800RowChanged(Me, New Buffer_C800RowChangeEvent(CType(e.Row,Buffer_C800Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Buffer_C800RowChangingEvent) Is Nothing) Then
                RaiseEvent Buffer_C800RowChanging(Me, New Buffer_C800RowChangeEvent(CType(e.Row,Buffer_C800Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Buffer_C800RowDeletedEvent) Is Nothing) Then
                RaiseEvent Buffer_C800RowDeleted(Me, New Buffer_C800RowChangeEvent(CType(e.Row,Buffer_C800Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Buffer_C800RowDeletingEvent) Is Nothing) Then
                RaiseEvent Buffer_C800RowDeleting(Me, New Buffer_C800RowChangeEvent(CType(e.Row,Buffer_C800Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBuffer_C800Row(ByVal row As Buffer_C800Row)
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
            attribute2.FixedValue = "Buffer_C800DataTable"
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
    Partial Public Class DIVERGENCIAS_IPIDataTable
        Inherits Global.System.Data.TypedTableBase(Of DIVERGENCIAS_IPIRow)
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnATIVIDADE As Global.System.Data.DataColumn
        
        Private columnC170_COD_ITEM As Global.System.Data.DataColumn
        
        Private columnC170_DESCR_COMPL As Global.System.Data.DataColumn
        
        Private columnC170_CFOP As Global.System.Data.DataColumn
        
        Private columnR200_COD_NCM As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_IPI As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_IPI As Global.System.Data.DataColumn
        
        Private columnC170_VL_IPI As Global.System.Data.DataColumn
        
        Private columnBCIPI As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_IPI_CADPROD As Global.System.Data.DataColumn
        
        Private columnVLIPI As Global.System.Data.DataColumn
        
        Private columnDIFERENCA As Global.System.Data.DataColumn
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnR150_PART_NOME As Global.System.Data.DataColumn
        
        Private columnCST_IPI_CAD As Global.System.Data.DataColumn
        
        Private columnCST_IPI_XML As Global.System.Data.DataColumn
        
        Private _columnAtividade As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DIVERGENCIAS_IPI"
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
        Public ReadOnly Property NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ATIVIDADEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnATIVIDADE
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
        Public ReadOnly Property R200_COD_NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR200_COD_NCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_BC_IPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_IPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_IPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_IPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_IPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_IPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BCIPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBCIPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_IPI_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_IPI_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VLIPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVLIPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIFERENCAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIFERENCA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_DOC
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
        Public ReadOnly Property CST_IPI_CADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_IPI_CAD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CST_IPI_XMLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_IPI_XML
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _AtividadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me._columnAtividade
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DIVERGENCIAS_IPIRow
            Get
                Return CType(Me.Rows(index),DIVERGENCIAS_IPIRow)
            End Get
        End Property
        
        Public Event DIVERGENCIAS_IPIRowChanging As DIVERGENCIAS_IPIRowChangeEventHandler
        
        Public Event DIVERGENCIAS_IPIRowChanged As DIVERGENCIAS_IPIRowChangeEventHandler
        
        Public Event DIVERGENCIAS_IPIRowDeleting As DIVERGENCIAS_IPIRowChangeEventHandler
        
        Public Event DIVERGENCIAS_IPIRowDeleted As DIVERGENCIAS_IPIRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDIVERGENCIAS_IPIRow(ByVal row As DIVERGENCIAS_IPIRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDIVERGENCIAS_IPIRow(ByVal NUM_DOC As String, ByVal ATIVIDADE As String, ByVal C170_COD_ITEM As String, ByVal C170_DESCR_COMPL As String, ByVal C170_CFOP As String, ByVal R200_COD_NCM As String, ByVal C170_VL_BC_IPI As Decimal, ByVal C170_ALIQ_IPI As Decimal, ByVal C170_VL_IPI As Decimal, ByVal BCIPI As Decimal, ByVal C170_ALIQ_IPI_CADPROD As Decimal, ByVal VLIPI As Decimal, ByVal DIFERENCA As Decimal, ByVal DT_DOC As String, ByVal COD_PART As String, ByVal R150_PART_NOME As String, ByVal CST_IPI_CAD As String, ByVal CST_IPI_XML As String, ByVal _Atividade As String) As DIVERGENCIAS_IPIRow
            Dim row As DIVERGENCIAS_IPIRow = CType(Me.NewRow,DIVERGENCIAS_IPIRow)
            Dim columnValuesArray() As Object = New Object() {NUM_DOC, ATIVIDADE, C170_COD_ITEM, C170_DESCR_COMPL, C170_CFOP, R200_COD_NCM, C170_VL_BC_IPI, C170_ALIQ_IPI, C170_VL_IPI, BCIPI, C170_ALIQ_IPI_CADPROD, VLIPI, DIFERENCA, DT_DOC, COD_PART, R150_PART_NOME, CST_IPI_CAD, CST_IPI_XML, _Atividade}
            row.ItemArray = columnValuesArray
            Me.Rows.Add(row)
            Return row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DIVERGENCIAS_IPIDataTable = CType(MyBase.Clone,DIVERGENCIAS_IPIDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DIVERGENCIAS_IPIDataTable()
        End Function
        
    End Class
    
End Class
