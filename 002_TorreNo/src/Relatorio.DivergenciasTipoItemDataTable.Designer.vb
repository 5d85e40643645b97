Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class REINFGeralR2010DataTable
        Inherits Global.System.Data.TypedTableBase(Of REINFGeralR2010Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddREINFGeralR2010Row( _
                    ByVal ID As String,  _
                    ByVal nrInsc As String,  _
                    ByVal cnpjPrestador As String,  _
                    ByVal vlrTotalBruto As Decimal,  _
                    ByVal VlrTotalBaseRet As Decimal,  _
                    ByVal vlrTotalRetPrinc As Decimal,  _
                    ByVal vlrTotalRetAdic As Decimal,  _
                    ByVal vlrTotalNRetPrinc As Decimal,  _
                    ByVal vlrTotalNRetAdic As Decimal,  _
                    ByVal NumDocto As String,  _
                    ByVal serie As String,  _
                    ByVal dtEmissaoNF As String,  _
                    ByVal vlrBruto As Decimal,  _
                    ByVal tpServico As String,  _
                    ByVal vlrBaseRet As Decimal,  _
                    ByVal vlrRetencao As Decimal,  _
                    ByVal VlrRetSub As Decimal,  _
                    ByVal vlrNRetPrinc As Decimal,  _
                    ByVal NumeroRecibo As String) As REINFGeralR2010Row
            Dim rowREINFGeralR2010Row As REINFGeralR2010Row = CType(Me.NewRow,REINFGeralR2010Row)
            Dim columnValuesArray() As Object = New Object() {ID, nrInsc, cnpjPrestador, vlrTotalBruto, VlrTotalBaseRet, vlrTotalRetPrinc, vlrTotalRetAdic, vlrTotalNRetPrinc, vlrTotalNRetAdic, NumDocto, serie, dtEmissaoNF, vlrBruto, tpServico, vlrBaseRet, vlrRetencao, VlrRetSub, vlrNRetPrinc, NumeroRecibo}
            rowREINFGeralR2010Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowREINFGeralR2010Row)
            Return rowREINFGeralR2010Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As REINFGeralR2010DataTable = CType(MyBase.Clone,REINFGeralR2010DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New REINFGeralR2010DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnnrInsc = MyBase.Columns("nrInsc")
            Me.columncnpjPrestador = MyBase.Columns("cnpjPrestador")
            Me.columnvlrTotalBruto = MyBase.Columns("vlrTotalBruto")
            Me.columnVlrTotalBaseRet = MyBase.Columns("vlrTotalBaseRet")
            Me.columnvlrTotalRetPrinc = MyBase.Columns("vlrTotalRetPrinc")
            Me.columnvlrTotalRetAdic = MyBase.Columns("vlrTotalRetAdic")
            Me.columnvlrTotalNRetPrinc = MyBase.Columns("vlrTotalNRetPrinc")
            Me.columnvlrTotalNRetAdic = MyBase.Columns("vlrTotalNRetAdic")
            Me.columnNumDocto = MyBase.Columns("NumDocto")
            Me.columnserie = MyBase.Columns("serie")
            Me.columndtEmissaoNF = MyBase.Columns("dtEmissaoNF")
            Me.columnvlrBruto = MyBase.Columns("vlrBruto")
            Me.columntpServico = MyBase.Columns("tpServico")
            Me.columnvlrBaseRet = MyBase.Columns("vlrBaseRet")
            Me.columnvlrRetencao = MyBase.Columns("vlrRetencao")
            Me.columnVlrRetSub = MyBase.Columns("VlrRetSub")
            Me.columnvlrNRetPrinc = MyBase.Columns("vlrNRetPrinc")
            Me.columnNumeroRecibo = MyBase.Columns("NumeroRecibo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnnrInsc = New Global.System.Data.DataColumn("nrInsc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnrInsc)
            Me.columncnpjPrestador = New Global.System.Data.DataColumn("cnpjPrestador", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncnpjPrestador)
            Me.columnvlrTotalBruto = New Global.System.Data.DataColumn("vlrTotalBruto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrTotalBruto)
            Me.columnVlrTotalBaseRet = New Global.System.Data.DataColumn("vlrTotalBaseRet", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.columnVlrTotalBaseRet.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "VlrTotalBaseRet")
            Me.columnVlrTotalBaseRet.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "VlrTotalBaseRetColumn")
            Me.columnVlrTotalBaseRet.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnVlrTotalBaseRet")
            Me.columnVlrTotalBaseRet.ExtendedProperties.Add("Generator_UserColumnName", "vlrTotalBaseRet")
            MyBase.Columns.Add(Me.columnVlrTotalBaseRet)
            Me.columnvlrTotalRetPrinc = New Global.System.Data.DataColumn("vlrTotalRetPrinc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrTotalRetPrinc)
            Me.columnvlrTotalRetAdic = New Global.System.Data.DataColumn("vlrTotalRetAdic", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrTotalRetAdic)
            Me.columnvlrTotalNRetPrinc = New Global.System.Data.DataColumn("vlrTotalNRetPrinc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrTotalNRetPrinc)
            Me.columnvlrTotalNRetAdic = New Global.System.Data.DataColumn("vlrTotalNRetAdic", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrTotalNRetAdic)
            Me.columnNumDocto = New Global.System.Data.DataColumn("NumDocto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumDocto)
            Me.columnserie = New Global.System.Data.DataColumn("serie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnserie)
            Me.columndtEmissaoNF = New Global.System.Data.DataColumn("dtEmissaoNF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndtEmissaoNF)
            Me.columnvlrBruto = New Global.System.Data.DataColumn("vlrBruto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrBruto)
            Me.columntpServico = New Global.System.Data.DataColumn("tpServico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntpServico)
            Me.columnvlrBaseRet = New Global.System.Data.DataColumn("vlrBaseRet", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrBaseRet)
            Me.columnvlrRetencao = New Global.System.Data.DataColumn("vlrRetencao", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrRetencao)
            Me.columnVlrRetSub = New Global.System.Data.DataColumn("VlrRetSub", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVlrRetSub)
            Me.columnvlrNRetPrinc = New Global.System.Data.DataColumn("vlrNRetPrinc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvlrNRetPrinc)
            Me.columnNumeroRecibo = New Global.System.Data.DataColumn("NumeroRecibo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroRecibo)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewREINFGeralR2010Row() As REINFGeralR2010Row
            Return CType(Me.NewRow,REINFGeralR2010Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New REINFGeralR2010Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(REINFGeralR2010Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.REINFGeralR2010RowChangedEvent) Is Nothing) Then
                RaiseEvent REINFGeralR2010RowChanged(Me, New REINFGeralR2010RowChangeEvent(CType(e.Row,REINFGeralR2010Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.REINFGeralR2010RowChangingEvent) Is Nothing) Then
                RaiseEvent REINFGeralR2010RowChanging(Me, New REINFGeralR2010RowChangeEvent(CType(e.Row,REINFGeralR2010Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.REINFGeralR2010RowDeletedEvent) Is Nothing) Then
                RaiseEvent REINFGeralR2010RowDeleted(Me, New REINFGeralR2010RowChangeEvent(CType(e.Row,REINFGeralR2010Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.REINFGeralR2010RowDeletingEvent) Is Nothing) Then
                RaiseEvent REINFGeralR2010RowDeleting(Me, New REINFGeralR2010RowChangeEvent(CType(e.Row,REINFGeralR2010Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveREINFGeralR2010Row(ByVal row As REINFGeralR2010Row)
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
            attribute2.FixedValue = "REINFGeralR2010DataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DivergenciasTipoItemDataTable
        Inherits Global.System.Data.TypedTableBase(Of DivergenciasTipoItemRow)
        
        Private columnProduto As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnTipoItemCadastro As Global.System.Data.DataColumn
        
        Private columnNCM As Global.System.Data.DataColumn
        
        Private columnCNPJCPFEmitente As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnSerie As Global.System.Data.DataColumn
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnTipoItemNota As Global.System.Data.DataColumn
        
        Private columnAtividade As Global.System.Data.DataColumn
        
        Private columnCFOP As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DivergenciasTipoItem"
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
        Public ReadOnly Property ProdutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProduto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TipoItemCadastroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoItemCadastro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CNPJCPFEmitenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCNPJCPFEmitente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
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
        Public ReadOnly Property TipoItemNotaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoItemNota
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AtividadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtividade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOP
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DivergenciasTipoItemRow
            Get
                Return CType(Me.Rows(index),DivergenciasTipoItemRow)
            End Get
        End Property
        
        Public Event DivergenciasTipoItemRowChanging As DivergenciasTipoItemRowChangeEventHandler
        
        Public Event DivergenciasTipoItemRowChanged As DivergenciasTipoItemRowChangeEventHandler
        
        Public Event DivergenciasTipoItemRowDeleting As DivergenciasTipoItemRowChangeEventHandler
        
        Public Event DivergenciasTipoItemRowDeleted As DivergenciasTipoItemRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDivergenciasTipoItemRow(ByVal row As DivergenciasTipoItemRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDivergenciasTipoItemRow( _
                    ByVal Produto As String,  _
                    ByVal Descricao As String,  _
                    ByVal TipoItemCadastro As String,  _
                    ByVal NCM As String,  _
                    ByVal CNPJCPFEmitente As String,  _
                    ByVal RazaoSocial As String,  _
                    ByVal Serie As String,  _
                    ByVal Numero As String,  _
                    ByVal DataEmissao As String,  _
                    ByVal TipoItemNota As String,  _
                    ByVal Atividade As String,  _
                    ByVal CFOP As String) As DivergenciasTipoItemRow
            Dim rowDivergenciasTipoItemRow As DivergenciasTipoItemRow = CType(Me.NewRow,DivergenciasTipoItemRow)
            Dim columnValuesArray() As Object = New Object() {Produto, Descricao, TipoItemCadastro, NCM, CNPJCPFEmitente, RazaoSocial, Serie, Numero, DataEmissao, TipoItemNota, Atividade, CFOP}
            rowDivergenciasTipoItemRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDivergenciasTipoItemRow)
            Return rowDivergenciasTipoItemRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DivergenciasTipoItemDataTable = CType(MyBase.Clone,DivergenciasTipoItemDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DivergenciasTipoItemDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProduto = MyBase.Columns("Produto")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnTipoItemCadastro = MyBase.Columns("TipoItemCadastro")
            Me.columnNCM = MyBase.Columns("NCM")
            Me.columnCNPJCPFEmitente = MyBase.Columns("CNPJCPFEmitente")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnSerie = MyBase.Columns("Serie")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnTipoItemNota = MyBase.Columns("TipoItemNota")
            Me.columnAtividade = MyBase.Columns("Atividade")
            Me.columnCFOP = MyBase.Columns("CFOP")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProduto = New Global.System.Data.DataColumn("Produto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduto)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnTipoItemCadastro = New Global.System.Data.DataColumn("TipoItemCadastro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoItemCadastro)
            Me.columnNCM = New Global.System.Data.DataColumn("NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNCM)
            Me.columnCNPJCPFEmitente = New Global.System.Data.DataColumn("CNPJCPFEmitente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCNPJCPFEmitente)
            Me.columnRazaoSocial = New Global.System.Data.DataColumn("RazaoSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocial)
            Me.columnSerie = New Global.System.Data.DataColumn("Serie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerie)
            Me.columnNumero = New Global.System.Data.DataColumn("Numero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero)
            Me.columnDataEmissao = New Global.System.Data.DataColumn("DataEmissao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEmissao)
            Me.columnTipoItemNota = New Global.System.Data.DataColumn("TipoItemNota", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoItemNota)
            Me.columnAtividade = New Global.System.Data.DataColumn("Atividade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtividade)
            Me.columnCFOP = New Global.System.Data.DataColumn("CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOP)
            Me.columnTipoItemCadastro.Caption = "NCMCadastro"
            Me.columnNCM.Caption = "CaixaEntrada"
            Me.columnTipoItemNota.Caption = "NCMNota"
            Me.columnCFOP.Caption = "EANTrib"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDivergenciasTipoItemRow() As DivergenciasTipoItemRow
            Return CType(Me.NewRow,DivergenciasTipoItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DivergenciasTipoItemRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DivergenciasTipoItemRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DivergenciasTipoItemRowChangedEvent) Is Nothing) Then
                RaiseEvent DivergenciasTipoItemRowChanged(Me, New DivergenciasTipoItemRowChangeEvent(CType(e.Row,DivergenciasTipoItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DivergenciasTipoItemRowChangingEvent) Is Nothing) Then
                RaiseEvent DivergenciasTipoItemRowChanging(Me, New DivergenciasTipoItemRowChangeEvent(CType(e.Row,DivergenciasTipoItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DivergenciasTipoItemRowDeletedEvent) Is Nothing) Then
                RaiseEvent DivergenciasTipoItemRowDeleted(Me, New DivergenciasTipoItemRowChangeEvent(CType(e.Row,DivergenciasTipoItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DivergenciasTipoItemRowDeletingEvent) Is Nothing) Then
                RaiseEvent DivergenciasTipoItemRowDeleting(Me, New DivergenciasTipoItemRowChangeEvent(CType(e.Row,DivergenciasTipoItemRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDivergenciasTipoItemRow(ByVal row As DivergenciasTipoItemRow)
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
            attribute2.FixedValue = "DivergenciasTipoItemDataTable"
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
    
End Class
