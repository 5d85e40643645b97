Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TSPED_RessarcimentoDataTable
        Inherits Global.System.Data.TypedTableBase(Of TSPED_RessarcimentoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnAno = New Global.System.Data.DataColumn("Ano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAno)
            Me.columnMes = New Global.System.Data.DataColumn("Mes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMes)
            Me.columnIND_OPER = New Global.System.Data.DataColumn("IND_OPER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIND_OPER)
            Me.columnIND_EMIT = New Global.System.Data.DataColumn("IND_EMIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIND_EMIT)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnCOD_MOD = New Global.System.Data.DataColumn("COD_MOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_MOD)
            Me.columnCOD_SIT = New Global.System.Data.DataColumn("COD_SIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_SIT)
            Me.columnSER = New Global.System.Data.DataColumn("SER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSER)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnC170_NUM_ITEM = New Global.System.Data.DataColumn("C170_NUM_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_NUM_ITEM)
            Me.columnC170_COD_ITEM = New Global.System.Data.DataColumn("C170_COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_COD_ITEM)
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnCHV_NFE = New Global.System.Data.DataColumn("CHV_NFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHV_NFE)
            Me.columnC170_CFOP = New Global.System.Data.DataColumn("C170_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CFOP)
            Me.columnC170_QTD = New Global.System.Data.DataColumn("C170_QTD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_QTD)
            Me.columnC170_VL_ITEM = New Global.System.Data.DataColumn("C170_VL_ITEM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ITEM)
            Me.columnC170_ALIQ_ICMS_CADPROD = New Global.System.Data.DataColumn("C170_ALIQ_ICMS_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_ICMS_CADPROD)
            Me.columnC176_VL_ICMS_UNIT = New Global.System.Data.DataColumn("C176_VL_ICMS_UNIT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC176_VL_ICMS_UNIT)
            Me.columnC176_VL_ICMS_ST_UNIT = New Global.System.Data.DataColumn("C176_VL_ICMS_ST_UNIT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC176_VL_ICMS_ST_UNIT)
            Me.columnC197_VL_ICMS_UNIT = New Global.System.Data.DataColumn("C197_VL_ICMS_UNIT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC197_VL_ICMS_UNIT)
            Me.columnC197_VL_ICMS_ST_UNIT = New Global.System.Data.DataColumn("C197_VL_ICMS_ST_UNIT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC197_VL_ICMS_ST_UNIT)
            Me.columnAnoCred = New Global.System.Data.DataColumn("AnoCred", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnoCred)
            Me.columnMesCred = New Global.System.Data.DataColumn("MesCred", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMesCred)
            Me.columnR_Ano = New Global.System.Data.DataColumn("R_Ano", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_Ano)
            Me.columnR_Mes = New Global.System.Data.DataColumn("R_Mes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_Mes)
            Me.columnR_IND_OPER = New Global.System.Data.DataColumn("R_IND_OPER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_IND_OPER)
            Me.columnR_IND_EMIT = New Global.System.Data.DataColumn("R_IND_EMIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_IND_EMIT)
            Me.columnR_COD_PART = New Global.System.Data.DataColumn("R_COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_COD_PART)
            Me.columnR_COD_MOD = New Global.System.Data.DataColumn("R_COD_MOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_COD_MOD)
            Me.columnR_COD_SIT = New Global.System.Data.DataColumn("R_COD_SIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_COD_SIT)
            Me.columnR_SER = New Global.System.Data.DataColumn("R_SER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_SER)
            Me.columnR_NUM_DOC = New Global.System.Data.DataColumn("R_NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_NUM_DOC)
            Me.columnR_C170_NUM_ITEM = New Global.System.Data.DataColumn("R_C170_NUM_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_C170_NUM_ITEM)
            Me.columnPKNotaSaida = New Global.System.Data.DataColumn("PKNotaSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPKNotaSaida)
            Me.columnR_C170_QTD = New Global.System.Data.DataColumn("R_C170_QTD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_C170_QTD)
            Me.columnC176_QTD = New Global.System.Data.DataColumn("C176_QTD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC176_QTD)
            Me.columnR_C170_COD_ITEM = New Global.System.Data.DataColumn("R_C170_COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_C170_COD_ITEM)
            Me.columnDT_E_S = New Global.System.Data.DataColumn("DT_E_S", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_E_S)
            Me.columnC170_VL_ICMS = New Global.System.Data.DataColumn("C170_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS)
            Me.columnC170_VL_ICMS_ST = New Global.System.Data.DataColumn("C170_VL_ICMS_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS_ST)
            Me.columnNUM_DA = New Global.System.Data.DataColumn("NUM_DA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DA)
            Me.columnValorICMSCalculado = New Global.System.Data.DataColumn("ValorICMSCalculado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMSCalculado)
            Me.columnValorICMSSubsCalculado = New Global.System.Data.DataColumn("ValorICMSSubsCalculado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMSSubsCalculado)
            Me.columnC170_ALIQ_ICMS_ST_CADPROD = New Global.System.Data.DataColumn("C170_ALIQ_ICMS_ST_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_ICMS_ST_CADPROD)
            Me.columnC170_DESCR_COMPL = New Global.System.Data.DataColumn("C170_DESCR_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_DESCR_COMPL)
            Me.columnR150_PART_NOME = New Global.System.Data.DataColumn("R150_PART_NOME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR150_PART_NOME)
            Me.columnFatorConvEstoque = New Global.System.Data.DataColumn("FatorConvEstoque", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFatorConvEstoque)
            Me.columnAtividade = New Global.System.Data.DataColumn("Atividade", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtividade)
            Me.columnC170_UNID = New Global.System.Data.DataColumn("C170_UNID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_UNID)
            Me.columnIND_EMIT.Caption = "Ano"
            Me.columnCOD_SIT.Caption = "Ano"
            Me.columnAnoCred.Caption = "Ano9"
            Me.columnMesCred.Caption = "Ano9"
            Me.columnR_Ano.Caption = "Ano9"
            Me.columnR_Mes.Caption = "Ano9"
            Me.columnR_IND_OPER.Caption = "Ano9"
            Me.columnR_IND_EMIT.Caption = "Ano9"
            Me.columnR_COD_PART.Caption = "Ano9"
            Me.columnR_COD_MOD.Caption = "Ano9"
            Me.columnR_COD_SIT.Caption = "Ano9"
            Me.columnR_SER.Caption = "Ano9"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTSPED_RessarcimentoRow() As TSPED_RessarcimentoRow
            Return CType(Me.NewRow,TSPED_RessarcimentoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TSPED_RessarcimentoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TSPED_RessarcimentoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TSPED_RessarcimentoRowChanged(Me, New TSPED_RessarcimentoRowChangeEvent(CType(e.Row,TSPED_RessarcimentoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TSPED_RessarcimentoRowChanging(Me, New TSPED_RessarcimentoRowChangeEvent(CType(e.Row,TSPED_RessarcimentoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TSPED_RessarcimentoRowDeleted(Me, New TSPED_RessarcimentoRowChangeEvent(CType(e.Row,TSPED_RessarcimentoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TSPED_RessarcimentoRowDeleting(Me, New TSPED_RessarcimentoRowChangeEvent(CType(e.Row,TSPED_RessarcimentoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTSPED_RessarcimentoRow(ByVal row As TSPED_RessarcimentoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As TSPED_Relatorio = New TSPED_Relatorio
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TSPED_RessarcimentoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class TSPED_RessarcimentoFase2DataTable
        Inherits Global.System.Data.TypedTableBase(Of TSPED_RessarcimentoFase2Row)
        
        Private columnAno As Global.System.Data.DataColumn
        
        Private columnMes As Global.System.Data.DataColumn
        
        Private columnIND_OPER As Global.System.Data.DataColumn
        
        Private columnIND_EMIT As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnCOD_MOD As Global.System.Data.DataColumn
        
        Private columnCOD_SIT As Global.System.Data.DataColumn
        
        Private columnSER As Global.System.Data.DataColumn
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnC170_NUM_ITEM As Global.System.Data.DataColumn
        
        Private columnC170_COD_ITEM As Global.System.Data.DataColumn
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private columnCHV_NFE As Global.System.Data.DataColumn
        
        Private columnC170_CFOP As Global.System.Data.DataColumn
        
        Private columnC170_QTD As Global.System.Data.DataColumn
        
        Private columnC170_VL_ITEM As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS_ST_CADPROD As Global.System.Data.DataColumn
        
        Private columnDiferenca_BC As Global.System.Data.DataColumn
        
        Private columnDiferenca_VL As Global.System.Data.DataColumn
        
        Private columnAnoCred As Global.System.Data.DataColumn
        
        Private columnMesCred As Global.System.Data.DataColumn
        
        Private columnR_Ano As Global.System.Data.DataColumn
        
        Private columnR_Mes As Global.System.Data.DataColumn
        
        Private columnR_IND_OPER As Global.System.Data.DataColumn
        
        Private columnR_IND_EMIT As Global.System.Data.DataColumn
        
        Private columnR_COD_PART As Global.System.Data.DataColumn
        
        Private columnR_COD_MOD As Global.System.Data.DataColumn
        
        Private columnR_COD_SIT As Global.System.Data.DataColumn
        
        Private columnR_SER As Global.System.Data.DataColumn
        
        Private columnR_NUM_DOC As Global.System.Data.DataColumn
        
        Private columnR_C170_NUM_ITEM As Global.System.Data.DataColumn
        
        Private columnPKNotaSaida As Global.System.Data.DataColumn
        
        Private columnR_C170_QTD As Global.System.Data.DataColumn
        
        Private columnReducaoBaseICMS_XML As Global.System.Data.DataColumn
        
        Private columnR_C170_COD_ITEM As Global.System.Data.DataColumn
        
        Private columnDT_E_S As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS_XML As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS_ST_XML As Global.System.Data.DataColumn
        
        Private columnCST_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS_ST_CADPROD As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_ICMS_ST_CADPROD As Global.System.Data.DataColumn
        
        Private columnC170_DESCR_COMPL As Global.System.Data.DataColumn
        
        Private columnR150_PART_NOME As Global.System.Data.DataColumn
        
        Private columnFatorConvEstoque As Global.System.Data.DataColumn
        
        Private columnAtividade As Global.System.Data.DataColumn
        
        Private columnC170_UNID As Global.System.Data.DataColumn
        
        Private columnR150_PART_UF As Global.System.Data.DataColumn
        
        Private columnC170_VL_DESC As Global.System.Data.DataColumn
        
        Private columnC170_VL_FRT As Global.System.Data.DataColumn
        
        Private columnC170_VL_SEG As Global.System.Data.DataColumn
        
        Private columnC170_VL_OUT_DA As Global.System.Data.DataColumn
        
        Private columnC170_VL_IPI As Global.System.Data.DataColumn
        
        Private columnIVA_XML As Global.System.Data.DataColumn
        
        Private columnC170_CST_ICMS_XML As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS_XML As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS_ST_XML As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_ICMS_XML As Global.System.Data.DataColumn
        
        Private columnICMSReducOpeInt As Global.System.Data.DataColumn
        
        Private columnIVAOpeInt As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_ST_UNIT As Global.System.Data.DataColumn
        
        Private columnVL_BC_ICMS_ST_UNIT As Global.System.Data.DataColumn
        
        Public Event TSPED_RessarcimentoFase2RowChanging As TSPED_RessarcimentoFase2RowChangeEventHandler
        
        Public Event TSPED_RessarcimentoFase2RowChanged As TSPED_RessarcimentoFase2RowChangeEventHandler
        
        Public Event TSPED_RessarcimentoFase2RowDeleting As TSPED_RessarcimentoFase2RowChangeEventHandler
        
        Public Event TSPED_RessarcimentoFase2RowDeleted As TSPED_RessarcimentoFase2RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TSPED_RessarcimentoFase2"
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
        Public ReadOnly Property IND_OPERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIND_OPER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IND_EMITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIND_EMIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_SITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_SIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_NUM_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_NUM_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_COD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CHV_NFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCHV_NFE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_QTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_QTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMS_ST_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS_ST_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Diferenca_BCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferenca_BC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Diferenca_VLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferenca_VL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnoCredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnoCred
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MesCredColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMesCred
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_AnoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_Ano
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_MesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_Mes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_IND_OPERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_IND_OPER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_IND_EMITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_IND_EMIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_COD_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_COD_MODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_COD_MOD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_COD_SITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_COD_SIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_SERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_SER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_NUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_C170_NUM_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_C170_NUM_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PKNotaSaidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPKNotaSaida
            End Get
        End Property
        
    End Class
    
End Class
