' Validates a K200 stock sheet already loaded into a DataGridView, writing each row's problems
' into its InconsitImp cell and returning False when any row has one. First, every column of the
' first DataSet table must exist in the grid. Each row's cells are then checked against the
' competence given by Mes and Ano, and each row is compared with every other row for duplicates.
' Finally the shared command cmd, connection DB and reader RS are used on one open session to
' check the K100 period end, then load a temporary table #t and look up participants and products
' in it.
Partial Public Class BlocoK

#Region "ImportCSV"

    ''' <summary>
    ''' Mes and Ano are the competence as numeric strings. PRD equal to "S" also makes a product
    ''' without a referential SPED code count as missing. The grid is changed in place: InconsitImp
    ''' is made visible and filled for every row.
    ''' </summary>
    Public Function ValidaImportacaoK200(ByRef DataGridView1 As DataGridView, ByVal Mes As String, ByVal Ano As String, ByRef ProgressBar1 As ToolStripProgressBar, ByVal PRD As String) As Boolean

        Dim DataAux As String()
        Dim DataAux2 As String

        Dim a As String
        Dim CodPartAux As String
        Dim dtEstAux As String

        Dim TemProduto As Boolean

        Dim Produto As TORROREXFuncoes.Produtos

        ValidaImportacaoK200 = True
        ' Runs before the first table of DataSet is read for expected column names and maximum
        ' lengths.
        CriarEstruturaTabelaK200()

        a = ""
        ' Matching is case-insensitive and only checks one way: extra grid columns are ignored,
        ' while each missing one is listed and the function returns False before any row is
        ' touched.
        For X As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
            TemProduto = False
            For y As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(y).Name.ToUpper = DataSet.Tables(0).Columns(X).ColumnName.ToUpper Then
                    TemProduto = True
                    Exit For
                End If
            Next
            If Not TemProduto Then
                a = a & vbCrLf & DataSet.Tables(0).Columns(X).ColumnName & " -> não presente na importação"
            End If
        Next

        If a.Trim.Length <> 0 Then
            MsgBox("Erro na Estrutura: " & a)
            ValidaImportacaoK200 = False
            Exit Function
        End If

        DataGridView1.DataMember = ""

        DataGridView1.Columns("InconsitImp").Visible = True

        ' Takes the first day of the competence and steps back one month; Mes "03" and Ano "2024"
        ' give 01.02.2024. The string is day/month/year, so CDate must run under a culture with
        ' that order.
        DataAux2 = "01" & "/" & Mes & "/" & Ano
        DataAux2 = Format(CDate(DataAux2).AddMonths(-1), "dd.MM.yyyy")

        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ' The maximum is the row count, and each row that finishes its checks adds one.
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True

        Produto = New TORROREXFuncoes.Produtos(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED)

        CodPartAux = ""

        Dim ProdutosNaoDuplicados As Boolean = False
        ' The per-row message text is rebuilt in a from scratch for every row.
        For W As Integer = 0 To DataGridView1.Rows.Count - 1
            a = ""
            '///////////////////////////////////////////////////////////////////
            For y As Integer = 0 To DataGridView1.Rows(W).Cells.Count - 2
                Dim ColunaAux As String = DataGridView1.Rows(W).Cells(y).Value.ToString.Trim
                For ZX As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(ZX).ColumnName.ToUpper = DataGridView1.Columns(y).Name.ToUpper Then
                        ' Compares the trimmed text length with MaxLength of the same-named
                        ' DataSet column.
                        If ColunaAux.Length > DataSet.Tables(0).Columns(ZX).MaxLength Then
                            a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Maior que " & DataSet.Tables(0).Columns(ZX).MaxLength & " caracteres"
                        End If
                        Exit For
                    End If
                Next

                'Validando Ano
                CodPartAux = ""
                ' Val reads only leading digits, so "2024x" counts as 2024 and a blank as 0. One
                ' value can add two messages; 2009 with competence 2024 fails both tests.
                If DataGridView1.Columns(y).Name.ToUpper = "Ano".ToUpper Then
                    If Val(DataGridView1.Rows(W).Cells("Ano").Value.ToString()) < 2010 Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(W).Cells("Ano").Value.ToString()) <> Val(Ano) Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                    End If
                End If

                'Validando Mes
                If DataGridView1.Columns(y).Name.ToUpper = "Mes".ToUpper Then
                    ' Val ignores leading zeros, so "03" and "3" both match a Mes of "3".
                    If Val(DataGridView1.Rows(W).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(W).Cells("Mes").Value) > 12 Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(W).Cells("Mes").Value.ToString()) <> Val(Mes) Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                    End If
                End If

                'Validando COD_ITEM
                If DataGridView1.Columns(y).Name.ToUpper = "COD_ITEM".ToUpper Then
                    ' The trimmed code must have from 1 to 60 characters.
                    CodPartAux = DataGridView1.Rows(W).Cells("COD_ITEM").Value.ToString().Trim
                    If CodPartAux.Length = 0 Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                    ElseIf CodPartAux.Length > 60 Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                    End If
                End If

                'Validando DT_EST
                If DataGridView1.Columns(y).Name.ToUpper = "DT_EST".ToUpper Then
                    ' DT_EST must parse as a date and equal the last day of the competence month.
                    If Not IsDate(DataGridView1.Rows(W).Cells("DT_EST").Value.ToString()) Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                    End If
                    dtEstAux = ""
                    DataAux2 = ""

                    dtEstAux = "01" & "/" & Mes & "/" & Ano

                    DataAux = {"", "", "", "", ""}
                    ' The last day is found by adding a month to the first day and subtracting a
                    ' day: Mes "02", Ano "2024" gives 01/03/2024 minus one day, 29/02/2024, so
                    ' "29".
                    DataAux(0) = Format((DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, CDate(dtEstAux)))).Day, "00")
                    DataAux(1) = "/"
                    DataAux(2) = Mes
                    DataAux(3) = "/"
                    DataAux(4) = Ano
                    DataAux2 = DataAux(0) & DataAux(1) & DataAux(2) & DataAux(3) & DataAux(4)

                    ' CDate is only reached when IsDate passed, so an unparseable date gets just
                    ' the message above.
                    If IsDate(DataGridView1.Rows(W).Cells("DT_EST").Value.ToString()) AndAlso CDate(DataGridView1.Rows(W).Cells("DT_EST").Value.ToString()) <> CDate(DataAux2) Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido, o valor informado o último dia da competência "
                    End If


                End If

                'Validando QTD
                If DataGridView1.Columns(y).Name.ToUpper = "QTD".ToUpper Then
                    ' Commas become dots so Val reads decimals, and the value is rounded to three
                    ' places. "0,0004" rounds to 0.000, so it is rejected as not positive.
                    If CDbl(Format(Val(DataGridView1.Rows(W).Cells("QTD").Value.ToString.Replace(",", ".")), "#0.000")) <= 0 Then
                        a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                    End If
                End If
                ' CDbl throws on non-numeric IND_EST. The catch shows a message and marks the
                ' row.
                Try
                    'Validando IND_EST
                    If DataGridView1.Columns(y).Name.ToUpper = "IND_EST".ToUpper Then
                        ' More than one character is rejected before CDbl runs. A single character
                        ' must be 0, 1 or 2.
                        If DataGridView1.Rows(W).Cells("IND_EST").Value.ToString.Length > 1 Then
                            a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                        ElseIf CDbl(DataGridView1.Rows(W).Cells("IND_EST").Value.ToString) > 2 Or CDbl(DataGridView1.Rows(W).Cells("IND_EST").Value.ToString) < 0 Then
                            a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Erro Na Leitura do XLS: Coluna 'IND_EST' Ausente ou de Conteúdo Ausente.", vbCritical, "MENSAGEM")
                    a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                End Try

                'Validando COD_PART
                If DataGridView1.Columns(y).Name.ToUpper = "COD_PART".ToUpper Then
                    ' IND_EST 0 forbids a participant code. IND_EST 1 or 2 requires one. Other
                    ' values add no COD_PART message here.
                    If DataGridView1.Rows(W).Cells("IND_EST").Value.ToString = "0" Then
                        If DataGridView1.Rows(W).Cells("COD_PART").Value.ToString.Trim.Length > 0 Then
                            a = a & vbCrLf & "O campo COD_PART não pode ser informado para ""Estoque de propriedade do informante e em seu poder"" (IND_EST igual a 0). "
                        End If
                    End If

                    If DataGridView1.Rows(W).Cells("IND_EST").Value.ToString = "1" Or DataGridView1.Rows(W).Cells("IND_EST").Value.ToString = "2" Then
                        If DataGridView1.Rows(W).Cells("COD_PART").Value.ToString.Trim.Length = 0 Then
                            a = a & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(y).Name & "] Inválido "
                        End If
                    End If
                End If

            Next

            Try

                ' Compares this row with every other row on the untrimmed COD_ITEM, IND_EST and
                ' COD_PART. A duplicated pair therefore marks both rows, and the message repeats
                ' once per matching row.
                For X As Integer = 0 To DataGridView1.Rows.Count - 1
                    If Not X = W Then
                        If DataGridView1.Rows(X).Cells("COD_ITEM").Value.ToString = DataGridView1.Rows(W).Cells("COD_ITEM").Value.ToString Then
                            If DataGridView1.Rows(X).Cells("IND_EST").Value.ToString = DataGridView1.Rows(W).Cells("IND_EST").Value.ToString Then
                                If DataGridView1.Rows(X).Cells("COD_PART").Value.ToString = DataGridView1.Rows(W).Cells("COD_PART").Value.ToString Then

                                    a = a & vbCrLf & "Produto duplicado Na Planilha."
                                    ValidaImportacaoK200 = False

                                End If

                            End If
                        End If
                    End If
                Next


                If a.Trim.Length > 0 Then
                    ' ProdutosNaoDuplicados is set for a message of any kind, not only duplicates,
                    ' and carries the row result past the reset below.
                    DataGridView1.Rows(W).Cells("InconsitImp").Value = a.Trim

                    ValidaImportacaoK200 = False

                    ProdutosNaoDuplicados = True

                Else
                    DataGridView1.Rows(W).Cells("InconsitImp").Value = ""
                End If

                ProgressBar1.Value = ProgressBar1.Value + 1

                ' Lets the form repaint the progress bar and stay responsive during long sheets.
                Application.DoEvents()

            Catch ex As Exception
                ' A failure here skips the rest of this row, including its progress step, and
                ' moves on to the next row.
                MsgBox("Erro Na Leitura do XLS:" & ex.Message, vbCritical, "MENSAGEM")
            End Try

        Next

        ' Row-level failures are reapplied at the end through ProdutosNaoDuplicados. Every
        ' database check below can only set the result to False.
        ValidaImportacaoK200 = True

        cmd.Connection = DB
        DB.ConnectionString = ConnectionStringSPED
        If DB.State = ConnectionState.Closed Then DB.Open()

        'Validando data do K200
        SQL = "select  DT_FIN from k100 with(nolock) "
        ' The ? markers are positional, so the AddWithValue calls must stay in the same order as
        ' the markers.
        SQL += " where  Ano = ?"
        SQL += " And	   Mes = ?"
        SQL += " And	   CaixaEntrada = ?"
        cmd.CommandText = SQL
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@Ano", Ano)
        cmd.Parameters.AddWithValue("@Mes", Mes)
        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
        RS = cmd.ExecuteReader
        DataAux2 = ""
        ' With several K100 rows, the last DT_FIN read wins. With none, DataAux2 stays blank,
        ' IsDate fails and no row is flagged below.
        While RS.Read()
            DataAux2 = RS("DT_FIN").ToString
        End While
        RS.Close()
        cmd.Parameters.Clear()
        For W As Integer = 0 To DataGridView1.Rows.Count - 1
            ' Flags rows whose stock date falls after the K100 end date. The message is appended
            ' after a "/" when the cell already has text.
            If IsDate(DataGridView1.Rows(W).Cells("DT_EST").Value.ToString.Trim) AndAlso IsDate(DataAux2) AndAlso CDate(DataGridView1.Rows(W).Cells("DT_EST").Value.ToString.Trim) > CDate(DataAux2) Then
                If DataGridView1.Rows(W).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                    DataGridView1.Rows(W).Cells("InconsitImp").Value = "Data fora do período do Registro K100"
                Else
                    DataGridView1.Rows(W).Cells("InconsitImp").Value = DataGridView1.Rows(W).Cells("InconsitImp").Value.ToString.Trim & "/" & "Data fora do período do Registro K100"
                End If
                ValidaImportacaoK200 = False
            End If
        Next

        ' #t exists only in this connection's session, so every later statement must run on the
        ' same open DB. Its char columns pad values, which is why readback values are trimmed.
        SQL = "create table #t (COD_ITEM char(60),"
        SQL += "                COD_PART char(60),"
        SQL += "                IND_EST char(1),"
        SQL += "                CaixaEntrada char(14))"
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()

        Dim Insert As String
        Dim Values As String

        Try
            Values = ""
            Insert = ""
            For X As Integer = 0 To DataGridView1.Rows.Count - 1
                cmd.Parameters.Clear()
                ' Inserts one row of #t per grid row, in grid order. Any insert failure ends the
                ' validation with False.
                cmd.CommandText = "insert #t   (COD_ITEM , IND_EST, COD_PART) values (?, ?, ?)"
                cmd.Parameters.AddWithValue("@COD_ITEM", DataGridView1.Rows(X).Cells("COD_ITEM").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@IND_EST", DataGridView1.Rows(X).Cells("IND_EST").Value.ToString.Trim)
                cmd.Parameters.AddWithValue("@COD_PART", DataGridView1.Rows(X).Cells("COD_PART").Value.ToString.Trim)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                CodPartAux = ""
                Values = ""
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            cmd.Parameters.Clear()
            ValidaImportacaoK200 = False
            Exit Function
        End Try

        cmd.Parameters.Clear()
        ' CaixaEntrada is filled for all rows at once after loading instead of per insert.
        cmd.CommandText = "update #t    set CaixaEntrada = ?"
        cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
        cmd.ExecuteNonQuery()
        cmd.Parameters.Clear()

        'Validando COD_PART
        DataAux2 = ""
        SQL = "Select #t.COD_PART from #t  with(nolock)"
        ' Returns the non-empty participant codes absent from participante.cnpjcpf, one per #t
        ' row, so a code used by several rows returns several times.
        SQL += " where #t.COD_PART not in ( select cnpjcpf from participante) and len(#t.COD_PART) > 0 "
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        While RS.Read
            DataAux2 = DataAux2 & RS("COD_PART").ToString.Trim & "|"
        End While
        RS.Close()
        If Not DataAux2.Trim.Length = 0 Then
            DataAux = DataAux2.Split("|")
            ' The values are joined with a trailing "|", so Split leaves one empty last element.
            ' "A|B|" gives three parts, and the loop visits two. Each value marks only the first
            ' grid row with that COD_PART.
            For X As Integer = 0 To DataAux.Length - 2
                For Y As Integer = 0 To DataGridView1.Rows.Count - 1
                    If DataAux(X).ToString.Trim = DataGridView1.Rows(Y).Cells("COD_PART").Value.ToString.Trim Then
                        If DataGridView1.Rows(Y).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(Y).Cells("InconsitImp").Value = "Participante Inexistente no Cadastro"

                        Else
                            DataGridView1.Rows(Y).Cells("InconsitImp").Value = DataGridView1.Rows(Y).Cells("InconsitImp").Value.ToString.Trim & "/" & "Participante Inexistente no Cadastro"
                        End If
                        ValidaImportacaoK200 = False
                        Exit For
                    End If
                Next
            Next
        End If

        DataAux2 = ""
        ' Collects each COD_ITEM that appears more than once with the same IND_EST, whatever its
        ' COD_PART.
        SQL = "Select COD_ITEM,Qdte = count(*) from #t  with(nolock) "
        SQL += " Group by COD_ITEM,IND_EST"
        SQL += " having count(*)>1"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        While RS.Read
            DataAux2 = DataAux2 & RS("COD_ITEM").ToString.Trim & "|"
        End While
        RS.Close()

        ' Removes from #t the items found in Produtos under the fixed mandatory code. With PRD
        ' "S", only items that also have a referential code are removed. The select in the same
        ' batch returns what is left, and each item marks its first matching grid row.
        SQL = "delete #t "
        SQL += " from	Produtos p with (nolock)"
        SQL += " where	p.cnpjcpfMandatorio = '99999999999999'"
        SQL += " and	p.Produto = #t.COD_ITEM"
        If PRD = "S" Then
            SQL += " and	isnull(p.ProdutoReferencialSPED,'') <> ''"
        End If
        SQL += " select * from #t"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        While RS.Read
            For Y As Integer = 0 To DataGridView1.Rows.Count - 1
                If RS("COD_ITEM").ToString.Trim = DataGridView1.Rows(Y).Cells("COD_ITEM").Value.ToString.Trim Then
                    DataGridView1.Rows(Y).Cells("InconsitImp").Value = DataGridView1.Rows(Y).Cells("InconsitImp").Value.ToString.Trim & " / " & "Produto Inexistente na Base ou Sem Código Referencial SPED"
                    ValidaImportacaoK200 = False
                    Exit For
                End If
            Next
        End While
        RS.Close()

        ' Restores the failure of any row that collected messages in the per-row loop.
        If ProdutosNaoDuplicados Then
            ValidaImportacaoK200 = False
        End If
    End Function

#End Region

End Class
