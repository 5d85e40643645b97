' Builds and displays the revenue report for one CaixaEntrada and competência, and deletes Simples
' Nacional tax rows for a given set of keys. ImprimeReceitas first refreshes rates through
' CalculaAliquotas. It then runs five queries in turn on the shared DB connection, the cmd command
' and the SQL string, reshaping each series into fixed month slots of a typed DataSetSNReceita
' before binding it to rptSNReceita. ApagaTabela runs one parameterised delete on the same shared
' objects. Both methods reset CommandText and clear Parameters before each statement, because cmd
' still carries whatever the previous call left on it.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports ValdaNo

Partial Public Class CalculoSimplesNacional


#Region "Relatorios"


    ''' <summary>
    ''' Returns True once the viewer is shown and False on any exception; the result is typed
    ''' Object. Ano must convert to a whole number, or Convert.ToInt64 throws and the method returns
    ''' False. dtpCompetencia supplies the reference month for the trailing twelve-month grids and
    ''' for the report period.
    ''' </summary>
    Public Function ImprimeReceitas(ByVal Ano As String, ByVal Mes As String, ByVal CaixaEntrada As String, ByVal Anexo As String, ByVal Aba As String, _
    ByVal PeriodoDe As String, ByVal PeriodoAte As String, ByVal dtpCompetencia As DateTimePicker)
        Dim Ret As Object = False

        Try

            ' Precondition: DB should be closed on entry, since ADO.NET rejects a change of
            ' connection string on an open connection.
            DB.ConnectionString = ConnectionStringDB
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            'Calcula as Aliquotas antes do cálculo
            Me.CalculaAliquotas(Ano, Mes)

            ' Checked again because the connection state may have changed during CalculaAliquotas.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If


            ' Sums the month's tax rows per anexo, aba description and general rate. MAX only
            ' picks the name and cnpjinterventor of the matching rfdcaixaentrada row, since those
            ' columns are not grouped. Two rates under one anexo give two report lines.
            SQL = "select MAX(ce.nome) as [nome], MAX(ce.cnpjinterventor) as [cnpjinterventor], "
            SQL += " impSN.anexo, abasSN.descricao, "
            SQL += " SUM(impSN.BaseCalculo) as 'Receita Bruta', impSN.AliquotaGeral as 'Aliq',"
            SQL += " SUM(impSN.ValorTotalImposto) as 'Imposto' "
            SQL += " from TORROREXImpostoSN impSN"
            SQL += " inner join TORROREXAbasSN abasSN on abasSN.aba = impSN.aba,"
            SQL += " rfdcaixaentrada ce"
            SQL += " where impSN.Ano = ?"
            SQL += " and impSN.Mes = ?"
            SQL += " and impSN.caixaentrada = ?"
            SQL += " and ce.Identificacao = impSN.caixaentrada"
            SQL += " group by impSN.anexo, abasSN.descricao,impSN.AliquotaGeral"
            SQL += " order by impSN.anexo"

            ' OleDb binds the ? placeholders by position, so the values must be added in the order
            ' Ano, Mes, CaixaEntrada; the @ names are not matched.
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Ano", Ano)
            cmd.Parameters.AddWithValue("@Mes", Mes)
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)

            Dim dsSimplesNacional As New DataSetSNReceita
            Dim adapter As New OleDb.OleDbDataAdapter

            adapter.SelectCommand = cmd
            adapter.Fill(dsSimplesNacional, "Relatorio")

            Dim DTTabela__1 As DataTable

            'Alterando os Anexos.
            DTTabela__1 = dsSimplesNacional.Tables("Relatorio")
            Dim i, j As Integer
            Dim strDescricao As String

            ' Rewrites the numeric anexo as a Roman numeral, with Select Case comparing the stored
            ' value late-bound under Option Strict Off. For anexos 3 to 6 the *** marker in the
            ' aba description is replaced too, so a description with *** under anexo 4 gets IV in
            ' its place. Anexos 1 and 2 keep their description, and any other value leaves the
            ' anexo empty.
            For i = 0 To DTTabela__1.Rows.Count - 1
                Select Case DTTabela__1.Rows(i).Item("Anexo")
                    Case 1 : DTTabela__1.Rows(i).Item("Anexo") = "I"
                    Case 2 : DTTabela__1.Rows(i).Item("Anexo") = "II"
                    Case 3 : DTTabela__1.Rows(i).Item("Anexo") = "III"

                        strDescricao = DTTabela__1.Rows(i).Item("descricao")
                        strDescricao = strDescricao.Replace("***", "III")
                        DTTabela__1.Rows(i).Item("descricao") = strDescricao

                    Case 4 : DTTabela__1.Rows(i).Item("Anexo") = "IV"

                        strDescricao = DTTabela__1.Rows(i).Item("descricao")
                        strDescricao = strDescricao.Replace("***", "IV")
                        DTTabela__1.Rows(i).Item("descricao") = strDescricao

                    Case 5 : DTTabela__1.Rows(i).Item("Anexo") = "V"

                        strDescricao = DTTabela__1.Rows(i).Item("descricao")
                        strDescricao = strDescricao.Replace("***", "V")
                        DTTabela__1.Rows(i).Item("descricao") = strDescricao

                    Case 6 : DTTabela__1.Rows(i).Item("Anexo") = "VI"

                        strDescricao = DTTabela__1.Rows(i).Item("descricao")
                        strDescricao = strDescricao.Replace("***", "VI")
                        DTTabela__1.Rows(i).Item("descricao") = strDescricao
                    Case Else
                        DTTabela__1.Rows(i).Item("Anexo") = ""
                End Select
            Next

            DTTabela__1 = Nothing

            ' Monthly billing for the caixa. Each Ano/Mes becomes the first day of that month so
            ' it can be range-filtered between PeriodoDe and PeriodoAte, and it is then shown as
            ' MM/yyyy text.
            SQL = "Select Format(Data,'MM/yyyy') Data, Valor"
            SQL += " From ( Select convert(smalldatetime ,convert(varchar(4),Ano) +  '-' + convert(varchar(2),Mes) + '-01') Data , sum(ValorFaturamento) Valor"
            SQL += " from TORROREXFaturamentoSN (Nolock)"
            SQL += " Where CaixaEntrada = ?"
            SQL += " Group by Ano,Mes ) t "
            SQL += " Where Data Between " & Funcoes.SQLDate(PeriodoDe, "S", "") & " and " & Funcoes.SQLDate(PeriodoAte, "S", "")
            SQL += " Order by cast(Data as datetime)"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)

            adapter.SelectCommand = cmd

            ' The same result fills two tables, and the second is emptied at once. Only
            ' ReceitaBrutaAcumuladaProv keeps the query rows, while ReceitaBrutaAcumulada is
            ' rebuilt below as a twelve-month grid.
            adapter.Fill(dsSimplesNacional, "ReceitaBrutaAcumuladaProv")
            adapter.Fill(dsSimplesNacional, "ReceitaBrutaAcumulada")
            dsSimplesNacional.Tables("ReceitaBrutaAcumulada").Rows.Clear()

            ' With no billing in the period, twelve zero rows are added newest first: i = 1 gives
            ' the month before the competência, and i = 12 gives the month a year back.
            If dsSimplesNacional.Tables("ReceitaBrutaAcumuladaProv").Rows.Count = 0 Then

                Dim contArray As Object()
                contArray = New Object(1) {}

                For i = 1 To 12
                    contArray(0) = Format(dtpCompetencia.Value.AddMonths(-i), "MM/yyyy")
                    contArray(1) = "0,00"
                    dsSimplesNacional.Tables("ReceitaBrutaAcumulada").Rows.Add(contArray)
                Next
            Else
                Dim Array_PeloMenos As Object()
                Array_PeloMenos = New Object(1) {}
                ' In this branch the grid runs oldest first, from twelve months before the
                ' competência to the month just before it, each row starting at 0,00.
                For imenosam As Integer = 12 To 1 Step -1
                    dsSimplesNacional.Tables("ReceitaBrutaAcumulada").Rows.Add(Format(dtpCompetencia.Value.AddMonths(-imenosam), "MM/yyyy"), "0,00")
                Next

                Dim dtrRB_Prov As DataRow
                Dim dtrRB As DataRow

                ' Matches on the MM/yyyy text, so a billed month outside the grid is dropped and a
                ' grid month without billing keeps 0,00. Every query row is compared with all 12
                ' grid rows.
                For Each dtrRB_Prov In dsSimplesNacional.Tables("ReceitaBrutaAcumuladaProv").Rows
                    For Each dtrRB In dsSimplesNacional.Tables("ReceitaBrutaAcumulada").Rows
                        If dtrRB.Item("Data") = dtrRB_Prov.Item("Data") Then
                            dtrRB.Item("Valor") = dtrRB_Prov.Item("Valor")
                        End If
                    Next
                Next
            End If

            'prencher Valores da Folha 
            SQL = "Select Data, Valor From ( Select top 12  + right('0' + convert(varchar(2),Mes),2)  + '/' + convert(varchar(4),Ano)  Data, sum(Valor) Valor, Ano, Mes"
            SQL += " from TORROREXFolhaPagtoSN (Nolock)"
            SQL += " Where CaixaEntrada = ?"
            ' Ano * 100 + Mes packs a month into one comparable number: month 3 of year Y becomes
            ' Y*100+3, so only months strictly before the competência pass. The inner query keeps
            ' the twelve latest of them, newest first, and the outer ORDER BY returns them oldest
            ' first.
            SQL += " and (Ano * 100 + Mes) < ?"
            SQL += " Group by Ano,Mes  "
            SQL += "Order by Ano desc,Mes desc ) t "
            SQL += "Order by Ano,Mes"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            ' Second positional value, computed the same way from dtpCompetencia so it compares
            ' with (Ano * 100 + Mes).
            cmd.Parameters.AddWithValue("@Competencia", dtpCompetencia.Value.Year * 100 + dtpCompetencia.Value.Month)
            adapter.SelectCommand = cmd
            adapter.Fill(dsSimplesNacional, "ValoresdaFolha")
            ' Zero rows are added only when no payroll month exists at all; with one to eleven
            ' months found, the table keeps just those rows.
            If dsSimplesNacional.Tables("ValoresdaFolha").Rows.Count = 0 Then
                Dim contArray As Object()
                contArray = New Object(1) {}
                For i = 1 To 12
                    contArray(0) = Format(dtpCompetencia.Value.AddMonths(-i), "MM/yyyy")
                    contArray(1) = "0,00"
                    dsSimplesNacional.Tables("ValoresdaFolha").Rows.Add(contArray)
                Next
            End If

          
            'Receita do Ano Calendário.
            Dim dsSimplesNacional_Prov As New System.Data.DataSet
            SQL = "select Mes, "
            SQL += "SUM(ValorFaturamento) as valor"
            SQL += " from TORROREXFaturamentoSN"
            ' Ano is concatenated after Convert.ToInt64, so a non-numeric Ano raises before the
            ' query runs. The rows go to the untyped dsSimplesNacional_Prov so that the typed
            ' table can be laid out as fixed rows first.
            SQL += " where ano = " & Convert.ToInt64(Ano)
            SQL += " and CaixaEntrada = ?"
            SQL += " group by ano, mes "

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            adapter.SelectCommand = cmd
            adapter.Fill(dsSimplesNacional_Prov, "ReceitaAnoCalendario")

            ' Row index k holds month k + 1, from Janeiro at 0 to Dezembro at 11. The copy loop
            ' below relies on this order.
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Janeiro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Fevereiro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Março", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Abril", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Maio", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Junho", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Julho", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Agosto", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Setembro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Outubro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Novembro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows.Add("Dezembro ", "0,00")

            Dim DtTabela__ As DataTable

            DtTabela__ = dsSimplesNacional_Prov.Tables("ReceitaAnoCalendario")
            ' Copies each month's total into row Mes - 1, for example Mes 3 into row 2 (Março).
            ' Months without billing keep 0,00, and a Mes outside 1 to 12 matches no case and is
            ' ignored.
            For i = 0 To DtTabela__.Rows.Count - 1
                Select Case DtTabela__.Rows(i).Item("Mes")
                    Case 1 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(0).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 2 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(1).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 3 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(2).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 4 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(3).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 5 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(4).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 6 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(5).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 7 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(6).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 8 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(7).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 9 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(8).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 10 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(9).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 11 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(10).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                    Case 12 : dsSimplesNacional.Tables("ReceitaAnoCalendario").Rows(11).Item("Valor") = DtTabela__.Rows(i).Item("Valor")
                End Select
            Next

            DtTabela__ = Nothing
            ' Empties the rows of every table in the provisional dataset while keeping the tables,
            ' before the dataset is reused for the previous-year query.
            dsSimplesNacional_Prov.Clear()

            SQL = "select Mes, "
            SQL += "SUM(BaseCalculo) as valor"
            SQL += " from TORROREXImpostoSN"
            ' Reads the previous year (Ano - 1), and takes the tax base from TORROREXImpostoSN
            ' rather than billing.
            SQL += " where ano = " & (Convert.ToInt64(Ano) - 1)
            SQL += " and CaixaEntrada = ?"
            SQL += " group by ano, mes "

            ' Parameters are cleared again so this query binds only its own CaixaEntrada value.
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            adapter.SelectCommand = cmd
            adapter.Fill(dsSimplesNacional_Prov, "ReceitaAnoAnterior")

            ' Same layout as ReceitaAnoCalendario: index k holds month k + 1.
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Janeiro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Fevereiro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Março", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Abril", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Maio", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Junho", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Julho", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Agosto", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Setembro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Outubro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Novembro", "0,00")
            dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows.Add("Dezembro ", "0,00")

            ' DtTabela__1 is reused for the previous-year rows, with the same Mes - 1 mapping as
            ' above.
            DtTabela__1 = dsSimplesNacional_Prov.Tables("ReceitaAnoAnterior")
            For i = 0 To DtTabela__1.Rows.Count - 1
                Select Case DtTabela__1.Rows(i).Item("Mes")
                    Case 1 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(0).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 2 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(1).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 3 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(2).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 4 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(3).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 5 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(4).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 6 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(5).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 7 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(6).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 8 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(7).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 9 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(8).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 10 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(9).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 11 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(10).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")
                    Case 12 : dsSimplesNacional.Tables("ReceitaAnoAnterior").Rows(11).Item("Valor") = DtTabela__1.Rows(i).Item("Valor")

                End Select
            Next

            DtTabela__1 = Nothing

            Dim myReport As New ReportClass
            Dim rpt As New rptSNReceita

            ' The New ReportClass is replaced at once by the rptSNReceita instance, so the layout
            ' comes from rptSNReceita and the data from the typed dataset.
            myReport = rpt

            myReport.SetDataSource(dsSimplesNacional)

            ' Formula fields take Crystal formula text, so each value is wrapped in single quotes
            ' to become a string literal. Ano is shown as the year before the given one, matching
            ' the ReceitaAnoAnterior data.
            myReport.DataDefinition.FormulaFields("DataPeriodo").Text = "'" & Format(CDate(dtpCompetencia.Value), "MM/yyyy") & "'"
            myReport.DataDefinition.FormulaFields("Ano").Text = "'" & (Convert.ToInt64(Ano) - 1) & "'"

            Dim viewer As New rptViewer
            viewer.rptDocument = myReport
            viewer.Show()

            ' Reached only after the viewer is shown; any earlier failure skips it and lands in
            ' the Catch.
            Ret = True
        Catch ex As Exception
            ' The exception is discarded, so callers see False without the reason.
            Ret = False
        Finally
            ' Closes on both paths. The report reads the in-memory dataset, so closing the
            ' connection does not affect it.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return Ret

    End Function


