Option Strict Off
Option Explicit On

Partial Public Class DataSetSNReceita
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ReparticaoTributosDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReparticaoTributosRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddReparticaoTributosRow(ByVal Totais As String, ByVal IRPJ As String, ByVal CSLL As String, ByVal COFINS As String, ByVal PIS As String, ByVal CPP As String, ByVal ICMS As String) As ReparticaoTributosRow
            Dim rowReparticaoTributosRow As ReparticaoTributosRow = CType(Me.NewRow,ReparticaoTributosRow)
            Dim columnValuesArray() As Object = New Object() {Totais, IRPJ, CSLL, COFINS, PIS, CPP, ICMS}
            rowReparticaoTributosRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowReparticaoTributosRow)
            Return rowReparticaoTributosRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReparticaoTributosDataTable = CType(MyBase.Clone,ReparticaoTributosDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReparticaoTributosDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTotais = MyBase.Columns("Totais")
            Me.columnIRPJ = MyBase.Columns("IRPJ")
            Me.columnCSLL = MyBase.Columns("CSLL")
            Me.columnCOFINS = MyBase.Columns("COFINS")
            Me.columnPIS = MyBase.Columns("PIS")
            Me.columnCPP = MyBase.Columns("CPP")
            Me.columnICMS = MyBase.Columns("ICMS")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTotais = New Global.System.Data.DataColumn("Totais", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotais)
            Me.columnIRPJ = New Global.System.Data.DataColumn("IRPJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIRPJ)
            Me.columnCSLL = New Global.System.Data.DataColumn("CSLL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSLL)
            Me.columnCOFINS = New Global.System.Data.DataColumn("COFINS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOFINS)
            Me.columnPIS = New Global.System.Data.DataColumn("PIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPIS)
            Me.columnCPP = New Global.System.Data.DataColumn("CPP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCPP)
            Me.columnICMS = New Global.System.Data.DataColumn("ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICMS)
            Me.columnTotais.Caption = "data"
            Me.columnIRPJ.Caption = "valor"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewReparticaoTributosRow() As ReparticaoTributosRow
            Return CType(Me.NewRow,ReparticaoTributosRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReparticaoTributosRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReparticaoTributosRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ReparticaoTributosRowChangedEvent) Is Nothing) Then
                RaiseEvent ReparticaoTributosRowChanged(Me, New ReparticaoTributosRowChangeEvent(CType(e.Row,ReparticaoTributosRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ReparticaoTributosRowChangingEvent) Is Nothing) Then
                RaiseEvent ReparticaoTributosRowChanging(Me, New ReparticaoTributosRowChangeEvent(CType(e.Row,ReparticaoTributosRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ReparticaoTributosRowDeletedEvent) Is Nothing) Then
                RaiseEvent ReparticaoTributosRowDeleted(Me, New ReparticaoTributosRowChangeEvent(CType(e.Row,ReparticaoTributosRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ReparticaoTributosRowDeletingEvent) Is Nothing) Then
                RaiseEvent ReparticaoTributosRowDeleting(Me, New ReparticaoTributosRowChangeEvent(CType(e.Row,ReparticaoTributosRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveReparticaoTributosRow(ByVal row As ReparticaoTributosRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetSNReceita = New DataSetSNReceita()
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
            attribute2.FixedValue = "ReparticaoTributosDataTable"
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
    Public Class RelatorioRow
        Inherits Global.System.Data.DataRow
        
        Private tableRelatorio As RelatorioDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelatorio = CType(Me.Table,RelatorioDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nome() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.nomeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nome' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.nomeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cnpjinterventor() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.cnpjinterventorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cnpjinterventor' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.cnpjinterventorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property anexo() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.anexoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anexo' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.anexoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property descricao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.descricaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'descricao' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.descricaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property receita_bruta() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.receita_brutaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'receita bruta' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.receita_brutaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aliq() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.aliqColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'aliq' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.aliqColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property imposto() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.impostoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imposto' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.impostoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataPeriodo() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.DataPeriodoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataPeriodo' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.DataPeriodoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aliqCalc() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelatorio.aliqCalcColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'aliqCalc' in table 'Relatorio' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelatorio.aliqCalcColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnomeNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.nomeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnomeNull()
            Me(Me.tableRelatorio.nomeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscnpjinterventorNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.cnpjinterventorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcnpjinterventorNull()
            Me(Me.tableRelatorio.cnpjinterventorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsanexoNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.anexoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetanexoNull()
            Me(Me.tableRelatorio.anexoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescricaoNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.descricaoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescricaoNull()
            Me(Me.tableRelatorio.descricaoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isreceita_brutaNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.receita_brutaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setreceita_brutaNull()
            Me(Me.tableRelatorio.receita_brutaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaliqNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.aliqColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaliqNull()
            Me(Me.tableRelatorio.aliqColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimpostoNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.impostoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimpostoNull()
            Me(Me.tableRelatorio.impostoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDataPeriodoNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.DataPeriodoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDataPeriodoNull()
            Me(Me.tableRelatorio.DataPeriodoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaliqCalcNull() As Boolean
            Return Me.IsNull(Me.tableRelatorio.aliqCalcColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaliqCalcNull()
            Me(Me.tableRelatorio.aliqCalcColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ValoresdaFolhaRow
        Inherits Global.System.Data.DataRow
        
        Private tableValoresdaFolha As ValoresdaFolhaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableValoresdaFolha = CType(Me.Table,ValoresdaFolhaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data() As String
            Get
                Try 
                    Return CType(Me(Me.tableValoresdaFolha.dataColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'data' in table 'ValoresdaFolha' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValoresdaFolha.dataColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property valor() As String
            Get
                Try 
                    Return CType(Me(Me.tableValoresdaFolha.valorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'valor' in table 'ValoresdaFolha' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableValoresdaFolha.valorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdataNull() As Boolean
            Return Me.IsNull(Me.tableValoresdaFolha.dataColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdataNull()
            Me(Me.tableValoresdaFolha.dataColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalorNull() As Boolean
            Return Me.IsNull(Me.tableValoresdaFolha.valorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalorNull()
            Me(Me.tableValoresdaFolha.valorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DetalhamentoRow
        Inherits Global.System.Data.DataRow
        
        Private tableDetalhamento As DetalhamentoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDetalhamento = CType(Me.Table,DetalhamentoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceitaBruta() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.ReceitaBrutaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceitaBruta' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.ReceitaBrutaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSTPisCofins() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.CSTPisCofinsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSTPisCofins' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.CSTPisCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescCSTPisCofins() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.DescCSTPisCofinsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescCSTPisCofins' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.DescCSTPisCofinsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSOSNICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.CSOSNICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSOSNICMS' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.CSOSNICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DescricaoCSTICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.DescricaoCSTICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DescricaoCSTICMS' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.DescricaoCSTICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IRPJ() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.IRPJColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IRPJ' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.IRPJColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CSLL() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.CSLLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CSLL' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.CSLLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COFINS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.COFINSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COFINS' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.COFINSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PIS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.PISColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PIS' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.PISColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property INSSCPP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.INSSCPPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'INSSCPP' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.INSSCPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDetalhamento.ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ICMS' in table 'Detalhamento' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDetalhamento.ICMSColumn) = value
            End Set
        End Property
    End Class
    
End Class
