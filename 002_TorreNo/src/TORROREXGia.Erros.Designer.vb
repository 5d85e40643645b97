Option Strict Off
Option Explicit On

Partial Public Class TORROREXGia
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CONTABILISTADataTable
        Inherits Global.System.Data.TypedTableBase(Of CONTABILISTARow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCONTABILISTARow(ByVal row As CONTABILISTARow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCONTABILISTARow( _
                    ByVal RAZAOSOCIAL As String,  _
                    ByVal ENDERECO As String,  _
                    ByVal NUMERO As String,  _
                    ByVal BAIRRO As String,  _
                    ByVal CIDADE As String,  _
                    ByVal UF As String,  _
                    ByVal CEP As String,  _
                    ByVal CNPJ As String,  _
                    ByVal CONTATO_NOME As String,  _
                    ByVal CONTATO_CRC As String,  _
                    ByVal CONTATO_CPF As String,  _
                    ByVal CONTATO_ENDERECO As String,  _
                    ByVal CONTATO_NUMERO As String,  _
                    ByVal CONTATO_BAIRRO As String,  _
                    ByVal CONTATO_CIDADE As String,  _
                    ByVal CONTATO_UF As String,  _
                    ByVal CONTATO_CEP As String,  _
                    ByVal CONTATO_COMPLEMENTO As String,  _
                    ByVal CONTATO_EMAIL As String,  _
                    ByVal COMPLEMENTO As String) As CONTABILISTARow
            Dim rowCONTABILISTARow As CONTABILISTARow = CType(Me.NewRow,CONTABILISTARow)
            Dim columnValuesArray() As Object = New Object() {RAZAOSOCIAL, ENDERECO, NUMERO, BAIRRO, CIDADE, UF, CEP, CNPJ, CONTATO_NOME, CONTATO_CRC, CONTATO_CPF, CONTATO_ENDERECO, CONTATO_NUMERO, CONTATO_BAIRRO, CONTATO_CIDADE, CONTATO_UF, CONTATO_CEP, CONTATO_COMPLEMENTO, CONTATO_EMAIL, COMPLEMENTO}
            rowCONTABILISTARow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCONTABILISTARow)
            Return rowCONTABILISTARow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CONTABILISTADataTable = CType(MyBase.Clone,CONTABILISTADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CONTABILISTADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnRAZAOSOCIAL = MyBase.Columns("RAZAOSOCIAL")
            Me.columnENDERECO = MyBase.Columns("ENDERECO")
            Me.columnNUMERO = MyBase.Columns("NUMERO")
            Me.columnBAIRRO = MyBase.Columns("BAIRRO")
            Me.columnCIDADE = MyBase.Columns("CIDADE")
            Me.columnUF = MyBase.Columns("UF")
            Me.columnCEP = MyBase.Columns("CEP")
            Me.columnCNPJ = MyBase.Columns("CNPJ")
            Me.columnCONTATO_NOME = MyBase.Columns("CONTATO_NOME")
            Me.columnCONTATO_CRC = MyBase.Columns("CONTATO_CRC")
            Me.columnCONTATO_CPF = MyBase.Columns("CONTATO_CPF")
            Me.columnCONTATO_ENDERECO = MyBase.Columns("CONTATO_ENDERECO")
            Me.columnCONTATO_NUMERO = MyBase.Columns("CONTATO_NUMERO")
            Me.columnCONTATO_BAIRRO = MyBase.Columns("CONTATO_BAIRRO")
            Me.columnCONTATO_CIDADE = MyBase.Columns("CONTATO_CIDADE")
            Me.columnCONTATO_UF = MyBase.Columns("CONTATO_UF")
            Me.columnCONTATO_CEP = MyBase.Columns("CONTATO_CEP")
            Me.columnCONTATO_COMPLEMENTO = MyBase.Columns("CONTATO_COMPLEMENTO")
            Me.columnCONTATO_EMAIL = MyBase.Columns("CONTATO_EMAIL")
            Me.columnCOMPLEMENTO = MyBase.Columns("COMPLEMENTO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnRAZAOSOCIAL = New Global.System.Data.DataColumn("RAZAOSOCIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRAZAOSOCIAL)
            Me.columnENDERECO = New Global.System.Data.DataColumn("ENDERECO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnENDERECO)
            Me.columnNUMERO = New Global.System.Data.DataColumn("NUMERO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUMERO)
            Me.columnBAIRRO = New Global.System.Data.DataColumn("BAIRRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBAIRRO)
            Me.columnCIDADE = New Global.System.Data.DataColumn("CIDADE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCIDADE)
            Me.columnUF = New Global.System.Data.DataColumn("UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUF)
            Me.columnCEP = New Global.System.Data.DataColumn("CEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCEP)
            Me.columnCNPJ = New Global.System.Data.DataColumn("CNPJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCNPJ)
            Me.columnCONTATO_NOME = New Global.System.Data.DataColumn("CONTATO_NOME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_NOME)
            Me.columnCONTATO_CRC = New Global.System.Data.DataColumn("CONTATO_CRC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_CRC)
            Me.columnCONTATO_CPF = New Global.System.Data.DataColumn("CONTATO_CPF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_CPF)
            Me.columnCONTATO_ENDERECO = New Global.System.Data.DataColumn("CONTATO_ENDERECO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_ENDERECO)
            Me.columnCONTATO_NUMERO = New Global.System.Data.DataColumn("CONTATO_NUMERO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_NUMERO)
            Me.columnCONTATO_BAIRRO = New Global.System.Data.DataColumn("CONTATO_BAIRRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_BAIRRO)
            Me.columnCONTATO_CIDADE = New Global.System.Data.DataColumn("CONTATO_CIDADE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_CIDADE)
            Me.columnCONTATO_UF = New Global.System.Data.DataColumn("CONTATO_UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_UF)
            Me.columnCONTATO_CEP = New Global.System.Data.DataColumn("CONTATO_CEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_CEP)
            Me.columnCONTATO_COMPLEMENTO = New Global.System.Data.DataColumn("CONTATO_COMPLEMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_COMPLEMENTO)
            Me.columnCONTATO_EMAIL = New Global.System.Data.DataColumn("CONTATO_EMAIL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCONTATO_EMAIL)
            Me.columnCOMPLEMENTO = New Global.System.Data.DataColumn("COMPLEMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPLEMENTO)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCONTABILISTARow() As CONTABILISTARow
            Return CType(Me.NewRow,CONTABILISTARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CONTABILISTARow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CONTABILISTARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CONTABILISTARowChangedEvent) Is Nothing) Then
                RaiseEvent CONTABILISTARowChanged(Me, New CONTABILISTARowChangeEvent(CType(e.Row,CONTABILISTARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CONTABILISTARowChangingEvent) Is Nothing) Then
                RaiseEvent CONTABILISTARowChanging(Me, New CONTABILISTARowChangeEvent(CType(e.Row,CONTABILISTARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CONTABILISTARowDeletedEvent) Is Nothing) Then
                RaiseEvent CONTABILISTARowDeleted(Me, New CONTABILISTARowChangeEvent(CType(e.Row,CONTABILISTARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CONTABILISTARowDeletingEvent) Is Nothing) Then
                RaiseEvent CONTABILISTARowDeleting(Me, New CONTABILISTARowChangeEvent(CType(e.Row,CONTABILISTARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCONTABILISTARow(ByVal row As CONTABILISTARow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TORROREXGia = New TORROREXGia()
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
            attribute2.FixedValue = "CONTABILISTADataTable"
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
    Partial Public Class ERROSDataTable
        Inherits Global.System.Data.TypedTableBase(Of ERROSRow)
        
        Private columnTIPO_DOCUMENTO As Global.System.Data.DataColumn
        
        Private columnDOCUMENTO As Global.System.Data.DataColumn
        
        Private columnTIPO_ERRO As Global.System.Data.DataColumn
        
        Private columnDESCRICAO_ERRO As Global.System.Data.DataColumn
        
        Private columnCOMPETENCIA As Global.System.Data.DataColumn
        
        Private columnPARTICIPANTE As Global.System.Data.DataColumn
        
        Private columnSERIE As Global.System.Data.DataColumn
        
        Private columnSEQUENCIAL As Global.System.Data.DataColumn
        
        Private columnCODIGO_ITEM As Global.System.Data.DataColumn
        
        Private columnSintetico As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ERROS"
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
        Public ReadOnly Property TIPO_DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_DOCUMENTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOCUMENTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIPO_ERROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPO_ERRO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCRICAO_ERROColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRICAO_ERRO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMPETENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPETENCIA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PARTICIPANTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTICIPANTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERIEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSERIE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEQUENCIALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEQUENCIAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CODIGO_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODIGO_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SinteticoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSintetico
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ERROSRow
            Get
                Return CType(Me.Rows(index),ERROSRow)
            End Get
        End Property
        
        Public Event ERROSRowChanging As ERROSRowChangeEventHandler
        
        Public Event ERROSRowChanged As ERROSRowChangeEventHandler
        
        Public Event ERROSRowDeleting As ERROSRowChangeEventHandler
        
        Public Event ERROSRowDeleted As ERROSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddERROSRow(ByVal row As ERROSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddERROSRow( _
                    ByVal TIPO_DOCUMENTO As String,  _
                    ByVal DOCUMENTO As String,  _
                    ByVal TIPO_ERRO As String,  _
                    ByVal DESCRICAO_ERRO As String,  _
                    ByVal COMPETENCIA As String,  _
                    ByVal PARTICIPANTE As String,  _
                    ByVal SERIE As String,  _
                    ByVal SEQUENCIAL As String,  _
                    ByVal CODIGO_ITEM As String,  _
                    ByVal Sintetico As String) As ERROSRow
            Dim rowERROSRow As ERROSRow = CType(Me.NewRow,ERROSRow)
            Dim columnValuesArray() As Object = New Object() {TIPO_DOCUMENTO, DOCUMENTO, TIPO_ERRO, DESCRICAO_ERRO, COMPETENCIA, PARTICIPANTE, SERIE, SEQUENCIAL, CODIGO_ITEM, Sintetico}
            rowERROSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowERROSRow)
            Return rowERROSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ERROSDataTable = CType(MyBase.Clone,ERROSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ERROSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTIPO_DOCUMENTO = MyBase.Columns("TIPO_DOCUMENTO")
            Me.columnDOCUMENTO = MyBase.Columns("DOCUMENTO")
            Me.columnTIPO_ERRO = MyBase.Columns("TIPO_ERRO")
            Me.columnDESCRICAO_ERRO = MyBase.Columns("DESCRICAO_ERRO")
            Me.columnCOMPETENCIA = MyBase.Columns("COMPETENCIA")
            Me.columnPARTICIPANTE = MyBase.Columns("PARTICIPANTE")
            Me.columnSERIE = MyBase.Columns("SERIE")
            Me.columnSEQUENCIAL = MyBase.Columns("SEQUENCIAL")
            Me.columnCODIGO_ITEM = MyBase.Columns("CODIGO_ITEM")
            Me.columnSintetico = MyBase.Columns("Sintetico")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTIPO_DOCUMENTO = New Global.System.Data.DataColumn("TIPO_DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_DOCUMENTO)
            Me.columnDOCUMENTO = New Global.System.Data.DataColumn("DOCUMENTO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOCUMENTO)
            Me.columnTIPO_ERRO = New Global.System.Data.DataColumn("TIPO_ERRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_ERRO)
            Me.columnDESCRICAO_ERRO = New Global.System.Data.DataColumn("DESCRICAO_ERRO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRICAO_ERRO)
            Me.columnCOMPETENCIA = New Global.System.Data.DataColumn("COMPETENCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPETENCIA)
            Me.columnPARTICIPANTE = New Global.System.Data.DataColumn("PARTICIPANTE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARTICIPANTE)
            Me.columnSERIE = New Global.System.Data.DataColumn("SERIE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSERIE)
            Me.columnSEQUENCIAL = New Global.System.Data.DataColumn("SEQUENCIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEQUENCIAL)
            Me.columnCODIGO_ITEM = New Global.System.Data.DataColumn("CODIGO_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODIGO_ITEM)
            Me.columnSintetico = New Global.System.Data.DataColumn("Sintetico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSintetico)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewERROSRow() As ERROSRow
            Return CType(Me.NewRow,ERROSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ERROSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ERROSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ERROSRowChangedEvent) Is Nothing) Then
                RaiseEvent ERROSRowChanged(Me, New ERROSRowChangeEvent(CType(e.Row,ERROSRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
