' Builds two fiscal-book outputs from stored-procedure result sets: the IPI apportionment book,
' gathered over a range of months and shown once in a report viewer, and the ICMS-ST section,
' which appends one month's rows to a table supplied by the caller. Both methods share the form's
' DB connection, cmd command and SQL string. Each opens the connection only if it is closed and
' closes it in its Finally block, so a caller that needs it open afterwards must reopen it. Each
' result set is mapped by its position in the DataSet to Layout and Folha codes that place the
' rows in the report. Errors are shown in a message box and not rethrown.
Imports TORROREXFuncoes

Partial Public Class frmLivrosFiscais
    Inherits LivrosFiscaisBase

#Region " Variaveis "

    'Variaveis Livro Registro de Apuracao de ICMS 

#End Region

#Region "Livro de Registro de Apuração Do IPI"
    ''' <summary>
    ''' Runs PrTORROREXLivroIPI once per month from PeriodoDe to PeriodoAte and collects every
    ''' month's rows in one typed table. The report is bound and shown only after the whole range
    ''' has been read.
    ''' </summary>
    Private Sub RegistroDeApuracaoIPI()

        ' This is the month cursor. AddMonths clamps the day, so a start on day 31 continues on
        ' day 28 or 29 in February, and then on that day. Only year and month are read afterwards,
        ' so the clamped day has no effect.
        Dim Periodo As Date = PeriodoDe

        Try

            ' An already open connection is reused. The Finally block still closes it, whoever
            ' opened it.
            If DB.State = ConnectionState.Closed Then
                DB.ConnectionString = ConnectionString
                cmd.Connection = DB
                DB.Open()
            End If

            ' A single table holds the rows of all months. Each row carries MES and COMPETENCIA,
            ' so the months can still be told apart.
            Dim TabelaRegistroApuracaoIPI As New Relatorio.Livro_RegistroApuracaoIPIDataTable
            TabelaRegistroApuracaoIPI.Namespace = "Livro_RegistroApuracaoIPI"

            ' The months are compared as "yyyy-MM" text, which sorts in date order because every
            ' part is zero-padded. Only year and month are compared, so the last month is included
            ' even when PeriodoAte's day is earlier than PeriodoDe's day.
            While Format(Periodo, "yyyy-MM") <= Format(PeriodoAte, "yyyy-MM")

                lblStatus.Text = Format(Periodo, "MM/yyyy")

                ' The month is zero-padded to two digits and the year to four, giving text such as
                ' "03/" followed by the year.
                Competencia = Format(Periodo.Month, "00") & "/" & Format(Periodo.Year, "0000")

                ' DoEvents lets the status label repaint between queries. It also lets the form
                ' handle other clicks while the loop is still running.
                Application.DoEvents()

                SQL = "EXEC	PrTORROREXLivroIPI"

                ' Values are concatenated into the EXEC text, not bound as command parameters. The
                ' month goes through Format "00", so month 3 is sent as 03.
                SQL += " @CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & "," & Space(1)
                SQL += " @Ano=" & Funcoes.aspas(Periodo.Year) & "," & Space(1)
                SQL += " @Mes =" & Funcoes.aspas(Format(Val(Periodo.Month), "00"))

                cmd.CommandText = SQL
                ' A CommandTimeout of 0 makes OleDb wait with no limit, so a slow month blocks the
                ' loop until the query returns.
                cmd.CommandTimeout = 0

                Dim DS As New DataSet

                Dim dat As New OleDb.OleDbDataAdapter
                dat.SelectCommand = cmd
                ' Fill adds one DataTable per result set. Table 0 is read as CFOP totals and table
                ' 1 as adjustment lines. Rows of any later table are still added, but carry only
                ' MES and COMPETENCIA.
                dat.Fill(DS)

                ' This is checked when both period bounds are the same day and for any month with
                ' no result sets, so such a month never reaches the progress bar setup.
                If Format(PeriodoDe, "dd-MM-yyyy") = Format(PeriodoAte, "dd-MM-yyyy") OrElse DS.Tables.Count = 0 Then

                    'Se não existir valores passa para o proximo mês
                    If DS.Tables.Count = 0 Then Periodo = Periodo.AddMonths(1) : Continue While

                End If

                ' With two result sets the range is 0..1. Value is set to 0 here and is not
                ' advanced inside the loops below.
                ProgressBar1.Visible = True
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = DS.Tables.Count - 1
                ProgressBar1.Value = 0

                For R As Integer = 0 To DS.Tables.Count - 1

                    For index As Integer = 0 To DS.Tables(R).Rows.Count - 1

                        ' NewRow gives a row with the table's columns. It becomes part of the
                        ' table only at Rows.Add below.
                        Dim DR As Relatorio.Livro_RegistroApuracaoIPIRow = TabelaRegistroApuracaoIPI.NewRow

                        With DR

                            .MES = Format(Periodo, "MM")

                            .COMPETENCIA = Format(Periodo, "MM/yyyy")

                            If R = 0 Then

                                ' The first character of the trimmed CFOP picks the heading. For
                                ' example, 5102 gives "5" and the 5000 outflow heading. Any other
                                ' first character, or an empty CFOP, leaves GRU01 unset.
                                Dim TIPO As String = Mid(DS.Tables(0).Rows(index).Item("CFOP").ToString.Trim, 1, 1)

                                If TIPO = "1" Then
                                    .GRU01 = "1000 - Entradas e/ou Aquisição de Serviços no Estado"
                                ElseIf TIPO = "2" Then
                                    .GRU01 = "2000 - Entradas e/ou Aquisição de Serviços de outros Estados"
                                ElseIf TIPO = "3" Then
                                    .GRU01 = "3000 - Entradas e/ou Aquisição de Serviços no Exterior"
                                ElseIf TIPO = "5" Then
                                    .GRU01 = "5000 - Saídas e/ou Aquisição de Serviços no Estado"
                                ElseIf TIPO = "6" Then
                                    .GRU01 = "6000 - Saídas e/ou Aquisição de Serviços de outros Estados"
                                ElseIf TIPO = "7" Then
                                    .GRU01 = "7000 - Saídas e/ou Aquisição de Serviços no Exterior"
                                End If

                                ' Folha is set only when TipoDocumento equals exactly "Entradas"
                                ' or "Saidas". The comparison is case-sensitive, so any other text
                                ' leaves Folha unset.
                                .Layout = "1"

                                .TIPODOCUMENTO = DS.Tables(0).Rows(index).Item("TipoDocumento").ToString.Trim

                                If .TIPODOCUMENTO = "Entradas" Then
                                    .Folha = "1"
                                ElseIf .TIPODOCUMENTO = "Saidas" Then
                                    .Folha = "2"
                                End If

                                .GRU02 = DS.Tables(0).Rows(index).Item("CFOP").ToString.Trim
                                ' These copy the trimmed text as returned. The adjustment values
                                ' further down go through Funcoes.MyVal instead. Looking up
                                ' "OUTRos" by name works whatever its case, because DataTable
                                ' column lookup ignores case when the name is unambiguous.
                                .VL_CONTABIL = DS.Tables(0).Rows(index).Item("ValorContabil").ToString.Trim
                                .VL_BC_IPI = DS.Tables(0).Rows(index).Item("BaseCalculo").ToString.Trim
                                .VL_IPI = DS.Tables(0).Rows(index).Item("Imposto").ToString.Trim
                                .VL_ISENTOS = DS.Tables(0).Rows(index).Item("Isentas").ToString.Trim
                                .VL_OUTRAS = DS.Tables(0).Rows(index).Item("OUTRos").ToString.Trim

                            ElseIf R = 1 Then

                                ' Every adjustment line of the month goes to Folha 3 with Layout
                                ' 2, after the CFOP pages.
                                .Folha = "3"

                                .Layout = "2"

                                .GRU01 = DS.Tables(1).Rows(index).Item("GRU01").ToString.Trim
                                .GRU02 = DS.Tables(1).Rows(index).Item("GRU02").ToString.Trim
                                .DescGRU01 = DS.Tables(1).Rows(index).Item("DescGru01").ToString.Trim
                                .DESC_COMP = DS.Tables(1).Rows(index).Item("DESC_COMP").ToString.Trim
                                .VL_AJUSTE = Funcoes.MyVal(DS.Tables(1).Rows(index).Item("VL_AJUSTE").ToString.Trim)
                                .VL_TOPICO = Funcoes.MyVal(DS.Tables(1).Rows(index).Item("VL_TOPICO").ToString.Trim)

                            End If

                        End With

                        TabelaRegistroApuracaoIPI.Rows.Add(DR)

                    Next

                Next

                ' This is where months that had data advance. Empty months advance in the Continue
                ' branch above, so each pass moves exactly one month forward.
                Periodo = Periodo.AddMonths(1)

            End While

            Dim DSIPI As New DataSet

            ' SetDataSource below receives DSIPI.Tables(0), which is this same accumulated table.
            DSIPI.Tables.Add(TabelaRegistroApuracaoIPI)

            Dim RPT_Livro_RegistroApuracaoIPI As New rpt_Livro_RegistroApuracaoIPI

            ' Each value is wrapped in single quotes to form a string literal in the report
            ' formula. Only the company name has its embedded quotes doubled, so a name containing
            ' an apostrophe stays a single literal.
            RPT_Livro_RegistroApuracaoIPI.DataDefinition.FormulaFields("CaixaEntradaCNPJ").Text = "'" & CaixaEntrada & "'"
            RPT_Livro_RegistroApuracaoIPI.DataDefinition.FormulaFields("CaixaEntradaNome").Text = "'" & Replace(CaixaEntradaNome, "'", "''") & "'"
            RPT_Livro_RegistroApuracaoIPI.DataDefinition.FormulaFields("CaixaEntradaIE").Text = "'" & CaixaEntradaIE & "'"
            RPT_Livro_RegistroApuracaoIPI.DataDefinition.FormulaFields("TermoUtilizado").Text = "'" & TermoUtilizado.ToUpper & "'"

            RPT_Livro_RegistroApuracaoIPI.SetDataSource(DSIPI.Tables(0))

            Dim VIEW As New rptViewer

            VIEW.rptDocument = RPT_Livro_RegistroApuracaoIPI

            ' ShowDialog blocks until the viewer closes. The Finally block therefore closes DB and
            ' resets the progress bar only after the user closes the report.
            VIEW.ShowDialog()

        Catch ex As OleDb.OleDbException

            ' After the message the method simply ends, and no report is shown for any of the
            ' months read so far.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception

            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            ' Runs on both success and failure. The bar is returned to a 0..0 range and hidden,
            ' and the status label is cleared.
            ProgressBar1.Visible = False
            If DB.State = ConnectionState.Open Then DB.Close()
            lblStatus.Text = ""

            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False

        End Try

    End Sub
#End Region

#Region "Apuracao de ICMS-ST"
    Public Sub RegistroApuracaoICMSST(ByVal Totalizado As Boolean, ByRef TabelaRegistroApuracaoICMS As Relatorio.Livro_RegistroApuracaoICMSDataTable, ByVal PeriodoCorrente As Date)
        Try
            If DB.State = ConnectionState.Closed Then
                DB.ConnectionString = ConnectionString
                cmd.Connection = DB
                DB.Open()
            End If

            SQL = "EXEC PrTORROREXApuracaoICMS" & Space(1)
            SQL += "@Funcao='B'," & Space(1)
            SQL += "@CaixaEntrada=" & Funcoes.aspas(CaixaEntrada) & "," & Space(1)
            SQL += "@Ano=" & Funcoes.aspas(PeriodoCorrente.Year) & "," & Space(1)
            ' The trailing space separates the month value from the ",@UF" text added next.
            SQL += "@Mes=" & Funcoes.aspas(Format(Val(PeriodoCorrente.Month), "00")) & Space(1)

            If Totalizado Then
                SQL += ",@UF = 'N'"
            Else
                SQL += ",@UF = 'S'"
            End If

            cmd.CommandText = SQL

            ' Unlike the IPI book, which waits without limit, this query is given 360 seconds.
            cmd.CommandTimeout = 360

            Dim ds As New DataSet
            Dim dat As New OleDb.OleDbDataAdapter

            dat.SelectCommand = cmd
            dat.Fill(ds)

            Dim DR As Relatorio.Livro_RegistroApuracaoICMSRow

            TabelaRegistroApuracaoICMS.Namespace = "Livro_RegistroApuracaoICMSST"
            Dim UF_ATUAL As String
            ' Result sets are read by position. Sets 0 and 1 are per-UF totals (Layout 6 and 7,
            ' Folha 5). Set 2 holds inflow CFOPs by UF (Layout 8) and set 3 outflow CFOPs by UF
            ' (Layout 9), both on Folha 6. Set 4 holds adjustments with one sheet per UF, starting
            ' at Folha 7.
            For index As Integer = 0 To ds.Tables.Count - 1
                ProgressBar1.Value = index
                lblStatus.Text = Format(PeriodoCorrente, "MM/yyyy") & " - " & "Preparando a pré-visualização dos Totais de ICMS ST"
                Application.DoEvents()

                ' The sheet counter restarts at 7 for every result set, but only set 4 uses it.
                Dim contadorfolha As Integer = 7
                UF_ATUAL = ""
                For indexRows As Integer = 0 To ds.Tables(index).Rows.Count - 1
                    DR = TabelaRegistroApuracaoICMS.NewRow
                    With DR
                        .MES = PeriodoCorrente
                        .Competencia = Format(PeriodoCorrente, "MM/yyyy")
                        If index = 0 Or index = 1 Then
                            .Layout = IIf(index = 0, "6", "7")
                            .Folha = "5"
                            .UF = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                            .GRU02 = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                            .COL10 = ds.Tables(index).Rows(indexRows).Item("ValorContabil").ToString.Trim
                            .COL11 = ds.Tables(index).Rows(indexRows).Item("ValorBase").ToString.Trim
                            .COL12 = ds.Tables(index).Rows(indexRows).Item("ValorST").ToString.Trim
                        ElseIf index = 2 Then
                            ' Only first digits 1, 2 and 3 set a heading here. The outflow digits
                            ' 5, 6 and 7 are handled in the set 3 branch.
                            Dim TIPO As String = Mid(ds.Tables(index).Rows(indexRows).Item("CFOP").ToString.Trim, 1, 1)
                            If TIPO = "1" Then
                                .GRU01 = "1000 - Entradas e/ou Aquisição de Serviços no Estado"
                            ElseIf TIPO = "2" Then
                                .GRU01 = "2000 - Entradas e/ou Aquisição de Serviços de outros Estados"
                            ElseIf TIPO = "3" Then
                                .GRU01 = "3000 - Entradas e/ou Aquisição de Serviços no Exterior"
                            End If
                            ' Inside this branch index is 2, so IIf always gives "8". The same
                            ' expression in the set 3 branch always gives "9".
                            .Layout = IIf(index = 2, "8", "9")
                            .Folha = "6"
                            .UF = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                            .COL05 = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                            .GRU02 = ds.Tables(index).Rows(indexRows).Item("CFOP").ToString.Trim
                            .COL10 = ds.Tables(index).Rows(indexRows).Item("ValorContabil").ToString.Trim
                            .COL11 = ds.Tables(index).Rows(indexRows).Item("ValorBase").ToString.Trim
                            .COL12 = ds.Tables(index).Rows(indexRows).Item("ValorST").ToString.Trim
                            .COL13 = ds.Tables(index).Rows(indexRows).Item("ValorIsentas").ToString.Trim
                            .COL14 = ds.Tables(index).Rows(indexRows).Item("ValorOutras").ToString.Trim
                        ElseIf index = 3 Then
                            Dim TIPO As String = Mid(ds.Tables(index).Rows(indexRows).Item("CFOP").ToString.Trim, 1, 1)
                            If TIPO = "5" Then
                                .GRU01 = "5000 - Saídas e/ou Aquisição de Serviços no Estado"
                            ElseIf TIPO = "6" Then
                                .GRU01 = "6000 - Saídas e/ou Aquisição de Serviços de outros Estados"
                            ElseIf TIPO = "7" Then
                                .GRU01 = "7000 - Saídas e/ou Aquisição de Serviços no Exterior"
                            End If
                            .Layout = IIf(index = 2, "8", "9")
                            .Folha = "6"
                            .UF = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                            .COL05 = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                            .GRU02 = ds.Tables(index).Rows(indexRows).Item("CFOP").ToString.Trim
                            .COL10 = ds.Tables(index).Rows(indexRows).Item("ValorContabil").ToString.Trim
                            .COL11 = ds.Tables(index).Rows(indexRows).Item("ValorBase").ToString.Trim
                            .COL12 = ds.Tables(index).Rows(indexRows).Item("ValorST").ToString.Trim
                            .COL13 = ds.Tables(index).Rows(indexRows).Item("ValorIsentas").ToString.Trim
                            .COL14 = ds.Tables(index).Rows(indexRows).Item("ValorOutras").ToString.Trim
                        ElseIf index = 4 Then
                            ' UF_ATUAL is empty only before the first row of set 4, so it takes
                            ' that row's UF.
                            If UF_ATUAL = "" Then
                                UF_ATUAL = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                            End If
                            .Layout = "10"

                            ' A new sheet starts each time the UF differs from the previous row's
                            ' UF. For UFs SP, SP, RJ, MG the sheets are 7, 7, 8, 9. For SP, RJ, SP
                            ' they are 7, 8, 9, so rows must arrive grouped by UF for each UF to
                            ' get a single sheet.
                            If indexRows > 0 Then
                                If UF_ATUAL <> ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim Then
                                    contadorfolha = contadorfolha + 1
                                    ' Folha receives an Integer here but string literals
                                    ' elsewhere. Both rely on implicit conversion to the column's
                                    ' type.
                                    .Folha = contadorfolha
                                    UF_ATUAL = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                                Else
                                    UF_ATUAL = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                                    .Folha = contadorfolha
                                End If
                            Else
                                .Folha = contadorfolha
                            End If

                            .UF = ds.Tables(index).Rows(indexRows).Item("UF").ToString.Trim
                            .GRU01 = ds.Tables(index).Rows(indexRows).Item("GRU01").ToString.Trim
                            .GRU02 = ds.Tables(index).Rows(indexRows).Item("GRU02").ToString.Trim
                            .Topico = ds.Tables(index).Rows(indexRows).Item("DescGru01").ToString.Trim
                            ' Unlike the other text columns, the description is uppercased as well
                            ' as trimmed.
                            .DescricaoComplementar = ds.Tables(index).Rows(indexRows).Item("DescricaoComplementar").ToString.Trim.ToUpper
                            .COL10 = ds.Tables(index).Rows(indexRows).Item("ValorAjuste").ToString.Trim
                            .COL11 = ds.Tables(index).Rows(indexRows).Item("ValorTopico").ToString.Trim

                        End If
                    End With
                    TabelaRegistroApuracaoICMS.Rows.Add(DR)
                Next
                ' An empty result set still produces one placeholder row, with empty text and
                ' "0.00" values, so its section prints zeros. The placeholder for set 4 uses Folha
                ' 7, the same sheet as the first real adjustment sheet.
                If ds.Tables(index).Rows.Count = 0 Then
                    DR = TabelaRegistroApuracaoICMS.NewRow
                    With DR
                        .MES = PeriodoCorrente
                        .Competencia = Format(PeriodoCorrente, "MM/yyyy")
                        If index = 0 Or index = 1 Then
                            .Layout = IIf(index = 0, "6", "7")
                            .Folha = "5"
                            .UF = ""
                            .GRU02 = ""
                            .COL10 = "0.00"
                            .COL11 = "0.00"
                            .COL12 = "0.00"
                        ElseIf index = 2 Or index = 3 Then
                            .Layout = IIf(index = 2, "8", "9")
                            .Folha = "6"
                            .UF = ""
                            .COL05 = ""
                            .GRU02 = ""
                            .COL10 = "0.00"
                            .COL11 = "0.00"
                            .COL12 = "0.00"
                            .COL13 = "0.00"
                            .COL14 = "0.00"
                        ElseIf index = 4 Then
                            .Layout = "10"
                            .Folha = "7"
                            .UF = ""
                            .GRU01 = ""
                            .GRU02 = ""
                            .Topico = ""
                            .DescricaoComplementar = ""
                            .COL10 = "0.00"
                            .COL11 = "0.00"
                        End If
                    End With
                    TabelaRegistroApuracaoICMS.Rows.Add(DR)
                End If

            Next

        Catch ex As OleDb.OleDbException

            ' Rows appended before the failure stay in the caller's table, so the caller may
            ' receive a partial month.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception

            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            ' Only the connection is closed here. The progress bar and status label are left for
            ' the caller to reset.
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try


    End Sub
#End Region

End Class
