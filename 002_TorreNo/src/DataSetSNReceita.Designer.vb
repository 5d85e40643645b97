'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetSNReceita"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSetSNReceita
    Inherits Global.System.Data.DataSet
    
    Private tableRelatorio As RelatorioDataTable
    
    Private tableValoresdaFolha As ValoresdaFolhaDataTable
    
    Private tableDetalhamento As DetalhamentoDataTable
    
    Private tableReceitaAnoCalendario As ReceitaAnoCalendarioDataTable
    
    Private tableReceitaBrutaAcumuladaProv As ReceitaBrutaAcumuladaProvDataTable
    
    Private tableReceitaBrutaAcumulada As ReceitaBrutaAcumuladaDataTable
    
    Private tableReceitaAnoAnterior As ReceitaAnoAnteriorDataTable
    
    Private tableReceitaAnoAnteriorProv As ReceitaAnoAnteriorProvDataTable
    
    Private tableInfoCaixaEntrada As InfoCaixaEntradaDataTable
    
    Private tableReparticaoTributos As ReparticaoTributosDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Relatorio")) Is Nothing) Then
                MyBase.Tables.Add(New RelatorioDataTable(ds.Tables("Relatorio")))
            End If
            If (Not (ds.Tables("ValoresdaFolha")) Is Nothing) Then
                MyBase.Tables.Add(New ValoresdaFolhaDataTable(ds.Tables("ValoresdaFolha")))
            End If
            If (Not (ds.Tables("Detalhamento")) Is Nothing) Then
                MyBase.Tables.Add(New DetalhamentoDataTable(ds.Tables("Detalhamento")))
            End If
            If (Not (ds.Tables("ReceitaAnoCalendario")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaAnoCalendarioDataTable(ds.Tables("ReceitaAnoCalendario")))
            End If
            If (Not (ds.Tables("ReceitaBrutaAcumuladaProv")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaBrutaAcumuladaProvDataTable(ds.Tables("ReceitaBrutaAcumuladaProv")))
            End If
            If (Not (ds.Tables("ReceitaBrutaAcumulada")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaBrutaAcumuladaDataTable(ds.Tables("ReceitaBrutaAcumulada")))
            End If
            If (Not (ds.Tables("ReceitaAnoAnterior")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaAnoAnteriorDataTable(ds.Tables("ReceitaAnoAnterior")))
            End If
            If (Not (ds.Tables("ReceitaAnoAnteriorProv")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaAnoAnteriorProvDataTable(ds.Tables("ReceitaAnoAnteriorProv")))
            End If
            If (Not (ds.Tables("InfoCaixaEntrada")) Is Nothing) Then
                MyBase.Tables.Add(New InfoCaixaEntradaDataTable(ds.Tables("InfoCaixaEntrada")))
            End If
            If (Not (ds.Tables("ReparticaoTributos")) Is Nothing) Then
                MyBase.Tables.Add(New ReparticaoTributosDataTable(ds.Tables("ReparticaoTributos")))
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
    Public ReadOnly Property Relatorio() As RelatorioDataTable
        Get
            Return Me.tableRelatorio
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ValoresdaFolha() As ValoresdaFolhaDataTable
        Get
            Return Me.tableValoresdaFolha
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Detalhamento() As DetalhamentoDataTable
        Get
            Return Me.tableDetalhamento
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ReceitaAnoCalendario() As ReceitaAnoCalendarioDataTable
        Get
            Return Me.tableReceitaAnoCalendario
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ReceitaBrutaAcumuladaProv() As ReceitaBrutaAcumuladaProvDataTable
        Get
            Return Me.tableReceitaBrutaAcumuladaProv
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ReceitaBrutaAcumulada() As ReceitaBrutaAcumuladaDataTable
        Get
            Return Me.tableReceitaBrutaAcumulada
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ReceitaAnoAnterior() As ReceitaAnoAnteriorDataTable
        Get
            Return Me.tableReceitaAnoAnterior
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ReceitaAnoAnteriorProv() As ReceitaAnoAnteriorProvDataTable
        Get
            Return Me.tableReceitaAnoAnteriorProv
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InfoCaixaEntrada() As InfoCaixaEntradaDataTable
        Get
            Return Me.tableInfoCaixaEntrada
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ReparticaoTributos() As ReparticaoTributosDataTable
        Get
            Return Me.tableReparticaoTributos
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
        Dim cln As DataSetSNReceita = CType(MyBase.Clone,DataSetSNReceita)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Relatorio")) Is Nothing) Then
                MyBase.Tables.Add(New RelatorioDataTable(ds.Tables("Relatorio")))
            End If
            If (Not (ds.Tables("ValoresdaFolha")) Is Nothing) Then
                MyBase.Tables.Add(New ValoresdaFolhaDataTable(ds.Tables("ValoresdaFolha")))
            End If
            If (Not (ds.Tables("Detalhamento")) Is Nothing) Then
                MyBase.Tables.Add(New DetalhamentoDataTable(ds.Tables("Detalhamento")))
            End If
            If (Not (ds.Tables("ReceitaAnoCalendario")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaAnoCalendarioDataTable(ds.Tables("ReceitaAnoCalendario")))
            End If
            If (Not (ds.Tables("ReceitaBrutaAcumuladaProv")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaBrutaAcumuladaProvDataTable(ds.Tables("ReceitaBrutaAcumuladaProv")))
            End If
            If (Not (ds.Tables("ReceitaBrutaAcumulada")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaBrutaAcumuladaDataTable(ds.Tables("ReceitaBrutaAcumulada")))
            End If
            If (Not (ds.Tables("ReceitaAnoAnterior")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaAnoAnteriorDataTable(ds.Tables("ReceitaAnoAnterior")))
            End If
            If (Not (ds.Tables("ReceitaAnoAnteriorProv")) Is Nothing) Then
                MyBase.Tables.Add(New ReceitaAnoAnteriorProvDataTable(ds.Tables("ReceitaAnoAnteriorProv")))
            End If
            If (Not (ds.Tables("InfoCaixaEntrada")) Is Nothing) Then
                MyBase.Tables.Add(New InfoCaixaEntradaDataTable(ds.Tables("InfoCaixaEntrada")))
            End If
            If (Not (ds.Tables("ReparticaoTributos")) Is Nothing) Then
                MyBase.Tables.Add(New ReparticaoTributosDataTable(ds.Tables("ReparticaoTributos")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
        Me.tableRelatorio = CType(MyBase.Tables("Relatorio"),RelatorioDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRelatorio) Is Nothing) Then
                Me.tableRelatorio.InitVars
            End If
        End If
        Me.tableValoresdaFolha = CType(MyBase.Tables("ValoresdaFolha"),ValoresdaFolhaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableValoresdaFolha) Is Nothing) Then
                Me.tableValoresdaFolha.InitVars
            End If
        End If
        Me.tableDetalhamento = CType(MyBase.Tables("Detalhamento"),DetalhamentoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDetalhamento) Is Nothing) Then
                Me.tableDetalhamento.InitVars
            End If
        End If
        Me.tableReceitaAnoCalendario = CType(MyBase.Tables("ReceitaAnoCalendario"),ReceitaAnoCalendarioDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReceitaAnoCalendario) Is Nothing) Then
                Me.tableReceitaAnoCalendario.InitVars
            End If
        End If
        Me.tableReceitaBrutaAcumuladaProv = CType(MyBase.Tables("ReceitaBrutaAcumuladaProv"),ReceitaBrutaAcumuladaProvDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReceitaBrutaAcumuladaProv) Is Nothing) Then
                Me.tableReceitaBrutaAcumuladaProv.InitVars
            End If
        End If
        Me.tableReceitaBrutaAcumulada = CType(MyBase.Tables("ReceitaBrutaAcumulada"),ReceitaBrutaAcumuladaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReceitaBrutaAcumulada) Is Nothing) Then
                Me.tableReceitaBrutaAcumulada.InitVars
            End If
        End If
        Me.tableReceitaAnoAnterior = CType(MyBase.Tables("ReceitaAnoAnterior"),ReceitaAnoAnteriorDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReceitaAnoAnterior) Is Nothing) Then
                Me.tableReceitaAnoAnterior.InitVars
            End If
        End If
        Me.tableReceitaAnoAnteriorProv = CType(MyBase.Tables("ReceitaAnoAnteriorProv"),ReceitaAnoAnteriorProvDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReceitaAnoAnteriorProv) Is Nothing) Then
                Me.tableReceitaAnoAnteriorProv.InitVars
            End If
        End If
        Me.tableInfoCaixaEntrada = CType(MyBase.Tables("InfoCaixaEntrada"),InfoCaixaEntradaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInfoCaixaEntrada) Is Nothing) Then
                Me.tableInfoCaixaEntrada.InitVars
            End If
        End If
        Me.tableReparticaoTributos = CType(MyBase.Tables("ReparticaoTributos"),ReparticaoTributosDataTable)
        If (initTable = true) Then
            If (Not (Me.tableReparticaoTributos) Is Nothing) Then
                Me.tableReparticaoTributos.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSetSNReceita"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetSNReceita.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableRelatorio = New RelatorioDataTable()
        MyBase.Tables.Add(Me.tableRelatorio)
        Me.tableValoresdaFolha = New ValoresdaFolhaDataTable()
        MyBase.Tables.Add(Me.tableValoresdaFolha)
        Me.tableDetalhamento = New DetalhamentoDataTable()
        MyBase.Tables.Add(Me.tableDetalhamento)
        Me.tableReceitaAnoCalendario = New ReceitaAnoCalendarioDataTable()
        MyBase.Tables.Add(Me.tableReceitaAnoCalendario)
        Me.tableReceitaBrutaAcumuladaProv = New ReceitaBrutaAcumuladaProvDataTable()
        MyBase.Tables.Add(Me.tableReceitaBrutaAcumuladaProv)
        Me.tableReceitaBrutaAcumulada = New ReceitaBrutaAcumuladaDataTable()
        MyBase.Tables.Add(Me.tableReceitaBrutaAcumulada)
        Me.tableReceitaAnoAnterior = New ReceitaAnoAnteriorDataTable()
        MyBase.Tables.Add(Me.tableReceitaAnoAnterior)
        Me.tableReceitaAnoAnteriorProv = New ReceitaAnoAnteriorProvDataTable()
        MyBase.Tables.Add(Me.tableReceitaAnoAnteriorProv)
        Me.tableInfoCaixaEntrada = New InfoCaixaEntradaDataTable()
        MyBase.Tables.Add(Me.tableInfoCaixaEntrada)
        Me.tableReparticaoTributos = New ReparticaoTributosDataTable()
        MyBase.Tables.Add(Me.tableReparticaoTributos)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRelatorio() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeValoresdaFolha() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDetalhamento() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReceitaAnoCalendario() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReceitaBrutaAcumuladaProv() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReceitaBrutaAcumulada() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReceitaAnoAnterior() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReceitaAnoAnteriorProv() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInfoCaixaEntrada() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeReparticaoTributos() As Boolean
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
        Dim ds As DataSetSNReceita = New DataSetSNReceita()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class RelatorioDataTable
        Inherits Global.System.Data.TypedTableBase(Of RelatorioRow)
        
        Private columnnome As Global.System.Data.DataColumn
        
        Private columncnpjinterventor As Global.System.Data.DataColumn
        
        Private columnanexo As Global.System.Data.DataColumn
        
        Private columndescricao As Global.System.Data.DataColumn
        
        Private columnreceita_bruta As Global.System.Data.DataColumn
        
        Private columnaliq As Global.System.Data.DataColumn
        
        Private columnimposto As Global.System.Data.DataColumn
        
        Private columnDataPeriodo As Global.System.Data.DataColumn
        
        Private columnaliqCalc As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Relatorio"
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
        Public ReadOnly Property nomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cnpjinterventorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncnpjinterventor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property anexoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnanexo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descricaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescricao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property receita_brutaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreceita_bruta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property aliqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaliq
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property impostoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimposto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataPeriodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataPeriodo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property aliqCalcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaliqCalc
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RelatorioRow
            Get
                Return CType(Me.Rows(index),RelatorioRow)
            End Get
        End Property
        
        Public Event RelatorioRowChanging As RelatorioRowChangeEventHandler
        
    End Class
    
End Class
