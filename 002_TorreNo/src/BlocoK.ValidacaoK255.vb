' Checks a grid of K255 rows before import and returns False if any check fails, writing the
' reasons into each row's InconsitImp cell. A structure check runs first and ends the call early
' if it fails. After that come per-cell rules, then three database checks. The grid's parent and
' K250 codes are loaded into the session temp table #t through the shared cmd and DB members.
' Against #t, the code finds K250 codes missing from K250 for the period, parent codes repeated in
' the grid, and parent codes not found in Produtos. Every step after the table is created must run
' on that same open connection.
Imports TORROREXFuncoes

Partial Public Class BlocoK

    ''' <summary>
    ''' Mes and Ano are the period being imported: each row's Mes and Ano cells must match them, and
    ''' the K250 lookup is limited to them. When PRD is "S", a product only counts as existing if it
    ''' has a non-empty ProdutoReferencialSPED.
    ''' </summary>
    Public Function ValidaImportacaoK255(ByRef DataGridView1 As System.Windows.Forms.DataGridView, ByVal Mes As String, ByVal Ano As String, ByRef ProgressBar1 As ToolStripProgressBar, ByVal PRD As String) As Boolean


        Dim Data As Date
        Dim DataRef As String
        Dim TemProduto As String
        Dim TemProdutoDuplicado As String
        Dim ValidaImportacao As Boolean = True

        CriarEstruturaTabelaK255()
        Dim TemDiferenca As Boolean

        Dim Inconsistencia As String = ""
        ' The expected columns are read from DataSet.Tables(0) right after the call above. Each of
        ' them needs a grid column with the same name, compared case-insensitively; extra grid
        ' columns are allowed. TemDiferenca is True when the column was found.
        For CampoAtualTabela = 0 To DataSet.Tables(0).Columns.Count - 1
            TemDiferenca = False
            For CampoAtualDataGrid = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(CampoAtualDataGrid).Name.ToUpper = DataSet.Tables(0).Columns(CampoAtualTabela).ColumnName.ToUpper Then
                    TemDiferenca = True
                    Exit For
                End If
            Next
            If Not TemDiferenca Then
                Inconsistencia += vbNewLine & DataSet.Tables(0).Columns(CampoAtualTabela).ColumnName & " -> não presente na importação"
            End If
        Next

        ' A structure error ends the call before the progress bar, row checks or database are
        ' touched.
        If Not Inconsistencia.Trim.Length = 0 Then
            MsgBox("Erro na Estrutura: " & Inconsistencia)
            ValidaImportacao = False
            Return ValidaImportacao
        End If

        DataGridView1.DataMember = ""
        DataGridView1.Columns.Item("InconsitImp").Visible = True
        ' The string is turned into a Date using the current culture, so it depends on a day-first
        ' date format.
        Data = "01/" & Mes & "/" & Ano
        DataRef = Format(Data.AddDays(-1), "yyyyMM")


        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True

        Dim Alerta As Boolean = False
        For linha = 0 To DataGridView1.Rows.Count - 1
            Dim Erro As String = ""
            ' The loop stops at Count - 2, so the last cell of each row is not checked.
            For coluna = 0 To DataGridView1.Rows(linha).Cells.Count - 2
                ' A cell whose Value is Nothing throws here, because ToString is called on it.
                Dim Valor As String = DataGridView1.Rows(linha).Cells(coluna).Value.ToString.Trim
                For campo = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(campo).ColumnName.ToUpper = DataGridView1.Columns(coluna).Name.ToUpper Then
                        ' A DataColumn with no MaxLength set reports -1, so any value, even an
                        ' empty one, is flagged for that column.
                        If Valor.Length > DataSet.Tables(0).Columns(campo).MaxLength Then
                            Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Maior que " & DataSet.Tables(0).Columns(campo).MaxLength & " caracteres"
                        End If
                        Exit For
                    End If
                Next
                If DataGridView1.Columns(coluna).Name.ToUpper = "Ano".ToUpper Then
                    ' Val gives 0 for non-numeric text, so such text fails the 2010 floor. It also
                    ' has to equal the requested Ano.
                    If Val(DataGridView1.Rows(linha).Cells("Ano").Value.ToString) < 2010 Then
                        Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                    End If
                    If Not Val(DataGridView1.Rows(linha).Cells("Ano").Value.ToString) = Val(Ano) Then
                        Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                    End If
                End If
                If DataGridView1.Columns(coluna).Name.ToUpper = "Mes".ToUpper Then
                    If Val(DataGridView1.Rows(linha).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(linha).Cells("Mes").Value) > 12 Then
                        Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                    End If
                    If Not Val(DataGridView1.Rows(linha).Cells("Mes").Value.ToString) = Val(Mes) Then
                        Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(coluna).Name.ToUpper = "COD_ITEM".ToUpper Then
                    If DataGridView1.Rows(linha).Cells("COD_ITEM").Value.ToString.Trim.Length = 0 Then
                        Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                    Else
                        If DataGridView1.Rows(linha).Cells("COD_ITEM").Value.ToString.Trim.Length > 60 Then
                            Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                        End If
                    End If
                End If
                If DataGridView1.Columns(coluna).Name.ToUpper = "COD_ITEM_K255".ToUpper Then
                    If DataGridView1.Rows(linha).Cells("COD_ITEM_K255").Value.ToString.Trim.Length = 0 Then
                        Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "

                    Else
                        If DataGridView1.Rows(linha).Cells("COD_ITEM_K255").Value.ToString.Trim.Length > 60 Then
                            Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                        End If
                    End If
                    ' A row is rejected when its K255 item code is the same as its own parent
                    ' COD_ITEM.
                    If DataGridView1.Rows(linha).Cells("COD_ITEM_K255").Value.ToString.Trim = DataGridView1.Rows(linha).Cells("COD_ITEM").Value.ToString.Trim Then
                        Erro &= vbNewLine & "O valor informado no campo COD_ITEM_K255 deve ser diferente do valor informado no campo COD_ITEM do Registro Pai. "
                    End If
                End If


                If DataGridView1.Columns(coluna).Name.ToUpper = "DT_PROD".ToUpper Then
                    If Not IsDate(DataGridView1.Rows(linha).Cells("DT_PROD").Value.ToString) Then
                        Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(coluna).Name.ToUpper = "QTD".ToUpper Then
                    ' The quantity is read with a comma as the decimal mark and rounded to three
                    ' places before the comparison. For example, "0,0004" becomes 0.0004, formats
                    ' to zero and is flagged.
                    If Format(Val(DataGridView1.Rows(linha).Cells("QTD").Value.ToString.Replace(",", ".")), "#0.000") <= 0 Then
                        Erro &= vbNewLine & "Conteúdo em [" & DataGridView1.Columns(coluna).Name & "] Inválido "
                    End If
                End If

            Next
            ' Row errors are recorded in Alerta as well as in ValidaImportacao. The flag is reset
            ' at the next step, and Alerta puts the failure back at the end.
            If Erro.Trim.Length > 0 Then
                DataGridView1.Rows(linha).Cells("InconsitImp").Value = Erro.Trim

                ValidaImportacao = False
                Alerta = True
            Else
                DataGridView1.Rows(linha).Cells("InconsitImp").Value = ""
            End If
            ProgressBar1.Value += 1
            ' DoEvents lets the form repaint the progress bar during long loops.
            Application.DoEvents()
        Next
        ValidaImportacao = True

        ' Busca Produtos 
        cmd.Connection = DB
        DB.ConnectionString = ConnectionStringSPED
        If DB.State = ConnectionState.Closed Then DB.Open()

        ' #t is a session temp table, so it is visible only on this connection and only while it
        ' stays open.
        SQL = "create table #t (COD_ITEM char(60),COD_ITEM_K250 char(60))"
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()

        Dim Values As String = ""
        Dim Values1 As String = ""
        For linha = 0 To DataGridView1.Rows.Count - 1
            Values += "(" & Funcoes.aspas(DataGridView1.Rows(linha).Cells("COD_ITEM_K250").Value.ToString.Trim) & "),"
            Values1 += "(" & Funcoes.aspas(DataGridView1.Rows(linha).Cells("COD_ITEM").Value.ToString.Trim) & "),"
        Next
        ' These calls drop the trailing comma. With no grid rows the string is empty and Substring
        ' throws ArgumentOutOfRangeException.
        Values = Values.Substring(0, Values.Length - 1)
        Values1 = Values1.Substring(0, Values1.Length - 1)
        ' The two inserts put each code in its own row of #t. K250 codes sit in rows whose
        ' COD_ITEM is NULL, and parent codes sit in rows whose COD_ITEM_K250 is NULL. So the later
        ' COUNT and DELETE on COD_ITEM only see the parent codes. The lists are read as derived
        ' tables, where the 1000-row limit of INSERT VALUES does not apply.
        cmd.CommandText = "insert #t   (COD_ITEM_K250) select v.c from (values " & Values & ") v(c)"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "insert #t   (COD_ITEM) select v.c from (values " & Values1 & ") v(c)"
        cmd.ExecuteNonQuery()

        '-----------------------

        TemProduto = ""
        ' This query lists K250 codes from the grid that have no K250 record for the same Ano and
        ' Mes. Rows of #t with NULL COD_ITEM_K250 also satisfy NOT EXISTS, and they come back as
        ' empty strings.
        SQL = "Select COD_ITEM_K250 from #t with(nolock) "
        SQL += " Where not exists (select 1 from K250 "
        SQL += "                    where Ano = " & Funcoes.aspas(Ano)
        SQL += "                    and Mes = " & Funcoes.aspas(Mes)
        SQL += "                    and K250.COD_ITEM = #t.COD_ITEM_K250)"

        cmd.CommandText = SQL
        RS = cmd.ExecuteReader

        While RS.Read
            TemProduto += RS("COD_ITEM_K250").ToString.Trim & "|"
        End While
        RS.Close()

        If Not TemProduto.Trim.Length = 0 Then
            Dim Result() As String = TemProduto.Split("|")
            For Itens = 0 To Result.Length - 1
                For linha = 0 To DataGridView1.Rows.Count - 1
                    ' Exit For stops at the first grid row with the code, so later rows that share
                    ' it are not marked.
                    If Result(Itens).ToString.Trim = DataGridView1.Rows(linha).Cells("COD_ITEM_K250").Value.ToString.Trim Then
                        If DataGridView1.Rows(linha).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(linha).Cells("InconsitImp").Value = DataGridView1.Rows(linha).Cells("COD_ITEM_K250").Value.ToString.Trim & " Produto Não existe no K250"
                        Else
                            DataGridView1.Rows(linha).Cells("InconsitImp").Value = DataGridView1.Rows(linha).Cells("InconsitImp").Value.ToString.Trim & " / " & DataGridView1.Rows(linha).Cells("COD_ITEM_K250").Value.ToString.Trim & " Produto Não existe no K250"
                        End If
                        ValidaImportacao = False
                        Exit For
                    End If
                Next
            Next
        End If


        '-----------------------
        TemProdutoDuplicado = ""
        ' COUNT(COD_ITEM) ignores NULLs, so the rows that hold only K250 codes group under NULL
        ' with a count of 0 and are left out. A parent code on three grid rows comes back once,
        ' with a count of 3.
        SQL = "Select COD_ITEM,Qdte = count(COD_ITEM) from #t  with(nolock) "
        SQL += " Group by COD_ITEM"
        SQL += " having count(COD_ITEM)>1"

        cmd.CommandText = SQL
        RS = cmd.ExecuteReader

        While RS.Read
            TemProdutoDuplicado += RS("COD_ITEM").ToString.Trim & "|"
        End While
        RS.Close()

        If Not TemProdutoDuplicado.Trim.Length = 0 Then
            Dim Result() As String = TemProdutoDuplicado.Split("|")
            ' The loop ends at Length - 2, which skips the empty element left after the final "|".
            For Itens = 0 To Result.Length - 2
                For linha = 0 To DataGridView1.Rows.Count - 1
                    If Result(Itens).ToString.Trim = DataGridView1.Rows(linha).Cells("COD_ITEM").Value.ToString.Trim Then
                        If DataGridView1.Rows(linha).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(linha).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                        Else
                            DataGridView1.Rows(linha).Cells("InconsitImp").Value = DataGridView1.Rows(linha).Cells("InconsitImp").Value.ToString.Trim & "/Produto Duplicado na Planilha"
                        End If
                        ValidaImportacao = False
                        Exit For
                    End If
                Next

            Next
        End If


        ' The DELETE removes every #t row whose COD_ITEM matches a product under the fixed
        ' cnpjcpfMandatorio value. With PRD "S", only products with a referential code take part.
        ' Whatever parent codes remain were not matched.
        SQL = "delete #t "
        SQL += " from	Produtos p with (nolock)"
        SQL += " where	p.cnpjcpfMandatorio = '99999999999999'"
        SQL += " and	p.Produto = #t.COD_ITEM"

        If PRD = "S" Then
            SQL += " and	isnull(p.ProdutoReferencialSPED,'') <> ''"
        End If

        ' The batch runs the DELETE and then this SELECT. ExecuteReader returns the rows from the
        ' SELECT, since the DELETE returns no result set.
        SQL += " select * from #t where COD_ITEM is not null"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        While RS.Read
            For linha = 0 To DataGridView1.Rows.Count - 1
                If RS("COD_ITEM").ToString.Trim = DataGridView1.Rows(linha).Cells("COD_ITEM").Value.ToString.Trim Then
                    ' The message is added even when the cell is empty, so it can begin with " /
                    ' ".
                    DataGridView1.Rows(linha).Cells("InconsitImp").Value = DataGridView1.Rows(linha).Cells("InconsitImp").Value.ToString.Trim & " / Produto Inexistente na Base ou Sem Código Referencial SPED"
                    ValidaImportacao = False
                    Exit For
                End If
            Next
        End While
        RS.Close()
        ' This brings back the failure from the row checks, which the reset before the database
        ' checks had cleared from ValidaImportacao.
        If Alerta Then
            ValidaImportacao = False
        End If

        Return ValidaImportacao

    End Function
End Class
