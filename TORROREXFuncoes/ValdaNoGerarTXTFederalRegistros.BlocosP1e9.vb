''' <summary>Blocos P (contribuição previdenciária sobre a receita bruta), 1 (complemento) e 9
''' (controle e encerramento) da EFD-Contribuições.</summary>
Partial Public Class ValdaNoGerarTXTFederalRegistros

    ''' <summary>P001: abertura do bloco P.</summary>
    Public Function P001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("P001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>P010: identificação do estabelecimento.</summary>
    Public Function P010(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("P010", Row, rd, "CNPJ")
    End Function

    ''' <summary>P100: contribuição previdenciária sobre a receita bruta.</summary>
    Public Function P100(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("P100", Row, rd, "DT_INI", "DT_FIN", "VL_REC_TOT_EST", "COD_ATIV_ECON", "VL_REC_ATIV_ESTAB", "VL_EXC",
                      "VL_BC_CONT", "ALIQ_CONT", "VL_CONT_APU", "COD_CTA", "INFO_COMPL")
    End Function

    ''' <summary>P200: consolidação da contribuição previdenciária.</summary>
    Public Function P200(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("P200", Row, rd, "PER_REF", "VL_TOT_CONT_APU", "VL_TOT_AJ_REDUC", "VL_TOT_AJ_ACRES", "VL_TOT_CONT_DEV", "COD_REC")
    End Function

    ''' <summary>P990: encerramento do bloco P.</summary>
    Public Function P990(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("P990", Row, rd, "QTD_LIN_P")
    End Function

    ''' <summary>1001: abertura do bloco 1.</summary>
    Public Function R_1001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>1010: processo referenciado – ação judicial.</summary>
    Public Function R_1010(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1010", Row, rd, "NUM_PROC", "ID_SEC_JUD", "ID_VARA", "IND_NAT_ACAO", "DESC_DEC_JUD", "DT_SENT_JUD")
    End Function

    ''' <summary>1011: detalhamento das contribuições com exigibilidade suspensa.</summary>
    Public Function R_1011(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1011", Row, rd, "REG_REF", "CHAVE_DOC", "COD_PART", "COD_ITEM", "DT_OPER", "VL_OPER", "CST_PIS",
                      "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS",
                      "CST_PIS_SUSP", "VL_BC_PIS_SUSP", "ALIQ_PIS_SUSP", "VL_PIS_SUSP", "CST_COFINS_SUSP",
                      "VL_BC_COFINS_SUSP", "ALIQ_COFINS_SUSP", "VL_COFINS_SUSP", "COD_CTA", "COD_CCUS", "DESC_DOC_OPER")
    End Function

    ''' <summary>1050: ajustes de base de cálculo – valores extra-apuração.</summary>
    Public Function R_1050(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1050", Row, rd, "DT_REF", "IND_AJ_BC", "CNPJ", "VL_AJ_TOT", "VL_AJ_CST01", "VL_AJ_CST02", "VL_AJ_CST03",
                      "VL_AJ_CST04", "VL_AJ_CST05", "VL_AJ_CST06", "VL_AJ_CST07", "VL_AJ_CST08", "VL_AJ_CST09",
                      "VL_AJ_CST49", "VL_AJ_CST99", "IND_APROP", "NUM_REC", "INFO_COMPL")
    End Function

    ''' <summary>1100: controle de créditos fiscais – PIS/PASEP.</summary>
    Public Function R_1100(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1100", Row, rd, "PER_APU_CRED", "ORIG_CRED", "CNPJ_SUC", "COD_CRED", "VL_CRED_APU", "VL_CRED_EXT_APU",
                      "VL_TOT_CRED_APU", "VL_CRED_DESC_PA_ANT", "VL_CRED_PER_PA_ANT", "VL_CRED_DCOMP_PA_ANT",
                      "SD_CRED_DISP_EFD", "VL_CRED_DESC_EFD", "VL_CRED_PER_EFD", "VL_CRED_DCOMP_EFD", "VL_CRED_TRANS",
                      "VL_CRED_OUT", "SLD_CRED_FIM")
    End Function

    ''' <summary>1300: controle dos valores retidos na fonte – PIS/PASEP.</summary>
    Public Function R_1300(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1300", Row, rd, "IND_NAT_RET", "PR_REC_RET", "VL_RET_APU", "VL_RET_DED", "VL_RET_PER", "VL_RET_DCOMP", "SLD_RET")
    End Function

    ''' <summary>1500: controle de créditos fiscais – COFINS.</summary>
    Public Function R_1500(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1500", Row, rd, "PER_APU_CRED", "ORIG_CRED", "CNPJ_SUC", "COD_CRED", "VL_CRED_APU", "VL_CRED_EXT_APU",
                      "VL_TOT_CRED_APU", "VL_CRED_DESC_PA_ANT", "VL_CRED_PER_PA_ANT", "VL_CRED_DCOMP_PA_ANT",
                      "SD_CRED_DISP_EFD", "VL_CRED_DESC_EFD", "VL_CRED_PER_EFD", "VL_CRED_DCOMP_EFD", "VL_CRED_TRANS",
                      "VL_CRED_OUT", "SLD_CRED_FIM")
    End Function

    ''' <summary>1700: controle dos valores retidos na fonte – COFINS.</summary>
    Public Function R_1700(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1700", Row, rd, "IND_NAT_RET", "PR_REC_RET", "VL_RET_APU", "VL_RET_DED", "VL_RET_PER", "VL_RET_DCOMP", "SLD_RET")
    End Function

    ''' <summary>1990: encerramento do bloco 1.</summary>
    Public Function R_1990(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("1990", Row, rd, "QTD_LIN_1")
    End Function

    ''' <summary>9001: abertura do bloco 9.</summary>
    Public Function R_9001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("9001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>9900: quantidade de linhas de um registro no arquivo (tabela R9900).</summary>
    Public Function R_9900F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("9900", Row, rd, "REG_BLC", "QTD_REG_BLC")
    End Function

    ''' <summary>9990: encerramento do bloco 9 (tabela R9990).</summary>
    Public Function R_9990F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("9990", Row, rd, "QTD_LIN_9")
    End Function

    ''' <summary>9999: encerramento do arquivo (tabela R9999).</summary>
    Public Function R_9999F(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("9999", Row, rd, "QTD_LIN")
    End Function

End Class
