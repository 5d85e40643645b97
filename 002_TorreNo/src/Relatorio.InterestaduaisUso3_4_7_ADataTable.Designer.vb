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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class RetencoesNaoPreenchidasDataTable
        Inherits Global.System.Data.TypedTableBase(Of RetencoesNaoPreenchidasRow)
        
        Private columnNumeroNFE As Global.System.Data.DataColumn
        
        Private columnCNPJCPFEmitente As Global.System.Data.DataColumn
        
        Private columnrazaosocial As Global.System.Data.DataColumn
        
        Private columnCodigoProduto As Global.System.Data.DataColumn
        
        Private columnAtiv39ICMS As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnDescricao As Global.System.Data.DataColumn
        
        Private columnCFOPItem As Global.System.Data.DataColumn
        
        Private columnCSTUsadoCalculo As Global.System.Data.DataColumn
        
        Private columnvBCSTRet As Global.System.Data.DataColumn
        
        Private columnvICMSSubstituto As Global.System.Data.DataColumn
        
        Private columnvICMSSTRet As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RetencoesNaoPreenchidas"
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
        Public ReadOnly Property NumeroNFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroNFE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CNPJCPFEmitenteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCNPJCPFEmitente
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property razaosocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrazaosocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CodigoProdutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodigoProduto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ativ39ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtiv39ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataEmissaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEmissao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CFOPItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCFOPItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CSTUsadoCalculoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCSTUsadoCalculo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property vBCSTRetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvBCSTRet
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property vICMSSubstitutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvICMSSubstituto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property vICMSSTRetColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvICMSSTRet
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RetencoesNaoPreenchidasRow
            Get
                Return CType(Me.Rows(index),RetencoesNaoPreenchidasRow)
            End Get
        End Property
        
        Public Event RetencoesNaoPreenchidasRowChanging As RetencoesNaoPreenchidasRowChangeEventHandler
        
        Public Event RetencoesNaoPreenchidasRowChanged As RetencoesNaoPreenchidasRowChangeEventHandler
        
        Public Event RetencoesNaoPreenchidasRowDeleting As RetencoesNaoPreenchidasRowChangeEventHandler
        
        Public Event RetencoesNaoPreenchidasRowDeleted As RetencoesNaoPreenchidasRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRetencoesNaoPreenchidasRow(ByVal row As RetencoesNaoPreenchidasRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRetencoesNaoPreenchidasRow(ByVal NumeroNFE As String, ByVal CNPJCPFEmitente As String, ByVal razaosocial As String, ByVal CodigoProduto As String, ByVal Ativ39ICMS As String, ByVal DataEmissao As String, ByVal Descricao As String, ByVal CFOPItem As String, ByVal CSTUsadoCalculo As String, ByVal vBCSTRet As Decimal, ByVal vICMSSubstituto As Decimal, ByVal vICMSSTRet As Decimal) As RetencoesNaoPreenchidasRow
            Dim rowRetencoesNaoPreenchidasRow As RetencoesNaoPreenchidasRow = CType(Me.NewRow,RetencoesNaoPreenchidasRow)
            Dim columnValuesArray() As Object = New Object() {NumeroNFE, CNPJCPFEmitente, razaosocial, CodigoProduto, Ativ39ICMS, DataEmissao, Descricao, CFOPItem, CSTUsadoCalculo, vBCSTRet, vICMSSubstituto, vICMSSTRet}
            rowRetencoesNaoPreenchidasRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRetencoesNaoPreenchidasRow)
            Return rowRetencoesNaoPreenchidasRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RetencoesNaoPreenchidasDataTable = CType(MyBase.Clone,RetencoesNaoPreenchidasDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RetencoesNaoPreenchidasDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNumeroNFE = MyBase.Columns("NumeroNFE")
            Me.columnCNPJCPFEmitente = MyBase.Columns("CNPJCPFEmitente")
            Me.columnrazaosocial = MyBase.Columns("razaosocial")
            Me.columnCodigoProduto = MyBase.Columns("CodigoProduto")
            Me.columnAtiv39ICMS = MyBase.Columns("Ativ39ICMS")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnDescricao = MyBase.Columns("Descricao")
            Me.columnCFOPItem = MyBase.Columns("CFOPItem")
            Me.columnCSTUsadoCalculo = MyBase.Columns("CSTUsadoCalculo")
            Me.columnvBCSTRet = MyBase.Columns("vBCSTRet")
            Me.columnvICMSSubstituto = MyBase.Columns("vICMSSubstituto")
            Me.columnvICMSSTRet = MyBase.Columns("vICMSSTRet")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNumeroNFE = New Global.System.Data.DataColumn("NumeroNFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroNFE)
            Me.columnCNPJCPFEmitente = New Global.System.Data.DataColumn("CNPJCPFEmitente", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCNPJCPFEmitente)
            Me.columnrazaosocial = New Global.System.Data.DataColumn("razaosocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrazaosocial)
            Me.columnCodigoProduto = New Global.System.Data.DataColumn("CodigoProduto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodigoProduto)
            Me.columnAtiv39ICMS = New Global.System.Data.DataColumn("Ativ39ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtiv39ICMS)
            Me.columnDataEmissao = New Global.System.Data.DataColumn("DataEmissao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEmissao)
            Me.columnDescricao = New Global.System.Data.DataColumn("Descricao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricao)
            Me.columnCFOPItem = New Global.System.Data.DataColumn("CFOPItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCFOPItem)
            Me.columnCSTUsadoCalculo = New Global.System.Data.DataColumn("CSTUsadoCalculo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSTUsadoCalculo)
            Me.columnvBCSTRet = New Global.System.Data.DataColumn("vBCSTRet", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvBCSTRet)
            Me.columnvICMSSubstituto = New Global.System.Data.DataColumn("vICMSSubstituto", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvICMSSubstituto)
            Me.columnvICMSSTRet = New Global.System.Data.DataColumn("vICMSSTRet", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvICMSSTRet)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRetencoesNaoPreenchidasRow() As RetencoesNaoPreenchidasRow
            Return CType(Me.NewRow,RetencoesNaoPreenchidasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RetencoesNaoPreenchidasRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RetencoesNaoPreenchidasRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RetencoesNaoPreenchidasRowChangedEvent) Is Nothing) Then
                RaiseEvent RetencoesNaoPreenchidasRowChanged(Me, New RetencoesNaoPreenchidasRowChangeEvent(CType(e.Row,RetencoesNaoPreenchidasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RetencoesNaoPreenchidasRowChangingEvent) Is Nothing) Then
                RaiseEvent RetencoesNaoPreenchidasRowChanging(Me, New RetencoesNaoPreenchidasRowChangeEvent(CType(e.Row,RetencoesNaoPreenchidasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RetencoesNaoPreenchidasRowDeletedEvent) Is Nothing) Then
                RaiseEvent RetencoesNaoPreenchidasRowDeleted(Me, New RetencoesNaoPreenchidasRowChangeEvent(CType(e.Row,RetencoesNaoPreenchidasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RetencoesNaoPreenchidasRowDeletingEvent) Is Nothing) Then
                RaiseEvent RetencoesNaoPreenchidasRowDeleting(Me, New RetencoesNaoPreenchidasRowChangeEvent(CType(e.Row,RetencoesNaoPreenchidasRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRetencoesNaoPreenchidasRow(ByVal row As RetencoesNaoPreenchidasRow)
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
            attribute2.FixedValue = "RetencoesNaoPreenchidasDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class NFEEventosManifestacaoVsCancelamentoDataTable
        Inherits Global.System.Data.TypedTableBase(Of NFEEventosManifestacaoVsCancelamentoRow)
        
        Private columnCnpjCpf As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnSerie As Global.System.Data.DataColumn
        
        Private columnNumeroNFE As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnValorTotal As Global.System.Data.DataColumn
        
        Private columnDataHoraEnvioCancelamento As Global.System.Data.DataColumn
        
        Private columnJustificativaCancelamento As Global.System.Data.DataColumn
        
        Private columnDataHoraEnvioManifestacao As Global.System.Data.DataColumn
        
        Private columnTipoEventoManifestacao As Global.System.Data.DataColumn
        
        Private columnDescricaoEventoManifestacao As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "NFEEventosManifestacaoVsCancelamento"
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
        Public ReadOnly Property CnpjCpfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCnpjCpf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SerieColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSerie
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NumeroNFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroNFE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataEmissaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEmissao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorTotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorTotal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataHoraEnvioCancelamentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHoraEnvioCancelamento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JustificativaCancelamentoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJustificativaCancelamento
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataHoraEnvioManifestacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataHoraEnvioManifestacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TipoEventoManifestacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoEventoManifestacao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescricaoEventoManifestacaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescricaoEventoManifestacao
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As NFEEventosManifestacaoVsCancelamentoRow
            Get
                Return CType(Me.Rows(index),NFEEventosManifestacaoVsCancelamentoRow)
            End Get
        End Property
        
        Public Event NFEEventosManifestacaoVsCancelamentoRowChanging As NFEEventosManifestacaoVsCancelamentoRowChangeEventHandler
        
        Public Event NFEEventosManifestacaoVsCancelamentoRowChanged As NFEEventosManifestacaoVsCancelamentoRowChangeEventHandler
        
        Public Event NFEEventosManifestacaoVsCancelamentoRowDeleting As NFEEventosManifestacaoVsCancelamentoRowChangeEventHandler
        
        Public Event NFEEventosManifestacaoVsCancelamentoRowDeleted As NFEEventosManifestacaoVsCancelamentoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddNFEEventosManifestacaoVsCancelamentoRow(ByVal row As NFEEventosManifestacaoVsCancelamentoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddNFEEventosManifestacaoVsCancelamentoRow(ByVal CnpjCpf As String, ByVal RazaoSocial As String, ByVal Serie As String, ByVal NumeroNFE As String, ByVal DataEmissao As String, ByVal ValorTotal As Decimal, ByVal DataHoraEnvioCancelamento As String, ByVal JustificativaCancelamento As String, ByVal DataHoraEnvioManifestacao As String, ByVal TipoEventoManifestacao As String, ByVal DescricaoEventoManifestacao As String) As NFEEventosManifestacaoVsCancelamentoRow
            Dim rowNFEEventosManifestacaoVsCancelamentoRow As NFEEventosManifestacaoVsCancelamentoRow = CType(Me.NewRow,NFEEventosManifestacaoVsCancelamentoRow)
            Dim columnValuesArray() As Object = New Object() {CnpjCpf, RazaoSocial, Serie, NumeroNFE, DataEmissao, ValorTotal, DataHoraEnvioCancelamento, JustificativaCancelamento, DataHoraEnvioManifestacao, TipoEventoManifestacao, DescricaoEventoManifestacao}
            rowNFEEventosManifestacaoVsCancelamentoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNFEEventosManifestacaoVsCancelamentoRow)
            Return rowNFEEventosManifestacaoVsCancelamentoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NFEEventosManifestacaoVsCancelamentoDataTable = CType(MyBase.Clone,NFEEventosManifestacaoVsCancelamentoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NFEEventosManifestacaoVsCancelamentoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCnpjCpf = MyBase.Columns("CnpjCpf")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnSerie = MyBase.Columns("Serie")
            Me.columnNumeroNFE = MyBase.Columns("NumeroNFE")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnValorTotal = MyBase.Columns("ValorTotal")
            Me.columnDataHoraEnvioCancelamento = MyBase.Columns("DataHoraEnvioCancelamento")
            Me.columnJustificativaCancelamento = MyBase.Columns("JustificativaCancelamento")
            Me.columnDataHoraEnvioManifestacao = MyBase.Columns("DataHoraEnvioManifestacao")
            Me.columnTipoEventoManifestacao = MyBase.Columns("TipoEventoManifestacao")
            Me.columnDescricaoEventoManifestacao = MyBase.Columns("DescricaoEventoManifestacao")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCnpjCpf = New Global.System.Data.DataColumn("CnpjCpf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCnpjCpf)
            Me.columnRazaoSocial = New Global.System.Data.DataColumn("RazaoSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocial)
            Me.columnSerie = New Global.System.Data.DataColumn("Serie", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSerie)
            Me.columnNumeroNFE = New Global.System.Data.DataColumn("NumeroNFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroNFE)
            Me.columnDataEmissao = New Global.System.Data.DataColumn("DataEmissao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEmissao)
            Me.columnValorTotal = New Global.System.Data.DataColumn("ValorTotal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorTotal)
            Me.columnDataHoraEnvioCancelamento = New Global.System.Data.DataColumn("DataHoraEnvioCancelamento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraEnvioCancelamento)
            Me.columnJustificativaCancelamento = New Global.System.Data.DataColumn("JustificativaCancelamento", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJustificativaCancelamento)
            Me.columnDataHoraEnvioManifestacao = New Global.System.Data.DataColumn("DataHoraEnvioManifestacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataHoraEnvioManifestacao)
            Me.columnTipoEventoManifestacao = New Global.System.Data.DataColumn("TipoEventoManifestacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoEventoManifestacao)
            Me.columnDescricaoEventoManifestacao = New Global.System.Data.DataColumn("DescricaoEventoManifestacao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescricaoEventoManifestacao)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewNFEEventosManifestacaoVsCancelamentoRow() As NFEEventosManifestacaoVsCancelamentoRow
            Return CType(Me.NewRow,NFEEventosManifestacaoVsCancelamentoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NFEEventosManifestacaoVsCancelamentoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NFEEventosManifestacaoVsCancelamentoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NFEEventosManifestacaoVsCancelamentoRowChangedEvent) Is Nothing) Then
                RaiseEvent NFEEventosManifestacaoVsCancelamentoRowChanged(Me, New NFEEventosManifestacaoVsCancelamentoRowChangeEvent(CType(e.Row,NFEEventosManifestacaoVsCancelamentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NFEEventosManifestacaoVsCancelamentoRowChangingEvent) Is Nothing) Then
                RaiseEvent NFEEventosManifestacaoVsCancelamentoRowChanging(Me, New NFEEventosManifestacaoVsCancelamentoRowChangeEvent(CType(e.Row,NFEEventosManifestacaoVsCancelamentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NFEEventosManifestacaoVsCancelamentoRowDeletedEvent) Is Nothing) Then
                RaiseEvent NFEEventosManifestacaoVsCancelamentoRowDeleted(Me, New NFEEventosManifestacaoVsCancelamentoRowChangeEvent(CType(e.Row,NFEEventosManifestacaoVsCancelamentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NFEEventosManifestacaoVsCancelamentoRowDeletingEvent) Is Nothing) Then
                RaiseEvent NFEEventosManifestacaoVsCancelamentoRowDeleting(Me, New NFEEventosManifestacaoVsCancelamentoRowChangeEvent(CType(e.Row,NFEEventosManifestacaoVsCancelamentoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveNFEEventosManifestacaoVsCancelamentoRow(ByVal row As NFEEventosManifestacaoVsCancelamentoRow)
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
            attribute2.FixedValue = "NFEEventosManifestacaoVsCancelamentoDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class InterestaduaisUso3_4_7_ADataTable
        Inherits Global.System.Data.TypedTableBase(Of InterestaduaisUso3_4_7_ARow)
        
        Private columnDT_DOC As Global.System.Data.DataColumn
        
        Private columnNUM_DOC As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnR150_PART_NOME As Global.System.Data.DataColumn
        
        Private columnR150_PART_UF As Global.System.Data.DataColumn
        
        Private columnUsoItem As Global.System.Data.DataColumn
        
        Private columnClassificacaoUsoItem As Global.System.Data.DataColumn
        
        Private columnAtiv39ICMS As Global.System.Data.DataColumn
        
        Private columnNCM As Global.System.Data.DataColumn
        
        Private columnC170_COD_ITEM As Global.System.Data.DataColumn
        
        Private columnC170_DESCR_COMPL As Global.System.Data.DataColumn
        
        Private columnC170_CFOP As Global.System.Data.DataColumn
        
        Private columnC170_CST_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_VL_BC_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_ALIQ_ICMS As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnCADPROD_VL_BC_ICMS As Global.System.Data.DataColumn
        
        Private columnCADPROD_ALIQ_ICMS As Global.System.Data.DataColumn
        
        Private columnCADPROD_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnDiferencial_Aliquota As Global.System.Data.DataColumn
        
        Private columnDiferencial_Valor As Global.System.Data.DataColumn
        
        Private columnCADPROD_ALIQ_FCP As Global.System.Data.DataColumn
        
        Private columnCADPROD_VL_FCP As Global.System.Data.DataColumn
        
        Private columnCADPROD_NCM As Global.System.Data.DataColumn
        
        Private columnDiferencial_Valor_Mais_FCP As Global.System.Data.DataColumn
        
        Private columnC197 As Global.System.Data.DataColumn
        
        Private columnobs1 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InterestaduaisUso3_4_7_A"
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
        Public ReadOnly Property DT_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_DOC
            End Get
        End Property
        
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
        Public ReadOnly Property R150_PART_NOMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR150_PART_NOME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property R150_PART_UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnR150_PART_UF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsoItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsoItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassificacaoUsoItemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassificacaoUsoItem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Ativ39ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAtiv39ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_COD_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_COD_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_DESCR_COMPLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_DESCR_COMPL
            End Get
        End Property
        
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
        Public ReadOnly Property C170_VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_ALIQ_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_ALIQ_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_BC_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_BC_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_ALIQ_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_ALIQ_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Diferencial_AliquotaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferencial_Aliquota
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Diferencial_ValorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferencial_Valor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_ALIQ_FCPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_ALIQ_FCP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_VL_FCPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_VL_FCP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CADPROD_NCMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCADPROD_NCM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Diferencial_Valor_Mais_FCPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiferencial_Valor_Mais_FCP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C197Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnC197
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property obs1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnobs1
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InterestaduaisUso3_4_7_ARow
            Get
                Return CType(Me.Rows(index),InterestaduaisUso3_4_7_ARow)
            End Get
        End Property
        
        Public Event InterestaduaisUso3_4_7_ARowChanging As InterestaduaisUso3_4_7_ARowChangeEventHandler
        
        Public Event InterestaduaisUso3_4_7_ARowChanged As InterestaduaisUso3_4_7_ARowChangeEventHandler
        
        Public Event InterestaduaisUso3_4_7_ARowDeleting As InterestaduaisUso3_4_7_ARowChangeEventHandler
        
        Public Event InterestaduaisUso3_4_7_ARowDeleted As InterestaduaisUso3_4_7_ARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInterestaduaisUso3_4_7_ARow(ByVal row As InterestaduaisUso3_4_7_ARow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInterestaduaisUso3_4_7_ARow(ByVal DT_DOC As String, ByVal NUM_DOC As String, ByVal COD_PART As String, ByVal R150_PART_NOME As String, ByVal R150_PART_UF As String, ByVal UsoItem As String, ByVal ClassificacaoUsoItem As String, ByVal Ativ39ICMS As String, ByVal NCM As String, ByVal C170_COD_ITEM As String, ByVal C170_DESCR_COMPL As String, ByVal C170_CFOP As String, ByVal C170_CST_ICMS As String, ByVal C170_VL_BC_ICMS As Decimal, ByVal C170_ALIQ_ICMS As Decimal, ByVal C170_VL_ICMS As Decimal, ByVal CADPROD_VL_BC_ICMS As Decimal, ByVal CADPROD_ALIQ_ICMS As Decimal, ByVal CADPROD_VL_ICMS As Decimal, ByVal Diferencial_Aliquota As Decimal, ByVal Diferencial_Valor As Decimal, ByVal CADPROD_ALIQ_FCP As Decimal, ByVal CADPROD_VL_FCP As Decimal, ByVal CADPROD_NCM As String, ByVal Diferencial_Valor_Mais_FCP As Decimal, ByVal C197 As String, ByVal obs1 As String) As InterestaduaisUso3_4_7_ARow
            Dim rowInterestaduaisUso3_4_7_ARow As InterestaduaisUso3_4_7_ARow = CType(Me.NewRow,InterestaduaisUso3_4_7_ARow)
            Dim columnValuesArray() As Object = New Object() {DT_DOC, NUM_DOC, COD_PART, R150_PART_NOME, R150_PART_UF, UsoItem, ClassificacaoUsoItem, Ativ39ICMS, NCM, C170_COD_ITEM, C170_DESCR_COMPL, C170_CFOP, C170_CST_ICMS, C170_VL_BC_ICMS, C170_ALIQ_ICMS, C170_VL_ICMS, CADPROD_VL_BC_ICMS, CADPROD_ALIQ_ICMS, CADPROD_VL_ICMS, Diferencial_Aliquota, Diferencial_Valor, CADPROD_ALIQ_FCP, CADPROD_VL_FCP, CADPROD_NCM, Diferencial_Valor_Mais_FCP, C197, obs1}
            rowInterestaduaisUso3_4_7_ARow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInterestaduaisUso3_4_7_ARow)
            Return rowInterestaduaisUso3_4_7_ARow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InterestaduaisUso3_4_7_ADataTable = CType(MyBase.Clone,InterestaduaisUso3_4_7_ADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InterestaduaisUso3_4_7_ADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnR150_PART_NOME = MyBase.Columns("R150_PART_NOME")
            Me.columnR150_PART_UF = MyBase.Columns("R150_PART_UF")
            Me.columnUsoItem = MyBase.Columns("UsoItem")
            Me.columnClassificacaoUsoItem = MyBase.Columns("ClassificacaoUsoItem")
            Me.columnAtiv39ICMS = MyBase.Columns("Ativ39ICMS")
            Me.columnNCM = MyBase.Columns("NCM")
            Me.columnC170_COD_ITEM = MyBase.Columns("C170_COD_ITEM")
            Me.columnC170_DESCR_COMPL = MyBase.Columns("C170_DESCR_COMPL")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnC170_CST_ICMS = MyBase.Columns("C170_CST_ICMS")
            Me.columnC170_VL_BC_ICMS = MyBase.Columns("C170_VL_BC_ICMS")
            Me.columnC170_ALIQ_ICMS = MyBase.Columns("C170_ALIQ_ICMS")
            Me.columnC170_VL_ICMS = MyBase.Columns("C170_VL_ICMS")
            Me.columnCADPROD_VL_BC_ICMS = MyBase.Columns("CADPROD_VL_BC_ICMS")
            Me.columnCADPROD_ALIQ_ICMS = MyBase.Columns("CADPROD_ALIQ_ICMS")
            Me.columnCADPROD_VL_ICMS = MyBase.Columns("CADPROD_VL_ICMS")
            Me.columnDiferencial_Aliquota = MyBase.Columns("Diferencial_Aliquota")
            Me.columnDiferencial_Valor = MyBase.Columns("Diferencial_Valor")
            Me.columnCADPROD_ALIQ_FCP = MyBase.Columns("CADPROD_ALIQ_FCP")
            Me.columnCADPROD_VL_FCP = MyBase.Columns("CADPROD_VL_FCP")
            Me.columnCADPROD_NCM = MyBase.Columns("CADPROD_NCM")
            Me.columnDiferencial_Valor_Mais_FCP = MyBase.Columns("Diferencial_Valor_Mais_FCP")
            Me.columnC197 = MyBase.Columns("C197")
            Me.columnobs1 = MyBase.Columns("obs1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnR150_PART_NOME = New Global.System.Data.DataColumn("R150_PART_NOME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR150_PART_NOME)
            Me.columnR150_PART_UF = New Global.System.Data.DataColumn("R150_PART_UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR150_PART_UF)
            Me.columnUsoItem = New Global.System.Data.DataColumn("UsoItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsoItem)
            Me.columnClassificacaoUsoItem = New Global.System.Data.DataColumn("ClassificacaoUsoItem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassificacaoUsoItem)
            Me.columnAtiv39ICMS = New Global.System.Data.DataColumn("Ativ39ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtiv39ICMS)
            Me.columnNCM = New Global.System.Data.DataColumn("NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNCM)
            Me.columnC170_COD_ITEM = New Global.System.Data.DataColumn("C170_COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_COD_ITEM)
            Me.columnC170_DESCR_COMPL = New Global.System.Data.DataColumn("C170_DESCR_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_DESCR_COMPL)
            Me.columnC170_CFOP = New Global.System.Data.DataColumn("C170_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CFOP)
            Me.columnC170_CST_ICMS = New Global.System.Data.DataColumn("C170_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CST_ICMS)
            Me.columnC170_VL_BC_ICMS = New Global.System.Data.DataColumn("C170_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_BC_ICMS)
            Me.columnC170_ALIQ_ICMS = New Global.System.Data.DataColumn("C170_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_ICMS)
            Me.columnC170_VL_ICMS = New Global.System.Data.DataColumn("C170_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS)
            Me.columnCADPROD_VL_BC_ICMS = New Global.System.Data.DataColumn("CADPROD_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_BC_ICMS)
            Me.columnCADPROD_ALIQ_ICMS = New Global.System.Data.DataColumn("CADPROD_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_ALIQ_ICMS)
            Me.columnCADPROD_VL_ICMS = New Global.System.Data.DataColumn("CADPROD_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_ICMS)
            Me.columnDiferencial_Aliquota = New Global.System.Data.DataColumn("Diferencial_Aliquota", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiferencial_Aliquota)
            Me.columnDiferencial_Valor = New Global.System.Data.DataColumn("Diferencial_Valor", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiferencial_Valor)
            Me.columnCADPROD_ALIQ_FCP = New Global.System.Data.DataColumn("CADPROD_ALIQ_FCP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_ALIQ_FCP)
            Me.columnCADPROD_VL_FCP = New Global.System.Data.DataColumn("CADPROD_VL_FCP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_VL_FCP)
            Me.columnCADPROD_NCM = New Global.System.Data.DataColumn("CADPROD_NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_NCM)
            Me.columnDiferencial_Valor_Mais_FCP = New Global.System.Data.DataColumn("Diferencial_Valor_Mais_FCP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiferencial_Valor_Mais_FCP)
            Me.columnC197 = New Global.System.Data.DataColumn("C197", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC197)
            Me.columnobs1 = New Global.System.Data.DataColumn("obs1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobs1)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInterestaduaisUso3_4_7_ARow() As InterestaduaisUso3_4_7_ARow
            Return CType(Me.NewRow,InterestaduaisUso3_4_7_ARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InterestaduaisUso3_4_7_ARow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InterestaduaisUso3_4_7_ARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InterestaduaisUso3_4_7_ARowChangedEvent) Is Nothing) Then
                RaiseEvent InterestaduaisUso3_4_7_ARowChanged(Me, New InterestaduaisUso3_4_7_ARowChangeEvent(CType(e.Row,InterestaduaisUso3_4_7_ARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InterestaduaisUso3_4_7_ARowChangingEvent) Is Nothing) Then
                RaiseEvent InterestaduaisUso3_4_7_ARowChanging(Me, New InterestaduaisUso3_4_7_ARowChangeEvent(CType(e.Row,InterestaduaisUso3_4_7_ARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InterestaduaisUso3_4_7_ARowDeletedEvent) Is Nothing) Then
                RaiseEvent InterestaduaisUso3_4_7_ARowDeleted(Me, New InterestaduaisUso3_4_7_ARowChangeEvent(CType(e.Row,InterestaduaisUso3_4_7_ARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InterestaduaisUso3_4_7_ARowDeletingEvent) Is Nothing) Then
                RaiseEvent InterestaduaisUso3_4_7_ARowDeleting(Me, New InterestaduaisUso3_4_7_ARowChangeEvent(CType(e.Row,InterestaduaisUso3_4_7_ARow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInterestaduaisUso3_4_7_ARow(ByVal row As InterestaduaisUso3_4_7_ARow)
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
            attribute2.FixedValue = "InterestaduaisUso3_4_7_ADataTable"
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
