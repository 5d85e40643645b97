Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DiferimentoSaidaDataTable
        Inherits Global.System.Data.TypedTableBase(Of DiferimentoSaidaRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CFOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CFOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_CST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_CST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_CST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_CST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_CFOPItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_CFOPItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_NCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_ValorBaseICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_ValorBaseICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_vICMSOpColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_vICMSOp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_pDifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_pDif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_vICMSDifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_vICMSDif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_vBCFCPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_vBCFCP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_pFCPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_pFCP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_vFCPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_vFCP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_pFCPDifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_pFCPDif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property XML_vFCPDifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnXML_vFCPDif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_NCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_CST_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_CST_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property POSSUI_AJUSTE_SALVOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSSUI_AJUSTE_SALVO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VL_AJUSTE_CALCULADOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVL_AJUSTE_CALCULADO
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DiferimentoSaidaRow
            Get
                Return CType(Me.Rows(index),DiferimentoSaidaRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDiferimentoSaidaRow(ByVal row As DiferimentoSaidaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDiferimentoSaidaRow( _
                    ByVal DT_DOC As String,  _
                    ByVal NUM_DOC As String,  _
                    ByVal CHV_NFE As String,  _
                    ByVal SER As String,  _
                    ByVal COD_PART As String,  _
                    ByVal R150_PART_NOME As String,  _
                    ByVal C170_NCM As String,  _
                    ByVal C170_NUM_ITEM As String,  _
                    ByVal C170_COD_ITEM As String,  _
                    ByVal C170_DESCR_COMPL As String,  _
                    ByVal C170_CFOP As String,  _
                    ByVal C170_CST_ICMS As String,  _
                    ByVal XML_CST_ICMS As String,  _
                    ByVal XML_CFOPItem As String,  _
                    ByVal XML_NCM As String,  _
                    ByVal XML_ValorBaseICMS As Decimal,  _
                    ByVal XML_ICMS As Decimal,  _
                    ByVal XML_vICMSOp As Decimal,  _
                    ByVal XML_pDif As Decimal,  _
                    ByVal XML_vICMSDif As Decimal,  _
                    ByVal XML_vBCFCP As Decimal,  _
                    ByVal XML_pFCP As Decimal,  _
                    ByVal XML_vFCP As Decimal,  _
                    ByVal XML_pFCPDif As Decimal,  _
                    ByVal XML_vFCPDif As Decimal,  _
                    ByVal CADPROD_NCM As String,  _
                    ByVal CADPROD_CST_ICMS As String,  _
                    ByVal POSSUI_AJUSTE_SALVO As String,  _
                    ByVal VL_AJUSTE_CALCULADO As Decimal) As DiferimentoSaidaRow
            Dim rowDiferimentoSaidaRow As DiferimentoSaidaRow = CType(Me.NewRow,DiferimentoSaidaRow)
            Dim columnValuesArray() As Object = New Object() {DT_DOC, NUM_DOC, CHV_NFE, SER, COD_PART, R150_PART_NOME, C170_NCM, C170_NUM_ITEM, C170_COD_ITEM, C170_DESCR_COMPL, C170_CFOP, C170_CST_ICMS, XML_CST_ICMS, XML_CFOPItem, XML_NCM, XML_ValorBaseICMS, XML_ICMS, XML_vICMSOp, XML_pDif, XML_vICMSDif, XML_vBCFCP, XML_pFCP, XML_vFCP, XML_pFCPDif, XML_vFCPDif, CADPROD_NCM, CADPROD_CST_ICMS, POSSUI_AJUSTE_SALVO, VL_AJUSTE_CALCULADO}
            rowDiferimentoSaidaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDiferimentoSaidaRow)
            Return rowDiferimentoSaidaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DiferimentoSaidaDataTable = CType(MyBase.Clone,DiferimentoSaidaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DiferimentoSaidaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnCHV_NFE = MyBase.Columns("CHV_NFE")
            Me.columnSER = MyBase.Columns("SER")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnR150_PART_NOME = MyBase.Columns("R150_PART_NOME")
            Me.columnC170_NCM = MyBase.Columns("C170_NCM")
            Me.columnC170_NUM_ITEM = MyBase.Columns("C170_NUM_ITEM")
            Me.columnC170_COD_ITEM = MyBase.Columns("C170_COD_ITEM")
            Me.columnC170_DESCR_COMPL = MyBase.Columns("C170_DESCR_COMPL")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnC170_CST_ICMS = MyBase.Columns("C170_CST_ICMS")
            Me.columnXML_CST_ICMS = MyBase.Columns("XML_CST_ICMS")
            Me.columnXML_CFOPItem = MyBase.Columns("XML_CFOPItem")
            Me.columnXML_NCM = MyBase.Columns("XML_NCM")
            Me.columnXML_ValorBaseICMS = MyBase.Columns("XML_ValorBaseICMS")
            Me.columnXML_ICMS = MyBase.Columns("XML_ICMS")
            Me.columnXML_vICMSOp = MyBase.Columns("XML_vICMSOp")
            Me.columnXML_pDif = MyBase.Columns("XML_pDif")
            Me.columnXML_vICMSDif = MyBase.Columns("XML_vICMSDif")
            Me.columnXML_vBCFCP = MyBase.Columns("XML_vBCFCP")
            Me.columnXML_pFCP = MyBase.Columns("XML_pFCP")
            Me.columnXML_vFCP = MyBase.Columns("XML_vFCP")
            Me.columnXML_pFCPDif = MyBase.Columns("XML_pFCPDif")
            Me.columnXML_vFCPDif = MyBase.Columns("XML_vFCPDif")
            Me.columnCADPROD_NCM = MyBase.Columns("CADPROD_NCM")
            Me.columnCADPROD_CST_ICMS = MyBase.Columns("CADPROD_CST_ICMS")
            Me.columnPOSSUI_AJUSTE_SALVO = MyBase.Columns("POSSUI_AJUSTE_SALVO")
            Me.columnVL_AJUSTE_CALCULADO = MyBase.Columns("VL_AJUSTE_CALCULADO")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnCHV_NFE = New Global.System.Data.DataColumn("CHV_NFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHV_NFE)
            Me.columnSER = New Global.System.Data.DataColumn("SER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSER)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnR150_PART_NOME = New Global.System.Data.DataColumn("R150_PART_NOME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR150_PART_NOME)
            Me.columnC170_NCM = New Global.System.Data.DataColumn("C170_NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_NCM)
            Me.columnC170_NUM_ITEM = New Global.System.Data.DataColumn("C170_NUM_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_NUM_ITEM)
            Me.columnC170_COD_ITEM = New Global.System.Data.DataColumn("C170_COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_COD_ITEM)
            Me.columnC170_DESCR_COMPL = New Global.System.Data.DataColumn("C170_DESCR_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_DESCR_COMPL)
            Me.columnC170_CFOP = New Global.System.Data.DataColumn("C170_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CFOP)
            Me.columnC170_CST_ICMS = New Global.System.Data.DataColumn("C170_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CST_ICMS)
            Me.columnXML_CST_ICMS = New Global.System.Data.DataColumn("XML_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_CST_ICMS)
            Me.columnXML_CFOPItem = New Global.System.Data.DataColumn("XML_CFOPItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_CFOPItem)
            Me.columnXML_NCM = New Global.System.Data.DataColumn("XML_NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_NCM)
            Me.columnXML_ValorBaseICMS = New Global.System.Data.DataColumn("XML_ValorBaseICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_ValorBaseICMS)
            Me.columnXML_ICMS = New Global.System.Data.DataColumn("XML_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_ICMS)
            Me.columnXML_vICMSOp = New Global.System.Data.DataColumn("XML_vICMSOp", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_vICMSOp)
            Me.columnXML_pDif = New Global.System.Data.DataColumn("XML_pDif", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_pDif)
            Me.columnXML_vICMSDif = New Global.System.Data.DataColumn("XML_vICMSDif", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_vICMSDif)
            Me.columnXML_vBCFCP = New Global.System.Data.DataColumn("XML_vBCFCP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_vBCFCP)
            Me.columnXML_pFCP = New Global.System.Data.DataColumn("XML_pFCP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_pFCP)
            Me.columnXML_vFCP = New Global.System.Data.DataColumn("XML_vFCP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_vFCP)
            Me.columnXML_pFCPDif = New Global.System.Data.DataColumn("XML_pFCPDif", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_pFCPDif)
            Me.columnXML_vFCPDif = New Global.System.Data.DataColumn("XML_vFCPDif", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_vFCPDif)
            Me.columnCADPROD_NCM = New Global.System.Data.DataColumn("CADPROD_NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_NCM)
            Me.columnCADPROD_CST_ICMS = New Global.System.Data.DataColumn("CADPROD_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_CST_ICMS)
            Me.columnPOSSUI_AJUSTE_SALVO = New Global.System.Data.DataColumn("POSSUI_AJUSTE_SALVO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSSUI_AJUSTE_SALVO)
            Me.columnVL_AJUSTE_CALCULADO = New Global.System.Data.DataColumn("VL_AJUSTE_CALCULADO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_AJUSTE_CALCULADO)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDiferimentoSaidaRow() As DiferimentoSaidaRow
            Return CType(Me.NewRow,DiferimentoSaidaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DiferimentoSaidaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DiferimentoSaidaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DiferimentoSaidaRowChangedEvent) Is Nothing) Then
                RaiseEvent DiferimentoSaidaRowChanged(Me, New DiferimentoSaidaRowChangeEvent(CType(e.Row,DiferimentoSaidaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DiferimentoSaidaRowChangingEvent) Is Nothing) Then
                RaiseEvent DiferimentoSaidaRowChanging(Me, New DiferimentoSaidaRowChangeEvent(CType(e.Row,DiferimentoSaidaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DiferimentoSaidaRowDeletedEvent) Is Nothing) Then
                RaiseEvent DiferimentoSaidaRowDeleted(Me, New DiferimentoSaidaRowChangeEvent(CType(e.Row,DiferimentoSaidaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DiferimentoSaidaRowDeletingEvent) Is Nothing) Then
                RaiseEvent DiferimentoSaidaRowDeleting(Me, New DiferimentoSaidaRowChangeEvent(CType(e.Row,DiferimentoSaidaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDiferimentoSaidaRow(ByVal row As DiferimentoSaidaRow)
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
            attribute2.FixedValue = "DiferimentoSaidaDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class RelNFeRow
        Inherits Global.System.Data.DataRow
        
        Private tableRelNFe As RelNFeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRelNFe = CType(Me.Table,RelNFeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Serie() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFe.SerieColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Serie' in table 'RelNFe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFe.SerieColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Numero() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFe.NumeroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Numero' in table 'RelNFe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFe.NumeroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataEmissao() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFe.DataEmissaoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataEmissao' in table 'RelNFe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFe.DataEmissaoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CnpjCpf() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFe.CnpjCpfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CnpjCpf' in table 'RelNFe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFe.CnpjCpfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RazaoSocial() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFe.RazaoSocialColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RazaoSocial' in table 'RelNFe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFe.RazaoSocialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ValorTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableRelNFe.ValorTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValorTotal' in table 'RelNFe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFe.ValorTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumeroNFe() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFe.NumeroNFeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumeroNFE' in table 'RelNFe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFe.NumeroNFeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChaveAcessoNFe() As String
            Get
                Try 
                    Return CType(Me(Me.tableRelNFe.ChaveAcessoNFeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChaveAcessoNFE' in table 'RelNFe' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRelNFe.ChaveAcessoNFeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
