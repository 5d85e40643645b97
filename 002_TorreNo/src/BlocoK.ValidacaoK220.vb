' Checks a grid of imported K220 rows for one month and year before they are accepted, and returns
' True only when no problem is found. It first compares the grid's columns with the layout that
' CriarEstruturaTabelaK220 leaves in DataSet.Tables(0). It then checks each row's cells and writes
' the reasons into that row's InconsitImp cell. Finally it loads the item codes into a SQL Server
' temporary table through the class's DB connection and cmd command, and flags codes repeated in
' COD_ITEM_ORI and codes missing from Produtos.
Imports System.Data.OleDb

Partial Public Class BlocoK

    ''' <summary>
    ''' Mes and Ano are joined into text such as "01/Mes/Ano", so they are read as day-first dates
    ''' in the current culture. PRD = "S" makes the product lookup stricter.
    ''' </summary>
    Public Function ValidaImportacaoK220(ByRef DataGridView1 As DataGridView, ByVal Mes As String, ByVal Ano As String, _
                                         ByRef ProgressBar1 As ToolStripProgressBar, ByVal PRD As String) As Boolean

        ' Despite its name, True means the import is valid, and the function returns this flag.
        Dim ExisteInconsistencia As Boolean = True
        Dim StrInconsistencia, DtUltimoDiaMesAnterior, Duplicados As String
        Dim indexColExc As Integer
        Dim index As Integer
        Dim ColunaPresente As Boolean

        'VERIFICA SE A ESTRUTURA DA PLANILHA ESTA OK
        '----------------------------------------------------------------
        ExisteInconsistencia = True
        ' For each expected layout column, the grid columns are searched by case-insensitive name.
        ' Extra grid columns are allowed and ignored.
        CriarEstruturaTabelaK220()
        StrInconsistencia = ""
        For index = 0 To DataSet.Tables(0).Columns.Count - 1
            ColunaPresente = False
            For indexColExc = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(indexColExc).Name.ToUpper = DataSet.Tables(0).Columns(index).ColumnName.ToUpper Then
                    ColunaPresente = True
                    Exit For
                End If
            Next
            If ColunaPresente = False Then
                StrInconsistencia = StrInconsistencia & vbCrLf & DataSet.Tables(0).Columns(index).ColumnName & " -> não presente na importação"
            End If
        Next
        ' If even one column is missing, no row is examined and the function returns False.
        If StrInconsistencia.Trim.Length <> 0 Then
            MsgBox("Erro na Estrutura: " & StrInconsistencia)
            ExisteInconsistencia = False
        Else
            DataGridView1.DataMember = ""
            ' The grid must already contain an InconsitImp column, because every later step reads
            ' and writes it.
            DataGridView1.Columns("InconsitImp").Visible = True
            DtUltimoDiaMesAnterior = Format(CDate("01" & "/" & Mes & "/" & Ano).AddDays(-1), "yyyyMM")
            'VERIFICA O CONTEUDO DAS COLUNAS
            '----------------------------------------------------------------
            With ProgressBar1
                .Minimum = 0
                .Value = 0
                ' Maximum equals the row count and Value rises once per row further down, so the
                ' bar ends full.
                .Maximum = DataGridView1.Rows.Count
                .Visible = True
            End With
            ' Existe records whether any row failed the cell checks. It is needed because
            ' ExisteInconsistencia is set back to True before the database checks.
            Dim Existe As Boolean
            Existe = False
            For index = 0 To DataGridView1.Rows.Count - 1
                StrInconsistencia = ""
                ' The bound Count - 2 leaves the last cell of every row unchecked.
                For indexColExc = 0 To DataGridView1.Rows(index).Cells.Count - 2
                    Dim Dado As String = DataGridView1.Rows(index).Cells(indexColExc).Value.ToString.Trim
                    ' Only grid columns that also appear in the layout get the length check. A
                    ' layout column left at the DataColumn default MaxLength of -1 would report
                    ' every cell of that column.
                    For ind = 0 To DataSet.Tables(0).Columns.Count - 1
                        If DataSet.Tables(0).Columns(ind).ColumnName.ToUpper = DataGridView1.Columns(indexColExc).Name.ToUpper Then
                            If Dado.Length > DataSet.Tables(0).Columns(ind).MaxLength Then
                                StrInconsistencia = StrInconsistencia & vbCrLf & _
                                                "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Maior que " & _
                                                DataSet.Tables(0).Columns(ind).MaxLength & " caracteres"
                            End If
                            Exit For
                        End If
                    Next
                    ' The year test and the match against Ano are separate, so 2009 imported for
                    ' 2024 adds the message twice. Val reads only the leading number, so "2024x"
                    ' counts as 2024.
                    If DataGridView1.Columns(indexColExc).Name.ToUpper = "Ano".ToUpper Then
                        If Val(DataGridView1.Rows(index).Cells("Ano").Value.ToString) < 2010 Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                        If Val(DataGridView1.Rows(index).Cells("Ano").Value.ToString) <> Val(Ano) Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                    End If
                    If DataGridView1.Columns(indexColExc).Name.ToUpper = "Mes".ToUpper Then
                        ' Val compares the month numerically, so "3" and "03" both match Mes =
                        ' "03".
                        If Val(DataGridView1.Rows(index).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(index).Cells("Mes").Value) > 12 Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                        If Val(DataGridView1.Rows(index).Cells("Mes").Value.ToString) <> Val(Mes) Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                    End If
                    ' After trimming, codes must be 1 to 60 characters long, which matches the
                    ' char(60) columns of #t.
                    If DataGridView1.Columns(indexColExc).Name.ToUpper = "COD_ITEM_ORI".ToUpper Then
                        If DataGridView1.Rows(index).Cells("COD_ITEM_ORI").Value.ToString.Trim.Length = 0 Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        ElseIf DataGridView1.Rows(index).Cells("COD_ITEM_ORI").Value.ToString.Trim.Length > 60 Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                    End If
                    If DataGridView1.Columns(indexColExc).Name.ToUpper = "COD_ITEM_DEST".ToUpper Then
                        If DataGridView1.Rows(index).Cells("COD_ITEM_DEST").Value.ToString.Trim.Length = 0 Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        ElseIf DataGridView1.Rows(index).Cells("COD_ITEM_DEST").Value.ToString.Trim.Length > 60 Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                        ' Both codes are compared trimmed, so "A " and "A" count as equal and are
                        ' rejected.
                        If DataGridView1.Rows(index).Cells("COD_ITEM_DEST").Value.ToString.Trim.Trim = _
                            DataGridView1.Rows(index).Cells("COD_ITEM_ORI").Value.ToString.Trim.Trim Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "O valor informado no campo COD_ITEM_DEST deve ser diferente do valor informado no campo COD_ITEM_ORI. "
                        End If
                    End If
                    If DataGridView1.Columns(indexColExc).Name.ToUpper = "DT_MOV".ToUpper Then
                        ' A value that is not a date gets this message and skips the range check
                        ' below.
                        If Not IsDate(DataGridView1.Rows(index).Cells("DT_MOV").Value.ToString) Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                        Dim Data1, Data2 As String
                        Data1 = "" : Data2 = ""
                        Data1 = "01" & "/" & Mes & "/" & Ano
                        ' Data2 is the last day of the month. For Mes "02" and Ano "2024", Data1
                        ' is 01/02/2024, AddMonths gives 01/03/2024, and one day earlier is
                        ' 29/02/2024. That result is stored as text.
                        Data2 = DateAdd(DateInterval.Day, -1, CDate("01/" & Format(CDate(Data1).AddMonths(1), "MM/yyyy")))
                        If IsDate(DataGridView1.Rows(index).Cells("DT_MOV").Value.ToString) Then
                            ' Data2 is midnight, so a DT_MOV of "29/02/2024 10:00" falls outside
                            ' the range and is flagged.
                            If CDate(DataGridView1.Rows(index).Cells("DT_MOV").Value.ToString) >= CDate(Data1) And _
                                CDate(DataGridView1.Rows(index).Cells("DT_MOV").Value.ToString) <= CDate(Data2) Then
                            Else
                                StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido, o valor informado deve estar dentro da competência importada "
                            End If
                        End If
                    End If
                    If DataGridView1.Columns(indexColExc).Name.ToUpper = "QTD_ORI".ToUpper Then
                        ' The comma becomes a dot because Val reads only a dot as the decimal
                        ' sign. The value is then rounded to three decimals, so "1,5" gives 1.5
                        ' and passes, while "0,0004" rounds to 0 and fails. Text that is not a
                        ' number also gives 0 and fails.
                        If CDbl(Format(Val(DataGridView1.Rows(index).Cells("QTD_ORI").Value.ToString.Replace(",", ".")), "#0.000")) <= 0 Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                    End If
                    If DataGridView1.Columns(indexColExc).Name.ToUpper = "QTD_DEST".ToUpper Then
                        If CDbl(Format(Val(DataGridView1.Rows(index).Cells("QTD_DEST").Value.ToString.Replace(",", ".")), "#0.000")) <= 0 Then
                            StrInconsistencia = StrInconsistencia & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(indexColExc).Name & "] Inválido "
                        End If
                    End If
                Next
                'Gravar no grid
                '----------------------------------------------------------------
                With ProgressBar1
                    ' Rows without problems get an empty string, so every InconsitImp cell holds a
                    ' string before the later steps call ToString on it.
                    If StrInconsistencia.Trim.Length > 0 Then
                        DataGridView1.Rows(index).Cells("InconsitImp").Value = StrInconsistencia.Trim
                        ExisteInconsistencia = False
                        Existe = True
                    Else
                        DataGridView1.Rows(index).Cells("InconsitImp").Value = ""
                    End If
                    .Value += 1
                    ' DoEvents lets the form repaint the progress bar during long imports.
                    System.Windows.Forms.Application.DoEvents()
                End With
            Next
            ' The database checks below decide the flag from here on. The result of the row checks
            ' comes back through Existe at the end.
            ExisteInconsistencia = True
            'VERIFICA SE OS PRODUTOS EXISTEM NA BASE
            '----------------------------------------------------------------
            'Criar tabela temporária
            '-------------------------------
            cmd.Connection = DB
            ' #t is a session temporary table, visible only on this open connection. Its creation,
            ' the inserts and the queries must therefore all run on the same open DB.
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "create table #t (COD_ITEM_ORI  char(60),"
            SQL &= "                COD_ITEM_DEST char(60))"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            'Popular a tabela
            '-------------------------------
            Dim sqlInsert, Str4 As String
            sqlInsert = "" : Str4 = ""
            For index2 = 0 To DataGridView1.Rows.Count - 1
                ' Each grid row adds one VALUES tuple to each list, after passing through
                ' Funcoes.aspas. Because the ORI and DEST lists are inserted separately, each #t
                ' row has one code and NULL in the other column.
                sqlInsert = sqlInsert & "(" & Funcoes.aspas(DataGridView1.Rows(index2).Cells("COD_ITEM_ORI").Value.ToString.Trim) & "),"
                Str4 = Str4 & "(" & Funcoes.aspas(DataGridView1.Rows(index2).Cells("COD_ITEM_DEST").Value.ToString.Trim) & "),"
            Next
            ' This removes the trailing comma. With no grid rows the strings are empty and
            ' Substring(0, -1) raises an exception.
            sqlInsert = sqlInsert.Substring(0, sqlInsert.Length - 1)
            Str4 = Str4.Substring(0, Str4.Length - 1)
            ' The lists are read as derived tables, where the 1000-row limit of INSERT VALUES does
            ' not apply.
            cmd.CommandText = "insert #t   (COD_ITEM_ORI) select v.c from (values " & sqlInsert & ") v(c)"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "insert #t   (COD_ITEM_DEST) select v.c from (values " & Str4 & ") v(c)"
            cmd.ExecuteNonQuery()
            'Verifica produtos duplicados na planilha
            '-------------------------------
            Duplicados = ""
            ' count ignores NULLs, so the group of DEST-only rows, whose COD_ITEM_ORI is NULL, has
            ' count 0 and is never returned.
            SQL = "Select COD_ITEM_ORI,Qdte = count(COD_ITEM_ORI) from #t  with(nolock) "
            SQL &= " Group by COD_ITEM_ORI"
            SQL &= " having count(COD_ITEM_ORI)>1"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                ' Each code is followed by "|", so "A|B|" splits into "A", "B" and an empty item,
                ' which the loop's Length - 2 bound skips.
                Duplicados &= RS.Item("COD_ITEM_ORI").ToString.Trim & "|"
            Loop
            RS.Close()
            If Duplicados.Trim.Length <> 0 Then
                Dim Str2() As String = Duplicados.Split("|"c)
                For index3 = 0 To Str2.Length - 2
                    ' Exit For marks only the first grid row holding a duplicated code. If code A
                    ' is in rows 3 and 7, only row 3 is flagged.
                    For index2 = 0 To DataGridView1.Rows.Count - 1
                        If Str2(index3).ToString.Trim = DataGridView1.Rows(index2).Cells("COD_ITEM_ORI").Value.ToString.Trim Then
                            If DataGridView1.Rows(index2).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                                DataGridView1.Rows(index2).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                            Else
                                DataGridView1.Rows(index2).Cells("InconsitImp").Value = DataGridView1.Rows(index2).Cells("InconsitImp").Value.ToString.Trim & "/Produto Duplicado na Planilha"
                            End If
                            ExisteInconsistencia = False
                            Exit For
                        End If
                    Next
                Next
            End If
            'Apaga da temporária os produtos que existem na base
            SQL = "delete #t "
            SQL &= " from	Produtos p with (nolock)"
            SQL &= " where	p.cnpjcpfMandatorio = '99999999999999'"
            SQL &= " and	(p.Produto = #t.COD_ITEM_ORI or p.Produto = #t.COD_ITEM_DEST)"
            ' With PRD = "S", a product counts as found only if it also has a non-empty
            ' ProdutoReferencialSPED.
            If PRD = "S" Then
                SQL &= " and	isnull(p.ProdutoReferencialSPED,'') <> ''"
            End If
            SQL &= " select * from #t"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' The NULL column of a leftover row reads as an empty string, so it matches only grid
            ' cells that are empty. Only the first grid row with the code is flagged. The " / "
            ' prefix stays even when the cell was empty before.
            Do While RS.Read
                For index2 = 0 To DataGridView1.Rows.Count - 1
                    If RS.Item("COD_ITEM_ORI").ToString.Trim = DataGridView1.Rows(index2).Cells("COD_ITEM_ORI").Value.ToString.Trim Then
                        DataGridView1.Rows(index2).Cells("InconsitImp").Value = _
                            DataGridView1.Rows(index2).Cells("InconsitImp").Value.ToString.Trim & " / COD_ITEM_ORI Inexistente na Base ou Sem Código Referencial SPED"
                        ExisteInconsistencia = False
                        Exit For
                    ElseIf RS.Item("COD_ITEM_DEST").ToString.Trim = DataGridView1.Rows(index2).Cells("COD_ITEM_DEST").Value.ToString.Trim Then
                        DataGridView1.Rows(index2).Cells("InconsitImp").Value = _
                            DataGridView1.Rows(index2).Cells("InconsitImp").Value.ToString.Trim & " / COD_ITEM_DEST Inexistente na Base ou Sem Código Referencial SPED"
                        ExisteInconsistencia = False
                        Exit For
                    End If
                Next
            Loop
            RS.Close()
            ' This brings back the failure found in the row checks, which were set aside at the
            ' reset.
            If Existe = True Then ExisteInconsistencia = False
        End If

        ' The result is True only when the structure, every row's cells, the duplicate check and
        ' the product lookup all passed.
        Return ExisteInconsistencia
    End Function

End Class
