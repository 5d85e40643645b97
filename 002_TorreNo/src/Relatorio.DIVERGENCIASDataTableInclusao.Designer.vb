Option Strict Off
Option Explicit On

Partial Public Class Relatorio
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DIVERGENCIASDataTable
        Inherits Global.System.Data.TypedTableBase(Of DIVERGENCIASRow)
        
        Public Event DIVERGENCIASRowDeleted As DIVERGENCIASRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDIVERGENCIASRow(ByVal row As DIVERGENCIASRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDIVERGENCIASRow( _
                    ByVal COD_PART As String,  _
                    ByVal SER As String,  _
                    ByVal NUM_DOC As String,  _
                    ByVal DT_E_S As String,  _
                    ByVal COD_ITEM As String,  _
                    ByVal XML_CSTPis As String,  _
                    ByVal CSTPisSaida As String,  _
                    ByVal XML_CSTCofins As String,  _
                    ByVal CSTCofinsSaida As String,  _
                    ByVal CAIXAENTRADA As String,  _
                    ByVal COMPETENCIA As String,  _
                    ByVal C170_VL_BC_PIS As Decimal,  _
                    ByVal C170_ALIQ_PIS As Decimal,  _
                    ByVal C170_VL_PIS As Decimal,  _
                    ByVal LRealPISAliq As Decimal,  _
                    ByVal CALC_PIS As Decimal,  _
                    ByVal DIF_PIS As Decimal,  _
                    ByVal C170_ALIQ_COFINS As Decimal,  _
                    ByVal C170_VL_COFINS As Decimal,  _
                    ByVal LRealCOFINSAliq As Decimal,  _
                    ByVal CALC_COFINS As Decimal,  _
                    ByVal DIF_COFINS As Decimal,  _
                    ByVal C170_DESCR_COMPL As String,  _
                    ByVal COD_MOD As String,  _
                    ByVal R150_PART_NOME As String,  _
                    ByVal DT_DOC As String,  _
                    ByVal C170_VL_BC_ICMS As Decimal,  _
                    ByVal XMLCST_ICMS As String,  _
                    ByVal C170_ALIQ_ICMS As Decimal,  _
                    ByVal C170_VL_ICMS As Decimal,  _
                    ByVal C170_CST_ICMS As String,  _
                    ByVal C170_ALIQ_ICMS_CADPROD As Decimal,  _
                    ByVal VL_ICMS_CADPROD As Decimal,  _
                    ByVal VL_ESTORNO As Decimal,  _
                    ByVal COBRAR_NF_COMPL As String,  _
                    ByVal TIPO_E_S As String,  _
                    ByVal XML_REDUCAOBASEICMS As Decimal,  _
                    ByVal VL_BC_ICMS_CADPROD As Decimal,  _
                    ByVal CADPROD_ICMSREDUCOPEINT As Decimal,  _
                    ByVal C170_CFOP As String,  _
                    ByVal HEADER As String,  _
                    ByVal TITLE_REPORT As String,  _
                    ByVal C470_COD_ITEM As String,  _
                    ByVal C481_CST_PIS As String,  _
                    ByVal C481_ALIQ_PIS As String,  _
                    ByVal C481_CST_COFINS As String,  _
                    ByVal C481_ALIQ_COFINS As String,  _
                    ByVal C405_DT_DOC As String,  _
                    ByVal LRealPISAliqSaida As String,  _
                    ByVal LRealCOFINSAliqSaida As String,  _
                    ByVal DIF_VL_ICMS As Decimal,  _
                    ByVal ECF_FAB As String,  _
                    ByVal Ativ39ICMS As String,  _
                    ByVal OrigemMercadoria As String,  _
                    ByVal IVA_XML As Decimal,  _
                    ByVal IVAAjustado_CADPROD As Decimal,  _
                    ByVal IVAOpeInt_CADPROD As Decimal,  _
                    ByVal C170_VL_BC_ICMS_ST As Decimal,  _
                    ByVal C170_VL_ICMS_ST As Decimal,  _
                    ByVal VL_BC_ICMS_ST_CADPROD As Decimal,  _
                    ByVal ICMSAliqOpeInt_CADPROD As Decimal,  _
                    ByVal VL_ICMS_ST_CADPROD As Decimal,  _
                    ByVal DIF_VL_ICMS_ST As Decimal,  _
                    ByVal ICMSValorPauta As Decimal,  _
                    ByVal R200_COD_NCM As String,  _
                    ByVal C170_VL_OUT_DA As Decimal,  _
                    ByVal IVAAjustadoImp_CADPROD As Decimal,  _
                    ByVal VL_OPER As Decimal,  _
                    ByVal C170_VL_FRT As Decimal,  _
                    ByVal C170_VL_SEG As Decimal,  _
                    ByVal C170_CST_PIS As String,  _
                    ByVal ConvenioProtocolo As String,  _
                    ByVal E113 As String,  _
                    ByVal TotalE113 As Decimal,  _
                    ByVal C170_CST_COFINS As String,  _
                    ByVal XML_ALIQ_PIS As Decimal,  _
                    ByVal XML_ALIQ_COFINS As Decimal,  _
                    ByVal Aliq_PIS_Escr As Decimal,  _
                    ByVal Aliq_COFINS_Escr As Decimal,  _
                    ByVal VL_ICMS_ST_FCP As Decimal,  _
                    ByVal C170_VL_BC_ICMS_ST_Ref As Decimal,  _
                    ByVal C170_VL_ICMS_ST_Ref As Decimal,  _
                    ByVal VL_ICMS_ST_FCP_Ref As Decimal) As DIVERGENCIASRow
            Dim rowDIVERGENCIASRow As DIVERGENCIASRow = CType(Me.NewRow,DIVERGENCIASRow)
            Dim columnValuesArray() As Object = New Object() {COD_PART, SER, NUM_DOC, DT_E_S, COD_ITEM, XML_CSTPis, CSTPisSaida, XML_CSTCofins, CSTCofinsSaida, CAIXAENTRADA, COMPETENCIA, C170_VL_BC_PIS, C170_ALIQ_PIS, C170_VL_PIS, LRealPISAliq, CALC_PIS, DIF_PIS, C170_ALIQ_COFINS, C170_VL_COFINS, LRealCOFINSAliq, CALC_COFINS, DIF_COFINS, C170_DESCR_COMPL, COD_MOD, R150_PART_NOME, DT_DOC, C170_VL_BC_ICMS, XMLCST_ICMS, C170_ALIQ_ICMS, C170_VL_ICMS, C170_CST_ICMS, C170_ALIQ_ICMS_CADPROD, VL_ICMS_CADPROD, VL_ESTORNO, COBRAR_NF_COMPL, TIPO_E_S, XML_REDUCAOBASEICMS, VL_BC_ICMS_CADPROD, CADPROD_ICMSREDUCOPEINT, C170_CFOP, HEADER, TITLE_REPORT, C470_COD_ITEM, C481_CST_PIS, C481_ALIQ_PIS, C481_CST_COFINS, C481_ALIQ_COFINS, C405_DT_DOC, LRealPISAliqSaida, LRealCOFINSAliqSaida, DIF_VL_ICMS, ECF_FAB, Ativ39ICMS, OrigemMercadoria, IVA_XML, IVAAjustado_CADPROD, IVAOpeInt_CADPROD, C170_VL_BC_ICMS_ST, C170_VL_ICMS_ST, VL_BC_ICMS_ST_CADPROD, ICMSAliqOpeInt_CADPROD, VL_ICMS_ST_CADPROD, DIF_VL_ICMS_ST, ICMSValorPauta, R200_COD_NCM, C170_VL_OUT_DA, IVAAjustadoImp_CADPROD, VL_OPER, C170_VL_FRT, C170_VL_SEG, C170_CST_PIS, ConvenioProtocolo, E113, TotalE113, C170_CST_COFINS, XML_ALIQ_PIS, XML_ALIQ_COFINS, Aliq_PIS_Escr, Aliq_COFINS_Escr, VL_ICMS_ST_FCP, C170_VL_BC_ICMS_ST_Ref, C170_VL_ICMS_ST_Ref, VL_ICMS_ST_FCP_Ref}
            rowDIVERGENCIASRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDIVERGENCIASRow)
            Return rowDIVERGENCIASRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DIVERGENCIASDataTable = CType(MyBase.Clone,DIVERGENCIASDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DIVERGENCIASDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCOD_PART = MyBase.Columns("COD_PART")
            Me.columnSER = MyBase.Columns("SER")
            Me.columnNUM_DOC = MyBase.Columns("NUM_DOC")
            Me.columnDT_E_S = MyBase.Columns("DT_E_S")
            Me.columnCOD_ITEM = MyBase.Columns("COD_ITEM")
            Me.columnXML_CSTPis = MyBase.Columns("XML_CSTPis")
            Me.columnCSTPisSaida = MyBase.Columns("CSTPisSaida")
            Me.columnXML_CSTCofins = MyBase.Columns("XML_CSTCofins")
            Me.columnCSTCofinsSaida = MyBase.Columns("CSTCofinsSaida")
            Me.columnCAIXAENTRADA = MyBase.Columns("CAIXAENTRADA")
            Me.columnCOMPETENCIA = MyBase.Columns("COMPETENCIA")
            Me.columnC170_VL_BC_PIS = MyBase.Columns("C170_VL_BC_PIS")
            Me.columnC170_ALIQ_PIS = MyBase.Columns("C170_ALIQ_PIS")
            Me.columnC170_VL_PIS = MyBase.Columns("C170_VL_PIS")
            Me.columnLRealPISAliq = MyBase.Columns("LRealPISAliq")
            Me.columnCALC_PIS = MyBase.Columns("CALC_PIS")
            Me.columnDIF_PIS = MyBase.Columns("DIF_PIS")
            Me.columnC170_ALIQ_COFINS = MyBase.Columns("C170_ALIQ_COFINS")
            Me.columnC170_VL_COFINS = MyBase.Columns("C170_VL_COFINS")
            Me.columnLRealCOFINSAliq = MyBase.Columns("LRealCOFINSAliq")
            Me.columnCALC_COFINS = MyBase.Columns("CALC_COFINS")
            Me.columnDIF_COFINS = MyBase.Columns("DIF_COFINS")
            Me.columnC170_DESCR_COMPL = MyBase.Columns("C170_DESCR_COMPL")
            Me.columnCOD_MOD = MyBase.Columns("COD_MOD")
            Me.columnR150_PART_NOME = MyBase.Columns("R150_PART_NOME")
            Me.columnDT_DOC = MyBase.Columns("DT_DOC")
            Me.columnC170_VL_BC_ICMS = MyBase.Columns("C170_VL_BC_ICMS")
            Me.columnXMLCST_ICMS = MyBase.Columns("XMLCST_ICMS")
            Me.columnC170_ALIQ_ICMS = MyBase.Columns("C170_ALIQ_ICMS")
            Me.columnC170_VL_ICMS = MyBase.Columns("C170_VL_ICMS")
            Me.columnC170_CST_ICMS = MyBase.Columns("C170_CST_ICMS")
            Me.columnC170_ALIQ_ICMS_CADPROD = MyBase.Columns("C170_ALIQ_ICMS_CADPROD")
            Me.columnVL_ICMS_CADPROD = MyBase.Columns("VL_ICMS_CADPROD")
            Me.columnVL_ESTORNO = MyBase.Columns("VL_ESTORNO")
            Me.columnCOBRAR_NF_COMPL = MyBase.Columns("COBRAR_NF_COMPL")
            Me.columnTIPO_E_S = MyBase.Columns("TIPO_E_S")
            Me.columnXML_REDUCAOBASEICMS = MyBase.Columns("XML_REDUCAOBASEICMS")
            Me.columnVL_BC_ICMS_CADPROD = MyBase.Columns("VL_BC_ICMS_CADPROD")
            Me.columnCADPROD_ICMSREDUCOPEINT = MyBase.Columns("CADPROD_ICMSREDUCOPEINT")
            Me.columnC170_CFOP = MyBase.Columns("C170_CFOP")
            Me.columnHEADER = MyBase.Columns("HEADER")
            Me.columnTITLE_REPORT = MyBase.Columns("TITLE_REPORT")
            Me.columnC470_COD_ITEM = MyBase.Columns("C470_COD_ITEM")
            Me.columnC481_CST_PIS = MyBase.Columns("C481_CST_PIS")
            Me.columnC481_ALIQ_PIS = MyBase.Columns("C481_ALIQ_PIS")
            Me.columnC481_CST_COFINS = MyBase.Columns("C481_CST_COFINS")
            Me.columnC481_ALIQ_COFINS = MyBase.Columns("C481_ALIQ_COFINS")
            Me.columnC405_DT_DOC = MyBase.Columns("C405_DT_DOC")
            Me.columnLRealPISAliqSaida = MyBase.Columns("LRealPISAliqSaida")
            Me.columnLRealCOFINSAliqSaida = MyBase.Columns("LRealCOFINSAliqSaida")
            Me.columnDIF_VL_ICMS = MyBase.Columns("DIF_VL_ICMS")
            Me.columnECF_FAB = MyBase.Columns("ECF_FAB")
            Me.columnAtiv39ICMS = MyBase.Columns("Ativ39ICMS")
            Me.columnOrigemMercadoria = MyBase.Columns("OrigemMercadoria")
            Me.columnIVA_XML = MyBase.Columns("IVA_XML")
            Me.columnIVAAjustado_CADPROD = MyBase.Columns("IVAAjustado_CADPROD")
            Me.columnIVAOpeInt_CADPROD = MyBase.Columns("IVAOpeInt_CADPROD")
            Me.columnC170_VL_BC_ICMS_ST = MyBase.Columns("C170_VL_BC_ICMS_ST")
            Me.columnC170_VL_ICMS_ST = MyBase.Columns("C170_VL_ICMS_ST")
            Me.columnVL_BC_ICMS_ST_CADPROD = MyBase.Columns("VL_BC_ICMS_ST_CADPROD")
            Me.columnICMSAliqOpeInt_CADPROD = MyBase.Columns("ICMSAliqOpeInt_CADPROD")
            Me.columnVL_ICMS_ST_CADPROD = MyBase.Columns("VL_ICMS_ST_CADPROD")
            Me.columnDIF_VL_ICMS_ST = MyBase.Columns("DIF_VL_ICMS_ST")
            Me.columnICMSValorPauta = MyBase.Columns("ICMSValorPauta")
            Me.columnR200_COD_NCM = MyBase.Columns("R200_COD_NCM")
            Me.columnC170_VL_OUT_DA = MyBase.Columns("C170_VL_OUT_DA")
            Me.columnIVAAjustadoImp_CADPROD = MyBase.Columns("IVAAjustadoImp_CADPROD")
            Me.columnVL_OPER = MyBase.Columns("VL_OPER")
            Me.columnC170_VL_FRT = MyBase.Columns("C170_VL_FRT")
            Me.columnC170_VL_SEG = MyBase.Columns("C170_VL_SEG")
            Me.columnC170_CST_PIS = MyBase.Columns("C170_CST_PIS")
            Me.columnConvenioProtocolo = MyBase.Columns("ConvenioProtocolo")
            Me.columnE113 = MyBase.Columns("E113")
            Me.columnTotalE113 = MyBase.Columns("TotalE113")
            Me.columnC170_CST_COFINS = MyBase.Columns("C170_CST_COFINS")
            Me.columnXML_ALIQ_PIS = MyBase.Columns("XML_ALIQ_PIS")
            Me.columnXML_ALIQ_COFINS = MyBase.Columns("XML_ALIQ_COFINS")
            Me.columnAliq_PIS_Escr = MyBase.Columns("Aliq_PIS_Escr")
            Me.columnAliq_COFINS_Escr = MyBase.Columns("Aliq_COFINS_Escr")
            Me.columnVL_ICMS_ST_FCP = MyBase.Columns("VL_ICMS_ST_FCP")
            Me.columnC170_VL_BC_ICMS_ST_Ref = MyBase.Columns("C170_VL_BC_ICMS_ST_Ref")
            Me.columnC170_VL_ICMS_ST_Ref = MyBase.Columns("C170_VL_ICMS_ST_Ref")
            Me.columnVL_ICMS_ST_FCP_Ref = MyBase.Columns("VL_ICMS_ST_FCP_Ref")
        End Sub
        
    End Class
    
End Class
