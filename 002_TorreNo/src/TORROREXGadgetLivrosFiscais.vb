' Prints the outgoing-entries register month by month into a fixed-page line layout, using the
' shared line helpers NovaLinha, MontaLinha, GravaLinha and AvancaLinhas. For each month from
' PeriodoDe through PeriodoAte, CarregaLivro fills DS, and three of its tables are printed in
' order: document lines (table 0), CFOP totals (table 1) and per-UF totals (table 2). Paging state
' held by the class (Pagina, PagSEQ, ContadorDeLinhas, QtdeLinhasUteis, UltimaFolha) decides when
' a page is closed with a summary and a new one is opened with a header. The same state decides
' when a book ends, optionally after a terms page, and a new book begins. On exit the connection
' is closed and the paging counters and progress controls are reset.
Imports TORROREXFuncoes
Imports CrystalDecisions
Partial Public Class TORROREXGadgetLivrosFiscais
    Inherits LivrosFiscaisBase

#Region " Tratamento do RegistroDeSaidas "

    ''' <summary>
    ''' Runs on a single open connection across all months, so an exception in any month stops the
    ''' remaining months and goes straight to the cleanup in Finally.
    ''' </summary>
    Private Sub RegistroDeSaidas()
        Dim PeriodoCorrente As Date
        Dim PrimeiraExecucao As Boolean
        Dim Linhas() As System.Data.DataRow
        Dim UF As String
        Dim QueryComplementar As String

        PeriodoCorrente = PeriodoDe

        ' PaginaAdicional is set to 1 here only when the box is checked; otherwise it keeps the
        ' value it already had. Book endings compare Pagina with UltimaFolha minus this value,
        ' which reserves the last sheet for the terms page.
        If cbTermoAutomatico.Checked = True Then
            PaginaAdicional = 1
        End If

        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            ' Opens the connection only when it is closed, so an already open connection is reused
            ' rather than reopened.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The months are compared as "yyyy-MM" strings, which sort the same way as the
            ' dates, so every month from PeriodoDe through PeriodoAte is processed once.
            Do While Format(PeriodoCorrente, "yyyy-MM") <= Format(PeriodoAte, "yyyy-MM")
                ' Competencia, Ano and Mes are the strings the load and header routines use for
                ' this month; for example, month 3 gives Mes "03" and a Competencia starting with
                ' "03/".
                Competencia = Format(PeriodoCorrente.Month, "00") & "/" & Format(PeriodoCorrente.Year, "0000")
                Ano = Format(PeriodoCorrente.Year, "0000")
                Mes = Format(PeriodoCorrente.Month, "00")
                lblStatus.Text = Format(PeriodoCorrente, "MM/yyyy") & " - Buscando registros da Gestão ( TORROREXLivrosFiscais )"
                ' Lets the status label repaint and keeps the form responsive during the long
                ' loop.
                Application.DoEvents()

                CarregaLivro(CaixaEntrada, Mes, Ano, IND_OPER)

                If DS.Tables(0).Rows.Count > 0 Then

                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ' Maximum is Count - 1 because Value is set from the zero-based row index i
                    ' below.
                    ProgressBar1.Maximum = DS.Tables(0).Rows.Count - 1

                    ProgressBar1.Value = 0

                    ContadorDeLinhas = 0

                    ' Pagina is 0 only at the first month after a reset (Finally sets it to 0), so
                    ' only then is the book's opening created; later months continue on the next
                    ' page.
                    If Pagina = 0 Then

                        RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)

                    Else

                        Pagina = Pagina + 1
                        PagSEQ = PagSEQ + 1
                    End If
                    RegistroDeSaidas_Header(PeriodoCorrente)
                    For i As Integer = 0 To DS.Tables(0).Rows.Count - 1

                        ProgressBar1.Value = i
                        lblStatus.Text = Format(PeriodoCorrente, "MM/yyyy") & " - Montando os arquivos com os registros da Gestão ( TORROREXApuracaoICMS ) dos " & Relatorio & " - " & CType(i, String) & " de " & CType(DS.Tables(0).Rows.Count - 1, String)
                        Application.DoEvents()

                        QueryComplementar = ""
                        ' Builds a DataTable.Select filter that matches every row of the current
                        ' document by NUM_DOC and DT_DOC, each value passed through Funcoes.aspas.
                        QueryComplementar = QueryComplementar + ("NUM_DOC =" & Funcoes.aspas(DS.Tables(0).Rows(i).Item("NUM_DOC").ToString.Trim))
                        QueryComplementar = QueryComplementar + ("AND DT_DOC =" & Funcoes.aspas(DS.Tables(0).Rows(i).Item("DT_DOC").ToString.Trim))

                        Linhas = DS.Tables(0).Select(QueryComplementar)
                        ' PrimeiraExecucao is set to False just before the test, so the skip below
                        ' runs for every document.
                        PrimeiraExecucao = False

                        If PrimeiraExecucao <> True Then
                            PrimeiraExecucao = True
                            ' Moves i past the other rows of this document, so each document is
                            ' printed once; this relies on rows of the same document being
                            ' adjacent in table 0.
                            i = i + Linhas.Length - 1
                        End If


                        ' Breaks the page when the remaining lines cannot hold the document's rows
                        ' plus one separator. With QtdeLinhasUteis 50, ContadorDeLinhas 47 and 3
                        ' rows, 50 < 51, so 3 blank lines fill the page before the summary.
                        If (QtdeLinhasUteis < ContadorDeLinhas + Linhas.Length + 1) Then
                            AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas)
                            RegistroDeSaidas_Sumario()
                            ContadorDeLinhas = 0
                            ' At sheet UltimaFolha - 1, Pagina is set to the first sheet minus 1,
                            ' so the increment below restarts numbering at txtPrimeiraFolha.
                            If Pagina = UltimaFolha - 1 Then
                                Pagina = Val(txtPrimeiraFolha.Text) - 1
                            End If
                            Pagina = Pagina + 1
                            PagSEQ = PagSEQ + 1
                            RegistroDeSaidas_Header(PeriodoCorrente)
                        End If

                        RegistroDeSaidas_AdicionaLinha(PeriodoCorrente, Linhas)

                        ' When the page holds at least one line, one blank separator line is
                        ' advanced and counted before ConferenciaDasLinhas runs.
                        If ContadorDeLinhas <> 0 Then
                            AvancaLinhas(1)
                            ContadorDeLinhas = ContadorDeLinhas + 1
                            RegistroDeSaidas_ConferenciaDasLinhas(PeriodoCorrente)
                        End If

                    Next
                    ' Runs when the last document exactly filled the page. The page is closed, a
                    ' fresh page is opened and padded down to its last three lines; with 50 useful
                    ' lines, AvancaLinhas(47) runs, and the closing summaries go there.
                    If ContadorDeLinhas = QtdeLinhasUteis Then
                        RegistroDeSaidas_Sumario()
                        ContadorDeLinhas = 0
                        If Pagina = UltimaFolha - 1 Then
                            Pagina = Val(txtPrimeiraFolha.Text) - 1
                        End If
                        Pagina = Pagina + 1
                        PagSEQ = PagSEQ + 1
                        RegistroDeSaidas_Header(PeriodoCorrente)
                        AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas - 3)
                        RegistroDeSaidas_Sumario()
                        RegistroDeSaidas_Sumario_Final()

                        ' The book ends at UltimaFolha - PaginaAdicional. A terms page is printed
                        ' first only when PaginaAdicional is 1; then numbering restarts at
                        ' txtPrimeiraFolha and a new book with a header is opened.
                        If Pagina = UltimaFolha - PaginaAdicional Then
                            If PaginaAdicional = 1 Then
                                Pagina = Pagina + 1
                                PagSEQ = PagSEQ + 1
                                RegistroDe_E_S_TermosDe_A_E()
                            End If
                            Pagina = Val(txtPrimeiraFolha.Text.Trim)
                            PagSEQ = PagSEQ + 1
                            ContadorDeLinhas = 0
                            RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)
                            RegistroDeSaidas_Header(PeriodoCorrente)
                        End If
                    Else
                        ' Runs when the page still has room: it pads to three lines before the end
                        ' and prints the closing summaries there.
                        If (ContadorDeLinhas < QtdeLinhasUteis) Then
                            AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas - 3)
                            RegistroDeSaidas_Sumario()
                            RegistroDeSaidas_Sumario_Final()

                            If Pagina = UltimaFolha - PaginaAdicional Then
                                If PaginaAdicional = 1 Then
                                    Pagina = Pagina + 1
                                    PagSEQ = PagSEQ + 1
                                    RegistroDe_E_S_TermosDe_A_E()
                                End If
                                Pagina = Val(txtPrimeiraFolha.Text.Trim)
                                PagSEQ = PagSEQ + 1
                                ContadorDeLinhas = 0
                                RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)
                                RegistroDeSaidas_Header(PeriodoCorrente)
                            End If
                        End If
                    End If

                End If

                If DS.Tables(1).Rows.Count > 0 Then

                    ProgressBar1.Visible = True

                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = DS.Tables(1).Rows.Count - 1

                    ProgressBar1.Value = 0

                    ContadorDeLinhas = 0

                    ' The apuração section starts on a new page. At sheet UltimaFolha - 1
                    ' numbering wraps to txtPrimeiraFolha; below that it simply increments. At
                    ' UltimaFolha or above, Pagina is left unchanged.
                    If Pagina = UltimaFolha - 1 Then
                        Pagina = Val(txtPrimeiraFolha.Text)
                        PagSEQ = PagSEQ + 1
                    ElseIf Pagina < UltimaFolha Then
                        Pagina = Pagina + 1
                        PagSEQ = PagSEQ + 1
                    End If

                    RegistroDeSaidas_Header_Apuracao(PeriodoCorrente)

                    ' UF holds the first character of the previous row's CFOP. It starts empty, so
                    ' the first row always triggers the group break.
                    UF = ""

                    For i As Integer = 0 To DS.Tables(1).Rows.Count - 1

                        ' A change in the first CFOP character closes the previous group with
                        ' Sumario_Apuracao and prints the new group's description. For CFOPs 5102,
                        ' 5405, 6102 the break occurs before 5102 and again before 6102.
                        If UF.Trim <> Mid(DS.Tables(1).Rows(i).Item("CFOP").ToString.Trim, 1, 1) Then
                            RegistroDeSaidas_Sumario_Apuracao()
                            NovaLinha()
                            MontaLinha(DS.Tables(1).Rows(i).Item("Descricao").ToString.Trim, 1, "")
                            GravaLinha()
                        End If
                        NovaLinha()
                        MontaLinha(DS.Tables(1).Rows(i).Item("CFOP").ToString.Trim, 1, "")
                        ' Each amount goes through Funcoes.MyVal, is formatted with thousands
                        ' grouping and two decimals, then is left-padded to 23 characters so that
                        ' it ends just before the next start column (8, 31, 54, 77, 100).
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_CONTABIL").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 8, "")
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_BASE").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 31, "")
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_ICMS").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 54, "")
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_ISENTO").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 77, "")
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_OUTRAS").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 100, "")
                        GravaLinha()
                        ' Each of the five amounts is added to two accumulators: COL01 to COL05
                        ' and COL06 to COL10 receive the same values in the same order.
                        COL01 = Funcoes.MyVal(COL01) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_CONTABIL").ToString.Trim)
                        COL02 = Funcoes.MyVal(COL02) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_BASE").ToString.Trim)
                        COL03 = Funcoes.MyVal(COL03) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_ICMS").ToString.Trim)
                        COL04 = Funcoes.MyVal(COL04) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_ISENTO").ToString.Trim)
                        COL05 = Funcoes.MyVal(COL05) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_OUTRAS").ToString.Trim)
                        COL06 = Funcoes.MyVal(COL06) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_CONTABIL").ToString.Trim)
                        COL07 = Funcoes.MyVal(COL07) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_BASE").ToString.Trim)
                        COL08 = Funcoes.MyVal(COL08) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_ICMS").ToString.Trim)
                        COL09 = Funcoes.MyVal(COL09) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_ISENTO").ToString.Trim)
                        COL10 = Funcoes.MyVal(COL10) + Funcoes.MyVal(DS.Tables(1).Rows(i).Item("VALOR_OUTRAS").ToString.Trim)
                        UF = Mid(DS.Tables(1).Rows(i).Item("CFOP").ToString.Trim, 1, 1)
                    Next
                    ' Closes the last CFOP group, which has no following change to trigger its
                    ' summary, then prints the final totals.
                    RegistroDeSaidas_Sumario_Apuracao()
                    RegistroDeSaidas_Sumario_Apuracao_Final()
                End If

                If DS.Tables(2).Rows.Count > 0 Then

                    ProgressBar1.Visible = True

                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = DS.Tables(2).Rows.Count - 1

                    ProgressBar1.Value = 0

                    ' Leaves five blank lines between the CFOP totals and the per-UF section on
                    ' the same page.
                    AvancaLinhas(5)

                    RegistroDeSaidas_Header_Apuracao_UF(PeriodoCorrente)

                    For i As Integer = 0 To DS.Tables(2).Rows.Count - 1

                        NovaLinha()
                        MontaLinha(DS.Tables(2).Rows(i).Item("UF").ToString.Trim, 1, "")
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(2).Rows(i).Item("VALOR_CONTABIL").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 8, "")
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(2).Rows(i).Item("VALOR_BASE").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 31, "")
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(2).Rows(i).Item("VALOR_OUTRAS").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 54, "")
                        MontaLinha((Format(Funcoes.MyVal(DS.Tables(2).Rows(i).Item("VAlOR_ST").ToString.Trim), "###,###,##0.00")).PadLeft(23, Space(1)), 77, "")
                        GravaLinha()
                    Next
                End If

                ' Performs the same end-of-book check after all three tables. This path does not
                ' reset Pagina to txtPrimeiraFolha before opening the new book.
                If Pagina = UltimaFolha - PaginaAdicional Then
                    If PaginaAdicional = 1 Then
                        Pagina = Pagina + 1
                        PagSEQ = PagSEQ + 1
                        RegistroDe_E_S_TermosDe_A_E()
                    End If
                    PagSEQ = PagSEQ + 1
                    ContadorDeLinhas = 0
                    RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)
                    RegistroDeSaidas_Header(PeriodoCorrente)
                End If

                ' Moves to the next month. The loop test compares only year and month, so the day
                ' part of PeriodoDe does not affect which months are processed.
                PeriodoCorrente = PeriodoCorrente.AddMonths(1)
            Loop

        Catch ex As System.Data.OleDb.OleDbException
            ' Database errors are reported with the provider's message. Either catch ends the run
            ' for all remaining months.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally

            ProgressBar1.Visible = False

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            lblStatus.Text = ""
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
            ' Resetting Pagina to 0 makes the next run start by creating a new book.
            ' QtdeLinhasUteis and NumeroDaOrdem are also cleared here, so they must be set again
            ' before another call.
            Pagina = 0
            ContadorDeLinhas = 0
            QtdeLinhasUteis = 0
            NumeroDaOrdem = 0
        End Try

    End Sub

#End Region

End Class
