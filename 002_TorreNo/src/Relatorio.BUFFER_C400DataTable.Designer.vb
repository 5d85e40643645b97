Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class R1400DataTable
        Inherits Global.System.Data.TypedTableBase(Of R1400Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnMUN = New Global.System.Data.DataColumn("MUN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMUN)
            Me.columnDescricaoMunicipio = New Global.System.Data.DataColumn("DescricaoMunicipio", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoMunicipio)
            Me.columnValor = New Global.System.Data.DataColumn("Valor", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValor)
            Me.columnVL_ENTRADA = New Global.System.Data.DataColumn("VL_ENTRADA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ENTRADA)
            Me.columnVL_DEVOLUCAO = New Global.System.Data.DataColumn("VL_DEVOLUCAO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_DEVOLUCAO)
            Me.columnVL_SLD_PERIODO = New Global.System.Data.DataColumn("VL_SLD_PERIODO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_SLD_PERIODO)
            Me.columnVL_SLD_ANTERIOR = New Global.System.Data.DataColumn("VL_SLD_ANTERIOR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_SLD_ANTERIOR)
            Me.columnVL_CALCULADO = New Global.System.Data.DataColumn("VL_CALCULADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_CALCULADO)
            Me.columnALIQ = New Global.System.Data.DataColumn("ALIQ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ)
            Me.columnVALOR_ITEM = New Global.System.Data.DataColumn("VALOR_ITEM", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR_ITEM)
            Me.columnVALOR_TOTAL_DEVOLUCAO = New Global.System.Data.DataColumn("VALOR_TOTAL_DEVOLUCAO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALOR_TOTAL_DEVOLUCAO)
            Me.columnCOMPETENCIA = New Global.System.Data.DataColumn("COMPETENCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPETENCIA)
            Me.columnVALORCALCULADO_INSS = New Global.System.Data.DataColumn("VALORCALCULADO_INSS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALORCALCULADO_INSS)
            Me.columnVALORCALCULADO_RAT = New Global.System.Data.DataColumn("VALORCALCULADO_RAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALORCALCULADO_RAT)
            Me.columnVALORCALCULADO_SENAR = New Global.System.Data.DataColumn("VALORCALCULADO_SENAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALORCALCULADO_SENAR)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewR1400Row() As R1400Row
            Return CType(Me.NewRow,R1400Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New R1400Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(R1400Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.R1400RowChangedEvent) Is Nothing) Then
                RaiseEvent R1400RowChanged(Me, New R1400RowChangeEvent(CType(e.Row,R1400Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.R1400RowChangingEvent) Is Nothing) Then
                RaiseEvent R1400RowChanging(Me, New R1400RowChangeEvent(CType(e.Row,R1400Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.R1400RowDeletedEvent) Is Nothing) Then
                RaiseEvent R1400RowDeleted(Me, New R1400RowChangeEvent(CType(e.Row,R1400Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.R1400RowDeletingEvent) Is Nothing) Then
                RaiseEvent R1400RowDeleting(Me, New R1400RowChangeEvent(CType(e.Row,R1400Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveR1400Row(ByVal row As R1400Row)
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
            attribute2.FixedValue = "R1400DataTable"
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
    Partial Public Class BUFFER_C400DataTable
        Inherits Global.System.Data.TypedTableBase(Of BUFFER_C400Row)
        
        Private columnECF_FAB As Global.System.Data.DataColumn
        
        Private columnC405_DT_DOC As Global.System.Data.DataColumn
        
        Private columnC470_COD_ITEM As Global.System.Data.DataColumn
        
        Private columnDESCRICAOECF As Global.System.Data.DataColumn
        
        Private columnC470_CFOP As Global.System.Data.DataColumn
        
        Private columnC420_COD_TOT_PAR As Global.System.Data.DataColumn
        
        Private columnC470_CST_ICMS As Global.System.Data.DataColumn
        
        Private columnC470_ALIQ_ICMS As Global.System.Data.DataColumn
        
        Private columnC470_VL_BC_ICMS As Global.System.Data.DataColumn
        
        Private columnC470_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnCST_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnALIQ_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnVL_BC_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnVL_ICMS_CADPROD As Global.System.Data.DataColumn
        
        Private columnSALDO As Global.System.Data.DataColumn
        
        Private columnMotivoDivergencia As Global.System.Data.DataColumn
        
        Private columnDifMaior As Global.System.Data.DataColumn
        
        Private columnDifMenor As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BUFFER_C400"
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
        Public ReadOnly Property ECF_FABColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECF_FAB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C405_DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC405_DT_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C470_COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC470_COD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCRICAOECFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCRICAOECF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C470_CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC470_CFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C420_COD_TOT_PARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC420_COD_TOT_PAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C470_CST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC470_CST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C470_ALIQ_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC470_ALIQ_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C470_VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC470_VL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C470_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC470_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CST_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCST_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALIQ_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALIQ_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ICMS_CADPRODColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ICMS_CADPROD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSALDO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MotivoDivergenciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMotivoDivergencia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DifMaiorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDifMaior
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DifMenorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDifMenor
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BUFFER_C400Row
            Get
                Return CType(Me.Rows(index),BUFFER_C400Row)
            End Get
        End Property
        
        Public Event BUFFER_C400RowChanging As BUFFER_C400RowChangeEventHandler
        
        Public Event BUFFER_C400RowChanged As BUFFER_C400RowChangeEventHandler
        
        Public Event BUFFER_C400RowDeleting As BUFFER_C400RowChangeEventHandler
        
        Public Event BUFFER_C400RowDeleted As BUFFER_C400RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBUFFER_C400Row(ByVal row As BUFFER_C400Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBUFFER_C400Row( _
                    ByVal ECF_FAB As String,  _
                    ByVal C405_DT_DOC As String,  _
                    ByVal C470_COD_ITEM As String,  _
                    ByVal DESCRICAOECF As String,  _
                    ByVal C470_CFOP As String,  _
                    ByVal C420_COD_TOT_PAR As String,  _
                    ByVal C470_CST_ICMS As String,  _
                    ByVal C470_ALIQ_ICMS As Decimal,  _
                    ByVal C470_VL_BC_ICMS As Decimal,  _
                    ByVal C470_VL_ICMS As Decimal,  _
                    ByVal CST_ICMS_CADPROD As String,  _
                    ByVal ALIQ_ICMS_CADPROD As Decimal,  _
                    ByVal VL_BC_ICMS_CADPROD As Decimal,  _
                    ByVal VL_ICMS_CADPROD As Decimal,  _
                    ByVal SALDO As Decimal,  _
                    ByVal MotivoDivergencia As String,  _
                    ByVal DifMaior As Decimal,  _
                    ByVal DifMenor As Decimal) As BUFFER_C400Row
            Dim rowBUFFER_C400Row As BUFFER_C400Row = CType(Me.NewRow,BUFFER_C400Row)
            Dim columnValuesArray() As Object = New Object() {ECF_FAB, C405_DT_DOC, C470_COD_ITEM, DESCRICAOECF, C470_CFOP, C420_COD_TOT_PAR, C470_CST_ICMS, C470_ALIQ_ICMS, C470_VL_BC_ICMS, C470_VL_ICMS, CST_ICMS_CADPROD, ALIQ_ICMS_CADPROD, VL_BC_ICMS_CADPROD, VL_ICMS_CADPROD, SALDO, MotivoDivergencia, DifMaior, DifMenor}
            rowBUFFER_C400Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowBUFFER_C400Row)
            Return rowBUFFER_C400Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BUFFER_C400DataTable = CType(MyBase.Clone,BUFFER_C400DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BUFFER_C400DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnECF_FAB = MyBase.Columns("ECF_FAB")
            Me.columnC405_DT_DOC = MyBase.Columns("C405_DT_DOC")
            Me.columnC470_COD_ITEM = MyBase.Columns("C470_COD_ITEM")
            Me.columnDESCRICAOECF = MyBase.Columns("DESCRICAOECF")
            Me.columnC470_CFOP = MyBase.Columns("C470_CFOP")
            Me.columnC420_COD_TOT_PAR = MyBase.Columns("C420_COD_TOT_PAR")
            Me.columnC470_CST_ICMS = MyBase.Columns("C470_CST_ICMS")
            Me.columnC470_ALIQ_ICMS = MyBase.Columns("C470_ALIQ_ICMS")
            Me.columnC470_VL_BC_ICMS = MyBase.Columns("C470_VL_BC_ICMS")
            Me.columnC470_VL_ICMS = MyBase.Columns("C470_VL_ICMS")
            Me.columnCST_ICMS_CADPROD = MyBase.Columns("CST_ICMS_CADPROD")
            Me.columnALIQ_ICMS_CADPROD = MyBase.Columns("ALIQ_ICMS_CADPROD")
            Me.columnVL_BC_ICMS_CADPROD = MyBase.Columns("VL_BC_ICMS_CADPROD")
            Me.columnVL_ICMS_CADPROD = MyBase.Columns("VL_ICMS_CADPROD")
            Me.columnSALDO = MyBase.Columns("SALDO")
            Me.columnMotivoDivergencia = MyBase.Columns("MotivoDivergencia")
            Me.columnDifMaior = MyBase.Columns("DifMaior")
            Me.columnDifMenor = MyBase.Columns("DifMenor")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnECF_FAB = New Global.System.Data.DataColumn("ECF_FAB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECF_FAB)
            Me.columnC405_DT_DOC = New Global.System.Data.DataColumn("C405_DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC405_DT_DOC)
            Me.columnC470_COD_ITEM = New Global.System.Data.DataColumn("C470_COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC470_COD_ITEM)
            Me.columnDESCRICAOECF = New Global.System.Data.DataColumn("DESCRICAOECF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCRICAOECF)
            Me.columnC470_CFOP = New Global.System.Data.DataColumn("C470_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC470_CFOP)
            Me.columnC420_COD_TOT_PAR = New Global.System.Data.DataColumn("C420_COD_TOT_PAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC420_COD_TOT_PAR)
            Me.columnC470_CST_ICMS = New Global.System.Data.DataColumn("C470_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC470_CST_ICMS)
            Me.columnC470_ALIQ_ICMS = New Global.System.Data.DataColumn("C470_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC470_ALIQ_ICMS)
            Me.columnC470_VL_BC_ICMS = New Global.System.Data.DataColumn("C470_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC470_VL_BC_ICMS)
            Me.columnC470_VL_ICMS = New Global.System.Data.DataColumn("C470_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC470_VL_ICMS)
            Me.columnCST_ICMS_CADPROD = New Global.System.Data.DataColumn("CST_ICMS_CADPROD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCST_ICMS_CADPROD)
            Me.columnALIQ_ICMS_CADPROD = New Global.System.Data.DataColumn("ALIQ_ICMS_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALIQ_ICMS_CADPROD)
            Me.columnVL_BC_ICMS_CADPROD = New Global.System.Data.DataColumn("VL_BC_ICMS_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ICMS_CADPROD)
            Me.columnVL_ICMS_CADPROD = New Global.System.Data.DataColumn("VL_ICMS_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_CADPROD)
            Me.columnSALDO = New Global.System.Data.DataColumn("SALDO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSALDO)
            Me.columnMotivoDivergencia = New Global.System.Data.DataColumn("MotivoDivergencia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMotivoDivergencia)
            Me.columnDifMaior = New Global.System.Data.DataColumn("DifMaior", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDifMaior)
            Me.columnDifMenor = New Global.System.Data.DataColumn("DifMenor", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDifMenor)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBUFFER_C400Row() As BUFFER_C400Row
            Return CType(Me.NewRow,BUFFER_C400Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BUFFER_C400Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BUFFER_C400Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BUFFER_C400RowChangedEvent) Is Nothing) Then
                RaiseEvent BUFFER_C400RowChanged(Me, New BUFFER_C400RowChangeEvent(CType(e.Row,BUFFER_C400Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BUFFER_C400RowChangingEvent) Is Nothing) Then
                RaiseEvent BUFFER_C400RowChanging(Me, New BUFFER_C400RowChangeEvent(CType(e.Row,BUFFER_C400Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BUFFER_C400RowDeletedEvent) Is Nothing) Then
                RaiseEvent BUFFER_C400RowDeleted(Me, New BUFFER_C400RowChangeEvent(CType(e.Row,BUFFER_C400Row), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
