Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProdutorRuralDetalhadoDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProdutorRuralDetalhadoRow)
        
        Private columnrazaosocial As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private columnCOD_ITEM As Global.System.Data.DataColumn
        
        Private columnVL_ITEM As Global.System.Data.DataColumn
        
        Private columnVL_DOC As Global.System.Data.DataColumn
        
        Private columnVL_DEVOLUCAO As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ProdutorRuralDetalhado"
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
        Public ReadOnly Property razaosocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrazaosocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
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
        Public ReadOnly Property VL_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_DEVOLUCAOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_DEVOLUCAO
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProdutorRuralDetalhadoRow
            Get
                Return CType(Me.Rows(index),ProdutorRuralDetalhadoRow)
            End Get
        End Property
        
        Public Event ProdutorRuralDetalhadoRowChanging As ProdutorRuralDetalhadoRowChangeEventHandler
        
        Public Event ProdutorRuralDetalhadoRowChanged As ProdutorRuralDetalhadoRowChangeEventHandler
        
        Public Event ProdutorRuralDetalhadoRowDeleting As ProdutorRuralDetalhadoRowChangeEventHandler
        
        Public Event ProdutorRuralDetalhadoRowDeleted As ProdutorRuralDetalhadoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddProdutorRuralDetalhadoRow(ByVal row As ProdutorRuralDetalhadoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddProdutorRuralDetalhadoRow(ByVal razaosocial As String, ByVal COD_PART As String, ByVal NUM_DOC As String, ByVal DT_DOC As Date, ByVal COD_ITEM As String, ByVal VL_ITEM As Decimal, ByVal VL_DOC As Decimal, ByVal VL_DEVOLUCAO As Decimal) As ProdutorRuralDetalhadoRow
            Dim rowProdutorRuralDetalhadoRow As ProdutorRuralDetalhadoRow = CType(Me.NewRow,ProdutorRuralDetalhadoRow)
            Dim columnValuesArray() As Object = New Object() {razaosocial, COD_PART, NUM_DOC, DT_DOC, COD_ITEM, VL_ITEM, VL_DOC, VL_DEVOLUCAO}
            rowProdutorRuralDetalhadoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProdutorRuralDetalhadoRow)
            Return rowProdutorRuralDetalhadoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProdutorRuralDetalhadoDataTable = CType(MyBase.Clone,ProdutorRuralDetalhadoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProdutorRuralDetalhadoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnrazaosocial = MyBase.Columns("razaosocial")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnCOD_ITEM = MyBase.Columns("COD_ITEM")
            Me.columnVL_ITEM = MyBase.Columns("VL_ITEM")
            Me.columnVL_DOC = MyBase.Columns("VL_DOC")
            Me.columnVL_DEVOLUCAO = MyBase.Columns("VL_DEVOLUCAO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnrazaosocial = New Global.System.Data.DataColumn("razaosocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrazaosocial)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnCOD_ITEM = New Global.System.Data.DataColumn("COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM)
            Me.columnVL_ITEM = New Global.System.Data.DataColumn("VL_ITEM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ITEM)
            Me.columnVL_DOC = New Global.System.Data.DataColumn("VL_DOC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_DOC)
            Me.columnVL_DEVOLUCAO = New Global.System.Data.DataColumn("VL_DEVOLUCAO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_DEVOLUCAO)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewProdutorRuralDetalhadoRow() As ProdutorRuralDetalhadoRow
            Return CType(Me.NewRow,ProdutorRuralDetalhadoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProdutorRuralDetalhadoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProdutorRuralDetalhadoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProdutorRuralDetalhadoRowChanged(Me, New ProdutorRuralDetalhadoRowChangeEvent(CType(e.Row,ProdutorRuralDetalhadoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProdutorRuralDetalhadoRowChanging(Me, New ProdutorRuralDetalhadoRowChangeEvent(CType(e.Row,ProdutorRuralDetalhadoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProdutorRuralDetalhadoRowDeleted(Me, New ProdutorRuralDetalhadoRowChangeEvent(CType(e.Row,ProdutorRuralDetalhadoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProdutorRuralDetalhadoRowDeleting(Me, New ProdutorRuralDetalhadoRowChangeEvent(CType(e.Row,ProdutorRuralDetalhadoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveProdutorRuralDetalhadoRow(ByVal row As ProdutorRuralDetalhadoRow)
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
            attribute2.FixedValue = "ProdutorRuralDetalhadoDataTable"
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
    Partial Public Class BufferBem_G125DataTable
        Inherits Global.System.Data.TypedTableBase(Of BufferBem_G125Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BufferBem_G125"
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
        Public ReadOnly Property CaixaEntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaixaEntrada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_IND_BEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_IND_BEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VidaUtilMesesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVidaUtilMeses
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoUsoBemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoUsoBem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContaContabilBemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContaContabilBem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoContaContabilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoContaContabil
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_MOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_MOV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIPO_MOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_MOV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_IMOB_ICMS_OPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_IMOB_ICMS_OP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_IMOB_ICMS_STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_IMOB_ICMS_ST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_IMOB_ICMS_FRTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_IMOB_ICMS_FRT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_IMOB_ICMS_DIFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_IMOB_ICMS_DIF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_PARCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_PARC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_PARC_PASSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_PARC_PASS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CentroCustoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCentroCusto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodigoBemPrincipalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoBemPrincipal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoBemPrincipalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoBemPrincipal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContaBemPrincipalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContaBemPrincipal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoContaBemPrincipalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoContaBemPrincipal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHV_NFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHV_NFE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CNPJCPFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCNPJCPF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RAZAOSOCIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRAZAOSOCIAL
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BufferBem_G125Row
            Get
                Return CType(Me.Rows(index),BufferBem_G125Row)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBufferBem_G125Row(ByVal row As BufferBem_G125Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBufferBem_G125Row(ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal COD_IND_BEM As String, ByVal Tipo As String, ByVal Descricao As String, ByVal VidaUtilMeses As String, ByVal DescricaoUsoBem As String, ByVal ContaContabilBem As String, ByVal DescricaoContaContabil As String, ByVal DT_MOV As String, ByVal TIPO_MOV As String, ByVal VL_IMOB_ICMS_OP As String, ByVal VL_IMOB_ICMS_ST As String, ByVal VL_IMOB_ICMS_FRT As String, ByVal VL_IMOB_ICMS_DIF As String, ByVal NUM_PARC As String, ByVal VL_PARC_PASS As String, ByVal CentroCusto As String, ByVal CodigoBemPrincipal As String, ByVal DescricaoBemPrincipal As String, ByVal ContaBemPrincipal As String, ByVal DescricaoContaBemPrincipal As String, ByVal NUM_DOC As String, ByVal COD_MOD As String, ByVal CHV_NFE As String, ByVal CNPJCPF As String, ByVal DT_DOC As String, ByVal RAZAOSOCIAL As String) As BufferBem_G125Row
            Dim rowBufferBem_G125Row As BufferBem_G125Row = CType(Me.NewRow,BufferBem_G125Row)
            Dim columnValuesArray() As Object = New Object() {Ano, Mes, CaixaEntrada, COD_IND_BEM, Tipo, Descricao, VidaUtilMeses, DescricaoUsoBem, ContaContabilBem, DescricaoContaContabil, DT_MOV, TIPO_MOV, VL_IMOB_ICMS_OP, VL_IMOB_ICMS_ST, VL_IMOB_ICMS_FRT, VL_IMOB_ICMS_DIF, NUM_PARC, VL_PARC_PASS, CentroCusto, CodigoBemPrincipal, DescricaoBemPrincipal, ContaBemPrincipal, DescricaoContaBemPrincipal, NUM_DOC, COD_MOD, CHV_NFE, CNPJCPF, DT_DOC, RAZAOSOCIAL}
            rowBufferBem_G125Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowBufferBem_G125Row)
            Return rowBufferBem_G125Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BufferBem_G125DataTable = CType(MyBase.Clone,BufferBem_G125DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BufferBem_G125DataTable()
        End Function
    End Class
    
End Class