#End Region


#Region "Deleta Tabela"

    ''' <summary>
    ''' Apaga Impostos do Simples Nacional.
    ''' </summary>
    Public Function ApagaTabela( _
                                ByVal CaixaEntrada As String, _
                                ByVal Ano As String, _
                                ByVal Mes As String, _
                                ByVal Anexo As String, _
                                ByVal Aba As String _
                                ) As Boolean

        Dim Ret As Boolean = False

        Try
            ' ConnectionString is assigned only while closed, since ADO.NET rejects the change on
            ' an open connection; an already open DB is reused as it is.
            If DB.State = ConnectionState.Closed Then DB.ConnectionString = ConnectionStringDB
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "delete TORROREXImpostoSN"
            SQL += " where Mes = ?"
            SQL += " and Ano = ?"
            SQL += " and Anexo = ?"
            SQL += " and Aba = ?"
            SQL += " and CaixaEntrada = ?"

            ' 0 removes the command time limit. The setting stays on the shared cmd for later
            ' statements, including those in ImprimeReceitas.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' Positional binding: the order must stay Mes, Ano, Anexo, Aba, CaixaEntrada to match the
            ' placeholders.
            cmd.Parameters.AddWithValue("@Mes", Mes)
            cmd.Parameters.AddWithValue("@Ano", Ano)
            cmd.Parameters.AddWithValue("@Anexo", Anexo)
            cmd.Parameters.AddWithValue("@Aba", Aba)
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            ' Deletes every row that matches all five values. A key with no matching rows still
            ' returns True, because the affected-row count is not checked.
            cmd.ExecuteNonQuery()
            Ret = True

        Catch ex As Exception
            ' On failure the message is shown and Ret stays False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally

            ' Runs on success and failure; the connection stays open only inside SalvaAnexo1's
            ' transaction, which commits or rolls back the delete with its inserts.
            If DB.State = ConnectionState.Open AndAlso cmd.Transaction Is Nothing Then
                DB.Close()
            End If
        End Try

        Return Ret

    End Function

#End Region

End Class
