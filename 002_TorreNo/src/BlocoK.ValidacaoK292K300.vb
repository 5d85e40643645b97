' Validates spreadsheet rows loaded into a DataGridView for the K292 and K300 records, writing
' each row's problems into its InconsitImp cell and returning False when any check fails. Both
' functions first compare the grid's columns with the layout read from DataSet.Tables(0) after
' calling CriarEstruturaTabelaK292 or CriarEstruturaTabelaK300. They then check each row's field
' lengths, period and field rules while advancing the progress bar. The K292 function goes on to
' the database through the shared cmd, DB, SQL and RS members. It loads the item codes into a
' session temp table and checks them against K291 for the period, for duplicates, against
' Produtos, and for an existing K290 record.
Imports System.Data.OleDb

Partial Public Class BlocoK

    ''' <summary>
    ''' Returns True only when the structure, every row and every database check pass. Mes and Ano
    ''' are the period being imported and each row must match them. PRD = "S" also requires a filled
    ''' referential code in Produtos.
    ''' </summary>
    Public Function ValidaImportacaoK292(ByRef DataGridView1 As DataGridView _
                                         , ByVal Mes As String _
                                         , ByVal Ano As String _
                                         , ByRef ProgressBar1 As ToolStripProgressBar _
                                         , ByVal PRD As String) As Boolean
        ' RegED031 collects the result. It is reset to True after the row loop, so row errors are
        ' carried through TemErro instead.
        Dim RegED031 As Boolean
        RegED031 = True
        CriarEstruturaTabelaK292()
        Dim msg As String
        msg = ""
        ' Every column of the expected layout must exist in the grid, compared case-insensitively,
        ' while extra grid columns are allowed. All missing names are gathered into one message
        ' box.
        For i As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
            Dim Achado As Boolean
            Achado = False
            For j As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(j).Name.ToUpper = DataSet.Tables(0).Columns(i).ColumnName.ToUpper Then
                    Achado = True
                    Exit For
                End If
            Next
            If Not Achado Then
                msg = msg & vbCrLf & DataSet.Tables(0).Columns(i).ColumnName & " -> não presente na importação"
            End If
        Next
        If Not msg.Trim.Length = 0 Then
            MsgBox("Erro na Estrutura: " & msg)
            RegED031 = False
            ' Exit Function without an assigned return value returns False, and the grid is left
            ' untouched.
            Exit Function
        End If
        DataGridView1.DataMember = ""
        ' The grid must have an InconsitImp column, which receives each row's messages.
        DataGridView1.Columns("InconsitImp").Visible = True
        Dim DTd As Date
        ' The date is built as text, so the day/month order follows the current culture, and a Mes
        ' or Ano that does not form a date throws here.
        DTd = CDate("01/" & Mes & "/" & Ano)
        Dim DataFinal As String

        DataFinal = Format(DTd.AddDays(-1), "yyyyMM")
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ' Maximum equals the row count, so one increment per row fills the bar.
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True
        Dim TemErro As Boolean
        TemErro = False
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim msgerr As String
            msgerr = ""
            ' The last grid column is skipped. Every other cell must hold a value, since
            ' Value.ToString is called on it.
            For x As Integer = 0 To DataGridView1.Rows(i).Cells.Count - 2
                Dim ValorCelula As String
                ValorCelula = DataGridView1.Rows(i).Cells(x).Value.ToString.Trim
                ' The limit comes from the MaxLength of the layout column with the same name. For
                ' example, a 61-character value where MaxLength is 60 adds "Maior que 60
                ' caracteres". Grid columns absent from the layout get no length check.
                For z As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(z).ColumnName.ToUpper = DataGridView1.Columns(x).Name.ToUpper Then
                        If ValorCelula.Length > DataSet.Tables(0).Columns(z).MaxLength Then
                            msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                     & DataGridView1.Columns(x).Name _
                                     & "] Maior que " _
                                     & DataSet.Tables(0).Columns(z).MaxLength _
                                     & " caracteres"
                        End If
                        Exit For
                    End If
                Next
                ' Ano must be at least 2010 and equal the Ano parameter, both compared as numbers
                ' through Val, so " 2024" matches "2024". A value failing both tests gets the
                ' message twice.
                If DataGridView1.Columns(x).Name.ToUpper = "Ano".ToUpper Then
                    If Val(DataGridView1.Rows(i).Cells("Ano").Value.ToString) < 2010 Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                & DataGridView1.Columns(x).Name _
                                & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(i).Cells("Ano").Value.ToString) <> Val(Ano) Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                               & DataGridView1.Columns(x).Name _
                               & "] Inválido "
                    End If
                End If
                ' Mes must lie between 1 and 12 and equal the Mes parameter numerically, so a cell
                ' "03" matches a parameter "3".
                If DataGridView1.Columns(x).Name.ToUpper = "Mes".ToUpper Then
                    If Val(DataGridView1.Rows(i).Cells("Mes").Value) < 1 _
                        Or Val(DataGridView1.Rows(i).Cells("Mes").Value) > 12 Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                & DataGridView1.Columns(x).Name _
                                & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(i).Cells("Mes").Value.ToString) <> Val(Mes) Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                               & DataGridView1.Columns(x).Name _
                               & "] Inválido "
                    End If
                End If
                ' COD_ITEM is required and limited to 60 characters after trimming, the same width
                ' as the temp table column below.
                If DataGridView1.Columns(x).Name.ToUpper = "COD_ITEM".ToUpper Then
                    If DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim.Length = 0 Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                & DataGridView1.Columns(x).Name _
                                & "] Inválido "
                    Else
                        If DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim.Length > 60 Then
                            msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                    & DataGridView1.Columns(x).Name _
                                    & "] Inválido "
                        End If
                    End If
                End If
                If DataGridView1.Columns(x).Name.ToUpper = "COD_ITEM_K291".ToUpper Then
                    If DataGridView1.Rows(i).Cells("COD_ITEM_K291").Value.ToString.Trim.Length = 0 Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                & DataGridView1.Columns(x).Name _
                                & "] Inválido "
                    Else
                        If DataGridView1.Rows(i).Cells("COD_ITEM_K291").Value.ToString.Trim.Length > 60 Then
                            msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                    & DataGridView1.Columns(x).Name _
                                    & "] Inválido "
                        End If
                    End If
                    ' Both codes are trimmed first, so codes differing only by surrounding spaces
                    ' count as equal.
                    If DataGridView1.Rows(i).Cells("COD_ITEM_K291").Value.ToString.Trim = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim Then
                        msgerr = msgerr & vbCrLf & "O valor informado no campo COD_ITEM_K291 deve ser diferente do valor informado no campo COD_ITEM. "
                    End If
                End If
                If DataGridView1.Columns(x).Name.ToUpper = "QTD".ToUpper Then
                    ' A comma decimal separator is turned into a point because Val reads only
                    ' points. The value is then rounded to three decimals, so 0,0004 becomes 0.000
                    ' and is rejected, while 1,5 becomes 1.500 and passes.
                    If Format(Val(DataGridView1.Rows(i).Cells("QTD").Value.ToString.Replace(",", ".")), "#0.000") <= 0 Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                & DataGridView1.Columns(x).Name _
                                & "] Inválido "
                    End If
                End If

            Next
            ' Row messages replace whatever InconsitImp held, and a clean row gets an empty
            ' string, so each validation starts fresh. The database checks below only append.
            If msgerr.Trim.Length > 0 Then
                DataGridView1.Rows(i).Cells("InconsitImp").Value = msgerr.Trim
                RegED031 = False
                TemErro = True
            Else
                DataGridView1.Rows(i).Cells("InconsitImp").Value = ""
            End If
            ProgressBar1.Value = ProgressBar1.Value + 1
            ' DoEvents lets the form repaint the progress bar and handle input while the loop
            ' runs.
            Application.DoEvents()
        Next
        RegED031 = True
        ' The temp table #t exists only in this connection's session, so every following command
        ' must run on the same open DB.
        cmd.Connection = DB
        DB.ConnectionString = ConnectionStringSPED
        If DB.State = ConnectionState.Closed Then
            DB.Open()
        End If

        ' char(60) pads values with spaces, which is why every code read back from #t is trimmed
        ' before comparison.
        SQL = "create table #t (COD_ITEM char(60),COD_ITEM_K291 char(60))"
        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()

        Dim ValoresInsert As String
        Dim ValoresInsert1 As String
        ValoresInsert = ""
        ValoresInsert1 = ""

        ' Each code is passed through Funcoes.aspas before being placed in the VALUES lists.
        For j As Integer = 0 To DataGridView1.Rows.Count - 1
            ValoresInsert = ValoresInsert _
                            & "(" & Funcoes.aspas(DataGridView1.Rows(j).Cells("COD_ITEM_K291").Value.ToString.Trim) & "),"
            ValoresInsert1 = ValoresInsert1 _
                            & "(" & Funcoes.aspas(DataGridView1.Rows(j).Cells("COD_ITEM").Value.ToString.Trim) & "),"
        Next
        ' At least one grid row is needed: with none, the strings are empty and Substring is
        ' called with length -1, which throws. The lists are read as derived tables, where the
        ' 1000-row limit of INSERT VALUES does not apply.
        ValoresInsert = ValoresInsert.Substring(0, ValoresInsert.Length - 1)
        ValoresInsert1 = ValoresInsert1.Substring(0, ValoresInsert1.Length - 1)

        ' Each code gets its own row. The first insert fills only COD_ITEM_K291 and the second
        ' only COD_ITEM, so N grid rows give 2N rows in #t, each with one column null.
        cmd.CommandText = "insert #t   (COD_ITEM_K291) select v.c from (values " & ValoresInsert & ") v(c)"
        cmd.ExecuteNonQuery()
        cmd.CommandText = "insert #t   (COD_ITEM) select v.c from (values " & ValoresInsert1 & ") v(c)"
        cmd.ExecuteNonQuery()

        Dim Produtos As String
        Produtos = ""

        ' Lists the codes that have no K291 row with the same Ano, Mes and COD_ITEM. The results
        ' are joined with "|" into Produtos.
        SQL = "Select COD_ITEM_K291 from #t with(nolock) "
        SQL = SQL & " Where not exists (select 1 from K291 "
        SQL += "                    where Ano = " & Funcoes.aspas(Ano)
        SQL += "                    and Mes = " & Funcoes.aspas(Mes)
        SQL = SQL & "                    and K291.COD_ITEM = #t.COD_ITEM_K291)"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        Do While RS.Read
            Produtos += RS("COD_ITEM_K291").ToString.Trim & "|"
        Loop
        RS.Close()

        If Not Produtos.Trim.Length = 0 Then
            ' For each missing code, only the first grid row carrying it is flagged, because of
            ' the Exit For. The message is appended after " / " when the cell already holds text.
            Dim vProd() As String = Produtos.Split("|")
            For i As Integer = 0 To vProd.Length - 1
                For j As Integer = 0 To DataGridView1.Rows.Count - 1
                    If vProd(i).ToString.Trim = DataGridView1.Rows(j).Cells("COD_ITEM_K291").Value.ToString.Trim Then
                        If DataGridView1.Rows(j).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(j).Cells("InconsitImp").Value = DataGridView1.Rows(j).Cells("COD_ITEM_K291").Value.ToString.Trim & " Produto Não existe no K291"
                        Else
                            DataGridView1.Rows(j).Cells("InconsitImp").Value = DataGridView1.Rows(j).Cells("InconsitImp").Value.ToString.Trim & " / " & DataGridView1.Rows(j).Cells("COD_ITEM_K291").Value.ToString.Trim & " Produto Não existe no K291"
                        End If
                        RegED031 = False
                        Exit For
                    End If
                Next
            Next
        End If

        Dim ProdutosDUP As String
        ProdutosDUP = ""
        ' COUNT(COD_ITEM) ignores nulls, so the rows filled only in COD_ITEM_K291 form a null
        ' group with count 0 and are never reported.
        SQL = "Select COD_ITEM,Qdte = count(COD_ITEM) from #t  with(nolock) "
        SQL = SQL & " Group by COD_ITEM"
        SQL = SQL & " having count(COD_ITEM)>1"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        Do While RS.Read
            ProdutosDUP += RS("COD_ITEM").ToString.Trim & "|"
        Loop
        RS.Close()

        If Not ProdutosDUP.Trim.Length = 0 Then
            Dim vProd() As String = ProdutosDUP.Split("|")
            ' The list ends with "|", so Split leaves an empty last element that this bound skips.
            ' For codes A, B, A the text is "A|", giving ["A", ""], one pass, and only the first
            ' grid row with A is flagged.
            For i As Integer = 0 To vProd.Length - 2
                For j As Integer = 0 To DataGridView1.Rows.Count - 1
                    If vProd(i).ToString.Trim = DataGridView1.Rows(j).Cells("COD_ITEM").Value.ToString.Trim Then
                        If DataGridView1.Rows(j).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(j).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                        Else
                            DataGridView1.Rows(j).Cells("InconsitImp").Value = DataGridView1.Rows(j).Cells("InconsitImp").Value.ToString.Trim & "/" & "Produto Duplicado na Planilha"
                        End If
                        RegED031 = False
                        Exit For
                    End If
                Next
            Next
        End If

        ' Removes from #t every code found in Produtos under the fixed cnpjcpfMandatorio value.
        ' With PRD = "S", a product only counts as found when ProdutoReferencialSPED is filled.
        ' The same batch then returns the codes left over, which are reported as missing.
        SQL = "delete #t "
        SQL += " from	Produtos p with (nolock)"
        SQL += " where	p.cnpjcpfMandatorio = '99999999999999'"
        SQL += " and	p.Produto = #t.COD_ITEM"
        If PRD = "S" Then SQL += " and	isnull(p.ProdutoReferencialSPED,'') <> ''"
        SQL += " select * from #t where COD_ITEM is not null"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        Do While RS.Read
            For j As Integer = 0 To DataGridView1.Rows.Count - 1
                ' Each leftover code flags only the first grid row with the same trimmed COD_ITEM.
                If RS("COD_ITEM").ToString.Trim = DataGridView1.Rows(j).Cells("COD_ITEM").Value.ToString.Trim Then
                    DataGridView1.Rows(j).Cells("InconsitImp").Value = DataGridView1.Rows(j).Cells("InconsitImp").Value.ToString.Trim & " / Produto Inexistente na Base ou Sem Código Referencial SPED"
                    RegED031 = False
                    Exit For
                End If
            Next
        Loop
        RS.Close()

        'Bloco K290
        SQL = "Select 1 from K290"
        ' CaixaEntrada is a class member, not a parameter, so this looks for K290 data of the
        ' current CaixaEntrada in the given period.
        SQL += " where	CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
        SQL += " and	Ano = " & Funcoes.aspas(Ano)
        SQL += " and	Mes = " & Funcoes.aspas(Mes)
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader
        If Not RS.Read Then
            ' When no K290 row exists, the loop stops after its first pass. Only the first grid
            ' row gets the message, but the whole import still fails.
            For j As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows(j).Cells("InconsitImp").Value = DataGridView1.Rows(j).Cells("InconsitImp").Value.ToString.Trim & " / Importação do Bloco K290 Produção Conjunta - Ordem de Produção Obrigatório antes da importação desse registro."
                RegED031 = False
                Exit For
            Next
        End If
        RS.Close()

        ' Restores the failure from the row checks, which the reset to True before the database
        ' checks would otherwise hide.
        If TemErro Then
            RegED031 = False
        End If

        Return RegED031
    End Function
    ''' <summary>
    ''' Runs the same structure and period checks as the K292 function plus a DT_PROD date check,
    ''' and makes no database lookups.
    ''' </summary>
    Public Function ValidaImportacaoK300(ByRef DataGridView1 As DataGridView _
                                         , ByVal Mes As String _
                                         , ByVal Ano As String _
                                         , ByRef ProgressBar1 As ToolStripProgressBar _
                                         , ByVal PRD As String) As Boolean
        Dim RegED031 As Boolean
        RegED031 = True
        ' The layout compared below is the K300 one left in DataSet.Tables(0).
        CriarEstruturaTabelaK300()
        Dim msg As String
        msg = ""
        For i As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
            Dim Achado As Boolean
            Achado = False
            For j As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(j).Name.ToUpper = DataSet.Tables(0).Columns(i).ColumnName.ToUpper Then
                    Achado = True
                    Exit For
                End If
            Next
            If Not Achado Then
                msg = msg & vbCrLf & DataSet.Tables(0).Columns(i).ColumnName & " -> não presente na importação"
            End If
        Next
        If Not msg.Trim.Length = 0 Then
            MsgBox("Erro na Estrutura: " & msg)
            RegED031 = False
            Exit Function
        End If
        DataGridView1.DataMember = ""
        DataGridView1.Columns("InconsitImp").Visible = True
        Dim DTd As Date
        DTd = CDate("01/" & Mes & "/" & Ano)
        Dim DataFinal As String

        DataFinal = Format(DTd.AddDays(-1), "yyyyMM")
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True
        Dim TemErro As Boolean
        TemErro = False
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            Dim msgerr As String
            msgerr = ""
            ' The last grid column is skipped here too, and each other cell must hold a value for
            ' Value.ToString.
            For x As Integer = 0 To DataGridView1.Rows(i).Cells.Count - 2
                Dim ValorCelula As String
                ValorCelula = DataGridView1.Rows(i).Cells(x).Value.ToString.Trim
                For z As Integer = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(z).ColumnName.ToUpper = DataGridView1.Columns(x).Name.ToUpper Then
                        If ValorCelula.Length > DataSet.Tables(0).Columns(z).MaxLength Then
                            msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                     & DataGridView1.Columns(x).Name _
                                     & "] Maior que " _
                                     & DataSet.Tables(0).Columns(z).MaxLength _
                                     & " caracteres"
                        End If
                        Exit For
                    End If
                Next
                If DataGridView1.Columns(x).Name.ToUpper = "Ano".ToUpper Then
                    If Val(DataGridView1.Rows(i).Cells("Ano").Value.ToString) < 2010 Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                & DataGridView1.Columns(x).Name _
                                & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(i).Cells("Ano").Value.ToString) <> Val(Ano) Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                               & DataGridView1.Columns(x).Name _
                               & "] Inválido "
                    End If
                End If
                If DataGridView1.Columns(x).Name.ToUpper = "Mes".ToUpper Then
                    If Val(DataGridView1.Rows(i).Cells("Mes").Value) < 1 _
                        Or Val(DataGridView1.Rows(i).Cells("Mes").Value) > 12 Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                & DataGridView1.Columns(x).Name _
                                & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(i).Cells("Mes").Value.ToString) <> Val(Mes) Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                               & DataGridView1.Columns(x).Name _
                               & "] Inválido "
                    End If
                End If
                If DataGridView1.Columns(x).Name.ToUpper = "DT_PROD".ToUpper Then
                    ' IsDate parses with the current culture, so the accepted day and month order
                    ' depends on the machine's settings, and an empty cell fails.
                    If Not IsDate(DataGridView1.Rows(i).Cells("DT_PROD").Value.ToString) Then
                        msgerr = msgerr & vbCrLf & "Conteúdo em [" _
                                & DataGridView1.Columns(x).Name _
                                & "] Inválido "
                    End If
                End If
            Next
            If msgerr.Trim.Length > 0 Then
                DataGridView1.Rows(i).Cells("InconsitImp").Value = msgerr.Trim
                RegED031 = False
                TemErro = True
            Else
                DataGridView1.Rows(i).Cells("InconsitImp").Value = ""
            End If
            ProgressBar1.Value = ProgressBar1.Value + 1
            Application.DoEvents()
        Next
        ' RegED031 is not reset in this function, so this repeats the value already set in the row
        ' loop.
        If TemErro Then
            RegED031 = False
        End If
        Return RegED031
    End Function
End Class
