' Validates rows imported into a grid for the K235 register before they are saved. It first checks
' that every column of the target table in DataSet.Tables(0) is present in the grid. It then
' checks each row's cell lengths, period, item codes, exit date and quantity, and writes the
' messages into the InconsitImp column. Next it loads the item codes into the temporary table #t
' over the shared DB connection and queries K230 and Produtos to flag codes missing from K230,
' codes repeated in the sheet, and codes absent from the product base. The shared cmd, RS and SQL
' members carry each step, and the function returns False if the structure check fails or any row
' is flagged.
Imports System.Data.OleDb

Partial Public Class BlocoK

    ''' <summary>
    ''' Mes and Ano give the period each row must match. PRD = "S" also requires a product to have a
    ''' SPED reference code. The grid is updated in place, and the progress bar advances one step
    ''' per row.
    ''' </summary>
    Function ValidaImportacaoK235(ByRef DataGridView1 As DataGridView, Mes As String, Ano As String, ByRef ProgressBar1 As ToolStripProgressBar, PRD As String) As Boolean
        Dim MesAnterior As String
        Dim Qdr As Boolean = True
        Dim RetornoERR As String
        Dim Inconsis As Boolean
        Dim DataReferencia As Date
        Dim MSG As String
        Dim ProdDuplic As String


        ' This must run first, because it fills DataSet.Tables(0) with the target columns and
        ' their MaxLength, which both the structure check and the per-cell length check read.
        CriarEstruturaTabelaK235()

        RetornoERR = ""
        ' Column names are compared case-insensitively, and each missing target column adds one
        ' line to RetornoERR, so all missing columns are reported in a single message.
        For INDexDB = 0 To DataSet.Tables(0).Columns.Count - 1
            Dim EX As Boolean = False
            For INDex = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(INDex).Name.ToUpper = DataSet.Tables(0).Columns(INDexDB).ColumnName.ToUpper Then
                    EX = True
                    Exit For
                End If
            Next
            If Not EX Then RetornoERR &= vbNewLine & DataSet.Tables(0).Columns(INDexDB).ColumnName & " -> não presente na importação"
        Next

        If RetornoERR.Trim.Length <> 0 Then
            MsgBox("Erro na Estrutura: " & RetornoERR)
            Qdr = False
            Return Qdr
        End If

        DataGridView1.DataMember = ""

        DataGridView1.Columns("InconsitImp").Visible = True

        DataReferencia = CDate("01/" & Mes & "/" & Ano)

        ' The day before the first of the month is the last day of the previous month; for
        ' example, 01/03/2020 gives "202002".
        MesAnterior = Format(DataReferencia.AddDays(-1), "yyyyMM")

        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True

        Inconsis = False

        For Sinal = 0 To DataGridView1.Rows.Count - 1
            MSG = ""

            ' The loop stops at Cells.Count - 2, so the last cell of each row is excluded from
            ' these checks.
            For Cor = 0 To DataGridView1.Rows(Sinal).Cells.Count - 2
                Dim VALTABELa As String = DataGridView1.Rows(Sinal).Cells(Cor).Value.ToString.Trim
                ' Cell length is compared with the MaxLength of the target column of the same
                ' name, and the inner loop exits at the first name match.
                For COL = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(COL).ColumnName.ToUpper = DataGridView1.Columns(Cor).Name.ToUpper Then
                        If VALTABELa.Length > DataSet.Tables(0).Columns(COL).MaxLength Then
                            MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Maior que " & DataSet.Tables(0).Columns(COL).MaxLength & " caracteres"
                        End If
                        Exit For
                    End If
                Next

                If DataGridView1.Columns(Cor).Name.ToUpper = "Ano".ToUpper Then
                    ' Val returns 0 for non-numeric text, so a blank year fails both tests; a year
                    ' of 2008 in a 2020 import also adds two messages.
                    If Val(DataGridView1.Rows(Sinal).Cells("Ano").Value.ToString) < 2010 Then MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                    If Val(DataGridView1.Rows(Sinal).Cells("Ano").Value.ToString) <> Val(Ano) Then MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                End If

                If DataGridView1.Columns(Cor).Name.ToUpper = "Mes".ToUpper Then
                    ' A month outside 1–12 or different from the Mes argument is rejected, and
                    ' each failed test adds its own message.
                    If Val(DataGridView1.Rows(Sinal).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(Sinal).Cells("Mes").Value) > 12 Then MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                    If Val(DataGridView1.Rows(Sinal).Cells("Mes").Value.ToString) <> Val(Mes) Then MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                End If

                If DataGridView1.Columns(Cor).Name.ToUpper = "COD_ITEM".ToUpper Then
                    ' COD_ITEM must be 1 to 60 characters after trimming, which matches the
                    ' char(60) column of #t.
                    If DataGridView1.Rows(Sinal).Cells("COD_ITEM").Value.ToString.Trim.Length = 0 Then
                        MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                    ElseIf DataGridView1.Rows(Sinal).Cells("COD_ITEM").Value.ToString.Trim.Length > 60 Then
                        MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(Cor).Name.ToUpper = "COD_ITEM_K230".ToUpper Then
                    If DataGridView1.Rows(Sinal).Cells("COD_ITEM_K230").Value.ToString.Trim.Length = 0 Then
                        MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                    ElseIf DataGridView1.Rows(Sinal).Cells("COD_ITEM_K230").Value.ToString.Trim.Length > 60 Then
                        MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                    End If

                    ' A row whose component code equals its own COD_ITEM is rejected.
                    If DataGridView1.Rows(Sinal).Cells("COD_ITEM_K230").Value.ToString.Trim = DataGridView1.Rows(Sinal).Cells("COD_ITEM").Value.ToString.Trim Then
                        MSG &= vbNewLine & "O valor informado no campo COD_ITEM_K230 deve ser diferente do valor informado no campo COD_ITEM. "
                    End If
                End If


                If DataGridView1.Columns(Cor).Name.ToUpper = "DT_SAÍDA".ToUpper Then
                    If Not IsDate(DataGridView1.Rows(Sinal).Cells("DT_SAÍDA").Value.ToString) Then MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                End If


                If DataGridView1.Columns(Cor).Name.ToUpper = "QTD".ToUpper Then
                    ' Commas are replaced by dots because Val only reads a dot as the decimal
                    ' separator, so "1,5" becomes 1.5. The value is then rounded to three
                    ' decimals, so "0,0004" becomes 0.000 and is rejected as not positive.
                    If CDbl(Format(Val(DataGridView1.Rows(Sinal).Cells("QTD").Value.ToString.Replace(",", ".")), "#0.000")) <= 0 Then MSG &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(Cor).Name & "] Inválido "
                End If


            Next

            ' Each row's message replaces any earlier InconsitImp value. Inconsis records that at
            ' least one row failed, because Qdr is reset to True after this loop.
            If MSG.Trim.Length > 0 Then
                DataGridView1.Rows(Sinal).Cells("InconsitImp").Value = MSG.Trim
                Qdr = False
                Inconsis = True
            Else

                DataGridView1.Rows(Sinal).Cells("InconsitImp").Value = ""
            End If

            ProgressBar1.Value += 1
            ' DoEvents lets the form repaint the progress bar during long imports.
            Application.DoEvents()

        Next
        ' Failures from the first pass are kept in Inconsis and applied again before the return.
        Qdr = True

        '------------------------------------------------------------------------------------
        'validar produtos c/ economia tributarias

        cmd.Connection = DB

        DB.ConnectionString = ConnectionStringSPED
        ' #t is a session temporary table, so every later command must run on this same open
        ' connection.
        If DB.State = ConnectionState.Closed Then DB.Open()

        ' #t is filled in two separate passes, the first setting only COD_ITEM_K230 and the second
        ' only COD_ITEM, so each row has one column filled and the other NULL.
        SQL = "create table #t (COD_ITEM char(60),COD_ITEM_K230 char(60))"
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()

        cmd.CommandText = "insert #t   (COD_ITEM_K230) values (?)"
        For ic = 0 To DataGridView1.Rows().Count - 1
            ' OleDb parameters are positional "?" markers, and clearing the collection for each
            ' row keeps exactly one value bound.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@COD_ITEM_K230", DataGridView1.Rows(ic).Cells("COD_ITEM_K230").Value.ToString.Trim)
            cmd.ExecuteNonQuery()
        Next

        cmd.CommandText = "insert #t   (COD_ITEM) values (?)"
        For ic = 0 To DataGridView1.Rows().Count - 1
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@COD_ITEM", DataGridView1.Rows(ic).Cells("COD_ITEM").Value.ToString.Trim)
            cmd.ExecuteNonQuery()
        Next
        cmd.Parameters.Clear()

        '-----------

        Dim PRODUTOSPED As String

        PRODUTOSPED = ""

        ' This selects codes in #t that have no K230 row for the same Ano and Mes; the two
        ' parameters bind in the order of the "?" markers.
        SQL = "Select COD_ITEM_K230 from #t with(nolock) "
        SQL += " Where not exists (select 1 from K230 "
        SQL += "                    where Ano = ?"
        SQL += "                    and Mes = ?"
        SQL += "                    and K230.COD_ITEM = #t.COD_ITEM_K230)"

        cmd.CommandText = SQL
        cmd.Parameters.AddWithValue("@Ano", Ano)
        cmd.Parameters.AddWithValue("@Mes", Mes)
        RS = cmd.ExecuteReader
        Do While RS.Read
            PRODUTOSPED &= RS("COD_ITEM_K230").ToString.Trim & "|"
        Loop
        RS.Close()
        cmd.Parameters.Clear()

        ' Codes are joined with "|" and split back. Each listed code marks only the first grid row
        ' with that COD_ITEM_K230 and appends to any existing message with " / ".
        If PRODUTOSPED.Trim.Length <> 0 Then
            Dim VETOR = PRODUTOSPED.Split("|"c)
            For A = 0 To VETOR.Length - 1
                For B As Integer = 0 To DataGridView1.Rows.Count - 1
                    If VETOR(A).ToString.Trim = DataGridView1.Rows(B).Cells("COD_ITEM_K230").Value.ToString.Trim Then
                        If DataGridView1.Rows(B).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(B).Cells("InconsitImp").Value = DataGridView1.Rows(B).Cells("COD_ITEM_K230").Value.ToString.Trim & " Produto Não existe no K230"
                        Else
                            DataGridView1.Rows(B).Cells("InconsitImp").Value = DataGridView1.Rows(B).Cells("InconsitImp").Value.ToString.Trim & " / " & DataGridView1.Rows(B).Cells("COD_ITEM_K230").Value.ToString.Trim & " Produto Não existe no K230"
                        End If
                        Qdr = False
                        Exit For
                    End If

                Next
            Next


        End If


        'Produto Duplicado na Planilha
        ProdDuplic = ""

        ' count(COD_ITEM) ignores the NULLs left by the K230 pass, so only items that actually
        ' repeat are returned; a code in three rows returns Qdte 3.
        SQL = "Select COD_ITEM,Qdte = count(COD_ITEM) from #t  with(nolock) "
        SQL += " Group by COD_ITEM"
        SQL += " having count(COD_ITEM)>1"


        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        Do While RS.Read
            ProdDuplic &= RS("COD_ITEM").ToString.Trim & "|"
        Loop
        RS.Close()

        If ProdDuplic.Trim.Length <> 0 Then
            Dim VETOR = ProdDuplic.Split("|"c)
            ' The loop stops at Length - 2 because the trailing "|" leaves an empty last element,
            ' and again only the first matching row receives the message.
            For A = 0 To VETOR.Length - 2
                For B As Integer = 0 To DataGridView1.Rows.Count - 1
                    If VETOR(A).ToString.Trim = DataGridView1.Rows(B).Cells("COD_ITEM").Value.ToString.Trim Then
                        If DataGridView1.Rows(B).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(B).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                        Else
                            DataGridView1.Rows(B).Cells("InconsitImp").Value = DataGridView1.Rows(B).Cells("InconsitImp").Value.ToString.Trim & "/" & "Produto Duplicado na Planilha"
                        End If
                        Qdr = False
                        Exit For
                    End If
                Next
            Next
        End If


        ' Items found in Produtos under the fixed cnpjcpfMandatorio value are deleted from #t.
        ' With PRD = "S", only products with a non-empty ProdutoReferencialSPED count as found.
        ' The same batch then returns the remaining non-NULL COD_ITEM rows.
        SQL = "delete #t "
        SQL += " from	Produtos p with (nolock)"
        SQL += " where	p.cnpjcpfMandatorio = '99999999999999'"
        SQL += " and	p.Produto = #t.COD_ITEM"
        If PRD = "S" Then
            SQL += " and	isnull(p.ProdutoReferencialSPED,'') <> ''"
        End If

        SQL += " select * from #t where COD_ITEM is not null"

        cmd.CommandText = SQL

        RS = cmd.ExecuteReader

        Do While RS.Read
            ' Each code left over marks the first grid row with that COD_ITEM, and " / " is
            ' appended even when InconsitImp was empty.
            For B As Integer = 0 To DataGridView1.Rows.Count - 1
                If RS("COD_ITEM").ToString.Trim = DataGridView1.Rows(B).Cells("COD_ITEM").Value.ToString.Trim Then

                    DataGridView1.Rows(B).Cells("InconsitImp").Value = DataGridView1.Rows(B).Cells("InconsitImp").Value.ToString.Trim & " / Produto Inexistente na Base ou Sem Código Referencial SPED"

                    Qdr = False
                    Exit For
                End If
            Next

        Loop
        RS.Close()
        ' This brings back the first-pass result, which was overwritten when Qdr was reset after
        ' the row loop.
        If Inconsis Then Qdr = False
        Return Qdr

    End Function


End Class
