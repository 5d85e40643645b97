Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DivergenciasNCMDataTable
        Inherits Global.System.Data.TypedTableBase(Of DivergenciasNCMRow)
        
        Public Event DivergenciasNCMRowDeleting As DivergenciasNCMRowChangeEventHandler
        
        Public Event DivergenciasNCMRowDeleted As DivergenciasNCMRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDivergenciasNCMRow(ByVal row As DivergenciasNCMRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDivergenciasNCMRow(ByVal Produto As String, ByVal Descricao As String, ByVal NCMCadastro As String, ByVal CaixaEntrada As String, ByVal CNPJCPFEmitente As String, ByVal RazaoSocial As String, ByVal Serie As String, ByVal Numero As String, ByVal DataEmissao As String, ByVal NCMNota As String, ByVal Atividade As String, ByVal EANTrib As String) As DivergenciasNCMRow
            Dim rowDivergenciasNCMRow As DivergenciasNCMRow = CType(Me.NewRow,DivergenciasNCMRow)
            Dim columnValuesArray() As Object = New Object() {Produto, Descricao, NCMCadastro, CaixaEntrada, CNPJCPFEmitente, RazaoSocial, Serie, Numero, DataEmissao, NCMNota, Atividade, EANTrib}
            rowDivergenciasNCMRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDivergenciasNCMRow)
            Return rowDivergenciasNCMRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DivergenciasNCMDataTable = CType(MyBase.Clone,DivergenciasNCMDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DivergenciasNCMDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProduto = MyBase.Columns("Produto")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnNCMCadastro = MyBase.Columns("NCMCadastro")
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
            Me.columnCNPJCPFEmitente = MyBase.Columns("CNPJCPFEmitente")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnSerie = MyBase.Columns("Serie")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnNCMNota = MyBase.Columns("NCMNota")
            Me.columnAtividade = MyBase.Columns("Atividade")
            Me.columnEANTrib = MyBase.Columns("EANTrib")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProduto = New Global.System.Data.DataColumn("Produto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduto)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnNCMCadastro = New Global.System.Data.DataColumn("NCMCadastro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNCMCadastro)
            Me.columnCaixaEntrada = New Global.System.Data.DataColumn("CaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaixaEntrada)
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
            Me.columnNCMNota = New Global.System.Data.DataColumn("NCMNota", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNCMNota)
            Me.columnAtividade = New Global.System.Data.DataColumn("Atividade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtividade)
            Me.columnEANTrib = New Global.System.Data.DataColumn("EANTrib", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEANTrib)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDivergenciasNCMRow() As DivergenciasNCMRow
            Return CType(Me.NewRow,DivergenciasNCMRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DivergenciasNCMRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DivergenciasNCMRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DivergenciasNCMRowChangedEvent) Is Nothing) Then
                RaiseEvent DivergenciasNCMRowChanged(Me, New DivergenciasNCMRowChangeEvent(CType(e.Row,DivergenciasNCMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DivergenciasNCMRowChangingEvent) Is Nothing) Then
                RaiseEvent DivergenciasNCMRowChanging(Me, New DivergenciasNCMRowChangeEvent(CType(e.Row,DivergenciasNCMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DivergenciasNCMRowDeletedEvent) Is Nothing) Then
                RaiseEvent DivergenciasNCMRowDeleted(Me, New DivergenciasNCMRowChangeEvent(CType(e.Row,DivergenciasNCMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DivergenciasNCMRowDeletingEvent) Is Nothing) Then
                RaiseEvent DivergenciasNCMRowDeleting(Me, New DivergenciasNCMRowChangeEvent(CType(e.Row,DivergenciasNCMRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDivergenciasNCMRow(ByVal row As DivergenciasNCMRow)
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
            attribute2.FixedValue = "DivergenciasNCMDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class relatorioDataTable
        Inherits Global.System.Data.TypedTableBase(Of relatorioRow)
        
        Private columnestacao As Global.System.Data.DataColumn
        
        Private columnIdentificacao As Global.System.Data.DataColumn
        
        Private columnNome As Global.System.Data.DataColumn
        
        Private columnd1 As Global.System.Data.DataColumn
        
        Private columnd2 As Global.System.Data.DataColumn
        
        Private columnd3 As Global.System.Data.DataColumn
        
        Private columnd4 As Global.System.Data.DataColumn
        
        Private columnd5 As Global.System.Data.DataColumn
        
        Private columnd6 As Global.System.Data.DataColumn
        
        Private columnd7 As Global.System.Data.DataColumn
        
        Private columnd8 As Global.System.Data.DataColumn
        
        Private columnd9 As Global.System.Data.DataColumn
        
        Private columnd10 As Global.System.Data.DataColumn
        
        Private columnd11 As Global.System.Data.DataColumn
        
        Private columnd12 As Global.System.Data.DataColumn
        
        Private columnd13 As Global.System.Data.DataColumn
        
        Private columnd14 As Global.System.Data.DataColumn
        
        Private columnd15 As Global.System.Data.DataColumn
        
        Private columnd16 As Global.System.Data.DataColumn
        
        Private columnd17 As Global.System.Data.DataColumn
        
        Private columnd18 As Global.System.Data.DataColumn
        
        Private columnd19 As Global.System.Data.DataColumn
        
        Private columnd20 As Global.System.Data.DataColumn
        
        Private columnd21 As Global.System.Data.DataColumn
        
        Private columnd22 As Global.System.Data.DataColumn
        
        Private columnd23 As Global.System.Data.DataColumn
        
        Private columnd24 As Global.System.Data.DataColumn
        
        Private columnd25 As Global.System.Data.DataColumn
        
        Private columnd26 As Global.System.Data.DataColumn
        
        Private columnd27 As Global.System.Data.DataColumn
        
        Private columnd28 As Global.System.Data.DataColumn
        
        Private columnd29 As Global.System.Data.DataColumn
        
        Private columnd30 As Global.System.Data.DataColumn
        
        Private columnd31 As Global.System.Data.DataColumn
        
        Private columndata As Global.System.Data.DataColumn
        
        Private columnNroFabricacao As Global.System.Data.DataColumn
        
        Private columnobs As Global.System.Data.DataColumn
        
        Private columncodigoacesso As Global.System.Data.DataColumn
        
        Private columnemail As Global.System.Data.DataColumn
        
        Private columnfone As Global.System.Data.DataColumn
        
        Private columncontato As Global.System.Data.DataColumn
        
        Private columnECF As Global.System.Data.DataColumn
        
        Private columnNFVC As Global.System.Data.DataColumn
        
        Private columnContaDebito As Global.System.Data.DataColumn
        
        Private columnContaCredito As Global.System.Data.DataColumn
        
        Private columnPastaRFDCli As Global.System.Data.DataColumn
        
        Private columnNotificacao As Global.System.Data.DataColumn
        
        Private columnStatus As Global.System.Data.DataColumn
        
        Private columnmodelo As Global.System.Data.DataColumn
        
        Private columnDataMovimento As Global.System.Data.DataColumn
        
        Private columnDataMovimentoAte As Global.System.Data.DataColumn
        
        Private columnSeqRecepcao As Global.System.Data.DataColumn
        
        Private columnDataHoraRecepcao As Global.System.Data.DataColumn
        
        Private columnMicrocomputador As Global.System.Data.DataColumn
        
        Private columnNomeArquivo As Global.System.Data.DataColumn
        
        Private columnQtdeRegistros As Global.System.Data.DataColumn
        
        Private columnDataHoraGeracao As Global.System.Data.DataColumn
        
        Private columnCaminhoGeracao As Global.System.Data.DataColumn
        
        Private columnUsuarioGeração As Global.System.Data.DataColumn
        
        Private columnobs1 As Global.System.Data.DataColumn
        
        Private columnobs2 As Global.System.Data.DataColumn
        
        Private columnvalor As Global.System.Data.DataColumn
        
        Private columnvalor2 As Global.System.Data.DataColumn
        
        Private columnvalor3 As Global.System.Data.DataColumn
        
        Private columnvalor4 As Global.System.Data.DataColumn
        
        Private columnvaluni As Global.System.Data.DataColumn
        
        Private columnqtde As Global.System.Data.DataColumn
        
        Private columnqtde2 As Global.System.Data.DataColumn
        
        Private columnGTInicial As Global.System.Data.DataColumn
        
        Private columnGTFinal As Global.System.Data.DataColumn
        
        Private columnInicial As Global.System.Data.DataColumn
        
        Private columnFinal As Global.System.Data.DataColumn
        
        Private columnvalor5 As Global.System.Data.DataColumn
        
        Private columnvalor6 As Global.System.Data.DataColumn
        
        Private columnvalor7 As Global.System.Data.DataColumn
        
        Private columnvalor8 As Global.System.Data.DataColumn
        
        Private columnvalor9 As Global.System.Data.DataColumn
        
        Private columnvalor10 As Global.System.Data.DataColumn
        
        Private columnvalor11 As Global.System.Data.DataColumn
        
        Private columnComGrandTotal As Global.System.Data.DataColumn
        
        Private columnCRZ As Global.System.Data.DataColumn
        
        Private columnvalor12 As Global.System.Data.DataColumn
        
        Private columnTotalizador As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "relatorio"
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
        Public ReadOnly Property IdentificacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdentificacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd26
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd27
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd28
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd29
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd30
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property d31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnd31
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndata
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NroFabricacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNroFabricacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codigoacessoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncodigoacesso
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property emailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property foneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property contatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontato
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ECFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NFVCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNFVC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContaDebitoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContaDebito
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContaCreditoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContaCredito
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PastaRFDCliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPastaRFDCli
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotificacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotificacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property modeloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmodelo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataMovimentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataMovimento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataMovimentoAteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataMovimentoAte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeqRecepcaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeqRecepcao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataHoraRecepcaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHoraRecepcao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MicrocomputadorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMicrocomputador
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NomeArquivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomeArquivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QtdeRegistrosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQtdeRegistros
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataHoraGeracaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHoraGeracao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaminhoGeracaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaminhoGeracao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsuarioGeraçãoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsuarioGeração
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valuniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvaluni
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property qtdeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnqtde
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property qtde2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnqtde2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GTInicialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGTInicial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GTFinalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGTFinal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InicialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInicial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FinalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFinal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valor5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor5
            End Get
        End Property
        
    End Class
    
End Class
