Option Strict Off
Option Explicit On

Partial Public Class DataSetSNReceita
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DetalhamentoDataTable
        Inherits Global.System.Data.TypedTableBase(Of DetalhamentoRow)
        
        Private columnReceitaBruta As Global.System.Data.DataColumn
        
        Private columnCSTPisCofins As Global.System.Data.DataColumn
        
        Private columnDescCSTPisCofins As Global.System.Data.DataColumn
        
        Private columnCSOSNICMS As Global.System.Data.DataColumn
        
        Private columnDescricaoCSTICMS As Global.System.Data.DataColumn
        
        Private columnIRPJ As Global.System.Data.DataColumn
        
        Private columnCSLL As Global.System.Data.DataColumn
        
        Private columnCOFINS As Global.System.Data.DataColumn
        
        Private columnPIS As Global.System.Data.DataColumn
        
        Private columnINSSCPP As Global.System.Data.DataColumn
        
        Private columnICMS As Global.System.Data.DataColumn
        
        Private columnIPI As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceitaBrutaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceitaBruta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTPisCofinsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTPisCofins
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescCSTPisCofinsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescCSTPisCofins
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSOSNICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSOSNICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoCSTICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoCSTICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IRPJColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIRPJ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSLLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSLL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COFINSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOFINS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PISColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPIS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property INSSCPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINSSCPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IPIColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIPI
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DetalhamentoRow
            Get
                Return CType(Me.Rows(index),DetalhamentoRow)
            End Get
        End Property
        
        Public Event DetalhamentoRowChanging As DetalhamentoRowChangeEventHandler
        
        Public Event DetalhamentoRowChanged As DetalhamentoRowChangeEventHandler
        
        Public Event DetalhamentoRowDeleting As DetalhamentoRowChangeEventHandler
        
        Public Event DetalhamentoRowDeleted As DetalhamentoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDetalhamentoRow(ByVal row As DetalhamentoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDetalhamentoRow( _
                    ByVal ReceitaBruta As String,  _
                    ByVal CSTPisCofins As String,  _
                    ByVal DescCSTPisCofins As String,  _
                    ByVal CSOSNICMS As String,  _
                    ByVal DescricaoCSTICMS As String,  _
                    ByVal IRPJ As String,  _
                    ByVal CSLL As String,  _
                    ByVal COFINS As String,  _
                    ByVal PIS As String,  _
                    ByVal INSSCPP As String,  _
                    ByVal ICMS As String,  _
                    ByVal IPI As String) As DetalhamentoRow
            Dim rowDetalhamentoRow As DetalhamentoRow = CType(Me.NewRow,DetalhamentoRow)
            Dim columnValuesArray() As Object = New Object() {ReceitaBruta, CSTPisCofins, DescCSTPisCofins, CSOSNICMS, DescricaoCSTICMS, IRPJ, CSLL, COFINS, PIS, INSSCPP, ICMS, IPI}
            rowDetalhamentoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDetalhamentoRow)
            Return rowDetalhamentoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DetalhamentoDataTable = CType(MyBase.Clone,DetalhamentoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DetalhamentoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnReceitaBruta = MyBase.Columns("ReceitaBruta")
            Me.columnCSTPisCofins = MyBase.Columns("CSTPisCofins")
            Me.columnDescCSTPisCofins = MyBase.Columns("DescCSTPisCofins")
            Me.columnCSOSNICMS = MyBase.Columns("CSOSNICMS")
            Me.columnDescricaoCSTICMS = MyBase.Columns("DescricaoCSTICMS")
            Me.columnIRPJ = MyBase.Columns("IRPJ")
            Me.columnCSLL = MyBase.Columns("CSLL")
            Me.columnCOFINS = MyBase.Columns("COFINS")
            Me.columnPIS = MyBase.Columns("PIS")
            Me.columnINSSCPP = MyBase.Columns("INSSCPP")
            Me.columnICMS = MyBase.Columns("ICMS")
            Me.columnIPI = MyBase.Columns("IPI")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnReceitaBruta = New Global.System.Data.DataColumn("ReceitaBruta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceitaBruta)
            Me.columnCSTPisCofins = New Global.System.Data.DataColumn("CSTPisCofins", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSTPisCofins)
            Me.columnDescCSTPisCofins = New Global.System.Data.DataColumn("DescCSTPisCofins", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescCSTPisCofins)
            Me.columnCSOSNICMS = New Global.System.Data.DataColumn("CSOSNICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSOSNICMS)
            Me.columnDescricaoCSTICMS = New Global.System.Data.DataColumn("DescricaoCSTICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoCSTICMS)
            Me.columnIRPJ = New Global.System.Data.DataColumn("IRPJ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIRPJ)
            Me.columnCSLL = New Global.System.Data.DataColumn("CSLL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSLL)
            Me.columnCOFINS = New Global.System.Data.DataColumn("COFINS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOFINS)
            Me.columnPIS = New Global.System.Data.DataColumn("PIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPIS)
            Me.columnINSSCPP = New Global.System.Data.DataColumn("INSSCPP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINSSCPP)
            Me.columnICMS = New Global.System.Data.DataColumn("ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICMS)
            Me.columnIPI = New Global.System.Data.DataColumn("IPI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIPI)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDetalhamentoRow() As DetalhamentoRow
            Return CType(Me.NewRow,DetalhamentoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DetalhamentoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DetalhamentoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DetalhamentoRowChangedEvent) Is Nothing) Then
                RaiseEvent DetalhamentoRowChanged(Me, New DetalhamentoRowChangeEvent(CType(e.Row,DetalhamentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DetalhamentoRowChangingEvent) Is Nothing) Then
                RaiseEvent DetalhamentoRowChanging(Me, New DetalhamentoRowChangeEvent(CType(e.Row,DetalhamentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DetalhamentoRowDeletedEvent) Is Nothing) Then
                RaiseEvent DetalhamentoRowDeleted(Me, New DetalhamentoRowChangeEvent(CType(e.Row,DetalhamentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DetalhamentoRowDeletingEvent) Is Nothing) Then
                RaiseEvent DetalhamentoRowDeleting(Me, New DetalhamentoRowChangeEvent(CType(e.Row,DetalhamentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDetalhamentoRow(ByVal row As DetalhamentoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetSNReceita = New DataSetSNReceita()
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
            attribute2.FixedValue = "DetalhamentoDataTable"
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
    Partial Public Class ReceitaAnoCalendarioDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReceitaAnoCalendarioRow)
        
        Private columndata As Global.System.Data.DataColumn
        
        Private columnvalor As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ReceitaAnoCalendario"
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
        Public ReadOnly Property dataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndata
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalor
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ReceitaAnoCalendarioRow
            Get
                Return CType(Me.Rows(index),ReceitaAnoCalendarioRow)
            End Get
        End Property
        
        Public Event ReceitaAnoCalendarioRowChanging As ReceitaAnoCalendarioRowChangeEventHandler
        
        Public Event ReceitaAnoCalendarioRowChanged As ReceitaAnoCalendarioRowChangeEventHandler
        
        Public Event ReceitaAnoCalendarioRowDeleting As ReceitaAnoCalendarioRowChangeEventHandler
        
        Public Event ReceitaAnoCalendarioRowDeleted As ReceitaAnoCalendarioRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddReceitaAnoCalendarioRow(ByVal row As ReceitaAnoCalendarioRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddReceitaAnoCalendarioRow(ByVal data As String, ByVal valor As String) As ReceitaAnoCalendarioRow
            Dim rowReceitaAnoCalendarioRow As ReceitaAnoCalendarioRow = CType(Me.NewRow,ReceitaAnoCalendarioRow)
            Dim columnValuesArray() As Object = New Object() {data, valor}
            rowReceitaAnoCalendarioRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowReceitaAnoCalendarioRow)
            Return rowReceitaAnoCalendarioRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ReceitaAnoCalendarioDataTable = CType(MyBase.Clone,ReceitaAnoCalendarioDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReceitaAnoCalendarioDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columndata = MyBase.Columns("data")
            Me.columnvalor = MyBase.Columns("valor")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columndata = New Global.System.Data.DataColumn("data", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndata)
            Me.columnvalor = New Global.System.Data.DataColumn("valor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalor)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewReceitaAnoCalendarioRow() As ReceitaAnoCalendarioRow
            Return CType(Me.NewRow,ReceitaAnoCalendarioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReceitaAnoCalendarioRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReceitaAnoCalendarioRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ReceitaAnoCalendarioRowChangedEvent) Is Nothing) Then
                RaiseEvent ReceitaAnoCalendarioRowChanged(Me, New ReceitaAnoCalendarioRowChangeEvent(CType(e.Row,ReceitaAnoCalendarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ReceitaAnoCalendarioRowChangingEvent) Is Nothing) Then
                RaiseEvent ReceitaAnoCalendarioRowChanging(Me, New ReceitaAnoCalendarioRowChangeEvent(CType(e.Row,ReceitaAnoCalendarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ReceitaAnoCalendarioRowDeletedEvent) Is Nothing) Then
                RaiseEvent ReceitaAnoCalendarioRowDeleted(Me, New ReceitaAnoCalendarioRowChangeEvent(CType(e.Row,ReceitaAnoCalendarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ReceitaAnoCalendarioRowDeletingEvent) Is Nothing) Then
                RaiseEvent ReceitaAnoCalendarioRowDeleting(Me, New ReceitaAnoCalendarioRowChangeEvent(CType(e.Row,ReceitaAnoCalendarioRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveReceitaAnoCalendarioRow(ByVal row As ReceitaAnoCalendarioRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
