Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RelCarneEntradasDataTable
        Inherits Global.System.Data.TypedTableBase(Of RelCarneEntradasRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RelCarneEntradas"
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
        Public ReadOnly Property EmissaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmissao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumeroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumero
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AtividadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtividade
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
        Public ReadOnly Property XML_CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_CFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_CSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_CST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_VL_BASEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_VL_BASE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_ALIQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_ALIQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_REDUCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_REDUC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_CSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_CST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_BASEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_BASE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_ALIQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_ALIQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_REDUCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_REDUC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIFERENCAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIFERENCA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_ICMS_PAUTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_ICMS_PAUTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmitenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmitente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ObservacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObservacao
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RelCarneEntradasRow
            Get
                Return CType(Me.Rows(index),RelCarneEntradasRow)
            End Get
        End Property
        
        Public Event RelCarneEntradasRowChanging As RelCarneEntradasRowChangeEventHandler
        
        Public Event RelCarneEntradasRowChanged As RelCarneEntradasRowChangeEventHandler
        
        Public Event RelCarneEntradasRowDeleting As RelCarneEntradasRowChangeEventHandler
        
        Public Event RelCarneEntradasRowDeleted As RelCarneEntradasRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRelCarneEntradasRow(ByVal row As RelCarneEntradasRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRelCarneEntradasRow( _
                    ByVal Emissao As String,  _
                    ByVal Numero As String,  _
                    ByVal Atividade As String,  _
                    ByVal CodigoProduto As String,  _
                    ByVal Descricao As String,  _
                    ByVal XML_CFOP As String,  _
                    ByVal XML_CST As String,  _
                    ByVal XML_VL_BASE As String,  _
                    ByVal XML_ALIQ As String,  _
                    ByVal XML_REDUC As String,  _
                    ByVal XML_VL_ICMS As String,  _
                    ByVal CADPROD_CST As String,  _
                    ByVal CADPROD_VL_BASE As String,  _
                    ByVal CADPROD_ALIQ As String,  _
                    ByVal CADPROD_REDUC As String,  _
                    ByVal CADPROD_VL_ICMS As String,  _
                    ByVal DIFERENCA As String,  _
                    ByVal CADPROD_VL_ICMS_PAUTA As String,  _
                    ByVal RazaoSocial As String,  _
                    ByVal Emitente As String,  _
                    ByVal Observacao As String) As RelCarneEntradasRow
            Dim rowRelCarneEntradasRow As RelCarneEntradasRow = CType(Me.NewRow,RelCarneEntradasRow)
            Dim columnValuesArray() As Object = New Object() {Emissao, Numero, Atividade, CodigoProduto, Descricao, XML_CFOP, XML_CST, XML_VL_BASE, XML_ALIQ, XML_REDUC, XML_VL_ICMS, CADPROD_CST, CADPROD_VL_BASE, CADPROD_ALIQ, CADPROD_REDUC, CADPROD_VL_ICMS, DIFERENCA, CADPROD_VL_ICMS_PAUTA, RazaoSocial, Emitente, Observacao}
            rowRelCarneEntradasRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRelCarneEntradasRow)
            Return rowRelCarneEntradasRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RelCarneEntradasDataTable = CType(MyBase.Clone,RelCarneEntradasDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RelCarneEntradasDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEmissao = MyBase.Columns("Emissao")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnAtividade = MyBase.Columns("Atividade")
            Me.columnCodigoProduto = MyBase.Columns("CodigoProduto")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnXML_CFOP = MyBase.Columns("XML_CFOP")
            Me.columnXML_CST = MyBase.Columns("XML_CST")
            Me.columnXML_VL_BASE = MyBase.Columns("XML_VL_BASE")
            Me.columnXML_ALIQ = MyBase.Columns("XML_ALIQ")
            Me.columnXML_REDUC = MyBase.Columns("XML_REDUC")
            Me.columnXML_VL_ICMS = MyBase.Columns("XML_VL_ICMS")
            Me.columnCADPROD_CST = MyBase.Columns("CADPROD_CST")
            Me.columnCADPROD_VL_BASE = MyBase.Columns("CADPROD_VL_BASE")
            Me.columnCADPROD_ALIQ = MyBase.Columns("CADPROD_ALIQ")
            Me.columnCADPROD_REDUC = MyBase.Columns("CADPROD_REDUC")
            Me.columnCADPROD_VL_ICMS = MyBase.Columns("CADPROD_VL_ICMS")
            Me.columnDIFERENCA = MyBase.Columns("DIFERENCA")
            Me.columnCADPROD_VL_ICMS_PAUTA = MyBase.Columns("CADPROD_VL_ICMS_PAUTA")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnEmitente = MyBase.Columns("Emitente")
            Me.columnObservacao = MyBase.Columns("Observacao")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEmissao = New Global.System.Data.DataColumn("Emissao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmissao)
            Me.columnNumero = New Global.System.Data.DataColumn("Numero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero)
            Me.columnAtividade = New Global.System.Data.DataColumn("Atividade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtividade)
            Me.columnCodigoProduto = New Global.System.Data.DataColumn("CodigoProduto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoProduto)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnXML_CFOP = New Global.System.Data.DataColumn("XML_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_CFOP)
            Me.columnXML_CST = New Global.System.Data.DataColumn("XML_CST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_CST)
            Me.columnXML_VL_BASE = New Global.System.Data.DataColumn("XML_VL_BASE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_VL_BASE)
            Me.columnXML_ALIQ = New Global.System.Data.DataColumn("XML_ALIQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_ALIQ)
            Me.columnXML_REDUC = New Global.System.Data.DataColumn("XML_REDUC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_REDUC)
            Me.columnXML_VL_ICMS = New Global.System.Data.DataColumn("XML_VL_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_VL_ICMS)
            Me.columnCADPROD_CST = New Global.System.Data.DataColumn("CADPROD_CST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_CST)
            Me.columnCADPROD_VL_BASE = New Global.System.Data.DataColumn("CADPROD_VL_BASE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_BASE)
            Me.columnCADPROD_ALIQ = New Global.System.Data.DataColumn("CADPROD_ALIQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_ALIQ)
            Me.columnCADPROD_REDUC = New Global.System.Data.DataColumn("CADPROD_REDUC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_REDUC)
            Me.columnCADPROD_VL_ICMS = New Global.System.Data.DataColumn("CADPROD_VL_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_ICMS)
            Me.columnDIFERENCA = New Global.System.Data.DataColumn("DIFERENCA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIFERENCA)
            Me.columnCADPROD_VL_ICMS_PAUTA = New Global.System.Data.DataColumn("CADPROD_VL_ICMS_PAUTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_ICMS_PAUTA)
            Me.columnRazaoSocial = New Global.System.Data.DataColumn("RazaoSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocial)
            Me.columnEmitente = New Global.System.Data.DataColumn("Emitente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmitente)
            Me.columnObservacao = New Global.System.Data.DataColumn("Observacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObservacao)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRelCarneEntradasRow() As RelCarneEntradasRow
            Return CType(Me.NewRow,RelCarneEntradasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RelCarneEntradasRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RelCarneEntradasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RelCarneEntradasRowChangedEvent) Is Nothing) Then
                RaiseEvent RelCarneEntradasRowChanged(Me, New RelCarneEntradasRowChangeEvent(CType(e.Row,RelCarneEntradasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RelCarneEntradasRowChangingEvent) Is Nothing) Then
                RaiseEvent RelCarneEntradasRowChanging(Me, New RelCarneEntradasRowChangeEvent(CType(e.Row,RelCarneEntradasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RelCarneEntradasRowDeletedEvent) Is Nothing) Then
                RaiseEvent RelCarneEntradasRowDeleted(Me, New RelCarneEntradasRowChangeEvent(CType(e.Row,RelCarneEntradasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RelCarneEntradasRowDeletingEvent) Is Nothing) Then
                RaiseEvent RelCarneEntradasRowDeleting(Me, New RelCarneEntradasRowChangeEvent(CType(e.Row,RelCarneEntradasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRelCarneEntradasRow(ByVal row As RelCarneEntradasRow)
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
            attribute2.FixedValue = "RelCarneEntradasDataTable"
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
    Partial Public Class CalculoDeRessarcimentoDataTable
        Inherits Global.System.Data.TypedTableBase(Of CalculoDeRessarcimentoRow)
        
        Private columnDataDocumento As Global.System.Data.DataColumn
        
        Private columnNumeroDocumento As Global.System.Data.DataColumn
        
        Private columnCodigoProduto As Global.System.Data.DataColumn
        
        Private columnValorItem As Global.System.Data.DataColumn
        
        Private columnValorUnitarioICMSST As Global.System.Data.DataColumn
        
        Private columnValorTotalICMS As Global.System.Data.DataColumn
        
        Private columnValorTOtalICMSST As Global.System.Data.DataColumn
        
        Private columnDocumento As Global.System.Data.DataColumn
        
        Private columnNome As Global.System.Data.DataColumn
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CalculoDeRessarcimento"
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
        Public ReadOnly Property DataDocumentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataDocumento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumeroDocumentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroDocumento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodigoProdutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoProduto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorUnitarioICMSSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorUnitarioICMSST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorTotalICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorTotalICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorTOtalICMSSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorTOtalICMSST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DocumentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDocumento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CaixaEntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaixaEntrada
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CalculoDeRessarcimentoRow
            Get
                Return CType(Me.Rows(index),CalculoDeRessarcimentoRow)
            End Get
        End Property
        
        Public Event CalculoDeRessarcimentoRowChanging As CalculoDeRessarcimentoRowChangeEventHandler
        
        Public Event CalculoDeRessarcimentoRowChanged As CalculoDeRessarcimentoRowChangeEventHandler
        
        Public Event CalculoDeRessarcimentoRowDeleting As CalculoDeRessarcimentoRowChangeEventHandler
        
        Public Event CalculoDeRessarcimentoRowDeleted As CalculoDeRessarcimentoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCalculoDeRessarcimentoRow(ByVal row As CalculoDeRessarcimentoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCalculoDeRessarcimentoRow(ByVal DataDocumento As Date, ByVal NumeroDocumento As String, ByVal CodigoProduto As String, ByVal ValorItem As Decimal, ByVal ValorUnitarioICMSST As Decimal, ByVal ValorTotalICMS As Decimal, ByVal ValorTOtalICMSST As Decimal, ByVal Documento As String, ByVal Nome As String, ByVal CaixaEntrada As String) As CalculoDeRessarcimentoRow
            Dim rowCalculoDeRessarcimentoRow As CalculoDeRessarcimentoRow = CType(Me.NewRow,CalculoDeRessarcimentoRow)
            Dim columnValuesArray() As Object = New Object() {DataDocumento, NumeroDocumento, CodigoProduto, ValorItem, ValorUnitarioICMSST, ValorTotalICMS, ValorTOtalICMSST, Documento, Nome, CaixaEntrada}
            rowCalculoDeRessarcimentoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCalculoDeRessarcimentoRow)
            Return rowCalculoDeRessarcimentoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CalculoDeRessarcimentoDataTable = CType(MyBase.Clone,CalculoDeRessarcimentoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CalculoDeRessarcimentoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDataDocumento = MyBase.Columns("DataDocumento")
            Me.columnNumeroDocumento = MyBase.Columns("NumeroDocumento")
            Me.columnCodigoProduto = MyBase.Columns("CodigoProduto")
            Me.columnValorItem = MyBase.Columns("ValorItem")
            Me.columnValorUnitarioICMSST = MyBase.Columns("ValorUnitarioICMSST")
            Me.columnValorTotalICMS = MyBase.Columns("ValorTotalICMS")
            Me.columnValorTOtalICMSST = MyBase.Columns("ValorTOtalICMSST")
            Me.columnDocumento = MyBase.Columns("Documento")
            Me.columnNome = MyBase.Columns("Nome")
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDataDocumento = New Global.System.Data.DataColumn("DataDocumento", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataDocumento)
            Me.columnNumeroDocumento = New Global.System.Data.DataColumn("NumeroDocumento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroDocumento)
            Me.columnCodigoProduto = New Global.System.Data.DataColumn("CodigoProduto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoProduto)
            Me.columnValorItem = New Global.System.Data.DataColumn("ValorItem", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorItem)
            Me.columnValorUnitarioICMSST = New Global.System.Data.DataColumn("ValorUnitarioICMSST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorUnitarioICMSST)
            Me.columnValorTotalICMS = New Global.System.Data.DataColumn("ValorTotalICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorTotalICMS)
            Me.columnValorTOtalICMSST = New Global.System.Data.DataColumn("ValorTOtalICMSST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorTOtalICMSST)
            Me.columnDocumento = New Global.System.Data.DataColumn("Documento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDocumento)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            Me.columnCaixaEntrada = New Global.System.Data.DataColumn("CaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaixaEntrada)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCalculoDeRessarcimentoRow() As CalculoDeRessarcimentoRow
            Return CType(Me.NewRow,CalculoDeRessarcimentoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CalculoDeRessarcimentoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CalculoDeRessarcimentoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CalculoDeRessarcimentoRowChangedEvent) Is Nothing) Then
                RaiseEvent CalculoDeRessarcimentoRowChanged(Me, New CalculoDeRessarcimentoRowChangeEvent(CType(e.Row,CalculoDeRessarcimentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CalculoDeRessarcimentoRowChangingEvent) Is Nothing) Then
                RaiseEvent CalculoDeRessarcimentoRowChanging(Me, New CalculoDeRessarcimentoRowChangeEvent(CType(e.Row,CalculoDeRessarcimentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CalculoDeRessarcimentoRowDeletedEvent) Is Nothing) Then
                RaiseEvent CalculoDeRessarcimentoRowDeleted(Me, New CalculoDeRessarcimentoRowChangeEvent(CType(e.Row,CalculoDeRessarcimentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CalculoDeRessarcimentoRowDeletingEvent) Is Nothing) Then
                RaiseEvent CalculoDeRessarcimentoRowDeleting(Me, New CalculoDeRessarcimentoRowChangeEvent(CType(e.Row,CalculoDeRessarcimentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCalculoDeRessarcimentoRow(ByVal row As CalculoDeRessarcimentoRow)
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
            attribute2.FixedValue = "CalculoDeRessarcimentoDataTable"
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
