' Reads and writes monthly totals (billing in TORROREXFaturamentoSN, payroll in
' TORROREXFolhaPagtoSN) for one CaixaEntrada and shows them in WinForms DataGridViews. Every
' database method reuses the shared DB connection and cmd command. Each one sets the connection
' string, clears the parameters, opens the connection if it is closed and closes it in Finally.
' The grid loaders produce "MM/yyyy" Data and Valor columns, which are the same columns
' SalvarFaturamento and SalvarFolhaPgto read back. RetornaImposto and RetornaIndiceImposto convert
' between codes 1 to 8 and their descriptions in both directions.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Partial Public Class CalculoSimplesNacional
    Dim Funcoes As TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by every method below, with cmd. Their calls must not overlap, because each call
    ''' replaces the connection string, the command text and the parameters.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Rebuilt from scratch with "SQL =" at the start of each query, then extended with +=.
    ''' </summary>
    Dim SQL As String


    ''' <summary>
    ''' Fills Dtg with Origem/Data/Valor for the 12 months before Competencia. Months start as zero
    ''' placeholders, then stored totals within PeriodoDe..PeriodoAte overwrite them. Returns False
    ''' on any database or other error, with no message shown.
    ''' </summary>
    Public Function PopulaGridFaturamento(ByRef Dtg As DataGridView, ByVal PeriodoDe As String, ByVal PeriodoAte As String, ByVal CaixaEntrada As String, ByRef Consolidado As Boolean, ByVal Competencia As DateTimePicker) As Boolean
        PopulaGridFaturamento = False

        Dim Tabela As New DataSet
        With DB
            .ConnectionString = ConnectionStringDB
        End With
        cmd.Connection = DB
        cmd.Parameters.Clear()
        Try
            With DB
                If .State = ConnectionState.Closed Then .Open()
            End With
            SQL = "Select Format(Data,'MM/yyyy') Data, Valor"
            SQL += " From ("
            ' Builds the first day of each stored month from Ano and Mes. For example, Ano 2024
            ' and Mes 3 become '2024-3-01', which the outer query formats as "03/2024" so it
            ' matches the grid's Data text.
            SQL += " Select convert(smalldatetime ,convert(varchar(4),Ano) +  '-' + convert(varchar(2),Mes) + '-01') Data , " & _
                             "sum(ValorFaturamento) Valor"

            SQL += " from TORROREXFaturamentoSN (Nolock)"
            ' Consolidated mode matches every CaixaEntrada that shares the first 8 characters, and
            ' their totals are summed per month. A Nothing value is sent as an empty string.
            If Consolidado Then
                SQL += " Where left(CaixaEntrada,8) = ? "
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(Mid(CaixaEntrada, 1, 8), ""))
            Else
                SQL += " Where CaixaEntrada = ? "
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            End If
            SQL += "Group by Ano,Mes  "
            SQL += ") t "
            ' The period filter runs on the rebuilt first-of-month dates. The bounds come from
            ' Funcoes.SQLDate and are written into the text rather than bound as parameters.
            SQL += " Where Data Between " & Funcoes.SQLDate(PeriodoDe, "S", "") & " and " & Funcoes.SQLDate(PeriodoAte, "S", "")
            SQL += " Order by cast(Data as datetime)"
            cmd.CommandText = SQL
            Tabela.Clear()
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(Tabela, "Tabela")
            ' Rows and columns are both cleared, so any earlier layout or binding on Dtg is
            ' replaced.
            If Dtg.Rows.Count > 0 Then Dtg.Rows.Clear()
            If Dtg.Columns.Count > 0 Then Dtg.Columns.Clear()
            Dtg.Columns.Add("Origem", "Origem")
            Dtg.Columns.Add("Data", "Data")
            Dtg.Columns.Add("Valor", "Valor")
            Dim y As Integer = 1
            Dim Text(2) As Object
            ' Rows run backwards from the month before Competencia. With Competencia in 03/2024,
            ' the rows are 02/2024, 01/2024, down to 03/2023. Each row starts with Origem "I" and
            ' "R$ 0,00".
            For y = 1 To 12  'Adicionar as 12 noves previamente para as datas não populadas
                Dtg.Rows.Add("I", Format(Competencia.Value.AddMonths(-y), "MM/yyyy"), "R$ 0,00")
            Next

            'Atualizar dados do banco
            For Each lin As Data.DataRow In Tabela.Tables("Tabela").Rows
                For Each linha As DataGridViewRow In Dtg.Rows
                    ' Matching compares the "MM/yyyy" text. A stored month outside the 12 rows is
                    ' ignored, and a matched row has Origem changed to "C".
                    If lin("Data") = linha.Cells("Data").Value Then
                        linha.Cells("Valor").Value = lin("Valor")
                        linha.Cells("Origem").Value = "C"
                    End If
                Next
            Next
            ' True only when the grid ends up holding exactly 12 rows.
            If Dtg.Rows.Count = 12 Then
                PopulaGridFaturamento = True

            End If

            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDb.OleDbException
            PopulaGridFaturamento = False
        Catch ex As Exception
            PopulaGridFaturamento = False
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists only the stored months of the calendar year before Competencia's year, with no
    ''' placeholders. PeriodoDe and PeriodoAte play no part in the query.
    ''' </summary>
    Public Function PopulaGridFaturamentoAnoAnterior(ByRef Dtg As DataGridView, ByVal PeriodoDe As String, ByVal PeriodoAte As String, ByVal CaixaEntrada As String, ByVal Consolidado As Boolean, ByVal Competencia As DateTimePicker) As Boolean

        PopulaGridFaturamentoAnoAnterior = False
        Dim Tabela As New DataSet
        With DB
            .ConnectionString = ConnectionStringDB
        End With
        cmd.Connection = DB
        cmd.Parameters.Clear()
        Try
            With DB
                If .State = ConnectionState.Closed Then .Open()
            End With
            SQL = "Select Format(Data,'MM/yyyy') Data, Valor"
            SQL += " From ("
            SQL += " Select convert(smalldatetime ,convert(varchar(4),Ano) +  '-' + convert(varchar(2),Mes) + '-01') Data , " & _
                             "sum(ValorFaturamento) Valor"

            SQL += " from TORROREXFaturamentoSN (Nolock)"
            If Consolidado Then
                SQL += " Where left(CaixaEntrada,8) = ? "
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(Mid(CaixaEntrada, 1, 8), ""))
            Else
                SQL += " Where CaixaEntrada = ? "
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            End If
            SQL += "Group by Ano,Mes  "
            SQL += ") t "
            ' With Competencia in 2024, this keeps months whose rebuilt date falls in 2023, that
            ' is 01/2023 to 12/2023, as far as they exist.
            SQL += " Where year(Data) = (year(" & Funcoes.SQLDate(Competencia.Value, "S", "") & ") -1)"
            SQL += " Order by cast(Data as datetime)"
            cmd.CommandText = SQL
            Tabela.Clear()
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(Tabela, "Tabela")
            If Dtg.Rows.Count > 0 Then Dtg.Rows.Clear()
            If Dtg.Columns.Count > 0 Then Dtg.Columns.Clear()
            Dtg.Columns.Add("Data", "Data")
            Dtg.Columns.Add("Valor", "Valor")

            ' One grid row per stored month, in query order, so missing months simply have no row.
            For Each lin As Data.DataRow In Tabela.Tables("Tabela").Rows
                Dtg.Rows.Add(lin("Data"), lin("Valor"))
            Next

            ' True only when all twelve months of that year were found.
            If Dtg.Rows.Count = 12 Then
                PopulaGridFaturamentoAnoAnterior = True
            End If

            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDb.OleDbException
            PopulaGridFaturamentoAnoAnterior = False
        Catch ex As Exception
            PopulaGridFaturamentoAnoAnterior = False
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns the sum of VL_DOC from Buffer_A100 for one exact CaixaEntrada, year and month,
    ''' limited to IND_OPER = 1 and excluding the listed COD_SIT values.
    ''' </summary>
    Public Function CarregaNotas(ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String) As Double
        Try
            With DB
                .ConnectionString = ConnectionStringDB
            End With
            cmd.Connection = DB
            With DB
                If .State = ConnectionState.Closed Then .Open()
            End With


            SQL = "Select sum(VL_DOC) "
            SQL += " from Buffer_A100"
            SQL += " Where caixaEntrada = ? "
            SQL += " and Ano = ? "
            SQL += " and Mes = ? "
            SQL += " AND COD_SIT NOT IN ('02', '03','04','06')"
            SQL += " and IND_OPER = 1"
            ' Zero removes the command timeout, so a slow sum waits instead of failing. The
            ' setting stays on the shared cmd for later calls.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            cmd.Parameters.AddWithValue("@Ano", If(Ano, ""))
            cmd.Parameters.AddWithValue("@Mes", If(Mes, ""))
            ' ExecuteScalar runs once for the null test and again for the value. A SUM with no
            ' matching rows gives DBNull, which becomes 0.
            CarregaNotas = IIf(IsDBNull(cmd.ExecuteScalar), 0, cmd.ExecuteScalar)


        Catch ex As Exception
            ' After the message, the function returns Double's default of 0, just as a month with
            ' no documents would.
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function


    ''' <summary>
    ''' Binds Dtg to the payroll totals of the 12 latest stored months. CaixaEntrada is matched
    ''' exactly, or by its first 8 characters when Consolidado is set. Returns True when at least
    ''' one row is bound.
    ''' </summary>
    Public Function PopulaGridFolhaPgto(ByRef Dtg As DataGridView, ByVal CaixaEntrada As String, ByVal Consolidado As Boolean) As Boolean
        PopulaGridFolhaPgto = False
        Dim Tabela As New DataSet
        With DB
            .ConnectionString = ConnectionStringDB
        End With
        cmd.Connection = DB
        Try
            With DB
                If .State = ConnectionState.Closed Then .Open()
            End With
            ' Formats Data as "MM/yyyy" by zero-padding Mes. For example, Mes 3 and Ano 2024 give
            ' "03/2024", the layout SalvarFolhaPgto later splits apart.
            SQL = " Select top 12  + right('0' + convert(varchar(2),Mes),2)  + '/' + convert(varchar(4),Ano)  Data, " & _
                            "sum(Valor) Valor"

            SQL += " from TORROREXFolhaPagtoSN (Nolock)"
            cmd.Parameters.Clear()
            If Consolidado Then
                SQL += " Where left(CaixaEntrada,8) = ? "
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(Mid(CaixaEntrada, 1, 8), ""))
            Else
                SQL += " Where CaixaEntrada = ? "
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            End If
            SQL += "Group by Ano,Mes  "
            ' With descending order, TOP 12 keeps the twelve latest stored months.
            SQL += "Order by Ano desc,Mes desc"
            cmd.CommandText = SQL
            Tabela.Clear()
            Dim DA As New OleDbDataAdapter
            DA.SelectCommand = cmd
            DA.Fill(Tabela, "Tabela")
            If DB.State = ConnectionState.Open Then DB.Close()
            ' Binding through DataSource/DataMember shows the DataSet table directly, unlike the
            ' billing grids, which add their rows by hand.
            Dtg.DataSource = Tabela
            Dtg.DataMember = "Tabela"
            If Dtg.Rows.Count > 0 Then PopulaGridFolhaPgto = True
        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' Maps a numeric code to its description. The return type is Object because no As clause is
    ''' given.
    ''' </summary>
    Public Function RetornaImposto(ByVal codigo As String)
        ' Val reads the leading number, so "3" and "03" both give 3. Non-numeric text gives 0, and
        ' 0 or any code outside 1 to 8 returns "".
        Select Case Val(codigo)
            Case 1
                Return "Exigibilidade suspensa"
            Case 2
                Return "Imunidade"
            Case 3
                Return "Lançamento de ofício"
            Case 4
                Return "Substituição tributária"
            Case 5
                Return "Tributação monofásica"
            Case 6
                Return "Isenção/Redução cesta básica"
            Case 7
                Return "Antecipação com encerramento de tributação"
            Case 8
                Return "Isenção/Redução"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Inverse of RetornaImposto. The text must equal one of the eight descriptions exactly,
    ''' otherwise 0 is returned.
    ''' </summary>
    Public Function RetornaIndiceImposto(ByVal texto As String)
        Select Case texto
            Case "Exigibilidade suspensa"
                Return 1
            Case "Imunidade"
                Return 2
            Case "Lançamento de ofício"
                Return 3
            Case "Substituição tributária"
                Return 4
            Case "Tributação monofásica"
                Return 5
            Case "Isenção/Redução cesta básica"
                Return 6
            Case "Antecipação com encerramento de tributação"
                Return 7
            Case "Isenção/Redução"
                Return 8
            Case Else
                Return 0

        End Select


    End Function

    ''' <summary>
    ''' Writes each grid row back as that month's billing for the exact CaixaEntrada, not the
    ''' 8-character prefix. Then it clears stored TORROREXCalcSN results from that month onward.
    ''' Returns True only if every row completes. On error a message is shown and the result keeps
    ''' Boolean's default False.
    ''' </summary>
    Public Function SalvarFaturamento(ByRef Dtg As DataGridView, ByVal CaixaEntrada As String, ByVal MySettingsUsuarioLogin As String) As Boolean
        With DB
            .ConnectionString = ConnectionStringDB
        End With

        cmd.Connection = DB
        Try
            With DB
                If .State = ConnectionState.Closed Then .Open()
            End With
            ' There is no transaction around the loop. An error on one row leaves the earlier rows
            ' already deleted, inserted and cleared.
            For Seq As Integer = 0 To Dtg.RowCount() - 1

                ' Deleting before inserting keeps one row per CaixaEntrada, Ano and Mes, whether
                ' or not the month was stored before.
                SQL = "Delete from TORROREXFaturamentoSN"
                SQL += " Where CaixaEntrada = ? "
                SQL += " and Ano = ? "
                SQL += " and Mes = ? "
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                ' Splits the "MM/yyyy" Data text. For example, "03/2024" gives Ano "2024" from
                ' position 4 and Mes "03" from the first two characters.
                cmd.Parameters.AddWithValue("@Ano", Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 4))
                cmd.Parameters.AddWithValue("@Mes", Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 1, 2))
                cmd.ExecuteNonQuery()


                SQL = "Insert TORROREXFaturamentoSN "
                SQL += " (CaixaEntrada, "
                SQL += " Ano, "
                SQL += " Mes, "
                SQL += " ValorFaturamento, "
                SQL += " DataHoraCalculo, "
                SQL += " Usuario, "
                SQL += " Origem) "
                SQL += " Values ("
                SQL += "?,"
                SQL += "? ,"
                SQL += "? ,"
                ' The value is written into the SQL text through Funcoes.SQLDecimal, so its text
                ' form must be acceptable to that helper.
                SQL += Funcoes.SQLDecimal(Dtg.Rows(Seq).Cells("Valor").Value) & " ,"
                SQL += "GETDATE() ,"
                SQL += "?,"
                ' Every saved row is stored with Origem "I", even one that loaded as "C".
                SQL += Funcoes.aspas("I") & " )"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                cmd.Parameters.AddWithValue("@Ano", Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 4))
                cmd.Parameters.AddWithValue("@Mes", Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 1, 2))
                cmd.Parameters.AddWithValue("@Usuario", If(MySettingsUsuarioLogin, ""))
                cmd.ExecuteNonQuery()

                ' Because every row deletes from its own month onward, the loop as a whole removes
                ' this CaixaEntrada's calculations from the earliest saved month forward.
                SQL = "delete TORROREXCalcSN"
                ' This comparison is numeric, year first. For example, "03/2024" gives
                ' 202403. Only this CaixaEntrada's calculations are deleted.
                SQL += " where Ano * 100 + Mes >= ? "
                SQL += " and CaixaEntrada = ? "
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@Data", CInt(Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 4)) * 100 + CInt(Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 1, 2)))
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                cmd.ExecuteNonQuery()
            Next
            ' Reached only after every row has been processed. An empty grid skips the loop and
            ' still returns True.
            SalvarFaturamento = True
        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same delete-then-insert per "MM/yyyy" row as SalvarFaturamento, but for payroll. It uses the
    ''' exact CaixaEntrada, stores only Valor and leaves TORROREXCalcSN untouched. It returns True
    ''' only when the loop finishes.
    ''' </summary>
    Public Function SalvarFolhaPgto(ByRef Dtg As DataGridView, ByVal CaixaEntrada As String) As Boolean
        With DB
            .ConnectionString = ConnectionStringDB
        End With

        cmd.Connection = DB
        Try
            With DB
                If .State = ConnectionState.Closed Then .Open()
            End With
            ' An empty Data cell raises an error here, which ends the loop at that row and shows
            ' the message, while earlier rows stay written.
            For Seq As Integer = 0 To Dtg.RowCount() - 1

                SQL = "Delete from TORROREXFolhaPagtoSN"
                SQL += " Where CaixaEntrada = ? "
                SQL += " and Ano = ? "
                SQL += " and Mes = ? "
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                cmd.Parameters.AddWithValue("@Ano", Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 4))
                cmd.Parameters.AddWithValue("@Mes", Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 1, 2))
                cmd.ExecuteNonQuery()


                SQL = "Insert TORROREXFolhaPagtoSN "
                SQL += " (CaixaEntrada, "
                SQL += " Ano, "
                SQL += " Mes, "
                SQL += " Valor) "
                SQL += " Values ("
                SQL += "?,"
                SQL += "? ,"
                SQL += "? ,"
                ' Valor is written inline through Funcoes.SQLDecimal, while the key columns are
                ' bound as parameters.
                SQL += Funcoes.SQLDecimal(Dtg.Rows(Seq).Cells("Valor").Value) & " )"
                cmd.CommandText = SQL
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                cmd.Parameters.AddWithValue("@Ano", Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 4))
                cmd.Parameters.AddWithValue("@Mes", Mid(Dtg.Rows(Seq).Cells("Data").Value.ToString, 1, 2))
                cmd.ExecuteNonQuery()

            Next
            SalvarFolhaPgto = True
        Catch ex As OleDb.OleDbException
            MsgBox("Aviso do Banco de Dados: " & ex.Message, vbCritical, "MENSAGEM")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function


End Class
