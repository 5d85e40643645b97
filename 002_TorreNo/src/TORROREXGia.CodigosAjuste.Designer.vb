Partial Public Class TORROREXGia
    Inherits Global.System.Data.DataSet
    
    Public Function PegaCodigoAjusteGIA(ByVal COD_AJ_APUR As String, Centralizador As String) As String
        Dim Retorno As String = ""
        Dim Codigos As Dictionary(Of String, String) = New Dictionary(Of String, String)

        Codigos.Add("SP000202", "00202")
        Codigos.Add("SP000206", "00206")
        Codigos.Add("SP000207", "00207")
        Codigos.Add("SP000208", "00208")
        Codigos.Add("SP000209", "00209")
        Codigos.Add("SP000210", "00210")
        Codigos.Add("SP000211", "00211")
        Codigos.Add("SP000212", "00212")
        Codigos.Add("SP000213", "00213")
        Codigos.Add("SP000214", "00214")
        Codigos.Add("SP000215", "00215")
        Codigos.Add("SP000216", "00216")
        Codigos.Add("SP000217", "00217")
        Codigos.Add("SP000218", "00218")
        Codigos.Add("SP000219", "00219")
        Codigos.Add("SP000220", "00220")
        Codigos.Add("SP000221", "00221")
        Codigos.Add("SP000222", "00222")
        Codigos.Add("SP000223", "00223")
        Codigos.Add("SP000224", "00224")
        Codigos.Add("SP000225", "00225")
        Codigos.Add("SP000226", "00226")
        Codigos.Add("SP000227", "00227")
        Codigos.Add("SP000299", "00299")

        Codigos.Add("SP010301", "00301")
        Codigos.Add("SP010302", "00302")
        Codigos.Add("SP010303", "00303")
        Codigos.Add("SP010304", "00304")
        Codigos.Add("SP010305", "00305")
        Codigos.Add("SP010306", "00306")
        Codigos.Add("SP010307", "00307")
        Codigos.Add("SP010308", "00308")
        Codigos.Add("SP010309", "00309")
        Codigos.Add("SP010310", "00310")
        Codigos.Add("SP010399", "00399")

        Codigos.Add("SP020708", "00708")
        Codigos.Add("SP020709", "00709")
        Codigos.Add("SP020710", "00710")
        Codigos.Add("SP020711", "00711")
        Codigos.Add("SP020712", "00712")
        Codigos.Add("SP020713", "00713")
        Codigos.Add("SP020714", "00714")
        Codigos.Add("SP020716", "00716")
        Codigos.Add("SP020717", "00717")
        Codigos.Add("SP020718", "00718")
        Codigos.Add("SP020719", "00719")
        Codigos.Add("SP020720", "00720")
        Codigos.Add("SP020721", "00721")
        Codigos.Add("SP020722", "00722")
        Codigos.Add("SP020723", "00723")
        Codigos.Add("SP020724", "00724")
        Codigos.Add("SP020725", "00725")
        Codigos.Add("SP020726", "00726")
        Codigos.Add("SP020727", "00727")
        Codigos.Add("SP020728", "00728")
        Codigos.Add("SP020729", "00729")
        Codigos.Add("SP020730", "00730")
        Codigos.Add("SP020731", "00731")
        Codigos.Add("SP020732", "00732")
        Codigos.Add("SP020733", "00733")
        Codigos.Add("SP020734", "00734")
        Codigos.Add("SP020735", "00735")
        Codigos.Add("SP020736", "00736")
        Codigos.Add("SP020737", "00737")
        Codigos.Add("SP020738", "00738")
        Codigos.Add("SP020739", "00739")
        Codigos.Add("SP020740", "00740")
        Codigos.Add("SP020741", "00741")
        Codigos.Add("SP020742", "00742")
        Codigos.Add("SP020743", "00743")
        Codigos.Add("SP020744", "00744")
        Codigos.Add("SP020745", "00745")
        Codigos.Add("SP020746", "00746")
        Codigos.Add("SP020747", "00747")
        Codigos.Add("SP020748", "00748")
        Codigos.Add("SP020799", "00799")

        Codigos.Add("SP030801", "00801")
        Codigos.Add("SP030802", "00802")
        Codigos.Add("SP030803", "00803")
        Codigos.Add("SP030804", "00804")
        Codigos.Add("SP030805", "00805")
        Codigos.Add("SP030806", "00806")
        Codigos.Add("SP030899", "00899")

        Codigos.Add("SP041499", "001499")

        ' Transporte
        Codigos.Add("SP100201", "00201")
        Codigos.Add("SP100202", "00202")
        Codigos.Add("SP100299", "00299")

        Codigos.Add("SP110399", "00399")

        Codigos.Add("SP120701", "00701")
        Codigos.Add("SP120702", "00702")
        Codigos.Add("SP120703", "00703")
        Codigos.Add("SP120704", "00704")
        Codigos.Add("SP120799", "00799")

        Codigos.Add("SP130801", "00801")
        Codigos.Add("SP130899", "00899")

        Codigos.Add("SP141499", "001499")

        ' Incluído em 04/06/2013
        Codigos("SP141499") = "001499"

        ' Incluído em 13/02/2014
        Codigos.Add("SP010311", "00399")
        Codigos.Add("SP40090207", "00207")
        Codigos.Add("SP50090301", "00301")
        Codigos.Add("SP50090305", "00305")
        Codigos.Add("SP50090306", "00306")
        Codigos.Add("SP50090309", "00309")
        Codigos.Add("SP10090718", "00718")
        Codigos.Add("SP10090719", "00719")
        Codigos.Add("SP10090721", "00721")
        Codigos.Add("SP10090722", "00722")
        Codigos.Add("SP10090723", "00723")
        Codigos.Add("SP10090725", "00725")
        Codigos.Add("SP10090726", "00726")
        Codigos.Add("SP20090805", "00805")

        If Centralizador = "03376054000144" Then
            ' Incluído 07/03/2014
            Codigos.Add("SP40090227", "00212")
            Codigos.Add("SP41090203", "00212")
            Codigos.Add("SP10090749", "00717")
            Codigos.Add("SP11090705", "00717")
        End If

        Codigos.Add("RJ000002", "00081")
        Codigos.Add("RJ000003", "00082")
        Codigos.Add("RJ000004", "00083")
        Codigos.Add("RJ000006", "00085")
        Codigos.Add("RJ000007", "00086")
        Codigos.Add("RJ000008", "00087")
        Codigos.Add("RJ000011", "00090")
        Codigos.Add("RJ000012", "00091")
        Codigos.Add("RJ000013", "00092")
        Codigos.Add("RJ009999", "00094")
        Codigos.Add("RJ001200", "00094")
        Codigos.Add("RJ008000", "00094")
        Codigos.Add("RJ000015", "00094")
        Codigos.Add("RJ000016", "00094")
        Codigos.Add("RJ010001", "00095")
        Codigos.Add("RJ010002", "00096")
        Codigos.Add("RJ010003", "00097")
        Codigos.Add("RJ010004", "00098")
        Codigos.Add("RJ010005", "00099")
        Codigos.Add("RJ010007", "00101")
        Codigos.Add("RJ010008", "00102")
        Codigos.Add("RJ010009", "00103")
        Codigos.Add("RJ010010", "00104")
        Codigos.Add("RJ010011", "00105")
        Codigos.Add("RJ010012", "00106")
        Codigos.Add("RJ010014", "00108")
        Codigos.Add("RJ010015", "00109")
        Codigos.Add("RJ010017", "00111")
        Codigos.Add("RJ019999", "00112")
        Codigos.Add("RJ010018", "00112")
        Codigos.Add("RJ010019", "00112")
        Codigos.Add("RJ010020", "00112")
        Codigos.Add("RJ010021", "00112")
        Codigos.Add("RJ010022", "00112")
        Codigos.Add("RJ020001", "00113")
        Codigos.Add("RJ020002", "00114")
        Codigos.Add("RJ020003", "00115")
        Codigos.Add("RJ020007", "00119")
        Codigos.Add("RJ020008", "00120")
        Codigos.Add("RJ020009", "00121")
        Codigos.Add("RJ020010", "00122")
        Codigos.Add("RJ020011", "00123")
        Codigos.Add("RJ020012", "00124")
        Codigos.Add("RJ020013", "00125")
        Codigos.Add("RJ020014", "00126")
        Codigos.Add("RJ020015", "00127")
        Codigos.Add("RJ020016", "00128")
        Codigos.Add("RJ020017", "00129")
        Codigos.Add("RJ020018", "00130")
        Codigos.Add("RJ020019", "00131")
        Codigos.Add("RJ020020", "00132")
        Codigos.Add("RJ020021", "00133")
        Codigos.Add("RJ020022", "00134")
        Codigos.Add("RJ020023", "00135")
        Codigos.Add("RJ020024", "00136")
        Codigos.Add("RJ020025", "00137")
        Codigos.Add("RJ020028", "00140")
        Codigos.Add("RJ020029", "00141")
        Codigos.Add("RJ020030", "00142")
        Codigos.Add("RJ020032", "00144")
        Codigos.Add("RJ020033", "00195")
        Codigos.Add("RJ020034", "00196")

        Codigos.Add("RJ020035", "00216")
        Codigos.Add("RJ020036", "00217")
        Codigos.Add("RJ020037", "00218")
        Codigos.Add("RJ020038", "00219")
        Codigos.Add("RJ020039", "00220")
        Codigos.Add("RJ020040", "00221")
        Codigos.Add("RJ020041", "00222")
        Codigos.Add("RJ020042", "00223")
        Codigos.Add("RJ020043", "00224")
        Codigos.Add("RJ020044", "00225")
        Codigos.Add("RJ020045", "00226")
        Codigos.Add("RJ020046", "00227")
        Codigos.Add("RJ020047", "00228")
        Codigos.Add("RJ020048", "00229")
        Codigos.Add("RJ020049", "00230")
        Codigos.Add("RJ020050", "00231")
        Codigos.Add("RJ020051", "00232")
        Codigos.Add("RJ020052", "00233")
        Codigos.Add("RJ020053", "00234")
        Codigos.Add("RJ020054", "00235")
        Codigos.Add("RJ020055", "00236")
        Codigos.Add("RJ020056", "00237")
        Codigos.Add("RJ020057", "00238")
        Codigos.Add("RJ020058", "00239")
        Codigos.Add("RJ020059", "00240")
        Codigos.Add("RJ020060", "00241")
        Codigos.Add("RJ020061", "00242")
        Codigos.Add("RJ020062", "00243")
        Codigos.Add("RJ020063", "00244")
        Codigos.Add("RJ020064", "00245")
        Codigos.Add("RJ020065", "00246")
        Codigos.Add("RJ020066", "00247")
        Codigos.Add("RJ020067", "00248")
        Codigos.Add("RJ020068", "00249")
        Codigos.Add("RJ020069", "00251")

        Codigos.Add("RJ020070", "00145")
        Codigos.Add("RJ020071", "00145")
        Codigos.Add("RJ020072", "00145")
        Codigos.Add("RJ020073", "00145")
        Codigos.Add("RJ029999", "00145")

        Codigos.Add("RJ030001", "00146")
        Codigos.Add("RJ030002", "00147")
        Codigos.Add("RJ030003", "00148")
        Codigos.Add("RJ039999", "00148")
        Codigos.Add("RJ038000", "00148")
        Codigos.Add("RJ030004", "00148")
        Codigos.Add("RJ030005", "00148")
        Codigos.Add("RJ030006", "00148")
        Codigos.Add("RJ040001", "00149")
        Codigos.Add("RJ040002", "00150")
        Codigos.Add("RJ040005", "00153")
        Codigos.Add("RJ040006", "00154")
        Codigos.Add("RJ040007", "00155")
        Codigos.Add("RJ040009", "00157")
        Codigos.Add("RJ040010", "00201")
        Codigos.Add("RJ099999", "00208")
        Codigos.Add("RJ040011", "00250")
        Codigos.Add("RJ040012", "00254")

        Codigos.Add("RJ049999", "00158")
        Codigos.Add("RJ050005", "00094")
        Codigos.Add("RJ050008", "00094")
        Codigos.Add("RJ050012", "00094")
        Codigos.Add("RJ050013", "00094")
        Codigos.Add("RJ050014", "00094")
        Codigos.Add("RJ050099", "00094")
        Codigos.Add("RJ050015", "00094")
        Codigos.Add("RJ050016", "00094")
        Codigos.Add("RJ050017", "00094")
        Codigos.Add("RJ100002", "00213")
        Codigos.Add("RJ109999", "00159")
        Codigos.Add("RJ119999", "00160")
        Codigos.Add("RJ120002", "00214")
        Codigos.Add("RJ129999", "00161")
        Codigos.Add("RJ130002", "00215")
        Codigos.Add("RJ139999", "00162")
        Codigos.Add("RJ140001", "00202")
        Codigos.Add("RJ149999", "00163")
        Codigos.Add("RJ150001", "00168")
        Codigos.Add("RJ150002", "00168")
        Codigos.Add("RJ150006", "00168")
        Codigos.Add("RJ150011", "00211")
        Codigos.Add("RJ150012", "00168")
        Codigos.Add("RJ150013", "00168")
        Codigos.Add("RJ120003", "00168")

        If (Codigos.ContainsKey(COD_AJ_APUR)) Then
            Retorno = Codigos.Item(COD_AJ_APUR)
        End If

        PegaCodigoAjusteGIA = Retorno
    End Function

    Public Sub RecuperaDeclarante(ByRef DS As DataSet)

        Try
            DS.Clear()
            DB.ConnectionString = ConnectionStringDB

            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " SELECT CaixaEntrada,"
            SQL = SQL & " Nome,"
            SQL = SQL & " CPF,"
            SQL = SQL & " Cargo,"
            SQL = SQL & " DDD,"
            SQL = SQL & " Telefone,"
            SQL = SQL & " DDDFax,"
            SQL = SQL & " Fax,"
            SQL = SQL & " Email,"
            SQL = SQL & " Local"
            SQL = SQL & " FROM  TORROREXCadDeclaranteGIAST"
            SQL = SQL & " Where CaixaEntrada = ?"
            cmd.Connection = DB
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("CaixaEntrada", If(CaixaEntrada, ""))
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DS, "TabDeclarante")

        Catch Exp As System.Data.OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & Exp.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch Ex As Exception
            MsgBox("Mensagem: " & Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    Public Sub AtualizaDeclarante(ByVal Nome As String, ByVal CPF As String, ByVal Cargo As String,
                                  ByVal DDD As String, ByVal Telefone As String, ByVal DDDFax As String,
                                  ByVal Fax As String, ByVal Email As String, ByVal Local As String)

        Dim Trans As System.Data.OleDb.OleDbTransaction = Nothing

        Try

            DB.ConnectionString = ConnectionStringDB

            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Connection = DB
            Trans = DB.BeginTransaction()
            cmd.Transaction = Trans
            SQL = "Delete TORROREXCadDeclaranteGIAST "
            SQL = SQL & " Where Caixaentrada = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("CaixaEntrada", If(CaixaEntrada, ""))
            cmd.ExecuteNonQuery()

            SQL = "Insert TORROREXCadDeclaranteGIAST (CaixaEntrada, Nome, CPF, Cargo, DDD, Telefone, DDDFax, Fax, Email, Local)"
            SQL = SQL & " Values  (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("Nome", If(Nome, ""))
            cmd.Parameters.AddWithValue("CPF", If(CPF, ""))
            cmd.Parameters.AddWithValue("Cargo", If(Cargo, ""))
            cmd.Parameters.AddWithValue("DDD", If(DDD, ""))
            cmd.Parameters.AddWithValue("Telefone", If(Telefone, ""))
            cmd.Parameters.AddWithValue("DDDFax", If(DDDFax, ""))
            cmd.Parameters.AddWithValue("Fax", If(Fax, ""))
            cmd.Parameters.AddWithValue("Email", If(Email, ""))
            cmd.Parameters.AddWithValue("Local", If(Local, ""))
            cmd.ExecuteNonQuery()
            Trans.Commit()

        Catch Exp As System.Data.OleDb.OleDbException
            Throw New Exception("Mensagem do Banco de Dados: " & Exp.Message)
        Catch Ex As Exception
            Throw New Exception("Mensagem: " & Ex.Message)
        Finally
            cmd.Parameters.Clear()
            cmd.Transaction = Nothing
            If Trans IsNot Nothing Then Trans.Dispose()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("ITENS")) Is Nothing) Then
                MyBase.Tables.Add(New ITENSDataTable(ds.Tables("ITENS")))
            End If
            If (Not (ds.Tables("CONTABILISTA")) Is Nothing) Then
                MyBase.Tables.Add(New CONTABILISTADataTable(ds.Tables("CONTABILISTA")))
            End If
            If (Not (ds.Tables("ERROS")) Is Nothing) Then
                MyBase.Tables.Add(New ERROSDataTable(ds.Tables("ERROS")))
            End If
            If (Not (ds.Tables("DIVERGENCIAS")) Is Nothing) Then
                MyBase.Tables.Add(New DIVERGENCIASDataTable(ds.Tables("DIVERGENCIAS")))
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
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ITENS() As ITENSDataTable
        Get
            Return Me.tableITENS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CONTABILISTA() As CONTABILISTADataTable
        Get
            Return Me.tableCONTABILISTA
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ERROS() As ERROSDataTable
        Get
            Return Me.tableERROS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DIVERGENCIAS() As DIVERGENCIASDataTable
        Get
            Return Me.tableDIVERGENCIAS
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
        Dim cln As TORROREXGia = CType(MyBase.Clone,TORROREXGia)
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
            If (Not (ds.Tables("ITENS")) Is Nothing) Then
                MyBase.Tables.Add(New ITENSDataTable(ds.Tables("ITENS")))
            End If
            If (Not (ds.Tables("CONTABILISTA")) Is Nothing) Then
                MyBase.Tables.Add(New CONTABILISTADataTable(ds.Tables("CONTABILISTA")))
            End If
            If (Not (ds.Tables("ERROS")) Is Nothing) Then
                MyBase.Tables.Add(New ERROSDataTable(ds.Tables("ERROS")))
            End If
            If (Not (ds.Tables("DIVERGENCIAS")) Is Nothing) Then
                MyBase.Tables.Add(New DIVERGENCIASDataTable(ds.Tables("DIVERGENCIAS")))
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
        Me.tableITENS = CType(MyBase.Tables("ITENS"),ITENSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableITENS) Is Nothing) Then
                Me.tableITENS.InitVars
            End If
        End If
        Me.tableCONTABILISTA = CType(MyBase.Tables("CONTABILISTA"),CONTABILISTADataTable)
        If (initTable = true) Then
            If (Not (Me.tableCONTABILISTA) Is Nothing) Then
                Me.tableCONTABILISTA.InitVars
            End If
        End If
        Me.tableERROS = CType(MyBase.Tables("ERROS"),ERROSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableERROS) Is Nothing) Then
                Me.tableERROS.InitVars
            End If
        End If
        Me.tableDIVERGENCIAS = CType(MyBase.Tables("DIVERGENCIAS"),DIVERGENCIASDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDIVERGENCIAS) Is Nothing) Then
                Me.tableDIVERGENCIAS.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "TORROREXGia"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TORROREXGia.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableITENS = New ITENSDataTable()
        MyBase.Tables.Add(Me.tableITENS)
        Me.tableCONTABILISTA = New CONTABILISTADataTable()
        MyBase.Tables.Add(Me.tableCONTABILISTA)
        Me.tableERROS = New ERROSDataTable()
        MyBase.Tables.Add(Me.tableERROS)
        Me.tableDIVERGENCIAS = New DIVERGENCIASDataTable()
        MyBase.Tables.Add(Me.tableDIVERGENCIAS)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeITENS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCONTABILISTA() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeERROS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDIVERGENCIAS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
