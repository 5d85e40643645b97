Partial Public Class Relatorio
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
            Me.columnC170_ALIQ_ICMS_CADPROD = New Global.System.Data.DataColumn("C170_ALIQ_ICMS_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_ALIQ_ICMS_CADPROD)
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
            Me.columnC470_COD_ITEM = New Global.System.Data.DataColumn("C470_COD_ITEM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC470_COD_ITEM)
            Me.columnC481_CST_PIS = New Global.System.Data.DataColumn("C481_CST_PIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC481_CST_PIS)
            Me.columnC481_ALIQ_PIS = New Global.System.Data.DataColumn("C481_ALIQ_PIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC481_ALIQ_PIS)
            Me.columnC481_CST_COFINS = New Global.System.Data.DataColumn("C481_CST_COFINS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC481_CST_COFINS)
            Me.columnC481_ALIQ_COFINS = New Global.System.Data.DataColumn("C481_ALIQ_COFINS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC481_ALIQ_COFINS)
            Me.columnC405_DT_DOC = New Global.System.Data.DataColumn("C405_DT_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC405_DT_DOC)
            Me.columnLRealPISAliqSaida = New Global.System.Data.DataColumn("LRealPISAliqSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRealPISAliqSaida)
            Me.columnLRealCOFINSAliqSaida = New Global.System.Data.DataColumn("LRealCOFINSAliqSaida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLRealCOFINSAliqSaida)
            Me.columnDIF_VL_ICMS = New Global.System.Data.DataColumn("DIF_VL_ICMS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIF_VL_ICMS)
            Me.columnECF_FAB = New Global.System.Data.DataColumn("ECF_FAB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECF_FAB)
            Me.columnAtiv39ICMS = New Global.System.Data.DataColumn("Ativ39ICMS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAtiv39ICMS)
            Me.columnOrigemMercadoria = New Global.System.Data.DataColumn("OrigemMercadoria", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrigemMercadoria)
            Me.columnIVA_XML = New Global.System.Data.DataColumn("IVA_XML", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIVA_XML)
            Me.columnIVAAjustado_CADPROD = New Global.System.Data.DataColumn("IVAAjustado_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIVAAjustado_CADPROD)
            Me.columnIVAOpeInt_CADPROD = New Global.System.Data.DataColumn("IVAOpeInt_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIVAOpeInt_CADPROD)
            Me.columnC170_VL_BC_ICMS_ST = New Global.System.Data.DataColumn("C170_VL_BC_ICMS_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_BC_ICMS_ST)
            Me.columnC170_VL_ICMS_ST = New Global.System.Data.DataColumn("C170_VL_ICMS_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS_ST)
            Me.columnVL_BC_ICMS_ST_CADPROD = New Global.System.Data.DataColumn("VL_BC_ICMS_ST_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_BC_ICMS_ST_CADPROD)
            Me.columnICMSAliqOpeInt_CADPROD = New Global.System.Data.DataColumn("ICMSAliqOpeInt_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICMSAliqOpeInt_CADPROD)
            Me.columnVL_ICMS_ST_CADPROD = New Global.System.Data.DataColumn("VL_ICMS_ST_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_ST_CADPROD)
            Me.columnDIF_VL_ICMS_ST = New Global.System.Data.DataColumn("DIF_VL_ICMS_ST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIF_VL_ICMS_ST)
            Me.columnICMSValorPauta = New Global.System.Data.DataColumn("ICMSValorPauta", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnICMSValorPauta)
            Me.columnR200_COD_NCM = New Global.System.Data.DataColumn("R200_COD_NCM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR200_COD_NCM)
            Me.columnC170_VL_OUT_DA = New Global.System.Data.DataColumn("C170_VL_OUT_DA", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_OUT_DA)
            Me.columnIVAAjustadoImp_CADPROD = New Global.System.Data.DataColumn("IVAAjustadoImp_CADPROD", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIVAAjustadoImp_CADPROD)
            Me.columnVL_OPER = New Global.System.Data.DataColumn("VL_OPER", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_OPER)
            Me.columnC170_VL_FRT = New Global.System.Data.DataColumn("C170_VL_FRT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_FRT)
            Me.columnC170_VL_SEG = New Global.System.Data.DataColumn("C170_VL_SEG", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_SEG)
            Me.columnC170_CST_PIS = New Global.System.Data.DataColumn("C170_CST_PIS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CST_PIS)
            Me.columnConvenioProtocolo = New Global.System.Data.DataColumn("ConvenioProtocolo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConvenioProtocolo)
            Me.columnE113 = New Global.System.Data.DataColumn("E113", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnE113)
            Me.columnTotalE113 = New Global.System.Data.DataColumn("TotalE113", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalE113)
            Me.columnC170_CST_COFINS = New Global.System.Data.DataColumn("C170_CST_COFINS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_CST_COFINS)
            Me.columnXML_ALIQ_PIS = New Global.System.Data.DataColumn("XML_ALIQ_PIS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_ALIQ_PIS)
            Me.columnXML_ALIQ_COFINS = New Global.System.Data.DataColumn("XML_ALIQ_COFINS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnXML_ALIQ_COFINS)
            Me.columnAliq_PIS_Escr = New Global.System.Data.DataColumn("Aliq_PIS_Escr", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliq_PIS_Escr)
            Me.columnAliq_COFINS_Escr = New Global.System.Data.DataColumn("Aliq_COFINS_Escr", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAliq_COFINS_Escr)
            Me.columnVL_ICMS_ST_FCP = New Global.System.Data.DataColumn("VL_ICMS_ST_FCP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_ST_FCP)
            Me.columnC170_VL_BC_ICMS_ST_Ref = New Global.System.Data.DataColumn("C170_VL_BC_ICMS_ST_Ref", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_BC_ICMS_ST_Ref)
            Me.columnC170_VL_ICMS_ST_Ref = New Global.System.Data.DataColumn("C170_VL_ICMS_ST_Ref", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnC170_VL_ICMS_ST_Ref)
            Me.columnVL_ICMS_ST_FCP_Ref = New Global.System.Data.DataColumn("VL_ICMS_ST_FCP_Ref", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVL_ICMS_ST_FCP_Ref)
            Me.columnCOD_PART.Caption = "TIPO_DOCUMENTO"
            Me.columnSER.Caption = "DOCUMENTO"
            Me.columnNUM_DOC.Caption = "TIPO_ERRO"
            Me.columnDT_E_S.Caption = "DESCRICAO_ERRO"
            Me.columnCOD_ITEM.Caption = "COMPETENCIA"
            Me.columnXML_CSTPis.Caption = "PARTICIPANTE"
            Me.columnCSTPisSaida.Caption = "SERIE"
            Me.columnXML_CSTCofins.Caption = "SEQUENCIAL"
            Me.columnCSTCofinsSaida.Caption = "CODIGO_ITEM"
            Me.columnCAIXAENTRADA.MaxLength = 1000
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
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As Relatorio = New Relatorio
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "DIVERGENCIASDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class Livro_E_SDataTable
        Inherits Global.System.Data.TypedTableBase(Of Livro_E_SRow)
        
        Private columnPagina As Global.System.Data.DataColumn
        
        Private columnTexto As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Livro_E_S"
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
        Public ReadOnly Property PaginaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPagina
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TextoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTexto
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Livro_E_SRow
            Get
                Return CType(Me.Rows(index),Livro_E_SRow)
            End Get
        End Property
        
        Public Event Livro_E_SRowChanging As Livro_E_SRowChangeEventHandler
        
        Public Event Livro_E_SRowChanged As Livro_E_SRowChangeEventHandler
        
        Public Event Livro_E_SRowDeleting As Livro_E_SRowChangeEventHandler
        
    End Class
    
End Class
