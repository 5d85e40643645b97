Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Livro_E_SDataTable
        Inherits Global.System.Data.TypedTableBase(Of Livro_E_SRow)
        
        Public Event Livro_E_SRowDeleted As Livro_E_SRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLivro_E_SRow(ByVal row As Livro_E_SRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLivro_E_SRow(ByVal Pagina As String, ByVal Texto As String) As Livro_E_SRow
            Dim rowLivro_E_SRow As Livro_E_SRow = CType(Me.NewRow,Livro_E_SRow)
            Dim columnValuesArray() As Object = New Object() {Pagina, Texto}
            rowLivro_E_SRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLivro_E_SRow)
            Return rowLivro_E_SRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Livro_E_SDataTable = CType(MyBase.Clone,Livro_E_SDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Livro_E_SDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPagina = MyBase.Columns("Pagina")
            Me.columnTexto = MyBase.Columns("Texto")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPagina = New Global.System.Data.DataColumn("Pagina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPagina)
            Me.columnTexto = New Global.System.Data.DataColumn("Texto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTexto)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLivro_E_SRow() As Livro_E_SRow
            Return CType(Me.NewRow,Livro_E_SRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Livro_E_SRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Livro_E_SRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Livro_E_SRowChanged(Me, New Livro_E_SRowChangeEvent(CType(e.Row,Livro_E_SRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Livro_E_SRowChanging(Me, New Livro_E_SRowChangeEvent(CType(e.Row,Livro_E_SRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Livro_E_SRowDeleted(Me, New Livro_E_SRowChangeEvent(CType(e.Row,Livro_E_SRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Livro_E_SRowDeleting(Me, New Livro_E_SRowChangeEvent(CType(e.Row,Livro_E_SRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLivro_E_SRow(ByVal row As Livro_E_SRow)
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
            attribute2.FixedValue = "Livro_E_SDataTable"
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
    Partial Public Class Livro_RegistroApuracaoIPIDataTable
        Inherits Global.System.Data.TypedTableBase(Of Livro_RegistroApuracaoIPIRow)
        
        Private columnGRU01 As Global.System.Data.DataColumn
        
        Private columnVL_CONTABIL As Global.System.Data.DataColumn
        
        Private columnVL_IPI As Global.System.Data.DataColumn
        
        Private columnVL_BC_IPI As Global.System.Data.DataColumn
        
        Private columnVL_ISENTOS As Global.System.Data.DataColumn
        
        Private columnVL_OUTRAS As Global.System.Data.DataColumn
        
        Private columnGRU02 As Global.System.Data.DataColumn
        
        Private columnTIPODOCUMENTO As Global.System.Data.DataColumn
        
        Private columnMES As Global.System.Data.DataColumn
        
        Private columnCOMPETENCIA As Global.System.Data.DataColumn
        
        Private columnLayout As Global.System.Data.DataColumn
        
        Private columnFolha As Global.System.Data.DataColumn
        
        Private columnDescGRU01 As Global.System.Data.DataColumn
        
        Private columnDESC_COMP As Global.System.Data.DataColumn
        
        Private columnVL_AJUSTE As Global.System.Data.DataColumn
        
        Private columnVL_TOPICO As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Livro_RegistroApuracaoIPI"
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
        Public ReadOnly Property GRU01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRU01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_CONTABILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_CONTABIL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_IPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_IPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_BC_IPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_BC_IPI
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_ISENTOSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_ISENTOS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_OUTRASColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_OUTRAS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GRU02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnGRU02
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TIPODOCUMENTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIPODOCUMENTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MESColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMES
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMPETENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPETENCIA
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
        Public ReadOnly Property DescGRU01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescGRU01
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESC_COMPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESC_COMP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_AJUSTEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_AJUSTE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_TOPICOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_TOPICO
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Livro_RegistroApuracaoIPIRow
            Get
                Return CType(Me.Rows(index),Livro_RegistroApuracaoIPIRow)
            End Get
        End Property
        
        Public Event Livro_RegistroApuracaoIPIRowChanging As Livro_RegistroApuracaoIPIRowChangeEventHandler
        
        Public Event Livro_RegistroApuracaoIPIRowChanged As Livro_RegistroApuracaoIPIRowChangeEventHandler
        
        Public Event Livro_RegistroApuracaoIPIRowDeleting As Livro_RegistroApuracaoIPIRowChangeEventHandler
        
        Public Event Livro_RegistroApuracaoIPIRowDeleted As Livro_RegistroApuracaoIPIRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLivro_RegistroApuracaoIPIRow(ByVal row As Livro_RegistroApuracaoIPIRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLivro_RegistroApuracaoIPIRow( _
                    ByVal GRU01 As String,  _
                    ByVal VL_CONTABIL As Decimal,  _
                    ByVal VL_IPI As Decimal,  _
                    ByVal VL_BC_IPI As Decimal,  _
                    ByVal VL_ISENTOS As Decimal,  _
                    ByVal VL_OUTRAS As Decimal,  _
                    ByVal GRU02 As String,  _
                    ByVal TIPODOCUMENTO As String,  _
                    ByVal MES As String,  _
                    ByVal COMPETENCIA As String,  _
                    ByVal Layout As String,  _
                    ByVal Folha As String,  _
                    ByVal DescGRU01 As String,  _
                    ByVal DESC_COMP As String,  _
                    ByVal VL_AJUSTE As Decimal,  _
                    ByVal VL_TOPICO As Decimal) As Livro_RegistroApuracaoIPIRow
            Dim rowLivro_RegistroApuracaoIPIRow As Livro_RegistroApuracaoIPIRow = CType(Me.NewRow,Livro_RegistroApuracaoIPIRow)
            Dim columnValuesArray() As Object = New Object() {GRU01, VL_CONTABIL, VL_IPI, VL_BC_IPI, VL_ISENTOS, VL_OUTRAS, GRU02, TIPODOCUMENTO, MES, COMPETENCIA, Layout, Folha, DescGRU01, DESC_COMP, VL_AJUSTE, VL_TOPICO}
            rowLivro_RegistroApuracaoIPIRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLivro_RegistroApuracaoIPIRow)
            Return rowLivro_RegistroApuracaoIPIRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Livro_RegistroApuracaoIPIDataTable = CType(MyBase.Clone,Livro_RegistroApuracaoIPIDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Livro_RegistroApuracaoIPIDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnGRU01 = MyBase.Columns("GRU01")
            Me.columnVL_CONTABIL = MyBase.Columns("VL_CONTABIL")
            Me.columnVL_IPI = MyBase.Columns("VL_IPI")
            Me.columnVL_BC_IPI = MyBase.Columns("VL_BC_IPI")
            Me.columnVL_ISENTOS = MyBase.Columns("VL_ISENTOS")
            Me.columnVL_OUTRAS = MyBase.Columns("VL_OUTRAS")
            Me.columnGRU02 = MyBase.Columns("GRU02")
            Me.columnTIPODOCUMENTO = MyBase.Columns("TipoDocumento")
            Me.columnMES = MyBase.Columns("MES")
            Me.columnCOMPETENCIA = MyBase.Columns("COMPETENCIA")
            Me.columnLayout = MyBase.Columns("Layout")
            Me.columnFolha = MyBase.Columns("Folha")
            Me.columnDescGRU01 = MyBase.Columns("DescGRU01")
            Me.columnDESC_COMP = MyBase.Columns("DESC_COMP")
            Me.columnVL_AJUSTE = MyBase.Columns("VL_AJUSTE")
            Me.columnVL_TOPICO = MyBase.Columns("VL_TOPICO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnGRU01 = New Global.System.Data.DataColumn("GRU01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRU01)
            Me.columnVL_CONTABIL = New Global.System.Data.DataColumn("VL_CONTABIL", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_CONTABIL)
            Me.columnVL_IPI = New Global.System.Data.DataColumn("VL_IPI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_IPI)
            Me.columnVL_BC_IPI = New Global.System.Data.DataColumn("VL_BC_IPI", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_IPI)
            Me.columnVL_ISENTOS = New Global.System.Data.DataColumn("VL_ISENTOS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ISENTOS)
            Me.columnVL_OUTRAS = New Global.System.Data.DataColumn("VL_OUTRAS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_OUTRAS)
            Me.columnGRU02 = New Global.System.Data.DataColumn("GRU02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGRU02)
            Me.columnTIPODOCUMENTO = New Global.System.Data.DataColumn("TipoDocumento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnTIPODOCUMENTO.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "TIPODOCUMENTO")
            Me.columnTIPODOCUMENTO.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "TIPODOCUMENTOColumn")
            Me.columnTIPODOCUMENTO.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnTIPODOCUMENTO")
            Me.columnTIPODOCUMENTO.ExtendedProperties.Add("Generator_UserColumnName", "TipoDocumento")
            MyBase.Columns.Add(Me.columnTIPODOCUMENTO)
            Me.columnMES = New Global.System.Data.DataColumn("MES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMES)
            Me.columnCOMPETENCIA = New Global.System.Data.DataColumn("COMPETENCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPETENCIA)
            Me.columnLayout = New Global.System.Data.DataColumn("Layout", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLayout)
            Me.columnFolha = New Global.System.Data.DataColumn("Folha", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFolha)
            Me.columnDescGRU01 = New Global.System.Data.DataColumn("DescGRU01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescGRU01)
            Me.columnDESC_COMP = New Global.System.Data.DataColumn("DESC_COMP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESC_COMP)
            Me.columnVL_AJUSTE = New Global.System.Data.DataColumn("VL_AJUSTE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_AJUSTE)
            Me.columnVL_TOPICO = New Global.System.Data.DataColumn("VL_TOPICO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_TOPICO)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLivro_RegistroApuracaoIPIRow() As Livro_RegistroApuracaoIPIRow
            Return CType(Me.NewRow,Livro_RegistroApuracaoIPIRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Livro_RegistroApuracaoIPIRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Livro_RegistroApuracaoIPIRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Livro_RegistroApuracaoIPIRowChanged(Me, New Livro_RegistroApuracaoIPIRowChangeEvent(CType(e.Row,Livro_RegistroApuracaoIPIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Livro_RegistroApuracaoIPIRowChanging(Me, New Livro_RegistroApuracaoIPIRowChangeEvent(CType(e.Row,Livro_RegistroApuracaoIPIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Livro_RegistroApuracaoIPIRowDeleted(Me, New Livro_RegistroApuracaoIPIRowChangeEvent(CType(e.Row,Livro_RegistroApuracaoIPIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Livro_RegistroApuracaoIPIRowDeleting(Me, New Livro_RegistroApuracaoIPIRowChangeEvent(CType(e.Row,Livro_RegistroApuracaoIPIRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLivro_RegistroApuracaoIPIRow(ByVal row As Livro_RegistroApuracaoIPIRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
