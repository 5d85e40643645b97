' Prints the outgoing-documents fiscal register one month at a time, from the month of PeriodoDe
' to the month of PeriodoAte. For each month it can first rerun the ICMS calculation through
' TORROREXGia. It then runs PrTORROREXApuracaoICMS with @Funcao='S' and reads three result sets:
' document lines, totals by CFOP and totals by UF. The page and line counters (Pagina, PagSEQ,
' ContadorDeLinhas) are carried across months and sections, and the
' NovaLinha/MontaLinha/GravaLinha helpers write the output. The Finally block closes the
' connection and resets the counters, so each call starts a new book.
Option Strict Off
Option Explicit On
Imports TORROREXFuncoes
Imports System.Data.OleDb

Partial Public Class frmLivrosFiscais
    Inherits LivrosFiscaisBase

    'PARA LIVROS FISCAIS

    Private Sub RegistroDeSaidas()

        ' The month loop keeps the day of PeriodoDe, and AddMonths clamps it to the last day of
        ' shorter months, for example day 31 becomes day 28 or 29 in month 2. Only year and month
        ' are compared, so the shrinking day does no harm.
        Dim PeriodoCorrente As Date
        PeriodoCorrente = PeriodoDe

        ' PaginaAdicional = 1 reserves one sheet before UltimaFolha for the opening and closing
        ' terms, which is checked later through Pagina = UltimaFolha - PaginaAdicional.
        If cbTermoAutomatico.Checked Then
            PaginaAdicional = 1
        End If

        Try
            ' The connection is opened only if it is closed, and the Finally block closes it, so
            ' it stays open for every month of the loop.
            DB.ConnectionString = ConnectionString    'CONEXÃO COM O BANCO
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Both dates are compared as zero-padded yyyy-MM text, so text order matches date
            ' order. Only year and month are compared, so the month of PeriodoAte is included
            ' whatever the days of PeriodoDe and PeriodoAte.
            While Format(PeriodoCorrente, "yyyy-MM") <= Format(PeriodoAte, "yyyy-MM")

                ' Month 3 gives MES "03" and Competencia "03/" followed by the four-digit year;
                ' ANO and MES are also passed to TORROREXGia for the same month.
                Competencia = Format(PeriodoCorrente.Month, "00") & "/" & Format(PeriodoCorrente.Year, "0000")
                ANO = Format(PeriodoCorrente.Year, "0000")
                MES = Format(PeriodoCorrente.Month, "00")
                Dim TORROREXGia As New TORROREXGia(ConnectionString, CaixaEntrada, ANO, MES)
                TORROREXGia.TSPED = Me.TSPED
                TORROREXGia.CampoUltimoCalculo = "DtUltCalculoLivroICMS"

                ' The recalculation is skipped when OperacaoProibida is True.
                ' AlteraDataRecalculoApuracao runs only when Calcular("S") returns True. DoEvents
                ' lets the status label repaint before the long call.
                If OperacaoProibida = False Then
                    lblStatus.Text = "Cálculo da Apuração de ICMS. Operação pode demorar vários minutos."
                    Application.DoEvents()

                    If TORROREXGia.Calcular("S") = True Then
                        TORROREXGia.AlteraDataRecalculoApuracao()
                    End If
                End If


                lblStatus.Text = Format(PeriodoCorrente, "MM/yyyy") & " - Buscando registros da Gestão ( TORROREXLivrosFiscais )"
                Application.DoEvents()

                ' Year and month are put into the text through Funcoes.aspas, while CaixaEntrada
                ' goes through the "?" placeholder. OleDb matches placeholders by position, so
                ' this must stay the only "?" and its parameter the only one added after Clear; a
                ' Nothing value is sent as an empty string.
                SQL = "EXEC PrTORROREXApuracaoICMS" & Space(1)
                SQL = SQL & "@Funcao='S'," & Space(1)
                SQL += "@CaixaEntrada=?," & Space(1)
                SQL += "@Ano=" & Funcoes.aspas(PeriodoCorrente.Year) & "," & Space(1)
                SQL += "@Mes=" & Funcoes.aspas(Format(Val(PeriodoCorrente.Month), "00")) & Space(1)
                cmd.CommandText = SQL
                ' CommandTimeout is in seconds, which allows six minutes per month.
                cmd.CommandTimeout = 360
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(Me.CaixaEntrada, ""))

                Dim ds As New DataSet
                Dim da As New OleDbDataAdapter
                da.SelectCommand = cmd
                da.Fill(ds)

                ' A month with no result sets is skipped. Otherwise the code below reads
                ' Tables(0), (1) and (2), and all three must be returned.
                If Format(PeriodoDe, "dd-MM-yyyy") = Format(PeriodoAte, "dd-MM-yyyy") OrElse ds.Tables.Count = 0 Then
                    If ds.Tables.Count = 0 Then
                        GoTo PULAPERIODO
                    End If
                End If

                ' The document section runs only if table 0 has rows; the progress bar counts rows
                ' 0 to Count - 1.
                If ds.Tables(0).Rows.Count > 0 Then

                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = ds.Tables(0).Rows.Count - 1
                    ProgressBar1.Value = 0

                    ContadorDeLinhas = 0

                    'INICIO DA CRIACAO DAS FOLHAS DO LIVRO
                    If Pagina = 0 Then
                        RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)
                    Else
                        Pagina += 1
                        PagSEQ += 1
                    End If
                    RegistroDeSaidas_Header(PeriodoCorrente)


                    Dim ds2 As String
                    Dim varregofechada As Boolean
                    Dim seleciona() As DataRow

                    Dim row As Integer
                    For row = 0 To ds.Tables(0).Rows.Count - 1

                        ProgressBar1.Value = row
                        lblStatus.Text = Format(PeriodoCorrente, "MM/yyyy") & " - Montando os arquivos com os registros da Gestão ( TORROREXApuracaoICMS ) dos " & Relatorio & " - " & row & " de " & (ds.Tables(0).Rows.Count - 1)
                        Application.DoEvents()

                        ds2 = ""
                        ds2 += "NUM_DOC =" & Funcoes.aspas(ds.Tables(0).Rows(row).Item("NUM_DOC").ToString.Trim)
                        ds2 += "AND DT_DOC =" & Funcoes.aspas(ds.Tables(0).Rows(row).Item("DT_DOC").ToString.Trim)

                        ' The rows with the same NUM_DOC and DT_DOC are printed together. Row then
                        ' jumps to the last of them, for example from 0 to 0 + 3 - 1 = 2 when
                        ' there are three, and Next moves it to 3. This assumes the stored
                        ' procedure returns the rows of one document next to each other.
                        seleciona = ds.Tables(0).Select(ds2)
                        varregofechada = False
                        If varregofechada = False Then       'VARREGO O ARRAY (ds.Tables(0)) PARA SOMAR TODAS AS LINHAS DESTA NOTA/CHAVE
                            varregofechada = True
                            row = row + seleciona.Length - 1          'E PULO PARA A ULTIMA LINHA, para nao repetir.
                        End If

                        ' Breaks the page if the group plus one spacer line would not fit. With 50
                        ' usable lines, 47 used and a 3-line group, 47 + 3 + 1 = 51 > 50: the
                        ' remaining 3 lines are padded, the page summary printed and a new header
                        ' started. A 2-line group gives 50 and fits.
                        If QtdeLinhasUteis < (ContadorDeLinhas + seleciona.Length + 1) Then
                            AvancaLinhas(QtdeLinhasUteis - ContadorDeLinhas)
                            RegistroDeSaidas_Sumario()

                            ContadorDeLinhas = 0
                            ' At UltimaFolha - 1, numbering restarts from txtPrimeiraFolha: Pagina
                            ' is set to first - 1 and the += 1 below makes it the first sheet.
                            ' PagSEQ keeps counting without restart.
                            If Pagina = UltimaFolha - 1 Then 'Se é o termo de encerramento posiciona.
                                Pagina = Val(txtPrimeiraFolha.Text) - 1
                            End If

                            Pagina += 1
                            PagSEQ = PagSEQ + 1
                            RegistroDeSaidas_Header(PeriodoCorrente)
                        End If

                        RegistroDeSaidas_AdicionaLinha(PeriodoCorrente, seleciona)

                        ' The spacer line is written and counted only when the counter is nonzero
                        ' after the group has been added.
                        If ContadorDeLinhas <> 0 Then
                            AvancaLinhas(1)

                            ContadorDeLinhas += 1
                            RegistroDeSaidas_ConferenciaDasLinhas(PeriodoCorrente)
                        End If

                    Next

                    ' Pads the page so that three lines remain for the totals: with 50 usable and
                    ' 40 used, 7 lines are advanced. If this was the last sheet of the book, the
                    ' terms page is printed when one is reserved. A new book is then started at
                    ' txtPrimeiraFolha with its own header.
                    If ContadorDeLinhas = QtdeLinhasUteis Then
                        AvancaLinhas((QtdeLinhasUteis - ContadorDeLinhas) - 3)
                        RegistroDeSaidas_Sumario()
                        RegistroDeSaidas_Sumario_Final()
                        If Pagina = UltimaFolha - PaginaAdicional Then     'Se é o termo de encerramento posiciona.
                            If PaginaAdicional = 1 Then
                                Pagina += 1
                                PagSEQ += 1
                                RegistroDe_E_S_TermosDe_A_E()
                            End If
                            Pagina = Val(txtPrimeiraFolha.Text.Trim)
                            PagSEQ += 1
                            ContadorDeLinhas = 0
                            RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)
                            RegistroDeSaidas_Header(PeriodoCorrente)
                        End If

                    ElseIf ContadorDeLinhas < QtdeLinhasUteis Then   'FINALIZA COM A "SOMA" E O "SUMARIO"
                        'Se linhas usadas é menor que o máximo significa que 
                        'deve-se finalizar com a "SOMA" e o "SUMARIO"
                        AvancaLinhas((QtdeLinhasUteis - ContadorDeLinhas) - 3)
                        RegistroDeSaidas_Sumario()
                        RegistroDeSaidas_Sumario_Final()
                        If Pagina = UltimaFolha - PaginaAdicional Then     'Se é o termo de encerramento posiciona.
                            If PaginaAdicional = 1 Then
                                Pagina += 1
                                PagSEQ += 1
                                RegistroDe_E_S_TermosDe_A_E()
                            End If
                            Pagina = Val(txtPrimeiraFolha.Text.Trim)
                            PagSEQ += 1
                            ContadorDeLinhas = 0
                            RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)
                            RegistroDeSaidas_Header(PeriodoCorrente)
                        End If
                    End If

                End If


                ' The CFOP summary starts on a new page, except that at UltimaFolha - 1 the
                ' numbering wraps to txtPrimeiraFolha. When Pagina is already at or past
                ' UltimaFolha it is left unchanged.
                If ds.Tables(1).Rows.Count > 0 Then
                    'SUMARIO POR CFOP
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = ds.Tables(1).Rows.Count - 1
                    ProgressBar1.Value = 0
                    ContadorDeLinhas = 0
                    If Pagina = UltimaFolha - 1 Then
                        Pagina = Val(txtPrimeiraFolha.Text)
                        PagSEQ += 1
                    ElseIf Pagina < UltimaFolha Then
                        Pagina += 1
                        PagSEQ += 1
                    End If
                    RegistroDeSaidas_Header_Apuracao(PeriodoCorrente)

                    Dim row As Integer
                    Dim Resumo As String = ""
                    For row = 0 To ds.Tables(1).Rows.Count - 1
                        ' A new group begins when the first digit of the CFOP changes. Because
                        ' Resumo starts empty, the first row always opens a group, so
                        ' Sumario_Apuracao runs before it too. CFOPs 5102 and 5405 share group
                        ' "5", and 6102 opens group "6"; rows must come sorted by CFOP so each
                        ' digit forms one group.
                        If Resumo.Trim <> Mid(ds.Tables(1).Rows(row).Item("CFOP").ToString.Trim, 1, 1) Then
                            RegistroDeSaidas_Sumario_Apuracao()
                            NovaLinha()
                            MontaLinha(ds.Tables(1).Rows(row).Item("Descricao").ToString.Trim, 1, "")
                            GravaLinha()
                        End If

                        NovaLinha()
                        MontaLinha(ds.Tables(1).Rows(row).Item("CFOP").ToString.Trim, 1, "")
                        ' Each amount is right-aligned in 23 characters starting at columns 8, 31,
                        ' 54, 77 and 100. The separators follow the current culture.
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorContabil").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 8, "")
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorBase").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 31, "")
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorImposto").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 54, "")
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorIsento").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 77, "")
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorOutras").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 100, "")
                        GravaLinha()

                        ' The five amounts of each row are added twice, into COL01–COL05 and into
                        ' COL06–COL10. MyVal turns each running total back into a number before
                        ' adding.
                        COL01 = Funcoes.MyVal(COL01) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorContabil").ToString.Trim)
                        COL02 = Funcoes.MyVal(COL02) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorBase").ToString.Trim)
                        COL03 = Funcoes.MyVal(COL03) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorImposto").ToString.Trim)
                        COL04 = Funcoes.MyVal(COL04) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorIsento").ToString.Trim)
                        COL05 = Funcoes.MyVal(COL05) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorOutras").ToString.Trim)
                        COL06 = Funcoes.MyVal(COL06) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorContabil").ToString.Trim)
                        COL07 = Funcoes.MyVal(COL07) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorBase").ToString.Trim)
                        COL08 = Funcoes.MyVal(COL08) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorImposto").ToString.Trim)
                        COL09 = Funcoes.MyVal(COL09) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorIsento").ToString.Trim)
                        COL10 = Funcoes.MyVal(COL10) + Funcoes.MyVal(ds.Tables(1).Rows(row).Item("ValorOutras").ToString.Trim)

                        Resumo = Mid(ds.Tables(1).Rows(row).Item("CFOP").ToString.Trim, 1, 1)
                    Next

                    ' Closes the last CFOP group, which the loop leaves open, and then prints the
                    ' final totals.
                    RegistroDeSaidas_Sumario_Apuracao()
                    RegistroDeSaidas_Sumario_Apuracao_Final()
                End If


                ' The UF summary follows on the same page after five blank lines. It has four
                ' amount columns and no page-break check inside its loop.
                If ds.Tables(2).Rows.Count > 0 Then
                    'SUMARIO POR UF ORIGEM
                    ProgressBar1.Visible = True
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = ds.Tables(2).Rows.Count - 1
                    ProgressBar1.Value = 0

                    AvancaLinhas(5)
                    RegistroDeSaidas_Header_Apuracao_UF(PeriodoCorrente)

                    Dim row As Integer
                    For row = 0 To ds.Tables(2).Rows.Count - 1
                        NovaLinha()
                        MontaLinha(ds.Tables(2).Rows(row).Item("UF").ToString.Trim, 1, "")
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(2).Rows(row).Item("ValorContabil").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 8, "")
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(2).Rows(row).Item("ValorBase").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 31, "")
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(2).Rows(row).Item("ValorOutras").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 54, "")
                        MontaLinha(Format(Funcoes.MyVal(ds.Tables(2).Rows(row).Item("ValorFonte").ToString.Trim), "###,###,##0.00").PadLeft(23, Space(1)), 77, "")
                        GravaLinha()
                    Next

                End If


                ' After all three sections, reaching the last sheet prints the reserved terms page
                ' and starts a new book. The opening of that book increases PagSEQ and resets the
                ' line counter.
                If Pagina = UltimaFolha - PaginaAdicional Then     'Se é o termo de encerramento posiciona.
                    If PaginaAdicional = 1 Then
                        Pagina += 1
                        PagSEQ += 1
                        RegistroDe_E_S_TermosDe_A_E()
                    End If

                    PagSEQ += 1
                    ContadorDeLinhas = 0
                    RegistroDeSaidas_CriacaoDeLivro(PeriodoCorrente)
                    RegistroDeSaidas_Header(PeriodoCorrente)

                End If

' Months without result sets jump here, so the month still advances and the loop cannot repeat
' forever.
PULAPERIODO:
                PeriodoCorrente = PeriodoCorrente.AddMonths(1)
            End While

        Catch eAccess As System.Data.OleDb.OleDbException
            ' OleDb errors are caught first, with their own message. Either catch ends the whole
            ' loop, so the months after the failing one are not printed.
            MsgBox("Mensagem do Banco de Dados: " & eAccess.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs on success or error. QtdeLinhasUteis is reset to 0 here and is never set in
            ' this method, so the caller must set it before each call. Otherwise the check in the
            ' document loop breaks the page for every group.
            cmd.Parameters.Clear()
            ProgressBar1.Visible = False
            If DB.State = ConnectionState.Open Then DB.Close()
            lblStatus.Text = ""
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
            Pagina = 0
            ContadorDeLinhas = 0
            QtdeLinhasUteis = 0
            NumeroDaOrdem = 0
        End Try
    End Sub


End Class
