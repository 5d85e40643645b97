''' <summary>Bloco F da EFD-Contribuições: demais documentos e operações.</summary>
Partial Public Class ValdaNoGerarTXTFederalRegistros

    ''' <summary>F001: abertura do bloco F.</summary>
    Public Function F001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>F010: identificação do estabelecimento.</summary>
    Public Function F010(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F010", Row, rd, "CNPJ")
    End Function

    ''' <summary>F100: demais documentos e operações geradoras de contribuição e créditos.</summary>
    Public Function F100(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F100", Row, rd, "IND_OPER", "COD_PART", "COD_ITEM", "DT_OPER", "VL_OPER", "CST_PIS", "VL_BC_PIS",
                      "ALIQ_PIS", "VL_PIS", "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "NAT_BC_CRED",
                      "IND_ORIG_CRED", "COD_CTA", "COD_CCUS", "DESC_DOC_OPER")
    End Function

    ''' <summary>F111: processo referenciado.</summary>
    Public Function F111(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F111", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>F120: bens do ativo imobilizado – créditos sobre depreciação/amortização.</summary>
    Public Function F120(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F120", Row, rd, "NAT_BC_CRED", "IDENT_BEM_IMOB", "IND_ORIG_CRED", "IND_UTIL_BEM_IMOB", "VL_OPER_DEP",
                      "PARC_OPER_NAO_BC_CRED", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "CST_COFINS", "VL_BC_COFINS",
                      "ALIQ_COFINS", "VL_COFINS", "COD_CTA", "COD_CCUS", "DESC_BEM_IMOB")
    End Function

    ''' <summary>F129: processo referenciado.</summary>
    Public Function F129(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F129", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>F130: bens do ativo imobilizado – créditos sobre o valor de aquisição.</summary>
    Public Function F130(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F130", Row, rd, "NAT_BC_CRED", "IDENT_BEM_IMOB", "IND_ORIG_CRED", "IND_UTIL_BEM_IMOB", "MES_OPER_AQUIS",
                      "VL_OPER_AQUIS", "PARC_OPER_NAO_BC_CRED", "VL_BC_CRED", "IND_NR_PARC", "CST_PIS", "VL_BC_PIS",
                      "ALIQ_PIS", "VL_PIS", "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "COD_CTA", "COD_CCUS",
                      "DESC_BEM_IMOB")
    End Function

    ''' <summary>F139: processo referenciado.</summary>
    Public Function F139(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F139", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>F150: crédito presumido sobre estoque de abertura.</summary>
    Public Function F150(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F150", Row, rd, "NAT_BC_CRED", "VL_TOT_EST", "EST_IMP", "VL_BC_EST", "VL_BC_MEN_EST", "CST_PIS",
                      "ALIQ_PIS", "VL_CRED_PIS", "CST_COFINS", "ALIQ_COFINS", "VL_CRED_COFINS", "DESC_EST", "COD_CTA")
    End Function

    ''' <summary>F200: atividade imobiliária – unidade vendida.</summary>
    Public Function F200(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F200", Row, rd, "IND_OPER", "UNID_IMOB", "IDENT_EMP", "DESC_UNID_IMOB", "NUM_CONT", "CPF_CNPJ_ADQU",
                      "DT_OPER", "VL_TOT_VEND", "VL_REC_ACUM", "VL_TOT_REC", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS",
                      "CST_COFINS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS", "PERC_REC_RECEB", "IND_NAT_EMP", "INF_COMP")
    End Function

    ''' <summary>F205: atividade imobiliária – custo incorrido.</summary>
    Public Function F205(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F205", Row, rd, "VL_CUS_INC_ACUM_ANT", "VL_CUS_INC_PER_ESC", "VL_CUS_INC_ACUM", "VL_EXC_BC_CUS_INC_ACUM",
                      "VL_BC_CUS_INC", "CST_PIS", "ALIQ_PIS", "VL_CRED_PIS_ACUM", "VL_CRED_PIS_DESC_ANT", "VL_CRED_PIS_DESC",
                      "VL_CRED_PIS_DESC_FUT", "CST_COFINS", "ALIQ_COFINS", "VL_CRED_COFINS_ACUM", "VL_CRED_COFINS_DESC_ANT",
                      "VL_CRED_COFINS_DESC", "VL_CRED_COFINS_DESC_FUT")
    End Function

    ''' <summary>F210: atividade imobiliária – custo orçado.</summary>
    Public Function F210(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F210", Row, rd, "VL_CUS_ORC", "VL_EXC", "VL_CUS_ORC_AJU", "VL_BC_CRED", "CST_PIS", "ALIQ_PIS",
                      "VL_CRED_PIS_UTIL", "CST_COFINS", "ALIQ_COFINS", "VL_CRED_COFINS_UTIL")
    End Function

    ''' <summary>F211: processo referenciado.</summary>
    Public Function F211(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F211", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>F600: contribuição retida na fonte.</summary>
    Public Function F600(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F600", Row, rd, "IND_NAT_RET", "DT_RET", "VL_BC_RET", "VL_RET", "COD_REC", "IND_NAT_REC", "CNPJ",
                      "VL_RET_PIS", "VL_RET_COFINS", "IND_DEC")
    End Function

    ''' <summary>F700: deduções diversas.</summary>
    Public Function F700(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F700", Row, rd, "IND_ORI_DED", "IND_NAT_DED", "VL_DED_PIS", "VL_DED_COFINS", "VL_BC_OPER", "CNPJ", "INF_COMP")
    End Function

    ''' <summary>F800: créditos de incorporação, fusão e cisão.</summary>
    Public Function F800(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F800", Row, rd, "IND_NAT_EVEN", "DT_EVEN", "CNPJ_SUCED", "PA_CONT_CRED", "COD_CRED", "VL_CRED_PIS",
                      "VL_CRED_COFINS", "PER_CRED_CIS")
    End Function

    ''' <summary>F990: encerramento do bloco F.</summary>
    Public Function F990(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("F990", Row, rd, "QTD_LIN_F")
    End Function

End Class
