Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Relatorio"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Private tableComparativo As ComparativoDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Comparativo")) Is Nothing) Then
                MyBase.Tables.Add(New ComparativoDataTable(ds.Tables("Comparativo")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Comparativo() As ComparativoDataTable
        Get
            Return Me.tableComparativo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Relatorio = CType(MyBase.Clone,Relatorio)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("Comparativo")) Is Nothing) Then
                MyBase.Tables.Add(New ComparativoDataTable(ds.Tables("Comparativo")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableComparativo = CType(MyBase.Tables("Comparativo"),ComparativoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableComparativo) Is Nothing) Then
                Me.tableComparativo.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Relatorio"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TORROREXGia.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableComparativo = New ComparativoDataTable
        MyBase.Tables.Add(Me.tableComparativo)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeComparativo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As Relatorio = New Relatorio
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    
    Public Delegate Sub ComparativoRowChangeEventHandler(ByVal sender As Object, ByVal e As ComparativoRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ComparativoDataTable
        Inherits Global.System.Data.TypedTableBase(Of ComparativoRow)
        
        Private columnEAN As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnCl_NCM As Global.System.Data.DataColumn
        
        Private columnCl_SaidaCST As Global.System.Data.DataColumn
        
        Private columnCl_SaidaICMSAliqECF As Global.System.Data.DataColumn
        
        Private columnCl_CSTIpi As Global.System.Data.DataColumn
        
        Private columnCl_Ipi As Global.System.Data.DataColumn
        
        Private columnCl_CSTPisSaida As Global.System.Data.DataColumn
        
        Private columnCl_AliqPisSaida As Global.System.Data.DataColumn
        
        Private columnCl_CSTCofinsSaida As Global.System.Data.DataColumn
        
        Private columnCl_AliqCofinsSaida As Global.System.Data.DataColumn
        
        Private columnIt_SaidaCST As Global.System.Data.DataColumn
        
        Private columnIt_SaidaICMSAliqECF As Global.System.Data.DataColumn
        
        Private columnIt_CSTIpi As Global.System.Data.DataColumn
        
        Private columnIt_Ipi As Global.System.Data.DataColumn
        
        Private columnIt_CSTPisSaida As Global.System.Data.DataColumn
        
        Private columnIt_AliqPisSaida As Global.System.Data.DataColumn
        
        Private columnIt_CSTCofinsSaida As Global.System.Data.DataColumn
        
        Private columnIt_AliqCofinsSaida As Global.System.Data.DataColumn
        
        Private columnfCSTIcms As Global.System.Data.DataColumn
        
        Private columnfAliqIcms As Global.System.Data.DataColumn
        
        Private columnfCSTIpi As Global.System.Data.DataColumn
        
        Private columnfAliqIpi As Global.System.Data.DataColumn
        
        Private columnfCSTPis As Global.System.Data.DataColumn
        
        Private columnfAliqPis As Global.System.Data.DataColumn
        
        Private columnfCSTCofins As Global.System.Data.DataColumn
        
        Private columnfAliqCofins As Global.System.Data.DataColumn
        
        Private columnProduto As Global.System.Data.DataColumn
        
        Private columnIt_NCM As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Comparativo"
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
        Public ReadOnly Property EANColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEAN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_NCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_SaidaCSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_SaidaCST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_SaidaICMSAliqECFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_SaidaICMSAliqECF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_CSTIpiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_CSTIpi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_IpiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_Ipi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_CSTPisSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_CSTPisSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_AliqPisSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_AliqPisSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_CSTCofinsSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_CSTCofinsSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Cl_AliqCofinsSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCl_AliqCofinsSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_SaidaCSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_SaidaCST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_SaidaICMSAliqECFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_SaidaICMSAliqECF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_CSTIpiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_CSTIpi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_IpiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_Ipi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_CSTPisSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_CSTPisSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_AliqPisSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_AliqPisSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_CSTCofinsSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_CSTCofinsSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_AliqCofinsSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_AliqCofinsSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fCSTIcmsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfCSTIcms
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fAliqIcmsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfAliqIcms
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fCSTIpiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfCSTIpi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fAliqIpiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfAliqIpi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fCSTPisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfCSTPis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fAliqPisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfAliqPis
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fCSTCofinsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfCSTCofins
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fAliqCofinsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfAliqCofins
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProdutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property It_NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIt_NCM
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ComparativoRow
            Get
                Return CType(Me.Rows(index),ComparativoRow)
            End Get
        End Property
        
        Public Event ComparativoRowChanging As ComparativoRowChangeEventHandler
        
        Public Event ComparativoRowChanged As ComparativoRowChangeEventHandler
        
        Public Event ComparativoRowDeleting As ComparativoRowChangeEventHandler
        
        Public Event ComparativoRowDeleted As ComparativoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddComparativoRow(ByVal row As ComparativoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddComparativoRow( _
                    ByVal EAN As String,  _
                    ByVal Descricao As String,  _
                    ByVal Cl_NCM As String,  _
                    ByVal Cl_SaidaCST As String,  _
                    ByVal Cl_SaidaICMSAliqECF As Decimal,  _
                    ByVal Cl_CSTIpi As String,  _
                    ByVal Cl_Ipi As Decimal,  _
                    ByVal Cl_CSTPisSaida As String,  _
                    ByVal Cl_AliqPisSaida As Decimal,  _
                    ByVal Cl_CSTCofinsSaida As String,  _
                    ByVal Cl_AliqCofinsSaida As Decimal,  _
                    ByVal It_SaidaCST As String,  _
                    ByVal It_SaidaICMSAliqECF As Decimal,  _
                    ByVal It_CSTIpi As String,  _
                    ByVal It_Ipi As Decimal,  _
                    ByVal It_CSTPisSaida As String,  _
                    ByVal It_AliqPisSaida As Decimal,  _
                    ByVal It_CSTCofinsSaida As String,  _
                    ByVal It_AliqCofinsSaida As Decimal,  _
                    ByVal fCSTIcms As String,  _
                    ByVal fAliqIcms As String,  _
                    ByVal fCSTIpi As String,  _
                    ByVal fAliqIpi As String,  _
                    ByVal fCSTPis As String,  _
                    ByVal fAliqPis As String,  _
                    ByVal fCSTCofins As String,  _
                    ByVal fAliqCofins As String,  _
                    ByVal Produto As String,  _
                    ByVal It_NCM As String) As ComparativoRow
            Dim rowComparativoRow As ComparativoRow = CType(Me.NewRow,ComparativoRow)
            Dim columnValuesArray() As Object = New Object() {EAN, Descricao, Cl_NCM, Cl_SaidaCST, Cl_SaidaICMSAliqECF, Cl_CSTIpi, Cl_Ipi, Cl_CSTPisSaida, Cl_AliqPisSaida, Cl_CSTCofinsSaida, Cl_AliqCofinsSaida, It_SaidaCST, It_SaidaICMSAliqECF, It_CSTIpi, It_Ipi, It_CSTPisSaida, It_AliqPisSaida, It_CSTCofinsSaida, It_AliqCofinsSaida, fCSTIcms, fAliqIcms, fCSTIpi, fAliqIpi, fCSTPis, fAliqPis, fCSTCofins, fAliqCofins, Produto, It_NCM}
            rowComparativoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowComparativoRow)
            Return rowComparativoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ComparativoDataTable = CType(MyBase.Clone,ComparativoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ComparativoDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEAN = MyBase.Columns("EAN")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnCl_NCM = MyBase.Columns("Cl_NCM")
            Me.columnCl_SaidaCST = MyBase.Columns("Cl_SaidaCST")
            Me.columnCl_SaidaICMSAliqECF = MyBase.Columns("Cl_SaidaICMSAliqECF")
            Me.columnCl_CSTIpi = MyBase.Columns("Cl_CSTIpi")
            Me.columnCl_Ipi = MyBase.Columns("Cl_Ipi")
            Me.columnCl_CSTPisSaida = MyBase.Columns("Cl_CSTPisSaida")
            Me.columnCl_AliqPisSaida = MyBase.Columns("Cl_AliqPisSaida")
            Me.columnCl_CSTCofinsSaida = MyBase.Columns("Cl_CSTCofinsSaida")
            Me.columnCl_AliqCofinsSaida = MyBase.Columns("Cl_AliqCofinsSaida")
            Me.columnIt_SaidaCST = MyBase.Columns("It_SaidaCST")
            Me.columnIt_SaidaICMSAliqECF = MyBase.Columns("It_SaidaICMSAliqECF")
            Me.columnIt_CSTIpi = MyBase.Columns("It_CSTIpi")
            Me.columnIt_Ipi = MyBase.Columns("It_Ipi")
            Me.columnIt_CSTPisSaida = MyBase.Columns("It_CSTPisSaida")
            Me.columnIt_AliqPisSaida = MyBase.Columns("It_AliqPisSaida")
            Me.columnIt_CSTCofinsSaida = MyBase.Columns("It_CSTCofinsSaida")
            Me.columnIt_AliqCofinsSaida = MyBase.Columns("It_AliqCofinsSaida")
            Me.columnfCSTIcms = MyBase.Columns("fCSTIcms")
            Me.columnfAliqIcms = MyBase.Columns("fAliqIcms")
            Me.columnfCSTIpi = MyBase.Columns("fCSTIpi")
            Me.columnfAliqIpi = MyBase.Columns("fAliqIpi")
            Me.columnfCSTPis = MyBase.Columns("fCSTPis")
            Me.columnfAliqPis = MyBase.Columns("fAliqPis")
            Me.columnfCSTCofins = MyBase.Columns("fCSTCofins")
            Me.columnfAliqCofins = MyBase.Columns("fAliqCofins")
            Me.columnProduto = MyBase.Columns("Produto")
            Me.columnIt_NCM = MyBase.Columns("It_NCM")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEAN = New Global.System.Data.DataColumn("EAN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEAN)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnCl_NCM = New Global.System.Data.DataColumn("Cl_NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_NCM)
            Me.columnCl_SaidaCST = New Global.System.Data.DataColumn("Cl_SaidaCST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_SaidaCST)
            Me.columnCl_SaidaICMSAliqECF = New Global.System.Data.DataColumn("Cl_SaidaICMSAliqECF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_SaidaICMSAliqECF)
            Me.columnCl_CSTIpi = New Global.System.Data.DataColumn("Cl_CSTIpi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_CSTIpi)
            Me.columnCl_Ipi = New Global.System.Data.DataColumn("Cl_Ipi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_Ipi)
            Me.columnCl_CSTPisSaida = New Global.System.Data.DataColumn("Cl_CSTPisSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_CSTPisSaida)
            Me.columnCl_AliqPisSaida = New Global.System.Data.DataColumn("Cl_AliqPisSaida", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_AliqPisSaida)
            Me.columnCl_CSTCofinsSaida = New Global.System.Data.DataColumn("Cl_CSTCofinsSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_CSTCofinsSaida)
            Me.columnCl_AliqCofinsSaida = New Global.System.Data.DataColumn("Cl_AliqCofinsSaida", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCl_AliqCofinsSaida)
            Me.columnIt_SaidaCST = New Global.System.Data.DataColumn("It_SaidaCST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_SaidaCST)
            Me.columnIt_SaidaICMSAliqECF = New Global.System.Data.DataColumn("It_SaidaICMSAliqECF", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_SaidaICMSAliqECF)
            Me.columnIt_CSTIpi = New Global.System.Data.DataColumn("It_CSTIpi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_CSTIpi)
            Me.columnIt_Ipi = New Global.System.Data.DataColumn("It_Ipi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_Ipi)
            Me.columnIt_CSTPisSaida = New Global.System.Data.DataColumn("It_CSTPisSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_CSTPisSaida)
            Me.columnIt_AliqPisSaida = New Global.System.Data.DataColumn("It_AliqPisSaida", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_AliqPisSaida)
            Me.columnIt_CSTCofinsSaida = New Global.System.Data.DataColumn("It_CSTCofinsSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_CSTCofinsSaida)
            Me.columnIt_AliqCofinsSaida = New Global.System.Data.DataColumn("It_AliqCofinsSaida", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_AliqCofinsSaida)
            Me.columnfCSTIcms = New Global.System.Data.DataColumn("fCSTIcms", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfCSTIcms)
            Me.columnfAliqIcms = New Global.System.Data.DataColumn("fAliqIcms", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfAliqIcms)
            Me.columnfCSTIpi = New Global.System.Data.DataColumn("fCSTIpi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfCSTIpi)
            Me.columnfAliqIpi = New Global.System.Data.DataColumn("fAliqIpi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfAliqIpi)
            Me.columnfCSTPis = New Global.System.Data.DataColumn("fCSTPis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfCSTPis)
            Me.columnfAliqPis = New Global.System.Data.DataColumn("fAliqPis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfAliqPis)
            Me.columnfCSTCofins = New Global.System.Data.DataColumn("fCSTCofins", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfCSTCofins)
            Me.columnfAliqCofins = New Global.System.Data.DataColumn("fAliqCofins", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfAliqCofins)
            Me.columnProduto = New Global.System.Data.DataColumn("Produto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduto)
            Me.columnIt_NCM = New Global.System.Data.DataColumn("It_NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIt_NCM)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewComparativoRow() As ComparativoRow
            Return CType(Me.NewRow,ComparativoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ComparativoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ComparativoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ComparativoRowChangedEvent) Is Nothing) Then
                RaiseEvent ComparativoRowChanged(Me, New ComparativoRowChangeEvent(CType(e.Row,ComparativoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ComparativoRowChangingEvent) Is Nothing) Then
                RaiseEvent ComparativoRowChanging(Me, New ComparativoRowChangeEvent(CType(e.Row,ComparativoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ComparativoRowDeletedEvent) Is Nothing) Then
                RaiseEvent ComparativoRowDeleted(Me, New ComparativoRowChangeEvent(CType(e.Row,ComparativoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ComparativoRowDeletingEvent) Is Nothing) Then
                RaiseEvent ComparativoRowDeleting(Me, New ComparativoRowChangeEvent(CType(e.Row,ComparativoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveComparativoRow(ByVal row As ComparativoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Relatorio = New Relatorio
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ComparativoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ComparativoRow
        Inherits Global.System.Data.DataRow
        
        Private tableComparativo As ComparativoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableComparativo = CType(Me.Table,ComparativoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EAN() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.EANColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EAN' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.EANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_NCM' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_SaidaCST() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_SaidaCSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_SaidaCST' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_SaidaCSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_SaidaICMSAliqECF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_SaidaICMSAliqECFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_SaidaICMSAliqECF' in table 'Comparativo' is DBNul" & _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_SaidaICMSAliqECFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_CSTIpi() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_CSTIpiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_CSTIpi' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_CSTIpiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_Ipi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_IpiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_Ipi' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_IpiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_CSTPisSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_CSTPisSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_CSTPisSaida' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_CSTPisSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_AliqPisSaida() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_AliqPisSaidaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_AliqPisSaida' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_AliqPisSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_CSTCofinsSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_CSTCofinsSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_CSTCofinsSaida' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_CSTCofinsSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cl_AliqCofinsSaida() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.Cl_AliqCofinsSaidaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cl_AliqCofinsSaida' in table 'Comparativo' is DBNull." & _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.Cl_AliqCofinsSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_SaidaCST() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_SaidaCSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_SaidaCST' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_SaidaCSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_SaidaICMSAliqECF() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_SaidaICMSAliqECFColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_SaidaICMSAliqECF' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_SaidaICMSAliqECFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_CSTIpi() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_CSTIpiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_CSTIpi' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_CSTIpiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_Ipi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_IpiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_Ipi' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_IpiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_CSTPisSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_CSTPisSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_CSTPisSaida' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_CSTPisSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_AliqPisSaida() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_AliqPisSaidaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_AliqPisSaida' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_AliqPisSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_CSTCofinsSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_CSTCofinsSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_CSTCofinsSaida' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_CSTCofinsSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_AliqCofinsSaida() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_AliqCofinsSaidaColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_AliqCofinsSaida' in table 'Comparativo' is DBNull." & _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_AliqCofinsSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fCSTIcms() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.fCSTIcmsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fCSTIcms' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.fCSTIcmsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fAliqIcms() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.fAliqIcmsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fAliqIcms' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.fAliqIcmsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fCSTIpi() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.fCSTIpiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fCSTIpi' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.fCSTIpiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fAliqIpi() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.fAliqIpiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fAliqIpi' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.fAliqIpiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fCSTPis() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.fCSTPisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fCSTPis' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.fCSTPisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fAliqPis() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.fAliqPisColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fAliqPis' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.fAliqPisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fCSTCofins() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.fCSTCofinsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fCSTCofins' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.fCSTCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fAliqCofins() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.fAliqCofinsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fAliqCofins' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.fAliqCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Produto() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.ProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Produto' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.ProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property It_NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableComparativo.It_NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'It_NCM' in table 'Comparativo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComparativo.It_NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEANNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.EANColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEANNull()
            Me(Me.tableComparativo.EANColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableComparativo.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_NCMNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_NCMNull()
            Me(Me.tableComparativo.Cl_NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_SaidaCSTNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_SaidaCSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_SaidaCSTNull()
            Me(Me.tableComparativo.Cl_SaidaCSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_SaidaICMSAliqECFNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_SaidaICMSAliqECFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_SaidaICMSAliqECFNull()
            Me(Me.tableComparativo.Cl_SaidaICMSAliqECFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_CSTIpiNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_CSTIpiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_CSTIpiNull()
            Me(Me.tableComparativo.Cl_CSTIpiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_IpiNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_IpiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_IpiNull()
            Me(Me.tableComparativo.Cl_IpiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_CSTPisSaidaNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_CSTPisSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_CSTPisSaidaNull()
            Me(Me.tableComparativo.Cl_CSTPisSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_AliqPisSaidaNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_AliqPisSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_AliqPisSaidaNull()
            Me(Me.tableComparativo.Cl_AliqPisSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_CSTCofinsSaidaNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_CSTCofinsSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_CSTCofinsSaidaNull()
            Me(Me.tableComparativo.Cl_CSTCofinsSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCl_AliqCofinsSaidaNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.Cl_AliqCofinsSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCl_AliqCofinsSaidaNull()
            Me(Me.tableComparativo.Cl_AliqCofinsSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_SaidaCSTNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_SaidaCSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_SaidaCSTNull()
            Me(Me.tableComparativo.It_SaidaCSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_SaidaICMSAliqECFNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_SaidaICMSAliqECFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_SaidaICMSAliqECFNull()
            Me(Me.tableComparativo.It_SaidaICMSAliqECFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_CSTIpiNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_CSTIpiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_CSTIpiNull()
            Me(Me.tableComparativo.It_CSTIpiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_IpiNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_IpiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_IpiNull()
            Me(Me.tableComparativo.It_IpiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_CSTPisSaidaNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_CSTPisSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_CSTPisSaidaNull()
            Me(Me.tableComparativo.It_CSTPisSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_AliqPisSaidaNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_AliqPisSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_AliqPisSaidaNull()
            Me(Me.tableComparativo.It_AliqPisSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_CSTCofinsSaidaNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_CSTCofinsSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_CSTCofinsSaidaNull()
            Me(Me.tableComparativo.It_CSTCofinsSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_AliqCofinsSaidaNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_AliqCofinsSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_AliqCofinsSaidaNull()
            Me(Me.tableComparativo.It_AliqCofinsSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfCSTIcmsNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.fCSTIcmsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfCSTIcmsNull()
            Me(Me.tableComparativo.fCSTIcmsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfAliqIcmsNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.fAliqIcmsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfAliqIcmsNull()
            Me(Me.tableComparativo.fAliqIcmsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfCSTIpiNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.fCSTIpiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfCSTIpiNull()
            Me(Me.tableComparativo.fCSTIpiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfAliqIpiNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.fAliqIpiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfAliqIpiNull()
            Me(Me.tableComparativo.fAliqIpiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfCSTPisNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.fCSTPisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfCSTPisNull()
            Me(Me.tableComparativo.fCSTPisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfAliqPisNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.fAliqPisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfAliqPisNull()
            Me(Me.tableComparativo.fAliqPisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfCSTCofinsNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.fCSTCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfCSTCofinsNull()
            Me(Me.tableComparativo.fCSTCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfAliqCofinsNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.fAliqCofinsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfAliqCofinsNull()
            Me(Me.tableComparativo.fAliqCofinsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdutoNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.ProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdutoNull()
            Me(Me.tableComparativo.ProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIt_NCMNull() As Boolean
            Return Me.IsNull(Me.tableComparativo.It_NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIt_NCMNull()
            Me(Me.tableComparativo.It_NCMColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ComparativoRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ComparativoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ComparativoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ComparativoRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
