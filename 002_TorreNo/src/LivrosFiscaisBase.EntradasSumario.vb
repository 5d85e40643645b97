' Builds the entry-register pages of a fiscal book report as fixed-column text lines, using page
' counters and column accumulators shared across the class. For each row, SumarioInc adds amounts
' into the page accumulators COL01 to COL05, and VerificaObservacoes builds that row's remarks
' text. ConferenciaDasLinhas checks the line counter and, when a page is full, prints the page
' summary and then either the next header or, on the next-to-last sheet, a new book. Sumario rolls
' page totals into the running totals COL09 to COL16 and COL18 and clears them, so Sumario_Final,
' which prints and clears those running totals, must come after the last Sumario. The Apuracao
' variants instead print a five-column Parcial or Total line and clear the columns they use.
Partial Public Class LivrosFiscaisBase
    Inherits System.Windows.Forms.Form

#Region " Definições das variáveis globais que irão controlar as novas opções do Relatório de Livros Fiscais "

#Region " Globais para o registro A - Entrada (Original) "

    ''' <summary>
    ''' Returns a space-led remarks string such as " IPI: 1234,50 DV", or an empty string when no
    ''' amount is positive and the CFOP is not listed.
    ''' </summary>
    Protected Function RegistroDeEntradas_VerificaObservacoes(ByVal Linha As DataRow) As String

        Dim Observacoes As String = ""
        Dim Codigo As String

        ' Only positive amounts are written. Replace removes every period from the formatted text,
        ' so under a culture that groups with periods, 1234.5 formats as 1.234,50 and is written
        ' as 1234,50.
        If Funcoes.MyVal(Linha("ValorIPI").ToString.Trim) > 0 Then Observacoes = Observacoes & Space(1) & "IPI: " & Format(Funcoes.MyVal(Linha("ValorIPI").ToString.Trim), "###,###,##0.00").Replace(".", "")
        If Funcoes.MyVal(Linha("ValorST").ToString.Trim) > 0 Then Observacoes = Observacoes & Space(1) & "ST: " & Format(Funcoes.MyVal(Linha("ValorST").ToString.Trim), "###,###,##0.00").Replace(".", "")
        If Funcoes.MyVal(Linha("ValorDesconto").ToString.Trim) > 0 Then Observacoes = Observacoes & Space(1) & "DT: " & Format(Funcoes.MyVal(Linha("ValorDesconto").ToString.Trim), "###,###,##0.00").Replace(".", "")
        Codigo = Linha("CFOP").ToString.Trim

        ' Only the listed CFOP codes append the DV marker, and any other code adds nothing; the
        ' comparison uses the trimmed text, so padding spaces do not stop a match.
        Select Case Codigo
            Case "1201", "1202", "1410", "1411", "2201", "2202", "2410", "2411"
                Observacoes = Observacoes & Space(1) & "DV"
        End Select

        Return Observacoes

    End Function

    ''' <summary>
    ''' Must be called after each row is counted; when the page is not yet full it does nothing.
    ''' </summary>
    Protected Sub RegistroDeEntradas_ConferenciaDasLinhas(ByVal PeriodoCorrente As Date, ByVal ConcluiuUltimoRegistro As Boolean)

        ' Both tests are always evaluated because And does not short-circuit. The first branch
        ' applies only on the sheet just before UltimaFolha, and only when the page is full.
        If Pagina = UltimaFolha - 1 And ContadorDeLinhas = QtdeLinhasUteis Then

            ' Given the condition, the count passed here is zero.
            AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas)
            RegistroDeEntradas_Sumario()

            If PaginaAdicional = 1 Then
                Pagina += 1
                ' The extra term pages are printed only when PaginaAdicional is 1, after advancing
                ' Pagina so that they get their own sheet number.
                RegistroDe_E_S_TermosDe_A_E()
            End If

            ' Sheet numbering restarts at the first-sheet value typed by the user, and Val yields
            ' 0 if that text is not numeric. PagSEQ keeps counting across books.
            Pagina = Val(txtPrimeiraFolha.Text.Trim)

            PagSEQ += 1
            ContadorDeLinhas = 0
            ' The line counter is cleared before the new book and its header are produced, so
            ' header lines are counted from zero on the fresh page.
            RegistroDeEntradas_CriacaoDeLivro(PeriodoCorrente)
            RegistroDeEntradas_Header(PeriodoCorrente)

        ElseIf ContadorDeLinhas = QtdeLinhasUteis Then
            AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas)
            RegistroDeEntradas_Sumario()
            ContadorDeLinhas = 0
            Pagina += 1
            PagSEQ += 1
            RegistroDeEntradas_Header(PeriodoCorrente)
        End If

    End Sub


    ''' <summary>
    ''' The contabil value always goes into COL01 and ValorImposto always goes into COL05. Codes 1,
    ''' 2 and 3 send ValorBase to COL02, COL03 or COL04; any other code adds no base. For example,
    ''' code 2 with values 100, 80 and 14.4 adds 100 to COL01, 80 to COL03 and 14.4 to COL05.
    ''' </summary>
    Protected Sub RegistroDeEntradas_SumarioInc(ByVal CodigoDeValoresFiscais As String, ByVal ValorContabil As String, _
                                              ByVal Linha As DataRow)

        COL01 = Funcoes.MyVal(COL01) + Funcoes.MyVal(ValorContabil)

        Select Case CodigoDeValoresFiscais
            Case "1"
                COL02 = Funcoes.MyVal(COL02) + Funcoes.MyVal(Linha("ValorBase"))
            Case "2"
                COL03 = Funcoes.MyVal(COL03) + Funcoes.MyVal(Linha("ValorBase"))
            Case "3"
                COL04 = Funcoes.MyVal(COL04) + Funcoes.MyVal(Linha("ValorBase"))
        End Select

        COL05 = Funcoes.MyVal(COL05) + Funcoes.MyVal(Linha("ValorImposto"))

    End Sub

    ''' <summary>
    ''' The label columns 1, 17, 32 and so on match the value columns below, so each label sits over
    ''' its sum.
    ''' </summary>
    Protected Sub RegistroDeEntradas_Sumario()

        NovaLinha()
        Tracejado()
        NovaLinha()

        MontaLinha("Soma VL_Cont", 1, "")
        MontaLinha("Soma (*) 1", 17, "")
        MontaLinha("Soma (*) 2", 32, "")
        MontaLinha("Soma (*) 3", 47, "")
        MontaLinha("Soma VL_Imp", 61, "")
        MontaLinha("Soma VL_IPI", 76, "")
        MontaLinha("Soma VL_ST", 92, "")
        MontaLinha("Soma VL_Desc", 105, "")
        MontaLinha("Soma VL_FCP_ST", 119, "")

        GravaLinha()

        NovaLinha()

        MontaLinha(Format(Funcoes.MyVal(COL01.ToString.Trim), "###,###,##0.00"), 1, "")
        MontaLinha(Format(Funcoes.MyVal(COL02.ToString.Trim), "###,###,##0.00"), 17, "")
        MontaLinha(Format(Funcoes.MyVal(COL03.ToString.Trim), "###,###,##0.00"), 32, "")
        MontaLinha(Format(Funcoes.MyVal(COL04.ToString.Trim), "###,###,##0.00"), 47, "")
        MontaLinha(Format(Funcoes.MyVal(COL05.ToString.Trim), "###,###,##0.00"), 61, "")
        MontaLinha(Format(Funcoes.MyVal(COL06.ToString.Trim), "###,###,##0.00"), 76, "")
        MontaLinha(Format(Funcoes.MyVal(COL07.ToString.Trim), "###,###,##0.00"), 92, "")
        MontaLinha(Format(Funcoes.MyVal(COL08.ToString.Trim), "###,###,##0.00"), 105, "")
        MontaLinha(Format(Funcoes.MyVal(COL17.ToString.Trim), "###,###,##0.00"), 119, "")

        GravaLinha()

        NovaLinha()
        Tracejado()

        ' The roll-up must come before the reset below, or this page's totals would be lost from
        ' the book totals. COL17 feeds COL18, not a contiguous column.
        COL09 = Funcoes.MyVal(COL09) + Funcoes.MyVal(COL01)
        COL10 = Funcoes.MyVal(COL10) + Funcoes.MyVal(COL02)
        COL11 = Funcoes.MyVal(COL11) + Funcoes.MyVal(COL03)
        COL12 = Funcoes.MyVal(COL12) + Funcoes.MyVal(COL04)
        COL13 = Funcoes.MyVal(COL13) + Funcoes.MyVal(COL05)
        COL14 = Funcoes.MyVal(COL14) + Funcoes.MyVal(COL06)
        COL15 = Funcoes.MyVal(COL15) + Funcoes.MyVal(COL07)
        COL16 = Funcoes.MyVal(COL16) + Funcoes.MyVal(COL08)
        COL18 = Funcoes.MyVal(COL18) + Funcoes.MyVal(COL17)

        COL01 = 0
        COL02 = 0
        COL03 = 0
        COL04 = 0
        COL05 = 0
        COL06 = 0
        COL07 = 0
        COL08 = 0
        COL17 = 0

    End Sub

    ''' <summary>
    ''' Prints the accumulated book totals with the same layout as Sumario, then zeroes them so the
    ''' next book starts fresh.
    ''' </summary>
    Protected Sub RegistroDeEntradas_Sumario_Final()

        NovaLinha()

        MontaLinha("Soma VL_Cont", 1, "")
        MontaLinha("Soma (*) 1", 17, "")
        MontaLinha("Soma (*) 2", 32, "")
        MontaLinha("Soma (*) 3", 47, "")
        MontaLinha("Soma VL_Imp", 61, "")
        MontaLinha("Soma VL_IPI", 76, "")
        MontaLinha("Soma VL_ST", 92, "")
        MontaLinha("Soma VL_Desc", 105, "")
        MontaLinha("Soma VL_FCP_ST", 119, "")

        GravaLinha()

        NovaLinha()

        MontaLinha(Format(Funcoes.MyVal(COL09.ToString.Trim), "###,###,##0.00"), 1, "")
        MontaLinha(Format(Funcoes.MyVal(COL10.ToString.Trim), "###,###,##0.00"), 17, "")
        MontaLinha(Format(Funcoes.MyVal(COL11.ToString.Trim), "###,###,##0.00"), 32, "")
        MontaLinha(Format(Funcoes.MyVal(COL12.ToString.Trim), "###,###,##0.00"), 47, "")
        MontaLinha(Format(Funcoes.MyVal(COL13.ToString.Trim), "###,###,##0.00"), 61, "")
        MontaLinha(Format(Funcoes.MyVal(COL14.ToString.Trim), "###,###,##0.00"), 76, "")
        MontaLinha(Format(Funcoes.MyVal(COL15.ToString.Trim), "###,###,##0.00"), 92, "")
        MontaLinha(Format(Funcoes.MyVal(COL16.ToString.Trim), "###,###,##0.00"), 105, "")
        MontaLinha(Format(Funcoes.MyVal(COL18.ToString.Trim), "###,###,##0.00"), 119, "")

        GravaLinha()

        NovaLinha()
        Tracejado()

        COL09 = 0
        COL10 = 0
        COL11 = 0
        COL12 = 0
        COL13 = 0
        COL14 = 0
        COL15 = 0
        COL16 = 0
        COL18 = 0

    End Sub

    Protected Sub RegistroDeEntradas_Sumario_Apuracao()

        ' A page with nothing in COL01 to COL05 prints no Parcial block at all.
        If COL01 = 0 And COL02 = 0 And COL03 = 0 And COL04 = 0 And COL05 = 0 Then Exit Sub


        NovaLinha()
        Tracejado()
        NovaLinha()

        MontaLinha("Parcial", 1, "")
        ' Each value is padded to 23 characters at columns 8, 31, 54, 77 and 100, which are 23
        ' apart, so the figures are right-aligned in adjacent fields.
        MontaLinha(Format(Funcoes.MyVal(COL01), "###,###,##0.00").PadLeft(23, Space(1)), 8, "")
        MontaLinha(Format(Funcoes.MyVal(COL02), "###,###,##0.00").PadLeft(23, Space(1)), 31, "")
        MontaLinha(Format(Funcoes.MyVal(COL03), "###,###,##0.00").PadLeft(23, Space(1)), 54, "")
        MontaLinha(Format(Funcoes.MyVal(COL04), "###,###,##0.00").PadLeft(23, Space(1)), 77, "")
        MontaLinha(Format(Funcoes.MyVal(COL05), "###,###,##0.00").PadLeft(23, Space(1)), 100, "")

        GravaLinha()

        NovaLinha()
        Tracejado()

        COL01 = 0
        COL02 = 0
        COL03 = 0
        COL04 = 0
        COL05 = 0

    End Sub

    ''' <summary>
    ''' Prints COL06 to COL10 as they stand, with no zero check, then clears COL01 to COL10.
    ''' </summary>
    Protected Sub RegistroDeEntradas_Sumario_Apuracao_Final()

        NovaLinha()

        MontaLinha("Total", 1, "")
        MontaLinha(Format(Funcoes.MyVal(COL06), "###,###,##0.00").PadLeft(23, Space(1)), 8, "")
        MontaLinha(Format(Funcoes.MyVal(COL07), "###,###,##0.00").PadLeft(23, Space(1)), 31, "")
        MontaLinha(Format(Funcoes.MyVal(COL08), "###,###,##0.00").PadLeft(23, Space(1)), 54, "")
        MontaLinha(Format(Funcoes.MyVal(COL09), "###,###,##0.00").PadLeft(23, Space(1)), 77, "")
        MontaLinha(Format(Funcoes.MyVal(COL10), "###,###,##0.00").PadLeft(23, Space(1)), 100, "")

        GravaLinha()

        NovaLinha()
        Tracejado()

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

    End Sub

#End Region

#End Region

End Class
