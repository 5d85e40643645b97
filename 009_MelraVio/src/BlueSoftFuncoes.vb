Public Class BlueSoftFuncoes

    ''' <summary>
    ''' Any environment other than Producao resolves to the beta address.
    ''' </summary>
    Public Shared Function ObterEnderecoServico(TipoServico As BlueSoftUtilidades.TipoServico, TipoAmbiente As BlueSoftUtilidades.TipoAmbiente) As String

        Dim Endereco As String = ""
        Select Case TipoServico
            Case BlueSoftUtilidades.TipoServico.ConsultaProduto
                ' Product lookup uses the collection path with no trailing slash.
                Endereco = If(TipoAmbiente = BlueSoftUtilidades.TipoAmbiente.Producao, "https://erp.bluesoft.com.br/lojaexemplo/api/comercial/produtos", "https://erp.bluesoft.com.br/beta/api/comercial/produtos")
            ' Every other service gets the same path ending in a slash.
            Case Else
                Endereco = If(TipoAmbiente = BlueSoftUtilidades.TipoAmbiente.Producao, "https://erp.bluesoft.com.br/lojaexemplo/api/comercial/produtos/", "https://erp.bluesoft.com.br/beta/api/comercial/produtos/")
        End Select

        Return Endereco

    End Function

    ''' <summary>
    ''' Maps a two-digit CST to its CSOSN. Several CSTs share one CSOSN, so the mapping cannot be
    ''' reversed; 00 and 20 both give 101.
    ''' </summary>
    Public Shared Function ConvercaoCstParaCsosn(CST) As String
        Select Case CST
            Case "00"
                'Tributada integralmente(CST00)
                Return "101"
            Case "10"
                'Tributadas e com cobrança do ICMS por substituição tributária(CST10)
                Return "201"
            Case "20"
                'Tributada com redução de base de cálculo(CST20)
                Return "101"
            Case "30"
                'Isenta ou não tributada e com cobrança do ICMS por substituição tributária(CST30)
                Return "203"
            Case "40"
                'Isenta CST40
                Return "103"
            Case "41"
                'Não tributada(CST41)
                Return "400"
            Case "50"
                'Suspensão(CST50)
                Return "102"
            Case "51"
                'Diferimento(CST51)
                Return "102"
            Case "60"
                'ICMS cobrado anteriormente por substituição tributária(CST60)
                Return "500"
            Case "70"
                'Redução de base de cálculo com cobrança do ICMS por substituição tributária (CST70)
                Return "201"
            Case "90"
                'Outras
                Return "900"
            ' Codes outside the list, including blank or unexpected values, map to 900, the same
            ' as CST 90.
            Case Else
                Return "900"
        End Select
    End Function

End Class
