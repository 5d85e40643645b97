Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TSPED_Relatorio"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Private tableTSPED_RegistroApuracaoICMS As TSPED_RegistroApuracaoICMSDataTable
    
    Private tableAPUR_SUB01 As APUR_SUB01DataTable
    
    Private tableAPUR_SUB02 As APUR_SUB02DataTable
    
    Private tableAPUR_SUB03 As APUR_SUB03DataTable
    
    Private tableAPUR As APURDataTable
    
    Private tableTSPED_RegistroApuracaoICMSAliquotas As TSPED_RegistroApuracaoICMSAliquotasDataTable
    
    Private tableAPUR_SUB04 As APUR_SUB04DataTable
    
    Private tableTSPED_FiltrarPorUF As TSPED_FiltrarPorUFDataTable
    
    Private tableTSPED_Ressarcimento As TSPED_RessarcimentoDataTable
    
    Private tableTSPED_RessarcimentoFase2 As TSPED_RessarcimentoFase2DataTable
    
    Private tableConsultaLogAlteracao As ConsultaLogAlteracaoDataTable
    
    Private tableConsultaLogAlteracaoSAT As ConsultaLogAlteracaoSATDataTable
    
    Private tableAPUR_SUB05 As APUR_SUB05DataTable
    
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
            If (Not (ds.Tables("TSPED_RegistroApuracaoICMS")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_RegistroApuracaoICMSDataTable(ds.Tables("TSPED_RegistroApuracaoICMS")))
            End If
            If (Not (ds.Tables("APUR_SUB01")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB01DataTable(ds.Tables("APUR_SUB01")))
            End If
            If (Not (ds.Tables("APUR_SUB02")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB02DataTable(ds.Tables("APUR_SUB02")))
            End If
            If (Not (ds.Tables("APUR_SUB03")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB03DataTable(ds.Tables("APUR_SUB03")))
            End If
            If (Not (ds.Tables("APUR")) Is Nothing) Then
                MyBase.Tables.Add(New APURDataTable(ds.Tables("APUR")))
            End If
            If (Not (ds.Tables("TSPED_RegistroApuracaoICMSAliquotas")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_RegistroApuracaoICMSAliquotasDataTable(ds.Tables("TSPED_RegistroApuracaoICMSAliquotas")))
            End If
            If (Not (ds.Tables("APUR_SUB04")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB04DataTable(ds.Tables("APUR_SUB04")))
            End If
            If (Not (ds.Tables("TSPED_FiltrarPorUF")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_FiltrarPorUFDataTable(ds.Tables("TSPED_FiltrarPorUF")))
            End If
            If (Not (ds.Tables("TSPED_Ressarcimento")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_RessarcimentoDataTable(ds.Tables("TSPED_Ressarcimento")))
            End If
            If (Not (ds.Tables("TSPED_RessarcimentoFase2")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_RessarcimentoFase2DataTable(ds.Tables("TSPED_RessarcimentoFase2")))
            End If
            If (Not (ds.Tables("ConsultaLogAlteracao")) Is Nothing) Then
                MyBase.Tables.Add(New ConsultaLogAlteracaoDataTable(ds.Tables("ConsultaLogAlteracao")))
            End If
            If (Not (ds.Tables("ConsultaLogAlteracaoSAT")) Is Nothing) Then
                MyBase.Tables.Add(New ConsultaLogAlteracaoSATDataTable(ds.Tables("ConsultaLogAlteracaoSAT")))
            End If
            If (Not (ds.Tables("APUR_SUB05")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB05DataTable(ds.Tables("APUR_SUB05")))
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
    Public ReadOnly Property TSPED_RegistroApuracaoICMS() As TSPED_RegistroApuracaoICMSDataTable
        Get
            Return Me.tableTSPED_RegistroApuracaoICMS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property APUR_SUB01() As APUR_SUB01DataTable
        Get
            Return Me.tableAPUR_SUB01
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property APUR_SUB02() As APUR_SUB02DataTable
        Get
            Return Me.tableAPUR_SUB02
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property APUR_SUB03() As APUR_SUB03DataTable
        Get
            Return Me.tableAPUR_SUB03
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property APUR() As APURDataTable
        Get
            Return Me.tableAPUR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TSPED_RegistroApuracaoICMSAliquotas() As TSPED_RegistroApuracaoICMSAliquotasDataTable
        Get
            Return Me.tableTSPED_RegistroApuracaoICMSAliquotas
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property APUR_SUB04() As APUR_SUB04DataTable
        Get
            Return Me.tableAPUR_SUB04
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TSPED_FiltrarPorUF() As TSPED_FiltrarPorUFDataTable
        Get
            Return Me.tableTSPED_FiltrarPorUF
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TSPED_Ressarcimento() As TSPED_RessarcimentoDataTable
        Get
            Return Me.tableTSPED_Ressarcimento
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TSPED_RessarcimentoFase2() As TSPED_RessarcimentoFase2DataTable
        Get
            Return Me.tableTSPED_RessarcimentoFase2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ConsultaLogAlteracao() As ConsultaLogAlteracaoDataTable
        Get
            Return Me.tableConsultaLogAlteracao
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ConsultaLogAlteracaoSAT() As ConsultaLogAlteracaoSATDataTable
        Get
            Return Me.tableConsultaLogAlteracaoSAT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property APUR_SUB05() As APUR_SUB05DataTable
        Get
            Return Me.tableAPUR_SUB05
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
        Dim cln As TSPED_Relatorio = CType(MyBase.Clone,TSPED_Relatorio)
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
            If (Not (ds.Tables("TSPED_RegistroApuracaoICMS")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_RegistroApuracaoICMSDataTable(ds.Tables("TSPED_RegistroApuracaoICMS")))
            End If
            If (Not (ds.Tables("APUR_SUB01")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB01DataTable(ds.Tables("APUR_SUB01")))
            End If
            If (Not (ds.Tables("APUR_SUB02")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB02DataTable(ds.Tables("APUR_SUB02")))
            End If
            If (Not (ds.Tables("APUR_SUB03")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB03DataTable(ds.Tables("APUR_SUB03")))
            End If
            If (Not (ds.Tables("APUR")) Is Nothing) Then
                MyBase.Tables.Add(New APURDataTable(ds.Tables("APUR")))
            End If
            If (Not (ds.Tables("TSPED_RegistroApuracaoICMSAliquotas")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_RegistroApuracaoICMSAliquotasDataTable(ds.Tables("TSPED_RegistroApuracaoICMSAliquotas")))
            End If
            If (Not (ds.Tables("APUR_SUB04")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB04DataTable(ds.Tables("APUR_SUB04")))
            End If
            If (Not (ds.Tables("TSPED_FiltrarPorUF")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_FiltrarPorUFDataTable(ds.Tables("TSPED_FiltrarPorUF")))
            End If
            If (Not (ds.Tables("TSPED_Ressarcimento")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_RessarcimentoDataTable(ds.Tables("TSPED_Ressarcimento")))
            End If
            If (Not (ds.Tables("TSPED_RessarcimentoFase2")) Is Nothing) Then
                MyBase.Tables.Add(New TSPED_RessarcimentoFase2DataTable(ds.Tables("TSPED_RessarcimentoFase2")))
            End If
            If (Not (ds.Tables("ConsultaLogAlteracao")) Is Nothing) Then
                MyBase.Tables.Add(New ConsultaLogAlteracaoDataTable(ds.Tables("ConsultaLogAlteracao")))
            End If
            If (Not (ds.Tables("ConsultaLogAlteracaoSAT")) Is Nothing) Then
                MyBase.Tables.Add(New ConsultaLogAlteracaoSATDataTable(ds.Tables("ConsultaLogAlteracaoSAT")))
            End If
            If (Not (ds.Tables("APUR_SUB05")) Is Nothing) Then
                MyBase.Tables.Add(New APUR_SUB05DataTable(ds.Tables("APUR_SUB05")))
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
        Me.tableTSPED_RegistroApuracaoICMS = CType(MyBase.Tables("TSPED_RegistroApuracaoICMS"),TSPED_RegistroApuracaoICMSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTSPED_RegistroApuracaoICMS) Is Nothing) Then
                Me.tableTSPED_RegistroApuracaoICMS.InitVars
            End If
        End If
        Me.tableAPUR_SUB01 = CType(MyBase.Tables("APUR_SUB01"),APUR_SUB01DataTable)
        If (initTable = true) Then
            If (Not (Me.tableAPUR_SUB01) Is Nothing) Then
                Me.tableAPUR_SUB01.InitVars
            End If
        End If
        Me.tableAPUR_SUB02 = CType(MyBase.Tables("APUR_SUB02"),APUR_SUB02DataTable)
        If (initTable = true) Then
            If (Not (Me.tableAPUR_SUB02) Is Nothing) Then
                Me.tableAPUR_SUB02.InitVars
            End If
        End If
        Me.tableAPUR_SUB03 = CType(MyBase.Tables("APUR_SUB03"),APUR_SUB03DataTable)
        If (initTable = true) Then
            If (Not (Me.tableAPUR_SUB03) Is Nothing) Then
                Me.tableAPUR_SUB03.InitVars
            End If
        End If
        Me.tableAPUR = CType(MyBase.Tables("APUR"),APURDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAPUR) Is Nothing) Then
                Me.tableAPUR.InitVars
            End If
        End If
        Me.tableTSPED_RegistroApuracaoICMSAliquotas = CType(MyBase.Tables("TSPED_RegistroApuracaoICMSAliquotas"),TSPED_RegistroApuracaoICMSAliquotasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTSPED_RegistroApuracaoICMSAliquotas) Is Nothing) Then
                Me.tableTSPED_RegistroApuracaoICMSAliquotas.InitVars
            End If
        End If
        Me.tableAPUR_SUB04 = CType(MyBase.Tables("APUR_SUB04"),APUR_SUB04DataTable)
        If (initTable = true) Then
            If (Not (Me.tableAPUR_SUB04) Is Nothing) Then
                Me.tableAPUR_SUB04.InitVars
            End If
        End If
        Me.tableTSPED_FiltrarPorUF = CType(MyBase.Tables("TSPED_FiltrarPorUF"),TSPED_FiltrarPorUFDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTSPED_FiltrarPorUF) Is Nothing) Then
                Me.tableTSPED_FiltrarPorUF.InitVars
            End If
        End If
        Me.tableTSPED_Ressarcimento = CType(MyBase.Tables("TSPED_Ressarcimento"),TSPED_RessarcimentoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTSPED_Ressarcimento) Is Nothing) Then
                Me.tableTSPED_Ressarcimento.InitVars
            End If
        End If
        Me.tableTSPED_RessarcimentoFase2 = CType(MyBase.Tables("TSPED_RessarcimentoFase2"),TSPED_RessarcimentoFase2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableTSPED_RessarcimentoFase2) Is Nothing) Then
                Me.tableTSPED_RessarcimentoFase2.InitVars
            End If
        End If
        Me.tableConsultaLogAlteracao = CType(MyBase.Tables("ConsultaLogAlteracao"),ConsultaLogAlteracaoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableConsultaLogAlteracao) Is Nothing) Then
                Me.tableConsultaLogAlteracao.InitVars
            End If
        End If
        Me.tableConsultaLogAlteracaoSAT = CType(MyBase.Tables("ConsultaLogAlteracaoSAT"),ConsultaLogAlteracaoSATDataTable)
        If (initTable = true) Then
            If (Not (Me.tableConsultaLogAlteracaoSAT) Is Nothing) Then
                Me.tableConsultaLogAlteracaoSAT.InitVars
            End If
        End If
        Me.tableAPUR_SUB05 = CType(MyBase.Tables("APUR_SUB05"),APUR_SUB05DataTable)
        If (initTable = true) Then
            If (Not (Me.tableAPUR_SUB05) Is Nothing) Then
                Me.tableAPUR_SUB05.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "TSPED_Relatorio"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TORROREXGia.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableTSPED_RegistroApuracaoICMS = New TSPED_RegistroApuracaoICMSDataTable()
        MyBase.Tables.Add(Me.tableTSPED_RegistroApuracaoICMS)
        Me.tableAPUR_SUB01 = New APUR_SUB01DataTable()
        MyBase.Tables.Add(Me.tableAPUR_SUB01)
        Me.tableAPUR_SUB02 = New APUR_SUB02DataTable()
        MyBase.Tables.Add(Me.tableAPUR_SUB02)
        Me.tableAPUR_SUB03 = New APUR_SUB03DataTable()
        MyBase.Tables.Add(Me.tableAPUR_SUB03)
        Me.tableAPUR = New APURDataTable()
        MyBase.Tables.Add(Me.tableAPUR)
        Me.tableTSPED_RegistroApuracaoICMSAliquotas = New TSPED_RegistroApuracaoICMSAliquotasDataTable()
        MyBase.Tables.Add(Me.tableTSPED_RegistroApuracaoICMSAliquotas)
        Me.tableAPUR_SUB04 = New APUR_SUB04DataTable()
        MyBase.Tables.Add(Me.tableAPUR_SUB04)
        Me.tableTSPED_FiltrarPorUF = New TSPED_FiltrarPorUFDataTable()
        MyBase.Tables.Add(Me.tableTSPED_FiltrarPorUF)
        Me.tableTSPED_Ressarcimento = New TSPED_RessarcimentoDataTable()
        MyBase.Tables.Add(Me.tableTSPED_Ressarcimento)
        Me.tableTSPED_RessarcimentoFase2 = New TSPED_RessarcimentoFase2DataTable()
        MyBase.Tables.Add(Me.tableTSPED_RessarcimentoFase2)
        Me.tableConsultaLogAlteracao = New ConsultaLogAlteracaoDataTable()
        MyBase.Tables.Add(Me.tableConsultaLogAlteracao)
        Me.tableConsultaLogAlteracaoSAT = New ConsultaLogAlteracaoSATDataTable()
        MyBase.Tables.Add(Me.tableConsultaLogAlteracaoSAT)
        Me.tableAPUR_SUB05 = New APUR_SUB05DataTable()
        MyBase.Tables.Add(Me.tableAPUR_SUB05)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTSPED_RegistroApuracaoICMS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAPUR_SUB01() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAPUR_SUB02() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAPUR_SUB03() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAPUR() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTSPED_RegistroApuracaoICMSAliquotas() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAPUR_SUB04() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTSPED_FiltrarPorUF() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTSPED_Ressarcimento() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTSPED_RessarcimentoFase2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeConsultaLogAlteracao() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeConsultaLogAlteracaoSAT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAPUR_SUB05() As Boolean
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
        Dim ds As TSPED_Relatorio = New TSPED_Relatorio()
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
End Class
