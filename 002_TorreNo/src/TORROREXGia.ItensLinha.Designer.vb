Partial Public Class TORROREXGia
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DIVERGENCIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of DIVERGENCIASRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCOD_PART = New Global.System.Data.DataColumn("COD_PART", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_PART)
            Me.columnSER = New Global.System.Data.DataColumn("SER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSER)
            Me.columnNUM_DOC = New Global.System.Data.DataColumn("NUM_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNUM_DOC)
            Me.columnDT_E_S = New Global.System.Data.DataColumn("DT_E_S", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_E_S)
            Me.columnCOD_ITEM = New Global.System.Data.DataColumn("COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_ITEM)
            Me.columnXML_CSTPis = New Global.System.Data.DataColumn("XML_CSTPis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_CSTPis)
            Me.columnCSTPisSaida = New Global.System.Data.DataColumn("CSTPisSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSTPisSaida)
            Me.columnXML_CSTCofins = New Global.System.Data.DataColumn("XML_CSTCofins", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_CSTCofins)
            Me.columnCSTCofinsSaida = New Global.System.Data.DataColumn("CSTCofinsSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCSTCofinsSaida)
            Me.columnCAIXAENTRADA = New Global.System.Data.DataColumn("CAIXAENTRADA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAIXAENTRADA)
            Me.columnCOMPETENCIA = New Global.System.Data.DataColumn("COMPETENCIA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOMPETENCIA)
            Me.columnC170_VL_BC_PIS = New Global.System.Data.DataColumn("C170_VL_BC_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_BC_PIS)
            Me.columnC170_ALIQ_PIS = New Global.System.Data.DataColumn("C170_ALIQ_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_PIS)
            Me.columnC170_VL_PIS = New Global.System.Data.DataColumn("C170_VL_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_PIS)
            Me.columnLRealPISAliq = New Global.System.Data.DataColumn("LRealPISAliq", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRealPISAliq)
            Me.columnCALC_PIS = New Global.System.Data.DataColumn("CALC_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALC_PIS)
            Me.columnDIF_PIS = New Global.System.Data.DataColumn("DIF_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIF_PIS)
            Me.columnC170_ALIQ_COFINS = New Global.System.Data.DataColumn("C170_ALIQ_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_COFINS)
            Me.columnC170_VL_COFINS = New Global.System.Data.DataColumn("C170_VL_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_COFINS)
            Me.columnLRealCOFINSAliq = New Global.System.Data.DataColumn("LRealCOFINSAliq", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRealCOFINSAliq)
            Me.columnCALC_COFINS = New Global.System.Data.DataColumn("CALC_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALC_COFINS)
            Me.columnDIF_COFINS = New Global.System.Data.DataColumn("DIF_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIF_COFINS)
            Me.columnC170_DESCR_COMPL = New Global.System.Data.DataColumn("C170_DESCR_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_DESCR_COMPL)
            Me.columnCOD_MOD = New Global.System.Data.DataColumn("COD_MOD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOD_MOD)
            Me.columnR150_PART_NOME = New Global.System.Data.DataColumn("R150_PART_NOME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR150_PART_NOME)
            Me.columnDT_DOC = New Global.System.Data.DataColumn("DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDT_DOC)
            Me.columnC170_VL_BC_ICMS = New Global.System.Data.DataColumn("C170_VL_BC_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_BC_ICMS)
            Me.columnXMLCST_ICMS = New Global.System.Data.DataColumn("XMLCST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXMLCST_ICMS)
            Me.columnC170_ALIQ_ICMS = New Global.System.Data.DataColumn("C170_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_ICMS)
            Me.columnC170_VL_ICMS = New Global.System.Data.DataColumn("C170_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS)
            Me.columnC170_CST_ICMS = New Global.System.Data.DataColumn("C170_CST_ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CST_ICMS)
            Me.columnR200_ALIQ_ICMS = New Global.System.Data.DataColumn("R200_ALIQ_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR200_ALIQ_ICMS)
            Me.columnVL_ICMS_CADPROD = New Global.System.Data.DataColumn("VL_ICMS_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_CADPROD)
            Me.columnVL_ESTORNO = New Global.System.Data.DataColumn("VL_ESTORNO", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ESTORNO)
            Me.columnCOBRAR_NF_COMPL = New Global.System.Data.DataColumn("COBRAR_NF_COMPL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOBRAR_NF_COMPL)
            Me.columnTIPO_E_S = New Global.System.Data.DataColumn("TIPO_E_S", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIPO_E_S)
            Me.columnXML_REDUCAOBASEICMS = New Global.System.Data.DataColumn("XML_REDUCAOBASEICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_REDUCAOBASEICMS)
            Me.columnVL_BC_ICMS_CADPROD = New Global.System.Data.DataColumn("VL_BC_ICMS_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ICMS_CADPROD)
            Me.columnCADPROD_ICMSREDUCOPEINT = New Global.System.Data.DataColumn("CADPROD_ICMSREDUCOPEINT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCADPROD_ICMSREDUCOPEINT)
            Me.columnC170_CFOP = New Global.System.Data.DataColumn("C170_CFOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CFOP)
            Me.columnHEADER = New Global.System.Data.DataColumn("HEADER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEADER)
            Me.columnTITLE_REPORT = New Global.System.Data.DataColumn("TITLE_REPORT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTITLE_REPORT)
            Me.columnCOD_PART.Caption = "TIPO_DOCUMENTO"
            Me.columnSER.Caption = "DOCUMENTO"
            Me.columnNUM_DOC.Caption = "TIPO_ERRO"
            Me.columnDT_E_S.Caption = "DESCRICAO_ERRO"
            Me.columnCOD_ITEM.Caption = "COMPETENCIA"
            Me.columnXML_CSTPis.Caption = "PARTICIPANTE"
            Me.columnCSTPisSaida.Caption = "SERIE"
            Me.columnXML_CSTCofins.Caption = "SEQUENCIAL"
            Me.columnCSTCofinsSaida.Caption = "CODIGO_ITEM"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDIVERGENCIASRow() As DIVERGENCIASRow
            Return CType(Me.NewRow,DIVERGENCIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DIVERGENCIASRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DIVERGENCIASRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DIVERGENCIASRowChanged(Me, New DIVERGENCIASRowChangeEvent(CType(e.Row,DIVERGENCIASRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DIVERGENCIASRowChanging(Me, New DIVERGENCIASRowChangeEvent(CType(e.Row,DIVERGENCIASRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DIVERGENCIASRowDeleted(Me, New DIVERGENCIASRowChangeEvent(CType(e.Row,DIVERGENCIASRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DIVERGENCIASRowDeleting(Me, New DIVERGENCIASRowChangeEvent(CType(e.Row,DIVERGENCIASRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDIVERGENCIASRow(ByVal row As DIVERGENCIASRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As TORROREXGia = New TORROREXGia()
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
            attribute2.FixedValue = "DIVERGENCIASDataTable"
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
    Partial Public Class ITENSRow
        Inherits Global.System.Data.DataRow
        
        Private tableITENS As ITENSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableITENS = CType(Me.Table,ITENSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CFOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.CFOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CFOP' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.CFOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_OPR() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.VL_OPRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_OPR' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.VL_OPRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.VL_BC_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.VL_BC_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.VL_ICMSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.VL_ICMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_BC_ICMS_ST() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.VL_BC_ICMS_STColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_BC_ICMS_ST' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.VL_BC_ICMS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_ICMS_ST() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.VL_ICMS_STColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_ICMS_ST' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.VL_ICMS_STColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_RED_BC() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.VL_RED_BCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_RED_BC' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.VL_RED_BCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VL_IPI() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.VL_IPIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VL_IPI' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.VL_IPIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ENTR_SAIDA() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.ENTR_SAIDAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENTR_SAIDA' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.ENTR_SAIDAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UF() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.UFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UF' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.UFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LINHA() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.LINHAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LINHA' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.LINHAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DESCRICAO() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.DESCRICAOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DESCRICAO' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.DESCRICAOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NROCAMPO() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.NROCAMPOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NROCAMPO' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.NROCAMPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VALOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableITENS.VALORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VALOR' in table 'ITENS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableITENS.VALORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCFOPNull() As Boolean
            Return Me.IsNull(Me.tableITENS.CFOPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCFOPNull()
            Me(Me.tableITENS.CFOPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_OPRNull() As Boolean
            Return Me.IsNull(Me.tableITENS.VL_OPRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_OPRNull()
            Me(Me.tableITENS.VL_OPRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableITENS.VL_BC_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMSNull()
            Me(Me.tableITENS.VL_BC_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMSNull() As Boolean
            Return Me.IsNull(Me.tableITENS.VL_ICMSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMSNull()
            Me(Me.tableITENS.VL_ICMSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_BC_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableITENS.VL_BC_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_BC_ICMS_STNull()
            Me(Me.tableITENS.VL_BC_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_ICMS_STNull() As Boolean
            Return Me.IsNull(Me.tableITENS.VL_ICMS_STColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_ICMS_STNull()
            Me(Me.tableITENS.VL_ICMS_STColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_RED_BCNull() As Boolean
            Return Me.IsNull(Me.tableITENS.VL_RED_BCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_RED_BCNull()
            Me(Me.tableITENS.VL_RED_BCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVL_IPINull() As Boolean
            Return Me.IsNull(Me.tableITENS.VL_IPIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVL_IPINull()
            Me(Me.tableITENS.VL_IPIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsENTR_SAIDANull() As Boolean
            Return Me.IsNull(Me.tableITENS.ENTR_SAIDAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetENTR_SAIDANull()
            Me(Me.tableITENS.ENTR_SAIDAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUFNull() As Boolean
            Return Me.IsNull(Me.tableITENS.UFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUFNull()
            Me(Me.tableITENS.UFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLINHANull() As Boolean
            Return Me.IsNull(Me.tableITENS.LINHAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLINHANull()
            Me(Me.tableITENS.LINHAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDESCRICAONull() As Boolean
            Return Me.IsNull(Me.tableITENS.DESCRICAOColumn)
        End Function
        
    End Class
    
End Class
