''' <summary>Bloco A da EFD-Contribuições: documentos fiscais de serviços (ISS).</summary>
Partial Public Class ValdaNoGerarTXTFederalRegistros

    ''' <summary>A001: abertura do bloco A.</summary>
    Public Function A001(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("A001", Row, rd, "IND_MOV")
    End Function

    ''' <summary>A010: identificação do estabelecimento.</summary>
    Public Function A010(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("A010", Row, rd, "CNPJ")
    End Function

    ''' <summary>A100: nota fiscal de serviço.</summary>
    Public Function A100(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("A100", Row, rd, "IND_OPER", "IND_EMIT", "COD_PART", "COD_SIT", "SER", "SUB", "NUM_DOC", "CHV_NFSE",
                      "DT_DOC", "DT_EXE_SERV", "VL_DOC", "IND_PGTO", "VL_DESC", "VL_BC_PIS", "VL_PIS", "VL_BC_COFINS",
                      "VL_COFINS", "VL_PIS_RET", "VL_COFINS_RET", "VL_ISS")
    End Function

    ''' <summary>A110: informação complementar da nota.</summary>
    Public Function A110(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("A110", Row, rd, "COD_INF", "TXT_COMPL")
    End Function

    ''' <summary>A111: processo referenciado.</summary>
    Public Function A111(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("A111", Row, rd, "NUM_PROC", "IND_PROC")
    End Function

    ''' <summary>A120: operações de importação.</summary>
    Public Function A120(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("A120", Row, rd, "VL_TOT_SERV", "VL_BC_PIS", "VL_PIS_IMP", "DT_PAG_PIS", "VL_BC_COFINS",
                      "VL_COFINS_IMP", "DT_PAG_COFINS", "LOC_EXE_SERV")
    End Function

    ''' <summary>A170: itens do documento.</summary>
    Public Function A170(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("A170", Row, rd, "NUM_ITEM", "COD_ITEM", "DESCR_COMPL", "VL_ITEM", "VL_DESC", "NAT_BC_CRED",
                      "IND_ORIG_CRED", "CST_PIS", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "CST_COFINS", "VL_BC_COFINS",
                      "ALIQ_COFINS", "VL_COFINS", "COD_CTA", "COD_CCUS")
    End Function

    ''' <summary>A990: encerramento do bloco A.</summary>
    Public Function A990(ByVal Row As DataRow, ByVal rd As IDataRecord) As String
        Return Montar("A990", Row, rd, "QTD_LIN_A")
    End Function

End Class
