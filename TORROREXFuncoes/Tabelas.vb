''' <summary>
''' Code tables of the SPED guides (EFD ICMS/IPI and EFD Contribuições) used by the screens'
''' lists, and the coherence checks of the PIS/COFINS fields. Each list item shows
''' "code - description" and keeps the code as its value, so the screens read the code either
''' from the value or from the first characters of the text.
''' </summary>
Public Class Tabelas

    ''' <summary>Table 5.4: obligations of ICMS to be paid (E116, E250, E316 COD_OR).</summary>
    Public Sub CriaTabelaObrigacoes(ByVal Combo As ComboBox)
        Preencher(Combo, Nothing, _
            "000", "ICMS a recolher", _
            "001", "ICMS da substituição tributária pelas entradas", _
            "002", "ICMS da substituição tributária pelas saídas para o Estado", _
            "003", "Antecipação do diferencial de alíquotas do ICMS", _
            "004", "Antecipação do ICMS da importação", _
            "005", "Antecipação tributária", _
            "006", "ICMS resultante da alíquota adicional dos itens incluídos no Fundo de Combate à Pobreza", _
            "090", "Outras obrigações do ICMS", _
            "999", "ICMS da substituição tributária pelas saídas para outro Estado")
    End Sub

    ''' <summary>Origin of the process (IND_PROC).</summary>
    Public Sub CriaTabelaOrigemProcessos(ByVal Combo As ComboBox)
        Preencher(Combo, Nothing, _
            "0", "SEFAZ", _
            "1", "Justiça Federal", _
            "2", "Justiça Estadual", _
            "9", "Outros")
    End Sub

    ''' <summary>Table 4.1.1: models of fiscal documents (COD_MOD).</summary>
    Public Sub CriaTabelaModeloDocumentos(ByVal Combo As ComboBox)
        Preencher(Combo, Nothing, _
            "01", "Nota Fiscal", _
            "1B", "Nota Fiscal Avulsa", _
            "02", "Nota Fiscal de Venda a Consumidor", _
            "2D", "Cupom Fiscal emitido por ECF", _
            "2E", "Bilhete de Passagem emitido por ECF", _
            "04", "Nota Fiscal de Produtor", _
            "06", "Nota Fiscal/Conta de Energia Elétrica", _
            "07", "Nota Fiscal de Serviço de Transporte", _
            "08", "Conhecimento de Transporte Rodoviário de Cargas", _
            "8B", "Conhecimento de Transporte de Cargas Avulso", _
            "09", "Conhecimento de Transporte Aquaviário de Cargas", _
            "10", "Conhecimento Aéreo", _
            "11", "Conhecimento de Transporte Ferroviário de Cargas", _
            "13", "Bilhete de Passagem Rodoviário", _
            "14", "Bilhete de Passagem Aquaviário", _
            "15", "Bilhete de Passagem e Nota de Bagagem", _
            "16", "Bilhete de Passagem Ferroviário", _
            "18", "Resumo de Movimento Diário", _
            "21", "Nota Fiscal de Serviço de Comunicação", _
            "22", "Nota Fiscal de Serviço de Telecomunicação", _
            "26", "Conhecimento de Transporte Multimodal de Cargas", _
            "27", "Nota Fiscal de Transporte Ferroviário de Cargas", _
            "28", "Nota Fiscal/Conta de Fornecimento de Gás Canalizado", _
            "29", "Nota Fiscal/Conta de Fornecimento de Água Canalizada", _
            "55", "Nota Fiscal Eletrônica (NF-e)", _
            "57", "Conhecimento de Transporte Eletrônico (CT-e)", _
            "59", "Cupom Fiscal Eletrônico (CF-e-SAT)", _
            "60", "Cupom Fiscal Eletrônico CF-e-ECF", _
            "62", "Nota Fiscal Fatura Eletrônica de Serviços de Comunicação (NFCom)", _
            "63", "Bilhete de Passagem Eletrônico (BP-e)", _
            "65", "Nota Fiscal Eletrônica ao Consumidor Final (NFC-e)", _
            "66", "Nota Fiscal de Energia Elétrica Eletrônica (NF3e)", _
            "67", "Conhecimento de Transporte Eletrônico para Outros Serviços (CT-e OS)")
    End Sub

    ''' <summary>G125 TIPO_MOV: kinds of movement of the CIAP goods.</summary>
    Public Sub CriaTabelaTipoMovimentacao(ByVal Combo As ComboBox)
        Preencher(Combo, Nothing, _
            "SI", "Saldo inicial de bens imobilizados", _
            "IM", "Imobilização de bem individual", _
            "IA", "Imobilização em andamento - componente", _
            "CI", "Conclusão de imobilização em andamento - bem resultante", _
            "MC", "Imobilização oriunda do ativo circulante", _
            "BA", "Baixa do bem - fim do período de apropriação", _
            "AT", "Alienação ou transferência", _
            "PE", "Perecimento, extravio ou deterioração", _
            "OT", "Outras saídas do imobilizado")
    End Sub

    ''' <summary>F120/F130 IDENT_BEM_IMOB: group of the fixed asset.</summary>
    Public Sub CriaTabelaIdentificacaoBensGrupo(ByVal Combo As ComboBox, ByVal Filtro As String)
        Preencher(Combo, Nothing, _
            "01", "Edificações e Benfeitorias em Imóveis Próprios", _
            "02", "Edificações e Benfeitorias em Imóveis de Terceiros", _
            "03", "Instalações", _
            "04", "Máquinas", _
            "05", "Equipamentos", _
            "06", "Veículos", _
            "99", "Outros")
    End Sub

    ''' <summary>IND_ORIG_CRED: origin of the credit.</summary>
    Public Sub CriaTabelaIndicadorOrigemCredito(ByVal Combo As ComboBox)
        CriaTabelaIndicadorOrigemCredito(Nothing, Combo, Nothing, "")
    End Sub

    ''' <summary>IND_ORIG_CRED for a grid column, a combo or a grid's editing combo: the first one
    ''' given is filled.</summary>
    Public Sub CriaTabelaIndicadorOrigemCredito(ByVal ComboGrid As DataGridViewComboBoxColumn, ByVal Combo As ComboBox, _
                                                ByVal ComboEdit As DataGridViewComboBoxEditingControl, ByVal Filtro As String)
        If Combo Is Nothing Then Combo = ComboEdit
        Preencher(Combo, ComboGrid, _
            "0", "Operação no Mercado Interno", _
            "1", "Operação de Importação")
    End Sub

    ''' <summary>F100 IND_OPER: kind of the operation.</summary>
    Public Sub CriaTabelaIndicadorTipoOperacao(ByVal Combo As ComboBox)
        Preencher(Combo, Nothing, _
            "0", "Operação Representativa de Aquisição, Custos, Despesa ou Encargos, Sujeita à Incidência de Crédito", _
            "1", "Operação Representativa de Receita Auferida Sujeita ao Pagamento da Contribuição", _
            "2", "Operação Representativa de Receita Auferida Não Sujeita ao Pagamento da Contribuição")
    End Sub

    ''' <summary>F120/F130 IND_UTIL_BEM_IMOB: use of the fixed asset.</summary>
    Public Sub CriaTabelaIndicadorUtilizacaoBensInc(ByVal Combo As ComboBox)
        Preencher(Combo, Nothing, _
            "1", "Produção de Bens Destinados a Venda", _
            "2", "Prestação de Serviços", _
            "3", "Locação a Terceiros", _
            "9", "Outros")
    End Sub

    ''' <summary>Binds code/description pairs to the grid column when one is given, else to the combo.</summary>
    Private Sub Preencher(ByVal Combo As ComboBox, ByVal ComboGrid As DataGridViewComboBoxColumn, ByVal ParamArray CodigoDescricao() As String)
        Dim Lista As New ComboItem
        For i As Integer = 0 To CodigoDescricao.Length - 1 Step 2
            Lista.add(CodigoDescricao(i) & " - " & CodigoDescricao(i + 1), CodigoDescricao(i))
        Next
        If ComboGrid IsNot Nothing Then
            Lista.BindComboBoxCell(ComboGrid)
        ElseIf Combo IsNot Nothing Then
            Lista.Bind(Combo)
        End If
    End Sub

    ''' <summary>
    ''' Coherence of the PIS fields of one operation; "" when they agree, else the message to
    ''' show. Natureza is "C" for acquisitions (credit CSTs 50 to 99) and "D" for revenue (CSTs 01
    ''' to 49 and 99). QuantidadeBase is not part of these checks.
    ''' </summary>
    Public Function ValidacaoCoerenciaPIS(ByVal Natureza As String, ByVal CST As String, ByVal Aliquota As String, ByVal QuantidadeBase As String, _
                                          ByVal NatRec As String, ByVal NatBcCred As String, ByVal CodCred As String) As String
        Return ValidacaoCoerencia("PIS", Natureza, CST, Aliquota, NatRec, NatBcCred, CodCred)
    End Function

    ''' <summary>The same checks as ValidacaoCoerenciaPIS, for the COFINS fields.</summary>
    Public Function ValidacaoCoerenciaCOFINS(ByVal Natureza As String, ByVal CST As String, ByVal Aliquota As String, ByVal QuantidadeBase As String, _
                                             ByVal NatRec As String, ByVal NatBcCred As String, ByVal CodCred As String) As String
        Return ValidacaoCoerencia("COFINS", Natureza, CST, Aliquota, NatRec, NatBcCred, CodCred)
    End Function

    Private Function ValidacaoCoerencia(ByVal Tributo As String, ByVal Natureza As String, ByVal CST As String, ByVal Aliquota As String, _
                                        ByVal NatRec As String, ByVal NatBcCred As String, ByVal CodCred As String) As String

        CST = If(CST, "").Trim
        NatRec = If(NatRec, "").Trim
        NatBcCred = If(NatBcCred, "").Trim
        CodCred = If(CodCred, "").Trim
        Dim ValorAliquota As Double = Val(If(Aliquota, "").Trim.Replace(".", "").Replace(",", "."))

        If CST.Length <> 2 OrElse Not IsNumeric(CST) Then
            Return "CST do " & Tributo & " Inválido"
        End If
        Dim NumCST As Integer = CInt(CST)

        If Natureza = "C" Then

            If Not ((NumCST >= 50 And NumCST <= 56) Or (NumCST >= 60 And NumCST <= 67) Or (NumCST >= 70 And NumCST <= 75) Or NumCST = 98 Or NumCST = 99) Then
                Return "CST do " & Tributo & " " & CST & " Não é de Operação de Entrada/Aquisição"
            End If

            ' CSTs 50 to 56 and 60 to 66 carry a credit: its base, its rate and its code, whose
            ' hundreds follow the CST (50/60 give 1xx, 51/61 give 2xx ... 56/66 give 7xx).
            If (NumCST >= 50 And NumCST <= 56) Or (NumCST >= 60 And NumCST <= 66) Then
                If NatBcCred.Length = 0 Then
                    Return "CST do " & Tributo & " " & CST & " Gera Crédito: Informe a Natureza da Base de Cálculo do Crédito"
                End If
                If ValorAliquota <= 0 Then
                    Return "CST do " & Tributo & " " & CST & " Gera Crédito: Alíquota do " & Tributo & " Deve Ser Maior que Zero"
                End If
                If CodCred.Length <> 3 OrElse Not IsNumeric(CodCred) Then
                    Return "CST do " & Tributo & " " & CST & " Gera Crédito: Informe o Código do Crédito"
                End If
                Dim GrupoEsperado As Integer = (NumCST Mod 10) + 1
                If CInt(CodCred.Substring(0, 1)) <> GrupoEsperado Then
                    Return "Código do Crédito " & CodCred & " Incompatível com o CST do " & Tributo & " " & CST & " (Esperado Grupo " & GrupoEsperado & "00)"
                End If
            End If

        Else

            If Not ((NumCST >= 1 And NumCST <= 9) Or NumCST = 49 Or NumCST = 99) Then
                Return "CST do " & Tributo & " " & CST & " Não é de Operação de Saída/Receita"
            End If

            If (NumCST = 1 Or NumCST = 2) And ValorAliquota <= 0 Then
                Return "CST do " & Tributo & " " & CST & " é Tributado: Alíquota do " & Tributo & " Deve Ser Maior que Zero"
            End If

            ' Revenue with zero rate, exempt, not levied or suspended: no rate, and the nature of
            ' the revenue is required.
            If NumCST >= 4 And NumCST <= 9 And NumCST <> 5 Then
                If ValorAliquota <> 0 Then
                    Return "CST do " & Tributo & " " & CST & " Não Tem Alíquota: Alíquota do " & Tributo & " Deve Ser Zero"
                End If
                If NatRec.Length = 0 Then
                    Return "CST do " & Tributo & " " & CST & ": Informe a Natureza da Receita"
                End If
            End If

        End If

        Return ""

    End Function

    ''' <summary>
    ''' Whether the PVA accepts the nature of the credit base (NAT_BC_CRED) for the item's CFOP,
    ''' by the EFD Contribuições table of CFOPs that give credit. A credit comes only from an
    ''' entry (CFOP 1xxx, 2xxx, 3xxx). Purchases for resale (01), inputs (02), services used as
    ''' inputs (03), electric energy (04) and returns of sales (12) each accept their own CFOPs,
    ''' whatever the first digit (state, interstate, abroad); the other natures accept any entry.
    ''' </summary>
    Public Function ValidaCFOPxNatBcCred(ByVal CFOP As String, ByVal NatBcCred As String) As Boolean

        CFOP = If(CFOP, "").Trim.Replace(".", "")
        NatBcCred = If(NatBcCred, "").Trim

        If CFOP.Length <> 4 OrElse Not IsNumeric(CFOP) Then Return False
        If Not (CFOP.StartsWith("1") Or CFOP.StartsWith("2") Or CFOP.StartsWith("3")) Then Return False

        Dim Final As String = CFOP.Substring(1)

        Select Case NatBcCred
            Case "01"
                Return Array.IndexOf(New String() {"102", "113", "117", "118", "121", "403", "652"}, Final) >= 0
            Case "02"
                Return Array.IndexOf(New String() {"101", "111", "116", "120", "122", "126", "128", "401", "407", "556", "651", "653"}, Final) >= 0
            Case "03"
                Return Array.IndexOf(New String() {"124", "125", "126", "933"}, Final) >= 0
            Case "04"
                Return Array.IndexOf(New String() {"252", "253", "254", "255", "256", "257"}, Final) >= 0
            Case "12"
                Return Array.IndexOf(New String() {"201", "202", "203", "204", "410", "411", "660", "661", "662"}, Final) >= 0
            Case Else
                Return NatBcCred.Length = 2 AndAlso IsNumeric(NatBcCred)
        End Select

    End Function

End Class
