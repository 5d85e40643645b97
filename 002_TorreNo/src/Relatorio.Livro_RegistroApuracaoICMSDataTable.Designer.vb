Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Livro_RegistroApuracaoIPIDataTable
        Inherits Global.System.Data.TypedTableBase(Of Livro_RegistroApuracaoIPIRow)
        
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
            attribute2.FixedValue = "Livro_RegistroApuracaoIPIDataTable"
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
    Partial Public Class Livro_RegistroApuracaoICMSDataTable
        Inherits Global.System.Data.TypedTableBase(Of Livro_RegistroApuracaoICMSRow)
        
        Private columnMES As Global.System.Data.DataColumn
        
        Private columnLayout As Global.System.Data.DataColumn
        
        Private columnFolha As Global.System.Data.DataColumn
        
        Private columnGRU01 As Global.System.Data.DataColumn
        
        Private columnGRU02 As Global.System.Data.DataColumn
        
        Private columnCOL05 As Global.System.Data.DataColumn
        
        Private columnCOL10 As Global.System.Data.DataColumn
        
        Private columnCOL11 As Global.System.Data.DataColumn
        
        Private columnCOL12 As Global.System.Data.DataColumn
        
        Private columnCOL13 As Global.System.Data.DataColumn
        
        Private columnCOL14 As Global.System.Data.DataColumn
        
        Private columnCOL15 As Global.System.Data.DataColumn
        
        Private columnCompetencia As Global.System.Data.DataColumn
        
        Private columnTopico As Global.System.Data.DataColumn
        
        Private columnDescricaoComplementar As Global.System.Data.DataColumn
        
        Private columnUF As Global.System.Data.DataColumn
        
        Private columnData_ANT As Global.System.Data.DataColumn
        
        Private columnData As Global.System.Data.DataColumn
        
        Private columnValorICMS As Global.System.Data.DataColumn
        
        Private columnValorICMSAtual As Global.System.Data.DataColumn
        
        Private columnValorICMS_FEEF_ANT As Global.System.Data.DataColumn
        
        Private columnTotalValorICMS As Global.System.Data.DataColumn
        
        Private columnTotalICMSAtual As Global.System.Data.DataColumn
        
        Private columnTotalICMS_FEEF_ANT As Global.System.Data.DataColumn
        
        Private columnICMSeFEEF As Global.System.Data.DataColumn
        
        Private columnValorRecolherFEEF As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Livro_RegistroApuracaoICMS"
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
        Public ReadOnly Property MESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LayoutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLayout
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FolhaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFolha
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GRU01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRU01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GRU02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRU02
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COL05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOL05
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
        Public ReadOnly Property CompetenciaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompetencia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TopicoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTopico
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoComplementarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoComplementar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Data_ANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnData_ANT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSAtualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMSAtual
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMS_FEEF_ANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMS_FEEF_ANT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalValorICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalValorICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalICMSAtualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalICMSAtual
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalICMS_FEEF_ANTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalICMS_FEEF_ANT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICMSeFEEFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICMSeFEEF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorRecolherFEEFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorRecolherFEEF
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Livro_RegistroApuracaoICMSRow
            Get
                Return CType(Me.Rows(index),Livro_RegistroApuracaoICMSRow)
            End Get
        End Property
        
        Public Event Livro_RegistroApuracaoICMSRowChanging As Livro_RegistroApuracaoICMSRowChangeEventHandler
        
        Public Event Livro_RegistroApuracaoICMSRowChanged As Livro_RegistroApuracaoICMSRowChangeEventHandler
        
        Public Event Livro_RegistroApuracaoICMSRowDeleting As Livro_RegistroApuracaoICMSRowChangeEventHandler
        
        Public Event Livro_RegistroApuracaoICMSRowDeleted As Livro_RegistroApuracaoICMSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLivro_RegistroApuracaoICMSRow(ByVal row As Livro_RegistroApuracaoICMSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLivro_RegistroApuracaoICMSRow(ByVal MES As String, ByVal Layout As String, ByVal Folha As Long, ByVal GRU01 As String, ByVal GRU02 As String, ByVal COL05 As String, ByVal COL10 As Decimal, ByVal COL11 As Decimal, ByVal COL12 As Decimal, ByVal COL13 As Decimal, ByVal COL14 As Decimal, ByVal COL15 As Decimal, ByVal Competencia As String, ByVal Topico As String, ByVal DescricaoComplementar As String, ByVal UF As String, ByVal Data_ANT As String, ByVal Data As String, ByVal ValorICMS As String, ByVal ValorICMSAtual As String, ByVal ValorICMS_FEEF_ANT As String, ByVal TotalValorICMS As String, ByVal TotalICMSAtual As String, ByVal TotalICMS_FEEF_ANT As String, ByVal ICMSeFEEF As String, ByVal ValorRecolherFEEF As String) As Livro_RegistroApuracaoICMSRow
            Dim rowLivro_RegistroApuracaoICMSRow As Livro_RegistroApuracaoICMSRow = CType(Me.NewRow,Livro_RegistroApuracaoICMSRow)
            Dim columnValuesArray() As Object = New Object() {MES, Layout, Folha, GRU01, GRU02, COL05, COL10, COL11, COL12, COL13, COL14, COL15, Competencia, Topico, DescricaoComplementar, UF, Data_ANT, Data, ValorICMS, ValorICMSAtual, ValorICMS_FEEF_ANT, TotalValorICMS, TotalICMSAtual, TotalICMS_FEEF_ANT, ICMSeFEEF, ValorRecolherFEEF}
            rowLivro_RegistroApuracaoICMSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLivro_RegistroApuracaoICMSRow)
            Return rowLivro_RegistroApuracaoICMSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Livro_RegistroApuracaoICMSDataTable = CType(MyBase.Clone,Livro_RegistroApuracaoICMSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Livro_RegistroApuracaoICMSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnMES = MyBase.Columns("MES")
            Me.columnLayout = MyBase.Columns("Layout")
            Me.columnFolha = MyBase.Columns("Folha")
            Me.columnGRU01 = MyBase.Columns("GRU01")
            Me.columnGRU02 = MyBase.Columns("GRU02")
            Me.columnCOL05 = MyBase.Columns("COL05")
            Me.columnCOL10 = MyBase.Columns("COL10")
            Me.columnCOL11 = MyBase.Columns("COL11")
            Me.columnCOL12 = MyBase.Columns("COL12")
            Me.columnCOL13 = MyBase.Columns("COL13")
            Me.columnCOL14 = MyBase.Columns("COL14")
            Me.columnCOL15 = MyBase.Columns("COL15")
            Me.columnCompetencia = MyBase.Columns("Competencia")
            Me.columnTopico = MyBase.Columns("Topico")
            Me.columnDescricaoComplementar = MyBase.Columns("DescricaoComplementar")
            Me.columnUF = MyBase.Columns("UF")
            Me.columnData_ANT = MyBase.Columns("Data_ANT")
            Me.columnData = MyBase.Columns("Data")
            Me.columnValorICMS = MyBase.Columns("ValorICMS")
            Me.columnValorICMSAtual = MyBase.Columns("ValorICMSAtual")
            Me.columnValorICMS_FEEF_ANT = MyBase.Columns("ValorICMS_FEEF_ANT")
            Me.columnTotalValorICMS = MyBase.Columns("TotalValorICMS")
            Me.columnTotalICMSAtual = MyBase.Columns("TotalICMSAtual")
            Me.columnTotalICMS_FEEF_ANT = MyBase.Columns("TotalICMS_FEEF_ANT")
            Me.columnICMSeFEEF = MyBase.Columns("ICMSeFEEF")
            Me.columnValorRecolherFEEF = MyBase.Columns("ValorRecolherFEEF")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
            Me.columnLayout = New Global.System.Data.DataColumn("Layout", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLayout)
            Me.columnFolha = New Global.System.Data.DataColumn("Folha", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFolha)
            Me.columnGRU01 = New Global.System.Data.DataColumn("GRU01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRU01)
            Me.columnGRU02 = New Global.System.Data.DataColumn("GRU02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRU02)
            Me.columnCOL05 = New Global.System.Data.DataColumn("COL05", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL05)
            Me.columnCOL10 = New Global.System.Data.DataColumn("COL10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL10)
            Me.columnCOL11 = New Global.System.Data.DataColumn("COL11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL11)
            Me.columnCOL12 = New Global.System.Data.DataColumn("COL12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL12)
            Me.columnCOL13 = New Global.System.Data.DataColumn("COL13", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL13)
            Me.columnCOL14 = New Global.System.Data.DataColumn("COL14", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL14)
            Me.columnCOL15 = New Global.System.Data.DataColumn("COL15", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL15)
            Me.columnCompetencia = New Global.System.Data.DataColumn("Competencia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompetencia)
            Me.columnTopico = New Global.System.Data.DataColumn("Topico", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTopico)
            Me.columnDescricaoComplementar = New Global.System.Data.DataColumn("DescricaoComplementar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoComplementar)
            Me.columnUF = New Global.System.Data.DataColumn("UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUF)
            Me.columnData_ANT = New Global.System.Data.DataColumn("Data_ANT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnData_ANT)
            Me.columnData = New Global.System.Data.DataColumn("Data", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnData)
            Me.columnValorICMS = New Global.System.Data.DataColumn("ValorICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMS)
            Me.columnValorICMSAtual = New Global.System.Data.DataColumn("ValorICMSAtual", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMSAtual)
            Me.columnValorICMS_FEEF_ANT = New Global.System.Data.DataColumn("ValorICMS_FEEF_ANT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMS_FEEF_ANT)
            Me.columnTotalValorICMS = New Global.System.Data.DataColumn("TotalValorICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalValorICMS)
            Me.columnTotalICMSAtual = New Global.System.Data.DataColumn("TotalICMSAtual", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalICMSAtual)
            Me.columnTotalICMS_FEEF_ANT = New Global.System.Data.DataColumn("TotalICMS_FEEF_ANT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalICMS_FEEF_ANT)
            Me.columnICMSeFEEF = New Global.System.Data.DataColumn("ICMSeFEEF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICMSeFEEF)
            Me.columnValorRecolherFEEF = New Global.System.Data.DataColumn("ValorRecolherFEEF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorRecolherFEEF)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLivro_RegistroApuracaoICMSRow() As Livro_RegistroApuracaoICMSRow
            Return CType(Me.NewRow,Livro_RegistroApuracaoICMSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Livro_RegistroApuracaoICMSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Livro_RegistroApuracaoICMSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Livro_RegistroApuracaoICMSRowChangedEvent) Is Nothing) Then
                RaiseEvent Livro_RegistroApuracaoICMSRowChanged(Me, New Livro_RegistroApuracaoICMSRowChangeEvent(CType(e.Row,Livro_RegistroApuracaoICMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Livro_RegistroApuracaoICMSRowChangingEvent) Is Nothing) Then
                RaiseEvent Livro_RegistroApuracaoICMSRowChanging(Me, New Livro_RegistroApuracaoICMSRowChangeEvent(CType(e.Row,Livro_RegistroApuracaoICMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Livro_RegistroApuracaoICMSRowDeletedEvent) Is Nothing) Then
                RaiseEvent Livro_RegistroApuracaoICMSRowDeleted(Me, New Livro_RegistroApuracaoICMSRowChangeEvent(CType(e.Row,Livro_RegistroApuracaoICMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Livro_RegistroApuracaoICMSRowDeletingEvent) Is Nothing) Then
                RaiseEvent Livro_RegistroApuracaoICMSRowDeleting(Me, New Livro_RegistroApuracaoICMSRowChangeEvent(CType(e.Row,Livro_RegistroApuracaoICMSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLivro_RegistroApuracaoICMSRow(ByVal row As Livro_RegistroApuracaoICMSRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
