' Prints sets of output document rows as fixed-column text lines and keeps the totals shown in the
' summary blocks. Each written line goes through NovaLinha, MontaLinha and GravaLinha, then raises
' ContadorDeLinhas. RegistroDeSaidas_ConferenciaDasLinhas is then called, and when the page is
' full it prints a subtotal block and a new header. The class fields hold shared running sums.
' COL01–COL05 are the current page subtotals and COL06–COL10 are the totals across pages. COL11
' and COL12 hold discount and ST amounts. RegistroDeSaidas_Sumario moves page subtotals into the
' cross-page totals. RegistroDeSaidas_Sumario_Final prints those totals and resets every
' accumulator.
Imports System.Data

Partial Public Class LivrosFiscaisBase
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prints one set of rows. The first row gets the full line with series, number, day and UF,
    ''' and the rest get only the value columns. The accounting value is shown once per CFOP as that
    ''' CFOP's total.
    ''' </summary>
    Protected Sub RegistroDeSaidas_AdicionaLinha(ByVal PeriodoCorrente As Date, ByVal ArrLinhas() As DataRow)

        Try

            Dim VALOR_CONTABIL As String
            Dim TebalhadoOBS As Boolean = False
            Dim PegouCancelado As Boolean = False
            Dim PegouCanceladas As Boolean = False
            VALOR_CONTABIL = "0.00"
            ' Holds one row per distinct trimmed CFOP, with its summed accounting value and a
            ' "N"/"S" flag. The flag marks whether that total has been printed yet.
            Dim TabTemporaria As New DataTable

            TabTemporaria.Columns.Add("CFOP")
            TabTemporaria.Columns.Add("VALOR_CONTABIL")
            TabTemporaria.Columns.Add("Pegou")
            Dim NovaLinhaDoTP As DataRow

            ' Groups the rows by CFOP. For example, rows 5102/100, 5102/50 and 5405/30 give
            ' 5102/150 and 5405/30.
            For NewLinha = 0 To ArrLinhas.Length - 1
                For Repasse = 0 To TabTemporaria.Rows.Count - 1
                    ' When the CFOP already has a row, the value is added to it and the GoTo skips
                    ' creating a duplicate row.
                    If TabTemporaria.Rows(Repasse).Item("CFOP").ToString.Trim = ArrLinhas(NewLinha).Item("CFOP").ToString.Trim Then
                        TabTemporaria.Rows(Repasse).Item("VALOR_CONTABIL") = Funcoes.MyVal(TabTemporaria.Rows(Repasse).Item("VALOR_CONTABIL")) + Funcoes.MyVal(ArrLinhas(NewLinha).Item("VALOR_CONTABIL"))
                        GoTo FimDoProcessoTP
                    End If
                Next

                NovaLinhaDoTP = TabTemporaria.NewRow

                NovaLinhaDoTP.Item("CFOP") = ArrLinhas(NewLinha).Item("CFOP").ToString.Trim
                NovaLinhaDoTP.Item("VALOR_CONTABIL") = ArrLinhas(NewLinha).Item("VALOR_CONTABIL").ToString.Trim
                NovaLinhaDoTP.Item("Pegou") = "N"
                TabTemporaria.Rows.Add(NovaLinhaDoTP)

FimDoProcessoTP:
            Next

            ' PegouCancelado is False only for the first row, so only that row prints the document
            ' identification columns.
            For AdicionalLinha = 0 To ArrLinhas.Length - 1
                If PegouCancelado = False Then
                    NovaLinha()
                    MontaLinha("", 1, "")
                    MontaLinha(ArrLinhas(AdicionalLinha).Item("SER").ToString.Trim, 10, "")
                    MontaLinha(ArrLinhas(AdicionalLinha).Item("NUM_DOC").ToString.Trim, 20, "")
                    ' CDate throws on a DT_DOC that is not a date, and the Catch below then stops
                    ' processing of all remaining rows.
                    MontaLinha(Format(CDate(ArrLinhas(AdicionalLinha).Item("DT_DOC").ToString.Trim), "dd"), 34, "")
                    MontaLinha(ArrLinhas(AdicionalLinha).Item("UF").ToString.Trim, 37, "")
                    ' The value is reset per row, so a row whose CFOP total was already printed
                    ' keeps "0.00". With the example above, the rows print 150, 0.00 and 30.
                    VALOR_CONTABIL = "0.00"

                    ' Takes the first unprinted total for this CFOP and flags it "S", so later
                    ' rows with the same CFOP print and sum zero instead of repeating it.
                    For SomatorioDeValorContabil = 0 To TabTemporaria.Rows.Count - 1
                        If TabTemporaria.Rows(SomatorioDeValorContabil).Item("CFOP").ToString.Trim = ArrLinhas(AdicionalLinha).Item("CFOP").ToString.Trim And TabTemporaria.Rows(SomatorioDeValorContabil).Item("Pegou").ToString.Trim = "N" Then
                            VALOR_CONTABIL = TabTemporaria.Rows(SomatorioDeValorContabil).Item("VALOR_CONTABIL").ToString.Trim & " "
                            TabTemporaria.Rows(SomatorioDeValorContabil).Item("Pegou") = "S"
                            GoTo FimIncrementoDoValorContabil
                        End If
                    Next
FimIncrementoDoValorContabil:

                    ' The numbers are formatted with two decimals and left-padded to a minimum
                    ' width, and longer values are not cut.
                    MontaLinha(Format(Funcoes.MyVal(VALOR_CONTABIL), "###,###,##0.00").PadLeft(10, Space(1)), 39, "")
                    MontaLinha(ArrLinhas(AdicionalLinha).Item("CFOP").ToString.Trim, 50, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("VALOR_BASE").ToString.Trim), "###,###,##0.00").PadLeft(10, Space(1)), 54, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("ALIQ_ICMS").ToString.Trim), "###,###,##0.00").PadLeft(5, Space(1)), 65, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("VALOR_ICMS").ToString.Trim), "###,###,##0.00").PadLeft(8, Space(1)), 71, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("VALOR_ISENTO").ToString.Trim), "###,###,##0.00").PadLeft(12, Space(1)), 81, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("VALOR_OUTRAS").ToString.Trim), "###,###,##0.00").PadLeft(13, Space(1)), 94, "")

                    ' A model "59" row with zero accounting value gets a fixed cancellation note
                    ' instead of its observations.
                    If ArrLinhas(AdicionalLinha).Item("Modelo").ToString.Trim = "59" And ArrLinhas(AdicionalLinha).Item("VALOR_CONTABIL") = 0 Then
                        MontaLinha("CF-e-SAT cancelado", 109, "")
                    ElseIf ArrLinhas(AdicionalLinha).Item("NFeReferenciadas").ToString.Trim = "EXTEMPORANEA" Or (ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim.IndexOf("SAT N") >= 0 And Mid(ArrLinhas(AdicionalLinha).Item("CFOP").ToString.Trim, 2) = "929") Then
                        ' In this branch, observations of 17 characters or fewer print nothing.
                        If Len(ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim) > 17 Then
                            Dim TextoOriginal As String
                            Dim Inicio As Integer = 1
                            ' Chunks are Qtde - Inicio + 1 = 17 characters long: 1–17, 18–34 and
                            ' so on. Each chunk is written on its own line, with the page check
                            ' after every line.
                            Dim Qtde As Integer = 17

                            TextoOriginal = ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim
                            While Inicio < TextoOriginal.Length
                                ' Line breaks are turned into spaces so a chunk cannot break the
                                ' fixed-width line.
                                MontaLinha(Mid(TextoOriginal.Replace(vbCrLf, " "), Inicio, Qtde - Inicio + 1), 109, "")
                                GravaLinha()
                                ContadorDeLinhas += 1
                                RegistroDeSaidas_ConferenciaDasLinhas(PeriodoCorrente)
                                NovaLinha()
                                Inicio += 17
                                Qtde += 17
                            End While
                        End If
                    Else
                        MontaLinha(ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim, 109, "")
                    End If

                    ' After wrapped observations this writes the line opened by the loop's last
                    ' NovaLinha call.
                    GravaLinha()
                    ContadorDeLinhas += 1
                    RegistroDeSaidas_ConferenciaDasLinhas(PeriodoCorrente)

                    ' From here on every row in the set takes the continuation branch.
                    PegouCancelado = True
                Else
                    If PegouCancelado = True Then

                        ' Continuation rows start a fresh line and fill only the value columns
                        ' from 39 on, leaving series, number, day and UF blank.
                        NovaLinha()
                        VALOR_CONTABIL = "0.00"

                        ' Same CFOP total lookup as for the first row, but without the trailing
                        ' space added there.
                        For SomatorioDeValorContabil = 0 To TabTemporaria.Rows.Count - 1
                            If TabTemporaria.Rows(SomatorioDeValorContabil).Item("CFOP").ToString.Trim = ArrLinhas(AdicionalLinha).Item("CFOP").ToString.Trim And TabTemporaria.Rows(SomatorioDeValorContabil).Item("Pegou").ToString.Trim = "N" Then
                                VALOR_CONTABIL = TabTemporaria.Rows(SomatorioDeValorContabil).Item("VALOR_CONTABIL").ToString.Trim
                                TabTemporaria.Rows(SomatorioDeValorContabil).Item("Pegou") = "S"
                                GoTo FimIncrementoDoValorContabil2
                            End If
                        Next
FimIncrementoDoValorContabil2:

                        MontaLinha(Format(Funcoes.MyVal(VALOR_CONTABIL), "###,###,##0.00").PadLeft(10, Space(1)), 39, "")
                        MontaLinha(ArrLinhas(AdicionalLinha).Item("CFOP").ToString.Trim, 50, "")
                        MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("VALOR_BASE").ToString.Trim), "###,###,##0.00").PadLeft(10, Space(1)), 54, "")
                        MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("ALIQ_ICMS").ToString.Trim), "###,###,##0.00").PadLeft(5, Space(1)), 65, "")
                        MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("VALOR_ICMS").ToString.Trim), "###,###,##0.00").PadLeft(8, Space(1)), 71, "")
                        MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("VALOR_ISENTO").ToString.Trim), "###,###,##0.00").PadLeft(12, Space(1)), 81, "")
                        MontaLinha(Format(Funcoes.MyVal(ArrLinhas(AdicionalLinha).Item("VALOR_OUTRAS").ToString.Trim), "###,###,##0.00").PadLeft(13, Space(1)), 94, "")

                        If ArrLinhas(AdicionalLinha).Item("Modelo").ToString.Trim = "59" And ArrLinhas(AdicionalLinha).Item("VALOR_CONTABIL") = 0 Then
                            MontaLinha("CF-e-SAT cancelado", 109, "")
                        ElseIf ArrLinhas(AdicionalLinha).Item("NFeReferenciadas").ToString.Trim = "EXTEMPORANEA" Or (ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim.IndexOf("SAT N") >= 0 And Mid(ArrLinhas(AdicionalLinha).Item("CFOP").ToString.Trim, 2) = "929") Then
                            If Len(ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim) > 17 Then
                                Dim TextoOriginal As String
                                Dim Inicio As Integer = 1
                                ' Chunks here are 18 characters (1–18, 19–36), and line breaks in
                                ' the observations are kept as they are.
                                Dim Qtde As Integer = 18

                                TextoOriginal = ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim
                                While Inicio < TextoOriginal.Length
                                    MontaLinha(Mid(ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim, Inicio, Qtde - Inicio + 1), 109, "")
                                    GravaLinha()
                                    ContadorDeLinhas += 1
                                    RegistroDeSaidas_ConferenciaDasLinhas(PeriodoCorrente)
                                    NovaLinha()
                                    Inicio += 18
                                    Qtde += 18
                                End While
                            End If
                        Else
                            MontaLinha(ArrLinhas(AdicionalLinha).Item("Observacoes").ToString.Trim, 109, "")
                        End If

                        ' Writes the continuation row itself, or the empty line left after wrapped
                        ' observations.
                        GravaLinha()
                        ContadorDeLinhas += 1
                        RegistroDeSaidas_ConferenciaDasLinhas(PeriodoCorrente)

                    End If
                End If

                ' Adds the printed accounting value, so each CFOP total is counted once in the
                ' page subtotal, together with the row's base, ICMS, exempt and other amounts.
                RegistroDeSaidas_SumarioInc(VALOR_CONTABIL, ArrLinhas(AdicionalLinha))

            Next

        Catch MontarError As Exception
            ' Any failure shows only the message. Rows already written and totals already added
            ' stay as they are.
            MsgBox(MontarError.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Adds positive VL_DESC to COL11 and positive VALOR_ST to COL12, and always returns an empty
    ''' string.
    ''' </summary>
    Protected Function RegistroDeSaidas_Observacoes(ByVal Linha As DataRow, ByRef PegouCanceladas As Boolean) As String
        Dim Saida As String = ""

        If Funcoes.MyVal(Linha.Item("VL_DESC").ToString.Trim) > 0 Then
            COL11 = Funcoes.MyVal(COL11) + Funcoes.MyVal(Linha.Item("VL_DESC").ToString.Trim)
        End If
        If Funcoes.MyVal(Linha.Item("VALOR_ST").ToString.Trim) > 0 Then
            COL12 = Funcoes.MyVal(COL12) + Funcoes.MyVal(Linha.Item("VALOR_ST").ToString.Trim)
        End If

        Return Saida
    End Function

    ''' <summary>
    ''' Builds observation text and adds discount and ST into the final totals. The canceled amount
    ''' is included only while the caller's ByRef flag is False.
    ''' </summary>
    Protected Function RegistroDeSaidas_VerificaObservacoes(ByVal Linha As DataRow, ByRef PegouCanceladas As Boolean) As String
        Dim Saida As String = ""

        ' Setting the flag through ByRef makes the "Cn:" amount appear at most once for as long as
        ' the caller keeps passing the same variable.
        If PegouCanceladas = False Then
            If Funcoes.MyVal(Linha.Item("ValorCanceladas").ToString.Trim) > 0 Then
                ' Replace removes every "." from the formatted number, whatever role the current
                ' culture gives that character.
                Saida += Space(1) & "Cn: " & Format(Funcoes.MyVal(Linha.Item("ValorCanceladas").ToString.Trim), "###,###,##0.00").Replace(".", "")
            End If
            PegouCanceladas = True
        End If

        If Funcoes.MyVal(Linha.Item("ValorDesconto").ToString.Trim) > 0 Then
            Saida += Space(1) & "Dt: " & Format(Funcoes.MyVal(Linha.Item("ValorDesconto").ToString.Trim), "###,###,##0.00").Replace(".", "")
            COL11 = Funcoes.MyVal(COL11) + Funcoes.MyVal(Linha.Item("ValorDesconto").ToString.Trim)
        End If

        If Funcoes.MyVal(Linha.Item("ValorST").ToString.Trim) > 0 Then
            Saida += Space(1) & "ST: " & Format(Funcoes.MyVal(Linha.Item("ValorST").ToString.Trim), "###,###,##0.00").Replace(".", "")
            COL12 = Funcoes.MyVal(COL12) + Funcoes.MyVal(Linha.Item("ValorST").ToString.Trim)
        End If

        ' Appends the first 10 characters of the DT_DOC text as given, without parsing it as a
        ' date.
        If Linha.Item("CHV_NFE_REF").ToString.Trim = "EXTEMPORANEA" Then
            Saida += " " & Mid(Linha.Item("DT_DOC").ToString.Trim, 1, 10) & " NF Extemporânea. "
        End If

        Return Saida
    End Function

    ''' <summary>
    ''' Must run after each line count increment. It acts only when ContadorDeLinhas equals
    ''' QtdeLinhasUteis exactly, so a count that skips past the limit never triggers a break.
    ''' </summary>
    Protected Sub RegistroDeSaidas_ConferenciaDasLinhas(ByVal PeriodoCorrente As Date)
        ' The sheet before UltimaFolha ends the current book: subtotal, optional extra term page,
        ' then numbering restarts from the first-sheet text box.
        If Pagina = UltimaFolha - 1 And ContadorDeLinhas = QtdeLinhasUteis Then
            ' Both branches run only when the two values are equal, so the advance count passed
            ' here is zero.
            AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas)
            RegistroDeSaidas_Sumario()
            If PaginaAdicional = 1 Then
                Pagina += 1
                RegistroDe_E_S_TermosDe_A_E()
            End If
            ' Val yields 0 for non-numeric text, so an empty first-sheet box restarts numbering at
            ' 0.
            Pagina = CInt(Val(txtPrimeiraFolha.Text.Trim))
            PagSEQ += 1
            ContadorDeLinhas = 0
            RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)
            RegistroDeSaidas_Header(PeriodoCorrente)
        ElseIf ContadorDeLinhas = QtdeLinhasUteis Then
            AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas)
            RegistroDeSaidas_Sumario()
            ContadorDeLinhas = 0
            Pagina += 1
            PagSEQ += 1
            RegistroDeSaidas_Header(PeriodoCorrente)
        End If
    End Sub

    ''' <summary>
    ''' Adds one row's amounts to the page subtotals COL01–COL05. The accounting value comes from
    ''' the caller's CFOP total, not from the row.
    ''' </summary>
    Protected Sub RegistroDeSaidas_SumarioInc(ByVal VALOR_CONTABIL As String, ByVal Linha As DataRow)
        COL01 = Funcoes.MyVal(COL01) + Funcoes.MyVal(VALOR_CONTABIL)
        COL02 = Funcoes.MyVal(COL02) + Funcoes.MyVal(Linha.Item("VALOR_BASE").ToString.Trim)
        COL03 = Funcoes.MyVal(COL03) + Funcoes.MyVal(Linha.Item("VALOR_ICMS").ToString.Trim)
        COL04 = Funcoes.MyVal(COL04) + Funcoes.MyVal(Linha.Item("VALOR_ISENTO").ToString.Trim)
        COL05 = Funcoes.MyVal(COL05) + Funcoes.MyVal(Linha.Item("VALOR_OUTRAS").ToString.Trim)

    End Sub

    ''' <summary>
    ''' Prints the page subtotal block, then adds COL01–COL05 into COL06–COL10 and zeroes them so
    ''' the next page starts from nothing.
    ''' </summary>
    Protected Sub RegistroDeSaidas_Sumario()
        NovaLinha()
        Tracejado()
        NovaLinha()
        MontaLinha("Contabil", 34, "")
        MontaLinha("BC_ICMS", 51, "")
        MontaLinha("Imposto", 66, "")
        MontaLinha("Isentos", 80, "")
        MontaLinha("Outras", 95, "")
        GravaLinha()
        NovaLinha()

        MontaLinha(Format(Funcoes.MyVal(COL01.ToString.Trim), "###,###,##0.00").PadLeft(13, Space(1)), 29, "")
        MontaLinha(Format(Funcoes.MyVal(COL02.ToString.Trim), "###,###,##0.00").PadLeft(12, Space(1)), 46, "")
        MontaLinha(Format(Funcoes.MyVal(COL03.ToString.Trim), "###,###,##0.00").PadLeft(10, Space(1)), 63, "")
        MontaLinha(Format(Funcoes.MyVal(COL04.ToString.Trim), "###,###,##0.00").PadLeft(12, Space(1)), 75, "")
        MontaLinha(Format(Funcoes.MyVal(COL05.ToString.Trim), "###,###,##0.00").PadLeft(13, Space(1)), 88, "")

        GravaLinha()
        NovaLinha()
        Tracejado()

        ' This is the only place that feeds the cross-page totals, so the last page needs this
        ' call before RegistroDeSaidas_Sumario_Final.
        COL06 = Funcoes.MyVal(COL06) + Funcoes.MyVal(COL01)
        COL07 = Funcoes.MyVal(COL07) + Funcoes.MyVal(COL02)
        COL08 = Funcoes.MyVal(COL08) + Funcoes.MyVal(COL03)
        COL09 = Funcoes.MyVal(COL09) + Funcoes.MyVal(COL04)
        COL10 = Funcoes.MyVal(COL10) + Funcoes.MyVal(COL05)

        COL01 = 0
        COL02 = 0
        COL03 = 0
        COL04 = 0
        COL05 = 0

    End Sub

    ''' <summary>
    ''' Prints the cross-page totals and the discount/ST totals, then zeroes every accumulator.
    ''' COL01–COL05 are discarded here, not added.
    ''' </summary>
    Protected Sub RegistroDeSaidas_Sumario_Final()
        NovaLinha()

        MontaLinha("Contabil", 34, "")
        MontaLinha("BC_ICMS", 51, "")
        MontaLinha("Imposto", 66, "")
        MontaLinha("Isentos", 80, "")
        MontaLinha("Outras", 95, "")
        GravaLinha()
        NovaLinha()

        ' COL06–COL10 only contain pages already closed by RegistroDeSaidas_Sumario.
        MontaLinha(Format(Funcoes.MyVal(COL06.ToString.Trim), "###,###,##0.00").PadLeft(13, Space(1)), 29, "")
        MontaLinha(Format(Funcoes.MyVal(COL07.ToString.Trim), "###,###,##0.00").PadLeft(12, Space(1)), 46, "")
        MontaLinha(Format(Funcoes.MyVal(COL08.ToString.Trim), "###,###,##0.00").PadLeft(10, Space(1)), 63, "")
        MontaLinha(Format(Funcoes.MyVal(COL09.ToString.Trim), "###,###,##0.00").PadLeft(12, Space(1)), 75, "")
        MontaLinha(Format(Funcoes.MyVal(COL10.ToString.Trim), "###,###,##0.00").PadLeft(13, Space(1)), 88, "")
        GravaLinha()
        NovaLinha()
        Tracejado()
        NovaLinha()

        MontaLinha("Desconto", 34, "")
        MontaLinha("ST", 56, "")
        GravaLinha()
        NovaLinha()

        MontaLinha(Format(Funcoes.MyVal(COL11.ToString.Trim), "###,###,##0.00").PadLeft(10, Space(1)), 32, "")
        MontaLinha(Format(Funcoes.MyVal(COL12.ToString.Trim), "###,###,##0.00").PadLeft(10, Space(1)), 48, "")

        GravaLinha()
        NovaLinha()
        Tracejado()

        ' Resetting all twelve fields lets the next book or period start from zero.
        COL01 = 0
        COL02 = 0
        COL03 = 0
        COL04 = 0
        COL05 = 0
        COL06 = 0
        COL07 = 0
        COL08 = 0
        COL09 = 0
        COL10 = 0
        COL11 = 0
        COL12 = 0

    End Sub

    ''' <summary>
    ''' Prints a "Parcial" line from the current page subtotals and then zeroes them without adding
    ''' them to COL06–COL10.
    ''' </summary>
    Protected Sub RegistroDeSaidas_Sumario_Apuracao()

        ' When all five page subtotals are zero, neither the block nor any separator line is
        ' printed.
        If COL01 = 0 And COL02 = 0 And COL03 = 0 And COL04 = 0 And COL05 = 0 Then
            Exit Sub
        Else
            NovaLinha()
            Tracejado()
            NovaLinha()

            MontaLinha("Parcial", 1, "")

            ' Each value is padded to 23 characters, and the starting positions step by 23, so the
            ' columns sit edge to edge.
            MontaLinha(Format(Funcoes.MyVal(COL01), "###,###,##0.00").PadLeft(23, Space(1)), 8, "")
            MontaLinha(Format(Funcoes.MyVal(COL02), "###,###,##0.00").PadLeft(23, Space(1)), 31, "")
            MontaLinha(Format(Funcoes.MyVal(COL03), "###,###,##0.00").PadLeft(23, Space(1)), 54, "")
            MontaLinha(Format(Funcoes.MyVal(COL04), "###,###,##0.00").PadLeft(23, Space(1)), 77, "")
            MontaLinha(Format(Funcoes.MyVal(COL05), "###,###,##0.00").PadLeft(23, Space(1)), 100, "")
            GravaLinha()
            NovaLinha()
            Tracejado()

            ' Because these values never reach COL06–COL10, a later RegistroDeSaidas_Sumario_Final
            ' does not include amounts printed here.
            COL01 = 0
            COL02 = 0
            COL03 = 0
            COL04 = 0
            COL05 = 0

        End If

    End Sub

End Class
