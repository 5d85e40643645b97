'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("RelDANFE2"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class RelDANFE2
    Inherits Global.System.Data.DataSet
    
    Private tableRelDANFE2 As RelDANFE2DataTable
    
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
            If (Not (ds.Tables("RelDANFE2")) Is Nothing) Then
                MyBase.Tables.Add(New RelDANFE2DataTable(ds.Tables("RelDANFE2")))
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
    Public ReadOnly Property _RelDANFE2() As RelDANFE2DataTable
        Get
            Return Me.tableRelDANFE2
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
        Dim cln As RelDANFE2 = CType(MyBase.Clone,RelDANFE2)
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
            If (Not (ds.Tables("RelDANFE2")) Is Nothing) Then
                MyBase.Tables.Add(New RelDANFE2DataTable(ds.Tables("RelDANFE2")))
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
        Me.tableRelDANFE2 = CType(MyBase.Tables("RelDANFE2"),RelDANFE2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableRelDANFE2) Is Nothing) Then
                Me.tableRelDANFE2.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "RelDANFE2"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/RelDANFE.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableRelDANFE2 = New RelDANFE2DataTable()
        MyBase.Tables.Add(Me.tableRelDANFE2)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerialize_RelDANFE2() As Boolean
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
        Dim ds As RelDANFE2 = New RelDANFE2()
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
    
    Public Delegate Sub RelDANFE2RowChangeEventHandler(ByVal sender As Object, ByVal e As RelDANFE2RowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class RelDANFE2DataTable
        Inherits Global.System.Data.TypedTableBase(Of RelDANFE2Row)
        
        Private columnestacao As Global.System.Data.DataColumn
        
        Private columnSerie As Global.System.Data.DataColumn
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnDataEntradaSaida As Global.System.Data.DataColumn
        
        Private columnTipoEntradaSaida As Global.System.Data.DataColumn
        
        Private columnNaturezaOperacao As Global.System.Data.DataColumn
        
        Private columnCFOP As Global.System.Data.DataColumn
        
        Private columnIESubst As Global.System.Data.DataColumn
        
        Private columnCnpjCpf As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnEndereco As Global.System.Data.DataColumn
        
        Private columnNro As Global.System.Data.DataColumn
        
        Private columnBairro As Global.System.Data.DataColumn
        
        Private columnComplemento As Global.System.Data.DataColumn
        
        Private columnCidade As Global.System.Data.DataColumn
        
        Private columnUF As Global.System.Data.DataColumn
        
        Private columnCEP As Global.System.Data.DataColumn
        
        Private columnIE As Global.System.Data.DataColumn
        
        Private columnBaseICMS As Global.System.Data.DataColumn
        
        Private columnValorICMS As Global.System.Data.DataColumn
        
        Private columnBaseICMSSubs As Global.System.Data.DataColumn
        
        Private columnValorICMSSubs As Global.System.Data.DataColumn
        
        Private columnTotalProduto As Global.System.Data.DataColumn
        
        Private columnValorFrete As Global.System.Data.DataColumn
        
        Private columnValorSeguro As Global.System.Data.DataColumn
        
        Private columnValorOutras As Global.System.Data.DataColumn
        
        Private columnDesconto As Global.System.Data.DataColumn
        
        Private columnTotalIPI As Global.System.Data.DataColumn
        
        Private columnValorTotal As Global.System.Data.DataColumn
        
        Private columnTotalServicos As Global.System.Data.DataColumn
        
        Private columnValorISS As Global.System.Data.DataColumn
        
        Private columnFretePorConta As Global.System.Data.DataColumn
        
        Private columnTransportador As Global.System.Data.DataColumn
        
        Private columnEnderecoTransp As Global.System.Data.DataColumn
        
        Private columnCidadeTransp As Global.System.Data.DataColumn
        
        Private columnUFTransp As Global.System.Data.DataColumn
        
        Private columnCGCTransp As Global.System.Data.DataColumn
        
        Private columnIETransp As Global.System.Data.DataColumn
        
        Private columnPlacaTransp As Global.System.Data.DataColumn
        
        Private columnUFPlaca As Global.System.Data.DataColumn
        
        Private columnQtdeVolume As Global.System.Data.DataColumn
        
        Private columnMarcaVolume As Global.System.Data.DataColumn
        
        Private columnEspecieVolume As Global.System.Data.DataColumn
        
        Private columnNumeroVolume As Global.System.Data.DataColumn
        
        Private columnPesoLiquido As Global.System.Data.DataColumn
        
        Private columnPesoBruto As Global.System.Data.DataColumn
        
        Private columnObsFisco As Global.System.Data.DataColumn
        
        Private columnObsContribuinte As Global.System.Data.DataColumn
        
        Private columnChaveAcessoNFE As Global.System.Data.DataColumn
        
        Private columnSequencial As Global.System.Data.DataColumn
        
        Private columnCodigoProduto As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnCST As Global.System.Data.DataColumn
        
        Private columnCFOPItem As Global.System.Data.DataColumn
        
        Private columnUnidade As Global.System.Data.DataColumn
        
        Private columnQtde As Global.System.Data.DataColumn
        
        Private columnValUni As Global.System.Data.DataColumn
        
        Private columnValTot As Global.System.Data.DataColumn
        
        Private columnBaseCalculoICMSItem As Global.System.Data.DataColumn
        
        Private columnValorICMSItem As Global.System.Data.DataColumn
        
        Private columnValorIPI As Global.System.Data.DataColumn
        
        Private columnICMS As Global.System.Data.DataColumn
        
        Private columnIPI As Global.System.Data.DataColumn
        
        Private columnDataEntrada As Global.System.Data.DataColumn
        
        Private columnDataSaida As Global.System.Data.DataColumn
        
        Private columnChaveAcessoNFEMascara As Global.System.Data.DataColumn
        
        Private columnTipoRegistro As Global.System.Data.DataColumn
        
        Private columnCodigoBarra As Global.System.Data.DataColumn
        
        Private columnNCM As Global.System.Data.DataColumn
        
        Private columnTelefone As Global.System.Data.DataColumn
        
        Private columnFaturas As Global.System.Data.DataColumn
        
        Private columnLogoEmpresa As Global.System.Data.DataColumn
        
        Private columnCodigoBarraFS As Global.System.Data.DataColumn
        
        Private columnChaveAcessoFSMascara As Global.System.Data.DataColumn
        
        Private columninfAdProd As Global.System.Data.DataColumn
        
        Private columnTamanhoFonte As Global.System.Data.DataColumn
        
        Private columnEmitenteInscricaoMunicipal As Global.System.Data.DataColumn
        
        Private columnEmitenteNome As Global.System.Data.DataColumn
        
        Private columnCanhotoRecebemos As Global.System.Data.DataColumn
        
        Private columnEmitenteLinha1 As Global.System.Data.DataColumn
        
        Private columnEmitenteLinha2 As Global.System.Data.DataColumn
        
        Private columnEmitenteLinha3 As Global.System.Data.DataColumn
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnEmitenteIE As Global.System.Data.DataColumn
        
        Private columnANTTPlaca As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RelDANFE2"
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
        Public ReadOnly Property estacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnestacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SerieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumeroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumero
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataEmissaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEmissao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataEntradaSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEntradaSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TipoEntradaSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoEntradaSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NaturezaOperacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNaturezaOperacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IESubstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIESubst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CnpjCpfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCnpjCpf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnderecoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEndereco
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BairroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBairro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComplementoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComplemento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CidadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCidade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseICMSSubsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseICMSSubs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSSubsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMSSubs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalProdutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalProduto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorFreteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorFrete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorSeguroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorSeguro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorOutrasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorOutras
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescontoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDesconto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalIPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalIPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalServicosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalServicos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorISSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorISS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FretePorContaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFretePorConta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransportadorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransportador
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnderecoTranspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnderecoTransp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CidadeTranspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCidadeTransp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UFTranspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUFTransp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CGCTranspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCGCTransp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IETranspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIETransp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlacaTranspColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlacaTransp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UFPlacaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUFPlaca
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtdeVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQtdeVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MarcaVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMarcaVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EspecieVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEspecieVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumeroVolumeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroVolume
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PesoLiquidoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPesoLiquido
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PesoBrutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPesoBruto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ObsFiscoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObsFisco
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ObsContribuinteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObsContribuinte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChaveAcessoNFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChaveAcessoNFE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SequencialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSequencial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodigoProdutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoProduto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CFOPItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOPItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnidadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnidade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtdeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQtde
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValUniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValUni
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValTotColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValTot
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaseCalculoICMSItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseCalculoICMSItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMSItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorIPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorIPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataEntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEntrada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataSaida
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChaveAcessoNFEMascaraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChaveAcessoNFEMascara
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TipoRegistroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoRegistro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodigoBarraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoBarra
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TelefoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTelefone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FaturasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFaturas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LogoEmpresaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLogoEmpresa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodigoBarraFSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoBarraFS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChaveAcessoFSMascaraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChaveAcessoFSMascara
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property infAdProdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninfAdProd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TamanhoFonteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTamanhoFonte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmitenteInscricaoMunicipalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmitenteInscricaoMunicipal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmitenteNomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmitenteNome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CanhotoRecebemosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCanhotoRecebemos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmitenteLinha1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmitenteLinha1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmitenteLinha2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmitenteLinha2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmitenteLinha3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmitenteLinha3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaixaEntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaixaEntrada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmitenteIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmitenteIE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ANTTPlacaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnANTTPlaca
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RelDANFE2Row
            Get
                Return CType(Me.Rows(index),RelDANFE2Row)
            End Get
        End Property
        
        Public Event RelDANFE2RowChanging As RelDANFE2RowChangeEventHandler
        
        Public Event RelDANFE2RowChanged As RelDANFE2RowChangeEventHandler
        
        Public Event RelDANFE2RowDeleting As RelDANFE2RowChangeEventHandler
        
        Public Event RelDANFE2RowDeleted As RelDANFE2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRelDANFE2Row(ByVal row As RelDANFE2Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRelDANFE2Row( _
                    ByVal estacao As String,  _
                    ByVal Serie As String,  _
                    ByVal Numero As String,  _
                    ByVal DataEmissao As String,  _
                    ByVal DataEntradaSaida As String,  _
                    ByVal TipoEntradaSaida As String,  _
                    ByVal NaturezaOperacao As String,  _
                    ByVal CFOP As String,  _
                    ByVal IESubst As String,  _
                    ByVal CnpjCpf As String,  _
                    ByVal RazaoSocial As String,  _
                    ByVal Endereco As String,  _
                    ByVal Nro As String,  _
                    ByVal Bairro As String,  _
                    ByVal Complemento As String,  _
                    ByVal Cidade As String,  _
                    ByVal UF As String,  _
                    ByVal CEP As String,  _
                    ByVal IE As String,  _
                    ByVal BaseICMS As String,  _
                    ByVal ValorICMS As String,  _
                    ByVal BaseICMSSubs As String,  _
                    ByVal ValorICMSSubs As String,  _
                    ByVal TotalProduto As String,  _
                    ByVal ValorFrete As String,  _
                    ByVal ValorSeguro As String,  _
                    ByVal ValorOutras As String,  _
                    ByVal Desconto As String,  _
                    ByVal TotalIPI As String,  _
                    ByVal ValorTotal As String,  _
                    ByVal TotalServicos As String,  _
                    ByVal ValorISS As String,  _
                    ByVal FretePorConta As String,  _
                    ByVal Transportador As String,  _
                    ByVal EnderecoTransp As String,  _
                    ByVal CidadeTransp As String,  _
                    ByVal UFTransp As String,  _
                    ByVal CGCTransp As String,  _
                    ByVal IETransp As String,  _
                    ByVal PlacaTransp As String,  _
                    ByVal UFPlaca As String,  _
                    ByVal QtdeVolume As String,  _
                    ByVal MarcaVolume As String,  _
                    ByVal EspecieVolume As String,  _
                    ByVal NumeroVolume As String,  _
                    ByVal PesoLiquido As String,  _
                    ByVal PesoBruto As String,  _
                    ByVal ObsFisco As String,  _
                    ByVal ObsContribuinte As String,  _
                    ByVal ChaveAcessoNFE As String,  _
                    ByVal Sequencial As Integer,  _
                    ByVal CodigoProduto As String,  _
                    ByVal Descricao As String,  _
                    ByVal CST As String,  _
                    ByVal CFOPItem As String,  _
                    ByVal Unidade As String,  _
                    ByVal Qtde As String,  _
                    ByVal ValUni As String,  _
                    ByVal ValTot As String,  _
                    ByVal BaseCalculoICMSItem As String,  _
                    ByVal ValorICMSItem As String,  _
                    ByVal ValorIPI As String,  _
                    ByVal ICMS As String,  _
                    ByVal IPI As String,  _
                    ByVal DataEntrada As String,  _
                    ByVal DataSaida As String,  _
                    ByVal ChaveAcessoNFEMascara As String,  _
                    ByVal TipoRegistro As String,  _
                    ByVal CodigoBarra As String,  _
                    ByVal NCM As String,  _
                    ByVal Telefone As String,  _
                    ByVal Faturas As String,  _
                    ByVal LogoEmpresa() As Byte,  _
                    ByVal CodigoBarraFS As String,  _
                    ByVal ChaveAcessoFSMascara As String,  _
                    ByVal infAdProd As String,  _
                    ByVal TamanhoFonte As String,  _
                    ByVal EmitenteInscricaoMunicipal As String,  _
                    ByVal EmitenteNome As String,  _
                    ByVal CanhotoRecebemos As String,  _
                    ByVal EmitenteLinha1 As String,  _
                    ByVal EmitenteLinha2 As String,  _
                    ByVal EmitenteLinha3 As String,  _
                    ByVal CaixaEntrada As String,  _
                    ByVal EmitenteIE As String,  _
                    ByVal ANTTPlaca As String) As RelDANFE2Row
            Dim rowRelDANFE2Row As RelDANFE2Row = CType(Me.NewRow,RelDANFE2Row)
            Dim columnValuesArray() As Object = New Object() {estacao, Serie, Numero, DataEmissao, DataEntradaSaida, TipoEntradaSaida, NaturezaOperacao, CFOP, IESubst, CnpjCpf, RazaoSocial, Endereco, Nro, Bairro, Complemento, Cidade, UF, CEP, IE, BaseICMS, ValorICMS, BaseICMSSubs, ValorICMSSubs, TotalProduto, ValorFrete, ValorSeguro, ValorOutras, Desconto, TotalIPI, ValorTotal, TotalServicos, ValorISS, FretePorConta, Transportador, EnderecoTransp, CidadeTransp, UFTransp, CGCTransp, IETransp, PlacaTransp, UFPlaca, QtdeVolume, MarcaVolume, EspecieVolume, NumeroVolume, PesoLiquido, PesoBruto, ObsFisco, ObsContribuinte, ChaveAcessoNFE, Sequencial, CodigoProduto, Descricao, CST, CFOPItem, Unidade, Qtde, ValUni, ValTot, BaseCalculoICMSItem, ValorICMSItem, ValorIPI, ICMS, IPI, DataEntrada, DataSaida, ChaveAcessoNFEMascara, TipoRegistro, CodigoBarra, NCM, Telefone, Faturas, LogoEmpresa, CodigoBarraFS, ChaveAcessoFSMascara, infAdProd, TamanhoFonte, EmitenteInscricaoMunicipal, EmitenteNome, CanhotoRecebemos, EmitenteLinha1, EmitenteLinha2, EmitenteLinha3, CaixaEntrada, EmitenteIE, ANTTPlaca}
            rowRelDANFE2Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowRelDANFE2Row)
            Return rowRelDANFE2Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RelDANFE2DataTable = CType(MyBase.Clone,RelDANFE2DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RelDANFE2DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnestacao = MyBase.Columns("estacao")
            Me.columnSerie = MyBase.Columns("Serie")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnDataEntradaSaida = MyBase.Columns("DataEntradaSaida")
            Me.columnTipoEntradaSaida = MyBase.Columns("TipoEntradaSaida")
            Me.columnNaturezaOperacao = MyBase.Columns("NaturezaOperacao")
            Me.columnCFOP = MyBase.Columns("CFOP")
            Me.columnIESubst = MyBase.Columns("IESubst")
            Me.columnCnpjCpf = MyBase.Columns("CnpjCpf")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnEndereco = MyBase.Columns("Endereco")
            Me.columnNro = MyBase.Columns("Nro")
            Me.columnBairro = MyBase.Columns("Bairro")
            Me.columnComplemento = MyBase.Columns("Complemento")
            Me.columnCidade = MyBase.Columns("Cidade")
            Me.columnUF = MyBase.Columns("UF")
            Me.columnCEP = MyBase.Columns("CEP")
            Me.columnIE = MyBase.Columns("IE")
            Me.columnBaseICMS = MyBase.Columns("BaseICMS")
            Me.columnValorICMS = MyBase.Columns("ValorICMS")
            Me.columnBaseICMSSubs = MyBase.Columns("BaseICMSSubs")
            Me.columnValorICMSSubs = MyBase.Columns("ValorICMSSubs")
            Me.columnTotalProduto = MyBase.Columns("TotalProduto")
            Me.columnValorFrete = MyBase.Columns("ValorFrete")
            Me.columnValorSeguro = MyBase.Columns("ValorSeguro")
            Me.columnValorOutras = MyBase.Columns("ValorOutras")
            Me.columnDesconto = MyBase.Columns("Desconto")
            Me.columnTotalIPI = MyBase.Columns("TotalIPI")
            Me.columnValorTotal = MyBase.Columns("ValorTotal")
            Me.columnTotalServicos = MyBase.Columns("TotalServicos")
            Me.columnValorISS = MyBase.Columns("ValorISS")
            Me.columnFretePorConta = MyBase.Columns("FretePorConta")
            Me.columnTransportador = MyBase.Columns("Transportador")
            Me.columnEnderecoTransp = MyBase.Columns("EnderecoTransp")
            Me.columnCidadeTransp = MyBase.Columns("CidadeTransp")
            Me.columnUFTransp = MyBase.Columns("UFTransp")
            Me.columnCGCTransp = MyBase.Columns("CGCTransp")
            Me.columnIETransp = MyBase.Columns("IETransp")
            Me.columnPlacaTransp = MyBase.Columns("PlacaTransp")
            Me.columnUFPlaca = MyBase.Columns("UFPlaca")
            Me.columnQtdeVolume = MyBase.Columns("QtdeVolume")
            Me.columnMarcaVolume = MyBase.Columns("MarcaVolume")
            Me.columnEspecieVolume = MyBase.Columns("EspecieVolume")
            Me.columnNumeroVolume = MyBase.Columns("NumeroVolume")
            Me.columnPesoLiquido = MyBase.Columns("PesoLiquido")
            Me.columnPesoBruto = MyBase.Columns("PesoBruto")
            Me.columnObsFisco = MyBase.Columns("ObsFisco")
            Me.columnObsContribuinte = MyBase.Columns("ObsContribuinte")
            Me.columnChaveAcessoNFE = MyBase.Columns("ChaveAcessoNFE")
            Me.columnSequencial = MyBase.Columns("Sequencial")
            Me.columnCodigoProduto = MyBase.Columns("CodigoProduto")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnCST = MyBase.Columns("CST")
            Me.columnCFOPItem = MyBase.Columns("CFOPItem")
            Me.columnUnidade = MyBase.Columns("Unidade")
            Me.columnQtde = MyBase.Columns("Qtde")
            Me.columnValUni = MyBase.Columns("ValUni")
            Me.columnValTot = MyBase.Columns("ValTot")
            Me.columnBaseCalculoICMSItem = MyBase.Columns("BaseCalculoICMSItem")
            Me.columnValorICMSItem = MyBase.Columns("ValorICMSItem")
            Me.columnValorIPI = MyBase.Columns("ValorIPI")
            Me.columnICMS = MyBase.Columns("ICMS")
            Me.columnIPI = MyBase.Columns("IPI")
            Me.columnDataEntrada = MyBase.Columns("DataEntrada")
            Me.columnDataSaida = MyBase.Columns("DataSaida")
            Me.columnChaveAcessoNFEMascara = MyBase.Columns("ChaveAcessoNFEMascara")
            Me.columnTipoRegistro = MyBase.Columns("TipoRegistro")
            Me.columnCodigoBarra = MyBase.Columns("CodigoBarra")
            Me.columnNCM = MyBase.Columns("NCM")
            Me.columnTelefone = MyBase.Columns("Telefone")
            Me.columnFaturas = MyBase.Columns("Faturas")
            Me.columnLogoEmpresa = MyBase.Columns("LogoEmpresa")
            Me.columnCodigoBarraFS = MyBase.Columns("CodigoBarraFS")
            Me.columnChaveAcessoFSMascara = MyBase.Columns("ChaveAcessoFSMascara")
            Me.columninfAdProd = MyBase.Columns("infAdProd")
            Me.columnTamanhoFonte = MyBase.Columns("TamanhoFonte")
            Me.columnEmitenteInscricaoMunicipal = MyBase.Columns("EmitenteInscricaoMunicipal")
            Me.columnEmitenteNome = MyBase.Columns("EmitenteNome")
            Me.columnCanhotoRecebemos = MyBase.Columns("CanhotoRecebemos")
            Me.columnEmitenteLinha1 = MyBase.Columns("EmitenteLinha1")
            Me.columnEmitenteLinha2 = MyBase.Columns("EmitenteLinha2")
            Me.columnEmitenteLinha3 = MyBase.Columns("EmitenteLinha3")
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
            Me.columnEmitenteIE = MyBase.Columns("EmitenteIE")
            Me.columnANTTPlaca = MyBase.Columns("ANTTPlaca")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnestacao = New Global.System.Data.DataColumn("estacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnestacao)
            Me.columnSerie = New Global.System.Data.DataColumn("Serie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerie)
            Me.columnNumero = New Global.System.Data.DataColumn("Numero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero)
            Me.columnDataEmissao = New Global.System.Data.DataColumn("DataEmissao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEmissao)
            Me.columnDataEntradaSaida = New Global.System.Data.DataColumn("DataEntradaSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEntradaSaida)
            Me.columnTipoEntradaSaida = New Global.System.Data.DataColumn("TipoEntradaSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoEntradaSaida)
            Me.columnNaturezaOperacao = New Global.System.Data.DataColumn("NaturezaOperacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNaturezaOperacao)
            Me.columnCFOP = New Global.System.Data.DataColumn("CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOP)
            Me.columnIESubst = New Global.System.Data.DataColumn("IESubst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIESubst)
            Me.columnCnpjCpf = New Global.System.Data.DataColumn("CnpjCpf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCnpjCpf)
            Me.columnRazaoSocial = New Global.System.Data.DataColumn("RazaoSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocial)
            Me.columnEndereco = New Global.System.Data.DataColumn("Endereco", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEndereco)
            Me.columnNro = New Global.System.Data.DataColumn("Nro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNro)
            Me.columnBairro = New Global.System.Data.DataColumn("Bairro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBairro)
            Me.columnComplemento = New Global.System.Data.DataColumn("Complemento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComplemento)
            Me.columnCidade = New Global.System.Data.DataColumn("Cidade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCidade)
            Me.columnUF = New Global.System.Data.DataColumn("UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUF)
            Me.columnCEP = New Global.System.Data.DataColumn("CEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCEP)
            Me.columnIE = New Global.System.Data.DataColumn("IE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIE)
            Me.columnBaseICMS = New Global.System.Data.DataColumn("BaseICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseICMS)
            Me.columnValorICMS = New Global.System.Data.DataColumn("ValorICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMS)
            Me.columnBaseICMSSubs = New Global.System.Data.DataColumn("BaseICMSSubs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseICMSSubs)
            Me.columnValorICMSSubs = New Global.System.Data.DataColumn("ValorICMSSubs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMSSubs)
            Me.columnTotalProduto = New Global.System.Data.DataColumn("TotalProduto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalProduto)
            Me.columnValorFrete = New Global.System.Data.DataColumn("ValorFrete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorFrete)
            Me.columnValorSeguro = New Global.System.Data.DataColumn("ValorSeguro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorSeguro)
            Me.columnValorOutras = New Global.System.Data.DataColumn("ValorOutras", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorOutras)
            Me.columnDesconto = New Global.System.Data.DataColumn("Desconto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesconto)
            Me.columnTotalIPI = New Global.System.Data.DataColumn("TotalIPI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalIPI)
            Me.columnValorTotal = New Global.System.Data.DataColumn("ValorTotal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorTotal)
            Me.columnTotalServicos = New Global.System.Data.DataColumn("TotalServicos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalServicos)
            Me.columnValorISS = New Global.System.Data.DataColumn("ValorISS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorISS)
            Me.columnFretePorConta = New Global.System.Data.DataColumn("FretePorConta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFretePorConta)
            Me.columnTransportador = New Global.System.Data.DataColumn("Transportador", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransportador)
            Me.columnEnderecoTransp = New Global.System.Data.DataColumn("EnderecoTransp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnderecoTransp)
            Me.columnCidadeTransp = New Global.System.Data.DataColumn("CidadeTransp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCidadeTransp)
            Me.columnUFTransp = New Global.System.Data.DataColumn("UFTransp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUFTransp)
            Me.columnCGCTransp = New Global.System.Data.DataColumn("CGCTransp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCGCTransp)
            Me.columnIETransp = New Global.System.Data.DataColumn("IETransp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIETransp)
            Me.columnPlacaTransp = New Global.System.Data.DataColumn("PlacaTransp", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlacaTransp)
            Me.columnUFPlaca = New Global.System.Data.DataColumn("UFPlaca", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUFPlaca)
            Me.columnQtdeVolume = New Global.System.Data.DataColumn("QtdeVolume", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQtdeVolume)
            Me.columnMarcaVolume = New Global.System.Data.DataColumn("MarcaVolume", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarcaVolume)
            Me.columnEspecieVolume = New Global.System.Data.DataColumn("EspecieVolume", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEspecieVolume)
            Me.columnNumeroVolume = New Global.System.Data.DataColumn("NumeroVolume", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroVolume)
            Me.columnPesoLiquido = New Global.System.Data.DataColumn("PesoLiquido", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPesoLiquido)
            Me.columnPesoBruto = New Global.System.Data.DataColumn("PesoBruto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPesoBruto)
            Me.columnObsFisco = New Global.System.Data.DataColumn("ObsFisco", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObsFisco)
            Me.columnObsContribuinte = New Global.System.Data.DataColumn("ObsContribuinte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObsContribuinte)
            Me.columnChaveAcessoNFE = New Global.System.Data.DataColumn("ChaveAcessoNFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChaveAcessoNFE)
            Me.columnSequencial = New Global.System.Data.DataColumn("Sequencial", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSequencial)
            Me.columnCodigoProduto = New Global.System.Data.DataColumn("CodigoProduto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoProduto)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnCST = New Global.System.Data.DataColumn("CST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST)
            Me.columnCFOPItem = New Global.System.Data.DataColumn("CFOPItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOPItem)
            Me.columnUnidade = New Global.System.Data.DataColumn("Unidade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUnidade)
            Me.columnQtde = New Global.System.Data.DataColumn("Qtde", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQtde)
            Me.columnValUni = New Global.System.Data.DataColumn("ValUni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValUni)
            Me.columnValTot = New Global.System.Data.DataColumn("ValTot", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValTot)
            Me.columnBaseCalculoICMSItem = New Global.System.Data.DataColumn("BaseCalculoICMSItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseCalculoICMSItem)
            Me.columnValorICMSItem = New Global.System.Data.DataColumn("ValorICMSItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMSItem)
            Me.columnValorIPI = New Global.System.Data.DataColumn("ValorIPI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorIPI)
            Me.columnICMS = New Global.System.Data.DataColumn("ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICMS)
            Me.columnIPI = New Global.System.Data.DataColumn("IPI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIPI)
            Me.columnDataEntrada = New Global.System.Data.DataColumn("DataEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEntrada)
            Me.columnDataSaida = New Global.System.Data.DataColumn("DataSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataSaida)
            Me.columnChaveAcessoNFEMascara = New Global.System.Data.DataColumn("ChaveAcessoNFEMascara", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChaveAcessoNFEMascara)
            Me.columnTipoRegistro = New Global.System.Data.DataColumn("TipoRegistro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoRegistro)
            Me.columnCodigoBarra = New Global.System.Data.DataColumn("CodigoBarra", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoBarra)
            Me.columnNCM = New Global.System.Data.DataColumn("NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNCM)
            Me.columnTelefone = New Global.System.Data.DataColumn("Telefone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelefone)
            Me.columnFaturas = New Global.System.Data.DataColumn("Faturas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFaturas)
            Me.columnLogoEmpresa = New Global.System.Data.DataColumn("LogoEmpresa", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogoEmpresa)
            Me.columnCodigoBarraFS = New Global.System.Data.DataColumn("CodigoBarraFS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoBarraFS)
            Me.columnChaveAcessoFSMascara = New Global.System.Data.DataColumn("ChaveAcessoFSMascara", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChaveAcessoFSMascara)
            Me.columninfAdProd = New Global.System.Data.DataColumn("infAdProd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninfAdProd)
            Me.columnTamanhoFonte = New Global.System.Data.DataColumn("TamanhoFonte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTamanhoFonte)
            Me.columnEmitenteInscricaoMunicipal = New Global.System.Data.DataColumn("EmitenteInscricaoMunicipal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmitenteInscricaoMunicipal)
            Me.columnEmitenteNome = New Global.System.Data.DataColumn("EmitenteNome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmitenteNome)
            Me.columnCanhotoRecebemos = New Global.System.Data.DataColumn("CanhotoRecebemos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCanhotoRecebemos)
            Me.columnEmitenteLinha1 = New Global.System.Data.DataColumn("EmitenteLinha1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmitenteLinha1)
            Me.columnEmitenteLinha2 = New Global.System.Data.DataColumn("EmitenteLinha2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmitenteLinha2)
            Me.columnEmitenteLinha3 = New Global.System.Data.DataColumn("EmitenteLinha3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmitenteLinha3)
            Me.columnCaixaEntrada = New Global.System.Data.DataColumn("CaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaixaEntrada)
            Me.columnEmitenteIE = New Global.System.Data.DataColumn("EmitenteIE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmitenteIE)
            Me.columnANTTPlaca = New Global.System.Data.DataColumn("ANTTPlaca", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnANTTPlaca)
            Me.columnestacao.MaxLength = 30
            Me.columnSerie.Caption = "Identificacao"
            Me.columnSerie.MaxLength = 14
            Me.columnNumero.Caption = "Nome"
            Me.columnNumero.MaxLength = 40
            Me.columnDataEmissao.Caption = "d1"
            Me.columnDataEntradaSaida.Caption = "d2"
            Me.columnTipoEntradaSaida.Caption = "d3"
            Me.columnNaturezaOperacao.Caption = "d4"
            Me.columnCFOP.Caption = "d5"
            Me.columnIESubst.Caption = "d6"
            Me.columnCnpjCpf.Caption = "d7"
            Me.columnRazaoSocial.Caption = "d8"
            Me.columnEndereco.Caption = "d9"
            Me.columnNro.Caption = "d10"
            Me.columnBairro.Caption = "d11"
            Me.columnComplemento.Caption = "d12"
            Me.columnCidade.Caption = "d13"
            Me.columnUF.Caption = "d14"
            Me.columnCEP.Caption = "d15"
            Me.columnIE.Caption = "d16"
            Me.columnBaseICMS.Caption = "d17"
            Me.columnValorICMS.Caption = "d18"
            Me.columnBaseICMSSubs.Caption = "d19"
            Me.columnValorICMSSubs.Caption = "d20"
            Me.columnTotalProduto.Caption = "d21"
            Me.columnValorFrete.Caption = "d22"
            Me.columnValorSeguro.Caption = "d23"
            Me.columnValorOutras.Caption = "d24"
            Me.columnDesconto.Caption = "d25"
            Me.columnTotalIPI.Caption = "d26"
            Me.columnValorTotal.Caption = "d27"
            Me.columnTotalServicos.Caption = "d28"
            Me.columnValorISS.Caption = "d30"
            Me.columnFretePorConta.Caption = "d31"
            Me.ExtendedProperties.Add("Generator_TablePropName", "_RelDANFE2")
            Me.ExtendedProperties.Add("Generator_UserTableName", "RelDANFE2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRelDANFE2Row() As RelDANFE2Row
            Return CType(Me.NewRow,RelDANFE2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RelDANFE2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RelDANFE2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RelDANFE2RowChanged(Me, New RelDANFE2RowChangeEvent(CType(e.Row,RelDANFE2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RelDANFE2RowChanging(Me, New RelDANFE2RowChangeEvent(CType(e.Row,RelDANFE2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RelDANFE2RowDeleted(Me, New RelDANFE2RowChangeEvent(CType(e.Row,RelDANFE2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RelDANFE2RowDeleting(Me, New RelDANFE2RowChangeEvent(CType(e.Row,RelDANFE2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRelDANFE2Row(ByVal row As RelDANFE2Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As RelDANFE2 = New RelDANFE2()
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
            attribute2.FixedValue = "RelDANFE2DataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class RelDANFE2Row
        Inherits Global.System.Data.DataRow
        
        Private tableRelDANFE2 As RelDANFE2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelDANFE2 = CType(Me.Table,RelDANFE2DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property estacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.estacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'estacao' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.estacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.SerieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serie' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.SerieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEntradaSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.DataEntradaSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEntradaSaida' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.DataEntradaSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoEntradaSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.TipoEntradaSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoEntradaSaida' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.TipoEntradaSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NaturezaOperacao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.NaturezaOperacaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NaturezaOperacao' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.NaturezaOperacaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IESubst() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.IESubstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IESubst' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.IESubstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CnpjCpf() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CnpjCpfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CnpjCpf' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CnpjCpfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Endereco() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EnderecoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Endereco' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EnderecoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nro() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.NroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nro' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.NroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bairro() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.BairroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bairro' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.BairroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Complemento() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ComplementoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Complemento' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ComplementoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cidade() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CidadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cidade' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CidadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CEP' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.IEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IE' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.IEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.BaseICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseICMS' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.BaseICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMS' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseICMSSubs() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.BaseICMSSubsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseICMSSubs' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.BaseICMSSubsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMSSubs() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorICMSSubsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMSSubs' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorICMSSubsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalProduto() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.TotalProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalProduto' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.TotalProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorFrete() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorFreteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorFrete' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorFreteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorSeguro() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorSeguroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorSeguro' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorSeguroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorOutras() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorOutrasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorOutras' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorOutrasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Desconto() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.DescontoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Desconto' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.DescontoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalIPI() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.TotalIPIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalIPI' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.TotalIPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorTotal() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorTotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorTotal' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalServicos() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.TotalServicosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalServicos' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.TotalServicosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorISS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorISSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorISS' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorISSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FretePorConta() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.FretePorContaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FretePorConta' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.FretePorContaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Transportador() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.TransportadorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Transportador' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.TransportadorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnderecoTransp() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EnderecoTranspColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnderecoTransp' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EnderecoTranspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CidadeTransp() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CidadeTranspColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CidadeTransp' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CidadeTranspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UFTransp() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.UFTranspColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UFTransp' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.UFTranspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CGCTransp() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CGCTranspColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CGCTransp' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CGCTranspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IETransp() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.IETranspColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IETransp' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.IETranspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlacaTransp() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.PlacaTranspColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlacaTransp' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.PlacaTranspColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UFPlaca() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.UFPlacaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UFPlaca' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.UFPlacaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QtdeVolume() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.QtdeVolumeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QtdeVolume' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.QtdeVolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MarcaVolume() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.MarcaVolumeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarcaVolume' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.MarcaVolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EspecieVolume() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EspecieVolumeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EspecieVolume' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EspecieVolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroVolume() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.NumeroVolumeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroVolume' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.NumeroVolumeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PesoLiquido() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.PesoLiquidoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PesoLiquido' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.PesoLiquidoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PesoBruto() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.PesoBrutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PesoBruto' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.PesoBrutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ObsFisco() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ObsFiscoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObsFisco' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ObsFiscoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ObsContribuinte() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ObsContribuinteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ObsContribuinte' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ObsContribuinteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChaveAcessoNFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ChaveAcessoNFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChaveAcessoNFE' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ChaveAcessoNFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sequencial() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.SequencialColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sequencial' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.SequencialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoProduto() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CodigoProdutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoProduto' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CodigoProdutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.DescricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descricao' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.DescricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CST() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CST' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOPItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CFOPItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOPItem' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CFOPItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Unidade() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.UnidadeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Unidade' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.UnidadeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qtde() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.QtdeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qtde' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.QtdeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValUni() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValUniColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValUni' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValUniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValTot() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValTotColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValTot' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValTotColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BaseCalculoICMSItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.BaseCalculoICMSItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BaseCalculoICMSItem' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.BaseCalculoICMSItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorICMSItem() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorICMSItemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorICMSItem' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorICMSItemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorIPI() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ValorIPIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorIPI' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ValorIPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ICMS' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IPI() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.IPIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IPI' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.DataEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEntrada' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.DataEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataSaida() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.DataSaidaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataSaida' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.DataSaidaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChaveAcessoNFEMascara() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ChaveAcessoNFEMascaraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChaveAcessoNFEMascara' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ChaveAcessoNFEMascaraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TipoRegistro() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.TipoRegistroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TipoRegistro' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.TipoRegistroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoBarra() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CodigoBarraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoBarra' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CodigoBarraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NCM() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.NCMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NCM' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.NCMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Telefone() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.TelefoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Telefone' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.TelefoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Faturas() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.FaturasColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Faturas' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.FaturasColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LogoEmpresa() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.LogoEmpresaColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LogoEmpresa' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.LogoEmpresaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CodigoBarraFS() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CodigoBarraFSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CodigoBarraFS' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CodigoBarraFSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChaveAcessoFSMascara() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ChaveAcessoFSMascaraColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChaveAcessoFSMascara' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ChaveAcessoFSMascaraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property infAdProd() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.infAdProdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'infAdProd' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.infAdProdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TamanhoFonte() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.TamanhoFonteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TamanhoFonte' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.TamanhoFonteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmitenteInscricaoMunicipal() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EmitenteInscricaoMunicipalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmitenteInscricaoMunicipal' in table 'RelDANFE2' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EmitenteInscricaoMunicipalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmitenteNome() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EmitenteNomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmitenteNome' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EmitenteNomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CanhotoRecebemos() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CanhotoRecebemosColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CanhotoRecebemos' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CanhotoRecebemosColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmitenteLinha1() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EmitenteLinha1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmitenteLinha1' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EmitenteLinha1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmitenteLinha2() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EmitenteLinha2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmitenteLinha2' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EmitenteLinha2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmitenteLinha3() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EmitenteLinha3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmitenteLinha3' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EmitenteLinha3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaixaEntrada() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.CaixaEntradaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaixaEntrada' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.CaixaEntradaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmitenteIE() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.EmitenteIEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmitenteIE' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.EmitenteIEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ANTTPlaca() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelDANFE2.ANTTPlacaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ANTTPlaca' in table 'RelDANFE2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelDANFE2.ANTTPlacaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsestacaoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.estacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetestacaoNull()
            Me(Me.tableRelDANFE2.estacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSerieNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.SerieColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSerieNull()
            Me(Me.tableRelDANFE2.SerieColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.NumeroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroNull()
            Me(Me.tableRelDANFE2.NumeroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEmissaoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.DataEmissaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEmissaoNull()
            Me(Me.tableRelDANFE2.DataEmissaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEntradaSaidaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.DataEntradaSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEntradaSaidaNull()
            Me(Me.tableRelDANFE2.DataEntradaSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoEntradaSaidaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.TipoEntradaSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoEntradaSaidaNull()
            Me(Me.tableRelDANFE2.TipoEntradaSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNaturezaOperacaoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.NaturezaOperacaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNaturezaOperacaoNull()
            Me(Me.tableRelDANFE2.NaturezaOperacaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableRelDANFE2.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIESubstNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.IESubstColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIESubstNull()
            Me(Me.tableRelDANFE2.IESubstColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCnpjCpfNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CnpjCpfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCnpjCpfNull()
            Me(Me.tableRelDANFE2.CnpjCpfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRazaoSocialNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.RazaoSocialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRazaoSocialNull()
            Me(Me.tableRelDANFE2.RazaoSocialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnderecoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EnderecoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnderecoNull()
            Me(Me.tableRelDANFE2.EnderecoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNroNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.NroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNroNull()
            Me(Me.tableRelDANFE2.NroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBairroNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.BairroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBairroNull()
            Me(Me.tableRelDANFE2.BairroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsComplementoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ComplementoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetComplementoNull()
            Me(Me.tableRelDANFE2.ComplementoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCidadeNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CidadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCidadeNull()
            Me(Me.tableRelDANFE2.CidadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableRelDANFE2.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCEPNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CEPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCEPNull()
            Me(Me.tableRelDANFE2.CEPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIENull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.IEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIENull()
            Me(Me.tableRelDANFE2.IEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseICMSNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.BaseICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseICMSNull()
            Me(Me.tableRelDANFE2.BaseICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSNull()
            Me(Me.tableRelDANFE2.ValorICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseICMSSubsNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.BaseICMSSubsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseICMSSubsNull()
            Me(Me.tableRelDANFE2.BaseICMSSubsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSSubsNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorICMSSubsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSSubsNull()
            Me(Me.tableRelDANFE2.ValorICMSSubsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalProdutoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.TotalProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalProdutoNull()
            Me(Me.tableRelDANFE2.TotalProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorFreteNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorFreteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorFreteNull()
            Me(Me.tableRelDANFE2.ValorFreteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorSeguroNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorSeguroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorSeguroNull()
            Me(Me.tableRelDANFE2.ValorSeguroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorOutrasNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorOutrasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorOutrasNull()
            Me(Me.tableRelDANFE2.ValorOutrasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescontoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.DescontoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescontoNull()
            Me(Me.tableRelDANFE2.DescontoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalIPINull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.TotalIPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalIPINull()
            Me(Me.tableRelDANFE2.TotalIPIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorTotalNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorTotalNull()
            Me(Me.tableRelDANFE2.ValorTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalServicosNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.TotalServicosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalServicosNull()
            Me(Me.tableRelDANFE2.TotalServicosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorISSNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorISSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorISSNull()
            Me(Me.tableRelDANFE2.ValorISSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFretePorContaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.FretePorContaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFretePorContaNull()
            Me(Me.tableRelDANFE2.FretePorContaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransportadorNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.TransportadorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransportadorNull()
            Me(Me.tableRelDANFE2.TransportadorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnderecoTranspNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EnderecoTranspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnderecoTranspNull()
            Me(Me.tableRelDANFE2.EnderecoTranspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCidadeTranspNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CidadeTranspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCidadeTranspNull()
            Me(Me.tableRelDANFE2.CidadeTranspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFTranspNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.UFTranspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFTranspNull()
            Me(Me.tableRelDANFE2.UFTranspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCGCTranspNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CGCTranspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCGCTranspNull()
            Me(Me.tableRelDANFE2.CGCTranspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIETranspNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.IETranspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIETranspNull()
            Me(Me.tableRelDANFE2.IETranspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlacaTranspNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.PlacaTranspColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlacaTranspNull()
            Me(Me.tableRelDANFE2.PlacaTranspColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFPlacaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.UFPlacaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFPlacaNull()
            Me(Me.tableRelDANFE2.UFPlacaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtdeVolumeNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.QtdeVolumeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtdeVolumeNull()
            Me(Me.tableRelDANFE2.QtdeVolumeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMarcaVolumeNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.MarcaVolumeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMarcaVolumeNull()
            Me(Me.tableRelDANFE2.MarcaVolumeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEspecieVolumeNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EspecieVolumeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEspecieVolumeNull()
            Me(Me.tableRelDANFE2.EspecieVolumeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumeroVolumeNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.NumeroVolumeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumeroVolumeNull()
            Me(Me.tableRelDANFE2.NumeroVolumeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPesoLiquidoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.PesoLiquidoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPesoLiquidoNull()
            Me(Me.tableRelDANFE2.PesoLiquidoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPesoBrutoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.PesoBrutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPesoBrutoNull()
            Me(Me.tableRelDANFE2.PesoBrutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsObsFiscoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ObsFiscoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetObsFiscoNull()
            Me(Me.tableRelDANFE2.ObsFiscoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsObsContribuinteNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ObsContribuinteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetObsContribuinteNull()
            Me(Me.tableRelDANFE2.ObsContribuinteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChaveAcessoNFENull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ChaveAcessoNFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveAcessoNFENull()
            Me(Me.tableRelDANFE2.ChaveAcessoNFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSequencialNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.SequencialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSequencialNull()
            Me(Me.tableRelDANFE2.SequencialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoProdutoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CodigoProdutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoProdutoNull()
            Me(Me.tableRelDANFE2.CodigoProdutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescricaoNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.DescricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescricaoNull()
            Me(Me.tableRelDANFE2.DescricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCSTNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCSTNull()
            Me(Me.tableRelDANFE2.CSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPItemNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CFOPItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPItemNull()
            Me(Me.tableRelDANFE2.CFOPItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnidadeNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.UnidadeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnidadeNull()
            Me(Me.tableRelDANFE2.UnidadeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtdeNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.QtdeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtdeNull()
            Me(Me.tableRelDANFE2.QtdeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValUniNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValUniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValUniNull()
            Me(Me.tableRelDANFE2.ValUniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValTotNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValTotColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValTotNull()
            Me(Me.tableRelDANFE2.ValTotColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBaseCalculoICMSItemNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.BaseCalculoICMSItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBaseCalculoICMSItemNull()
            Me(Me.tableRelDANFE2.BaseCalculoICMSItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorICMSItemNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorICMSItemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorICMSItemNull()
            Me(Me.tableRelDANFE2.ValorICMSItemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValorIPINull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ValorIPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValorIPINull()
            Me(Me.tableRelDANFE2.ValorIPIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsICMSNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetICMSNull()
            Me(Me.tableRelDANFE2.ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIPINull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.IPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIPINull()
            Me(Me.tableRelDANFE2.IPIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataEntradaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.DataEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataEntradaNull()
            Me(Me.tableRelDANFE2.DataEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataSaidaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.DataSaidaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataSaidaNull()
            Me(Me.tableRelDANFE2.DataSaidaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChaveAcessoNFEMascaraNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ChaveAcessoNFEMascaraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveAcessoNFEMascaraNull()
            Me(Me.tableRelDANFE2.ChaveAcessoNFEMascaraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTipoRegistroNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.TipoRegistroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTipoRegistroNull()
            Me(Me.tableRelDANFE2.TipoRegistroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoBarraNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CodigoBarraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoBarraNull()
            Me(Me.tableRelDANFE2.CodigoBarraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNCMNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.NCMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNCMNull()
            Me(Me.tableRelDANFE2.NCMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTelefoneNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.TelefoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTelefoneNull()
            Me(Me.tableRelDANFE2.TelefoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFaturasNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.FaturasColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFaturasNull()
            Me(Me.tableRelDANFE2.FaturasColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogoEmpresaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.LogoEmpresaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogoEmpresaNull()
            Me(Me.tableRelDANFE2.LogoEmpresaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCodigoBarraFSNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CodigoBarraFSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCodigoBarraFSNull()
            Me(Me.tableRelDANFE2.CodigoBarraFSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChaveAcessoFSMascaraNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ChaveAcessoFSMascaraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChaveAcessoFSMascaraNull()
            Me(Me.tableRelDANFE2.ChaveAcessoFSMascaraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinfAdProdNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.infAdProdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinfAdProdNull()
            Me(Me.tableRelDANFE2.infAdProdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTamanhoFonteNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.TamanhoFonteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTamanhoFonteNull()
            Me(Me.tableRelDANFE2.TamanhoFonteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmitenteInscricaoMunicipalNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EmitenteInscricaoMunicipalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmitenteInscricaoMunicipalNull()
            Me(Me.tableRelDANFE2.EmitenteInscricaoMunicipalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmitenteNomeNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EmitenteNomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmitenteNomeNull()
            Me(Me.tableRelDANFE2.EmitenteNomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCanhotoRecebemosNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CanhotoRecebemosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCanhotoRecebemosNull()
            Me(Me.tableRelDANFE2.CanhotoRecebemosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmitenteLinha1Null() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EmitenteLinha1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmitenteLinha1Null()
            Me(Me.tableRelDANFE2.EmitenteLinha1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmitenteLinha2Null() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EmitenteLinha2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmitenteLinha2Null()
            Me(Me.tableRelDANFE2.EmitenteLinha2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmitenteLinha3Null() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EmitenteLinha3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmitenteLinha3Null()
            Me(Me.tableRelDANFE2.EmitenteLinha3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaixaEntradaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.CaixaEntradaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaixaEntradaNull()
            Me(Me.tableRelDANFE2.CaixaEntradaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmitenteIENull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.EmitenteIEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmitenteIENull()
            Me(Me.tableRelDANFE2.EmitenteIEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsANTTPlacaNull() As Boolean
            Return Me.IsNull(Me.tableRelDANFE2.ANTTPlacaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetANTTPlacaNull()
            Me(Me.tableRelDANFE2.ANTTPlacaColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RelDANFE2RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RelDANFE2Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RelDANFE2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RelDANFE2Row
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
