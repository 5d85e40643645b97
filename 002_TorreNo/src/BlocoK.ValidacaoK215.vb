' Checks a grid of K215 rows before import in three stages. It first compares the grid's columns
' with the layout that CriarEstruturaTabelaK215 leaves in DataSet.Tables(0), then checks each row,
' then checks the codes against the SPED database. Each row's findings are written into its
' InconsitImp cell, and the Boolean result is True only when no stage found anything. The database
' stage uses the class's shared cmd, DB, SQL and RS members and a session temporary table #t, so
' the connection must stay open between its batches. A progress bar advances once per grid row
' during the row stage.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class BlocoK

    ''' <summary>
    ''' Mes and Ano are compared with the row values numerically through Val, so "3" and "03" match.
    ''' PRD set to "S" makes the product lookup also require a SPED referential code.
    ''' </summary>
    Function ValidaImportacaoK215(ByRef DataGridView1 As DataGridView, ByVal Mes As String, ByVal Ano As String, ByRef ProgressBar1 As ToolStripProgressBar, ByVal PRD As String) As Boolean
        Dim Msg As String
        Dim Inconsist As Boolean = True
        'Valida Estrutura
        CriarEstruturaTabelaK215()
        Msg = ""
        ' Every column of the expected structure must appear in the grid, matched
        ' case-insensitively, while extra grid columns are ignored. Missing columns are gathered
        ' into one message so the user sees all of them at once.
        For l = 0 To DataSet.Tables(0).Columns.Count - 1
            Dim Achou As Boolean = False
            For cols = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(cols).Name.ToUpper = DataSet.Tables(0).Columns(l).ColumnName.ToUpper Then
                    Achou = True
                    Exit For
                End If
            Next
            If Achou = False Then Msg &= vbCrLf + DataSet.Tables(0).Columns(l).ColumnName + " -> não presente na importação"
        Next

        ' A structural error ends the validation here with False, before any row or database check
        ' runs.
        If Not Msg.Trim.Length = 0 Then
            MsgBox("Erro na Estrutura: " + Msg)
            Inconsist = False
        Else

            DataGridView1.DataMember = ""
            ' InconsitImp must already exist as a grid column. It is shown so that the per-row
            ' messages written below are visible.
            DataGridView1.Columns("InconsitImp").Visible = True
            Dim DataFimH As Date = CDate("01/" & Mes & "/" & Ano)
            Dim AnoMes As String = Format(DataFimH.AddDays(-1), "yyyyMM")

            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = DataGridView1.Rows.Count
            ProgressBar1.Visible = True
            Dim InconPlan As Boolean = False
            ' Row stage: each row collects its problems in Obs, one per line, and Obs becomes that
            ' row's InconsitImp text.
            For lin = 0 To DataGridView1.Rows.Count - 1
                Dim Obs As String = ""
                ' The loop stops at Count - 2, so the last cell of each row is not validated.
                For cols = 0 To DataGridView1.Rows(lin).Cells.Count - 2
                    Dim conteudo As String = DataGridView1.Rows(lin).Cells(cols).Value.ToString.Trim
                    ' The length limit comes from the MaxLength of the matching structure column.
                    ' For example, a 61-character value in a column with MaxLength 60 gets a
                    ' "Maior que 60 caracteres" note.
                    For l = 0 To DataSet.Tables(0).Columns.Count - 1
                        If DataSet.Tables(0).Columns(l).ColumnName.ToUpper = DataGridView1.Columns(cols).Name.ToUpper Then
                            If conteudo.Length > DataSet.Tables(0).Columns(l).MaxLength Then
                                Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Maior que " & DataSet.Tables(0).Columns(l).MaxLength & " caracteres"
                            End If
                            Exit For
                        End If
                    Next

                    ' Ano must be at least 2010 and equal to the Ano argument, and both tests can
                    ' fire on one value: 2009 checked against Ano "2024" adds two notes.
                    If DataGridView1.Columns(cols).Name.ToUpper = "Ano".ToUpper Then
                        If Val(DataGridView1.Rows(lin).Cells("Ano").Value.ToString) < 2010 Then Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                        If Not Val(DataGridView1.Rows(lin).Cells("Ano").Value.ToString) = Val(Ano) Then Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                    End If

                    If DataGridView1.Columns(cols).Name.ToUpper = "Mes".ToUpper Then
                        ' Mes must fall within 1 to 12 and equal the Mes argument. A cell of 13
                        ' therefore fails the range test and also fails equality with any valid
                        ' Mes.
                        If Val(DataGridView1.Rows(lin).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(lin).Cells("Mes").Value) > 12 Then Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                        If Not Val(DataGridView1.Rows(lin).Cells("Mes").Value.ToString) = Val(Mes) Then Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                    End If


                    If DataGridView1.Columns(cols).Name.ToUpper = "COD_ITEM_DES".ToUpper Then
                        If DataGridView1.Rows(lin).Cells("COD_ITEM_DES").Value.ToString.Trim.Length = 0 Then
                            Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                        Else
                            If DataGridView1.Rows(lin).Cells("COD_ITEM_DES").Value.ToString.Trim.Length > 60 Then
                                Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                            End If
                        End If
                    End If

                    If DataGridView1.Columns(cols).Name.ToUpper = "COD_ITEM_ORI_K210".ToUpper Then
                        If DataGridView1.Rows(lin).Cells("COD_ITEM_ORI_K210").Value.ToString.Trim.Length = 0 Then
                            Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                        Else
                            If DataGridView1.Rows(lin).Cells("COD_ITEM_ORI_K210").Value.ToString.Trim.Length > 60 Then
                                Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                            End If
                        End If

                        ' Origin and destination codes on the same row must differ, and they are
                        ' compared after trimming.
                        If DataGridView1.Rows(lin).Cells("COD_ITEM_ORI_K210").Value.ToString.Trim = DataGridView1.Rows(lin).Cells("COD_ITEM_DES").Value.ToString.Trim Then
                            Obs = Obs & vbCrLf & "O valor informado no campo COD_ITEM_ORI_K210 deve ser diferente do valor informado no campo COD_ITEM_DES. "
                        End If

                    End If

                    If DataGridView1.Columns(cols).Name.ToUpper = "QTD_DES".ToUpper Then
                        ' Commas become periods because Val reads only a period as the decimal
                        ' separator, so "0,5" counts as 0.5 rather than 0. Zero, negative and
                        ' non-numeric quantities fail this check.
                        If Format(Val(DataGridView1.Rows(lin).Cells("QTD_DES").Value.ToString.Replace(",", ".")), "#0.000") <= 0 Then
                            Obs = Obs & vbCrLf & "Conteúdo em [" & DataGridView1.Columns(cols).Name & "] Inválido "
                        End If
                    End If


                Next

                ' A row with any note fails the whole import through InconPlan as well as through
                ' Inconsist.
                If Obs.Trim.Length > 0 Then
                    DataGridView1.Rows(lin).Cells("InconsitImp").Value = Obs.Trim
                    Inconsist = False
                    InconPlan = True
                Else
                    DataGridView1.Rows(lin).Cells("InconsitImp").Value = ""
                End If


                ' DoEvents lets the form repaint the progress bar while a long grid is processed.
                ProgressBar1.Value = ProgressBar1.Value + 1
                Application.DoEvents()
            Next

            ' Inconsist is reset so the database checks start clean. InconPlan keeps the row-stage
            ' result and is applied again at the end.
            Inconsist = True

            cmd.Connection = DB
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' #t exists only on this session's connection, so every later batch must run on the
            ' same open DB.
            SQL = "create table #t (COD_ITEM_DES char(60),COD_ITEM_ORI_K210 char(60))"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            Dim Codice As String = ""
            Dim Codice2 As String = ""
            ' Both code lists are built as VALUES tuples such as ('A'),('B'), and the trailing
            ' comma is cut off before use.
            For l = 0 To DataGridView1.Rows.Count - 1
                Codice &= "(" & Funcoes.aspas(DataGridView1.Rows(l).Cells("COD_ITEM_ORI_K210").Value.ToString.Trim) & "),"
                Codice2 &= "(" & Funcoes.aspas(DataGridView1.Rows(l).Cells("COD_ITEM_DES").Value.ToString.Trim) & "),"
            Next
            Codice = Codice.Substring(0, Codice.Length - 1)
            Codice2 = Codice2.Substring(0, Codice2.Length - 1)
            ' Origin and destination codes go into separate #t rows. Each #t row therefore has one
            ' of the two columns set and the other left null.
            cmd.CommandText = "insert #t   (COD_ITEM_ORI_K210) select v.c from (values " & Codice & ") v(c)"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "insert #t   (COD_ITEM_DES) select v.c from (values " & Codice2 & ") v(c)"
            cmd.ExecuteNonQuery()
            Dim Produtos As String = ""
            ' Lists the #t origin codes that have no K210 record for the same Ano and Mes. The
            ' codes come back pipe-separated in Produtos.
            SQL = "Select COD_ITEM_ORI_K210 from #t with(nolock) "
            SQL = SQL & " Where not exists (select 1 from K210 "
            SQL += "                    where Ano = " & Funcoes.aspas(Ano)
            SQL += "                    and Mes = " & Funcoes.aspas(Mes)
            SQL &= "                    and K210.COD_ITEM_ORI = #t.COD_ITEM_ORI_K210)"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                Produtos &= RS("COD_ITEM_ORI_K210").ToString.Trim & "|"
            Loop
            RS.Close()


            If Not Produtos.Trim.Length = 0 Then
                Dim Campos() As String = Produtos.Split("|"c)
                ' For each missing code, only the first grid row with that origin code is tagged,
                ' and then the search moves on to the next code.
                For c = 0 To Campos.Length - 1
                    For l = 0 To DataGridView1.Rows.Count - 1
                        If Campos(c).ToString.Trim = DataGridView1.Rows(l).Cells("COD_ITEM_ORI_K210").Value.ToString.Trim Then
                            If DataGridView1.Rows(l).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                                DataGridView1.Rows(l).Cells("InconsitImp").Value = DataGridView1.Rows(l).Cells("COD_ITEM_ORI_K210").Value.ToString.Trim & " Produto Não existe no K210"
                            Else
                                DataGridView1.Rows(l).Cells("InconsitImp").Value = DataGridView1.Rows(l).Cells("InconsitImp").Value.ToString.Trim & " / " & DataGridView1.Rows(l).Cells("COD_ITEM_ORI_K210").Value.ToString.Trim & " Produto Não existe no K210"
                            End If
                            Inconsist = False
                            Exit For
                        End If
                    Next
                Next
            End If
            Produtos = ""
            ' count(COD_ITEM_DES) skips nulls, so the origin-only rows of #t never form a group. A
            ' destination code that appears on three grid rows comes back once, with a count of 3.
            SQL = "Select COD_ITEM_DES,Qdte = count(COD_ITEM_DES) from #t  with(nolock) "
            SQL = SQL & " Group by COD_ITEM_DES"
            SQL = SQL & " having count(COD_ITEM_DES)>1"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                Produtos &= RS("COD_ITEM_DES").ToString.Trim & "|"
            Loop
            RS.Close()

            If Not Produtos.Trim.Length = 0 Then
                'updata datagrid com produtos Duplicados
                Dim Campos() As String = Produtos.Split("|"c)
                ' Length - 2 skips the empty element left after the final "|". Only the first grid
                ' row holding each duplicated code is tagged.
                For c = 0 To Campos.Length - 2
                    For l = 0 To DataGridView1.Rows.Count - 1
                        If Campos(c).ToString.Trim = DataGridView1.Rows(l).Cells("COD_ITEM_DES").Value.ToString.Trim Then
                            If DataGridView1.Rows(l).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                                DataGridView1.Rows(l).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                            Else
                                DataGridView1.Rows(l).Cells("InconsitImp").Value = DataGridView1.Rows(l).Cells("InconsitImp").Value.ToString.Trim & "/" & "Produto Duplicado na Planilha"
                            End If
                            Inconsist = False
                            Exit For
                        End If
                    Next
                Next
            End If

            ' Destination codes found among the known products are removed. Destination codes that
            ' stay in #t are reported as unknown by the select sent in the same batch.
            SQL = "delete #t "
            SQL = SQL & " from	Produtos p with (nolock)"
            SQL = SQL & " where	p.cnpjcpfMandatorio = '99999999999999'"
            SQL = SQL & " and	p.Produto = #t.COD_ITEM_DES"
            ' With PRD "S", a product without a ProdutoReferencialSPED is not deleted, so it is
            ' reported the same way as an unknown code.
            If PRD = "S" Then SQL = SQL & " and	isnull(p.ProdutoReferencialSPED,'') <> ''"
            SQL = SQL & " select * from #t where COD_ITEM_DES is not null"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' A code left several times in #t is read once per copy. Because the Contains test
            ' skips rows already tagged, each copy tags the next matching grid row, so every row
            ' holding an unknown code gets the message.
            Do While RS.Read
                For l = 0 To DataGridView1.Rows.Count - 1
                    If RS("COD_ITEM_DES").ToString.Trim = DataGridView1.Rows(l).Cells("COD_ITEM_DES").Value.ToString.Trim AndAlso Not DataGridView1.Rows(l).Cells("InconsitImp").Value.ToString.Contains("Produto Inexistente na Base ou Sem Código Referencial SPED") Then
                        DataGridView1.Rows(l).Cells("InconsitImp").Value = DataGridView1.Rows(l).Cells("InconsitImp").Value.ToString.Trim & " / Produto Inexistente na Base ou Sem Código Referencial SPED"
                        Inconsist = False
                        Exit For
                    End If
                Next
            Loop
            RS.Close()

            ' Restores the row-stage outcome that the reset above cleared.
            If InconPlan Then Inconsist = False

        End If

        ' True only when the structure matched and neither the row stage nor any database check
        ' tagged a row.
        Return Inconsist

    End Function


End Class
