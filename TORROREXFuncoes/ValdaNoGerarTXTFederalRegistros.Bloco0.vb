''' <summary>Bloco 0 da EFD-Contribuições: abertura, identificação e referências.</summary>
Partial Public Class ValdaNoGerarTXTFederalRegistros

    ''' <summary>0000: abertura do arquivo digital e identificação da pessoa jurídica.</summary>
    Public Function R_0000(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0000", Row, rd, "COD_VER", "TIPO_ESCRIT", "IND_SIT_ESP", "NUM_REC_ANTERIOR", "DT_INI", "DT_FIN",
                      "NOME", "CNPJ", "UF", "COD_MUN", "SUFRAMA", "IND_NAT_PJ", "IND_ATIV")
    End Function

    ''' <summary>0001: abertura do bloco 0.</summary>
    Public Function R_0001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>0100: dados do contabilista (o endereço vem na coluna ENDERECO).</summary>
    Public Function R_0100(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0100", Row, rd, "NOME", "CPF", "CRC", "CNPJ", "CEP", "ENDERECO", "NUM", "COMPL", "BAIRRO",
                      "FONE", "FAX", "EMAIL", "COD_MUN")
    End Function

    ''' <summary>0110: regimes de apuração; o campo IND_REG_CUM existe a partir do leiaute 003.</summary>
    Public Function R_0110(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        If CODVER.Trim >= "003" Then
            Return Montar("0110", Row, rd, "COD_INC_TRIB", "IND_APRO_CRED", "COD_TIPO_CONT", "IND_REG_CUM")
        End If
        Return Montar("0110", Row, rd, "COD_INC_TRIB", "IND_APRO_CRED", "COD_TIPO_CONT")
    End Function

    ''' <summary>0111: receita bruta mensal para rateio de créditos comuns.</summary>
    Public Function R_0111(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0111", Row, rd, "REC_BRU_NCUM_TRIB_MI", "REC_BRU_NCUM_NT_MI", "REC_BRU_NCUM_EXP", "REC_BRU_CUM", "REC_BRU_TOTAL")
    End Function

    ''' <summary>0120: identificação do período (mês de referência mmaaaa e informação complementar).</summary>
    Public Function R_0120(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0120", Row, rd, "MES_REFER", "INF_COMPL")
    End Function

    ''' <summary>0140: cadastro de estabelecimento.</summary>
    Public Function R_0140(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0140", Row, rd, "COD_EST", "NOME", "CNPJ", "UF", "IE", "COD_MUN", "IM", "SUFRAMA")
    End Function

    ''' <summary>0145: regime da contribuição previdenciária sobre a receita bruta.</summary>
    Public Function R_0145(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0145", Row, rd, "COD_INC_TRIB", "VL_REC_TOT", "VL_REC_ATIV", "VL_REC_DEMAIS_ATIV", "INFO_COMPL")
    End Function

    ''' <summary>0150: cadastro do participante (o endereço vem na coluna ENDERECO, como no 0100).</summary>
    Public Function R_0150(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0150", Row, rd, "COD_PART", "NOME", "COD_PAIS", "CNPJ", "CPF", "IE", "COD_MUN", "SUFRAMA",
                      "ENDERECO", "NUM", "COMPL", "BAIRRO")
    End Function

    ''' <summary>0190: unidades de medida.</summary>
    Public Function R_0190(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0190", Row, rd, "UNID", "DESCR")
    End Function

    ''' <summary>0200: identificação do item.</summary>
    Public Function R_0200(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0200", Row, rd, "COD_ITEM", "DESCR_ITEM", "COD_BARRA", "COD_ANT_ITEM", "UNID_INV", "TIPO_ITEM",
                      "COD_NCM", "EX_IPI", "COD_GEN", "COD_LST", "ALIQ_ICMS")
    End Function

    ''' <summary>0205: alteração do item.</summary>
    Public Function R_0205(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0205", Row, rd, "DESCR_ANT_ITEM", "DT_INI", "DT_FIM", "COD_ANT_ITEM")
    End Function

    ''' <summary>0206: código do produto na tabela da ANP.</summary>
    Public Function R_0206(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0206", Row, rd, "COD_COMB")
    End Function

    ''' <summary>0208: grupo por marca comercial (bebidas frias).</summary>
    Public Function R_0208(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0208", Row, rd, "COD_TAB", "COD_GRU", "MARCA_COM")
    End Function

    ''' <summary>0400: natureza da operação.</summary>
    Public Function R_0400(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0400", Row, rd, "COD_NAT", "DESCR_NAT")
    End Function

    ''' <summary>0450: informação complementar do documento.</summary>
    Public Function R_0450(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0450", Row, rd, "COD_INF", "TXT")
    End Function

    ''' <summary>0500: plano de contas (COD_CTA fica mesmo com LimparCOD_CTA).</summary>
    Public Function R_0500(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0500", Row, rd, "DT_ALT", "COD_NAT_CC", "IND_CTA", "NIVEL", "COD_CTA", "NOME_CTA", "COD_CTA_REF", "CNPJ_EST")
    End Function

    ''' <summary>0600: centro de custos.</summary>
    Public Function R_0600(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0600", Row, rd, "DT_ALT", "COD_CCUS", "CCUS")
    End Function

    ''' <summary>0900: composição das receitas do período, por bloco.</summary>
    Public Function R_0900(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0900", Row, rd, "REC_TOTAL_BLOCO_A", "REC_NRB_BLOCO_A", "REC_TOTAL_BLOCO_C", "REC_NRB_BLOCO_C",
                      "REC_TOTAL_BLOCO_D", "REC_NRB_BLOCO_D", "REC_TOTAL_BLOCO_F", "REC_NRB_BLOCO_F",
                      "REC_TOTAL_BLOCO_I", "REC_NRB_BLOCO_I", "REC_TOTAL_BLOCO_1", "REC_NRB_BLOCO_1",
                      "REC_TOTAL_PERIODO", "REC_TOTAL_NRB_PERIODO")
    End Function

    ''' <summary>0990: encerramento do bloco 0.</summary>
    Public Function R_0990(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("0990", Row, rd, "QTD_LIN_0")
    End Function

End Class
