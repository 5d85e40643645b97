Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RelNFeDataTable
        Inherits Global.System.Data.TypedTableBase(Of RelNFeRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChaveAcessoNFeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChaveAcessoNFe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeqRecepcaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeqRecepcao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmbienteSubmetidoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmbienteSubmetido
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataHoraEnvioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHoraEnvio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodigoRespostaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoResposta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MensagemRespostaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMensagemResposta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReciboSefazColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReciboSefaz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataHoraReciboColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHoraRecibo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProtocoloSefazColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProtocoloSefaz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CNPJCPFEmitenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCNPJCPFEmitente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialEmitenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocialEmitente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusConsultaNFeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatusConsultaNFe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataHoraConsultaNFeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHoraConsultaNFe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodigoDoEventoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoDoEvento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoEventoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoEvento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModeloDocumentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModeloDocumento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProtocoloSefazManifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProtocoloSefazManif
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RelNFeRow
            Get
                Return CType(Me.Rows(index),RelNFeRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRelNFeRow(ByVal row As RelNFeRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRelNFeRow( _
                    ByVal Serie As String,  _
                    ByVal Numero As String,  _
                    ByVal DataEmissao As String,  _
                    ByVal CnpjCpf As String,  _
                    ByVal RazaoSocial As String,  _
                    ByVal ValorTotal As Decimal,  _
                    ByVal NumeroNFe As String,  _
                    ByVal ChaveAcessoNFe As String,  _
                    ByVal SeqRecepcao As String,  _
                    ByVal AmbienteSubmetido As String,  _
                    ByVal DataHoraEnvio As String,  _
                    ByVal UF As String,  _
                    ByVal Email As String,  _
                    ByVal CodigoResposta As String,  _
                    ByVal MensagemResposta As String,  _
                    ByVal ReciboSefaz As String,  _
                    ByVal DataHoraRecibo As String,  _
                    ByVal ProtocoloSefaz As String,  _
                    ByVal CNPJCPFEmitente As String,  _
                    ByVal RazaoSocialEmitente As String,  _
                    ByVal StatusConsultaNFe As String,  _
                    ByVal DataHoraConsultaNFe As String,  _
                    ByVal CodigoDoEvento As String,  _
                    ByVal DescricaoEvento As String,  _
                    ByVal ModeloDocumento As String,  _
                    ByVal ProtocoloSefazManif As String) As RelNFeRow
            Dim rowRelNFeRow As RelNFeRow = CType(Me.NewRow,RelNFeRow)
            Dim columnValuesArray() As Object = New Object() {Serie, Numero, DataEmissao, CnpjCpf, RazaoSocial, ValorTotal, NumeroNFe, ChaveAcessoNFe, SeqRecepcao, AmbienteSubmetido, DataHoraEnvio, UF, Email, CodigoResposta, MensagemResposta, ReciboSefaz, DataHoraRecibo, ProtocoloSefaz, CNPJCPFEmitente, RazaoSocialEmitente, StatusConsultaNFe, DataHoraConsultaNFe, CodigoDoEvento, DescricaoEvento, ModeloDocumento, ProtocoloSefazManif}
            rowRelNFeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRelNFeRow)
            Return rowRelNFeRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RelNFeDataTable = CType(MyBase.Clone,RelNFeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RelNFeDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSerie = MyBase.Columns("Serie")
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnCnpjCpf = MyBase.Columns("CnpjCpf")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnValorTotal = MyBase.Columns("ValorTotal")
            Me.columnNumeroNFe = MyBase.Columns("NumeroNFE")
            Me.columnChaveAcessoNFe = MyBase.Columns("ChaveAcessoNFE")
            Me.columnSeqRecepcao = MyBase.Columns("SeqRecepcao")
            Me.columnAmbienteSubmetido = MyBase.Columns("AmbienteSubmetido")
            Me.columnDataHoraEnvio = MyBase.Columns("DataHoraEnvio")
            Me.columnUF = MyBase.Columns("UF")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnCodigoResposta = MyBase.Columns("CodigoResposta")
            Me.columnMensagemResposta = MyBase.Columns("MensagemResposta")
            Me.columnReciboSefaz = MyBase.Columns("ReciboSefaz")
            Me.columnDataHoraRecibo = MyBase.Columns("DataHoraRecibo")
            Me.columnProtocoloSefaz = MyBase.Columns("ProtocoloSefaz")
            Me.columnCNPJCPFEmitente = MyBase.Columns("CNPJCPFEmitente")
            Me.columnRazaoSocialEmitente = MyBase.Columns("RazaoSocialEmitente")
            Me.columnStatusConsultaNFe = MyBase.Columns("StatusConsultaNFe")
            Me.columnDataHoraConsultaNFe = MyBase.Columns("DataHoraConsultaNFe")
            Me.columnCodigoDoEvento = MyBase.Columns("CodigoDoEvento")
            Me.columnDescricaoEvento = MyBase.Columns("DescricaoEvento")
            Me.columnModeloDocumento = MyBase.Columns("ModeloDocumento")
            Me.columnProtocoloSefazManif = MyBase.Columns("ProtocoloSefazManif")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSerie = New Global.System.Data.DataColumn("Serie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerie)
            Me.columnNumero = New Global.System.Data.DataColumn("Numero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero)
            Me.columnDataEmissao = New Global.System.Data.DataColumn("DataEmissao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEmissao)
            Me.columnCnpjCpf = New Global.System.Data.DataColumn("CnpjCpf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCnpjCpf)
            Me.columnRazaoSocial = New Global.System.Data.DataColumn("RazaoSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocial)
            Me.columnValorTotal = New Global.System.Data.DataColumn("ValorTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorTotal)
            Me.columnNumeroNFe = New Global.System.Data.DataColumn("NumeroNFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnNumeroNFe.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "NumeroNFe")
            Me.columnNumeroNFe.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "NumeroNFeColumn")
            Me.columnNumeroNFe.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnNumeroNFe")
            Me.columnNumeroNFe.ExtendedProperties.Add("Generator_UserColumnName", "NumeroNFE")
            MyBase.Columns.Add(Me.columnNumeroNFe)
            Me.columnChaveAcessoNFe = New Global.System.Data.DataColumn("ChaveAcessoNFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnChaveAcessoNFe.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "ChaveAcessoNFe")
            Me.columnChaveAcessoNFe.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "ChaveAcessoNFeColumn")
            Me.columnChaveAcessoNFe.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnChaveAcessoNFe")
            Me.columnChaveAcessoNFe.ExtendedProperties.Add("Generator_UserColumnName", "ChaveAcessoNFE")
            MyBase.Columns.Add(Me.columnChaveAcessoNFe)
            Me.columnSeqRecepcao = New Global.System.Data.DataColumn("SeqRecepcao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeqRecepcao)
            Me.columnAmbienteSubmetido = New Global.System.Data.DataColumn("AmbienteSubmetido", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmbienteSubmetido)
            Me.columnDataHoraEnvio = New Global.System.Data.DataColumn("DataHoraEnvio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraEnvio)
            Me.columnUF = New Global.System.Data.DataColumn("UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUF)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnCodigoResposta = New Global.System.Data.DataColumn("CodigoResposta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoResposta)
            Me.columnMensagemResposta = New Global.System.Data.DataColumn("MensagemResposta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMensagemResposta)
            Me.columnReciboSefaz = New Global.System.Data.DataColumn("ReciboSefaz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReciboSefaz)
            Me.columnDataHoraRecibo = New Global.System.Data.DataColumn("DataHoraRecibo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraRecibo)
            Me.columnProtocoloSefaz = New Global.System.Data.DataColumn("ProtocoloSefaz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProtocoloSefaz)
            Me.columnCNPJCPFEmitente = New Global.System.Data.DataColumn("CNPJCPFEmitente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCNPJCPFEmitente)
            Me.columnRazaoSocialEmitente = New Global.System.Data.DataColumn("RazaoSocialEmitente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocialEmitente)
            Me.columnStatusConsultaNFe = New Global.System.Data.DataColumn("StatusConsultaNFe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatusConsultaNFe)
            Me.columnDataHoraConsultaNFe = New Global.System.Data.DataColumn("DataHoraConsultaNFe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraConsultaNFe)
            Me.columnCodigoDoEvento = New Global.System.Data.DataColumn("CodigoDoEvento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoDoEvento)
            Me.columnDescricaoEvento = New Global.System.Data.DataColumn("DescricaoEvento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoEvento)
            Me.columnModeloDocumento = New Global.System.Data.DataColumn("ModeloDocumento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModeloDocumento)
            Me.columnProtocoloSefazManif = New Global.System.Data.DataColumn("ProtocoloSefazManif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProtocoloSefazManif)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRelNFeRow() As RelNFeRow
            Return CType(Me.NewRow,RelNFeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RelNFeRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RelNFeRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RelNFeRowChangedEvent) Is Nothing) Then
                RaiseEvent RelNFeRowChanged(Me, New RelNFeRowChangeEvent(CType(e.Row,RelNFeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RelNFeRowChangingEvent) Is Nothing) Then
                RaiseEvent RelNFeRowChanging(Me, New RelNFeRowChangeEvent(CType(e.Row,RelNFeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RelNFeRowDeletedEvent) Is Nothing) Then
                RaiseEvent RelNFeRowDeleted(Me, New RelNFeRowChangeEvent(CType(e.Row,RelNFeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RelNFeRowDeletingEvent) Is Nothing) Then
                RaiseEvent RelNFeRowDeleting(Me, New RelNFeRowChangeEvent(CType(e.Row,RelNFeRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRelNFeRow(ByVal row As RelNFeRow)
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
            attribute2.FixedValue = "RelNFeDataTable"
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
    Partial Public Class DivergenciasNCMDataTable
        Inherits Global.System.Data.TypedTableBase(Of DivergenciasNCMRow)
        
        Private columnProduto As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnNCMCadastro As Global.System.Data.DataColumn
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnCNPJCPFEmitente As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnSerie As Global.System.Data.DataColumn
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnNCMNota As Global.System.Data.DataColumn
        
        Private columnAtividade As Global.System.Data.DataColumn
        
        Private columnEANTrib As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DivergenciasNCM"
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
        Public ReadOnly Property NCMCadastroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNCMCadastro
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
        Public ReadOnly Property NCMNotaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNCMNota
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AtividadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtividade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EANTribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEANTrib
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DivergenciasNCMRow
            Get
                Return CType(Me.Rows(index),DivergenciasNCMRow)
            End Get
        End Property
        
        Public Event DivergenciasNCMRowChanging As DivergenciasNCMRowChangeEventHandler
        
        Public Event DivergenciasNCMRowChanged As DivergenciasNCMRowChangeEventHandler
        
    End Class
    
End Class
