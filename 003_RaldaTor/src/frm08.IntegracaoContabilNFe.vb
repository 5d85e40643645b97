' Exports one note, loaded through GeraNovaContabilizacaoNF, as fixed-width ASCII lines appended
' to five files: item lines, one totals line per group of items sharing a CFOP and ICMS rate, one
' counterparty (TRC) line, one line per installment and one line per product record. All the work
' runs in one method. GeraDadosContabilizacao loads GNC.RS and the DataItens, TotaisCFOP,
' TabFaturas and TabProdutos tables, and each TotaisCFOP row then drives a pass over the matching
' items, writing their lines and summing the group's totals line. Amounts are kept as formatted
' strings and re-parsed with Val after commas become periods, so numeric fields leave with a
' period as decimal separator. The item pass also rewrites DataItens rows and may replace the
' emitter CNPJ and blank the RS emitter fields, and the later counterparty and installment
' sections read that altered state.
Partial Public Class frm08
    Inherits Form

    ''' <summary>
    ''' The parameters name the five output files, identify the note for GeraNovaContabilizacaoNF
    ''' and pick its conversion rules. Every write uses AppendAllText, so each call adds to what the
    ''' files already hold, and the caller decides when they start empty; the early exit below
    ''' writes nothing at all. Values are built with Format masks such as 00000000000.00 (14
    ''' characters: 11 integer digits, a point, 2 decimals). Every field therefore has a fixed
    ''' width, and each later field's position depends on the width of all fields before it.
    ''' </summary>
    Private Sub NF_MontarPROSOFTNFE(ByVal ArquivoSaida As String, ByVal ArquivoSaidaItem As String, ByVal ConteudoArquivoCadProd As String, ByVal ArquivoSaidaTerceiros As String, ByVal ArquivoSaidaFaturas As String, ByVal CNPJCPFEmitente As String, ByVal Serie As String, ByVal Numero As String, ByVal NumeroNFE As String, ByVal ChaveAcessoNFE As String, ByVal NomeRegraConversaoICMS As String, ByVal NomeRegraConversaoIPI As String, ByVal NomeRegraConversaoPISCOFINS As String, ByVal RegraConversaoCadProdutos As String)
        Me.Cursor = Cursors.WaitCursor

        '****************************** Terceiros, Produtos e Faturas ******************************'

        Dim linha As String = ""
        Dim UsoNFEntrada As String = ""
        Dim CodIntegracao As String = ""
        Dim CodigoHistoricoPadrao As String = ""
        Dim ContabilzaDeclaraPISCOFINS As String = ""

        ' Only holds each item's CFOPOriginal during the early-exit check.
        Dim TabCodigoProduto As String
        Dim SequenciaFatura As Integer
        Dim CfopPrincipal As String
        Dim ChaveItemTotaisCFOP As String
        Dim Icms As String
        Dim ClasseFiscalEAN As String
        Dim AplicaContabilIPI As String
        Dim AplicaContabilPIS As String
        Dim OrigemMercadoria As String
        Dim CodigoCorresp As String
        Dim Retorno As String
        Dim aLinhas() As String

        'Valores do item'
        Dim ValorFreteItem As String = ""
        Dim ValorSeguroItem As String = ""
        Dim ValorOutrasItem As String = ""
        Dim ValorDescontoItem As String = ""
        Dim ValTotProd As String = ""
        Dim ValTot As String = ""

        'Totais do CFOP'
        Dim ValorFreteItemTotais As String = ""
        Dim ValorSeguroItemTotais As String = ""
        Dim ValorOutrasItemTotais As String = ""
        Dim ValorDescontoItemTotais As String = ""
        Dim ValorContabilTotais As String = ""
        Dim ValTotProdTotais As String = ""

        'Contabilização ICMS do item'
        Dim ValorBaseICMS As String = ""
        Dim ValorBaseIcmsSubs As String = ""
        Dim ValorICMS As String = ""
        Dim ValorIcmsSubs As String = ""
        Dim ValorIsentas As String = ""
        Dim ValorOutras As String = ""
        Dim AlqIcmsSubs As String = ""
        Dim AlqICMS As String = ""
        Dim AlqReducICMS As String = ""

        ' Counts runs of equal ICMS rate among a group's items, with AlqICMSAnterior holding the
        ' last rate seen; both are reset at the start of each group and decide which rate the
        ' totals line shows.
        Dim SequencialProduto As Integer = 0
        Dim AlqICMSAnterior As String = ""

        'Totais ICMS'
        Dim ValorBaseICMSTotais As String = ""
        Dim ValorBaseIcmsSubsTotais As String = ""
        Dim ValorICMSTotais As String = ""
        Dim ValorIcmsSubsTotais As String = ""
        Dim ValorIsentasTotais As String = ""
        Dim ValorOutrasTotais As String = ""

        'Contabilização IPI'
        Dim ValorIPI As String = ""
        Dim ValTotIPI As String = ""
        Dim ValorIsentasIPI As String = ""
        Dim ValorOutrasIPI As String = ""
        Dim ValorIPITotais As String = ""
        Dim ValTotIPITotais As String = ""
        Dim ValorIsentasIPITotais As String = ""
        Dim ValorOutrasIPITotais As String = ""
        ' Sums, per group, the IPI of items whose IPI code is booked as exempt or outras. It is
        ' reset only at group start, never per item, and is written on the totals line.
        Dim ValorIPIRateio As String = ""

        'Contabilização PIS e COFINS'
        Dim ValorBasePISCOFINS As String = ""
        Dim QtdePISCOFINS As String = ""
        Dim ALiqPIS As String = ""
        Dim AliqPISReais As String = ""
        Dim AliqCOFINS As String = ""
        Dim AliqCOFINSReais As String = ""
        Dim ValorPIS As String = ""
        Dim ValorCOFINS As String = ""
        Dim ValorBasePISCOFINSTotais As String = ""
        Dim QtdeTotaisPISCOFINS As String = ""
        Dim ValorPISTotais As String = ""
        Dim ValorCOFINSTotais As String = ""

        'Geradores de contabilizações nfentrada'
        Dim GNC As New GeraNovaContabilizacaoNF(My.Settings.ConnectionStringDB, CNPJCPFEmitente, Serie, Numero, NumeroNFE, ChaveAcessoNFE, "S", Identificacao, NomeRegraConversaoICMS, NomeRegraConversaoIPI, NomeRegraConversaoPISCOFINS, DefaulUsoNFEntrada, RegraConversaoCadProdutos)
        GNC.GeraDadosContabilizacao()
        '********************************************************************************

        If GNC.RS.TipoEntrada And (Not GNC.RS.CNPJCPFEmitente = Identificacao) Then
            For I As Integer = 0 To GNC.DataItens.Rows.Count - 1
                TabCodigoProduto = GNC.DataItens.Rows(I).Item("CFOPOriginal").ToString.Trim
                If Mid$(TabCodigoProduto, 1, 1) = "1" Or Mid$(TabCodigoProduto, 1, 1) = "2" Or Mid$(TabCodigoProduto, 1, 1) = "3" Then
                    Exit Sub
                End If
            Next
        End If

        ' Numbers the CFOP groups: with one group the counter goes -1 → 0, with several it runs 1,
        ' 2, 3 and so on. It is printed on the item and totals lines. After the loop its last
        ' value is reused on every installment line; with no groups at all it stays -1.
        SequenciaFatura = -1
        If GNC.TotaisCFOP.Rows.Count > 1 Then
            SequenciaFatura = 0
        End If

        ' One pass per TotaisCFOP row. The group totals are reset, the matching items are appended
        ' to ArquivoSaidaItem, and then one totals line is appended to ArquivoSaida.
        For j As Integer = 0 To GNC.TotaisCFOP.Rows.Count - 1
            SequenciaFatura = SequenciaFatura + 1

            CfopPrincipal = GNC.TotaisCFOP.Rows(j).Item("CFOPItem").ToString.Trim()
            Icms = GNC.TotaisCFOP.Rows(j).Item("ICMS").ToString.Trim()

            ' Totals start as zero strings in the mask they are kept in, because each sum
            ' re-parses the running string with Val and formats it again. The PIS/COFINS quantity
            ' uses three decimals.
            ValorFreteItemTotais = "00000000000.00"
            ValorSeguroItemTotais = "00000000000.00"
            ValorOutrasItemTotais = "00000000000.00"
            ValorDescontoItemTotais = "00000000000.00"
            ValorContabilTotais = "00000000000.00"
            ValTotProdTotais = "00000000000.00"
            ValorBaseICMSTotais = "00000000000.00"
            ValorBaseIcmsSubsTotais = "00000000000.00"
            ValorICMSTotais = "00000000000.00"
            ValorIcmsSubsTotais = "00000000000.00"
            ValorIsentasTotais = "00000000000.00"
            ValorOutrasTotais = "00000000000.00"
            ValorIPITotais = "00000000000.00"
            ValTotIPITotais = "00000000000.00"
            ValorIsentasIPITotais = "00000000000.00"
            ValorOutrasIPITotais = "00000000000.00"
            ValorIPIRateio = "00000000000.00"
            ValorBasePISCOFINSTotais = "00000000000.00"
            QtdeTotaisPISCOFINS = "0000000000.000"
            ValorPISTotais = "00000000000.00"
            ValorCOFINSTotais = "00000000000.00"
            SequencialProduto = 0
            AlqICMSAnterior = ""

            'Chave de totalização por CFOP e alíquota de ICMS'
            ChaveItemTotaisCFOP = CfopPrincipal & Format(Val(Icms.Replace(",", ".")), "00.00")

            ' Scans the whole item table for each group, so items are written group by group
            ' rather than in table order, and an item matching no group key is never written.
            For i As Integer = 0 To GNC.DataItens.Rows.Count - 1

                If Not (GNC.DataItens.Rows(i).Item("CFOPItem").ToString.Trim() + Format(Val(GNC.DataItens.Rows(i).Item("ICMS").ToString.Trim().Replace(",", ".")), "00.00") = ChaveItemTotaisCFOP) Then
                    Continue For
                End If

                OrigemMercadoria = GNC.DataItens.Rows(i).Item("OrigemMercadoria").ToString.Trim()
                ClasseFiscalEAN = GNC.DataItens.Rows(i).Item("Tributacao").ToString.Trim()
                AplicaContabilIPI = GNC.DataItens.Rows(i).Item("TributacaoIPI").ToString.Trim()
                AplicaContabilPIS = GNC.DataItens.Rows(i).Item("TributacaoPIS").ToString.Trim()

                ' Funcoes.MyRight gets the integration code with four zeros in front and a width
                ' of 4. The history code below is space-padded and cut to 3 characters, e.g. 12 →
                ' "12 ". Both are overwritten on every matching item, so the group's totals line
                ' carries the values of its last item.
                CodIntegracao = Funcoes.MyRight("0000" + GNC.DataItens.Rows(i).Item("CodContIntegracao").ToString.Trim(), 4)
                CodigoHistoricoPadrao = Mid$(GNC.DataItens.Rows(i).Item("CodContAux1").ToString.Trim() + Space(3), 1, 3)

                UsoNFEntrada = GNC.DataItens.Rows(i).Item("UsoNFEntrada").ToString.Trim()
                ' Val reads only a period as decimal separator, hence the comma swap before
                ' parsing; the Replace after Format turns a culture comma back into a period.
                ' Example: "5,50" → 5.5 → 00000000005.50.
                ValorFreteItem = Format(Val(GNC.DataItens.Rows(i).Item("ValorFreteItem").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorSeguroItem = Format(Val(GNC.DataItens.Rows(i).Item("ValorSeguroItem").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorOutrasItem = Format(Val(GNC.DataItens.Rows(i).Item("ValorOutrasItem").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorDescontoItem = Format(Val(GNC.DataItens.Rows(i).Item("DescontoItem").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                ' For a CFOP not starting with 3, ValTot is the item value net of discount and
                ' ValTotProd adds freight, insurance and other charges to it. Example: Valtot 100,
                ' discount 10, freight 5, insurance 2, other 3 → ValTot 00000000090.00 and
                ' ValTotProd 00000000100.00. An item whose CFOP starts with 3 takes the whole note
                ' total, RS.ValorTotal, as ValTotProd.
                If Not (Mid$(GNC.DataItens.Rows(i).Item("CFOPItem").ToString.Trim(), 1, 1) = "3") Then
                    ValTotProd = Format(Val(GNC.DataItens.Rows(i).Item("Valtot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValTotProd = Format(Val(ValTotProd.Trim().Replace(",", ".")) - Val(ValorDescontoItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValTot = ValTotProd
                    ValTotProd = Format(Val(ValTotProd.Trim().Replace(",", ".")) + Val(ValorFreteItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValTotProd = Format(Val(ValTotProd.Trim().Replace(",", ".")) + Val(ValorSeguroItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValTotProd = Format(Val(ValTotProd.Trim().Replace(",", ".")) + Val(ValorOutrasItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                Else
                    ValTotProd = Format(Val(GNC.RS.ValorTotal.ToString().Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                End If

                ' An item with no ICMS base gets ValTotProd written into its DataItens row. The
                ' CST branches below that read ValorBaseICMS then see this fallback, as does the
                ' CST 30 comparison.
                If Val(GNC.DataItens.Rows(i).Item("ValorBaseICMS").ToString.Trim().Replace(",", ".")) = 0 Then
                    GNC.DataItens.Rows(i).Item("ValorBaseICMS") = ValTotProd
                End If

                ' Running sums stay strings; an amount of 100 billion or more no longer fits the
                ' 11 integer digits, widens the field and moves every later column of the line.
                ValorFreteItemTotais = Format(Val(ValorFreteItemTotais.Trim().Replace(",", ".")) + Val(ValorFreteItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorSeguroItemTotais = Format(Val(ValorSeguroItemTotais.Trim().Replace(",", ".")) + Val(ValorSeguroItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorOutrasItemTotais = Format(Val(ValorOutrasItemTotais.Trim().Replace(",", ".")) + Val(ValorOutrasItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorDescontoItemTotais = Format(Val(ValorDescontoItemTotais.Trim().Replace(",", ".")) + Val(ValorDescontoItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                If Not (Mid$(GNC.DataItens.Rows(i).Item("CFOPItem").ToString.Trim(), 1, 1) = "3") Then
                    ' Adds the raw Valtot; discount and charges are applied further down. An
                    ' item whose CFOP starts with 3 sets the full invoice total, so the group holds
                    ' it once however many such items it has.
                    ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("Valtot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                Else
                    ValorContabilTotais = Format(Val(GNC.RS.ValorTotal.ToString().Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                End If

                ' Per-item ICMS values are reset before the CST branches, so a CST outside every
                ' branch books nothing as base, ICMS, isentas or outras.
                ValorBaseICMS = "00000000000.00"
                ValorICMS = "00000000000.00"
                ValorIsentas = "00000000000.00"
                ValorOutras = "00000000000.00"
                AlqIcmsSubs = "00.00"
                AlqICMS = "00.00"
                AlqReducICMS = "00.00"

                ' Read for every item before the CST test, so items whose branch does not set ST
                ' (00, 40, 50 and the like) still carry the item's own ST base and value into the
                ' line and the group totals.
                ValorBaseIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                'Contabilização ICMS'
                If ClasseFiscalEAN = "00" Or ClasseFiscalEAN = "20" Or ClasseFiscalEAN = "101" Then '101 cst do SN'
                    ValorBaseICMS = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    AlqICMS = Format(Val(GNC.DataItens.Rows(i).Item("ICMS").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                    AlqReducICMS = Format(Val(GNC.DataItens.Rows(i).Item("ReducaoBaseICMS").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                    ValorICMS = Format(Val(GNC.DataItens.Rows(i).Item("ValorICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                    ContabilzaDeclaraPISCOFINS = "T"

                ElseIf ClasseFiscalEAN = "10" Or ClasseFiscalEAN = "70" Or ClasseFiscalEAN = "201" Then
                    ' Taxed with substitution: the same fields as the taxed case, plus the ST
                    ' base, ST value and ST rate, with flag T.
                    ValorBaseICMS = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                    'Valor BC ICMS ST'
                    ValorBaseIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                    AlqICMS = Format(Val(GNC.DataItens.Rows(i).Item("ICMS").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                    AlqReducICMS = Format(Val(GNC.DataItens.Rows(i).Item("ReducaoBaseICMS").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                    ValorICMS = Format(Val(GNC.DataItens.Rows(i).Item("ValorICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                    AlqIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("IcmsSubs").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")

                    ContabilzaDeclaraPISCOFINS = "T"

                ElseIf ClasseFiscalEAN = "30" Then
                    'Valor BC ICMS ST'
                    ValorBaseIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ' When the row's base equals ValTotProd, for instance because the fallback
                    ' above copied it there, the ST value is subtracted from the row's base before
                    ' that base becomes the outras amount. Example: ValTotProd 100.00, no base on
                    ' the item, ST 8.00 → base set to 100.00, then 92, so ValorOutras is
                    ' 00000000092.00 and the flag is O.
                    If Val(GNC.DataItens.Rows(i).Item("ValorBaseICMS").ToString.Trim().Replace(",", ".")) = Val(ValTotProd.Trim().Replace(",", ".")) Then
                        GNC.DataItens.Rows(i).Item("ValorBaseICMS") = Val(GNC.DataItens.Rows(i).Item("ValorBaseICMS").ToString.Trim().Replace(",", ".")) - Val(GNC.DataItens.Rows(i).Item("ValorICMSSubs").ToString.Trim().Replace(",", "."))
                    Else
                        GNC.DataItens.Rows(i).Item("ValorBaseICMS") = GNC.DataItens.Rows(i).Item("ValorBaseICMS")
                    End If
                    ValorOutras = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                    AlqIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("IcmsSubs").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")

                    ContabilzaDeclaraPISCOFINS = "O"

                ElseIf ClasseFiscalEAN = "202" Then
                    'Valor BC ICMS ST'
                    ValorBaseIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ' CST 202 books the item base as outras with the ST data and flag T; CST 203,
                    ' next, books it as isentas and also carries the item's own ICMS value.
                    ValorOutras = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    AlqIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("IcmsSubs").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                    ContabilzaDeclaraPISCOFINS = "T"

                ElseIf ClasseFiscalEAN = "203" Then
                    'Valor BC ICMS ST'
                    ValorBaseIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorICMS = Format(Val(GNC.DataItens.Rows(i).Item("ValorICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("ValorICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIsentas = Format(Val(GNC.DataItens.Rows(i).Item("ValorBaseICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    AlqIcmsSubs = Format(Val(GNC.DataItens.Rows(i).Item("IcmsSubs").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                    ContabilzaDeclaraPISCOFINS = "T"

                ElseIf ClasseFiscalEAN = "40" Or ClasseFiscalEAN = "41" Or ClasseFiscalEAN = "102" Or ClasseFiscalEAN = "103" Or ClasseFiscalEAN = "400" Then
                    'Valor contábil isentas'
                    ValorIsentas = Format(Val(ValTotProd.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ContabilzaDeclaraPISCOFINS = "I"

                ElseIf ClasseFiscalEAN = "50" Or ClasseFiscalEAN = "51" Or ClasseFiscalEAN = "60" Or ClasseFiscalEAN = "90" _
                    Or ClasseFiscalEAN = "300" Or ClasseFiscalEAN = "500" Or ClasseFiscalEAN = "900" Then
                    'Valor contábil outras'
                    ValorOutras = Format(Val(ValTotProd.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ContabilzaDeclaraPISCOFINS = "O"
                End If

                ' A base reduction, or a CST 20 or 70 item whose ValTotProd exceeds its base, adds
                ' the untaxed difference to isentas. Example: ValTotProd 100.00, base 60.00,
                ' reduction 40 → isentas 00000000040.00. Only the 00/20/101 and 10/70/201 branches
                ' fill AlqReducICMS, so items with any other CST never get this addition.
                If Not (Val(AlqReducICMS.Replace(",", ".")) = 0) Or _
                    (((ClasseFiscalEAN = "20") Or (ClasseFiscalEAN = "70")) And Val(ValTotProd.Trim().Replace(",", ".")) > Val(ValorBaseICMS.Trim().Replace(",", "."))) Then
                    ValorIsentas = Format((Val(ValorIsentas.Trim().Replace(",", ".")) + _
                        Val(ValTotProd.Trim().Replace(",", ".")) - _
                        Val(ValorBaseICMS.Trim().Replace(",", "."))), "00000000000.00").Replace(",", ".")
                End If

                ValorBaseICMSTotais = Format(Val(ValorBaseICMSTotais.Trim().Replace(",", ".")) + Val(ValorBaseICMS.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorBaseIcmsSubsTotais = Format(Val(ValorBaseIcmsSubsTotais.Trim().Replace(",", ".")) + Val(ValorBaseIcmsSubs.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorICMSTotais = Format(Val(ValorICMSTotais.Trim().Replace(",", ".")) + Val(ValorICMS.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorIcmsSubsTotais = Format(Val(ValorIcmsSubsTotais.Trim().Replace(",", ".")) + Val(ValorIcmsSubs.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorIsentasTotais = Format(Val(ValorIsentasTotais.Trim().Replace(",", ".")) + Val(ValorIsentas.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorOutrasTotais = Format(Val(ValorOutrasTotais.Trim().Replace(",", ".")) + Val(ValorOutras.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                'Contabilização IPI'
                ValorIPI = "00000000000.00"
                ValTotIPI = "00000000000.00"
                ValorIsentasIPI = "00000000000.00"
                ValorOutrasIPI = "00000000000.00"

                ' A Simples Nacional emitter (EmitenteSNac = S) has its IPI code forced to 99. Its
                ' items then fall into the outras case below, and 99 is also the code printed on
                ' the item line.
                If GNC.RS.EmitenteSNac = "S" Then
                    AplicaContabilIPI = "99"
                End If

                ' Codes 00/50 and 01/51 book the IPI value, with the item's ValTot as the IPI
                ' base. Codes 02/52 and 03/53 book ValTot as exempt, and 04/54, 05/55, 49 and 99
                ' book it as outras; these six cases also add the item's IPI to ValorIPIRateio.
                ' Any other code leaves all four per-item IPI values at zero.
                If AplicaContabilIPI = "00" Or AplicaContabilIPI = "50" Then
                    ValorIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValTotIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValTot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ElseIf AplicaContabilIPI = "01" Or AplicaContabilIPI = "51" Then
                    ValorIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValTotIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValTot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ElseIf AplicaContabilIPI = "02" Or AplicaContabilIPI = "52" Then
                    ValorIsentasIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValTot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIPIRateio = Format(Val(ValorIPIRateio.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ElseIf AplicaContabilIPI = "03" Or AplicaContabilIPI = "53" Then
                    ValorIsentasIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValTot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIPIRateio = Format(Val(ValorIPIRateio.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ElseIf AplicaContabilIPI = "04" Or AplicaContabilIPI = "54" Then
                    ValorOutrasIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValTot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIPIRateio = Format(Val(ValorIPIRateio.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ElseIf AplicaContabilIPI = "05" Or AplicaContabilIPI = "55" Then
                    ValorOutrasIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValTot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIPIRateio = Format(Val(ValorIPIRateio.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ElseIf AplicaContabilIPI = "49" Or AplicaContabilIPI = "99" Then
                    ValorOutrasIPI = Format(Val(GNC.DataItens.Rows(i).Item("ValTot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    ValorIPIRateio = Format(Val(ValorIPIRateio.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                End If

                ValorIPITotais = Format(Val(ValorIPITotais.Trim().Replace(",", ".")) + Val(ValorIPI.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValTotIPITotais = Format(Val(ValTotIPITotais.Trim().Replace(",", ".")) + Val(ValTotIPI.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorIsentasIPITotais = Format(Val(ValorIsentasIPITotais.Trim().Replace(",", ".")) + Val(ValorIsentasIPI.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorOutrasIPITotais = Format(Val(ValorOutrasIPITotais.Trim().Replace(",", ".")) + Val(ValorOutrasIPI.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                'Contabilização PIS e COFINS'
                ValorBasePISCOFINS = "00000000000.00"
                QtdePISCOFINS = "0000000000.000"
                ALiqPIS = "000.0000"
                AliqPISReais = "000.0000"
                AliqCOFINS = "000.0000"
                AliqCOFINSReais = "000.0000"
                ValorPIS = "00000000000.00"
                ValorCOFINS = "00000000000.00"

                ' These CSTs compute PIS and COFINS. Code 03 only records the quantity, and any
                ' other code leaves base, rates and values at zero. The two reais rates are
                ' written on the line but stay 000.0000 throughout this method.
                If AplicaContabilPIS = "01" Or AplicaContabilPIS = "02" _
                    Or AplicaContabilPIS = "50" Or AplicaContabilPIS = "51" Or AplicaContabilPIS = "52" _
                    Or AplicaContabilPIS = "53" Or AplicaContabilPIS = "54" Or AplicaContabilPIS = "55" _
                    Or AplicaContabilPIS = "56" Or AplicaContabilPIS = "60" Or AplicaContabilPIS = "61" _
                    Or AplicaContabilPIS = "62" Or AplicaContabilPIS = "63" Or AplicaContabilPIS = "64" _
                    Or AplicaContabilPIS = "65" Or AplicaContabilPIS = "66" Or AplicaContabilPIS = "67" Then

                    ' For an item with origin other than 0 and use 4, the base is rebuilt from the
                    ' item's COFINS value and the form's default COFINS rate. Both taxes are then
                    ' recomputed at the default rates. Example: COFINS 7.60 at a default of 7.6 →
                    ' base 100.00; a PIS default of 1.65 → PIS 1.65 and COFINS 7.60.
                    If Not (OrigemMercadoria = "0") And _
                        UsoNFEntrada = "4" Then
                        ValorBasePISCOFINS = Format((Val(GNC.DataItens.Rows(i).Item("ValorCOFINS").ToString.Trim().Replace(",", ".")) / Val(AliqCOFINSDefault.Trim().Replace(",", "."))) * 100, "00000000000.00").Replace(",", ".")
                        ALiqPIS = Format(Val(AliqPISDefault.Trim().Replace(",", ".")), "000.0000").Replace(",", ".")
                        ValorPIS = Format((Val(ValorBasePISCOFINS.Trim().Replace(",", ".")) * Val(AliqPISDefault.Trim().Replace(",", ".")) / 100), "00000000000.00").Replace(",", ".")

                        AliqCOFINS = Format(Val(AliqCOFINSDefault.Trim().Replace(",", ".")), "000.0000").Replace(",", ".")
                        ValorCOFINS = Format((Val(ValorBasePISCOFINS.Trim().Replace(",", ".")) * Val(AliqCOFINSDefault.Trim().Replace(",", ".")) / 100), "00000000000.00").Replace(",", ".")

                    Else
                        ' Otherwise the base and rates come from the item, and the values are
                        ' recomputed as base × rate / 100 instead of being read from the row, e.g.
                        ' base 200.00 at 1.65 → PIS 00000000003.30.
                        ValorBasePISCOFINS = Format(Val(GNC.DataItens.Rows(i).Item("BaseCalculoPisCofins").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                        ALiqPIS = Format(Val(GNC.DataItens.Rows(i).Item("PIS").ToString.Trim().Replace(",", ".")), "000.0000").Replace(",", ".")
                        ValorPIS = Format((Val(ValorBasePISCOFINS.Trim().Replace(",", ".")) * Val(ALiqPIS.Trim().Replace(",", ".")) / 100), "00000000000.00").Replace(",", ".")

                        AliqCOFINS = Format(Val(GNC.DataItens.Rows(i).Item("COFINS").ToString.Trim().Replace(",", ".")), "000.0000").Replace(",", ".")
                        ValorCOFINS = Format((Val(ValorBasePISCOFINS.Trim().Replace(",", ".")) * Val(AliqCOFINS.Trim().Replace(",", ".")) / 100), "00000000000.00").Replace(",", ".")

                    End If

                ElseIf AplicaContabilPIS = "03" Or AplicaContabilPIS = "53" Then
                    ' Only code 03 gets here, since 53 already matched the list above; the
                    ' quantity fills the 3-decimal quantity field and the money fields stay zero.
                    QtdePISCOFINS = Format(Val(GNC.DataItens.Rows(i).Item("Qtde").ToString.Trim().Replace(",", ".")), "0000000000.000").Replace(",", ".")
                Else
                End If

                ValorBasePISCOFINSTotais = Format(Val(ValorBasePISCOFINSTotais.Trim().Replace(",", ".")) + Val(ValorBasePISCOFINS.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                QtdeTotaisPISCOFINS = Format(Val(QtdeTotaisPISCOFINS.Trim().Replace(",", ".")) + Val(QtdePISCOFINS.Trim().Replace(",", ".")), "0000000000.000").Replace(",", ".")
                ValorPISTotais = Format(Val(ValorPISTotais.Trim().Replace(",", ".")) + Val(ValorPIS.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                ValorCOFINSTotais = Format(Val(ValorCOFINSTotais.Trim().Replace(",", ".")) + Val(ValorCOFINS.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                ' Completes the accounting value started above for CFOPs not starting with 3.
                ' Normally it subtracts the discount and adds freight, insurance, other charges,
                ' ICMS ST and IPI: Valtot 100, discount 10, freight 5, insurance 2, other 3, ST 8,
                ' IPI 5 → the group gains 113.00. With origin other than 0 and use 4, origin 1
                ' adds the item's IPI, PIS, COFINS and ICMS plus the same discount and charges,
                ' and other origins add the ValTot column once more.
                If Not (Mid$(GNC.DataItens.Rows(i).Item("CFOPItem").ToString.Trim(), 1, 1) = "3") Then
                    If Not (OrigemMercadoria = "0") And _
                        UsoNFEntrada = "4" Then
                        If OrigemMercadoria = "1" Then
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorPIS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorCOFINS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorICMS").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) - Val(GNC.DataItens.Rows(i).Item("DescontoItem").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorFreteItem").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorSeguroItem").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorOutrasItem").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                        Else
                            ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValTot").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                        End If
                    Else
                        ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) - Val(ValorDescontoItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                        ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(ValorFreteItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                        ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(ValorSeguroItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                        ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(ValorOutrasItem.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                        ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(ValorIcmsSubs.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                        ValorContabilTotais = Format(Val(ValorContabilTotais.Trim().Replace(",", ".")) + Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                    End If
                End If

                ' The group's product total sums ValTot, the item value net of discount, without
                ' freight, insurance or other charges.
                ValTotProdTotais = Format(Val(ValTotProdTotais.Trim().Replace(",", ".")) + Val(ValTot.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                '*************************************************************

                If GNC.RS.TipoEntrada And (CNPJCPFEmitente = Identificacao) Then
                    CNPJCPFEmitente = GNC.RS.CnpjCpf
                    GNC.RS.RazaoSocialEmitente = ""
                    GNC.RS.EnderecoEmitente = ""
                    GNC.RS.NroEmitente = ""
                    GNC.RS.CEPEmitente = ""
                    GNC.RS.BairroEmitente = ""
                    GNC.RS.CidadeEmitente = ""
                    GNC.RS.UFEmitente = ""
                    GNC.RS.CodigoCidadeEmitente = ""
                End If

                ' Dots, slash and hyphen are stripped (the 1 passed to Replace is the start
                ' position, so every dot goes), and the digits get 14 zeros in front before
                ' Funcoes.MyRight takes a 14-wide field. Example: 12.345.678/0001-90 gives the
                ' digits 12345678000190.
                linha = Funcoes.MyRight("00000000000000" + Trim(Replace(Replace(Replace(CNPJCPFEmitente.ToString(), ".", "", 1), "/", ""), "-", "")), 14)
                '*************************************************************

                If GNC.RS.DataEntradaSaidaApuracao.ToString.Length <> 0 Then
                    linha = linha + Format(CType(GNC.RS.DataEntradaSaidaApuracao, Date), "yyyyMMdd")
                ElseIf GNC.RS.DataEntradaSaida.ToString.Length <> 0 And (IsDate(GNC.RS.DataEntradaSaida)) Then
                    linha = linha + Format(CType(GNC.RS.DataEntradaSaida, Date), "yyyyMMdd")
                Else
                    linha = linha + Format(CType(GNC.RS.DataEmissao, Date), "yyyyMMdd")
                End If

                linha = linha + Space(6)
                linha = linha + Space(3)
                ' The group sequence takes one character; from the tenth group on it takes two and
                ' moves every later field.
                linha = linha + Format(SequenciaFatura, "0")
                linha = linha + Space(2)
                ' Entry notes translate the product code through GNC.TrataProdutoConformeRegra,
                ' passing the effective code, the original code and the EAN; exit notes print the
                ' code as it is. Either way the field is padded or cut to 20 characters.
                If GNC.RS.TipoEntrada Then
                    CodigoCorresp = GNC.TrataProdutoConformeRegra(GNC.DataItens.Rows(i).Item("CodigoProdutoEfetivado").ToString.Trim, GNC.DataItens.Rows(i).Item("CodigoProduto").ToString.Trim, GNC.DataItens.Rows(i).Item("EAN").ToString.Trim)
                    linha = linha + Mid(CodigoCorresp + Space(20), 1, 20)
                Else
                    linha = linha + Mid(GNC.DataItens.Rows(i).Item("CodigoProduto").ToString.Trim + Space(20), 1, 20)
                End If
                linha = linha + Space(4)
                linha = linha + Mid(GNC.DataItens.Rows(i).Item("Unidade").ToString.Trim + Space(3), 1, 3)

                ' A two-character CST gets the origin digit in front to fill the 3-character
                ' field, e.g. origin 0 and CST 00 → 000, while a three-digit code such as 101 is
                ' written as it is. The ICMS branches above have already run on the value without
                ' the prefix.
                If ClasseFiscalEAN.Trim.Length = 2 Then
                    ClasseFiscalEAN = GNC.DataItens.Rows(i).Item("OrigemMercadoria").ToString.Trim + ClasseFiscalEAN
                End If

                linha = linha + Mid(ClasseFiscalEAN + Space(3), 1, 3)

                ' Quantity uses 3 decimals and unit value 4 decimals, both 14 characters wide,
                ' unlike the 2-decimal money fields around them.
                linha = linha + Format(Val(GNC.DataItens.Rows(i).Item("Qtde").ToString.Trim().Replace(",", ".")), "0000000000.000").Replace(",", ".")
                linha = linha + Format(Val(GNC.DataItens.Rows(i).Item("ValUni").ToString.Trim().Replace(",", ".")), "000000000.0000").Replace(",", ".")
                linha = linha + ValorDescontoItem
                linha = linha + Format(Val(ValTot.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

                linha = linha + Format(Val(GNC.DataItens.Rows(i).Item("IPI").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                linha = linha + ValorIPI
                linha = linha + ValorBaseICMS
                linha = linha + ValorBaseIcmsSubs

                linha = linha + Mid(GNC.DataItens.Rows(i).Item("Descricao").ToString.Trim + Space(80), 1, 80)
                linha = linha + "99"
                linha = linha + Mid(GNC.DataItens.Rows(i).Item("NCM").ToString.Trim + "0000000000", 1, 10) 'Curioso, mas é NCM'

                linha = linha + Space(2)
                linha = linha + Format(Val(GNC.DataItens.Rows(i).Item("ICMS").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                linha = linha + AlqReducICMS

                linha = linha + "00000000000.00"
                linha = linha + Format(Val(GNC.DataItens.Rows(i).Item("IPI").ToString.Trim().Replace(",", ".")), "00.00").Replace(",", ".")
                linha = linha + "00"
                linha = linha + "000"

                linha = linha + Space(30)
                ' The item number is the row's position in DataItens plus one, not its position
                ' within the group; the fourth row prints 004 even when it is the first item of
                ' its group.
                linha = linha + Format(i + 1, "000")
                linha = linha + "N"
                linha = linha + ValTotIPI
                linha = linha + "I"

                linha = linha + AlqICMS
                linha = linha + ValorICMS
                linha = linha + ContabilzaDeclaraPISCOFINS

                linha = linha + Format(Val(GNC.DataItens.Rows(i).Item("ValorICMSSubs").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
                linha = linha + Space(28)

                linha = linha + "00000000000.00"
                linha = linha + "00000000000.00"
                linha = linha + "00000000000.00"
                linha = linha + "000"
                linha = linha + "00"
                linha = linha + "00"
                linha = linha + Space(96)
                linha = linha + Space(18)
                linha = linha + Space(15)
                linha = linha + "00"
                linha = linha + "N"

                ' ICMS isentas and outras from the CST branches, then IPI isentas and outras from
                ' the IPI code.
                linha = linha + ValorIsentas
                linha = linha + ValorOutras
                linha = linha + ValorIsentasIPI
                linha = linha + ValorOutrasIPI

                linha = linha + "0000"
                linha = linha + (GNC.RS.Serie + Space(3)).Substring(0, 3)
                linha = linha + Space(2)
                ' The NF-e number is used when it is non-blank, else the note number, with zeros
                ' in front before Funcoes.MyRight takes a 10-wide field.
                linha = linha + Funcoes.MyRight("0000000000" & IIf(Not (GNC.RS.NumeroNFE.Trim().Length = 0), GNC.RS.NumeroNFE.Trim(), GNC.RS.Numero.Trim()), 10)
                linha = linha + ValorOutrasItem

                ' The emitter IE and UF are used when non-blank, else the RS IE and UF; the IE
                ' field is 18 characters and the UF field 2.
                If Not (GNC.RS.IEEmitente.Trim().Length = 0) Then
                    linha = linha + Mid(GNC.RS.IEEmitente + Space(18), 1, 18)
                Else
                    linha = linha + Mid(GNC.RS.IE + Space(18), 1, 18)
                End If

                'UF'
                If Not (GNC.RS.UFEmitente.Trim().Length = 0) Then
                    linha = linha + Mid(GNC.RS.UFEmitente + Space(18), 1, 2)
                Else
                    linha = linha + Mid(GNC.RS.UF + Space(18), 1, 2)
                End If

                ' The IPI code (99 for Simples Nacional emitters) is followed by the PIS code
                ' twice, because only TributacaoPIS is read. None of the three is padded, so a
                ' code of any other length than two moves later fields.
                linha = linha + AplicaContabilIPI
                linha = linha + AplicaContabilPIS
                linha = linha + AplicaContabilPIS

                linha = linha + Space(21)
                linha = linha + "0000000000000000"

                linha = linha + Space(8)
                linha = linha + Space(8)
                linha = linha + "00000000000.00"
                linha = linha + Space(1)

                linha = linha + Space(126)

                linha = linha + Space(2)
                linha = linha + Space(6)
                linha = linha + Space(5)
                linha = linha + Space(1)

                linha = linha + Space(1)
                linha = linha + "00000000000.00"
                linha = linha + Space(4)
                linha = linha + Space(1)
                linha = linha + Space(4)

                linha = linha + Space(1)
                linha = linha + Space(17)
                linha = linha + "00000000000.00"
                linha = linha + Space(3)
                linha = linha + Space(1)

                linha = linha + Space(1)
                linha = linha + Space(7)
                linha = linha + Space(4)
                linha = linha + "000000000.000000"

                linha = linha + Space(1)
                linha = linha + Space(10)

                linha = linha + AlqIcmsSubs

                linha = linha + Space(6)
                linha = linha + Space(3)
                linha = linha + Space(6)

                linha = linha + ValorFreteItem
                linha = linha + ValorSeguroItem

                linha = linha + Space(1)
                linha = linha + Space(1)
                linha = linha + Space(1)
                linha = linha + Space(1)
                linha = linha + Space(2)
                linha = linha + Space(2)
                linha = linha + Space(4)
                linha = linha + Space(4)
                linha = linha + Space(2)
                linha = linha + Space(2)

                linha = linha + Space(60)
                linha = linha + Space(60)
                linha = linha + Space(60)
                linha = linha + Space(1)

                ' Maps the PIS code to 01 for 50–56, 02 for 60–67 and 00 otherwise. The comparison
                ' is between strings, which orders two-digit codes the same way as numbers, e.g.
                ' 53 → 01 and 01 → 00.
                linha = linha & IIf(AplicaContabilPIS >= "50" And AplicaContabilPIS <= "56", "01", IIf(AplicaContabilPIS >= "60" And AplicaContabilPIS <= "67", "02", "00"))

                linha = linha + "01"
                linha = linha + "0"
                ' The same base fills two consecutive fields. After it come the PIS and COFINS
                ' rates, the quantity, the two zero reais rates and the PIS and COFINS values.
                linha = linha + ValorBasePISCOFINS
                linha = linha + ValorBasePISCOFINS
                linha = linha + ALiqPIS
                linha = linha + AliqCOFINS
                linha = linha + QtdePISCOFINS
                linha = linha + AliqPISReais
                linha = linha + AliqCOFINSReais
                linha = linha + ValorPIS
                linha = linha + ValorCOFINS

                linha = linha + "00000000000.00"
                linha = linha + "00000000000.00"
                linha = linha + Space(20)

                linha = linha + Space(12)
                linha = linha + Space(2)
                linha = linha + Space(2)
                linha = linha + Space(14)

                linha = linha + Space(3)
                linha = linha + Space(3)
                linha = linha + Space(3)
                linha = linha + Space(2)
                linha = linha + Space(3)
                linha = linha + Space(4)
                linha = linha + Space(1)

                linha = linha + Space(14)
                linha = linha + Space(7)
                linha = linha + Space(14)

                linha = linha + Space(36)
                linha = linha + Space(12)
                linha = linha + Space(8)
                linha = linha + Space(8)
                linha = linha + Space(8)
                linha = linha + Space(16)
                linha = linha + Space(8)
                linha = linha + Space(8)

                linha = linha + Space(5)
                linha = linha + Space(8)

                linha = linha + Space(16)
                linha = linha + Space(16)
                linha = linha + Space(16)

                ' For IPI code 03/53 the item's IPI is repeated in a 12-character mask with 9
                ' integer digits, two characters shorter than the other money fields; other codes
                ' print twelve zero characters.
                If AplicaContabilIPI = "03" Or AplicaContabilIPI = "53" Then
                    linha = linha + Format(Val(GNC.DataItens.Rows(i).Item("ValorIPI").ToString.Trim().Replace(",", ".")), "000000000.00").Replace(",", ".")
                Else
                    linha = linha + "000000000.00"
                End If

                linha = linha + Space(3)
                linha = linha + Space(7)

                '*******************************
                'Gera a linha'
                System.IO.File.AppendAllText(ArquivoSaidaItem, linha + vbNewLine, System.Text.Encoding.ASCII)
                '*******************************

                'Conta as alíquotas de ICMS distintas do CFOP'
                If Not AlqICMS = AlqICMSAnterior Then
                    ' Counts runs of equal rate in item order, not distinct rates: rates 18, 00,
                    ' 18 give 3. Every item in a group has the same rate in the ICMS column, so
                    ' AlqICMS only changes when a CST leaves it at 00.00.
                    SequencialProduto = SequencialProduto + 1
                    AlqICMSAnterior = AlqICMS
                End If
            Next i

            'Geração da linha dos totais'
            linha = Space(4)

            ' The totals line opens with 4 blanks, then the same 14-digit CNPJ as the item lines,
            ' including any swap made during the item loop.
            linha = linha + Funcoes.MyRight("00000000000000" + Trim(Replace(Replace(Replace(CNPJCPFEmitente.ToString(), ".", "", 1), "/", ""), "-", "")), 14)

            If GNC.RS.DataEntradaSaidaApuracao.ToString.Length <> 0 Then
                linha = linha + Format(CType(GNC.RS.DataEntradaSaidaApuracao, Date), "ddMMyy")
            ElseIf GNC.RS.DataEntradaSaida.ToString.Length <> 0 And (IsDate(GNC.RS.DataEntradaSaida.ToString)) Then
                linha = linha + Format(CType(GNC.RS.DataEntradaSaida, Date), "ddMMyy")
            Else
                linha = linha + Format(CType(GNC.RS.DataEmissao, Date), "ddMMyy")
            End If

            ' The apuração/entry/emission date chosen above is followed by the emission date
            ' itself, both as ddMMyy.
            linha = linha + Format(CType(GNC.RS.DataEmissao, Date), "ddMMyy")
            linha = linha + Space(6)
            linha = linha + Space(3)
            linha = linha + Space(3)
            linha = linha + Format(SequenciaFatura, "0")
            linha = linha + "00000"

            ' Only the first 3 characters of the CFOP go here; the full CFOP is written again
            ' further on.
            linha = linha + Mid(CfopPrincipal, 1, 3)

            linha = linha + ValTotProdTotais
            linha = linha + ValorBaseICMSTotais
            linha = linha + ValorICMSTotais
            linha = linha + ValorIsentasTotais
            linha = linha + ValorOutrasTotais
            linha = linha + ValorIPIRateio

            ' With a single rate run, the last item's AlqICMS is printed (00.00 when each item's
            ' CST leaves the rate unset); with several runs, the group's rate from TotaisCFOP is
            ' printed. Example: CST 00 items at 18 mixed with CST 40 items → 2 runs → 18.00.
            If SequencialProduto = 1 Then
                linha = linha + Format(Val(AlqICMS.ToString.Replace(",", ".")), "00.00").Replace(",", ".")
            Else
                linha = linha + Format(Val(Icms.ToString.Replace(",", ".")), "00.00").Replace(",", ".")
            End If

            linha = linha + Format(Val(ValTotIPITotais.ToString.Replace(",", ".")), "00000000000.00").Replace(",", ".")

            linha = linha + ValorIPITotais
            linha = linha + "00000000000.00"
            linha = linha + ValorIsentasIPITotais
            linha = linha + ValorOutrasIPITotais
            ' The accounting value built from Valtot plus the per-item adjustments made after the
            ' PIS/COFINS step.
            linha = linha + ValorContabilTotais

            ' The payment indicator is copied when it is 0 or 1; any other value, blank included,
            ' prints 9.
            If GNC.RS.IndicadorPagto = "0" Then
                linha = linha + "0"
            ElseIf GNC.RS.IndicadorPagto = "1" Then
                linha = linha + "1"
            Else
                linha = linha + "9"
            End If

            linha = linha + Space(2)

            ' History code and, further on, integration code both come from the group's last
            ' matching item.
            linha = linha + CodigoHistoricoPadrao

            linha = linha + "000000000.00"
            linha = linha + "000000000.00"
            linha = linha + "000000000.00"
            linha = linha + "000000000.00"

            ' The contributor's observation, trimmed and then padded or cut to 100 characters.
            linha = linha + Mid(GNC.RS.ObsContribuinte.Trim() + Space(100), 1, 100)

            linha = linha + Space(20)
            linha = linha + Space(20)
            linha = linha + Space(20)
            linha = linha + Space(20)
            linha = linha + Space(20)
            linha = linha + Space(20)
            linha = linha + Space(18)
            linha = linha + Space(2)

            linha = linha + "1"
            linha = linha + Space(104)

            linha = linha + CfopPrincipal
            ' The city code gets ten zeros in front before Funcoes.MyRight takes a 10-wide field.
            linha = linha + Funcoes.MyRight("0000000000" + GNC.RS.CodigoCidade, 10)

            linha = linha + Space(34)
            linha = linha + Space(34)
            linha = linha + Space(62)

            linha = linha + "N"
            linha = linha + CodIntegracao
            linha = linha + "00"

            linha = linha + ValorBaseIcmsSubsTotais
            linha = linha + ValorIcmsSubsTotais

            linha = linha + Space(6)
            linha = linha + "0"

            linha = linha + Space(6)
            linha = linha + "00000000000.00"
            linha = linha + "00000000000.00"

            linha = linha + "00000000000.00"

            'Modelo da NF'
            If cmbModelo.Text = "NFe" Then
                ' The model follows the form's cmbModelo text rather than the note: exactly NFe
                ' prints NF-E, anything else prints NF, both padded to 5. Because it reads a form
                ' control, the method depends on the form's state when it is called.
                linha = linha + Mid("NF-E" + Space(5), 1, 5)
            Else
                linha = linha + Mid("NF" + Space(5), 1, 5)
            End If

            linha = linha + "0"
            linha = linha + (GNC.RS.Serie + Space(3)).Substring(0, 3)
            linha = linha + Space(2)
            linha = linha + Funcoes.MyRight("0000000000" & IIf(Not (GNC.RS.NumeroNFE.Trim().Length = 0), GNC.RS.NumeroNFE.Trim(), GNC.RS.Numero.Trim()), 10)

            linha = linha + "0000000000"
            linha = linha + "0000000000"
            linha = linha + "00000"
            linha = linha + "000"
            linha = linha + "00:00:00"
            linha = linha + "00:00:00"

            linha = linha + "00000000000.00"
            linha = linha + "00000000000.00"
            linha = linha + "000.0000"
            linha = linha + "00000000000.00"

            'Chave nota'
            linha = linha + Mid(ChaveAcessoNFE + Space(44), 1, 44)

            ' The access key before this point is padded or cut to 44 characters and is all blanks
            ' when the key is empty.
            linha = linha + "00"
            linha = linha + Space(40)

            linha = linha + Space(30)

            linha = linha + Space(1)
            linha = linha + Space(1)
            linha = linha + Space(3)
            linha = linha + Space(3)
            linha = linha + Space(2)
            linha = linha + Space(2)
            linha = linha + "0000"
            linha = linha + Space(20)
            linha = linha + Space(1)
            linha = linha + "00000000000.00"

            '*************************************************************
            System.IO.File.AppendAllText(ArquivoSaida, linha + vbNewLine, System.Text.Encoding.ASCII)
        Next

        '****************************** Terceiros ******************************'

        linha = "TRC"
        ' Only one counterparty line is written per call, after all groups. It reads
        ' CNPJCPFEmitente and the RS emitter fields as the item loop left them.
        linha = linha + Space(5)
        linha = linha + Space(2)

        ' The 14-character test runs on the trimmed value before punctuation is stripped. A
        ' digits-only CNPJ therefore gets type 0 and a zero-padded field, while anything else, a
        ' CPF or a CNPJ still carrying its 18 punctuated characters, gets type 1 and a
        ' left-aligned, space-padded field.
        If CNPJCPFEmitente.Trim().Length = 14 Then
            linha = linha + "0"
        Else
            linha = linha + "1"
        End If

        If CNPJCPFEmitente.Trim().Length = 14 Then
            linha = linha + Funcoes.MyRight("00000000000000" + Trim(Replace(Replace(Replace(CNPJCPFEmitente.Trim(), ".", "", 1), "/", ""), "-", "")), 14)
        Else
            linha = linha + Mid(Trim(Replace(Replace(Replace(CNPJCPFEmitente.Trim(), ".", "", 1), "/", ""), "-", "")) + Space(14), 1, 14) 'campo alfanumerico'
        End If

        ' Each counterparty field takes the emitter value when it is non-blank, else the matching
        ' non-emitter RS field; the self-issued branch in the item loop relies on this by blanking
        ' the emitter fields.
        If Not (GNC.RS.RazaoSocialEmitente.Trim().Length = 0) Then
            linha = linha + (GNC.RS.RazaoSocialEmitente.Trim() + Space(60)).Substring(0, 60)
        Else
            linha = linha + (GNC.RS.RazaoSocial.Trim() + Space(60)).Substring(0, 60)
        End If

        linha = linha + Space(20)

        If Not (GNC.RS.EnderecoEmitente.Trim().Length = 0) Then
            ' Only the first word of the address goes into the 10-character field, e.g. "Rua das
            ' Flores 10" → "Rua". An empty address splits into one empty word, which gives 10
            ' blanks.
            aLinhas = GNC.RS.EnderecoEmitente.Trim().Split(" "c)
        Else
            aLinhas = GNC.RS.Endereco.Trim().Split(" "c)
        End If

        linha = linha + Mid(aLinhas(0).Trim() + Space(10), 1, 10)

        If Not (GNC.RS.EnderecoEmitente.Trim().Length = 0) Then
            linha = linha + (GNC.RS.EnderecoEmitente.Trim() + Space(60)).Substring(0, 60)
        Else
            linha = linha + (GNC.RS.Endereco.Trim() + Space(60)).Substring(0, 60)
        End If

        If Not (GNC.RS.NroEmitente.Trim().Length = 0) Then
            linha = linha + (GNC.RS.NroEmitente.Trim() + Space(10)).Substring(0, 10)
        Else
            linha = linha + (GNC.RS.Nro.Trim() + Space(10)).Substring(0, 10)
        End If

        linha = linha + Space(20)
        If Not (GNC.RS.CEPEmitente.Trim().Length = 0) Then
            ' The CEP is expected as 8 digits and gets a hyphen after the fifth: 12345678 →
            ' 12345-678. A shorter value is space-padded around the hyphen.
            linha = linha + Mid(GNC.RS.CEPEmitente.Trim() + Space(9), 1, 5) + "-" + Mid(GNC.RS.CEPEmitente.Trim() + Space(9), 6, 3)
        Else
            linha = linha + Mid(GNC.RS.CEP.Trim() + Space(9), 1, 5) + "-" + Mid(GNC.RS.CEP.Trim() + Space(9), 6, 3)
        End If

        If Not (GNC.RS.BairroEmitente.Trim().Length = 0) Then
            linha = linha + (GNC.RS.BairroEmitente.Trim() + Space(30)).Substring(0, 30)
        Else
            linha = linha + (GNC.RS.Bairro.Trim() + Space(30)).Substring(0, 30)
        End If

        If Not (GNC.RS.CidadeEmitente.Trim().Length = 0) Then
            linha = linha + (GNC.RS.CidadeEmitente.Trim() + Space(30)).Substring(0, 30)
        Else
            linha = linha + (GNC.RS.Cidade.Trim() + Space(30)).Substring(0, 30)
        End If

        If Not (GNC.RS.UFEmitente.Trim().Length = 0) Then
            linha = linha + (GNC.RS.UFEmitente.Trim() + Space(2)).Substring(0, 2)
        Else
            linha = linha + (GNC.RS.UF.Trim() + Space(2)).Substring(0, 2)
        End If

        ' The run date of the export, not a date taken from the note.
        linha = linha + Format(Now, "yyyyMMdd")
        linha = linha + Space(5)
        linha = linha + Space(10)
        linha = linha + Space(5)
        linha = linha + Space(10)
        linha = linha + Space(50)
        linha = linha + Space(60)
        linha = linha + (GNC.RS.IEEmitente.Trim() + Space(20)).Substring(0, 20)
        linha = linha + Mid("0000000" + Space(20), 1, 20)
        linha = linha + Space(10)
        ' A 14-character RS.CnpjCpf prints 18 blanks here; any other length prints 18 zeros.
        If GNC.RS.CnpjCpf.Trim().Length = 14 Then
            linha = linha + Space(18)
        Else
            linha = linha + "000000000000000000"
        End If

        linha = linha + Space(5)
        linha = linha + Space(2)
        linha = linha + Space(8)
        linha = linha + Space(1)

        linha = linha + (GNC.RS.CodigoPais + Space(4)).Substring(0, 4)

        If Not (GNC.RS.CodigoCidadeEmitente.Trim().Length = 0) Then
            ' Drops the first two characters of the city code and keeps the next five, e.g.
            ' 3550308 → 50308.
            linha = linha + Mid(GNC.RS.CodigoCidadeEmitente.Trim(), 3, 5)
        Else
            linha = linha + Mid(GNC.RS.CodigoCidade.Trim(), 3, 5)
        End If

        linha = linha + Space(86)
        linha = linha + Space(10)
        linha = linha + Space(10)
        linha = linha + "S"

        '*******************************
        'Gera a linha'
        System.IO.File.AppendAllText(ArquivoSaidaTerceiros, linha + vbNewLine, System.Text.Encoding.ASCII)
        '*******************************

        '****************************** Faturas ******************************'

        For j As Integer = 0 To GNC.TabFaturas.Rows.Count - 1
            ' One line per TabFaturas row. The CNPJ, UF and IE come from the RS emitter fields,
            ' not the CNPJCPFEmitente parameter, so the swap made in the item loop does not reach
            ' these lines, while a UF blanked there does.
            linha = "0"
            ' 1 for an entry note, 2 otherwise.
            linha = linha & IIf(GNC.RS.TipoEntrada, "1", "2")
            linha = linha + Funcoes.MyRight("00000000000000" + Trim(Replace(Replace(Replace(GNC.RS.CNPJCPFEmitente.Trim(), ".", "", 1), "/", ""), "-", "")), 14)
            linha = linha + (GNC.RS.UFEmitente.Trim() + Space(2)).Substring(0, 2)
            linha = linha + (GNC.RS.IEEmitente.Trim() + Space(20)).Substring(0, 20)
            linha = linha + (GNC.RS.Serie + Space(6)).Substring(0, 6)
            linha = linha + Space(6)
            linha = linha + Funcoes.MyRight("0000000000" & IIf(Not (GNC.RS.NumeroNFE.Trim().Length = 0), GNC.RS.NumeroNFE.Trim(), GNC.RS.Numero.Trim()), 10)
            ' The last group sequence from the CFOP loop: 0 for a single group, the group count
            ' for several, and -1 (printed -001) when there were none.
            linha = linha + Format(SequenciaFatura, "000")
            If Not (GNC.RS.DataEntradaSaidaApuracao.ToString.Length = 0) Then
                linha = linha + Format(CType(GNC.RS.DataEntradaSaidaApuracao, Date), "ddMMyyyy")
            ElseIf Not (GNC.RS.DataEntradaSaida.ToString.Length = 0) And (IsDate(GNC.RS.DataEntradaSaida.ToString)) Then
                linha = linha + Format(CType(GNC.RS.DataEntradaSaida, Date), "ddMMyyyy")
            Else
                linha = linha + Format(CType(GNC.RS.DataEmissao, Date), "ddMMyyyy")
            End If

            linha = linha + Mid(GNC.TabFaturas.Rows(j).Item("Numero").ToString.Trim() + Space(20), 1, 20)
            ' Due date and amount each appear twice on the line. The due date string is turned
            ' into a Date by CType, which parses it by the current culture.
            linha = linha + Format(CType(GNC.TabFaturas.Rows(j).Item("Vencimento").ToString.Trim(), Date), "ddMMyyyy")
            linha = linha + Format(Val(GNC.TabFaturas.Rows(j).Item("Valor").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")

            linha = linha + "00000000000.00"
            linha = linha + "00000000000.00"
            linha = linha + "00000000000.00"
            linha = linha + "00000000000.00"
            linha = linha + Format(Val(GNC.TabFaturas.Rows(j).Item("Valor").ToString.Trim().Replace(",", ".")), "00000000000.00").Replace(",", ".")
            linha = linha + Format(CType(GNC.TabFaturas.Rows(j).Item("Vencimento").ToString.Trim(), Date), "ddMMyyyy")
            linha = linha + Space(11)
            linha = linha + Space(8)
            linha = linha + Space(8)

            linha = linha + "00000000000.00"
            linha = linha + Space(11)
            linha = linha + "00000000000.00"
            linha = linha + Space(11)
            linha = linha + "00000000000.00"
            linha = linha + Space(11)
            linha = linha + "000.00"
            linha = linha + "S"
            linha = linha + "00000000000.00"

            ' Only the first installment ends with 2; every other installment ends with a blank.
            If j = 0 Then
                linha = linha + "2"
            Else
                linha = linha + Space(1)
            End If

            System.IO.File.AppendAllText(ArquivoSaidaFaturas, linha + vbNewLine, System.Text.Encoding.ASCII)

        Next

        'Arquivo de produtos'
        For j As Integer = 0 To GNC.TabProdutos.Rows.Count - 1
            ' One record line per TabProdutos row: code 20, description 80, unit 3 and NCM 10
            ' characters. NCM is space-padded here, whereas the item line pads it with zeros.
            linha = (GNC.TabProdutos.Rows(j).Item("Produto").ToString.Trim() + Space(20)).Substring(0, 20)
            linha = linha + (GNC.TabProdutos.Rows(j).Item("Descricao").ToString.Trim() + Space(80)).Substring(0, 80)
            linha = linha + "00"
            linha = linha + (GNC.TabProdutos.Rows(j).Item("Unidade").ToString.Trim() + Space(3)).Substring(0, 3)
            linha = linha + (GNC.TabProdutos.Rows(j).Item("NCM").ToString.Trim() + Space(10)).Substring(0, 10)
            linha = linha + Space(2)
            linha = linha + "00.00"
            linha = linha + "00.00"
            linha = linha + "00000000000.00"
            linha = linha + "00.00"
            linha = linha + "00"
            linha = linha + Space(3)
            linha = linha + "11"
            linha = linha + "0000000000.000"
            linha = linha + Space(14)
            linha = linha + Space(7)
            linha = linha + Space(1)
            linha = linha + Space(5)
            linha = linha + "N"
            linha = linha + "T" + Space(3)
            linha = linha + Space(2)
            linha = linha + Space(3)
            linha = linha + Space(5)
            linha = linha + Space(7)
            linha = linha + Space(3)
            linha = linha + Space(4)
            linha = linha + Space(3)
            linha = linha + Space(5)
            linha = linha + Space(5)
            linha = linha + Space(2)
            linha = linha + Space(2)
            linha = linha + "700" + Space(3)
            linha = linha + Space(30)
            linha = linha + Space(30)
            linha = linha + Space(4)
            linha = linha + Space(4)
            linha = linha + Space(5)
            linha = linha + Space(8)
            linha = linha + "N"
            ' Retorno starts as 99 and becomes two blanks when UsoNFEntrada is any of 1 to 6; a
            ' blank or any other value keeps 99.
            Retorno = "99"
            If GNC.TabProdutos.Rows(j).Item("UsoNFEntrada").ToString.Trim() = "1" Then
                Retorno = Space(2)
            ElseIf GNC.TabProdutos.Rows(j).Item("UsoNFEntrada").ToString.Trim() = "2" Then
                Retorno = Space(2)
            ElseIf GNC.TabProdutos.Rows(j).Item("UsoNFEntrada").ToString.Trim() = "3" Then
                Retorno = Space(2)
            ElseIf GNC.TabProdutos.Rows(j).Item("UsoNFEntrada").ToString.Trim() = "4" Then
                Retorno = Space(2)
            ElseIf GNC.TabProdutos.Rows(j).Item("UsoNFEntrada").ToString.Trim() = "5" Then
                Retorno = Space(2)
            ElseIf GNC.TabProdutos.Rows(j).Item("UsoNFEntrada").ToString.Trim() = "6" Then
                Retorno = Space(2)
            End If

            linha = linha + Retorno
            linha = linha + Space(6)
            linha = linha + Space(5)
            linha = linha + Space(1)
            linha = linha + Space(1)
            linha = linha + Space(14)
            linha = linha + Space(4)
            linha = linha + Space(1)
            linha = linha + Space(4)
            linha = linha + "0"
            linha = linha + Space(17)
            linha = linha + Space(14)
            linha = linha + Space(4)
            linha = linha + "0"
            linha = linha + Space(1)
            linha = linha + Space(10)

            linha = linha + Space(60)
            linha = linha + Space(1)
            linha = linha + Space(1)
            linha = linha + Space(1)
            linha = linha + Space(1)
            linha = linha + Space(2)
            linha = linha + Space(2)
            linha = linha + Space(4)
            linha = linha + Space(4)
            linha = linha + Space(2)
            linha = linha + Space(2)
            linha = linha + Space(60)
            linha = linha + Space(60)
            linha = linha + Space(60)

            ' Appended in ASCII like the other files; characters outside ASCII become "?", one
            ' byte each, so the line keeps its length.
            System.IO.File.AppendAllText(ConteudoArquivoCadProd, linha + vbNewLine, System.Text.Encoding.ASCII)
        Next

    End Sub

End Class
