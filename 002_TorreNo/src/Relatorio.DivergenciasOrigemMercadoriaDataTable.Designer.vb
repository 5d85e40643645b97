Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class R1400ItensDataTable
        Inherits Global.System.Data.TypedTableBase(Of R1400ItensRow)
        
        Public Event R1400ItensRowChanged As R1400ItensRowChangeEventHandler
        
        Public Event R1400ItensRowDeleting As R1400ItensRowChangeEventHandler
        
        Public Event R1400ItensRowDeleted As R1400ItensRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddR1400ItensRow(ByVal row As R1400ItensRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddR1400ItensRow(ByVal C170_COD_ITEM As String, ByVal NUM_DOC As String, ByVal C170_DESCR_COMPL As String, ByVal C170_CFOP As String, ByVal C170_VL_ITEM As Decimal, ByVal C170_VL_BC_ICMS As Decimal, ByVal C170_ALIQ_ICMS As Decimal, ByVal C170_VL_ICMS As Decimal, ByVal MUN As String, ByVal DescricaoMunicipio As String, ByVal ValorFinalItem As Decimal) As R1400ItensRow
            Dim rowR1400ItensRow As R1400ItensRow = CType(Me.NewRow,R1400ItensRow)
            Dim columnValuesArray() As Object = New Object() {C170_COD_ITEM, NUM_DOC, C170_DESCR_COMPL, C170_CFOP, C170_VL_ITEM, C170_VL_BC_ICMS, C170_ALIQ_ICMS, C170_VL_ICMS, MUN, DescricaoMunicipio, ValorFinalItem}
            rowR1400ItensRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowR1400ItensRow)
            Return rowR1400ItensRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As R1400ItensDataTable = CType(MyBase.Clone,R1400ItensDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New R1400ItensDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnC170_COD_ITEM = MyBase.Columns("C170_COD_ITEM")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnC170_DESCR_COMPL = MyBase.Columns("C170_DESCR_COMPL")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnC170_VL_ITEM = MyBase.Columns("C170_VL_ITEM")
            Me.columnC170_VL_BC_ICMS = MyBase.Columns("C170_VL_BC_ICMS")
            Me.columnC170_ALIQ_ICMS = MyBase.Columns("C170_ALIQ_ICMS")
            Me.columnC170_VL_ICMS = MyBase.Columns("C170_VL_ICMS")
            Me.columnMUN = MyBase.Columns("MUN")
            Me.columnDescricaoMunicipio = MyBase.Columns("DescricaoMunicipio")
            Me.columnValorFinalItem = MyBase.Columns("ValorFinalItem")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnC170_COD_ITEM = New Global.System.Data.DataColumn("C170_COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_COD_ITEM)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnC170_DESCR_COMPL = New Global.System.Data.DataColumn("C170_DESCR_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_DESCR_COMPL)
            Me.columnC170_CFOP = New Global.System.Data.DataColumn("C170_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CFOP)
            Me.columnC170_VL_ITEM = New Global.System.Data.DataColumn("C170_VL_ITEM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ITEM)
            Me.columnC170_VL_BC_ICMS = New Global.System.Data.DataColumn("C170_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_BC_ICMS)
            Me.columnC170_ALIQ_ICMS = New Global.System.Data.DataColumn("C170_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_ICMS)
            Me.columnC170_VL_ICMS = New Global.System.Data.DataColumn("C170_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS)
            Me.columnMUN = New Global.System.Data.DataColumn("MUN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMUN)
            Me.columnDescricaoMunicipio = New Global.System.Data.DataColumn("DescricaoMunicipio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoMunicipio)
            Me.columnValorFinalItem = New Global.System.Data.DataColumn("ValorFinalItem", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorFinalItem)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewR1400ItensRow() As R1400ItensRow
            Return CType(Me.NewRow,R1400ItensRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New R1400ItensRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(R1400ItensRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.R1400ItensRowChangedEvent) Is Nothing) Then
                RaiseEvent R1400ItensRowChanged(Me, New R1400ItensRowChangeEvent(CType(e.Row,R1400ItensRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.R1400ItensRowChangingEvent) Is Nothing) Then
                RaiseEvent R1400ItensRowChanging(Me, New R1400ItensRowChangeEvent(CType(e.Row,R1400ItensRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.R1400ItensRowDeletedEvent) Is Nothing) Then
                RaiseEvent R1400ItensRowDeleted(Me, New R1400ItensRowChangeEvent(CType(e.Row,R1400ItensRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.R1400ItensRowDeletingEvent) Is Nothing) Then
                RaiseEvent R1400ItensRowDeleting(Me, New R1400ItensRowChangeEvent(CType(e.Row,R1400ItensRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveR1400ItensRow(ByVal row As R1400ItensRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
            attribute2.FixedValue = "R1400ItensDataTable"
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
    Partial Public Class DivergenciasOrigemMercadoriaDataTable
        Inherits Global.System.Data.TypedTableBase(Of DivergenciasOrigemMercadoriaRow)
        
        Private columnProduto As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnOrigemMercadoriaCadastro As Global.System.Data.DataColumn
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnCNPJCPFEmitente As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnSerie As Global.System.Data.DataColumn
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnOrigemMercadoriaNota As Global.System.Data.DataColumn
        
        Private columnAtividade As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DivergenciasOrigemMercadoria"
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
        Public ReadOnly Property OrigemMercadoriaCadastroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrigemMercadoriaCadastro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaixaEntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaixaEntrada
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
        Public ReadOnly Property OrigemMercadoriaNotaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrigemMercadoriaNota
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AtividadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtividade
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DivergenciasOrigemMercadoriaRow
            Get
                Return CType(Me.Rows(index),DivergenciasOrigemMercadoriaRow)
            End Get
        End Property
        
        Public Event DivergenciasOrigemMercadoriaRowChanging As DivergenciasOrigemMercadoriaRowChangeEventHandler
        
        Public Event DivergenciasOrigemMercadoriaRowChanged As DivergenciasOrigemMercadoriaRowChangeEventHandler
        
        Public Event DivergenciasOrigemMercadoriaRowDeleting As DivergenciasOrigemMercadoriaRowChangeEventHandler
        
        Public Event DivergenciasOrigemMercadoriaRowDeleted As DivergenciasOrigemMercadoriaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDivergenciasOrigemMercadoriaRow(ByVal row As DivergenciasOrigemMercadoriaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDivergenciasOrigemMercadoriaRow(ByVal Produto As String, ByVal Descricao As String, ByVal OrigemMercadoriaCadastro As String, ByVal CaixaEntrada As String, ByVal CNPJCPFEmitente As String, ByVal RazaoSocial As String, ByVal Serie As String, ByVal Numero As String, ByVal DataEmissao As String, ByVal OrigemMercadoriaNota As String, ByVal Atividade As String) As DivergenciasOrigemMercadoriaRow
            Dim rowDivergenciasOrigemMercadoriaRow As DivergenciasOrigemMercadoriaRow = CType(Me.NewRow,DivergenciasOrigemMercadoriaRow)
            Dim columnValuesArray() As Object = New Object() {Produto, Descricao, OrigemMercadoriaCadastro, CaixaEntrada, CNPJCPFEmitente, RazaoSocial, Serie, Numero, DataEmissao, OrigemMercadoriaNota, Atividade}
            rowDivergenciasOrigemMercadoriaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDivergenciasOrigemMercadoriaRow)
            Return rowDivergenciasOrigemMercadoriaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DivergenciasOrigemMercadoriaDataTable = CType(MyBase.Clone,DivergenciasOrigemMercadoriaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DivergenciasOrigemMercadoriaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProduto = MyBase.Columns("Produto")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnOrigemMercadoriaCadastro = MyBase.Columns("OrigemMercadoriaCadastro")
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
            Me.columnCNPJCPFEmitente = MyBase.Columns("CNPJCPFEmitente")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnSerie = MyBase.Columns("Serie")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnOrigemMercadoriaNota = MyBase.Columns("OrigemMercadoriaNota")
            Me.columnAtividade = MyBase.Columns("Atividade")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProduto = New Global.System.Data.DataColumn("Produto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProduto)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnOrigemMercadoriaCadastro = New Global.System.Data.DataColumn("OrigemMercadoriaCadastro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigemMercadoriaCadastro)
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
            Me.columnOrigemMercadoriaNota = New Global.System.Data.DataColumn("OrigemMercadoriaNota", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigemMercadoriaNota)
            Me.columnAtividade = New Global.System.Data.DataColumn("Atividade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtividade)
            Me.columnOrigemMercadoriaCadastro.Caption = "NCMCadastro"
            Me.columnOrigemMercadoriaNota.Caption = "NCMNota"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDivergenciasOrigemMercadoriaRow() As DivergenciasOrigemMercadoriaRow
            Return CType(Me.NewRow,DivergenciasOrigemMercadoriaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DivergenciasOrigemMercadoriaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DivergenciasOrigemMercadoriaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DivergenciasOrigemMercadoriaRowChangedEvent) Is Nothing) Then
                RaiseEvent DivergenciasOrigemMercadoriaRowChanged(Me, New DivergenciasOrigemMercadoriaRowChangeEvent(CType(e.Row,DivergenciasOrigemMercadoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DivergenciasOrigemMercadoriaRowChangingEvent) Is Nothing) Then
                RaiseEvent DivergenciasOrigemMercadoriaRowChanging(Me, New DivergenciasOrigemMercadoriaRowChangeEvent(CType(e.Row,DivergenciasOrigemMercadoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DivergenciasOrigemMercadoriaRowDeletedEvent) Is Nothing) Then
                RaiseEvent DivergenciasOrigemMercadoriaRowDeleted(Me, New DivergenciasOrigemMercadoriaRowChangeEvent(CType(e.Row,DivergenciasOrigemMercadoriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DivergenciasOrigemMercadoriaRowDeletingEvent) Is Nothing) Then
                RaiseEvent DivergenciasOrigemMercadoriaRowDeleting(Me, New DivergenciasOrigemMercadoriaRowChangeEvent(CType(e.Row,DivergenciasOrigemMercadoriaRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
