Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class NFEventosRecusaDataTable
        Inherits Global.System.Data.TypedTableBase(Of NFEventosRecusaRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "NFEventosRecusa"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As NFEventosRecusaRow
            Get
                Return CType(Me.Rows(index),NFEventosRecusaRow)
            End Get
        End Property
        
        Public Event NFEventosRecusaRowChanging As NFEventosRecusaRowChangeEventHandler
        
        Public Event NFEventosRecusaRowChanged As NFEventosRecusaRowChangeEventHandler
        
        Public Event NFEventosRecusaRowDeleted As NFEventosRecusaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddNFEventosRecusaRow(ByVal row As NFEventosRecusaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NFEventosRecusaDataTable = CType(MyBase.Clone,NFEventosRecusaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NFEventosRecusaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewNFEventosRecusaRow() As NFEventosRecusaRow
            Return CType(Me.NewRow,NFEventosRecusaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NFEventosRecusaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NFEventosRecusaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NFEventosRecusaRowChangedEvent) Is Nothing) Then
                RaiseEvent NFEventosRecusaRowChanged(Me, New NFEventosRecusaRowChangeEvent(CType(e.Row,NFEventosRecusaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NFEventosRecusaRowChangingEvent) Is Nothing) Then
                RaiseEvent NFEventosRecusaRowChanging(Me, New NFEventosRecusaRowChangeEvent(CType(e.Row,NFEventosRecusaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NFEventosRecusaRowDeletedEvent) Is Nothing) Then
                RaiseEvent NFEventosRecusaRowDeleted(Me, New NFEventosRecusaRowChangeEvent(CType(e.Row,NFEventosRecusaRow), e.Action))
            End If
        End Sub
        
        Public Event NFEventosRecusaRowDeleting As NFEventosRecusaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent NFEventosRecusaRowDeleting(Me, New NFEventosRecusaRowChangeEvent(CType(e.Row,NFEventosRecusaRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveNFEventosRecusaRow(ByVal row As NFEventosRecusaRow)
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
            attribute2.FixedValue = "NFEventosRecusaDataTable"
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
    Public Class ProdutorRuralConsolidadoDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProdutorRuralConsolidadoRow)
        
        Private columnCaixaEntrada As Global.System.Data.DataColumn
        
        Private columnCOD_ITEM As Global.System.Data.DataColumn
        
        Private columnMUN As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnVL_ENTRADA As Global.System.Data.DataColumn
        
        Private columnVL_DEVOLUCAO As Global.System.Data.DataColumn
        
        Private columnVL_SLD_ANTERIOR As Global.System.Data.DataColumn
        
        Private columnVL_SLD_PERIODO As Global.System.Data.DataColumn
        
        Private columnVALOR As Global.System.Data.DataColumn
        
        Private columnALIQUOTA As Global.System.Data.DataColumn
        
        Private columnVALORCALCULADO As Global.System.Data.DataColumn
        
        Private columnNome As Global.System.Data.DataColumn
        
        Private columnVALOR_ITEM As Global.System.Data.DataColumn
        
        Private columnVALOR_DEVOLUCAO As Global.System.Data.DataColumn
        
        Private columnVIGENCIA As Global.System.Data.DataColumn
        
        Private columnVALORCALCULADO_INSS As Global.System.Data.DataColumn
        
        Private columnVALORCALCULADO_RAT As Global.System.Data.DataColumn
        
        Private columnVALORCALCULADO_SENAR As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ProdutorRuralConsolidado"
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
        Public ReadOnly Property COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMUN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ENTRADAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ENTRADA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_DEVOLUCAOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_DEVOLUCAO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_SLD_ANTERIORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_SLD_ANTERIOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_SLD_PERIODOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_SLD_PERIODO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALIQUOTAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALIQUOTA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALORCALCULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALORCALCULADO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALOR_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALOR_DEVOLUCAOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_DEVOLUCAO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VIGENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVIGENCIA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALORCALCULADO_INSSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALORCALCULADO_INSS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALORCALCULADO_RATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALORCALCULADO_RAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALORCALCULADO_SENARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALORCALCULADO_SENAR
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProdutorRuralConsolidadoRow
            Get
                Return CType(Me.Rows(index),ProdutorRuralConsolidadoRow)
            End Get
        End Property
        
        Public Event ProdutorRuralConsolidadoRowChanging As ProdutorRuralConsolidadoRowChangeEventHandler
        
        Public Event ProdutorRuralConsolidadoRowChanged As ProdutorRuralConsolidadoRowChangeEventHandler
        
        Public Event ProdutorRuralConsolidadoRowDeleting As ProdutorRuralConsolidadoRowChangeEventHandler
        
        Public Event ProdutorRuralConsolidadoRowDeleted As ProdutorRuralConsolidadoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddProdutorRuralConsolidadoRow(ByVal row As ProdutorRuralConsolidadoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddProdutorRuralConsolidadoRow(ByVal CaixaEntrada As String, ByVal COD_ITEM As String, ByVal MUN As String, ByVal RazaoSocial As String, ByVal VL_ENTRADA As String, ByVal VL_DEVOLUCAO As String, ByVal VL_SLD_ANTERIOR As String, ByVal VL_SLD_PERIODO As String, ByVal VALOR As String, ByVal ALIQUOTA As String, ByVal VALORCALCULADO As String, ByVal Nome As String, ByVal VALOR_ITEM As Decimal, ByVal VALOR_DEVOLUCAO As Decimal, ByVal VIGENCIA As Decimal, ByVal VALORCALCULADO_INSS As String, ByVal VALORCALCULADO_RAT As String, ByVal VALORCALCULADO_SENAR As String) As ProdutorRuralConsolidadoRow
            Dim rowProdutorRuralConsolidadoRow As ProdutorRuralConsolidadoRow = CType(Me.NewRow,ProdutorRuralConsolidadoRow)
            Dim columnValuesArray() As Object = New Object() {CaixaEntrada, COD_ITEM, MUN, RazaoSocial, VL_ENTRADA, VL_DEVOLUCAO, VL_SLD_ANTERIOR, VL_SLD_PERIODO, VALOR, ALIQUOTA, VALORCALCULADO, Nome, VALOR_ITEM, VALOR_DEVOLUCAO, VIGENCIA, VALORCALCULADO_INSS, VALORCALCULADO_RAT, VALORCALCULADO_SENAR}
            rowProdutorRuralConsolidadoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProdutorRuralConsolidadoRow)
            Return rowProdutorRuralConsolidadoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProdutorRuralConsolidadoDataTable = CType(MyBase.Clone,ProdutorRuralConsolidadoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProdutorRuralConsolidadoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCaixaEntrada = MyBase.Columns("CaixaEntrada")
            Me.columnCOD_ITEM = MyBase.Columns("COD_ITEM")
            Me.columnMUN = MyBase.Columns("MUN")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnVL_ENTRADA = MyBase.Columns("VL_ENTRADA")
            Me.columnVL_DEVOLUCAO = MyBase.Columns("VL_DEVOLUCAO")
            Me.columnVL_SLD_ANTERIOR = MyBase.Columns("VL_SLD_ANTERIOR")
            Me.columnVL_SLD_PERIODO = MyBase.Columns("VL_SLD_PERIODO")
            Me.columnVALOR = MyBase.Columns("VALOR")
            Me.columnALIQUOTA = MyBase.Columns("ALIQUOTA")
            Me.columnVALORCALCULADO = MyBase.Columns("VALORCALCULADO")
            Me.columnNome = MyBase.Columns("Nome")
            Me.columnVALOR_ITEM = MyBase.Columns("VALOR_ITEM")
            Me.columnVALOR_DEVOLUCAO = MyBase.Columns("VALOR_DEVOLUCAO")
            Me.columnVIGENCIA = MyBase.Columns("VIGENCIA")
            Me.columnVALORCALCULADO_INSS = MyBase.Columns("VALORCALCULADO_INSS")
            Me.columnVALORCALCULADO_RAT = MyBase.Columns("VALORCALCULADO_RAT")
            Me.columnVALORCALCULADO_SENAR = MyBase.Columns("VALORCALCULADO_SENAR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCaixaEntrada = New Global.System.Data.DataColumn("CaixaEntrada", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCaixaEntrada)
            Me.columnCOD_ITEM = New Global.System.Data.DataColumn("COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM)
            Me.columnMUN = New Global.System.Data.DataColumn("MUN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMUN)
            Me.columnRazaoSocial = New Global.System.Data.DataColumn("RazaoSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocial)
            Me.columnVL_ENTRADA = New Global.System.Data.DataColumn("VL_ENTRADA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ENTRADA)
            Me.columnVL_DEVOLUCAO = New Global.System.Data.DataColumn("VL_DEVOLUCAO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_DEVOLUCAO)
            Me.columnVL_SLD_ANTERIOR = New Global.System.Data.DataColumn("VL_SLD_ANTERIOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_SLD_ANTERIOR)
            Me.columnVL_SLD_PERIODO = New Global.System.Data.DataColumn("VL_SLD_PERIODO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_SLD_PERIODO)
            Me.columnVALOR = New Global.System.Data.DataColumn("VALOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR)
            Me.columnALIQUOTA = New Global.System.Data.DataColumn("ALIQUOTA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQUOTA)
            Me.columnVALORCALCULADO = New Global.System.Data.DataColumn("VALORCALCULADO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALORCALCULADO)
            Me.columnNome = New Global.System.Data.DataColumn("Nome", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNome)
            Me.columnVALOR_ITEM = New Global.System.Data.DataColumn("VALOR_ITEM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR_ITEM)
            Me.columnVALOR_DEVOLUCAO = New Global.System.Data.DataColumn("VALOR_DEVOLUCAO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR_DEVOLUCAO)
            Me.columnVIGENCIA = New Global.System.Data.DataColumn("VIGENCIA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVIGENCIA)
            Me.columnVALORCALCULADO_INSS = New Global.System.Data.DataColumn("VALORCALCULADO_INSS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALORCALCULADO_INSS)
            Me.columnVALORCALCULADO_RAT = New Global.System.Data.DataColumn("VALORCALCULADO_RAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALORCALCULADO_RAT)
            Me.columnVALORCALCULADO_SENAR = New Global.System.Data.DataColumn("VALORCALCULADO_SENAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALORCALCULADO_SENAR)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewProdutorRuralConsolidadoRow() As ProdutorRuralConsolidadoRow
            Return CType(Me.NewRow,ProdutorRuralConsolidadoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProdutorRuralConsolidadoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProdutorRuralConsolidadoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProdutorRuralConsolidadoRowChanged(Me, New ProdutorRuralConsolidadoRowChangeEvent(CType(e.Row,ProdutorRuralConsolidadoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProdutorRuralConsolidadoRowChanging(Me, New ProdutorRuralConsolidadoRowChangeEvent(CType(e.Row,ProdutorRuralConsolidadoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProdutorRuralConsolidadoRowDeleted(Me, New ProdutorRuralConsolidadoRowChangeEvent(CType(e.Row,ProdutorRuralConsolidadoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProdutorRuralConsolidadoRowDeleting(Me, New ProdutorRuralConsolidadoRowChangeEvent(CType(e.Row,ProdutorRuralConsolidadoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveProdutorRuralConsolidadoRow(ByVal row As ProdutorRuralConsolidadoRow)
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
            attribute2.FixedValue = "ProdutorRuralConsolidadoDataTable"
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
