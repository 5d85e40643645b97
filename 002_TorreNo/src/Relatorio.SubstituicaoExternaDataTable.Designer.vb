Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class relatorioDataTable
        Inherits Global.System.Data.TypedTableBase(Of relatorioRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoverelatorioRow(ByVal row As relatorioRow)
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
            attribute2.FixedValue = "relatorioDataTable"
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
    Partial Public Class SubstituicaoExternaDataTable
        Inherits Global.System.Data.TypedTableBase(Of SubstituicaoExternaRow)
        
        Private columnNumero As Global.System.Data.DataColumn
        
        Private columnRazaoSocial As Global.System.Data.DataColumn
        
        Private columnDataEmissao As Global.System.Data.DataColumn
        
        Private columnValorBaseICMSCalculado As Global.System.Data.DataColumn
        
        Private columnValorICMSCalculado As Global.System.Data.DataColumn
        
        Private columnValorBaseICMSSubsCalculado As Global.System.Data.DataColumn
        
        Private columnValorICMSSubsCalculado As Global.System.Data.DataColumn
        
        Private columnIVAUsadoCalculo As Global.System.Data.DataColumn
        
        Private columnC112_COD_DA As Global.System.Data.DataColumn
        
        Private columnC112_UF As Global.System.Data.DataColumn
        
        Private columnC112_NUM_DA As Global.System.Data.DataColumn
        
        Private columnC112_COD_AUT As Global.System.Data.DataColumn
        
        Private columnC112_VL_DA As Global.System.Data.DataColumn
        
        Private columnC112_DT_VCTO As Global.System.Data.DataColumn
        
        Private columnC112_DT_PGTO As Global.System.Data.DataColumn
        
        Private columnE113 As Global.System.Data.DataColumn
        
        Private columnDiffValorICMSSubsCalculado As Global.System.Data.DataColumn
        
        Private columnC112_COD_REC As Global.System.Data.DataColumn
        
        Private columnUF_Part As Global.System.Data.DataColumn
        
        Private columnC112_VL_Principal As Global.System.Data.DataColumn
        
        Private columnValorPauta As Global.System.Data.DataColumn
        
        Private columnIVAUsadoCalculo_ValorPauta As Global.System.Data.DataColumn
        
        Private columnObservavao As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SubstituicaoExterna"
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
        Public ReadOnly Property NumeroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumero
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RazaoSocialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRazaoSocial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataEmissaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataEmissao
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorBaseICMSCalculadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorBaseICMSCalculado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSCalculadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMSCalculado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorBaseICMSSubsCalculadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorBaseICMSSubsCalculado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorICMSSubsCalculadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorICMSSubsCalculado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IVAUsadoCalculoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVAUsadoCalculo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_COD_DAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_COD_DA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_UFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_UF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_NUM_DAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_NUM_DA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_COD_AUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_COD_AUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_VL_DAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_VL_DA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_DT_VCTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_DT_VCTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_DT_PGTOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_DT_PGTO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property E113Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnE113
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DiffValorICMSSubsCalculadoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDiffValorICMSSubsCalculado
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_COD_RECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_COD_REC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UF_PartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUF_Part
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property C112_VL_PrincipalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnC112_VL_Principal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ValorPautaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValorPauta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IVAUsadoCalculo_ValorPautaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIVAUsadoCalculo_ValorPauta
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ObservavaoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnObservavao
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SubstituicaoExternaRow
            Get
                Return CType(Me.Rows(index),SubstituicaoExternaRow)
            End Get
        End Property
        
        Public Event SubstituicaoExternaRowChanging As SubstituicaoExternaRowChangeEventHandler
        
        Public Event SubstituicaoExternaRowChanged As SubstituicaoExternaRowChangeEventHandler
        
        Public Event SubstituicaoExternaRowDeleting As SubstituicaoExternaRowChangeEventHandler
        
        Public Event SubstituicaoExternaRowDeleted As SubstituicaoExternaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSubstituicaoExternaRow(ByVal row As SubstituicaoExternaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSubstituicaoExternaRow( _
                    ByVal Numero As String,  _
                    ByVal RazaoSocial As String,  _
                    ByVal DataEmissao As Date,  _
                    ByVal ValorBaseICMSCalculado As Decimal,  _
                    ByVal ValorICMSCalculado As Decimal,  _
                    ByVal ValorBaseICMSSubsCalculado As Decimal,  _
                    ByVal ValorICMSSubsCalculado As Decimal,  _
                    ByVal IVAUsadoCalculo As Decimal,  _
                    ByVal C112_COD_DA As String,  _
                    ByVal C112_UF As String,  _
                    ByVal C112_NUM_DA As String,  _
                    ByVal C112_COD_AUT As String,  _
                    ByVal C112_VL_DA As Decimal,  _
                    ByVal C112_DT_VCTO As Date,  _
                    ByVal C112_DT_PGTO As Date,  _
                    ByVal E113 As String,  _
                    ByVal DiffValorICMSSubsCalculado As Decimal,  _
                    ByVal C112_COD_REC As String,  _
                    ByVal UF_Part As String,  _
                    ByVal C112_VL_Principal As Decimal,  _
                    ByVal ValorPauta As Decimal,  _
                    ByVal IVAUsadoCalculo_ValorPauta As String,  _
                    ByVal Observavao As String) As SubstituicaoExternaRow
            Dim rowSubstituicaoExternaRow As SubstituicaoExternaRow = CType(Me.NewRow,SubstituicaoExternaRow)
            Dim columnValuesArray() As Object = New Object() {Numero, RazaoSocial, DataEmissao, ValorBaseICMSCalculado, ValorICMSCalculado, ValorBaseICMSSubsCalculado, ValorICMSSubsCalculado, IVAUsadoCalculo, C112_COD_DA, C112_UF, C112_NUM_DA, C112_COD_AUT, C112_VL_DA, C112_DT_VCTO, C112_DT_PGTO, E113, DiffValorICMSSubsCalculado, C112_COD_REC, UF_Part, C112_VL_Principal, ValorPauta, IVAUsadoCalculo_ValorPauta, Observavao}
            rowSubstituicaoExternaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSubstituicaoExternaRow)
            Return rowSubstituicaoExternaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SubstituicaoExternaDataTable = CType(MyBase.Clone,SubstituicaoExternaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SubstituicaoExternaDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnNumero = MyBase.Columns("Numero")
            Me.columnRazaoSocial = MyBase.Columns("RazaoSocial")
            Me.columnDataEmissao = MyBase.Columns("DataEmissao")
            Me.columnValorBaseICMSCalculado = MyBase.Columns("ValorBaseICMSCalculado")
            Me.columnValorICMSCalculado = MyBase.Columns("ValorICMSCalculado")
            Me.columnValorBaseICMSSubsCalculado = MyBase.Columns("ValorBaseICMSSubsCalculado")
            Me.columnValorICMSSubsCalculado = MyBase.Columns("ValorICMSSubsCalculado")
            Me.columnIVAUsadoCalculo = MyBase.Columns("IVAUsadoCalculo")
            Me.columnC112_COD_DA = MyBase.Columns("C112_COD_DA")
            Me.columnC112_UF = MyBase.Columns("C112_UF")
            Me.columnC112_NUM_DA = MyBase.Columns("C112_NUM_DA")
            Me.columnC112_COD_AUT = MyBase.Columns("C112_COD_AUT")
            Me.columnC112_VL_DA = MyBase.Columns("C112_VL_DA")
            Me.columnC112_DT_VCTO = MyBase.Columns("C112_DT_VCTO")
            Me.columnC112_DT_PGTO = MyBase.Columns("C112_DT_PGTO")
            Me.columnE113 = MyBase.Columns("E113")
            Me.columnDiffValorICMSSubsCalculado = MyBase.Columns("DiffValorICMSSubsCalculado")
            Me.columnC112_COD_REC = MyBase.Columns("C112_COD_REC")
            Me.columnUF_Part = MyBase.Columns("UF_Part")
            Me.columnC112_VL_Principal = MyBase.Columns("C112_VL_Principal")
            Me.columnValorPauta = MyBase.Columns("ValorPauta")
            Me.columnIVAUsadoCalculo_ValorPauta = MyBase.Columns("IVAUsadoCalculo_ValorPauta")
            Me.columnObservavao = MyBase.Columns("Observavao")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnNumero = New Global.System.Data.DataColumn("Numero", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumero)
            Me.columnRazaoSocial = New Global.System.Data.DataColumn("RazaoSocial", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRazaoSocial)
            Me.columnDataEmissao = New Global.System.Data.DataColumn("DataEmissao", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataEmissao)
            Me.columnValorBaseICMSCalculado = New Global.System.Data.DataColumn("ValorBaseICMSCalculado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorBaseICMSCalculado)
            Me.columnValorICMSCalculado = New Global.System.Data.DataColumn("ValorICMSCalculado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMSCalculado)
            Me.columnValorBaseICMSSubsCalculado = New Global.System.Data.DataColumn("ValorBaseICMSSubsCalculado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorBaseICMSSubsCalculado)
            Me.columnValorICMSSubsCalculado = New Global.System.Data.DataColumn("ValorICMSSubsCalculado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorICMSSubsCalculado)
            Me.columnIVAUsadoCalculo = New Global.System.Data.DataColumn("IVAUsadoCalculo", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIVAUsadoCalculo)
            Me.columnC112_COD_DA = New Global.System.Data.DataColumn("C112_COD_DA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_COD_DA)
            Me.columnC112_UF = New Global.System.Data.DataColumn("C112_UF", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_UF)
            Me.columnC112_NUM_DA = New Global.System.Data.DataColumn("C112_NUM_DA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_NUM_DA)
            Me.columnC112_COD_AUT = New Global.System.Data.DataColumn("C112_COD_AUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_COD_AUT)
            Me.columnC112_VL_DA = New Global.System.Data.DataColumn("C112_VL_DA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_VL_DA)
            Me.columnC112_DT_VCTO = New Global.System.Data.DataColumn("C112_DT_VCTO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_DT_VCTO)
            Me.columnC112_DT_PGTO = New Global.System.Data.DataColumn("C112_DT_PGTO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_DT_PGTO)
            Me.columnE113 = New Global.System.Data.DataColumn("E113", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnE113)
            Me.columnDiffValorICMSSubsCalculado = New Global.System.Data.DataColumn("DiffValorICMSSubsCalculado", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiffValorICMSSubsCalculado)
            Me.columnC112_COD_REC = New Global.System.Data.DataColumn("C112_COD_REC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_COD_REC)
            Me.columnUF_Part = New Global.System.Data.DataColumn("UF_Part", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUF_Part)
            Me.columnC112_VL_Principal = New Global.System.Data.DataColumn("C112_VL_Principal", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC112_VL_Principal)
            Me.columnValorPauta = New Global.System.Data.DataColumn("ValorPauta", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValorPauta)
            Me.columnIVAUsadoCalculo_ValorPauta = New Global.System.Data.DataColumn("IVAUsadoCalculo_ValorPauta", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIVAUsadoCalculo_ValorPauta)
            Me.columnObservavao = New Global.System.Data.DataColumn("Observavao", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnObservavao)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSubstituicaoExternaRow() As SubstituicaoExternaRow
            Return CType(Me.NewRow,SubstituicaoExternaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SubstituicaoExternaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SubstituicaoExternaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SubstituicaoExternaRowChangedEvent) Is Nothing) Then
                RaiseEvent SubstituicaoExternaRowChanged(Me, New SubstituicaoExternaRowChangeEvent(CType(e.Row,SubstituicaoExternaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SubstituicaoExternaRowChangingEvent) Is Nothing) Then
                RaiseEvent SubstituicaoExternaRowChanging(Me, New SubstituicaoExternaRowChangeEvent(CType(e.Row,SubstituicaoExternaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SubstituicaoExternaRowDeletedEvent) Is Nothing) Then
                RaiseEvent SubstituicaoExternaRowDeleted(Me, New SubstituicaoExternaRowChangeEvent(CType(e.Row,SubstituicaoExternaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SubstituicaoExternaRowDeletingEvent) Is Nothing) Then
                RaiseEvent SubstituicaoExternaRowDeleting(Me, New SubstituicaoExternaRowChangeEvent(CType(e.Row,SubstituicaoExternaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSubstituicaoExternaRow(ByVal row As SubstituicaoExternaRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
