' Checks rows held in a DataGridView against two record layouts, writing each row's problems as
' text into its InconsitImp cell and returning False when any row has one. Both functions follow
' the same path. They build the expected table structure and stop with a message box if a required
' column is missing from the grid. Then they walk every row and cell, applying length and field
' rules while a progress bar advances. The K280 check goes further: it loads item and partner
' codes into a SQL Server temp table on the shared connection to find unknown partners, duplicated
' items and items absent from Produtos. The K290 check stays within the grid.
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class BlocoK


    ''' <summary>
    ''' Returns True only when the structure check passes, no row breaks a field rule and none of
    ''' the three database lookups flags a row. Mes and Ano give the period being checked. PRD equal
    ''' to "S" makes a product count as present only if it also has a referential code.
    ''' </summary>
    Public Function ValidaImportacaoK280(ByRef DataGridView1 As DataGridView, ByVal Mes As String, ByVal Ano As String, ByRef ProgressBar1 As ToolStripProgressBar, ByVal PRD As String) As Boolean

        Dim i As Integer, j As Boolean, k As Integer
        Dim r As Integer
        Dim idx As Integer
        Dim LOG As String

        Dim bExisteInconsist As Boolean
        Dim DataApuracao As Date
        Dim PeriodoApuracao As String

        Dim Reg, ListaReg, QTD_COR_POS, ListaRegDesc As String

        ValidaImportacaoK280 = True

        ' The structure check below reads DataSet.Tables(0) right after this call, so the call
        ' must come first.
        CriarEstruturaTabelaK280()

        'Valida a Estrutura da importação
        LOG = ""
        ' Every column of DataSet.Tables(0) needs a grid column of the same name, ignoring case,
        ' so COD_ITEM matches cod_item. Extra grid columns are allowed.
        For i = 0 To DataSet.Tables(0).Columns.Count - 1
            j = False
            'Acha Nome dos Campos no grid

            For k = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(k).Name.ToUpper = DataSet.Tables(0).Columns(i).ColumnName.ToUpper Then
                    j = True
                    Exit For
                End If
            Next
            If j = False Then
                LOG = LOG & vbNewLine & "" & DataSet.Tables(0).Columns(i).ColumnName & " -> não presente na importação"
            End If
        Next

        ' All missing names are shown in one message box, and the function returns False before
        ' any row is touched.
        If LOG.Trim.Length <> 0 Then
            MsgBox("Erro na Estrutura: " & LOG)
            ValidaImportacaoK280 = False
            Exit Function
        End If

        DataGridView1.DataMember = ""
        DataGridView1.Columns("InconsitImp").Visible = True

        ' The period start is the first day of the given month, built as text and parsed by CDate
        ' under the current culture. PeriodoApuracao is the month before it as yyyyMM, so month 1
        ' gives December of the previous year.
        DataApuracao = CDate("01/" & Mes & "/" & Ano)
        PeriodoApuracao = Format(DataApuracao.AddDays(-1), "yyyyMM")

        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ' Maximum equals the row count and each row adds one, so the bar is full when the loop
        ' ends.
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True

        bExisteInconsist = False


        ' Each row collects its messages in Reg, each prefixed by a new line. The same field can
        ' add more than one message.
        For r = 0 To DataGridView1.Rows.Count - 1

            Reg = ""

            ' The loop stops before the last cell, so every rule here skips the last column.
            For i = 0 To DataGridView1.Rows(r).Cells.Count - 2

                ' QTD_COR_POS here holds the trimmed text of whichever cell is current. It is used
                ' only for the length check against the MaxLength of the table column with the
                ' same name.
                QTD_COR_POS = DataGridView1.Rows(r).Cells(i).Value.ToString.Trim
                For k = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(k).ColumnName.ToUpper = DataGridView1.Columns(i).Name.ToUpper Then
                        If QTD_COR_POS.Length > DataSet.Tables(0).Columns(k).MaxLength Then
                            Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Maior que " & DataSet.Tables(0).Columns(k).MaxLength & " caracteres"
                        End If
                        Exit For
                    End If
                Next

                ' The year must be at least 2010 and equal to Ano. Failing both adds the same
                ' message twice. Val reads only leading digits, so "12ab" counts as 12.
                If DataGridView1.Columns(i).Name.ToUpper = "Ano".ToUpper Then

                    If Val(DataGridView1.Rows(r).Cells("Ano").Value.ToString) < 2010 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(r).Cells("Ano").Value.ToString) <> Val(Ano) Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If

                End If

                ' The month must be 1 to 12 and equal Mes by value, so "03" and "3" both match 3.
                If DataGridView1.Columns(i).Name.ToUpper = "Mes".ToUpper Then
                    If Val(DataGridView1.Rows(r).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(r).Cells("Mes").Value) > 12 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(r).Cells("Mes").Value.ToString) <> Val(Mes) Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                End If

                ' DT_EST must parse as a date and fall before the first day of the period. The
                ' ElseIf keeps CDate from running on text that is not a date.
                If DataGridView1.Columns(i).Name.ToUpper = "DT_EST".ToUpper Then
                    If Not IsDate(DataGridView1.Rows(r).Cells("DT_EST").Value.ToString) Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    ElseIf CDate(DataGridView1.Rows(r).Cells("DT_EST").Value.ToString) >= CDate("01/" & Mes & "/" & Ano) Then
                        Reg = Reg & vbNewLine & "O campo DT_EST não pode ser igual ou maior que o período de Apuração. "
                    End If
                End If


                ' COD_ITEM must be non-blank after trimming and at most 60 characters, which is
                ' also the width of the char(60) column of #t loaded later.
                If DataGridView1.Columns(i).Name.ToUpper = "COD_ITEM".ToUpper Then

                    If DataGridView1.Rows(r).Cells("COD_ITEM").Value.ToString.Trim.Length = 0 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    Else
                        If DataGridView1.Rows(r).Cells("COD_ITEM").Value.ToString.Trim.Length > 60 Then
                            Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                        End If
                    End If

                End If

                ' Commas become dots because Val reads only a dot as the decimal point, so "1,5"
                ' gives 1.5, formatted as "1.500". The formatted text is converted back to a
                ' number for the comparison with zero.
                If DataGridView1.Columns(i).Name.ToUpper = "QTD_COR_POS".ToUpper Then

                    If Format(Val(DataGridView1.Rows(r).Cells("QTD_COR_POS").Value.ToString.Replace(",", ".")), "#0.000") < 0 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                End If

                If DataGridView1.Columns(i).Name.ToUpper = "QTD_COR_NEG".ToUpper Then

                    If Format(Val(DataGridView1.Rows(r).Cells("QTD_COR_NEG").Value.ToString.Replace(",", ".")), "#0.000") < 0 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                    ' This check runs when the QTD_COR_NEG cell is reached and reads QTD_COR_POS
                    ' by name. A row with 2 and 3 is flagged once, while 0 and 3 passes.
                    If Format(Val(DataGridView1.Rows(r).Cells("QTD_COR_NEG").Value.ToString.Replace(",", ".")), "#0.000") > 0 And Format(Val(DataGridView1.Rows(r).Cells("QTD_COR_POS").Value.ToString.Replace(",", ".")), "#0.000") > 0 Then
                        Reg = Reg & vbNewLine & "Somente um dos campos de quantidade (QTD_COR_POS ou QTD_COR_NEG) pode ser informado para o registro. "
                    End If

                End If

                ' IND_EST must be exactly one non-blank character after trimming.
                If DataGridView1.Columns(i).Name.ToUpper = "IND_EST".ToUpper Then

                    If DataGridView1.Rows(r).Cells("IND_EST").Value.ToString.Trim.Length = 0 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    Else
                        If DataGridView1.Rows(r).Cells("IND_EST").Value.ToString.Trim.Length > 1 Then
                            Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                        End If
                    End If
                End If

                If DataGridView1.Columns(i).Name.ToUpper = "COD_PART".ToUpper Then

                    ' A partner code is required only when IND_EST reads as 1 or 2. With IND_EST
                    ' "0", a blank COD_PART passes.
                    If Val(DataGridView1.Rows(r).Cells("IND_EST").Value.ToString) = 1 Or Val(DataGridView1.Rows(r).Cells("IND_EST").Value.ToString) = 2 Then
                        If DataGridView1.Rows(r).Cells("COD_PART").Value.ToString.Trim.Length = 0 Then
                            Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                        End If
                    End If
                End If

                If DataGridView1.Columns(i).Name.ToUpper = "QTD_COR_NEG".ToUpper Then

                    ' A zero value is accepted here. A negative value gets a message both here and
                    ' above.
                    If Format(Val(DataGridView1.Rows(r).Cells("QTD_COR_NEG").Value.ToString.Replace(",", ".")), "#0.000") < 0 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If

                End If


            Next

            ' Trim drops the leading new line of the first message. A row with no messages gets an
            ' empty InconsitImp, which clears any text from an earlier run.
            If Reg.Trim.Length > 0 Then
                DataGridView1.Rows(r).Cells("InconsitImp").Value = Reg.Trim
                ValidaImportacaoK280 = False
                bExisteInconsist = True
            Else
                DataGridView1.Rows(r).Cells("InconsitImp").Value = ""
            End If

            ' DoEvents lets the form repaint the bar and keep responding while long grids are
            ' walked.
            ProgressBar1.Value = ProgressBar1.Value + 1
            Application.DoEvents()

        Next

        ' The result is reset to True here. Failures from the row loop come back through
        ' bExisteInconsist at the end, while the database checks below set False directly.
        ValidaImportacaoK280 = True

        ' cmd and DB are shared with the rest of the class. The connection is opened only when
        ' closed, and #t lives in that connection's session.
        cmd.Connection = DB
        DB.ConnectionString = ConnectionStringSPED

        If DB.State = ConnectionState.Closed Then
            DB.Open()
        End If

        ' #t has one column for each kind of code, both 60 characters wide.
        SQL = "create table #t (COD_ITEM char(60),"
        SQL += "                COD_PART char(60))"

        cmd.CommandText = SQL
        cmd.ExecuteNonQuery()

        Dim ListaItem, ListaCodPart As String
        ListaItem = ""
        ListaCodPart = ""

        ' Codes and partners go into separate rows of #t, so #t holds one item row per grid row
        ' and one partner row per non-blank partner code. The other column of each row is NULL.
        ' This needs at least one grid row, or the Substring below fails.
        For r = 0 To DataGridView1.Rows.Count - 1

            ' Each code becomes one parenthesised row of a VALUES list, followed by a comma.
            ListaItem = ListaItem & "(" & Funcoes.aspas(DataGridView1.Rows(r).Cells("COD_ITEM").Value.ToString.Trim) & "),"

            If DataGridView1.Rows(r).Cells("COD_PART").Value.ToString.Trim.Length > 0 Then
                ListaCodPart = ListaCodPart & "(" & Funcoes.aspas(DataGridView1.Rows(r).Cells("COD_PART").Value.ToString.Trim) & "),"
            End If
        Next

        ' The trailing comma is removed so the list is a valid VALUES clause, turning "(x),(y),"
        ' into "(x),(y)".
        ListaItem = ListaItem.Substring(0, ListaItem.Length - 1)
        ' The lists are read as derived tables, where the 1000-row limit of INSERT VALUES does not
        ' apply.
        cmd.CommandText = "insert #t   (COD_ITEM) select v.c from (values " & ListaItem & ") v(c)"
        cmd.ExecuteNonQuery()

        ' Partner codes are optional, so this insert runs only when at least one row had a
        ' non-blank code.
        If ListaCodPart.Length > 0 Then
            ListaCodPart = ListaCodPart.Substring(0, ListaCodPart.Length - 1)
            cmd.CommandText = "insert #t    (COD_PART) select v.c from (values " & ListaCodPart & ") v(c)"
            cmd.ExecuteNonQuery()
        End If

        '-----COD_PART IN 
        ListaReg = ""
        ' Lists partner codes from #t that have no equal cnpjcpf in participante.
        SQL = "Select #t.COD_PART from #t  with(nolock)"
        SQL += " where #t.COD_PART not   in ( select cnpjcpf from participante)"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader

        Do While RS.Read
            ListaReg = ListaReg & RS("COD_PART").ToString.Trim & "|"
        Loop
        RS.Close()
        If ListaReg.Trim.Length <> 0 Then
            ' Codes are joined with a trailing pipe, so Split yields an empty last element and the
            ' loop stops at Length - 2. For "A|B|", the indexes are 0 and 1.
            For idx = 0 To ListaReg.Split("|").Length - 2
                'inconsistência na linha
                For i = 0 To DataGridView1.Rows.Count - 1

                    ' Exit For means only the first grid row with the unknown code gets the
                    ' message. If the cell already has text, the message is appended after a
                    ' slash.
                    If ListaReg.Split("|")(idx).ToString.Trim = DataGridView1.Rows(i).Cells("COD_PART").Value.ToString.Trim Then
                        If DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(i).Cells("InconsitImp").Value = "Participante Inexistente no Cadastro"
                        Else
                            DataGridView1.Rows(i).Cells("InconsitImp").Value = DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim & "/" & "Participante Inexistente no Cadastro"
                        End If
                        ValidaImportacaoK280 = False
                        Exit For
                    End If

                Next

            Next

        End If



        '-----Produto duplicados na planilha 

        ListaRegDesc = ""

        ' count(COD_ITEM) ignores NULLs, so partner rows never count toward duplicates. A code on
        ' three grid rows gives a count of 3.
        SQL = "Select COD_ITEM,Qdte = count(COD_ITEM) from #t  with(nolock) "
        SQL += " Group by COD_ITEM"
        SQL += " having count(COD_ITEM)>1"
        cmd.CommandText = SQL
        RS = cmd.ExecuteReader

        Do While RS.Read
            ListaRegDesc = ListaRegDesc & RS("COD_ITEM").ToString.Trim & "|"
        Loop
        RS.Close()

        If ListaRegDesc.Trim.Length <> 0 Then
            For idx = 0 To ListaRegDesc.Split("|").Length - 2
                'inconsistência na linha
                For i = 0 To DataGridView1.Rows.Count - 1
                    ' Only the first grid row holding a duplicated code is marked, because of Exit
                    ' For.
                    If ListaRegDesc.Split("|")(idx).ToString.Trim = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim Then
                        If DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                            DataGridView1.Rows(i).Cells("InconsitImp").Value = "Produto Duplicado na Planilha"
                        Else
                            DataGridView1.Rows(i).Cells("InconsitImp").Value = DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim & "/" & "Produto Duplicado na Planilha"
                        End If
                        ValidaImportacaoK280 = False
                        Exit For
                    End If

                Next

            Next

        End If

        ' This batch removes codes found in Produtos for that cnpjcpfMandatorio, then returns
        ' the codes left in #t. Partner rows are never deleted, and their NULL COD_ITEM keeps them
        ' out of the select.
        SQL = "delete #t "
        SQL += " from" & vbTab & "Produtos p with (nolock)"
        SQL += " where" & vbTab & "p.cnpjcpfMandatorio = '99999999999999'"
        SQL += " and" & vbTab & "p.Produto = #t.COD_ITEM"
        ' With PRD "S", a product whose ProdutoReferencialSPED is blank or NULL stays in #t and is
        ' reported. Otherwise any match on Produto removes it.
        If PRD = "S" Then
            SQL += " and" & vbTab & "isnull(p.ProdutoReferencialSPED,'') <> ''"

        End If

        SQL += " select * from #t where COD_ITEM is not null"

        cmd.CommandText = SQL
        RS = cmd.ExecuteReader

        ' Each leftover code marks the first grid row whose trimmed COD_ITEM equals it. The
        ' message is appended after " / " when the cell already has text.
        Do While RS.Read

            For i = 0 To DataGridView1.Rows.Count - 1
                If RS("COD_ITEM").ToString.Trim = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim Then

                    If DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim.Length = 0 Then
                        DataGridView1.Rows(i).Cells("InconsitImp").Value = "Produto Inexistente na Base ou Sem Código Referencial SPED"
                    Else
                        DataGridView1.Rows(i).Cells("InconsitImp").Value = DataGridView1.Rows(i).Cells("InconsitImp").Value.ToString.Trim & " / " & "Produto Inexistente na Base ou Sem Código Referencial SPED"
                    End If
                    ValidaImportacaoK280 = False
                    Exit For
                End If

            Next
        Loop
        RS.Close()

        ' This restores the False from the row loop that the reset above cleared.
        If bExisteInconsist = True Then

            ValidaImportacaoK280 = False
        End If

    End Function

    ''' <summary>
    ''' Runs the same structure check, progress handling and per-row loop as ValidaImportacaoK280,
    ''' but with K290 fields and no database lookups. Returns False when the structure check fails
    ''' or any row gets a message.
    ''' </summary>
    Public Function ValidaImportacaoK290(ByRef DataGridView1 As DataGridView, ByVal Mes As String, ByVal Ano As String, ByRef ProgressBar1 As ToolStripProgressBar, ByVal PRD As String) As Boolean

        Dim j As Integer, i As Integer, p As Integer
        Dim bAchou As Boolean
        Dim LOG As String

        Dim bExisteInconsist As Boolean
        Dim DataApuracao As Date
        Dim PeriodoApuracao As String


        Dim Reg, DT_INI_OP As String

        ValidaImportacaoK290 = True


        ' DataSet.Tables(0) is read for column names and MaxLength right after this call, so the
        ' call must come first.
        CriarEstruturaTabelaK290()

        LOG = ""
        For i = 0 To DataSet.Tables(0).Columns.Count - 1
            bAchou = False

            'Acha Nome dos Campos no grid
            For p = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(p).Name.ToUpper = DataSet.Tables(0).Columns(i).ColumnName.ToUpper Then
                    bAchou = True
                    Exit For
                End If
            Next
            If bAchou = False Then
                LOG = LOG & vbNewLine & "" & DataSet.Tables(0).Columns(i).ColumnName & " -> não presente na importação"
            End If
        Next

        ' A missing column ends the function before the grid or progress bar is changed.
        If LOG.Trim.Length <> 0 Then
            MsgBox("Erro na Estrutura: " & LOG)
            ValidaImportacaoK290 = False
            Exit Function
        End If

        DataGridView1.DataMember = ""

        DataGridView1.Columns("InconsitImp").Visible = True

        DataApuracao = CDate("01/" & Mes & "/" & Ano)
        PeriodoApuracao = Format(DataApuracao.AddDays(-1), "yyyyMM")

        ProgressBar1.Minimum = 0
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = DataGridView1.Rows.Count
        ProgressBar1.Visible = True

        bExisteInconsist = False


        For j = 0 To DataGridView1.Rows.Count - 1

            Reg = ""

            ' As in K280, the last cell of each row is not checked.
            For i = 0 To DataGridView1.Rows(j).Cells.Count - 2

                ' DT_INI_OP holds the trimmed text of every current cell, not only the date
                ' column, for the MaxLength check.
                DT_INI_OP = DataGridView1.Rows(j).Cells(i).Value.ToString.Trim
                For p = 0 To DataSet.Tables(0).Columns.Count - 1
                    If DataSet.Tables(0).Columns(p).ColumnName.ToUpper = DataGridView1.Columns(i).Name.ToUpper Then
                        If DT_INI_OP.Length > DataSet.Tables(0).Columns(p).MaxLength Then
                            Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Maior que " & DataSet.Tables(0).Columns(p).MaxLength & " caracteres"
                        End If
                        Exit For
                    End If
                Next


                If DataGridView1.Columns(i).Name.ToUpper = "Ano".ToUpper Then

                    If Val(DataGridView1.Rows(j).Cells("Ano").Value.ToString) < 2010 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(j).Cells("Ano").Value.ToString) <> Val(Ano) Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If

                End If

                If DataGridView1.Columns(i).Name.ToUpper = "Mes".ToUpper Then
                    If Val(DataGridView1.Rows(j).Cells("Mes").Value) < 1 Or Val(DataGridView1.Rows(j).Cells("Mes").Value) > 12 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                    If Val(DataGridView1.Rows(j).Cells("Mes").Value.ToString) <> Val(Mes) Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                End If


                ' COD_DOC_OP must be non-blank and at most 30 characters after trimming.
                If DataGridView1.Columns(i).Name.ToUpper = "COD_DOC_OP".ToUpper Then

                    If DataGridView1.Rows(j).Cells("COD_DOC_OP").Value.ToString.Trim.Length = 0 Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    Else
                        If DataGridView1.Rows(j).Cells("COD_DOC_OP").Value.ToString.Trim.Length > 30 Then
                            Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                        End If
                    End If

                End If


                If DataGridView1.Columns(i).Name.ToUpper = "DT_INI_OP".ToUpper Then
                    If Not IsDate(DataGridView1.Rows(j).Cells("DT_INI_OP").Value.ToString) Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                    ' The order test runs only when both dates parse, so a bad DT_FIN_OP is
                    ' reported by its own check and not here. Equal dates pass.
                    If IsDate(DataGridView1.Rows(j).Cells("DT_INI_OP").Value.ToString) And IsDate(DataGridView1.Rows(j).Cells("DT_FIN_OP").Value.ToString) Then
                        '&20180628
                        If CDate(DataGridView1.Rows(j).Cells("DT_INI_OP").Value.ToString) > CDate(DataGridView1.Rows(j).Cells("DT_FIN_OP").Value.ToString) Then
                            Reg = Reg & vbNewLine & "Conteúdo em [DT_INI_OP] Inválido, não pode ser maior que [DT_FIN_OP]"
                        End If
                    End If
                End If

                If DataGridView1.Columns(i).Name.ToUpper = "DT_FIN_OP".ToUpper Then
                    If Not IsDate(DataGridView1.Rows(j).Cells("DT_FIN_OP").Value.ToString) Then
                        Reg = Reg & vbNewLine & "Conteúdo em [" & DataGridView1.Columns(i).Name & "] Inválido "
                    End If
                End If

            Next

            ' ValidaImportacaoK290 is set False at the first failing row and never set back to
            ' True.
            If Reg.Trim.Length > 0 Then
                DataGridView1.Rows(j).Cells("InconsitImp").Value = Reg.Trim
                ValidaImportacaoK290 = False
                bExisteInconsist = True
            Else
                DataGridView1.Rows(j).Cells("InconsitImp").Value = ""
            End If

            ProgressBar1.Value = ProgressBar1.Value + 1
            Application.DoEvents()

        Next
        If bExisteInconsist = True Then
            ValidaImportacaoK290 = False
        End If

    End Function



End Class
