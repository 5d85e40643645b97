Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CIAP_ApropriacaoDataTable
        Inherits Global.System.Data.TypedTableBase(Of CIAP_ApropriacaoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCOL01 = New Global.System.Data.DataColumn("COL01", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL01)
            Me.columnCOL02 = New Global.System.Data.DataColumn("COL02", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL02)
            Me.columnCOL03 = New Global.System.Data.DataColumn("COL03", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL03)
            Me.columnCOL04 = New Global.System.Data.DataColumn("COL04", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL04)
            Me.columnCOL05 = New Global.System.Data.DataColumn("COL05", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL05)
            Me.columnCOL06 = New Global.System.Data.DataColumn("COL06", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL06)
            Me.columnCOL07 = New Global.System.Data.DataColumn("COL07", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL07)
            Me.columnCOL08 = New Global.System.Data.DataColumn("COL08", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL08)
            Me.columnCOL09 = New Global.System.Data.DataColumn("COL09", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL09)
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
            Me.columnCOL16 = New Global.System.Data.DataColumn("COL16", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL16)
            Me.columnCOL17 = New Global.System.Data.DataColumn("COL17", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL17)
            Me.columnCOL18 = New Global.System.Data.DataColumn("COL18", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL18)
            Me.columnCOL19 = New Global.System.Data.DataColumn("COL19", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL19)
            Me.columnCOL20 = New Global.System.Data.DataColumn("COL20", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL20)
            Me.columnCOL21 = New Global.System.Data.DataColumn("COL21", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL21)
            Me.columnCOL22 = New Global.System.Data.DataColumn("COL22", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL22)
            Me.columnCOL23 = New Global.System.Data.DataColumn("COL23", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL23)
            Me.columnCOL24 = New Global.System.Data.DataColumn("COL24", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL24)
            Me.columnCOL25 = New Global.System.Data.DataColumn("COL25", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL25)
            Me.columnCOL26 = New Global.System.Data.DataColumn("COL26", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL26)
            Me.columnCOL27 = New Global.System.Data.DataColumn("COL27", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL27)
            Me.columnCOL28 = New Global.System.Data.DataColumn("COL28", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL28)
            Me.columnCOL29 = New Global.System.Data.DataColumn("COL29", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL29)
            Me.columnCOL30 = New Global.System.Data.DataColumn("COL30", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL30)
            Me.columnCOL31 = New Global.System.Data.DataColumn("COL31", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL31)
            Me.columnCOL32 = New Global.System.Data.DataColumn("COL32", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL32)
            Me.columnCOL33 = New Global.System.Data.DataColumn("COL33", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL33)
            Me.columnCOL34 = New Global.System.Data.DataColumn("COL34", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL34)
            Me.columnCOL35 = New Global.System.Data.DataColumn("COL35", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL35)
            Me.columnCOL36 = New Global.System.Data.DataColumn("COL36", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL36)
            Me.columnCOL37 = New Global.System.Data.DataColumn("COL37", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL37)
            Me.columnCOL38 = New Global.System.Data.DataColumn("COL38", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL38)
            Me.columnCOL39 = New Global.System.Data.DataColumn("COL39", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL39)
            Me.columnCOL40 = New Global.System.Data.DataColumn("COL40", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL40)
            Me.columnCOL41 = New Global.System.Data.DataColumn("COL41", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL41)
            Me.columnCOL42 = New Global.System.Data.DataColumn("COL42", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL42)
            Me.columnCOL43 = New Global.System.Data.DataColumn("COL43", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL43)
            Me.columnCOL44 = New Global.System.Data.DataColumn("COL44", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL44)
            Me.columnCOL45 = New Global.System.Data.DataColumn("COL45", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL45)
            Me.columnCOL46 = New Global.System.Data.DataColumn("COL46", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL46)
            Me.columnCOL47 = New Global.System.Data.DataColumn("COL47", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL47)
            Me.columnCOL48 = New Global.System.Data.DataColumn("COL48", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOL48)
            Me.columnFAT01 = New Global.System.Data.DataColumn("FAT01", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT01)
            Me.columnFAT02 = New Global.System.Data.DataColumn("FAT02", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT02)
            Me.columnFAT03 = New Global.System.Data.DataColumn("FAT03", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT03)
            Me.columnFAT04 = New Global.System.Data.DataColumn("FAT04", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT04)
            Me.columnFAT05 = New Global.System.Data.DataColumn("FAT05", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT05)
            Me.columnFAT06 = New Global.System.Data.DataColumn("FAT06", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT06)
            Me.columnFAT07 = New Global.System.Data.DataColumn("FAT07", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT07)
            Me.columnFAT08 = New Global.System.Data.DataColumn("FAT08", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT08)
            Me.columnFAT09 = New Global.System.Data.DataColumn("FAT09", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT09)
            Me.columnFAT10 = New Global.System.Data.DataColumn("FAT10", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT10)
            Me.columnFAT11 = New Global.System.Data.DataColumn("FAT11", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT11)
            Me.columnFAT12 = New Global.System.Data.DataColumn("FAT12", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT12)
            Me.columnFAT13 = New Global.System.Data.DataColumn("FAT13", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT13)
            Me.columnFAT14 = New Global.System.Data.DataColumn("FAT14", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT14)
            Me.columnFAT15 = New Global.System.Data.DataColumn("FAT15", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT15)
            Me.columnFAT16 = New Global.System.Data.DataColumn("FAT16", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT16)
            Me.columnFAT17 = New Global.System.Data.DataColumn("FAT17", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT17)
            Me.columnFAT18 = New Global.System.Data.DataColumn("FAT18", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT18)
            Me.columnFAT19 = New Global.System.Data.DataColumn("FAT19", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT19)
            Me.columnFAT20 = New Global.System.Data.DataColumn("FAT20", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT20)
            Me.columnFAT21 = New Global.System.Data.DataColumn("FAT21", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT21)
            Me.columnFAT22 = New Global.System.Data.DataColumn("FAT22", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT22)
            Me.columnFAT23 = New Global.System.Data.DataColumn("FAT23", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT23)
            Me.columnFAT24 = New Global.System.Data.DataColumn("FAT24", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT24)
            Me.columnFAT25 = New Global.System.Data.DataColumn("FAT25", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT25)
            Me.columnFAT26 = New Global.System.Data.DataColumn("FAT26", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT26)
            Me.columnFAT27 = New Global.System.Data.DataColumn("FAT27", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT27)
            Me.columnFAT28 = New Global.System.Data.DataColumn("FAT28", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT28)
            Me.columnFAT29 = New Global.System.Data.DataColumn("FAT29", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT29)
            Me.columnFAT30 = New Global.System.Data.DataColumn("FAT30", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT30)
            Me.columnFAT31 = New Global.System.Data.DataColumn("FAT31", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT31)
            Me.columnFAT32 = New Global.System.Data.DataColumn("FAT32", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT32)
            Me.columnFAT33 = New Global.System.Data.DataColumn("FAT33", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT33)
            Me.columnFAT34 = New Global.System.Data.DataColumn("FAT34", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT34)
            Me.columnFAT35 = New Global.System.Data.DataColumn("FAT35", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT35)
            Me.columnFAT36 = New Global.System.Data.DataColumn("FAT36", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT36)
            Me.columnFAT37 = New Global.System.Data.DataColumn("FAT37", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT37)
            Me.columnFAT38 = New Global.System.Data.DataColumn("FAT38", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT38)
            Me.columnFAT39 = New Global.System.Data.DataColumn("FAT39", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT39)
            Me.columnFAT40 = New Global.System.Data.DataColumn("FAT40", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT40)
            Me.columnFAT41 = New Global.System.Data.DataColumn("FAT41", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT41)
            Me.columnFAT42 = New Global.System.Data.DataColumn("FAT42", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT42)
            Me.columnFAT43 = New Global.System.Data.DataColumn("FAT43", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT43)
            Me.columnFAT44 = New Global.System.Data.DataColumn("FAT44", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT44)
            Me.columnFAT45 = New Global.System.Data.DataColumn("FAT45", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT45)
            Me.columnFAT46 = New Global.System.Data.DataColumn("FAT46", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT46)
            Me.columnFAT47 = New Global.System.Data.DataColumn("FAT47", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT47)
            Me.columnFAT48 = New Global.System.Data.DataColumn("FAT48", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFAT48)
            Me.columnCOD_IND_BEM = New Global.System.Data.DataColumn("COD_IND_BEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_IND_BEM)
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCIAP_ApropriacaoRow() As CIAP_ApropriacaoRow
            Return CType(Me.NewRow,CIAP_ApropriacaoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CIAP_ApropriacaoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CIAP_ApropriacaoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CIAP_ApropriacaoRowChangedEvent) Is Nothing) Then
                RaiseEvent CIAP_ApropriacaoRowChanged(Me, New CIAP_ApropriacaoRowChangeEvent(CType(e.Row,CIAP_ApropriacaoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CIAP_ApropriacaoRowChangingEvent) Is Nothing) Then
                RaiseEvent CIAP_ApropriacaoRowChanging(Me, New CIAP_ApropriacaoRowChangeEvent(CType(e.Row,CIAP_ApropriacaoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CIAP_ApropriacaoRowDeletedEvent) Is Nothing) Then
                RaiseEvent CIAP_ApropriacaoRowDeleted(Me, New CIAP_ApropriacaoRowChangeEvent(CType(e.Row,CIAP_ApropriacaoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CIAP_ApropriacaoRowDeletingEvent) Is Nothing) Then
                RaiseEvent CIAP_ApropriacaoRowDeleting(Me, New CIAP_ApropriacaoRowChangeEvent(CType(e.Row,CIAP_ApropriacaoRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCIAP_ApropriacaoRow(ByVal row As CIAP_ApropriacaoRow)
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
            attribute2.FixedValue = "CIAP_ApropriacaoDataTable"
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
    Partial Public Class CIAPDataTable
        Inherits Global.System.Data.TypedTableBase(Of CIAPRow)
        
        Private columnContribuinte As Global.System.Data.DataColumn
        
        Private columnIE As Global.System.Data.DataColumn
        
        Private columnCOD_IND_BEM As Global.System.Data.DataColumn
        
        Private columnDESCR_ITEM As Global.System.Data.DataColumn
        
        Private columnCOD_PART As Global.System.Data.DataColumn
        
        Private columnEntr_NUM_DOC As Global.System.Data.DataColumn
        
        Private columnNroLRE As Global.System.Data.DataColumn
        
        Private columnFolhaLRE As Global.System.Data.DataColumn
        
        Private columnDT_E As Global.System.Data.DataColumn
        
        Private columnC170_VL_ICMS As Global.System.Data.DataColumn
        
        Private columnSai_NUM_DOC As Global.System.Data.DataColumn
        
        Private columnModelo As Global.System.Data.DataColumn
        
        Private columnDT_S As Global.System.Data.DataColumn
        
        Private columnTipo_Mov As Global.System.Data.DataColumn
        
        Private columnDT_MOV As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CIAP"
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
        Public ReadOnly Property ContribuinteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContribuinte
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_IND_BEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_IND_BEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DESCR_ITEMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDESCR_ITEM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COD_PARTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOD_PART
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Entr_NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEntr_NUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NroLREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNroLRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FolhaLREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFolhaLRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_EColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_E
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C170_VL_ICMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC170_VL_ICMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sai_NUM_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSai_NUM_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModeloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_SColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_S
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tipo_MovColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipo_Mov
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DT_MOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDT_MOV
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As CIAPRow
            Get
                Return CType(Me.Rows(index),CIAPRow)
            End Get
        End Property
        
        Public Event CIAPRowChanging As CIAPRowChangeEventHandler
        
    End Class
    
End Class
