Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InterestaduaisUso3_4DataTable
        Inherits Global.System.Data.TypedTableBase(Of InterestaduaisUso3_4Row)
        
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
            attribute2.FixedValue = "InterestaduaisUso3_4DataTable"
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
    Partial Public Class DTE113DataTable
        Inherits Global.System.Data.TypedTableBase(Of DTE113Row)
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnCOD_MOD As Global.System.Data.DataColumn
        
        Private columnSER As Global.System.Data.DataColumn
        
        Private columnSUBE113 As Global.System.Data.DataColumn
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private columnVL_AJ_ITEM As Global.System.Data.DataColumn
        
        Private columnCOD_ITEM As Global.System.Data.DataColumn
        
        Private columnNUM_ITEM As Global.System.Data.DataColumn
        
        Private columnNOM_PART As Global.System.Data.DataColumn
        
        Private columnDESCR_COMPL As Global.System.Data.DataColumn
        
        Private columnALIQ_PART As Global.System.Data.DataColumn
        
        Private columnVL_ICMS As Global.System.Data.DataColumn
        
        Private columnCST_ICMS_ As Global.System.Data.DataColumn
        
        Private columnVL_BC_ICMS_ST As Global.System.Data.DataColumn
        
        Private columnALIQ_ST As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_ST As Global.System.Data.DataColumn
        
        Private columnCFOP As Global.System.Data.DataColumn
        
        Private columnVL_OPR As Global.System.Data.DataColumn
        
        Private columnCFOP_ITEM As Global.System.Data.DataColumn
        
        Private columnCOD_SIT As Global.System.Data.DataColumn
        
        Private columnDataHoraEvento As Global.System.Data.DataColumn
        
        Private columnCSTVar As Global.System.Data.DataColumn
        
        Private columnICMSAliqFinalOpeIntVar As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_CalcVar As Global.System.Data.DataColumn
        
        Private columnVL_Diferenca As Global.System.Data.DataColumn
        
        Private columnDescricaoEvento As Global.System.Data.DataColumn
        
        Private columnDataInutilizacaoNFE As Global.System.Data.DataColumn
        
        Private columnVL_BC_ICMS_Calc As Global.System.Data.DataColumn
        
        Private columnCOD_AJ_APUR As Global.System.Data.DataColumn
        
        Private columnUsoItem As Global.System.Data.DataColumn
        
        Private columnVL_Creditar As Global.System.Data.DataColumn
        
        Private columnAliquotaEfetivaReducao As Global.System.Data.DataColumn
        
        Private columnAliq_ICMS_Estorno As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_Estorno As Global.System.Data.DataColumn
        
        Private columnNUM_DOCReferenciado As Global.System.Data.DataColumn
        
        Private columnConvenioProtocolo As Global.System.Data.DataColumn
        
        Private columnSAIDACSTpEstorno As Global.System.Data.DataColumn
        
        Private columnICMSReducOpeInterEst As Global.System.Data.DataColumn
        
        Private columnNumeroOrdem As Global.System.Data.DataColumn
        
        Private columnAtiv39ICMS As Global.System.Data.DataColumn
        
        Private columnAcima24 As Global.System.Data.DataColumn
        
        Private columnE113 As Global.System.Data.DataColumn
        
        Private columnAliquotaSN As Global.System.Data.DataColumn
        
        Private columnCreditoSN As Global.System.Data.DataColumn
        
        Private columnDiferencaSN As Global.System.Data.DataColumn
        
        Private columnDiferencaTotal As Global.System.Data.DataColumn
        
        Private columnValorCredICMSSimplesNac As Global.System.Data.DataColumn
        
        Private columnobs1 As Global.System.Data.DataColumn
        
        Private columnobs2 As Global.System.Data.DataColumn
        
        Private columnobs3 As Global.System.Data.DataColumn
        
        Private columnobs4 As Global.System.Data.DataColumn
        
        Private columnobs5 As Global.System.Data.DataColumn
        
        Private columnosb6 As Global.System.Data.DataColumn
        
        Private columnobs7 As Global.System.Data.DataColumn
        
        Private columnE113_S As Global.System.Data.DataColumn
        
        Private columnE113_N As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DTE113"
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
        Public ReadOnly Property SERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SUBE113Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUBE113
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_AJ_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_AJ_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOM_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOM_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCR_COMPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCR_COMPL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALIQ_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALIQ_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CST_ICMS_Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_ICMS_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_ICMS_STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ICMS_ST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALIQ_STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALIQ_ST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_STColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_ST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_OPRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_OPR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CFOP_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOP_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_SITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_SIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataHoraEventoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHoraEvento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTVar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICMSAliqFinalOpeIntVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICMSAliqFinalOpeIntVar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_CalcVarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_CalcVar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_DiferencaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_Diferenca
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoEventoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoEvento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataInutilizacaoNFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataInutilizacaoNFE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_ICMS_CalcColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ICMS_Calc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_AJ_APURColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_AJ_APUR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsoItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsoItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_CreditarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_Creditar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AliquotaEfetivaReducaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliquotaEfetivaReducao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Aliq_ICMS_EstornoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliq_ICMS_Estorno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_EstornoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_Estorno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NUM_DOCReferenciadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOCReferenciado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ConvenioProtocoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConvenioProtocolo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SAIDACSTpEstornoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSAIDACSTpEstorno
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICMSReducOpeInterEstColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICMSReducOpeInterEst
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumeroOrdemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroOrdem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ativ39ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtiv39ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Acima24Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcima24
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property E113Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnE113
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AliquotaSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAliquotaSN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreditoSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditoSN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiferencaSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferencaSN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiferencaTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferencaTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorCredICMSSimplesNacColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorCredICMSSimplesNac
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property osb6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnosb6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property E113_SColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnE113_S
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property E113_NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnE113_N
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DTE113Row
            Get
                Return CType(Me.Rows(index),DTE113Row)
            End Get
        End Property
        
        Public Event DTE113RowChanging As DTE113RowChangeEventHandler
        
        Public Event DTE113RowChanged As DTE113RowChangeEventHandler
        
        Public Event DTE113RowDeleting As DTE113RowChangeEventHandler
        
        Public Event DTE113RowDeleted As DTE113RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDTE113Row(ByVal row As DTE113Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDTE113Row(ByVal COD_PART As String, ByVal COD_MOD As String, ByVal SER As String, ByVal SUBE113 As String, ByVal NUM_DOC As String, ByVal DT_DOC As String, ByVal VL_AJ_ITEM As Decimal, ByVal COD_ITEM As String, ByVal NUM_ITEM As String, ByVal NOM_PART As String, ByVal DESCR_COMPL As String, ByVal ALIQ_PART As Decimal, ByVal VL_ICMS As Decimal, ByVal CST_ICMS_ As String, ByVal VL_BC_ICMS_ST As Decimal, ByVal ALIQ_ST As Decimal, ByVal VL_ICMS_ST As Decimal, ByVal CFOP As String, ByVal VL_OPR As Decimal, ByVal CFOP_ITEM As String, ByVal COD_SIT As String, ByVal DataHoraEvento As String, ByVal CSTVar As String, ByVal ICMSAliqFinalOpeIntVar As Decimal, ByVal VL_ICMS_CalcVar As Decimal, ByVal VL_Diferenca As Decimal, ByVal DescricaoEvento As String, ByVal DataInutilizacaoNFE As String, ByVal VL_BC_ICMS_Calc As Decimal, ByVal COD_AJ_APUR As String, ByVal UsoItem As String, ByVal VL_Creditar As Decimal, ByVal AliquotaEfetivaReducao As Decimal, ByVal Aliq_ICMS_Estorno As Double, ByVal VL_ICMS_Estorno As Double, ByVal NUM_DOCReferenciado As String, ByVal ConvenioProtocolo As String, ByVal SAIDACSTpEstorno As String, ByVal ICMSReducOpeInterEst As Decimal, ByVal NumeroOrdem As String, ByVal Ativ39ICMS As String, ByVal Acima24 As String, ByVal E113 As String, ByVal AliquotaSN As Decimal, ByVal CreditoSN As String, ByVal DiferencaSN As Decimal, ByVal DiferencaTotal As Decimal, ByVal ValorCredICMSSimplesNac As String, ByVal obs1 As String, ByVal obs2 As String, ByVal obs3 As String, ByVal obs4 As String, ByVal obs5 As String, ByVal osb6 As String, ByVal obs7 As String) As DTE113Row
            Dim rowDTE113Row As DTE113Row = CType(Me.NewRow,DTE113Row)
            Dim columnValuesArray() As Object = New Object() {COD_PART, COD_MOD, SER, SUBE113, NUM_DOC, DT_DOC, VL_AJ_ITEM, COD_ITEM, NUM_ITEM, NOM_PART, DESCR_COMPL, ALIQ_PART, VL_ICMS, CST_ICMS_, VL_BC_ICMS_ST, ALIQ_ST, VL_ICMS_ST, CFOP, VL_OPR, CFOP_ITEM, COD_SIT, DataHoraEvento, CSTVar, ICMSAliqFinalOpeIntVar, VL_ICMS_CalcVar, VL_Diferenca, DescricaoEvento, DataInutilizacaoNFE, VL_BC_ICMS_Calc, COD_AJ_APUR, UsoItem, VL_Creditar, AliquotaEfetivaReducao, Aliq_ICMS_Estorno, VL_ICMS_Estorno, NUM_DOCReferenciado, ConvenioProtocolo, SAIDACSTpEstorno, ICMSReducOpeInterEst, NumeroOrdem, Ativ39ICMS, Acima24, E113, AliquotaSN, CreditoSN, DiferencaSN, DiferencaTotal, ValorCredICMSSimplesNac, obs1, obs2, obs3, obs4, obs5, osb6, obs7}
            rowDTE113Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowDTE113Row)
            Return rowDTE113Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DTE113DataTable = CType(MyBase.Clone,DTE113DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DTE113DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnCOD_MOD = MyBase.Columns("COD_MOD")
            Me.columnSER = MyBase.Columns("SER")
            Me.columnSUBE113 = MyBase.Columns("SUBE113")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnVL_AJ_ITEM = MyBase.Columns("VL_AJ_ITEM")
            Me.columnCOD_ITEM = MyBase.Columns("COD_ITEM")
            Me.columnNUM_ITEM = MyBase.Columns("NUM_ITEM")
            Me.columnNOM_PART = MyBase.Columns("NOM_PART")
            Me.columnDESCR_COMPL = MyBase.Columns("DESCR_COMPL")
            Me.columnALIQ_PART = MyBase.Columns("ALIQ_PART")
            Me.columnVL_ICMS = MyBase.Columns("VL_ICMS")
            Me.columnCST_ICMS_ = MyBase.Columns("CST_ICMS ")
            Me.columnVL_BC_ICMS_ST = MyBase.Columns("VL_BC_ICMS_ST")
            Me.columnALIQ_ST = MyBase.Columns("ALIQ_ST")
            Me.columnVL_ICMS_ST = MyBase.Columns("VL_ICMS_ST")
            Me.columnCFOP = MyBase.Columns("CFOP")
            Me.columnVL_OPR = MyBase.Columns("VL_OPR")
            Me.columnCFOP_ITEM = MyBase.Columns("CFOP_ITEM")
            Me.columnCOD_SIT = MyBase.Columns("COD_SIT")
            Me.columnDataHoraEvento = MyBase.Columns("DataHoraEvento")
            Me.columnCSTVar = MyBase.Columns("CSTVar")
            Me.columnICMSAliqFinalOpeIntVar = MyBase.Columns("ICMSAliqFinalOpeIntVar")
            Me.columnVL_ICMS_CalcVar = MyBase.Columns("VL_ICMS_CalcVar")
            Me.columnVL_Diferenca = MyBase.Columns("VL_Diferenca")
            Me.columnDescricaoEvento = MyBase.Columns("DescricaoEvento")
            Me.columnDataInutilizacaoNFE = MyBase.Columns("DataInutilizacaoNFE")
            Me.columnVL_BC_ICMS_Calc = MyBase.Columns("VL_BC_ICMS_Calc")
            Me.columnCOD_AJ_APUR = MyBase.Columns("COD_AJ_APUR")
            Me.columnUsoItem = MyBase.Columns("UsoItem")
            Me.columnVL_Creditar = MyBase.Columns("VL_Creditar")
            Me.columnAliquotaEfetivaReducao = MyBase.Columns("AliquotaEfetivaReducao")
            Me.columnAliq_ICMS_Estorno = MyBase.Columns("ALIQ_ICMS_Estorno")
            Me.columnVL_ICMS_Estorno = MyBase.Columns("VL_ICMS_Estorno")
            Me.columnNUM_DOCReferenciado = MyBase.Columns("NUM_DOCReferenciado")
            Me.columnConvenioProtocolo = MyBase.Columns("ConvenioProtocolo")
            Me.columnSAIDACSTpEstorno = MyBase.Columns("SAIDACSTpEstorno")
            Me.columnICMSReducOpeInterEst = MyBase.Columns("ICMSReducOpeInterEst")
            Me.columnNumeroOrdem = MyBase.Columns("NumeroOrdem")
            Me.columnAtiv39ICMS = MyBase.Columns("Ativ39ICMS")
            Me.columnAcima24 = MyBase.Columns("Acima24")
            Me.columnE113 = MyBase.Columns("E113")
            Me.columnAliquotaSN = MyBase.Columns("AliquotaSN")
            Me.columnCreditoSN = MyBase.Columns("CreditoSN")
            Me.columnDiferencaSN = MyBase.Columns("DiferencaSN")
            Me.columnDiferencaTotal = MyBase.Columns("DiferencaTotal")
            Me.columnValorCredICMSSimplesNac = MyBase.Columns("ValorCredICMSSimplesNac")
            Me.columnobs1 = MyBase.Columns("obs1")
            Me.columnobs2 = MyBase.Columns("obs2")
            Me.columnobs3 = MyBase.Columns("obs3")
            Me.columnobs4 = MyBase.Columns("obs4")
            Me.columnobs5 = MyBase.Columns("obs5")
            Me.columnosb6 = MyBase.Columns("osb6")
            Me.columnobs7 = MyBase.Columns("obs7")
            Me.columnE113_S = MyBase.Columns("E113_S")
            Me.columnE113_N = MyBase.Columns("E113_N")
        End Sub
        
    End Class
    
End Class
