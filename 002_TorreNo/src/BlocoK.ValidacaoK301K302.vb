' Both functions validate a DataGridView imported for the K301 or K302 layout of a given month and
' year, writing each problem found into the row's InconsitImp cell and returning False if anything
' failed. Each runs in three stages: it checks the grid's columns against DataSet.Tables(0),
' checks each row's cells, and then checks product codes through a session temp table #t on the
' SPED database. The grid is changed in place, and DataSet, cmd, DB, SQL and RS are not declared
' here, so they are state shared with the rest of the class. K302 also requires each COD_ITEM_K301
' to exist in the K301 table for the same Ano and Mes.
Imports TORROREXFuncoes

Partial Public Class BlocoK


    ''' <summary>
    ''' Returns True only when every expected column is present, no row has a field error, no
    ''' COD_ITEM repeats and every code is matched in Produtos; otherwise the reasons are left in
    ''' InconsitImp for the user to read.
    ''' </summary>
    Function ValidaImportacaoK301(ByRef DataGridView1 As DataGridView, ByVal Mes As String, ByVal Ano As String, ByRef ProgressBar1 As System.Windows.Forms.ToolStripProgressBar, ByVal PRD As String) As Boolean

        Dim ValidaImportacao As Boolean = True
        Dim Produto As String
        Dim Data As String
        Dim Proibido As String
        Dim Produtos As TORROREXFuncoes.Produtos
        Dim ValidaIdent As Boolean
        Dim Inconsistencia As String
        Dim Conteudo As String
        Dim TemSaida As Boolean
        Dim InconsiProd As String

        ' Must run first, because every check below reads DataSet.Tables(0) as the expected
        ' layout, for column names and for MaxLength.
        CriarEstruturaTabelaK301()

        'Verificando Estrutura
        Proibido = ""

        ' Case-insensitive match of each expected column against the grid; extra grid columns are
        ' allowed, while each missing one adds a line to Proibido.
        For x = 0 To DataSet.Tables(0).Columns.Count - 1

            ValidaIdent = False
            For c = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(c).Name.ToUpper = DataSet.Tables(0).Columns(x).ColumnName.ToUpper Then
                    ValidaIdent = True
                    Exit For
                End If
            Next

            If Not ValidaIdent Then
                Proibido = Proibido & vbCrLf & DataSet.Tables(0).Columns(x).ColumnName & " -> não presente na importação"
            End If

        Next

        ' A missing column stops the validation before any row is touched, so InconsitImp keeps
        ' its old values in this case.
        If Not Proibido.Trim.Length = 0 Then
            MsgBox("Erro na Estrutura: " & Proibido)
            ValidaImportacao = False
            Return ValidaImportacao
        End If

        'Limpando Inconsistencia da Importação
        DataGridView1.DataMember = ""
        ' The grid must already have an InconsitImp column, because it is looked up by name here
        ' and written for every row below.
        DataGridView1.Columns("InconsitImp").Visible = True

        Data = Format(CDate("01/" & Mes & "/" & Ano).AddMonths(-1), "dd.MM.yyyy")

        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ' One step per grid row, so the bar is full when the row loop ends.
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True
        Produtos = New Produtos(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        Produto = ""
        TemSaida = False

        For B = 0 To DataGridView1.Rows.Count - 1

            Inconsistencia = ""

            ' Stops at Count - 2, so the last cell of each row is never checked.
            For C = 0 To DataGridView1.Rows(B).Cells.Count - 2

                Conteudo = DataGridView1.Rows(B).Cells(C).Value.ToString.Trim

                'Testanto Tamanho Maximo do Campo
                For X = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(X).ColumnName.ToUpper = DataGridView1.Columns(C).Name.ToUpper Then
                        ' The trimmed text is compared with the MaxLength of the same-named
                        ' expected column, so trailing spaces do not count toward the limit.
                        If Conteudo.Length > DataSet.Tables(0).Columns(X).MaxLength Then
                            Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Maior que " & DataSet.Tables(0).Columns(X).MaxLength & " caracteres"
                        End If
                        Exit For
                    End If
                Next

                Produto = ""
                If DataGridView1.Columns(C).Name.ToUpper = "Ano".ToUpper Then
                    ' Two separate tests, so one value can add two messages: with Ano = "2009", a
                    ' cell "2008" fails both, while "2009" fails only the first.
                    If Val(DataGridView1.Rows(B).Cells("Ano").Value.ToString) < 2010 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If

                    If Not Val(DataGridView1.Rows(B).Cells("Ano").Value.ToString) = Val(Ano) Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(C).Name.ToUpper = "Mes".ToUpper Then
                    ' Val takes the numeric prefix, so "3" and "03" both pass when Mes is "3", and
                    ' "13" adds one message while "ab" (0) fails the range test.
                    If Val(DataGridView1.Rows(B).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(B).Cells("Mes").Value) > 12 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If

                    If Not Val(DataGridView1.Rows(B).Cells("Mes").Value.ToString) = Val(Mes) Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(C).Name.ToUpper = "COD_ITEM".ToUpper Then
                    ' A code must have 1 to 60 characters after trimming, the same width as the
                    ' char(60) column of #t.
                    Produto = DataGridView1.Rows(B).Cells("COD_ITEM").Value.ToString.Trim
                    If Produto.Length = 0 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    ElseIf Produto.Length > 60 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If

                End If

                If DataGridView1.Columns(C).Name.ToUpper = "Qtde".ToUpper Then
                    ' Commas become dots because Val reads only a dot as the decimal point, so
                    ' "1,5" is read as 1.5; zero, negatives and text such as "abc" (read as 0) are
                    ' flagged.
                    If Format(Val(DataGridView1.Rows(B).Cells("Qtde").Value.ToString.Replace(",", ".")), "#0.000") <= 0 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If

                End If


            Next
            ' Messages are joined with line breaks and trimmed, so the cell starts with the first
            ' message; a row with no error gets its old message cleared.
            If Inconsistencia.Trim.Length > 0 Then
                DataGridView1.Rows(B).Cells("InconsitImp").Value = Inconsistencia.Trim
                ValidaImportacao = False
                TemSaida = True
            Else
                DataGridView1.Rows(B).Cells("InconsitImp").Value = ""
            End If
            ProgressBar1.Value = ProgressBar1.Value + 1
            ' Lets the form repaint the progress bar and stay responsive during long imports.
            Application.DoEvents()

        Next

        ' The row-level result is carried in TemSaida across this reset and applied again just
        ' before the return.
        ValidaImportacao = True

        cmd.Connection = DB
        DB.ConnectionString = ConnectionStringSPED
        ' #t is a session temp table, so every command that uses it below must run on this same
        ' open connection.
        If DB.State = ConnectionState.Closed Then DB.Open()

        ' char(60) pads codes with spaces, which is why every value read back from #t is trimmed
        ' before it is compared with the grid.
        SQL = "create table #t (COD_ITEM char(60) )"
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()


        For X = 0 To DataGridView1.Rows.Count - 1
            ' Builds one VALUES list with one tuple per grid row whose code fits char(60). The list
            ' is read as a derived table, where the 1000-tuple limit of INSERT VALUES does not apply.
            If DataGridView1.Rows(X).Cells("COD_ITEM").Value.ToString.Trim.Length <= 60 Then Produto = Produto & "(" & Funcoes.aspas(DataGridView1.Rows(X).Cells("COD_ITEM").Value.ToString.Trim) & "),"
        Next

        ' Drops the trailing comma, so "(a),(b)," becomes "(a),(b)". When no code fits, the string
        ' is empty and nothing is inserted.
        If Produto.Length > 0 Then
            Produto = Produto.Substring(0, Produto.Length - 1)
            cmd.CommandText = "insert #t   (COD_ITEM) select COD_ITEM from (values " & Produto & ") v (COD_ITEM)"
            cmd.ExecuteNonQuery()
        End If

        'Verificando Produto Duplicado no Arquivo
        InconsiProd = ""
        ' Lists each COD_ITEM that occurs more than once among the codes loaded into #t.
        SQL = "Select COD_ITEM,Qdte = count(COD_ITEM) from #t  with(nolock) "
        SQL = SQL & " Group by COD_ITEM"
        SQL = SQL & " having count(COD_ITEM)>1"

        cmd.CommandText = SQL

        RS = cmd.ExecuteReader
        Do While RS.Read
            InconsiProd = InconsiProd & RS("COD_ITEM").ToString.Trim & "|"
        Loop
        RS.Close()

        If Not InconsiProd.Trim.Length = 0 Then

            ' The list ends with "|", so "A|B|" splits into {"A","B",""} and the bound Length - 2
            ' visits only "A" and "B".
            For x = 0 To InconsiProd.Split("|").Length - 2
                For xx = 0 To DataGridView1.Rows.Count - 1
                    If InconsiProd.Split("|")(x).ToString.Trim = DataGridView1.Rows(xx).Cells("COD_ITEM").Value.ToString.Trim Then
                        If DataGridView1.Rows(xx).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(xx).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                        Else
                            DataGridView1.Rows(xx).Cells("InconsitImp").Value = DataGridView1.Rows(xx).Cells("InconsitImp").Value.ToString.Trim & "/Produto Duplicado na Planilha"
                        End If
                        ValidaImportacao = False
                        ' Only the first grid row holding the repeated code gets the message, and
                        ' it is appended with "/" after any field errors.
                        Exit For
                    End If
                Next
            Next
        End If

        ' Removes from #t every code found in Produtos with the fixed cnpjcpfMandatorio value; the
        ' codes left are the ones with no match.
        SQL = "delete #t "
        SQL = SQL & " from	Produtos p with (nolock)"
        SQL = SQL & " where	p.cnpjcpfMandatorio = '99999999999999'"
        SQL = SQL & " and	p.Produto = #t.COD_ITEM"
        ' With PRD = "S", a product also needs a non-empty ProdutoReferencialSPED to count as
        ' matched, so products without one stay in #t.
        If PRD = "S" Then SQL = SQL & " and	isnull(p.ProdutoReferencialSPED,'') <> ''"

        ' Delete and select go in one batch, so the reader's rows are the codes that remain after
        ' the delete.
        SQL = SQL & " select * from #t"

        cmd.CommandText = SQL
        RS = cmd.ExecuteReader

        Do While RS.Read

            For B = 0 To DataGridView1.Rows.Count - 1
                If RS("COD_ITEM").ToString.Trim = DataGridView1.Rows(B).Cells("COD_ITEM").Value.ToString.Trim Then
                    ' The message is appended after the trimmed old text, so a row with no earlier
                    ' error ends with " / Produto Inexistente na Base ou Sem Código Referencial
                    ' SPED".
                    DataGridView1.Rows(B).Cells("InconsitImp").Value = DataGridView1.Rows(B).Cells("InconsitImp").Value.ToString.Trim & " / Produto Inexistente na Base ou Sem Código Referencial SPED"
                    ValidaImportacao = False
                    Exit For
                End If
            Next

        Loop
        RS.Close()

        ' Any row-level field error makes the result False, even when all the database checks
        ' passed.
        If TemSaida Then ValidaImportacao = False

        Return ValidaImportacao

    End Function

    ''' <summary>
    ''' Same stages as the K301 validation, plus per-row checks on COD_ITEM_K301 and a check that
    ''' each COD_ITEM_K301 exists in K301 for the given Ano and Mes.
    ''' </summary>
    Function ValidaImportacaoK302(ByRef DataGridView1 As DataGridView, ByVal Mes As String, ByVal Ano As String, ByRef ProgressBar1 As System.Windows.Forms.ToolStripProgressBar, ByVal PRD As String) As Boolean

        Dim ValidaImportacao As Boolean = True
        Dim Produto As String
        Dim Produto301 As String
        Dim Data As String
        Dim Proibido As String
        Dim ValidaIdent As Boolean
        Dim Inconsistencia As String
        Dim Conteudo As String
        Dim TemSaida As Boolean
        Dim InconsiProd As String

        ' Must run first, because the K302 layout read from DataSet.Tables(0) drives both the
        ' column check and the length limits.
        CriarEstruturaTabelaK302()

        'Verificando Estrutura
        Proibido = ""

        For x = 0 To DataSet.Tables(0).Columns.Count - 1

            ValidaIdent = False
            For c = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(c).Name.ToUpper = DataSet.Tables(0).Columns(x).ColumnName.ToUpper Then
                    ValidaIdent = True
                    Exit For
                End If
            Next

            If Not ValidaIdent Then
                Proibido = Proibido & vbCrLf & DataSet.Tables(0).Columns(x).ColumnName & " -> não presente na importação"
            End If

        Next

        If Not Proibido.Trim.Length = 0 Then
            MsgBox("Erro na Estrutura: " & Proibido)
            ValidaImportacao = False
            Return ValidaImportacao
        End If

        'Limpando Inconsistencia da Importação
        DataGridView1.DataMember = ""
        DataGridView1.Columns("InconsitImp").Visible = True

        Data = Format(CDate("01/" & Mes & "/" & Ano).AddDays(-1), "yyyyMM")

        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True
        TemSaida = False

        For B = 0 To DataGridView1.Rows.Count - 1

            Inconsistencia = ""

            For C = 0 To DataGridView1.Rows(B).Cells.Count - 2

                Conteudo = DataGridView1.Rows(B).Cells(C).Value.ToString.Trim

                'Testanto Tamanho Maximo do Campo
                For X = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(X).ColumnName.ToUpper = DataGridView1.Columns(C).Name.ToUpper Then
                        If Conteudo.Length > DataSet.Tables(0).Columns(X).MaxLength Then
                            Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Maior que " & DataSet.Tables(0).Columns(X).MaxLength & " caracteres"
                        End If
                        Exit For
                    End If
                Next

                If DataGridView1.Columns(C).Name.ToUpper = "Ano".ToUpper Then
                    If Val(DataGridView1.Rows(B).Cells("Ano").Value.ToString) < 2010 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If

                    If Not Val(DataGridView1.Rows(B).Cells("Ano").Value.ToString) = Val(Ano) Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(C).Name.ToUpper = "Mes".ToUpper Then
                    If Val(DataGridView1.Rows(B).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(B).Cells("Mes").Value) > 12 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If

                    If Not Val(DataGridView1.Rows(B).Cells("Mes").Value.ToString) = Val(Mes) Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(C).Name.ToUpper = "COD_ITEM".ToUpper Then
                    If DataGridView1.Rows(B).Cells("COD_ITEM").Value.ToString.Trim.Length = 0 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    ElseIf DataGridView1.Rows(B).Cells("COD_ITEM").Value.ToString.Trim.Length > 60 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If

                End If

                ' COD_ITEM_K301 follows the same 1-to-60-character rule as COD_ITEM.
                If DataGridView1.Columns(C).Name.ToUpper = "COD_ITEM_K301".ToUpper Then
                    If DataGridView1.Rows(B).Cells("COD_ITEM_K301").Value.ToString.Trim.Length = 0 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    ElseIf DataGridView1.Rows(B).Cells("COD_ITEM_K301").Value.ToString.Trim.Length > 60 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If
                    ' Compares trimmed texts, so "X " and "X" count as equal; two blank codes also
                    ' match and add this message.
                    If DataGridView1.Rows(B).Cells("COD_ITEM_K301").Value.ToString.Trim = DataGridView1.Rows(B).Cells("COD_ITEM").Value.ToString.Trim Then
                        Inconsistencia = Inconsistencia & vbCrLf & "O valor informado no campo COD_ITEM_K301 deve ser diferente do valor informado no campo COD_ITEM. "
                    End If
                End If

                If DataGridView1.Columns(C).Name.ToUpper = "Qtde".ToUpper Then
                    If Format(Val(DataGridView1.Rows(B).Cells("Qtde").Value.ToString.Replace(",", ".")), "#0.000") <= 0 Then
                        Inconsistencia = Inconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(C).Name & "] Inválido "
                    End If

                End If


            Next
            If Inconsistencia.Trim.Length > 0 Then
                DataGridView1.Rows(B).Cells("InconsitImp").Value = Inconsistencia.Trim
                ValidaImportacao = False
                TemSaida = True
            Else
                DataGridView1.Rows(B).Cells("InconsitImp").Value = ""
            End If
            ProgressBar1.Value = ProgressBar1.Value + 1
            Application.DoEvents()

        Next

        ' TemSaida keeps the row-level failures across this reset and is applied again at the end.
        ValidaImportacao = True

        cmd.Connection = DB
        DB.ConnectionString = ConnectionStringSPED
        If DB.State = ConnectionState.Closed Then DB.Open()

        ' Two columns so that one table can hold codes from both columns of the grid, each in its
        ' own column.
        SQL = "create table #t (COD_ITEM char(60),COD_ITEM_K301 char(60))"
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()

        Produto301 = ""
        Produto = ""

        ' Each grid row can add one tuple to each list; a code longer than 60 characters is left
        ' out of its list only.
        For X = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(X).Cells("COD_ITEM_K301").Value.ToString.Trim.Length <= 60 Then Produto301 = Produto301 & "(" & Funcoes.aspas(DataGridView1.Rows(X).Cells("COD_ITEM_K301").Value.ToString.Trim) & "),"
            If DataGridView1.Rows(X).Cells("COD_ITEM").Value.ToString.Trim.Length <= 60 Then Produto = Produto & "(" & Funcoes.aspas(DataGridView1.Rows(X).Cells("COD_ITEM").Value.ToString.Trim) & "),"
        Next

        ' Drops the trailing comma of each list, so "(a),(b)," becomes "(a),(b)".
        If Produto301.Length > 0 Then Produto301 = Produto301.Substring(0, Produto301.Length - 1)
        If Produto.Length > 0 Then Produto = Produto.Substring(0, Produto.Length - 1)

        ' The two inserts add separate rows. Each grid row gives one #t row with only
        ' COD_ITEM_K301 and one with only COD_ITEM, codes over 60 characters left out, the other
        ' column left NULL, so the pairing of child and parent is not kept in #t.
        If Produto301.Length > 0 Then
            cmd.CommandText = "insert #t   (COD_ITEM_K301) select COD_ITEM_K301 from (values " & Produto301 & ") v (COD_ITEM_K301)"
            cmd.ExecuteNonQuery()
        End If

        If Produto.Length > 0 Then
            cmd.CommandText = "insert #t   (COD_ITEM) select COD_ITEM from (values " & Produto & ") v (COD_ITEM)"
            cmd.ExecuteNonQuery()
        End If

        'Verificando Se Produto Pai já Existe no Banco de Dados
        InconsiProd = ""
        ' Returns the codes in #t that have no K301 row with the same COD_ITEM for the Ano and Mes
        ' passed in.
        SQL = "Select COD_ITEM_K301 from #t with(nolock) "
        SQL = SQL & " Where not exists (select 1 from K301 "
        SQL += "                    where Ano = " & Funcoes.aspas(Ano)
        SQL += "                    and Mes = " & Funcoes.aspas(Mes)
        SQL = SQL & "                    and K301.COD_ITEM = #t.COD_ITEM_K301)"
        cmd.CommandText = SQL

        RS = cmd.ExecuteReader
        Do While RS.Read
            InconsiProd = InconsiProd & RS("COD_ITEM_K301").ToString.Trim & "|"
        Loop
        RS.Close()

        If Not InconsiProd.Trim.Length = 0 Then

            ' Unlike the duplicate check, the bound Length - 1 also visits the empty item after
            ' the last "|"; an empty item matches only a grid row whose COD_ITEM_K301 is blank.
            For x = 0 To InconsiProd.Split("|").Length - 1
                For xx = 0 To DataGridView1.Rows.Count - 1
                    If InconsiProd.Split("|")(x).ToString.Trim = DataGridView1.Rows(xx).Cells("COD_ITEM_K301").Value.ToString.Trim Then
                        If DataGridView1.Rows(xx).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            ' The message starts with the missing code itself, so "P1" gives "P1
                            ' Produto Não existe no K301".
                            DataGridView1.Rows(xx).Cells("InconsitImp").Value = DataGridView1.Rows(xx).Cells("COD_ITEM_K301").Value.ToString.Trim & " Produto Não existe no K301"
                        Else
                            DataGridView1.Rows(xx).Cells("InconsitImp").Value = DataGridView1.Rows(xx).Cells("InconsitImp").Value.ToString.Trim & " / " & DataGridView1.Rows(xx).Cells("COD_ITEM_K301").Value.ToString.Trim & " Produto Não existe no K301"
                        End If
                        ValidaImportacao = False
                        Exit For
                    End If
                Next
            Next
        End If


        'Verificando Produto Duplicado no Arquivo
        InconsiProd = ""
        ' COUNT(COD_ITEM) skips NULLs, so the rows inserted with only COD_ITEM_K301 form a NULL
        ' group with a count of 0 and are never reported.
        SQL = "Select COD_ITEM,Qdte = count(COD_ITEM) from #t  with(nolock) "
        SQL = SQL & " Group by COD_ITEM"
        SQL = SQL & " having count(COD_ITEM)>1"

        cmd.CommandText = SQL

        RS = cmd.ExecuteReader
        Do While RS.Read
            InconsiProd = InconsiProd & RS("COD_ITEM").ToString.Trim & "|"
        Loop
        RS.Close()

        If Not InconsiProd.Trim.Length = 0 Then

            For x = 0 To InconsiProd.Split("|").Length - 2
                For xx = 0 To DataGridView1.Rows.Count - 1
                    If InconsiProd.Split("|")(x).ToString.Trim = DataGridView1.Rows(xx).Cells("COD_ITEM").Value.ToString.Trim Then
                        If DataGridView1.Rows(xx).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(xx).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                        Else
                            DataGridView1.Rows(xx).Cells("InconsitImp").Value = DataGridView1.Rows(xx).Cells("InconsitImp").Value.ToString.Trim & "/Produto Duplicado na Planilha"
                        End If
                        ValidaImportacao = False
                        Exit For
                    End If
                Next
            Next
        End If

        ' Only COD_ITEM is compared with Produtos; COD_ITEM_K301 values are not checked against
        ' Produtos here.
        SQL = "delete #t "
        SQL = SQL & " from	Produtos p with (nolock)"
        SQL = SQL & " where	p.cnpjcpfMandatorio = '99999999999999'"
        SQL = SQL & " and	p.Produto = #t.COD_ITEM"
        If PRD = "S" Then SQL = SQL & " and	isnull(p.ProdutoReferencialSPED,'') <> ''"

        ' The rows from the COD_ITEM_K301 insert have a NULL COD_ITEM, so the delete cannot remove
        ' them, and this filter keeps them out of the result.
        SQL = SQL & " select * from #t where COD_ITEM is not null"

        cmd.CommandText = SQL
        RS = cmd.ExecuteReader

        Do While RS.Read

            For B = 0 To DataGridView1.Rows.Count - 1
                If RS("COD_ITEM").ToString.Trim = DataGridView1.Rows(B).Cells("COD_ITEM").Value.ToString.Trim Then
                    DataGridView1.Rows(B).Cells("InconsitImp").Value = DataGridView1.Rows(B).Cells("InconsitImp").Value.ToString.Trim & " / Produto Inexistente na Base ou Sem Código Referencial SPED"
                    ValidaImportacao = False
                    Exit For
                End If
            Next

        Loop
        RS.Close()

        ' Any row-level field error makes the result False, even when all the database checks
        ' passed.
        If TemSaida Then ValidaImportacao = False

        Return ValidaImportacao

    End Function

End Class
