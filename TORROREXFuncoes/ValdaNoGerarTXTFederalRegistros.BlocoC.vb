''' <summary>Bloco C da EFD-Contribuições: documentos fiscais de mercadorias (ICMS/IPI).</summary>
Partial Public Class ValdaNoGerarTXTFederalRegistros

    ''' <summary>C001: abertura do bloco C.</summary>
    Public Function C001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>C010: identificação do estabelecimento.</summary>
    Public Function C010(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C010", Row, rd, "CNPJ", "IND_ESCRI")
    End Function

    ''' <summary>C100: nota fiscal (códigos 01, 1B, 04, 55 e 65).</summary>
    Public Function C100(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C100", Row, rd, "IND_OPER", "IND_EMIT", "COD_PART", "COD_MOD", "COD_SIT", "SER", "NUM_DOC", "CHV_NFE",
                      "DT_DOC", "DT_E_S", "VL_DOC", "IND_PGTO", "VL_DESC", "VL_ABAT_NT", "VL_MERC", "IND_FRT", "VL_FRT",
                      "VL_SEG", "VL_OUT_DA", "VL_BC_ICMS", "VL_ICMS", "VL_BC_ICMS_ST", "VL_ICMS_ST", "VL_IPI", "VL_PIS",
                      "VL_COFINS", "VL_PIS_ST", "VL_COFINS_ST")
    End Function

    ''' <summary>C110: informação complementar da nota.</summary>
    Public Function C110(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C110", Row, rd, "COD_INF", "TXT_COMPL")
    End Function

    ''' <summary>C111: processo referenciado.</summary>
    Public Function C111(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C111", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>C120: operações de importação (código 01).</summary>
    Public Function C120(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C120", Row, rd, "COD_DOC_IMP", "NUM_DOC_IMP", "VL_PIS_IMP", "VL_COFINS_IMP", "NUM_ACDRAW")
    End Function

    ''' <summary>C170: itens do documento.</summary>
    Public Function C170(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C170", Row, rd, "NUM_ITEM", "COD_ITEM", "DESCR_COMPL", "QTD", "UNID", "VL_ITEM", "VL_DESC", "IND_MOV",
                      "CST_ICMS", "CFOP", "COD_NAT", "VL_BC_ICMS", "ALIQ_ICMS", "VL_ICMS", "VL_BC_ICMS_ST", "ALIQ_ST",
                      "VL_ICMS_ST", "IND_APUR", "CST_IPI", "COD_ENQ", "VL_BC_IPI", "ALIQ_IPI", "VL_IPI", "CST_PIS",
                      "VL_BC_PIS", "ALIQ_PIS", "QUANT_BC_PIS", "ALIQ_PIS_QUANT", "VL_PIS", "CST_COFINS", "VL_BC_COFINS",
                      "ALIQ_COFINS", "QUANT_BC_COFINS", "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C175: registro analítico do documento (código 65).</summary>
    Public Function C175(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C175", Row, rd, "CFOP", "VL_OPR", "VL_DESC", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "QUANT_BC_PIS",
                      "ALIQ_PIS_QUANT", "VL_PIS", "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "QUANT_BC_COFINS",
                      "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_CTA", "INFO_COMPL")
    End Function

    ''' <summary>C180: consolidação de NF-e emitidas (vendas).</summary>
    Public Function C180(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C180", Row, rd, "COD_MOD", "DT_DOC_INI", "DT_DOC_FIN", "COD_ITEM", "COD_NCM", "EX_IPI", "VL_TOT_ITEM")
    End Function

    ''' <summary>C181: detalhamento da consolidação de vendas – PIS/PASEP.</summary>
    Public Function C181(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C181", Row, rd, "CST_PIS", "CFOP", "VL_ITEM", "VL_DESC", "VL_BC_PIS", "ALIQ_PIS", "QUANT_BC_PIS",
                      "ALIQ_PIS_QUANT", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>C185: detalhamento da consolidação de vendas – COFINS.</summary>
    Public Function C185(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C185", Row, rd, "CST_COFINS", "CFOP", "VL_ITEM", "VL_DESC", "VL_BC_COFINS", "ALIQ_COFINS",
                      "QUANT_BC_COFINS", "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C190 da EFD-Contribuições: consolidação de NF-e de aquisições com crédito e devoluções.</summary>
    Public Function C190F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C190", Row, rd, "COD_MOD", "DT_REF_INI", "DT_REF_FIN", "COD_ITEM", "COD_NCM", "EX_IPI", "VL_TOT_ITEM")
    End Function

    ''' <summary>C191: detalhamento da consolidação de aquisições – PIS/PASEP.</summary>
    Public Function C191(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C191", Row, rd, "CNPJ_CPF_PART", "CST_PIS", "CFOP", "VL_ITEM", "VL_DESC", "VL_BC_PIS", "ALIQ_PIS",
                      "QUANT_BC_PIS", "ALIQ_PIS_QUANT", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>C195 da EFD-Contribuições: detalhamento da consolidação de aquisições – COFINS.</summary>
    Public Function C195F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C195", Row, rd, "CNPJ_CPF_PART", "CST_COFINS", "CFOP", "VL_ITEM", "VL_DESC", "VL_BC_COFINS",
                      "ALIQ_COFINS", "QUANT_BC_COFINS", "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C198: processo referenciado.</summary>
    Public Function C198(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C198", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>C199: operações de importação (código 55).</summary>
    Public Function C199(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C199", Row, rd, "COD_DOC_IMP", "NUM_DOC_IMP", "VL_PIS_IMP", "VL_COFINS_IMP", "NUM_ACDRAW")
    End Function

    ''' <summary>C380: consolidação de notas de venda a consumidor (código 02).</summary>
    Public Function C380(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C380", Row, rd, "COD_MOD", "DT_DOC_INI", "DT_DOC_FIN", "NUM_DOC_INI", "NUM_DOC_FIN", "VL_DOC", "VL_DOC_CANC")
    End Function

    ''' <summary>C381: detalhamento da consolidação – PIS/PASEP.</summary>
    Public Function C381(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C381", Row, rd, "CST_PIS", "COD_ITEM", "VL_ITEM", "VL_BC_PIS", "ALIQ_PIS", "QUANT_BC_PIS",
                      "ALIQ_PIS_QUANT", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>C385: detalhamento da consolidação – COFINS.</summary>
    Public Function C385(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C385", Row, rd, "CST_COFINS", "COD_ITEM", "VL_ITEM", "VL_BC_COFINS", "ALIQ_COFINS", "QUANT_BC_COFINS",
                      "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C395: notas de venda a consumidor – aquisições com crédito.</summary>
    Public Function C395(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C395", Row, rd, "COD_MOD", "COD_PART", "SER", "SUB_SER", "NUM_DOC", "DT_DOC", "VL_DOC")
    End Function

    ''' <summary>C396: itens do documento – aquisições com crédito.</summary>
    Public Function C396(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C396", Row, rd, "COD_ITEM", "VL_ITEM", "VL_DESC", "NAT_BC_CRED", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS",
                      "VL_PIS", "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C400: equipamento ECF.</summary>
    Public Function C400(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C400", Row, rd, "COD_MOD", "ECF_MOD", "ECF_FAB", "ECF_CX")
    End Function

    ''' <summary>C405: redução Z.</summary>
    Public Function C405(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C405", Row, rd, "DT_DOC", "CRO", "CRZ", "NUM_COO_FIN", "GT_FIN", "VL_BRT")
    End Function

    ''' <summary>C481: resumo diário do ECF – PIS/PASEP.</summary>
    Public Function C481(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C481", Row, rd, "CST_PIS", "VL_ITEM", "VL_BC_PIS", "ALIQ_PIS", "QUANT_BC_PIS", "ALIQ_PIS_QUANT",
                      "VL_PIS", "COD_ITEM", "COD_CTA")
    End Function

    ''' <summary>C485: resumo diário do ECF – COFINS.</summary>
    Public Function C485(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C485", Row, rd, "CST_COFINS", "VL_ITEM", "VL_BC_COFINS", "ALIQ_COFINS", "QUANT_BC_COFINS",
                      "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_ITEM", "COD_CTA")
    End Function

    ''' <summary>C489: processo referenciado.</summary>
    Public Function C489(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C489", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>C490 da EFD-Contribuições: consolidação de documentos emitidos por ECF.</summary>
    Public Function C490F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C490", Row, rd, "DT_DOC_INI", "DT_DOC_FIN", "COD_MOD")
    End Function

    ''' <summary>C491: detalhamento da consolidação do ECF – PIS/PASEP.</summary>
    Public Function C491(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C491", Row, rd, "COD_ITEM", "CST_PIS", "CFOP", "VL_ITEM", "VL_BC_PIS", "ALIQ_PIS", "QUANT_BC_PIS",
                      "ALIQ_PIS_QUANT", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>C495: detalhamento da consolidação do ECF – COFINS.</summary>
    Public Function C495(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C495", Row, rd, "COD_ITEM", "CST_COFINS", "CFOP", "VL_ITEM", "VL_BC_COFINS", "ALIQ_COFINS",
                      "QUANT_BC_COFINS", "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C499: processo referenciado.</summary>
    Public Function C499(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C499", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>C500: nota/conta de energia, água e gás – entradas com crédito.</summary>
    Public Function C500(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C500", Row, rd, "COD_PART", "COD_MOD", "COD_SIT", "SER", "SUB", "NUM_DOC", "DT_DOC", "DT_ENT",
                      "VL_DOC", "VL_ICMS", "COD_INF", "VL_PIS", "VL_COFINS")
    End Function

    ''' <summary>C501: complemento da operação – PIS/PASEP.</summary>
    Public Function C501(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C501", Row, rd, "CST_PIS", "VL_ITEM", "NAT_BC_CRED", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>C505: complemento da operação – COFINS.</summary>
    Public Function C505(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C505", Row, rd, "CST_COFINS", "VL_ITEM", "NAT_BC_CRED", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C509: processo referenciado.</summary>
    Public Function C509(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C509", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>C600: consolidação diária de notas/contas de energia, água e gás – saídas.</summary>
    Public Function C600(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C600", Row, rd, "COD_MOD", "COD_MUN", "SER", "SUB", "COD_CONS", "QTD_CONS", "QTD_CANC", "DT_DOC",
                      "VL_DOC", "VL_DESC", "CONS", "VL_FORN", "VL_SERV_NT", "VL_TERC", "VL_DA", "VL_BC_ICMS", "VL_ICMS",
                      "VL_BC_ICMS_ST", "VL_ICMS_ST", "VL_PIS", "VL_COFINS")
    End Function

    ''' <summary>C601 da EFD-Contribuições: complemento da consolidação diária – PIS/PASEP.</summary>
    Public Function C601F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C601", Row, rd, "CST_PIS", "VL_ITEM", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "COD_CTA")
    End Function

    ''' <summary>C605: complemento da consolidação diária – COFINS.</summary>
    Public Function C605(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C605", Row, rd, "CST_COFINS", "VL_ITEM", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C609: processo referenciado.</summary>
    Public Function C609(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C609", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>C800: cupom fiscal eletrônico CF-e (código 59).</summary>
    Public Function C800(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C800", Row, rd, "COD_MOD", "COD_SIT", "NUM_CFE", "DT_DOC", "VL_CFE", "VL_PIS", "VL_COFINS", "CNPJ_CPF",
                      "NR_SAT", "CHV_CFE", "VL_DESC", "VL_MERC", "VL_OUT_DA", "VL_ICMS", "VL_PIS_ST", "VL_COFINS_ST")
    End Function

    ''' <summary>C860: identificação do equipamento SAT-CF-e.</summary>
    Public Function C860(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C860", Row, rd, "COD_MOD", "NR_SAT", "DT_DOC", "DOC_INI", "DOC_FIM")
    End Function

    ''' <summary>C870: resumo diário dos CF-e do equipamento SAT – PIS/PASEP e COFINS.</summary>
    Public Function C870(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C870", Row, rd, "COD_ITEM", "CFOP", "VL_ITEM", "VL_DESC", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS",
                      "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C880: resumo diário dos CF-e do equipamento SAT – apuração por unidade de medida.</summary>
    Public Function C880(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C880", Row, rd, "COD_ITEM", "CFOP", "VL_ITEM", "VL_DESC", "CST_PIS", "QUANT_BC_PIS", "ALIQ_PIS_QUANT",
                      "VL_PIS", "CST_COFINS", "QUANT_BC_COFINS", "ALIQ_COFINS_QUANT", "VL_COFINS", "COD_CTA")
    End Function

    ''' <summary>C990: encerramento do bloco C.</summary>
    Public Function C990(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("C990", Row, rd, "QTD_LIN_C")
    End Function

End Class
