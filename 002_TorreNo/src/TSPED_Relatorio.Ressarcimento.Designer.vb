Partial Public Class TSPED_Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TSPED_FiltrarPorUFDataTable
        Inherits Global.System.Data.TypedTableBase(Of TSPED_FiltrarPorUFRow)
        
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
            attribute2.FixedValue = "TSPED_FiltrarPorUFDataTable"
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
    Partial Public Class TSPED_RessarcimentoDataTable
        Inherits Global.System.Data.TypedTableBase(Of TSPED_RessarcimentoRow)
        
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
        
        Private columnC176_VL_ICMS_UNIT As Global.System.Data.DataColumn
        
        Private columnC176_VL_ICMS_ST_UNIT As Global.System.Data.DataColumn
        
        Private columnC197_VL_ICMS_UNIT As Global.System.Data.DataColumn
        
        Private columnC197_VL_ICMS_ST_UNIT As Global.System.Data.DataColumn
        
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
        
        Private columnC176_QTD As Global.System.Data.DataColumn
        
        Private columnR_C170_COD_ITEM As Global.System.Data.DataColumn
        
        Private columnDT_E_S As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS_ST As Global.System.Data.DataColumn
        
        Private columnNUM_DA As Global.System.Data.DataColumn
        
        Private columnValorICMSCalculado As Global.System.Data.DataColumn
        
        Private columnValorICMSSubsCalculado As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_ICMS_ST_CADPROD As Global.System.Data.DataColumn
        
        Private columnC170_DESCR_COMPL As Global.System.Data.DataColumn
        
        Private columnR150_PART_NOME As Global.System.Data.DataColumn
        
        Private columnFatorConvEstoque As Global.System.Data.DataColumn
        
        Private columnAtividade As Global.System.Data.DataColumn
        
        Private columnC170_UNID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TSPED_Ressarcimento"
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
        Public ReadOnly Property C176_VL_ICMS_UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC176_VL_ICMS_UNIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C176_VL_ICMS_ST_UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC176_VL_ICMS_ST_UNIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C197_VL_ICMS_UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC197_VL_ICMS_UNIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C197_VL_ICMS_ST_UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC197_VL_ICMS_ST_UNIT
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_C170_QTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_C170_QTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C176_QTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC176_QTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R_C170_COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR_C170_COD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_E_SColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_E_S
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMS_STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS_ST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_DAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSCalculadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMSCalculado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSSubsCalculadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMSSubsCalculado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_ICMS_ST_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_ICMS_ST_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_DESCR_COMPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_DESCR_COMPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R150_PART_NOMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR150_PART_NOME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FatorConvEstoqueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFatorConvEstoque
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AtividadeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtividade
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_UNIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_UNID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TSPED_RessarcimentoRow
            Get
                Return CType(Me.Rows(index),TSPED_RessarcimentoRow)
            End Get
        End Property
        
        Public Event TSPED_RessarcimentoRowChanging As TSPED_RessarcimentoRowChangeEventHandler
        
        Public Event TSPED_RessarcimentoRowChanged As TSPED_RessarcimentoRowChangeEventHandler
        
        Public Event TSPED_RessarcimentoRowDeleting As TSPED_RessarcimentoRowChangeEventHandler
        
        Public Event TSPED_RessarcimentoRowDeleted As TSPED_RessarcimentoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTSPED_RessarcimentoRow(ByVal row As TSPED_RessarcimentoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTSPED_RessarcimentoRow( _
                    ByVal Ano As String,  _
                    ByVal Mes As String,  _
                    ByVal IND_OPER As String,  _
                    ByVal IND_EMIT As String,  _
                    ByVal COD_PART As String,  _
                    ByVal COD_MOD As String,  _
                    ByVal COD_SIT As String,  _
                    ByVal SER As String,  _
                    ByVal NUM_DOC As String,  _
                    ByVal C170_NUM_ITEM As String,  _
                    ByVal C170_COD_ITEM As String,  _
                    ByVal DT_DOC As String,  _
                    ByVal CHV_NFE As String,  _
                    ByVal C170_CFOP As String,  _
                    ByVal C170_QTD As Decimal,  _
                    ByVal C170_VL_ITEM As Decimal,  _
                    ByVal C170_ALIQ_ICMS_CADPROD As Decimal,  _
                    ByVal C176_VL_ICMS_UNIT As Decimal,  _
                    ByVal C176_VL_ICMS_ST_UNIT As Decimal,  _
                    ByVal C197_VL_ICMS_UNIT As Decimal,  _
                    ByVal C197_VL_ICMS_ST_UNIT As Decimal,  _
                    ByVal AnoCred As String,  _
                    ByVal MesCred As String,  _
                    ByVal R_Ano As String,  _
                    ByVal R_Mes As String,  _
                    ByVal R_IND_OPER As String,  _
                    ByVal R_IND_EMIT As String,  _
                    ByVal R_COD_PART As String,  _
                    ByVal R_COD_MOD As String,  _
                    ByVal R_COD_SIT As String,  _
                    ByVal R_SER As String,  _
                    ByVal R_NUM_DOC As String,  _
                    ByVal R_C170_NUM_ITEM As String,  _
                    ByVal PKNotaSaida As String,  _
                    ByVal R_C170_QTD As Decimal,  _
                    ByVal C176_QTD As Decimal,  _
                    ByVal R_C170_COD_ITEM As String,  _
                    ByVal DT_E_S As String,  _
                    ByVal C170_VL_ICMS As Decimal,  _
                    ByVal C170_VL_ICMS_ST As Decimal,  _
                    ByVal NUM_DA As String,  _
                    ByVal ValorICMSCalculado As Decimal,  _
                    ByVal ValorICMSSubsCalculado As Decimal,  _
                    ByVal C170_ALIQ_ICMS_ST_CADPROD As Decimal,  _
                    ByVal C170_DESCR_COMPL As String,  _
                    ByVal R150_PART_NOME As String,  _
                    ByVal FatorConvEstoque As Decimal,  _
                    ByVal Atividade As String,  _
                    ByVal C170_UNID As String) As TSPED_RessarcimentoRow
            Dim rowTSPED_RessarcimentoRow As TSPED_RessarcimentoRow = CType(Me.NewRow,TSPED_RessarcimentoRow)
            Dim columnValuesArray() As Object = New Object() {Ano, Mes, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, C170_NUM_ITEM, C170_COD_ITEM, DT_DOC, CHV_NFE, C170_CFOP, C170_QTD, C170_VL_ITEM, C170_ALIQ_ICMS_CADPROD, C176_VL_ICMS_UNIT, C176_VL_ICMS_ST_UNIT, C197_VL_ICMS_UNIT, C197_VL_ICMS_ST_UNIT, AnoCred, MesCred, R_Ano, R_Mes, R_IND_OPER, R_IND_EMIT, R_COD_PART, R_COD_MOD, R_COD_SIT, R_SER, R_NUM_DOC, R_C170_NUM_ITEM, PKNotaSaida, R_C170_QTD, C176_QTD, R_C170_COD_ITEM, DT_E_S, C170_VL_ICMS, C170_VL_ICMS_ST, NUM_DA, ValorICMSCalculado, ValorICMSSubsCalculado, C170_ALIQ_ICMS_ST_CADPROD, C170_DESCR_COMPL, R150_PART_NOME, FatorConvEstoque, Atividade, C170_UNID}
            rowTSPED_RessarcimentoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTSPED_RessarcimentoRow)
            Return rowTSPED_RessarcimentoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TSPED_RessarcimentoDataTable = CType(MyBase.Clone,TSPED_RessarcimentoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TSPED_RessarcimentoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnAno = MyBase.Columns("Ano")
            Me.columnMes = MyBase.Columns("Mes")
            Me.columnIND_OPER = MyBase.Columns("IND_OPER")
            Me.columnIND_EMIT = MyBase.Columns("IND_EMIT")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnCOD_MOD = MyBase.Columns("COD_MOD")
            Me.columnCOD_SIT = MyBase.Columns("COD_SIT")
            Me.columnSER = MyBase.Columns("SER")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnC170_NUM_ITEM = MyBase.Columns("C170_NUM_ITEM")
            Me.columnC170_COD_ITEM = MyBase.Columns("C170_COD_ITEM")
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnCHV_NFE = MyBase.Columns("CHV_NFE")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnC170_QTD = MyBase.Columns("C170_QTD")
            Me.columnC170_VL_ITEM = MyBase.Columns("C170_VL_ITEM")
            Me.columnC170_ALIQ_ICMS_CADPROD = MyBase.Columns("C170_ALIQ_ICMS_CADPROD")
            Me.columnC176_VL_ICMS_UNIT = MyBase.Columns("C176_VL_ICMS_UNIT")
            Me.columnC176_VL_ICMS_ST_UNIT = MyBase.Columns("C176_VL_ICMS_ST_UNIT")
            Me.columnC197_VL_ICMS_UNIT = MyBase.Columns("C197_VL_ICMS_UNIT")
            Me.columnC197_VL_ICMS_ST_UNIT = MyBase.Columns("C197_VL_ICMS_ST_UNIT")
            Me.columnAnoCred = MyBase.Columns("AnoCred")
            Me.columnMesCred = MyBase.Columns("MesCred")
            Me.columnR_Ano = MyBase.Columns("R_Ano")
            Me.columnR_Mes = MyBase.Columns("R_Mes")
            Me.columnR_IND_OPER = MyBase.Columns("R_IND_OPER")
            Me.columnR_IND_EMIT = MyBase.Columns("R_IND_EMIT")
            Me.columnR_COD_PART = MyBase.Columns("R_COD_PART")
            Me.columnR_COD_MOD = MyBase.Columns("R_COD_MOD")
            Me.columnR_COD_SIT = MyBase.Columns("R_COD_SIT")
            Me.columnR_SER = MyBase.Columns("R_SER")
            Me.columnR_NUM_DOC = MyBase.Columns("R_NUM_DOC")
            Me.columnR_C170_NUM_ITEM = MyBase.Columns("R_C170_NUM_ITEM")
            Me.columnPKNotaSaida = MyBase.Columns("PKNotaSaida")
            Me.columnR_C170_QTD = MyBase.Columns("R_C170_QTD")
            Me.columnC176_QTD = MyBase.Columns("C176_QTD")
            Me.columnR_C170_COD_ITEM = MyBase.Columns("R_C170_COD_ITEM")
            Me.columnDT_E_S = MyBase.Columns("DT_E_S")
            Me.columnC170_VL_ICMS = MyBase.Columns("C170_VL_ICMS")
            Me.columnC170_VL_ICMS_ST = MyBase.Columns("C170_VL_ICMS_ST")
            Me.columnNUM_DA = MyBase.Columns("NUM_DA")
            Me.columnValorICMSCalculado = MyBase.Columns("ValorICMSCalculado")
            Me.columnValorICMSSubsCalculado = MyBase.Columns("ValorICMSSubsCalculado")
            Me.columnC170_ALIQ_ICMS_ST_CADPROD = MyBase.Columns("C170_ALIQ_ICMS_ST_CADPROD")
            Me.columnC170_DESCR_COMPL = MyBase.Columns("C170_DESCR_COMPL")
            Me.columnR150_PART_NOME = MyBase.Columns("R150_PART_NOME")
            Me.columnFatorConvEstoque = MyBase.Columns("FatorConvEstoque")
            Me.columnAtividade = MyBase.Columns("Atividade")
            Me.columnC170_UNID = MyBase.Columns("C170_UNID")
        End Sub
        
    End Class
    
End Class
