' Validates the rows in a DataGridView before they are imported as K291 records. Problems are
' written into each row's InconsitImp cell, and the function returns whether everything passed. A
' missing expected column stops the check before any row is read. Otherwise every row gets
' field-level checks, and then the codes go through one temporary table on the SPED connection to
' find duplicates, unknown products and a missing K290 entry for the period. The class-level
' DataSet, cmd, DB, RS, SQL and CaixaEntrada are shared with the rest of BlocoK.
Partial Public Class BlocoK


    Public Function ValidaImportacaoK291(ByRef DataGridView1 As DataGridView, ByVal Mes As String, ByVal Ano As String, ByRef ProgressBar1 As ToolStripProgressBar, ByVal PRD As String) As Boolean
        Dim DataSQL As String
        Dim DataSQL1 As String
        Dim DataSQL2 As String
        Dim Duplicado As Boolean
        Dim ProdutosDuplicados As String
        Dim Produtos As TORROREXFuncoes.Produtos


        ValidaImportacaoK291 = True
        ' DataSet.Tables(0) is read below as the expected K291 layout, so this call comes before
        ' it: its column names and MaxLength values drive the structure and length checks.
        Call CriarEstruturaTabelaK291()

        Dim Estrutura$ = ""
        ' Each expected column must exist in the grid, compared without regard to case; missing
        ' names are gathered one per line so a single message lists them all.
        For i As Integer = 0 To (DataSet.Tables(0).Columns.Count - 1)

            Dim SE As Boolean = False
            For A As Integer = 0 To (DataGridView1.Columns.Count - 1)
                If DataGridView1.Columns(A).Name.ToUpper = DataSet.Tables(0).Columns(i).ColumnName.ToUpper Then
                    SE = True
                    Exit For
                End If
            Next

            If SE = False Then
                Estrutura$ = Estrutura$ + Chr(13) + Chr(10) + DataSet.Tables(0).Columns(i).ColumnName + " -> não presente na importação"
            End If
        Next

        If Estrutura$.Trim.Length <> 0 Then
            MsgBox("Erro na Estrutura: " + Estrutura$, , )
            ValidaImportacaoK291 = False
            Exit Function
        End If


        DataGridView1.DataMember = ""
        DataGridView1.Columns("InconsitImp").Visible = True

        Dim DataMov As Date = "01/" + Mes + "/" + Ano

        Dim DT1$ = Format(DataMov.AddMonths(-1), "dd.MM.yyyy")



        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ' One step per grid row; the bar advances once at the end of each row's checks.
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True

        Produtos = New TORROREXFuncoes.Produtos(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED)

        DataSQL1 = ""
        Dim ExisteErro As Boolean = False
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim Inconsistencias$ = ""


            ' Stops at Count - 2, so the last cell of each row is not checked.
            For A = 0 To DataGridView1.Rows(i).Cells.Count - 2


                Dim Valor$ = DataGridView1.Rows(i).Cells(A).Value.ToString.Trim

                For B As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(B).ColumnName.ToUpper = DataGridView1.Columns(A).Name.ToUpper Then

                        ' The grid column is matched by name to the expected column, and its
                        ' trimmed text is compared with that column's MaxLength.
                        If Valor$.Length > DataSet.Tables(0).Columns(B).MaxLength Then
                            Inconsistencias$ += Chr(13) + Chr(10) + "Conteúdo em [" & DataGridView1.Columns(A).Name & "] Maior que " & CStr(DataSet.Tables(0).Columns(B).MaxLength) + " caracteres"
                        End If
                        Exit For
                    End If
                Next

                ' [COD_ITEM] A 60
                DataSQL1$ = ""
                ' Ano must be at least 2010 and equal the Ano parameter; each failed test adds its
                ' own line, so a year that breaks both is reported twice.
                If DataGridView1.Columns(A).Name.ToUpper = "Ano".ToUpper Then
                    If Val(DataGridView1.Rows(i).Cells("Ano").Value.ToString) < 2010 Then
                        Inconsistencias$ += Chr(13) + Chr(10) + "Conteúdo em [" & DataGridView1.Columns(A).Name & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(i).Cells("Ano").Value.ToString) <> Val(Ano) Then
                        Inconsistencias$ += Chr(13) + Chr(10) + "Conteúdo em [" & DataGridView1.Columns(A).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(A).Name.ToUpper = "Mes".ToUpper Then
                    ' Mes must lie in 1 to 12 and match the Mes parameter; Val gives 0 for text
                    ' that is not a number, which fails the range test.
                    If Val(DataGridView1.Rows(i).Cells("Mes").Value) < 1 Or _
                        Val(DataGridView1.Rows(i).Cells("Mes").Value) > 12 Then
                        Inconsistencias$ += Chr(13) + Chr(10) + "Conteúdo em [" & DataGridView1.Columns(A).Name & "] Inválido "
                    End If

                    If Val(DataGridView1.Rows(i).Cells("Mes").Value.ToString) <> Val(Mes) Then
                        Inconsistencias$ += Chr(13) + Chr(10) + "Conteúdo em [" & DataGridView1.Columns(A).Name & "] Inválido "
                    End If
                End If


                ' COD_ITEM must be non-blank after trimming and at most 60 characters, the same
                ' width as the char(60) column of #t.
                If DataGridView1.Columns(A).Name.ToUpper = "COD_ITEM".ToUpper Then
                    DataSQL1$ = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim
                    If DataSQL1$.Length = 0 Then
                        Inconsistencias$ += Chr(13) + Chr(10) + "Conteúdo em [" & DataGridView1.Columns(A).Name & "] Inválido "
                    Else

                        If DataSQL1$.Length > 60 Then
                            Inconsistencias$ += Chr(13) + Chr(10) + "Conteúdo em [" & DataGridView1.Columns(A).Name & "] Inválido "
                        End If

                    End If
                End If


                If DataGridView1.Columns(A).Name.ToUpper = "QTD".ToUpper Then


                    ' Val reads only a period as the decimal sign, so commas are turned into
                    ' periods first; "2,5" becomes 2.5 and formats as "2.500". Zero, negative or
                    ' non-numeric quantities fail.
                    If Format(Val(DataGridView1.Rows(i).Cells("QTD").Value.ToString.Replace(",", ".")), "#0.000") <= 0 Then
                        Inconsistencias$ += Chr(13) + Chr(10) + "Conteúdo em [" & DataGridView1.Columns(A).Name & "] Inválido "
                    End If

                End If

            Next

            ' All of a row's messages go into its InconsitImp cell together; a row that passes has
            ' the cell cleared.
            If Inconsistencias$.Trim.Length > 0 Then
                DataGridView1.Rows(i).Cells("InconsitImp").Value = Inconsistencias$.Trim
                ValidaImportacaoK291 = False
                ExisteErro = True
            Else
                DataGridView1.Rows(i).Cells("InconsitImp").Value = ""
            End If

            ProgressBar1.Value = ProgressBar1.Value + 1
            ' DoEvents lets the form repaint the progress bar while the loop runs.
            System.Windows.Forms.Application.DoEvents()
        Next

        ' This reset discards the failures found in the row loop; ExisteErro keeps them and puts
        ' them back at the end.
        ValidaImportacaoK291 = True

        cmd.Connection = DB
        DB.ConnectionString = ConnectionStringSPED
        ' #t exists only for this session, so every command below uses this one open connection.
        If DB.State = ConnectionState.Closed Then DB.Open()


        SQL = "create table #t (COD_ITEM char(60) )"
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()

        DataSQL1$ = ""

        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            ' Every row's code goes into the list, including rows that already failed above.
            DataSQL1$ = DataSQL1$ + "(" & Funcoes.aspas(DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim) & "),"
        Next

        ' Drops the trailing comma; the grid needs at least one row here, because an empty list
        ' gives Substring a length of -1.
        DataSQL1$ = DataSQL1$.Substring(0, DataSQL1$.Length - 1)

        ' The list is read as a derived table, where the 1000-row limit of INSERT VALUES does not
        ' apply.
        cmd.CommandText = ("insert #t   (COD_ITEM) select COD_ITEM from (values " + DataSQL1$ + ") v (COD_ITEM)")
        cmd.ExecuteNonQuery()


        ProdutosDuplicados$ = ""
        SQL = "Select COD_ITEM,Qdte = count(COD_ITEM) from #t  with(nolock) "
        SQL = SQL + " Group by COD_ITEM"
        SQL = SQL + " having count(COD_ITEM)>1"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        ' Codes are stored pipe-terminated, for example "A|B|".
        Do While RS.Read
            ProdutosDuplicados = ProdutosDuplicados + RS("COD_ITEM").ToString.Trim + "|"
        Loop
        RS.Close()

        If ProdutosDuplicados$.Trim.Length <> 0 Then
            Dim Vetor4 As String() = ProdutosDuplicados$.Split("|")

            ' The trailing pipe leaves an empty last element after Split, hence Length - 2; "A|B|"
            ' splits into three parts and k runs 0 and 1. Exit For means only the first grid row
            ' holding each duplicate code is marked.
            For k = 0 To Vetor4.Length - 2
                For i = 0 To DataGridView1.Rows.Count - 1
                    ' char(60) pads codes with spaces, so both sides are trimmed before comparing.
                    If Vetor4(k).ToString.Trim = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim Then
                        If DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(i).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                        Else
                            DataGridView1.Rows(i).Cells("InconsitImp").Value = DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim + "/Produto Duplicado na Planilha"
                        End If
                        ValidaImportacaoK291 = False
                        Exit For
                    End If
                Next
            Next
        End If


        ' One batch deletes from #t each code found in Produtos under the fixed cnpjcpfMandatorio.
        ' When PRD is "S", a product must also have a non-blank ProdutoReferencialSPED to count as
        ' found. The final select returns what remains, that is, the codes not found.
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

        Do While RS.Read
            For i = 0 To DataGridView1.Rows.Count - 1
                If RS("COD_ITEM").ToString.Trim = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim Then
                    ' The " / " separator is added even when the cell was empty.
                    DataGridView1.Rows(i).Cells("InconsitImp").Value = DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim + " / Produto Inexistente na Base ou Sem Código Referencial SPED"
                    ValidaImportacaoK291 = False
                    Exit For
                End If
            Next
        Loop
        RS.Close()


        ' A K290 record for the same CaixaEntrada, Ano and Mes must already exist; if none does,
        ' every row is flagged, so K290 has to be imported first.
        SQL = "Select 1 from K290"
        SQL = SQL + " where	CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
        SQL = SQL + " and	Ano = " & Funcoes.aspas(Ano)
        SQL = SQL + " and	Mes = " & Funcoes.aspas(Mes)
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        If RS.Read = False Then
            For i = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(i).Cells("InconsitImp").Value = DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim + " / Importação do Bloco K290 Produção Conjunta - Ordem de Produção Obrigatório antes da importação desse registro."
                ValidaImportacaoK291 = False
            Next
        End If
        RS.Close()

        ' Restores the row-loop failures lost when the result was reset to True.
        If ExisteErro Then
            ValidaImportacaoK291 = False
        End If

    End Function

End Class
