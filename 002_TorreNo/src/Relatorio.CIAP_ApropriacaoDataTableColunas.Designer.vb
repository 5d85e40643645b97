Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DTE113DataTable
        Inherits Global.System.Data.TypedTableBase(Of DTE113Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnCOD_MOD = New Global.System.Data.DataColumn("COD_MOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_MOD)
            Me.columnSER = New Global.System.Data.DataColumn("SER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSER)
            Me.columnSUBE113 = New Global.System.Data.DataColumn("SUBE113", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUBE113)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnVL_AJ_ITEM = New Global.System.Data.DataColumn("VL_AJ_ITEM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_AJ_ITEM)
            Me.columnCOD_ITEM = New Global.System.Data.DataColumn("COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM)
            Me.columnNUM_ITEM = New Global.System.Data.DataColumn("NUM_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_ITEM)
            Me.columnNOM_PART = New Global.System.Data.DataColumn("NOM_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_PART)
            Me.columnDESCR_COMPL = New Global.System.Data.DataColumn("DESCR_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCR_COMPL)
            Me.columnALIQ_PART = New Global.System.Data.DataColumn("ALIQ_PART", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ_PART)
            Me.columnVL_ICMS = New Global.System.Data.DataColumn("VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS)
            Me.columnCST_ICMS_ = New Global.System.Data.DataColumn("CST_ICMS ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_ICMS_)
            Me.columnVL_BC_ICMS_ST = New Global.System.Data.DataColumn("VL_BC_ICMS_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ICMS_ST)
            Me.columnALIQ_ST = New Global.System.Data.DataColumn("ALIQ_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ_ST)
            Me.columnVL_ICMS_ST = New Global.System.Data.DataColumn("VL_ICMS_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_ST)
            Me.columnCFOP = New Global.System.Data.DataColumn("CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOP)
            Me.columnVL_OPR = New Global.System.Data.DataColumn("VL_OPR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_OPR)
            Me.columnCFOP_ITEM = New Global.System.Data.DataColumn("CFOP_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOP_ITEM)
            Me.columnCOD_SIT = New Global.System.Data.DataColumn("COD_SIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SIT)
            Me.columnDataHoraEvento = New Global.System.Data.DataColumn("DataHoraEvento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraEvento)
            Me.columnCSTVar = New Global.System.Data.DataColumn("CSTVar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSTVar)
            Me.columnICMSAliqFinalOpeIntVar = New Global.System.Data.DataColumn("ICMSAliqFinalOpeIntVar", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICMSAliqFinalOpeIntVar)
            Me.columnVL_ICMS_CalcVar = New Global.System.Data.DataColumn("VL_ICMS_CalcVar", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_CalcVar)
            Me.columnVL_Diferenca = New Global.System.Data.DataColumn("VL_Diferenca", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_Diferenca)
            Me.columnDescricaoEvento = New Global.System.Data.DataColumn("DescricaoEvento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoEvento)
            Me.columnDataInutilizacaoNFE = New Global.System.Data.DataColumn("DataInutilizacaoNFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataInutilizacaoNFE)
            Me.columnVL_BC_ICMS_Calc = New Global.System.Data.DataColumn("VL_BC_ICMS_Calc", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ICMS_Calc)
            Me.columnCOD_AJ_APUR = New Global.System.Data.DataColumn("COD_AJ_APUR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_AJ_APUR)
            Me.columnUsoItem = New Global.System.Data.DataColumn("UsoItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsoItem)
            Me.columnVL_Creditar = New Global.System.Data.DataColumn("VL_Creditar", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_Creditar)
            Me.columnAliquotaEfetivaReducao = New Global.System.Data.DataColumn("AliquotaEfetivaReducao", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliquotaEfetivaReducao)
            Me.columnAliq_ICMS_Estorno = New Global.System.Data.DataColumn("ALIQ_ICMS_Estorno", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.columnAliq_ICMS_Estorno.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Aliq_ICMS_Estorno")
            Me.columnAliq_ICMS_Estorno.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "Aliq_ICMS_EstornoColumn")
            Me.columnAliq_ICMS_Estorno.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnAliq_ICMS_Estorno")
            Me.columnAliq_ICMS_Estorno.ExtendedProperties.Add("Generator_UserColumnName", "ALIQ_ICMS_Estorno")
            MyBase.Columns.Add(Me.columnAliq_ICMS_Estorno)
            Me.columnVL_ICMS_Estorno = New Global.System.Data.DataColumn("VL_ICMS_Estorno", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_Estorno)
            Me.columnNUM_DOCReferenciado = New Global.System.Data.DataColumn("NUM_DOCReferenciado", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOCReferenciado)
            Me.columnConvenioProtocolo = New Global.System.Data.DataColumn("ConvenioProtocolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConvenioProtocolo)
            Me.columnSAIDACSTpEstorno = New Global.System.Data.DataColumn("SAIDACSTpEstorno", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAIDACSTpEstorno)
            Me.columnICMSReducOpeInterEst = New Global.System.Data.DataColumn("ICMSReducOpeInterEst", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICMSReducOpeInterEst)
            Me.columnNumeroOrdem = New Global.System.Data.DataColumn("NumeroOrdem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroOrdem)
            Me.columnAtiv39ICMS = New Global.System.Data.DataColumn("Ativ39ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtiv39ICMS)
            Me.columnAcima24 = New Global.System.Data.DataColumn("Acima24", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcima24)
            Me.columnE113 = New Global.System.Data.DataColumn("E113", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnE113)
            Me.columnAliquotaSN = New Global.System.Data.DataColumn("AliquotaSN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliquotaSN)
            Me.columnCreditoSN = New Global.System.Data.DataColumn("CreditoSN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreditoSN)
            Me.columnDiferencaSN = New Global.System.Data.DataColumn("DiferencaSN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiferencaSN)
            Me.columnDiferencaTotal = New Global.System.Data.DataColumn("DiferencaTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiferencaTotal)
            Me.columnValorCredICMSSimplesNac = New Global.System.Data.DataColumn("ValorCredICMSSimplesNac", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorCredICMSSimplesNac)
            Me.columnobs1 = New Global.System.Data.DataColumn("obs1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs1)
            Me.columnobs2 = New Global.System.Data.DataColumn("obs2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs2)
            Me.columnobs3 = New Global.System.Data.DataColumn("obs3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs3)
            Me.columnobs4 = New Global.System.Data.DataColumn("obs4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs4)
            Me.columnobs5 = New Global.System.Data.DataColumn("obs5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs5)
            Me.columnosb6 = New Global.System.Data.DataColumn("osb6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnosb6)
            Me.columnobs7 = New Global.System.Data.DataColumn("obs7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs7)
            Me.columnE113_S = New Global.System.Data.DataColumn("E113_S", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnE113_S)
            Me.columnE113_N = New Global.System.Data.DataColumn("E113_N", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnE113_N)
            Me.columnVL_AJ_ITEM.DefaultValue = CType(0D,Decimal)
            Me.columnVL_Creditar.DefaultValue = CType(0D,Decimal)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDTE113Row() As DTE113Row
            Return CType(Me.NewRow,DTE113Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DTE113Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTE113Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DTE113RowChangedEvent) Is Nothing) Then
                RaiseEvent DTE113RowChanged(Me, New DTE113RowChangeEvent(CType(e.Row,DTE113Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DTE113RowChangingEvent) Is Nothing) Then
                RaiseEvent DTE113RowChanging(Me, New DTE113RowChangeEvent(CType(e.Row,DTE113Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DTE113RowDeletedEvent) Is Nothing) Then
                RaiseEvent DTE113RowDeleted(Me, New DTE113RowChangeEvent(CType(e.Row,DTE113Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DTE113RowDeletingEvent) Is Nothing) Then
                RaiseEvent DTE113RowDeleting(Me, New DTE113RowChangeEvent(CType(e.Row,DTE113Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDTE113Row(ByVal row As DTE113Row)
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
            attribute2.FixedValue = "DTE113DataTable"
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
    Partial Public Class CIAP_ApropriacaoDataTable
        Inherits Global.System.Data.TypedTableBase(Of CIAP_ApropriacaoRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event CIAP_ApropriacaoRowChanging As CIAP_ApropriacaoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event CIAP_ApropriacaoRowChanged As CIAP_ApropriacaoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event CIAP_ApropriacaoRowDeleting As CIAP_ApropriacaoRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event CIAP_ApropriacaoRowDeleted As CIAP_ApropriacaoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CIAP_Apropriacao"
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
        Public ReadOnly Property COL01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL02
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL03
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL04
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL05
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL06
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL07
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL08
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL09
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL11
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL21Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL21
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL22Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL22
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL23Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL23
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL26
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL27
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL28Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL28
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL29Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL29
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL30Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL30
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL31Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL31
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL32Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL32
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL33Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL33
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL34Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL34
            End Get
        End Property
        
    End Class
    
End Class
