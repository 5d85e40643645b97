Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PermissaoCreditoEntradasDataTable
        Inherits Global.System.Data.TypedTableBase(Of PermissaoCreditoEntradasRow)
        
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
        Public ReadOnly Property PART_NOMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPART_NOME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AtividadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtividade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCR_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCR_ITEM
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
        Public ReadOnly Property C170_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XMLCST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXMLCST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_VL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_ALIQ_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_ALIQ_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_ALIQ_ICMS_REDUCAOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_ALIQ_ICMS_REDUCAO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_VL_ICMS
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
        Public ReadOnly Property CADPROD_ALIQ_ICMS_REDUCAOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_ALIQ_ICMS_REDUCAO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_OrigemMercadoriaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_OrigemMercadoria
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiferencaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferenca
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As PermissaoCreditoEntradasRow
            Get
                Return CType(Me.Rows(index),PermissaoCreditoEntradasRow)
            End Get
        End Property
        
        Public Event PermissaoCreditoEntradasRowChanging As PermissaoCreditoEntradasRowChangeEventHandler
        
        Public Event PermissaoCreditoEntradasRowChanged As PermissaoCreditoEntradasRowChangeEventHandler
        
        Public Event PermissaoCreditoEntradasRowDeleting As PermissaoCreditoEntradasRowChangeEventHandler
        
        Public Event PermissaoCreditoEntradasRowDeleted As PermissaoCreditoEntradasRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPermissaoCreditoEntradasRow(ByVal row As PermissaoCreditoEntradasRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPermissaoCreditoEntradasRow( _
                    ByVal COD_PART As String,  _
                    ByVal PART_NOME As String,  _
                    ByVal Atividade As String,  _
                    ByVal NUM_DOC As String,  _
                    ByVal DT_DOC As String,  _
                    ByVal COD_ITEM As String,  _
                    ByVal DESCR_ITEM As String,  _
                    ByVal C170_CFOP As String,  _
                    ByVal C170_CST_ICMS As String,  _
                    ByVal C170_VL_BC_ICMS As Decimal,  _
                    ByVal C170_ALIQ_ICMS As Decimal,  _
                    ByVal C170_VL_ICMS As Decimal,  _
                    ByVal XMLCST_ICMS As String,  _
                    ByVal XML_VL_BC_ICMS As Decimal,  _
                    ByVal XML_ALIQ_ICMS As Decimal,  _
                    ByVal XML_ALIQ_ICMS_REDUCAO As Decimal,  _
                    ByVal XML_VL_ICMS As Decimal,  _
                    ByVal CADPROD_VL_BC_ICMS As Decimal,  _
                    ByVal CADPROD_ALIQ_ICMS As Decimal,  _
                    ByVal CADPROD_ALIQ_ICMS_REDUCAO As Decimal,  _
                    ByVal CADPROD_VL_ICMS As Decimal,  _
                    ByVal CADPROD_OrigemMercadoria As String,  _
                    ByVal Diferenca As Decimal) As PermissaoCreditoEntradasRow
            Dim rowPermissaoCreditoEntradasRow As PermissaoCreditoEntradasRow = CType(Me.NewRow,PermissaoCreditoEntradasRow)
            Dim columnValuesArray() As Object = New Object() {COD_PART, PART_NOME, Atividade, NUM_DOC, DT_DOC, COD_ITEM, DESCR_ITEM, C170_CFOP, C170_CST_ICMS, C170_VL_BC_ICMS, C170_ALIQ_ICMS, C170_VL_ICMS, XMLCST_ICMS, XML_VL_BC_ICMS, XML_ALIQ_ICMS, XML_ALIQ_ICMS_REDUCAO, XML_VL_ICMS, CADPROD_VL_BC_ICMS, CADPROD_ALIQ_ICMS, CADPROD_ALIQ_ICMS_REDUCAO, CADPROD_VL_ICMS, CADPROD_OrigemMercadoria, Diferenca}
            rowPermissaoCreditoEntradasRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPermissaoCreditoEntradasRow)
            Return rowPermissaoCreditoEntradasRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PermissaoCreditoEntradasDataTable = CType(MyBase.Clone,PermissaoCreditoEntradasDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PermissaoCreditoEntradasDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnPART_NOME = MyBase.Columns("PART_NOME")
            Me.columnAtividade = MyBase.Columns("Atividade")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnCOD_ITEM = MyBase.Columns("COD_ITEM")
            Me.columnDESCR_ITEM = MyBase.Columns("DESCR_ITEM")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnC170_CST_ICMS = MyBase.Columns("C170_CST_ICMS")
            Me.columnC170_VL_BC_ICMS = MyBase.Columns("C170_VL_BC_ICMS")
            Me.columnC170_ALIQ_ICMS = MyBase.Columns("C170_ALIQ_ICMS")
            Me.columnC170_VL_ICMS = MyBase.Columns("C170_VL_ICMS")
            Me.columnXMLCST_ICMS = MyBase.Columns("XMLCST_ICMS")
            Me.columnXML_VL_BC_ICMS = MyBase.Columns("XML_VL_BC_ICMS")
            Me.columnXML_ALIQ_ICMS = MyBase.Columns("XML_ALIQ_ICMS")
            Me.columnXML_ALIQ_ICMS_REDUCAO = MyBase.Columns("XML_ALIQ_ICMS_REDUCAO")
            Me.columnXML_VL_ICMS = MyBase.Columns("XML_VL_ICMS")
            Me.columnCADPROD_VL_BC_ICMS = MyBase.Columns("CADPROD_VL_BC_ICMS")
            Me.columnCADPROD_ALIQ_ICMS = MyBase.Columns("CADPROD_ALIQ_ICMS")
            Me.columnCADPROD_ALIQ_ICMS_REDUCAO = MyBase.Columns("CADPROD_ALIQ_ICMS_REDUCAO")
            Me.columnCADPROD_VL_ICMS = MyBase.Columns("CADPROD_VL_ICMS")
            Me.columnCADPROD_OrigemMercadoria = MyBase.Columns("CADPROD_OrigemMercadoria")
            Me.columnDiferenca = MyBase.Columns("Diferenca")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnPART_NOME = New Global.System.Data.DataColumn("PART_NOME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPART_NOME)
            Me.columnAtividade = New Global.System.Data.DataColumn("Atividade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtividade)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnCOD_ITEM = New Global.System.Data.DataColumn("COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM)
            Me.columnDESCR_ITEM = New Global.System.Data.DataColumn("DESCR_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCR_ITEM)
            Me.columnC170_CFOP = New Global.System.Data.DataColumn("C170_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CFOP)
            Me.columnC170_CST_ICMS = New Global.System.Data.DataColumn("C170_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CST_ICMS)
            Me.columnC170_VL_BC_ICMS = New Global.System.Data.DataColumn("C170_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_BC_ICMS)
            Me.columnC170_ALIQ_ICMS = New Global.System.Data.DataColumn("C170_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_ICMS)
            Me.columnC170_VL_ICMS = New Global.System.Data.DataColumn("C170_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS)
            Me.columnXMLCST_ICMS = New Global.System.Data.DataColumn("XMLCST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXMLCST_ICMS)
            Me.columnXML_VL_BC_ICMS = New Global.System.Data.DataColumn("XML_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_VL_BC_ICMS)
            Me.columnXML_ALIQ_ICMS = New Global.System.Data.DataColumn("XML_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_ALIQ_ICMS)
            Me.columnXML_ALIQ_ICMS_REDUCAO = New Global.System.Data.DataColumn("XML_ALIQ_ICMS_REDUCAO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_ALIQ_ICMS_REDUCAO)
            Me.columnXML_VL_ICMS = New Global.System.Data.DataColumn("XML_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_VL_ICMS)
            Me.columnCADPROD_VL_BC_ICMS = New Global.System.Data.DataColumn("CADPROD_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_BC_ICMS)
            Me.columnCADPROD_ALIQ_ICMS = New Global.System.Data.DataColumn("CADPROD_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_ALIQ_ICMS)
            Me.columnCADPROD_ALIQ_ICMS_REDUCAO = New Global.System.Data.DataColumn("CADPROD_ALIQ_ICMS_REDUCAO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_ALIQ_ICMS_REDUCAO)
            Me.columnCADPROD_VL_ICMS = New Global.System.Data.DataColumn("CADPROD_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_ICMS)
            Me.columnCADPROD_OrigemMercadoria = New Global.System.Data.DataColumn("CADPROD_OrigemMercadoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_OrigemMercadoria)
            Me.columnDiferenca = New Global.System.Data.DataColumn("Diferenca", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiferenca)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPermissaoCreditoEntradasRow() As PermissaoCreditoEntradasRow
            Return CType(Me.NewRow,PermissaoCreditoEntradasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PermissaoCreditoEntradasRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PermissaoCreditoEntradasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PermissaoCreditoEntradasRowChangedEvent) Is Nothing) Then
                RaiseEvent PermissaoCreditoEntradasRowChanged(Me, New PermissaoCreditoEntradasRowChangeEvent(CType(e.Row,PermissaoCreditoEntradasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PermissaoCreditoEntradasRowChangingEvent) Is Nothing) Then
                RaiseEvent PermissaoCreditoEntradasRowChanging(Me, New PermissaoCreditoEntradasRowChangeEvent(CType(e.Row,PermissaoCreditoEntradasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PermissaoCreditoEntradasRowDeletedEvent) Is Nothing) Then
                RaiseEvent PermissaoCreditoEntradasRowDeleted(Me, New PermissaoCreditoEntradasRowChangeEvent(CType(e.Row,PermissaoCreditoEntradasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PermissaoCreditoEntradasRowDeletingEvent) Is Nothing) Then
                RaiseEvent PermissaoCreditoEntradasRowDeleting(Me, New PermissaoCreditoEntradasRowChangeEvent(CType(e.Row,PermissaoCreditoEntradasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovePermissaoCreditoEntradasRow(ByVal row As PermissaoCreditoEntradasRow)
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
            attribute2.FixedValue = "PermissaoCreditoEntradasDataTable"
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
    Partial Public Class ConsultaLogAlteracaoDataTable
        Inherits Global.System.Data.TypedTableBase(Of ConsultaLogAlteracaoRow)
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnNomeCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnAno As Global.System.Data.DataColumn
        
        Private columnMes As Global.System.Data.DataColumn
        
        Private columnIND_OPER As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnCOD_SIT As Global.System.Data.DataColumn
        
        Private columnCOD_MOD As Global.System.Data.DataColumn
        
        Private columnSER As Global.System.Data.DataColumn
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnC170_NUM_ITEM As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnCamposSalvos As Global.System.Data.DataColumn
        
        Private columnUsuario As Global.System.Data.DataColumn
        
        Private columnNomeUsuario As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ConsultaLogAlteracao"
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
        Public ReadOnly Property CaixaEntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaixaEntrada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NomeCaixaEntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomeCaixaEntrada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IND_OPERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIND_OPER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_SITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_SIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER
            End Get
        End Property
        
    End Class
    
End Class
