Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CIAPDataTable
        Inherits Global.System.Data.TypedTableBase(Of CIAPRow)
        
        Public Event CIAPRowChanged As CIAPRowChangeEventHandler
        
        Public Event CIAPRowDeleting As CIAPRowChangeEventHandler
        
        Public Event CIAPRowDeleted As CIAPRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCIAPRow(ByVal row As CIAPRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCIAPRow( _
                    ByVal Contribuinte As String,  _
                    ByVal IE As String,  _
                    ByVal COD_IND_BEM As String,  _
                    ByVal DESCR_ITEM As String,  _
                    ByVal COD_PART As String,  _
                    ByVal Entr_NUM_DOC As String,  _
                    ByVal NroLRE As String,  _
                    ByVal FolhaLRE As String,  _
                    ByVal DT_E As String,  _
                    ByVal C170_VL_ICMS As Decimal,  _
                    ByVal Sai_NUM_DOC As String,  _
                    ByVal Modelo As String,  _
                    ByVal DT_S As String,  _
                    ByVal Tipo_Mov As String,  _
                    ByVal DT_MOV As String) As CIAPRow
            Dim rowCIAPRow As CIAPRow = CType(Me.NewRow,CIAPRow)
            Dim columnValuesArray() As Object = New Object() {Contribuinte, IE, COD_IND_BEM, DESCR_ITEM, COD_PART, Entr_NUM_DOC, NroLRE, FolhaLRE, DT_E, C170_VL_ICMS, Sai_NUM_DOC, Modelo, DT_S, Tipo_Mov, DT_MOV}
            rowCIAPRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCIAPRow)
            Return rowCIAPRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CIAPDataTable = CType(MyBase.Clone,CIAPDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CIAPDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnContribuinte = MyBase.Columns("Contribuinte")
            Me.columnIE = MyBase.Columns("IE")
            Me.columnCOD_IND_BEM = MyBase.Columns("COD_IND_BEM")
            Me.columnDESCR_ITEM = MyBase.Columns("DESCR_ITEM")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnEntr_NUM_DOC = MyBase.Columns("Entr_NUM_DOC")
            Me.columnNroLRE = MyBase.Columns("NroLRE")
            Me.columnFolhaLRE = MyBase.Columns("FolhaLRE")
            Me.columnDT_E = MyBase.Columns("DT_E")
            Me.columnC170_VL_ICMS = MyBase.Columns("C170_VL_ICMS")
            Me.columnSai_NUM_DOC = MyBase.Columns("Sai_NUM_DOC")
            Me.columnModelo = MyBase.Columns("Modelo")
            Me.columnDT_S = MyBase.Columns("DT_S")
            Me.columnTipo_Mov = MyBase.Columns("Tipo_MOV")
            Me.columnDT_MOV = MyBase.Columns("DT_MOV")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnContribuinte = New Global.System.Data.DataColumn("Contribuinte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContribuinte)
            Me.columnIE = New Global.System.Data.DataColumn("IE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIE)
            Me.columnCOD_IND_BEM = New Global.System.Data.DataColumn("COD_IND_BEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_IND_BEM)
            Me.columnDESCR_ITEM = New Global.System.Data.DataColumn("DESCR_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDESCR_ITEM)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnEntr_NUM_DOC = New Global.System.Data.DataColumn("Entr_NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEntr_NUM_DOC)
            Me.columnNroLRE = New Global.System.Data.DataColumn("NroLRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNroLRE)
            Me.columnFolhaLRE = New Global.System.Data.DataColumn("FolhaLRE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFolhaLRE)
            Me.columnDT_E = New Global.System.Data.DataColumn("DT_E", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_E)
            Me.columnC170_VL_ICMS = New Global.System.Data.DataColumn("C170_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS)
            Me.columnSai_NUM_DOC = New Global.System.Data.DataColumn("Sai_NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSai_NUM_DOC)
            Me.columnModelo = New Global.System.Data.DataColumn("Modelo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelo)
            Me.columnDT_S = New Global.System.Data.DataColumn("DT_S", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_S)
            Me.columnTipo_Mov = New Global.System.Data.DataColumn("Tipo_MOV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnTipo_Mov.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "Tipo_Mov")
            Me.columnTipo_Mov.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "Tipo_MovColumn")
            Me.columnTipo_Mov.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnTipo_Mov")
            Me.columnTipo_Mov.ExtendedProperties.Add("Generator_UserColumnName", "Tipo_MOV")
            MyBase.Columns.Add(Me.columnTipo_Mov)
            Me.columnDT_MOV = New Global.System.Data.DataColumn("DT_MOV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_MOV)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCIAPRow() As CIAPRow
            Return CType(Me.NewRow,CIAPRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CIAPRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CIAPRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CIAPRowChangedEvent) Is Nothing) Then
                RaiseEvent CIAPRowChanged(Me, New CIAPRowChangeEvent(CType(e.Row,CIAPRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CIAPRowChangingEvent) Is Nothing) Then
                RaiseEvent CIAPRowChanging(Me, New CIAPRowChangeEvent(CType(e.Row,CIAPRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CIAPRowDeletedEvent) Is Nothing) Then
                RaiseEvent CIAPRowDeleted(Me, New CIAPRowChangeEvent(CType(e.Row,CIAPRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CIAPRowDeletingEvent) Is Nothing) Then
                RaiseEvent CIAPRowDeleting(Me, New CIAPRowChangeEvent(CType(e.Row,CIAPRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCIAPRow(ByVal row As CIAPRow)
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
            attribute2.FixedValue = "CIAPDataTable"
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
    Partial Public Class R1400DataTable
        Inherits Global.System.Data.TypedTableBase(Of R1400Row)
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnMUN As Global.System.Data.DataColumn
        
        Private columnDescricaoMunicipio As Global.System.Data.DataColumn
        
        Private columnValor As Global.System.Data.DataColumn
        
        Private columnVL_ENTRADA As Global.System.Data.DataColumn
        
        Private columnVL_DEVOLUCAO As Global.System.Data.DataColumn
        
        Private columnVL_SLD_PERIODO As Global.System.Data.DataColumn
        
        Private columnVL_SLD_ANTERIOR As Global.System.Data.DataColumn
        
        Private columnVL_CALCULADO As Global.System.Data.DataColumn
        
        Private columnALIQ As Global.System.Data.DataColumn
        
        Private columnVALOR_ITEM As Global.System.Data.DataColumn
        
        Private columnVALOR_TOTAL_DEVOLUCAO As Global.System.Data.DataColumn
        
        Private columnCOMPETENCIA As Global.System.Data.DataColumn
        
        Private columnVALORCALCULADO_INSS As Global.System.Data.DataColumn
        
        Private columnVALORCALCULADO_RAT As Global.System.Data.DataColumn
        
        Private columnVALORCALCULADO_SENAR As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "R1400"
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
        Public ReadOnly Property NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MUNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMUN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoMunicipioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoMunicipio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValor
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
        Public ReadOnly Property VL_SLD_PERIODOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_SLD_PERIODO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_SLD_ANTERIORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_SLD_ANTERIOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_CALCULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_CALCULADO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ALIQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALIQ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALOR_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VALOR_TOTAL_DEVOLUCAOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALOR_TOTAL_DEVOLUCAO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COMPETENCIAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOMPETENCIA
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As R1400Row
            Get
                Return CType(Me.Rows(index),R1400Row)
            End Get
        End Property
        
        Public Event R1400RowChanging As R1400RowChangeEventHandler
        
        Public Event R1400RowChanged As R1400RowChangeEventHandler
        
        Public Event R1400RowDeleting As R1400RowChangeEventHandler
        
        Public Event R1400RowDeleted As R1400RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddR1400Row(ByVal row As R1400Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddR1400Row( _
                    ByVal NUM_DOC As String,  _
                    ByVal COD_PART As String,  _
                    ByVal MUN As String,  _
                    ByVal DescricaoMunicipio As String,  _
                    ByVal Valor As Decimal,  _
                    ByVal VL_ENTRADA As Decimal,  _
                    ByVal VL_DEVOLUCAO As Decimal,  _
                    ByVal VL_SLD_PERIODO As Decimal,  _
                    ByVal VL_SLD_ANTERIOR As Decimal,  _
                    ByVal VL_CALCULADO As Decimal,  _
                    ByVal ALIQ As String,  _
                    ByVal VALOR_ITEM As Decimal,  _
                    ByVal VALOR_TOTAL_DEVOLUCAO As Decimal,  _
                    ByVal COMPETENCIA As String,  _
                    ByVal VALORCALCULADO_INSS As String,  _
                    ByVal VALORCALCULADO_RAT As String,  _
                    ByVal VALORCALCULADO_SENAR As String) As R1400Row
            Dim rowR1400Row As R1400Row = CType(Me.NewRow,R1400Row)
            Dim columnValuesArray() As Object = New Object() {NUM_DOC, COD_PART, MUN, DescricaoMunicipio, Valor, VL_ENTRADA, VL_DEVOLUCAO, VL_SLD_PERIODO, VL_SLD_ANTERIOR, VL_CALCULADO, ALIQ, VALOR_ITEM, VALOR_TOTAL_DEVOLUCAO, COMPETENCIA, VALORCALCULADO_INSS, VALORCALCULADO_RAT, VALORCALCULADO_SENAR}
            rowR1400Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowR1400Row)
            Return rowR1400Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As R1400DataTable = CType(MyBase.Clone,R1400DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New R1400DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnMUN = MyBase.Columns("MUN")
            Me.columnDescricaoMunicipio = MyBase.Columns("DescricaoMunicipio")
            Me.columnValor = MyBase.Columns("Valor")
            Me.columnVL_ENTRADA = MyBase.Columns("VL_ENTRADA")
            Me.columnVL_DEVOLUCAO = MyBase.Columns("VL_DEVOLUCAO")
            Me.columnVL_SLD_PERIODO = MyBase.Columns("VL_SLD_PERIODO")
            Me.columnVL_SLD_ANTERIOR = MyBase.Columns("VL_SLD_ANTERIOR")
            Me.columnVL_CALCULADO = MyBase.Columns("VL_CALCULADO")
            Me.columnALIQ = MyBase.Columns("ALIQ")
            Me.columnVALOR_ITEM = MyBase.Columns("VALOR_ITEM")
            Me.columnVALOR_TOTAL_DEVOLUCAO = MyBase.Columns("VALOR_TOTAL_DEVOLUCAO")
            Me.columnCOMPETENCIA = MyBase.Columns("COMPETENCIA")
            Me.columnVALORCALCULADO_INSS = MyBase.Columns("VALORCALCULADO_INSS")
            Me.columnVALORCALCULADO_RAT = MyBase.Columns("VALORCALCULADO_RAT")
            Me.columnVALORCALCULADO_SENAR = MyBase.Columns("VALORCALCULADO_SENAR")
        End Sub
        
    End Class
    
End Class
