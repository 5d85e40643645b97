Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BufferBem_G125DataTable
        Inherits Global.System.Data.TypedTableBase(Of BufferBem_G125Row)
        
        Private columnAno As Global.System.Data.DataColumn
        
        Private columnMes As Global.System.Data.DataColumn
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnCOD_IND_BEM As Global.System.Data.DataColumn
        
        Private columnTipo As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnVidaUtilMeses As Global.System.Data.DataColumn
        
        Private columnDescricaoUsoBem As Global.System.Data.DataColumn
        
        Private columnContaContabilBem As Global.System.Data.DataColumn
        
        Private columnDescricaoContaContabil As Global.System.Data.DataColumn
        
        Private columnDT_MOV As Global.System.Data.DataColumn
        
        Private columnTIPO_MOV As Global.System.Data.DataColumn
        
        Private columnVL_IMOB_ICMS_OP As Global.System.Data.DataColumn
        
        Private columnVL_IMOB_ICMS_ST As Global.System.Data.DataColumn
        
        Private columnVL_IMOB_ICMS_FRT As Global.System.Data.DataColumn
        
        Private columnVL_IMOB_ICMS_DIF As Global.System.Data.DataColumn
        
        Private columnNUM_PARC As Global.System.Data.DataColumn
        
        Private columnVL_PARC_PASS As Global.System.Data.DataColumn
        
        Private columnCentroCusto As Global.System.Data.DataColumn
        
        Private columnCodigoBemPrincipal As Global.System.Data.DataColumn
        
        Private columnDescricaoBemPrincipal As Global.System.Data.DataColumn
        
        Private columnContaBemPrincipal As Global.System.Data.DataColumn
        
        Private columnDescricaoContaBemPrincipal As Global.System.Data.DataColumn
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnCOD_MOD As Global.System.Data.DataColumn
        
        Private columnCHV_NFE As Global.System.Data.DataColumn
        
        Private columnCNPJCPF As Global.System.Data.DataColumn
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private columnRAZAOSOCIAL As Global.System.Data.DataColumn
        
        Public Event BufferBem_G125RowChanging As BufferBem_G125RowChangeEventHandler
        
        Public Event BufferBem_G125RowChanged As BufferBem_G125RowChangeEventHandler
        
        Public Event BufferBem_G125RowDeleting As BufferBem_G125RowChangeEventHandler
        
        Public Event BufferBem_G125RowDeleted As BufferBem_G125RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAno = MyBase.Columns("Ano")
            Me.columnMes = MyBase.Columns("Mes")
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
            Me.columnCOD_IND_BEM = MyBase.Columns("COD_IND_BEM")
            Me.columnTipo = MyBase.Columns("Tipo")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnVidaUtilMeses = MyBase.Columns("VidaUtilMeses")
            Me.columnDescricaoUsoBem = MyBase.Columns("DescricaoUsoBem")
            Me.columnContaContabilBem = MyBase.Columns("ContaContabilBem")
            Me.columnDescricaoContaContabil = MyBase.Columns("DescricaoContaContabil")
            Me.columnDT_MOV = MyBase.Columns("DT_MOV")
            Me.columnTIPO_MOV = MyBase.Columns("TIPO_MOV")
            Me.columnVL_IMOB_ICMS_OP = MyBase.Columns("VL_IMOB_ICMS_OP")
            Me.columnVL_IMOB_ICMS_ST = MyBase.Columns("VL_IMOB_ICMS_ST")
            Me.columnVL_IMOB_ICMS_FRT = MyBase.Columns("VL_IMOB_ICMS_FRT")
            Me.columnVL_IMOB_ICMS_DIF = MyBase.Columns("VL_IMOB_ICMS_DIF")
            Me.columnNUM_PARC = MyBase.Columns("NUM_PARC")
            Me.columnVL_PARC_PASS = MyBase.Columns("VL_PARC_PASS")
            Me.columnCentroCusto = MyBase.Columns("CentroCusto")
            Me.columnCodigoBemPrincipal = MyBase.Columns("CodigoBemPrincipal")
            Me.columnDescricaoBemPrincipal = MyBase.Columns("DescricaoBemPrincipal")
            Me.columnContaBemPrincipal = MyBase.Columns("ContaBemPrincipal")
            Me.columnDescricaoContaBemPrincipal = MyBase.Columns("DescricaoContaBemPrincipal")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnCOD_MOD = MyBase.Columns("COD_MOD")
            Me.columnCHV_NFE = MyBase.Columns("CHV_NFE")
            Me.columnCNPJCPF = MyBase.Columns("CNPJCPF")
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnRAZAOSOCIAL = MyBase.Columns("RAZAOSOCIAL")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAno = New Global.System.Data.DataColumn("Ano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAno)
            Me.columnMes = New Global.System.Data.DataColumn("Mes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMes)
            Me.columnCaixaEntrada = New Global.System.Data.DataColumn("CaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaixaEntrada)
            Me.columnCOD_IND_BEM = New Global.System.Data.DataColumn("COD_IND_BEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_IND_BEM)
            Me.columnTipo = New Global.System.Data.DataColumn("Tipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipo)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnVidaUtilMeses = New Global.System.Data.DataColumn("VidaUtilMeses", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVidaUtilMeses)
            Me.columnDescricaoUsoBem = New Global.System.Data.DataColumn("DescricaoUsoBem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoUsoBem)
            Me.columnContaContabilBem = New Global.System.Data.DataColumn("ContaContabilBem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContaContabilBem)
            Me.columnDescricaoContaContabil = New Global.System.Data.DataColumn("DescricaoContaContabil", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoContaContabil)
            Me.columnDT_MOV = New Global.System.Data.DataColumn("DT_MOV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_MOV)
            Me.columnTIPO_MOV = New Global.System.Data.DataColumn("TIPO_MOV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_MOV)
            Me.columnVL_IMOB_ICMS_OP = New Global.System.Data.DataColumn("VL_IMOB_ICMS_OP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_IMOB_ICMS_OP)
            Me.columnVL_IMOB_ICMS_ST = New Global.System.Data.DataColumn("VL_IMOB_ICMS_ST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_IMOB_ICMS_ST)
            Me.columnVL_IMOB_ICMS_FRT = New Global.System.Data.DataColumn("VL_IMOB_ICMS_FRT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_IMOB_ICMS_FRT)
            Me.columnVL_IMOB_ICMS_DIF = New Global.System.Data.DataColumn("VL_IMOB_ICMS_DIF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_IMOB_ICMS_DIF)
            Me.columnNUM_PARC = New Global.System.Data.DataColumn("NUM_PARC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_PARC)
            Me.columnVL_PARC_PASS = New Global.System.Data.DataColumn("VL_PARC_PASS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_PARC_PASS)
            Me.columnCentroCusto = New Global.System.Data.DataColumn("CentroCusto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCentroCusto)
            Me.columnCodigoBemPrincipal = New Global.System.Data.DataColumn("CodigoBemPrincipal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoBemPrincipal)
            Me.columnDescricaoBemPrincipal = New Global.System.Data.DataColumn("DescricaoBemPrincipal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoBemPrincipal)
            Me.columnContaBemPrincipal = New Global.System.Data.DataColumn("ContaBemPrincipal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContaBemPrincipal)
            Me.columnDescricaoContaBemPrincipal = New Global.System.Data.DataColumn("DescricaoContaBemPrincipal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoContaBemPrincipal)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnCOD_MOD = New Global.System.Data.DataColumn("COD_MOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_MOD)
            Me.columnCHV_NFE = New Global.System.Data.DataColumn("CHV_NFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHV_NFE)
            Me.columnCNPJCPF = New Global.System.Data.DataColumn("CNPJCPF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCNPJCPF)
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnRAZAOSOCIAL = New Global.System.Data.DataColumn("RAZAOSOCIAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRAZAOSOCIAL)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBufferBem_G125Row() As BufferBem_G125Row
            Return CType(Me.NewRow,BufferBem_G125Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BufferBem_G125Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BufferBem_G125Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BufferBem_G125RowChangedEvent) Is Nothing) Then
                RaiseEvent BufferBem_G125RowChanged(Me, New BufferBem_G125RowChangeEvent(CType(e.Row,BufferBem_G125Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BufferBem_G125RowChangingEvent) Is Nothing) Then
                RaiseEvent BufferBem_G125RowChanging(Me, New BufferBem_G125RowChangeEvent(CType(e.Row,BufferBem_G125Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BufferBem_G125RowDeletedEvent) Is Nothing) Then
                RaiseEvent BufferBem_G125RowDeleted(Me, New BufferBem_G125RowChangeEvent(CType(e.Row,BufferBem_G125Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BufferBem_G125RowDeletingEvent) Is Nothing) Then
                RaiseEvent BufferBem_G125RowDeleting(Me, New BufferBem_G125RowChangeEvent(CType(e.Row,BufferBem_G125Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBufferBem_G125Row(ByVal row As BufferBem_G125Row)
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
            attribute2.FixedValue = "BufferBem_G125DataTable"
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
    Partial Public Class G126DataTable
        Inherits Global.System.Data.TypedTableBase(Of G126Row)
        
        Private columnAno As Global.System.Data.DataColumn
        
        Private columnMes As Global.System.Data.DataColumn
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnCOD_IND_BEM As Global.System.Data.DataColumn
        
        Private columnDT_INI As Global.System.Data.DataColumn
        
        Private columnDT_FIM As Global.System.Data.DataColumn
        
        Private columnNUM_PARC As Global.System.Data.DataColumn
        
        Private columnVL_PARC_PASS As Global.System.Data.DataColumn
        
        Private columnVL_TRIB_OC As Global.System.Data.DataColumn
        
        Private columnVL_TOTAL As Global.System.Data.DataColumn
        
        Private columnIND_PER_SAI As Global.System.Data.DataColumn
        
        Private columnVL_PARC_APROP As Global.System.Data.DataColumn
        
        Private columnDescricaoBem As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "G126"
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
        Public ReadOnly Property CaixaEntradaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCaixaEntrada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_IND_BEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_IND_BEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_INIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_INI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_FIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_FIM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_PARCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_PARC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_PARC_PASSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_PARC_PASS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_TRIB_OCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_TRIB_OC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_TOTALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_TOTAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IND_PER_SAIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIND_PER_SAI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_PARC_APROPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_PARC_APROP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoBemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoBem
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As G126Row
            Get
                Return CType(Me.Rows(index),G126Row)
            End Get
        End Property
        
        Public Event G126RowChanging As G126RowChangeEventHandler
        
        Public Event G126RowChanged As G126RowChangeEventHandler
        
        Public Event G126RowDeleting As G126RowChangeEventHandler
        
        Public Event G126RowDeleted As G126RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddG126Row(ByVal row As G126Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddG126Row( _
                    ByVal Ano As String,  _
                    ByVal Mes As String,  _
                    ByVal CaixaEntrada As String,  _
                    ByVal COD_IND_BEM As String,  _
                    ByVal DT_INI As String,  _
                    ByVal DT_FIM As String,  _
                    ByVal NUM_PARC As String,  _
                    ByVal VL_PARC_PASS As String,  _
                    ByVal VL_TRIB_OC As String,  _
                    ByVal VL_TOTAL As String,  _
                    ByVal IND_PER_SAI As String,  _
                    ByVal VL_PARC_APROP As String,  _
                    ByVal DescricaoBem As String) As G126Row
            Dim rowG126Row As G126Row = CType(Me.NewRow,G126Row)
            Dim columnValuesArray() As Object = New Object() {Ano, Mes, CaixaEntrada, COD_IND_BEM, DT_INI, DT_FIM, NUM_PARC, VL_PARC_PASS, VL_TRIB_OC, VL_TOTAL, IND_PER_SAI, VL_PARC_APROP, DescricaoBem}
            rowG126Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowG126Row)
            Return rowG126Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As G126DataTable = CType(MyBase.Clone,G126DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New G126DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAno = MyBase.Columns("Ano")
            Me.columnMes = MyBase.Columns("Mes")
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
            Me.columnCOD_IND_BEM = MyBase.Columns("COD_IND_BEM")
            Me.columnDT_INI = MyBase.Columns("DT_INI")
            Me.columnDT_FIM = MyBase.Columns("DT_FIM")
            Me.columnNUM_PARC = MyBase.Columns("NUM_PARC")
            Me.columnVL_PARC_PASS = MyBase.Columns("VL_PARC_PASS")
            Me.columnVL_TRIB_OC = MyBase.Columns("VL_TRIB_OC")
            Me.columnVL_TOTAL = MyBase.Columns("VL_TOTAL")
            Me.columnIND_PER_SAI = MyBase.Columns("IND_PER_SAI")
            Me.columnVL_PARC_APROP = MyBase.Columns("VL_PARC_APROP")
            Me.columnDescricaoBem = MyBase.Columns("DescricaoBem")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAno = New Global.System.Data.DataColumn("Ano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAno)
            Me.columnMes = New Global.System.Data.DataColumn("Mes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMes)
            Me.columnCaixaEntrada = New Global.System.Data.DataColumn("CaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaixaEntrada)
            Me.columnCOD_IND_BEM = New Global.System.Data.DataColumn("COD_IND_BEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_IND_BEM)
            Me.columnDT_INI = New Global.System.Data.DataColumn("DT_INI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_INI)
            Me.columnDT_FIM = New Global.System.Data.DataColumn("DT_FIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_FIM)
            Me.columnNUM_PARC = New Global.System.Data.DataColumn("NUM_PARC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_PARC)
            Me.columnVL_PARC_PASS = New Global.System.Data.DataColumn("VL_PARC_PASS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_PARC_PASS)
            Me.columnVL_TRIB_OC = New Global.System.Data.DataColumn("VL_TRIB_OC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_TRIB_OC)
            Me.columnVL_TOTAL = New Global.System.Data.DataColumn("VL_TOTAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_TOTAL)
            Me.columnIND_PER_SAI = New Global.System.Data.DataColumn("IND_PER_SAI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIND_PER_SAI)
            Me.columnVL_PARC_APROP = New Global.System.Data.DataColumn("VL_PARC_APROP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_PARC_APROP)
            Me.columnDescricaoBem = New Global.System.Data.DataColumn("DescricaoBem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoBem)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewG126Row() As G126Row
            Return CType(Me.NewRow,G126Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New G126Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(G126Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.G126RowChangedEvent) Is Nothing) Then
                RaiseEvent G126RowChanged(Me, New G126RowChangeEvent(CType(e.Row,G126Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.G126RowChangingEvent) Is Nothing) Then
                RaiseEvent G126RowChanging(Me, New G126RowChangeEvent(CType(e.Row,G126Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.G126RowDeletedEvent) Is Nothing) Then
                RaiseEvent G126RowDeleted(Me, New G126RowChangeEvent(CType(e.Row,G126Row), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
