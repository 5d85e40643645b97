Option Strict Off
Option Explicit On

Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ConsultaLogAlteracaoDataTable
        Inherits Global.System.Data.TypedTableBase(Of ConsultaLogAlteracaoRow)
        
        Public Event ConsultaLogAlteracaoRowDeleting As ConsultaLogAlteracaoRowChangeEventHandler
        
        Public Event ConsultaLogAlteracaoRowDeleted As ConsultaLogAlteracaoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddConsultaLogAlteracaoRow(ByVal row As ConsultaLogAlteracaoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddConsultaLogAlteracaoRow( _
                    ByVal CaixaEntrada As String,  _
                    ByVal NomeCaixaEntrada As String,  _
                    ByVal Ano As String,  _
                    ByVal Mes As String,  _
                    ByVal IND_OPER As String,  _
                    ByVal COD_PART As String,  _
                    ByVal RazaoSocial As String,  _
                    ByVal COD_SIT As String,  _
                    ByVal COD_MOD As String,  _
                    ByVal SER As String,  _
                    ByVal NUM_DOC As String,  _
                    ByVal C170_NUM_ITEM As String,  _
                    ByVal Descricao As String,  _
                    ByVal CamposSalvos As String,  _
                    ByVal Usuario As String,  _
                    ByVal NomeUsuario As String) As ConsultaLogAlteracaoRow
            Dim rowConsultaLogAlteracaoRow As ConsultaLogAlteracaoRow = CType(Me.NewRow,ConsultaLogAlteracaoRow)
            Dim columnValuesArray() As Object = New Object() {CaixaEntrada, NomeCaixaEntrada, Ano, Mes, IND_OPER, COD_PART, RazaoSocial, COD_SIT, COD_MOD, SER, NUM_DOC, C170_NUM_ITEM, Descricao, CamposSalvos, Usuario, NomeUsuario}
            rowConsultaLogAlteracaoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowConsultaLogAlteracaoRow)
            Return rowConsultaLogAlteracaoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ConsultaLogAlteracaoDataTable = CType(MyBase.Clone,ConsultaLogAlteracaoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ConsultaLogAlteracaoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
            Me.columnNomeCaixaEntrada = MyBase.Columns("NomeCaixaEntrada")
            Me.columnAno = MyBase.Columns("Ano")
            Me.columnMes = MyBase.Columns("Mes")
            Me.columnIND_OPER = MyBase.Columns("IND_OPER")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnCOD_SIT = MyBase.Columns("COD_SIT")
            Me.columnCOD_MOD = MyBase.Columns("COD_MOD")
            Me.columnSER = MyBase.Columns("SER")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnC170_NUM_ITEM = MyBase.Columns("C170_NUM_ITEM")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnCamposSalvos = MyBase.Columns("CamposSalvos")
            Me.columnUsuario = MyBase.Columns("Usuario")
            Me.columnNomeUsuario = MyBase.Columns("NomeUsuario")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCaixaEntrada = New Global.System.Data.DataColumn("CaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaixaEntrada)
            Me.columnNomeCaixaEntrada = New Global.System.Data.DataColumn("NomeCaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeCaixaEntrada)
            Me.columnAno = New Global.System.Data.DataColumn("Ano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAno)
            Me.columnMes = New Global.System.Data.DataColumn("Mes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMes)
            Me.columnIND_OPER = New Global.System.Data.DataColumn("IND_OPER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIND_OPER)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnRazaoSocial = New Global.System.Data.DataColumn("RazaoSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocial)
            Me.columnCOD_SIT = New Global.System.Data.DataColumn("COD_SIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SIT)
            Me.columnCOD_MOD = New Global.System.Data.DataColumn("COD_MOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_MOD)
            Me.columnSER = New Global.System.Data.DataColumn("SER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSER)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnC170_NUM_ITEM = New Global.System.Data.DataColumn("C170_NUM_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_NUM_ITEM)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnCamposSalvos = New Global.System.Data.DataColumn("CamposSalvos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCamposSalvos)
            Me.columnUsuario = New Global.System.Data.DataColumn("Usuario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsuario)
            Me.columnNomeUsuario = New Global.System.Data.DataColumn("NomeUsuario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeUsuario)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewConsultaLogAlteracaoRow() As ConsultaLogAlteracaoRow
            Return CType(Me.NewRow,ConsultaLogAlteracaoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ConsultaLogAlteracaoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ConsultaLogAlteracaoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ConsultaLogAlteracaoRowChangedEvent) Is Nothing) Then
                RaiseEvent ConsultaLogAlteracaoRowChanged(Me, New ConsultaLogAlteracaoRowChangeEvent(CType(e.Row,ConsultaLogAlteracaoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ConsultaLogAlteracaoRowChangingEvent) Is Nothing) Then
                RaiseEvent ConsultaLogAlteracaoRowChanging(Me, New ConsultaLogAlteracaoRowChangeEvent(CType(e.Row,ConsultaLogAlteracaoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ConsultaLogAlteracaoRowDeletedEvent) Is Nothing) Then
                RaiseEvent ConsultaLogAlteracaoRowDeleted(Me, New ConsultaLogAlteracaoRowChangeEvent(CType(e.Row,ConsultaLogAlteracaoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ConsultaLogAlteracaoRowDeletingEvent) Is Nothing) Then
                RaiseEvent ConsultaLogAlteracaoRowDeleting(Me, New ConsultaLogAlteracaoRowChangeEvent(CType(e.Row,ConsultaLogAlteracaoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveConsultaLogAlteracaoRow(ByVal row As ConsultaLogAlteracaoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TSPED_Relatorio = New TSPED_Relatorio()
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
            attribute2.FixedValue = "ConsultaLogAlteracaoDataTable"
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
    Partial Public Class ConsultaLogAlteracaoSATDataTable
        Inherits Global.System.Data.TypedTableBase(Of ConsultaLogAlteracaoSATRow)
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnNomeCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnAno As Global.System.Data.DataColumn
        
        Private columnMes As Global.System.Data.DataColumn
        
        Private columnChave As Global.System.Data.DataColumn
        
        Private columnSerie As Global.System.Data.DataColumn
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnCamposSalvos As Global.System.Data.DataColumn
        
        Private columnCOD_SIT As Global.System.Data.DataColumn
        
        Private columnCOD_ITEM As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnUsuario As Global.System.Data.DataColumn
        
        Private columnNomeUsuario As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ConsultaLogAlteracaoSAT"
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
        Public ReadOnly Property ChaveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChave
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
        Public ReadOnly Property CamposSalvosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCamposSalvos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_SITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_SIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsuario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NomeUsuarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomeUsuario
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ConsultaLogAlteracaoSATRow
            Get
                Return CType(Me.Rows(index),ConsultaLogAlteracaoSATRow)
            End Get
        End Property
        
        Public Event ConsultaLogAlteracaoSATRowChanging As ConsultaLogAlteracaoSATRowChangeEventHandler
        
        Public Event ConsultaLogAlteracaoSATRowChanged As ConsultaLogAlteracaoSATRowChangeEventHandler
        
        Public Event ConsultaLogAlteracaoSATRowDeleting As ConsultaLogAlteracaoSATRowChangeEventHandler
        
        Public Event ConsultaLogAlteracaoSATRowDeleted As ConsultaLogAlteracaoSATRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddConsultaLogAlteracaoSATRow(ByVal row As ConsultaLogAlteracaoSATRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddConsultaLogAlteracaoSATRow( _
                    ByVal CaixaEntrada As String,  _
                    ByVal NomeCaixaEntrada As String,  _
                    ByVal Ano As String,  _
                    ByVal Mes As String,  _
                    ByVal Chave As String,  _
                    ByVal Serie As String,  _
                    ByVal Numero As String,  _
                    ByVal CamposSalvos As String,  _
                    ByVal COD_SIT As String,  _
                    ByVal COD_ITEM As String,  _
                    ByVal Descricao As String,  _
                    ByVal Usuario As String,  _
                    ByVal NomeUsuario As String) As ConsultaLogAlteracaoSATRow
            Dim rowConsultaLogAlteracaoSATRow As ConsultaLogAlteracaoSATRow = CType(Me.NewRow,ConsultaLogAlteracaoSATRow)
            Dim columnValuesArray() As Object = New Object() {CaixaEntrada, NomeCaixaEntrada, Ano, Mes, Chave, Serie, Numero, CamposSalvos, COD_SIT, COD_ITEM, Descricao, Usuario, NomeUsuario}
            rowConsultaLogAlteracaoSATRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowConsultaLogAlteracaoSATRow)
            Return rowConsultaLogAlteracaoSATRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ConsultaLogAlteracaoSATDataTable = CType(MyBase.Clone,ConsultaLogAlteracaoSATDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ConsultaLogAlteracaoSATDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
            Me.columnNomeCaixaEntrada = MyBase.Columns("NomeCaixaEntrada")
            Me.columnAno = MyBase.Columns("Ano")
            Me.columnMes = MyBase.Columns("Mes")
            Me.columnChave = MyBase.Columns("Chave")
            Me.columnSerie = MyBase.Columns("Serie")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnCamposSalvos = MyBase.Columns("CamposSalvos")
            Me.columnCOD_SIT = MyBase.Columns("COD_SIT")
            Me.columnCOD_ITEM = MyBase.Columns("COD_ITEM")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnUsuario = MyBase.Columns("Usuario")
            Me.columnNomeUsuario = MyBase.Columns("NomeUsuario")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCaixaEntrada = New Global.System.Data.DataColumn("CaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaixaEntrada)
            Me.columnNomeCaixaEntrada = New Global.System.Data.DataColumn("NomeCaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeCaixaEntrada)
            Me.columnAno = New Global.System.Data.DataColumn("Ano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAno)
            Me.columnMes = New Global.System.Data.DataColumn("Mes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMes)
            Me.columnChave = New Global.System.Data.DataColumn("Chave", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChave)
            Me.columnSerie = New Global.System.Data.DataColumn("Serie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerie)
            Me.columnNumero = New Global.System.Data.DataColumn("Numero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero)
            Me.columnCamposSalvos = New Global.System.Data.DataColumn("CamposSalvos", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCamposSalvos)
            Me.columnCOD_SIT = New Global.System.Data.DataColumn("COD_SIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SIT)
            Me.columnCOD_ITEM = New Global.System.Data.DataColumn("COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnUsuario = New Global.System.Data.DataColumn("Usuario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsuario)
            Me.columnNomeUsuario = New Global.System.Data.DataColumn("NomeUsuario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeUsuario)
            Me.columnChave.Caption = "IND_OPER"
            Me.columnSerie.Caption = "COD_PART"
            Me.columnNumero.Caption = "RazaoSocial"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewConsultaLogAlteracaoSATRow() As ConsultaLogAlteracaoSATRow
            Return CType(Me.NewRow,ConsultaLogAlteracaoSATRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ConsultaLogAlteracaoSATRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ConsultaLogAlteracaoSATRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ConsultaLogAlteracaoSATRowChangedEvent) Is Nothing) Then
                RaiseEvent ConsultaLogAlteracaoSATRowChanged(Me, New ConsultaLogAlteracaoSATRowChangeEvent(CType(e.Row,ConsultaLogAlteracaoSATRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
