''' <summary>Bloco D da EFD-Contribuições: documentos fiscais de serviços (ICMS).</summary>
Partial Public Class ValdaNoGerarTXTFederalRegistros

    ''' <summary>D001: abertura do bloco D.</summary>
    Public Function D001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>D010: identificação do estabelecimento.</summary>
    Public Function D010(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D010", Row, rd, "CNPJ")
    End Function

    ''' <summary>D100: aquisição de serviços de transporte.</summary>
    Public Function D100(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D100", Row, rd, "IND_OPER", "IND_EMIT", "COD_PART", "COD_MOD", "COD_SIT", "SER", "SUB", "NUM_DOC",
                      "CHV_CTE", "DT_DOC", "DT_A_P", "TP_CTE", "CHV_CTE_REF", "VL_DOC", "VL_DESC", "IND_FRT", "VL_SERV",
                      "VL_BC_ICMS", "VL_ICMS", "VL_NT", "COD_INF", "COD_CTA")
    End Function

    ''' <summary>D101: complemento do documento de transporte – PIS/PASEP.</summary>
    Public Function D101(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D101", Row, rd, "IND_NAT_FRT", "VL_ITEM", "CST_PIS", "NAT_BC_CRED", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>D105: complemento do documento de transporte – COFINS.</summary>
    Public Function D105(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D105", Row, rd, "IND_NAT_FRT", "VL_ITEM", "CST_COFINS", "NAT_BC_CRED", "VL_BC_COFINS", "ALIQ_COFINS",
                      "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>D110: itens do documento de transporte (código 07).</summary>
    Public Function D110(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D110", Row, rd, "NUM_ITEM", "COD_ITEM", "VL_SERV", "VL_OUT")
    End Function

    ''' <summary>D111: processo referenciado.</summary>
    Public Function D111(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D111", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>D200: resumo da escrituração diária – prestação de serviços de transporte.</summary>
    Public Function D200(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D200", Row, rd, "COD_MOD", "COD_SIT", "SER", "SUB", "NUM_DOC_INI", "NUM_DOC_FIN", "CFOP", "DT_REF",
                      "VL_DOC", "VL_DESC")
    End Function

    ''' <summary>D201: totalização do resumo diário – PIS/PASEP.</summary>
    Public Function D201(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D201", Row, rd, "CST_PIS", "VL_ITEM", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>D205: totalização do resumo diário – COFINS.</summary>
    Public Function D205(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D205", Row, rd, "CST_COFINS", "VL_ITEM", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>D209: processo referenciado.</summary>
    Public Function D209(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D209", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>D300: resumo da escrituração diária (códigos 13, 14, 15, 16 e 18).</summary>
    Public Function D300(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D300", Row, rd, "COD_MOD", "SER", "SUB", "NUM_DOC_INI", "NUM_DOC_FIN", "CFOP", "DT_REF", "VL_DOC",
                      "VL_DESC", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS",
                      "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>D309: processo referenciado.</summary>
    Public Function D309(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D309", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>D350 da EFD-Contribuições: resumo diário de cupom fiscal emitido por ECF.</summary>
    Public Function D350F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D350", Row, rd, "COD_MOD", "ECF_MOD", "ECF_FAB", "DT_DOC", "CRO", "CRZ", "NUM_COO_FIN", "GT_FIN",
                      "VL_BRT", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "QUANT_BC_PIS", "ALIQ_PIS_QUANT", "VL_PIS",
                      "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "QUANT_BC_COFINS", "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>D359: processo referenciado.</summary>
    Public Function D359(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D359", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>D500: nota de serviço de comunicação e telecomunicação – aquisição com crédito.</summary>
    Public Function D500(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D500", Row, rd, "IND_OPER", "IND_EMIT", "COD_PART", "COD_MOD", "COD_SIT", "SER", "SUB", "NUM_DOC",
                      "DT_DOC", "DT_A_P", "VL_DOC", "VL_DESC", "VL_SERV", "VL_SERV_NT", "VL_TERC", "VL_DA", "VL_BC_ICMS",
                      "VL_ICMS", "COD_INF", "VL_PIS", "VL_COFINS")
    End Function

    ''' <summary>D501: complemento da operação – PIS/PASEP.</summary>
    Public Function D501(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D501", Row, rd, "CST_PIS", "VL_ITEM", "NAT_BC_CRED", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>D505: complemento da operação – COFINS.</summary>
    Public Function D505(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D505", Row, rd, "CST_COFINS", "VL_ITEM", "NAT_BC_CRED", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>D509: processo referenciado.</summary>
    Public Function D509(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D509", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>D600 da EFD-Contribuições: consolidação da prestação de serviços de comunicação.</summary>
    Public Function D600F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D600", Row, rd, "COD_MOD", "COD_MUN", "SER", "SUB", "IND_REC", "QTD_CONS", "DT_DOC_INI", "DT_DOC_FIN",
                      "VL_DOC", "VL_DESC", "VL_SERV", "VL_SERV_NT", "VL_TERC", "VL_DA", "VL_BC_ICMS", "VL_ICMS", "VL_PIS", "VL_COFINS")
    End Function

    ''' <summary>D601: complemento da consolidação – PIS/PASEP.</summary>
    Public Function D601(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D601", Row, rd, "COD_CLASS", "VL_ITEM", "VL_DESC", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>D605: complemento da consolidação – COFINS.</summary>
    Public Function D605(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D605", Row, rd, "COD_CLASS", "VL_ITEM", "VL_DESC", "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS",
                      "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>D609: processo referenciado.</summary>
    Public Function D609(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D609", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>D990: encerramento do bloco D.</summary>
    Public Function D990(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("D990", Row, rd, "QTD_LIN_D")
    End Function

End Class
