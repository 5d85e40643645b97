' Validates rows loaded into a grid for import as K230 records for one month. It writes each row's
' problems into the grid's InconsitImp column and returns False if any row has one. First it
' checks that every column of DataSet.Tables(0), after CriarEstruturaTabelaK230 runs, exists in
' the grid. Then it checks each cell's length and field rules against Mes and Ano, advancing the
' progress bar per row. Finally it loads every COD_ITEM into a session temp table on the SPED
' connection to flag duplicate codes and codes not found in Produtos. The database steps come last
' because they append to the InconsitImp text the per-row pass wrote.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Partial Public Class BlocoK
    Public Function ValidaImportacaoK230(ByRef DataGridView1 As DataGridView, _
    ByVal Mes As String, _
    ByVal Ano As String, _
    ByRef ProgressBar1 As ToolStripProgressBar, Optional ByVal PRD As String = "") As Boolean

        Dim bolRet As Boolean = True
        Dim StruturaTabela As String
        Dim DtFinal, DtInicial As String
        Dim estruturaOK As Boolean
        CriarEstruturaTabelaK230()

        StruturaTabela = ""
        ' Names are compared ignoring case, and extra grid columns are allowed; only DataSet
        ' columns absent from the grid are listed.
        For i As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
            estruturaOK = False
            For j As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(j).Name.ToUpper = DataSet.Tables(0).Columns(i).ColumnName.ToUpper Then
                    estruturaOK = True
                    Exit For
                End If
            Next
            If estruturaOK = False Then
                StruturaTabela &= vbCrLf & DataSet.Tables(0).Columns(i).ColumnName & " -> não presente na importação"
            End If
        Next
        ' When any column is missing, a message box lists them and the function returns False
        ' without touching the grid rows or the database.
        If Not StruturaTabela.Trim.Length = 0 Then
            MsgBox("Erro na Estrutura: " & StruturaTabela)
            bolRet = False
        Else
            DataGridView1.DataMember = ""
            ' The grid must have an InconsitImp column, since every later step reads or writes it
            ' by name.
            DataGridView1.Columns("InconsitImp").Visible = True
            DtInicial = Format(CDate("01/" & Mes & "/" & Ano).AddDays(-1), "yyyyMM")
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
            ' The maximum is the row count because the value rises by one per row; DoEvents lets
            ' the form repaint during the loop.
            ProgressBar1.Maximum = DataGridView1.Rows.Count
            ProgressBar1.Visible = True
            Dim ErroImp As Boolean = False
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                Dim strInconsist As String
                strInconsist = ""
                ' The last cell of each row is not checked.
                For j As Integer = 0 To DataGridView1.Rows(i).Cells.Count - 2
                    Dim vlrcell As String
                    vlrcell = DataGridView1.Rows(i).Cells(j).Value.ToString.Trim
                    ' The trimmed length is compared with the MaxLength of the DataSet column of
                    ' the same name, and the search stops at the first match.
                    For w As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
                        If DataSet.Tables(0).Columns(w).ColumnName.ToUpper = DataGridView1.Columns(j).Name.ToUpper Then
                            If vlrcell.Length > DataSet.Tables(0).Columns(w).MaxLength Then
                                strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Maior que " & DataSet.Tables(0).Columns(w).MaxLength & " caracteres"
                            End If
                            Exit For
                        End If
                    Next

                    ' The year must be at least 2010 and equal the Ano argument; a value failing
                    ' both adds two messages. Val yields 0 for non-numeric text, so such text
                    ' fails both.
                    If DataGridView1.Columns(j).Name.ToUpper = "Ano".ToUpper Then
                        If Val(DataGridView1.Rows(i).Cells("Ano").Value.ToString) < 2010 Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                        If Not Val(DataGridView1.Rows(i).Cells("Ano").Value.ToString) = Val(Ano) Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                    End If
                    ' Val compares numerically, so a cell "2" matches a Mes of "02"; the month
                    ' must also lie in 1 to 12.
                    If DataGridView1.Columns(j).Name.ToUpper = "Mes".ToUpper Then
                        If Val(DataGridView1.Rows(i).Cells("Mes").Value) < 1 Or _
                            Val(DataGridView1.Rows(i).Cells("Mes").Value) > 12 Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                        If Not Val(DataGridView1.Rows(i).Cells("Mes").Value.ToString) = Val(Mes) Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                    End If

                    ' The trimmed code must have 1 to 60 characters, which matches the char(60)
                    ' column of the temp table it later goes into.
                    If DataGridView1.Columns(j).Name.ToUpper = "COD_ITEM".ToUpper Then
                        If DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim.Length = 0 Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        ElseIf DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim.Length > 60 Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                    End If
                    ' An empty COD_DOC_OP is accepted only when DT_INI_OP is also empty; a filled
                    ' one may have at most 30 trimmed characters.
                    If DataGridView1.Columns(j).Name.ToUpper = "COD_DOC_OP".ToUpper Then
                        If DataGridView1.Rows(i).Cells("COD_DOC_OP").Value.ToString.Trim.Length = 0 Then
                            If DataGridView1.Rows(i).Cells("DT_INI_OP").Value.ToString.Length > 0 Then
                                strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Obrigatório se informado o campo [DT_INI_OP] "
                            End If
                        ElseIf DataGridView1.Rows(i).Cells("COD_DOC_OP").Value.ToString.Trim.Length > 30 Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                    End If
                    ' When DT_FIN_OP is filled, DT_INI_OP must be a date no later than it. When
                    ' DT_FIN_OP is empty, a filled DT_INI_OP must be a date.
                    If DataGridView1.Columns(j).Name.ToUpper = "DT_INI_OP".ToUpper Then
                        If DataGridView1.Rows(i).Cells("DT_FIN_OP").Value.ToString.Length > 0 Then
                            If Not IsDate(DataGridView1.Rows(i).Cells("DT_INI_OP").Value.ToString) Then
                                strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                            ElseIf IsDate(DataGridView1.Rows(i).Cells("DT_FIN_OP").Value.ToString) AndAlso CDate(DataGridView1.Rows(i).Cells("DT_INI_OP").Value.ToString) > CDate(DataGridView1.Rows(i).Cells("DT_FIN_OP").Value.ToString) Then
                                strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido, DT_INI_OP maior que DT_FIN_OP"
                            End If
                        ElseIf DataGridView1.Rows(i).Cells("DT_INI_OP").Value.ToString.Length > 0 Then
                            If Not IsDate(DataGridView1.Rows(i).Cells("DT_INI_OP").Value.ToString) Then
                                strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                            End If
                        End If
                        DtInicial = ""
                        DtFinal = ""
                        DtInicial = "01/" & Mes & "/" & Ano
                        ' DtFinal is the last day of the period month. For Mes 02 and Ano 2024,
                        ' read day first, 01/02/2024 plus one month formats as 03/2024, and the
                        ' day before 01/03/2024 is 29/02/2024.
                        DtFinal = DateAdd(DateInterval.Day, -1, CDate("01/" & Format(CDate(DtInicial).AddMonths(1), "MM/yyyy")))
                        ' A start date after the last day of the period month is flagged; earlier
                        ' start dates pass.
                        If IsDate(DataGridView1.Rows(i).Cells("DT_INI_OP").Value.ToString) AndAlso _
                            CDate(DataGridView1.Rows(i).Cells("DT_INI_OP").Value.ToString) > DtFinal Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                    End If
                    If DataGridView1.Columns(j).Name.ToUpper = "DT_FIN_OP".ToUpper Then
                        If DataGridView1.Rows(i).Cells("DT_FIN_OP").Value.ToString.Length > 0 Then
                            If Not IsDate(DataGridView1.Rows(i).Cells("DT_FIN_OP").Value.ToString) Then
                                strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                            End If
                        End If
                        DtInicial = ""
                        DtFinal = ""
                        DtInicial = "01/" & Mes & "/" & Ano
                        DtFinal = DateAdd(DateInterval.Day, -1, CDate("01/" & Format(CDate(DtInicial).AddMonths(1), "MM/yyyy")))
                        ' A filled end date must fall between the first and last day of the period
                        ' month, both inclusive.
                        If IsDate(DataGridView1.Rows(i).Cells("DT_FIN_OP").Value.ToString) AndAlso _
                            Not (CDate(DataGridView1.Rows(i).Cells("DT_FIN_OP").Value.ToString) >= DtInicial And _
                                CDate(DataGridView1.Rows(i).Cells("DT_FIN_OP").Value.ToString) <= DtFinal) Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                    End If
                    If DataGridView1.Columns(j).Name.ToUpper = "QTD_ENC".ToUpper Then
                        ' Val only takes a dot as decimal point, so commas are turned into dots
                        ' first. The value is rounded to three decimals, so 0,0004 becomes 0.000
                        ' and is flagged, while 1,5 becomes 1.500 and passes.
                        If Format(Val(DataGridView1.Rows(i).Cells("QTD_ENC").Value.ToString.Replace(",", ".")), "#0.000") <= 0 Then
                            strInconsist &= vbCrLf & "Conteúdo em [" & DataGridView1.Columns(j).Name & "] Inválido "
                        End If
                    End If

                Next
                ' Trimming drops the leading line break that each message starts with.
                If strInconsist.Trim.Length > 0 Then
                    DataGridView1.Rows(i).Cells("InconsitImp").Value = strInconsist.Trim
                    bolRet = False
                    ErroImp = True
                Else
                    DataGridView1.Rows(i).Cells("InconsitImp").Value = ""
                End If
                ProgressBar1.Value = ProgressBar1.Value + 1
                Application.DoEvents()
            Next
            ' The flag is reset here so the database checks can clear or set it; ErroImp brings
            ' back any failure from the row pass at the end.
            bolRet = True
            cmd.Connection = DB
            DB.ConnectionString = ConnectionStringSPED

            ' The connection is opened only when closed, so the temp table lives in whichever
            ' session DB currently holds.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' A # table is private to this session, so other connections cannot see or collide
            ' with these codes.
            SQL = "create table #t (COD_ITEM char(60))"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Dim strinsert As String = ""
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Every row's COD_ITEM goes into one multi-row insert. An empty grid leaves this
                ' string empty, and Substring then gets a length of -1 and throws. The list is read
                ' as a derived table, where the 1000-row limit of INSERT VALUES does not apply.
                strinsert &= "(" & Funcoes.aspas(DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim) & "),"
            Next
            ' Drops the trailing comma left by the loop.
            strinsert = strinsert.Substring(0, strinsert.Length - 1)
            cmd.CommandText = "insert #t   (COD_ITEM) select v.c from (values " & strinsert & ") v(c)"
            cmd.ExecuteNonQuery()

            Dim strduplicado As String = ""

            ' Returns each code that occurs more than once among the grid rows.
            SQL = "Select COD_ITEM,Qdte = count(COD_ITEM) from #t  with(nolock) "
            SQL &= " Group by COD_ITEM"
            SQL &= " having count(COD_ITEM)>1"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                ' Codes are joined with a trailing "|", so Split leaves an empty last element,
                ' which the loop below skips by stopping at Length - 2.
                strduplicado &= RS.Item("COD_ITEM").ToString.Trim & "|"
            Loop
            RS.Close()
            If Not strduplicado.Trim.Length = 0 Then
                Dim TDuplicado As String() = strduplicado.Split("|"c)
                For w As Integer = 0 To TDuplicado.Length - 2
                    ' Exit For means only the first grid row holding each duplicated code gets the
                    ' note.
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        If TDuplicado(w).ToString.Trim = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim Then
                            ' The separator "/" is added only when the row already has a message,
                            ' so a clean row gets the note alone.
                            If DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                                DataGridView1.Rows(i).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                            Else
                                DataGridView1.Rows(i).Cells("InconsitImp").Value = DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim & "/Produto Duplicado na Planilha"
                            End If
                            bolRet = False
                            Exit For
                        End If
                    Next
                Next
            End If
            ' Removes from #t every code found as a product with the fixed cnpjcpfMandatorio and
            ' TipoItem 03 or 04. With PRD "S", the product must also have a non-empty
            ' ProdutoReferencialSPED. The codes left over are the invalid ones.
            SQL = "delete #t "
            SQL &= " from	Produtos p with (nolock)"
            SQL &= " where	p.cnpjcpfMandatorio = '99999999999999'"
            SQL &= " and	p.Produto = #t.COD_ITEM"
            SQL &= " and	p.TipoItem in ('03','04')"
            If PRD = "S" Then
                SQL &= " and	isnull(p.ProdutoReferencialSPED,'') <> ''"
            End If
            ' The delete and the select run as one batch, and the reader receives the rows of the
            ' select.
            SQL &= " select * from #t"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            Do While RS.Read
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    If RS.Item("COD_ITEM").ToString.Trim = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim Then
                        ' The message is appended with " / " even when the row had no earlier
                        ' message.
                        DataGridView1.Rows(i).Cells("InconsitImp").Value = DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim & " / Produto Inválido! Não Cadastrado Ou Sem Referencial SPED Ou Tipo Item Diferente de 03,04"
                        bolRet = False
                        Exit For
                    End If
                Next
            Loop
            RS.Close()
            ' This is needed because bolRet was set back to True before the database checks.
            If ErroImp Then
                bolRet = False
            End If

        End If

        Return bolRet
    End Function
End Class
