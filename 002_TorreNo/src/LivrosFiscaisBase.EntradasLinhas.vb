' Prints the entries register for one group of fiscal rows as fixed-column text, using NovaLinha
' to start a line, MontaLinha to place a value at a column and GravaLinha to write the line. It
' also builds the observation text for each row. RegistroDeEntradas_AdicionaLinha first totals
' ValorContabil per CFOP so that each CFOP total is printed once. It then writes a line with the
' document fields, a participant-name line that also carries the next row's values, and one value
' line per remaining row. RegistroDeEntradas_Observacoes returns the IPI, ST, discount, DV and FCP
' ST tags and adds those amounts into the shared COL06, COL07, COL08 and COL17 totals, so the
' number of times it is called per row changes those totals.
Imports System.Windows.Forms
Imports TORROREXFuncoes
Imports TorreNo.Relatorio
Imports System.Drawing.Printing

Partial Public Class LivrosFiscaisBase
    Inherits System.Windows.Forms.Form

#Region "Variaveis Globais"

#End Region

#Region "Registro de Entradas"

    ''' <summary>
    ''' Empty ArrLinhas prints nothing. ArrLinhas2 is read by position, so its entry at index i
    ''' supplies the DIFERENCA for ArrLinhas(i). PeriodoCorrente is only forwarded to
    ''' RegistroDeEntradas_ConferenciaDasLinhas, which runs after each entry row is fully written.
    ''' </summary>
    Protected Sub RegistroDeEntradas_AdicionaLinha(ByVal PeriodoCorrente As Date, ByVal ArrLinhas() As System.Data.DataRow, ByVal ArrLinhas2() As System.Data.DataRow)
        ' Primeira and Segunda step the loop through three layouts: the first row with document
        ' fields, then the participant-name line, then plain value lines for every later row.
        Dim Primeira As Boolean = False
        Dim Segunda As Boolean = False
        ' TERCEIRALINHA is shared by the four-line observation split and the reference-key
        ' listing, so together they happen at most once per call; a later row that would take
        ' either branch prints nothing in the observation column.
        Dim TERCEIRALINHA As Boolean = False
        Dim NovaLinhaTabela As DataRow = Nothing
        ' Holds the CFOP total printed in the accounting-value column; it stays "0.00" when that
        ' CFOP's total was already printed on an earlier row.
        Dim NOVAPRIMEIRALINHA As String = "0.00"
        Dim MENSAGEM As String = ""

        ' Scratch table with one row per distinct trimmed CFOP: the summed ValorContabil, and
        ' Pegou set to N until that total has been printed.
        Dim sdt As System.Data.DataTable = New System.Data.DataTable

        sdt.Columns.Add("CFOP")
        sdt.Columns.Add("ValorContabil")
        sdt.Columns.Add("Pegou")

        For i = 0 To ArrLinhas.Length - 1
            For j = 0 To sdt.Rows.Count - 1
                ' Linear search for an existing CFOP; on a match the amount is added and GoTo
                ' skips adding a new row. Example: rows 1102=100, 1102=50 and 5102=30 give two
                ' rows, 1102=150 and 5102=30.
                If sdt.Rows.Item(j).Item("CFOP").ToString.Trim = ArrLinhas(i).Item("CFOP").ToString.Trim Then
                    sdt.Rows.Item(j).Item("ValorContabil") = Funcoes.MyVal(sdt.Rows.Item(j).Item("ValorContabil")) + Funcoes.MyVal(ArrLinhas(i).Item("ValorContabil"))
                    GoTo ProximaLinha
                End If
            Next

            NovaLinhaTabela = sdt.NewRow
            NovaLinhaTabela.Item("CFOP") = ArrLinhas(i).Item("CFOP").ToString.Trim
            NovaLinhaTabela.Item("ValorContabil") = ArrLinhas(i).Item("ValorContabil").ToString.Trim
            NovaLinhaTabela.Item("Pegou") = "N"
            sdt.Rows.Add(NovaLinhaTabela)
ProximaLinha:
        Next

        ' i is also advanced inside the body when the participant line is built, which makes the
        ' loop skip the row consumed there.
        For i = 0 To ArrLinhas.Length - 1
            If Primeira = False Then
                NovaLinha()
                ' Document date, entry date, number, model, series, participant code and UF are
                ' placed at columns 1 to 52 only for the first row; later rows leave those columns
                ' blank.
                MontaLinha(Format(CDate(ArrLinhas(i).Item("DT_DOC").ToString.Trim), "dd/MM"), 1, "")
                MontaLinha(Format(CDate(ArrLinhas(i).Item("DT_E_S").ToString.Trim), "dd/MM"), 9, "")
                MontaLinha(ArrLinhas(i).Item("NUM_DOC").ToString.Trim, 16, "")
                MontaLinha(ArrLinhas(i).Item("COD_MOD").ToString.Trim, 26, "")
                MontaLinha(ArrLinhas(i).Item("SER").ToString.Trim, 31, "")
                MontaLinha(ArrLinhas(i).Item("COD_PART").ToString.Trim, 36, "")
                MontaLinha(ArrLinhas(i).Item("UF").ToString.Trim, 52, "")

                NOVAPRIMEIRALINHA = "0.00"
                ' Takes the first matching total still marked N and marks it S. With the example
                ' above, the first 1102 row prints 150 and the second 1102 row prints 0.00.
                For k = 0 To sdt.Rows.Count - 1
                    If sdt.Rows.Item(k).Item("CFOP").ToString.Trim = ArrLinhas(i).Item("CFOP").ToString.Trim And sdt.Rows.Item(k).Item("Pegou").ToString.Trim = "N" Then
                        NOVAPRIMEIRALINHA = sdt.Rows.Item(k).Item("ValorContabil").ToString.Trim
                        sdt.Rows.Item(k).Item("Pegou") = "S"
                        Exit For
                    End If
                Next

                ' Amounts get two decimals and group separators and are left-padded to a minimum
                ' width; PadLeft never truncates a longer value.
                MontaLinha(Format(Funcoes.MyVal(NOVAPRIMEIRALINHA), "###,###,##0.00").PadLeft(9, Space(1)), 57, "")

                MontaLinha(ArrLinhas(i).Item("CFOP").ToString.Trim, 68, "")
                MontaLinha(ArrLinhas(i).Item("CodigoDeValoresFiscais").ToString.Trim, 74, "")
                MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("ValorBase").ToString.Trim), "###,###,##0.00").PadLeft(9, Space(1)), 77, "")
                MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("Aliquota").ToString.Trim), "###,###,##0.00").PadLeft(5, Space(1)), 88, "")
                MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("ValorImposto").ToString.Trim), "###,###,##0.00").PadLeft(6, Space(1)), 96, "")

                Dim DifICMS As String = ""

                ' With difference rows present, a DF amount is appended to the observation, and
                ' the combined text wraps at 28 characters onto at most one continuation line.
                If ArrLinhas2.Length > 0 Then
                    DifICMS = Space(1) & "DF:" & Format(Funcoes.MyVal(ArrLinhas2(i).Item("DIFERENCA").ToString.Trim), "###,###,##0.00").PadLeft(6, Space(1))
                    ' The length test and the first 28 characters come from
                    ' RegistroDeEntradas_VerificaObservacoes, while the continuation from
                    ' character 29 comes from RegistroDeEntradas_Observacoes, whose call also adds
                    ' this row's amounts into the COL totals. Example: a 40-character text prints
                    ' characters 1-28 here and 29-40 on the next line.
                    If Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim & DifICMS.Trim) > 27 Then
                        MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 1, 28), 104, "")
                        GravaLinha()
                        ContadorDeLinhas += 1
                        NovaLinha()
                        MontaLinha(Mid(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 29), 104, "")
                    Else
                        MontaLinha(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 104, "")
                    End If
                Else

                    ' Over 65 characters, the observation is split across four lines: characters
                    ' 1-28, 29-56, 57-84 and 85 onward. Each line is written and counted before
                    ' the next one is started.
                    If Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim) > 65 Then
                        If TERCEIRALINHA = False Then
                            MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim, 1, 28), 104, "")
                            GravaLinha()
                            ContadorDeLinhas += 1
                            NovaLinha()
                            Dim Obs As String = RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim
                            MontaLinha(Mid(Obs, 29, 28), 104, "")
                            GravaLinha()
                            ContadorDeLinhas += 1
                            NovaLinha()
                            MontaLinha(Mid(Obs, 57, 28), 104, "")
                            GravaLinha()
                            ContadorDeLinhas += 1
                            NovaLinha()
                            MontaLinha(Mid(Obs, 85), 104, "")
                        End If
                        TERCEIRALINHA = True
                    ElseIf Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim) > 27 Then
                        MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim, 1, 28), 104, "")
                        GravaLinha()
                        ContadorDeLinhas += 1
                        NovaLinha()
                        MontaLinha(Mid(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim, 29), 104, "")
                    ElseIf ArrLinhas(i).Item("CHV_NFE_REF").ToString.Trim.Length > 0 Then
                        If TERCEIRALINHA = False Then
                            Dim N As Integer = 1
                            Dim C As Integer = 25
                            Dim chaves As String = "DV: " & ArrLinhas(i).Item("CHV_NFE_REF").ToString.Trim
                            If chaves.Length > N Then
                                Do While N < chaves.Length
                                    MontaLinha(Mid(chaves, N, C), 104, "")
                                    GravaLinha()
                                    ContadorDeLinhas += 1
                                    NovaLinha()
                                    N += 25
                                Loop
                            Else
                                MontaLinha(ArrLinhas(i).Item("CHV_NFE_REF").ToString.Trim, 104, "")
                            End If
                            TERCEIRALINHA = True
                        End If
                    Else
                        MontaLinha(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim, 104, "")
                    End If
                End If

                ' Every GravaLinha is paired with an increment of ContadorDeLinhas. The check
                ' routine runs only after the whole entry, including its wrap lines, has been
                ' written.
                GravaLinha()
                ContadorDeLinhas += 1

                RegistroDeEntradas_ConferenciaDasLinhas(PeriodoCorrente, False)
                ' Summarizes the first row here with its CFOP total or 0.00; the single-row jump
                ' below exists so that this row is not summarized a second time.
                RegistroDeEntradas_SumarioInc(ArrLinhas(i).Item("CodigoDeValoresFiscais").ToString.Trim, NOVAPRIMEIRALINHA, ArrLinhas(i))

                Primeira = True
            End If

            ' Runs in the same iteration as the first block, so the participant line follows the
            ' first row immediately.
            If Segunda = False Then

                NovaLinha()
                ' The participant name is cut to 30 characters and followed by its IE in
                ' parentheses, starting at column 1.
                MontaLinha(Mid(ArrLinhas(i).Item("COD_PART_Nome").ToString.Trim, 1, 30) & " (IE: " & ArrLinhas(i).Item("COD_PART_IE").ToString.Trim & ")", 1, "")

                ' With more than one row, i is advanced so that the next row's amounts print on
                ' the same line as the participant name.
                If ArrLinhas.Length - 1 > 0 Then
                    i += 1
                    NOVAPRIMEIRALINHA = "0.00"
                    For X = 0 To sdt.Rows.Count - 1
                        If sdt.Rows.Item(X).Item("CFOP").ToString.Trim = ArrLinhas(i).Item("CFOP").ToString.Trim And sdt.Rows.Item(X).Item("Pegou").ToString.Trim = "N" Then
                            NOVAPRIMEIRALINHA = sdt.Rows.Item(X).Item("ValorContabil").ToString.Trim
                            sdt.Rows.Item(X).Item("Pegou") = "S"
                            Exit For
                        End If
                    Next

                    MontaLinha(Format(Funcoes.MyVal(NOVAPRIMEIRALINHA), "###,###,##0.00").PadLeft(9, Space(1)), 57, "")
                    MontaLinha(ArrLinhas(i).Item("CFOP").ToString.Trim, 68, "")
                    MontaLinha(ArrLinhas(i).Item("CodigoDeValoresFiscais").ToString.Trim, 74, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("ValorBase").ToString.Trim), "###,###,##0.00").PadLeft(9, Space(1)), 77, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("Aliquota").ToString.Trim), "###,###,##0.00").PadLeft(5, Space(1)), 88, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("ValorImposto").ToString.Trim), "###,###,##0.00").PadLeft(6, Space(1)), 96, "")

                    Dim DifICMS As String = ""

                    ' Unlike the first block, this one uses ArrLinhas2 only when it has an entry
                    ' at index i; otherwise the observation-only rules apply.
                    If ArrLinhas2.Length > 0 And ArrLinhas2.Length - 1 >= i Then
                        DifICMS = Space(1) & "DF:" & Format(Funcoes.MyVal(ArrLinhas2(i).Item("DIFERENCA").ToString.Trim), "###,###,##0.00").PadLeft(6, Space(1))
                        If Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim & DifICMS.Trim) > 27 Then
                            MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 1, 28), 104, "")
                            GravaLinha()
                            ContadorDeLinhas += 1
                            NovaLinha()
                            MontaLinha(Mid(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 29), 104, "")
                        Else
                            MontaLinha(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 104, "")
                        End If
                    Else
                        ' Same observation layout as the first row: the four-way split above 65
                        ' characters and the single wrap above 27 characters.
                        If Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim) > 65 Then
                            If TERCEIRALINHA = False Then
                                MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim, 1, 28), 104, "")
                                GravaLinha()
                                ContadorDeLinhas += 1
                                NovaLinha()
                                Dim Obs As String = RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim
                                MontaLinha(Mid(Obs, 29, 28), 104, "")
                                GravaLinha()
                                ContadorDeLinhas += 1
                                NovaLinha()
                                MontaLinha(Mid(Obs, 57, 28), 104, "")
                                GravaLinha()
                                ContadorDeLinhas += 1
                                NovaLinha()
                                MontaLinha(Mid(Obs, 85), 104, "")
                            End If
                            TERCEIRALINHA = True
                        ElseIf Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim) > 27 Then
                            MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim, 1, 28), 104, "")
                            GravaLinha()
                            ContadorDeLinhas += 1
                            NovaLinha()
                            MontaLinha(Mid(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim, 29), 104, "")
                        ElseIf ArrLinhas(i).Item("CHV_NFE_REF").ToString.Trim.Length > 0 Then
                            If TERCEIRALINHA = False Then
                                Dim N As Integer = 1
                                Dim C As Integer = 25
                                If ArrLinhas(i).Item("CHV_NFE_REF").ToString.Trim.Length > N Then
                                    Do While N < ArrLinhas(i).Item("CHV_NFE_REF").ToString.Trim.Length
                                        MontaLinha(Mid(ArrLinhas(i).Item("CHV_NFE_REF").ToString.Trim, N, C), 104, "")
                                        GravaLinha()
                                        ContadorDeLinhas += 1
                                        NovaLinha()
                                        N += 25
                                    Loop
                                Else
                                    MontaLinha(ArrLinhas(i).Item("CHV_NFE_REF").ToString.Trim, 104, "")
                                End If
                                TERCEIRALINHA = True
                            End If
                        Else
                            MontaLinha(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim, 104, "")
                        End If
                    End If

                End If

                GravaLinha()
                ContadorDeLinhas += 1
                RegistroDeEntradas_ConferenciaDasLinhas(PeriodoCorrente, False)
                Segunda = True
                ' With a single row, this jump skips the summary at the end of the body, so row 0
                ' is not summarized twice. Otherwise that summary handles the row just consumed at
                ' index i.
                If ArrLinhas.Length - 1 = 0 Then
                    GoTo Final
                End If
            Else

                ' From the third row on, only the value columns and the observation are printed;
                ' this path has no reference-key branch.
                If Primeira = True And Segunda = True Then
                    NovaLinha()
                    NOVAPRIMEIRALINHA = "0.00"
                    For X = 0 To sdt.Rows.Count - 1
                        If sdt.Rows.Item(X).Item("CFOP").ToString.Trim = ArrLinhas(i).Item("CFOP").ToString.Trim And sdt.Rows.Item(X).Item("Pegou").ToString.Trim = "N" Then
                            NOVAPRIMEIRALINHA = sdt.Rows.Item(X).Item("ValorContabil").ToString.Trim
                            sdt.Rows.Item(X).Item("Pegou") = "S"
                            Exit For
                        End If
                    Next

                    MontaLinha(Format(Funcoes.MyVal(NOVAPRIMEIRALINHA), "###,###,##0.00").PadLeft(9, Space(1)), 57, "")
                    MontaLinha(ArrLinhas(i).Item("CFOP").ToString.Trim, 68, "")
                    MontaLinha(ArrLinhas(i).Item("CodigoDeValoresFiscais").ToString.Trim, 74, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("ValorBase").ToString.Trim), "###,###,##0.00").PadLeft(9, Space(1)), 77, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("Aliquota").ToString.Trim), "###,###,##0.00").PadLeft(5, Space(1)), 88, "")
                    MontaLinha(Format(Funcoes.MyVal(ArrLinhas(i).Item("ValorImposto").ToString.Trim), "###,###,##0.00").PadLeft(6, Space(1)), 96, "")

                    Dim DifICMS As String = ""

                    ' The DF amount is looked up at index ii, which takes only the value i, and is
                    ' wrapped at 28 characters as in the earlier blocks.
                    If ArrLinhas2.Length > 0 And ArrLinhas2.Length - 1 >= i Then
                        For ii = i To i
                            DifICMS = Space(1) & "DF:" & Format(Funcoes.MyVal(ArrLinhas2(ii).Item("DIFERENCA").ToString.Trim), "###,###,##0.00").PadLeft(6, Space(1))
                            If Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim & DifICMS.Trim) > 27 Then
                                MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 1, 28), 104, "")
                                GravaLinha()
                                ContadorDeLinhas += 1
                                NovaLinha()
                                MontaLinha(Mid(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 29), 104, "")
                            Else
                                MontaLinha(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim & DifICMS.Trim, 104, "")
                            End If
                        Next
                    Else
                        ' Long observations follow the same four-line and two-line splits; the
                        ' four-line split is skipped when TERCEIRALINHA was set by an earlier row.
                        If Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim) > 65 Then
                            If TERCEIRALINHA = False Then
                                MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim, 1, 28), 104, "")
                                GravaLinha()
                                ContadorDeLinhas += 1
                                NovaLinha()
                                Dim Obs As String = RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim
                                MontaLinha(Mid(Obs, 29, 28), 104, "")
                                GravaLinha()
                                ContadorDeLinhas += 1
                                NovaLinha()
                                MontaLinha(Mid(Obs, 57, 28), 104, "")
                                GravaLinha()
                                ContadorDeLinhas += 1
                                NovaLinha()
                                MontaLinha(Mid(Obs, 85), 104, "")
                            End If
                            TERCEIRALINHA = True
                        ElseIf Len(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim) > 27 Then
                            MontaLinha(Mid(RegistroDeEntradas_VerificaObservacoes(ArrLinhas(i)).Trim, 1, 28), 104, "")
                            GravaLinha()
                            ContadorDeLinhas += 1
                            NovaLinha()
                            MontaLinha(Mid(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim, 29), 104, "")
                        Else
                            MontaLinha(RegistroDeEntradas_Observacoes(ArrLinhas(i)).Trim, 104, "")
                        End If
                    End If

                    ' Closes this value line and runs the check routine once for the row.
                    GravaLinha()
                    ContadorDeLinhas += 1
                    RegistroDeEntradas_ConferenciaDasLinhas(PeriodoCorrente, False)
                End If
            End If

            ' Summarizes the row at the current i: either the row pulled onto the participant line
            ' or each later row.
            RegistroDeEntradas_SumarioInc(ArrLinhas(i).Item("CodigoDeValoresFiscais").ToString.Trim, NOVAPRIMEIRALINHA, ArrLinhas(i))
Final:
        Next

    End Sub

    ''' <summary>
    ''' Builds the observation as space-prefixed tags, so the result is empty or starts with a
    ''' space, and callers Trim it. Each positive amount is also added into a COL total, so every
    ''' call changes those totals whether or not its text is printed.
    ''' </summary>
    Protected Function RegistroDeEntradas_Observacoes(ByVal Linha As DataRow) As String
        Dim RetornoObservacoes As String = ""
        Dim RetornoC195 As Boolean = False
        Dim CFOP As String

        If Funcoes.MyVal(Linha.Item("ValorIPI").ToString.Trim) > 0 Then
            ' The formatted amount has every period removed. Under a culture that uses the period
            ' as the group separator, 1234.5 becomes 1234,50.
            RetornoObservacoes += Space(1) & "IPI: " & Format(Funcoes.MyVal(Linha.Item("ValorIPI").ToString.Trim), "###,###,##0.00").Replace(".", "")
            ' Running totals are kept as COL fields read through Funcoes.MyVal, so they accumulate
            ' across rows and calls for as long as the fields are not reset.
            COL06 = Funcoes.MyVal(COL06) + Funcoes.MyVal(Linha.Item("ValorIPI").ToString.Trim)
        End If

        If Funcoes.MyVal(Linha.Item("ValorST").ToString.Trim) > 0 Then
            RetornoObservacoes += Space(1) & "ST: " & Format(Funcoes.MyVal(Linha.Item("ValorST").ToString.Trim), "###,###,##0.00").Replace(".", "")
            COL07 = Funcoes.MyVal(COL07) + Funcoes.MyVal(Linha.Item("ValorST").ToString.Trim)
        End If

        If Funcoes.MyVal(Linha.Item("ValorDesconto").ToString.Trim) > 0 Then
            RetornoObservacoes += Space(1) & "DT: " & Format(Funcoes.MyVal(Linha.Item("ValorDesconto").ToString.Trim), "###,###,##0.00").Replace(".", "")
            COL08 = Funcoes.MyVal(COL08) + Funcoes.MyVal(Linha.Item("ValorDesconto").ToString.Trim)
        End If

        CFOP = Linha.Item("CFOP").ToString.Trim
        ' The DV tag carries no amount and is added only for these eight CFOP codes, compared as
        ' trimmed strings.
        If CFOP = "1201" OrElse CFOP = "1202" OrElse CFOP = "1410" OrElse CFOP = "1411" OrElse CFOP = "2201" OrElse CFOP = "2202" OrElse CFOP = "2410" OrElse CFOP = "2411" Then
            RetornoObservacoes += Space(1) & "DV"
        End If

        ' The FCP ST amount is tagged and accumulated like the others, into COL17.
        If Funcoes.MyVal(Linha.Item("VL_ICMS_ST_FCP").ToString.Trim) > 0 Then
            RetornoObservacoes += Space(1) & "FCP ST: " & Format(Funcoes.MyVal(Linha.Item("VL_ICMS_ST_FCP").ToString.Trim), "###,###,##0.00").Replace(".", "")
            COL17 = Funcoes.MyVal(COL17) + Funcoes.MyVal(Linha.Item("VL_ICMS_ST_FCP").ToString.Trim)
        End If

        RetornoC195 = RetornaObservacaoC195(CaixaEntrada, RetornoObservacoes, ANO, MES, "0", Linha.Item("NUM_DOC").ToString.Trim, Linha.Item("COD_PART").ToString.Trim)

        If RetornoC195 = True Then
        End If

        Return RetornoObservacoes
    End Function


#End Region

End Class
