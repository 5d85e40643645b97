Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MapaResumoDataTable
        Inherits Global.System.Data.TypedTableBase(Of MapaResumoRow)
        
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
            attribute2.FixedValue = "MapaResumoDataTable"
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
    Partial Public Class MapaResumoSubDataTable
        Inherits Global.System.Data.TypedTableBase(Of MapaResumoSubRow)
        
        Private columnNroFabricacao As Global.System.Data.DataColumn
        
        Private columnPDV As Global.System.Data.DataColumn
        
        Private columntDia As Global.System.Data.DataColumn
        
        Private columntCANtDESC As Global.System.Data.DataColumn
        
        Private columntContabil As Global.System.Data.DataColumn
        
        Private columntSUBST As Global.System.Data.DataColumn
        
        Private columnGT As Global.System.Data.DataColumn
        
        Private columnCOOCuponsPrimeiro As Global.System.Data.DataColumn
        
        Private columnCOOCuponsUltimo As Global.System.Data.DataColumn
        
        Private columnt07 As Global.System.Data.DataColumn
        
        Private columnt08 As Global.System.Data.DataColumn
        
        Private columntOutro As Global.System.Data.DataColumn
        
        Private columnt12 As Global.System.Data.DataColumn
        
        Private columnt13 As Global.System.Data.DataColumn
        
        Private columnt17 As Global.System.Data.DataColumn
        
        Private columnt18 As Global.System.Data.DataColumn
        
        Private columnt19 As Global.System.Data.DataColumn
        
        Private columnt25 As Global.System.Data.DataColumn
        
        Private columnt26 As Global.System.Data.DataColumn
        
        Private columnCRZ As Global.System.Data.DataColumn
        
        Private columntISENTO As Global.System.Data.DataColumn
        
        Private columntDebitado As Global.System.Data.DataColumn
        
        Private columntISS As Global.System.Data.DataColumn
        
        Private columntNTrib As Global.System.Data.DataColumn
        
        Private columntDinheiro As Global.System.Data.DataColumn
        
        Private columntOutroMeio As Global.System.Data.DataColumn
        
        Private columnt09 As Global.System.Data.DataColumn
        
        Private columnt14 As Global.System.Data.DataColumn
        
        Private columnt20 As Global.System.Data.DataColumn
        
        Private columnt27 As Global.System.Data.DataColumn
        
        Private columnSeq As Global.System.Data.DataColumn
        
        Private columnt11 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "MapaResumoSub"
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
        Public ReadOnly Property NroFabricacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNroFabricacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PDVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPDV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tDiaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntDia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tCANtDESCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntCANtDESC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tContabilColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntContabil
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tSUBSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntSUBST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COOCuponsPrimeiroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOOCuponsPrimeiro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COOCuponsUltimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOOCuponsUltimo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt07
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt08
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tOutroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntOutro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt13
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t17Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt17
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t18Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt18
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t25Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t26Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt26
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CRZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCRZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tISENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntISENTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tDebitadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntDebitado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tISSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntISS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tNTribColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntNTrib
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tDinheiroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntDinheiro
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tOutroMeioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntOutroMeio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt09
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt14
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t20Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t27Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt27
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SeqColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeq
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property t11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnt11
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As MapaResumoSubRow
            Get
                Return CType(Me.Rows(index),MapaResumoSubRow)
            End Get
        End Property
        
        Public Event MapaResumoSubRowChanging As MapaResumoSubRowChangeEventHandler
        
        Public Event MapaResumoSubRowChanged As MapaResumoSubRowChangeEventHandler
        
        Public Event MapaResumoSubRowDeleting As MapaResumoSubRowChangeEventHandler
        
        Public Event MapaResumoSubRowDeleted As MapaResumoSubRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddMapaResumoSubRow(ByVal row As MapaResumoSubRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddMapaResumoSubRow(ByVal NroFabricacao As String, ByVal PDV As String, ByVal tDia As Decimal, ByVal tCANtDESC As Decimal, ByVal tContabil As Decimal, ByVal tSUBST As Decimal, ByVal GT As Decimal, ByVal COOCuponsPrimeiro As String, ByVal COOCuponsUltimo As String, ByVal t07 As Decimal, ByVal t08 As Decimal, ByVal tOutro As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t25 As Decimal, ByVal t26 As Decimal, ByVal CRZ As String, ByVal tISENTO As Decimal, ByVal tDebitado As Decimal, ByVal tISS As Decimal, ByVal tNTrib As Decimal, ByVal tDinheiro As Decimal, ByVal tOutroMeio As Decimal, ByVal t09 As Decimal, ByVal t14 As Decimal, ByVal t20 As Decimal, ByVal t27 As Decimal, ByVal Seq As String, ByVal t11 As Decimal) As MapaResumoSubRow
            Dim rowMapaResumoSubRow As MapaResumoSubRow = CType(Me.NewRow,MapaResumoSubRow)
            Dim columnValuesArray() As Object = New Object() {NroFabricacao, PDV, tDia, tCANtDESC, tContabil, tSUBST, GT, COOCuponsPrimeiro, COOCuponsUltimo, t07, t08, tOutro, t12, t13, t17, t18, t19, t25, t26, CRZ, tISENTO, tDebitado, tISS, tNTrib, tDinheiro, tOutroMeio, t09, t14, t20, t27, Seq, t11}
            rowMapaResumoSubRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMapaResumoSubRow)
            Return rowMapaResumoSubRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MapaResumoSubDataTable = CType(MyBase.Clone,MapaResumoSubDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MapaResumoSubDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNroFabricacao = MyBase.Columns("NroFabricacao")
            Me.columnPDV = MyBase.Columns("PDV")
            Me.columntDia = MyBase.Columns("tDia")
            Me.columntCANtDESC = MyBase.Columns("tCANtDESC")
            Me.columntContabil = MyBase.Columns("tContabil")
            Me.columntSUBST = MyBase.Columns("tSUBST")
            Me.columnGT = MyBase.Columns("GT")
            Me.columnCOOCuponsPrimeiro = MyBase.Columns("COOCuponsPrimeiro")
            Me.columnCOOCuponsUltimo = MyBase.Columns("COOCuponsUltimo")
            Me.columnt07 = MyBase.Columns("t07")
            Me.columnt08 = MyBase.Columns("t08")
            Me.columntOutro = MyBase.Columns("tOutro")
            Me.columnt12 = MyBase.Columns("t12")
            Me.columnt13 = MyBase.Columns("t13")
            Me.columnt17 = MyBase.Columns("t17")
            Me.columnt18 = MyBase.Columns("t18")
            Me.columnt19 = MyBase.Columns("t19")
            Me.columnt25 = MyBase.Columns("t25")
            Me.columnt26 = MyBase.Columns("t26")
            Me.columnCRZ = MyBase.Columns("CRZ")
            Me.columntISENTO = MyBase.Columns("tISENTO")
            Me.columntDebitado = MyBase.Columns("tDebitado")
            Me.columntISS = MyBase.Columns("tISS")
            Me.columntNTrib = MyBase.Columns("tNTrib")
            Me.columntDinheiro = MyBase.Columns("tDinheiro")
            Me.columntOutroMeio = MyBase.Columns("tOutroMeio")
            Me.columnt09 = MyBase.Columns("t09")
            Me.columnt14 = MyBase.Columns("t14")
            Me.columnt20 = MyBase.Columns("t20")
            Me.columnt27 = MyBase.Columns("t27")
            Me.columnSeq = MyBase.Columns("Seq")
            Me.columnt11 = MyBase.Columns("t11")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNroFabricacao = New Global.System.Data.DataColumn("NroFabricacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNroFabricacao)
            Me.columnPDV = New Global.System.Data.DataColumn("PDV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPDV)
            Me.columntDia = New Global.System.Data.DataColumn("tDia", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntDia)
            Me.columntCANtDESC = New Global.System.Data.DataColumn("tCANtDESC", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntCANtDESC)
            Me.columntContabil = New Global.System.Data.DataColumn("tContabil", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntContabil)
            Me.columntSUBST = New Global.System.Data.DataColumn("tSUBST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntSUBST)
            Me.columnGT = New Global.System.Data.DataColumn("GT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGT)
            Me.columnCOOCuponsPrimeiro = New Global.System.Data.DataColumn("COOCuponsPrimeiro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOOCuponsPrimeiro)
            Me.columnCOOCuponsUltimo = New Global.System.Data.DataColumn("COOCuponsUltimo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOOCuponsUltimo)
            Me.columnt07 = New Global.System.Data.DataColumn("t07", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt07)
            Me.columnt08 = New Global.System.Data.DataColumn("t08", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt08)
            Me.columntOutro = New Global.System.Data.DataColumn("tOutro", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntOutro)
            Me.columnt12 = New Global.System.Data.DataColumn("t12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt12)
            Me.columnt13 = New Global.System.Data.DataColumn("t13", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt13)
            Me.columnt17 = New Global.System.Data.DataColumn("t17", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt17)
            Me.columnt18 = New Global.System.Data.DataColumn("t18", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt18)
            Me.columnt19 = New Global.System.Data.DataColumn("t19", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt19)
            Me.columnt25 = New Global.System.Data.DataColumn("t25", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt25)
            Me.columnt26 = New Global.System.Data.DataColumn("t26", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt26)
            Me.columnCRZ = New Global.System.Data.DataColumn("CRZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCRZ)
            Me.columntISENTO = New Global.System.Data.DataColumn("tISENTO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntISENTO)
            Me.columntDebitado = New Global.System.Data.DataColumn("tDebitado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntDebitado)
            Me.columntISS = New Global.System.Data.DataColumn("tISS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntISS)
            Me.columntNTrib = New Global.System.Data.DataColumn("tNTrib", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntNTrib)
            Me.columntDinheiro = New Global.System.Data.DataColumn("tDinheiro", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntDinheiro)
            Me.columntOutroMeio = New Global.System.Data.DataColumn("tOutroMeio", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntOutroMeio)
            Me.columnt09 = New Global.System.Data.DataColumn("t09", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt09)
            Me.columnt14 = New Global.System.Data.DataColumn("t14", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt14)
            Me.columnt20 = New Global.System.Data.DataColumn("t20", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt20)
            Me.columnt27 = New Global.System.Data.DataColumn("t27", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt27)
            Me.columnSeq = New Global.System.Data.DataColumn("Seq", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeq)
            Me.columnt11 = New Global.System.Data.DataColumn("t11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnt11)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMapaResumoSubRow() As MapaResumoSubRow
            Return CType(Me.NewRow,MapaResumoSubRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MapaResumoSubRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MapaResumoSubRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent MapaResumoSubRowChanged(Me, New MapaResumoSubRowChangeEvent(CType(e.Row,MapaResumoSubRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent MapaResumoSubRowChanging(Me, New MapaResumoSubRowChangeEvent(CType(e.Row,MapaResumoSubRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent MapaResumoSubRowDeleted(Me, New MapaResumoSubRowChangeEvent(CType(e.Row,MapaResumoSubRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent MapaResumoSubRowDeleting(Me, New MapaResumoSubRowChangeEvent(CType(e.Row,MapaResumoSubRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveMapaResumoSubRow(ByVal row As MapaResumoSubRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
