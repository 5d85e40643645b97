''' <summary>Bloco M da EFD-Contribuições: apuração do PIS/PASEP e da COFINS.</summary>
Partial Public Class ValdaNoGerarTXTFederalRegistros

    ''' <summary>M001: abertura do bloco M.</summary>
    Public Function M001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>M100: crédito de PIS/PASEP do período.</summary>
    Public Function M100(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M100", Row, rd, "COD_CRED", "IND_CRED_ORI", "VL_BC_PIS", "ALIQ_PIS", "QUANT_BC_PIS", "ALIQ_PIS_QUANT",
                      "VL_CRED", "VL_AJUS_ACRES", "VL_AJUS_REDUC", "VL_CRED_DIF", "VL_CRED_DISP", "IND_DESC_CRED",
                      "VL_CRED_DESC", "SLD_CRED")
    End Function

    ''' <summary>M105: base de cálculo do crédito – PIS/PASEP.</summary>
    Public Function M105(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M105", Row, rd, "NAT_BC_CRED", "CST_PIS", "VL_BC_PIS_TOT", "VL_BC_PIS_CUM", "VL_BC_PIS_NC", "VL_BC_PIS",
                      "QUANT_BC_PIS_TOT", "QUANT_BC_PIS", "DESC_CRED")
    End Function

    ''' <summary>M110: ajustes do crédito de PIS/PASEP.</summary>
    Public Function M110(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M110", Row, rd, "IND_AJ", "VL_AJ", "COD_AJ", "NUM_DOC", "DESCR_AJ", "DT_REF")
    End Function

    ''' <summary>M115: detalhamento dos ajustes do crédito de PIS/PASEP.</summary>
    Public Function M115(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M115", Row, rd, "DET_VALOR_AJ", "CST_PIS", "DET_BC_CRED", "DET_ALIQ", "DT_OPER_AJ", "DESC_AJ", "COD_CTA", "INFO_COMPL")
    End Function

    ''' <summary>M200: consolidação da contribuição para o PIS/PASEP.</summary>
    Public Function M200(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M200", Row, rd, "VL_TOT_CONT_NC_PER", "VL_TOT_CRED_DESC", "VL_TOT_CRED_DESC_ANT", "VL_TOT_CONT_NC_DEV",
                      "VL_RET_NC", "VL_OUT_DED_NC", "VL_CONT_NC_REC", "VL_TOT_CONT_CUM_PER", "VL_RET_CUM", "VL_OUT_DED_CUM",
                      "VL_CONT_CUM_REC", "VL_TOT_CONT_REC")
    End Function

    ''' <summary>M205: PIS/PASEP a recolher por código de receita.</summary>
    Public Function M205(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M205", Row, rd, "NUM_CAMPO", "COD_REC", "VL_DEBITO")
    End Function

    ''' <summary>M210: detalhamento da contribuição para o PIS/PASEP; de 2019 em diante com os
    ''' ajustes da base de cálculo.</summary>
    Public Function M210(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        If PeriodoAPartirDe2019() Then
            Return Montar("M210", Row, rd, "COD_CONT", "VL_REC_BRT", "VL_BC_CONT", "VL_AJUS_ACRES_BC_PIS", "VL_AJUS_REDUC_BC_PIS",
                          "VL_BC_CONT_AJUS", "ALIQ_PIS", "QUANT_BC_PIS", "ALIQ_PIS_QUANT", "VL_CONT_APUR", "VL_AJUS_ACRES",
                          "VL_AJUS_REDUC", "VL_CONT_DIFER", "VL_CONT_DIFER_ANT", "VL_CONT_PER")
        End If
        Return Montar("M210", Row, rd, "COD_CONT", "VL_REC_BRT", "VL_BC_CONT", "ALIQ_PIS", "QUANT_BC_PIS", "ALIQ_PIS_QUANT",
                      "VL_CONT_APUR", "VL_AJUS_ACRES", "VL_AJUS_REDUC", "VL_CONT_DIFER", "VL_CONT_DIFER_ANT", "VL_CONT_PER")
    End Function

    ''' <summary>M211: sociedades cooperativas – base de cálculo do PIS/PASEP.</summary>
    Public Function M211(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M211", Row, rd, "IND_TIP_COOP", "VL_BC_CONT_ANT_EXC_COOP", "VL_EXC_COOP_GER", "VL_EXC_ESP_COOP", "VL_BC_CONT")
    End Function

    ''' <summary>M215: ajustes da base de cálculo do PIS/PASEP.</summary>
    Public Function M215(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M215", Row, rd, "IND_AJ_BC", "VL_AJ_BC", "COD_AJ_BC", "NUM_DOC", "DESCR_AJ_BC", "DT_REF", "COD_CTA",
                      "CNPJ", "INFO_COMPL")
    End Function

    ''' <summary>M220: ajustes da contribuição para o PIS/PASEP.</summary>
    Public Function M220(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M220", Row, rd, "IND_AJ", "VL_AJ", "COD_AJ", "NUM_DOC", "DESCR_AJ", "DT_REF")
    End Function

    ''' <summary>M225: detalhamento dos ajustes da contribuição para o PIS/PASEP.</summary>
    Public Function M225(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M225", Row, rd, "DET_VALOR_AJ", "CST_PIS", "DET_BC_CRED", "DET_ALIQ", "DT_OPER_AJ", "DESC_AJ", "COD_CTA", "INFO_COMPL")
    End Function

    ''' <summary>M230: informações adicionais de diferimento – PIS/PASEP.</summary>
    Public Function M230(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M230", Row, rd, "CNPJ", "VL_VEND", "VL_NAO_RECEB", "VL_CONT_DIF", "VL_CRED_DIF", "COD_CRED")
    End Function

    ''' <summary>M300: PIS/PASEP diferido em períodos anteriores.</summary>
    Public Function M300(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M300", Row, rd, "COD_CONT", "VL_CONT_APUR_DIFER", "NAT_CRED_DESC", "VL_CRED_DESC_DIFER",
                      "VL_CONT_DIFER_ANT", "PER_APUR", "DT_RECEB")
    End Function

    ''' <summary>M350: PIS/PASEP sobre a folha de salários.</summary>
    Public Function M350(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M350", Row, rd, "VL_TOT_FOL", "VL_EXC_BC", "VL_TOT_BC", "ALIQ_PIS_FOL", "VL_TOT_CONT_FOL")
    End Function

    ''' <summary>M400: receitas isentas, não alcançadas, alíquota zero ou suspensão – PIS/PASEP.</summary>
    Public Function M400(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M400", Row, rd, "CST_PIS", "VL_TOT_REC", "COD_CTA", "DESC_COMPL")
    End Function

    ''' <summary>M410: detalhamento das receitas do M400.</summary>
    Public Function M410(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M410", Row, rd, "NAT_REC", "VL_REC", "COD_CTA", "DESC_COMPL")
    End Function

    ''' <summary>M500: crédito de COFINS do período.</summary>
    Public Function M500(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M500", Row, rd, "COD_CRED", "IND_CRED_ORI", "VL_BC_COFINS", "ALIQ_COFINS", "QUANT_BC_COFINS",
                      "ALIQ_COFINS_QUANT", "VL_CRED", "VL_AJUS_ACRES", "VL_AJUS_REDUC", "VL_CRED_DIFER", "VL_CRED_DISP",
                      "IND_DESC_CRED", "VL_CRED_DESC", "SLD_CRED")
    End Function

    ''' <summary>M505: base de cálculo do crédito – COFINS.</summary>
    Public Function M505(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M505", Row, rd, "NAT_BC_CRED", "CST_COFINS", "VL_BC_COFINS_TOT", "VL_BC_COFINS_CUM", "VL_BC_COFINS_NC",
                      "VL_BC_COFINS", "QUANT_BC_COFINS_TOT", "QUANT_BC_COFINS", "DESC_CRED")
    End Function

    ''' <summary>M510: ajustes do crédito de COFINS.</summary>
    Public Function M510(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M510", Row, rd, "IND_AJ", "VL_AJ", "COD_AJ", "NUM_DOC", "DESCR_AJ", "DT_REF")
    End Function

    ''' <summary>M515: detalhamento dos ajustes do crédito de COFINS.</summary>
    Public Function M515(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M515", Row, rd, "DET_VALOR_AJ", "CST_COFINS", "DET_BC_CRED", "DET_ALIQ", "DT_OPER_AJ", "DESC_AJ", "COD_CTA", "INFO_COMPL")
    End Function

    ''' <summary>M600: consolidação da COFINS.</summary>
    Public Function M600(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M600", Row, rd, "VL_TOT_CONT_NC_PER", "VL_TOT_CRED_DESC", "VL_TOT_CRED_DESC_ANT", "VL_TOT_CONT_NC_DEV",
                      "VL_RET_NC", "VL_OUT_DED_NC", "VL_CONT_NC_REC", "VL_TOT_CONT_CUM_PER", "VL_RET_CUM", "VL_OUT_DED_CUM",
                      "VL_CONT_CUM_REC", "VL_TOT_CONT_REC")
    End Function

    ''' <summary>M605: COFINS a recolher por código de receita.</summary>
    Public Function M605(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M605", Row, rd, "NUM_CAMPO", "COD_REC", "VL_DEBITO")
    End Function

    ''' <summary>M610: detalhamento da COFINS; de 2019 em diante com os ajustes da base de cálculo.</summary>
    Public Function M610(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        If PeriodoAPartirDe2019() Then
            Return Montar("M610", Row, rd, "COD_CONT", "VL_REC_BRT", "VL_BC_CONT", "VL_AJUS_ACRES_BC_COFINS",
                          "VL_AJUS_REDUC_BC_COFINS", "VL_BC_CONT_AJUS", "ALIQ_COFINS", "QUANT_BC_COFINS", "ALIQ_COFINS_QUANT",
                          "VL_CONT_APUR", "VL_AJUS_ACRES", "VL_AJUS_REDUC", "VL_CONT_DIFER", "VL_CONT_DIFER_ANT", "VL_CONT_PER")
        End If
        Return Montar("M610", Row, rd, "COD_CONT", "VL_REC_BRT", "VL_BC_CONT", "ALIQ_COFINS", "QUANT_BC_COFINS",
                      "ALIQ_COFINS_QUANT", "VL_CONT_APUR", "VL_AJUS_ACRES", "VL_AJUS_REDUC", "VL_CONT_DIFER",
                      "VL_CONT_DIFER_ANT", "VL_CONT_PER")
    End Function

    ''' <summary>M611: sociedades cooperativas – base de cálculo da COFINS.</summary>
    Public Function M611(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M611", Row, rd, "IND_TIP_COOP", "VL_BC_CONT_ANT_EXC_COOP", "VL_EXC_COOP_GER", "VL_EXC_ESP_COOP", "VL_BC_CONT")
    End Function

    ''' <summary>M615: ajustes da base de cálculo da COFINS.</summary>
    Public Function M615(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M615", Row, rd, "IND_AJ_BC", "VL_AJ_BC", "COD_AJ_BC", "NUM_DOC", "DESCR_AJ_BC", "DT_REF", "COD_CTA",
                      "CNPJ", "INFO_COMPL")
    End Function

    ''' <summary>M620: ajustes da COFINS apurada.</summary>
    Public Function M620(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M620", Row, rd, "IND_AJ", "VL_AJ", "COD_AJ", "NUM_DOC", "DESCR_AJ", "DT_REF")
    End Function

    ''' <summary>M625: detalhamento dos ajustes da COFINS apurada.</summary>
    Public Function M625(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M625", Row, rd, "DET_VALOR_AJ", "CST_COFINS", "DET_BC_CRED", "DET_ALIQ", "DT_OPER_AJ", "DESC_AJ", "COD_CTA", "INFO_COMPL")
    End Function

    ''' <summary>M630: informações adicionais de diferimento – COFINS.</summary>
    Public Function M630(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M630", Row, rd, "CNPJ", "VL_VEND", "VL_NAO_RECEB", "VL_CONT_DIF", "VL_CRED_DIF", "COD_CRED")
    End Function

    ''' <summary>M700: COFINS diferida em períodos anteriores.</summary>
    Public Function M700(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M700", Row, rd, "COD_CONT", "VL_CONT_APUR_DIFER", "NAT_CRED_DESC", "VL_CRED_DESC_DIFER",
                      "VL_CONT_DIFER_ANT", "PER_APUR", "DT_RECEB")
    End Function

    ''' <summary>M800: receitas isentas, não alcançadas, alíquota zero ou suspensão – COFINS.</summary>
    Public Function M800(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M800", Row, rd, "CST_COFINS", "VL_TOT_REC", "COD_CTA", "DESC_COMPL")
    End Function

    ''' <summary>M810: detalhamento das receitas do M800.</summary>
    Public Function M810(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M810", Row, rd, "NAT_REC", "VL_REC", "COD_CTA", "DESC_COMPL")
    End Function

    ''' <summary>M990: encerramento do bloco M.</summary>
    Public Function M990(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("M990", Row, rd, "QTD_LIN_M")
    End Function

End Class
