' Loads literal rows for the registers K270 to K302 into grids, and writes grid rows back to table
' K200. Each PopulaGridImpExp method first calls its matching CriarEstruturaTabela method and runs
' a select with no FROM clause. It copies each returned row as trimmed text into the DataSet table
' with the same name, then binds the grid to that table through DataMember.
' GravaImportacaoBlocoK200 walks the grid and, for each row, deletes the matching K200 record
' before inserting it again, binding values positionally through AdicionaParametroTexto. None of
' the methods declares DB, cmd, SQL or RS locally, so they all work on the same shared objects.
Partial Public Class BlocoK


#Region "K270"

    ''' <summary>
    ''' CriarEstruturaTabelaK270 runs before the Try, so an exception there reaches the caller
    ''' instead of the message boxes below.
    ''' </summary>
    Public Sub PopulaGridImpExpK270(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK270()

        Try

            ' Clearing the columns first keeps columns from an earlier binding to another register
            ' table from mixing with the K270 columns.
            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            ' The state check lets the method run whether or not the connection was left open by
            ' an earlier call.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' With no FROM clause, this select returns exactly one row, and the alias = value form
            ' names each column. Every value arrives as a string. For example, QTD_COR_POS is the
            ' text 20,999992, with a comma as the decimal separator and no numeric conversion.
            SQL = "select "
            SQL += "Ano            = '2018',"
            SQL += "Mes            = '12',"
            SQL += "DT_INI_AP      = '01/12/2018',"
            SQL += "DT_FIN_AP      = '31/12/2018',"
            SQL += "COD_OP_OS      = '123321',"
            SQL += "COD_ITEM       = '123321',"
            SQL += "QTD_COR_POS    = '20,999992',"
            SQL += "QTD_COR_NEG    = '20,999992',"
            SQL += "ORIGEM         = '1'"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            ' Each reader row becomes one new DataRow. Tables("K270") returns Nothing if no table
            ' has that name, so NewRow would then throw and the generic Catch would report it.
            ' ToString.Trim turns a DBNull value into an empty string.
            While RS.Read = True
                Dim drow As System.Data.DataRow = DataSet.Tables("K270").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("DT_INI_AP") = RS("DT_INI_AP").ToString.Trim
                drow("DT_FIN_AP") = RS("DT_FIN_AP").ToString.Trim
                drow("COD_OP_OS") = RS("COD_OP_OS").ToString.Trim
                drow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                drow("QTD_COR_POS") = RS("QTD_COR_POS").ToString.Trim
                drow("QTD_COR_NEG") = RS("QTD_COR_NEG").ToString.Trim
                drow("ORIGEM") = RS("ORIGEM").ToString.Trim
                DataSet.Tables("K270").Rows.Add(drow)
            End While
            ' Closing RS before anything else runs on the command frees it for the next statement.
            RS.Close()

            ' The grid binds to the whole DataSet, and DataMember picks the table by name, so this
            ' string must match the table filled in the loop.
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K270"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            ' The connection is closed on success and on failure alike. Each method reopens it at
            ' its own start.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "K275"

    ''' <summary>
    ''' Follows the same flow as the K270 loader, filling table K275 from one literal row that
    ''' carries COD_INS_SUBST in place of the K270 period dates and COD_OP_OS.
    ''' </summary>
    Public Sub PopulaGridImpExpK275(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK275()

        Try

            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Every column fragment ends with a comma except the last one. A column appended after
            ' COD_INS_SUBST needs a comma added to that fragment.
            SQL = "select "
            SQL += "Ano            = '2018',"
            SQL += "Mes            = '12',"
            SQL += "COD_ITEM       = '123321',"
            SQL += "QTD_COR_POS    = '20,999992',"
            SQL += "QTD_COR_NEG    = '20,999992',"
            SQL += "COD_INS_SUBST  = '123321'"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read = True
                Dim drow As System.Data.DataRow = DataSet.Tables("K275").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                drow("QTD_COR_POS") = RS("QTD_COR_POS").ToString.Trim
                drow("QTD_COR_NEG") = RS("QTD_COR_NEG").ToString.Trim
                drow("COD_INS_SUBST") = RS("COD_INS_SUBST").ToString.Trim
                DataSet.Tables("K275").Rows.Add(drow)
            End While
            RS.Close()

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K275"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "K280"

    ''' <summary>
    ''' Fills K280 in the same way. DT_EST stays the text 31/12/2018, in day/month/year order, and
    ''' is not converted to a date.
    ''' </summary>
    Public Sub PopulaGridImpExpK280(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK280()

        Try

            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "
            SQL += "Ano            = '2018',"
            SQL += "Mes            = '12',"
            SQL += "DT_EST         = '31/12/2018',"
            SQL += "COD_ITEM       = '123321',"
            SQL += "QTD_COR_POS    = '20,999992',"
            SQL += "QTD_COR_NEG    = '20,999992',"
            SQL += "IND_EST        = '1',"
            SQL += "COD_PART       = '123321'"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read = True
                ' Every column name read from RS must also exist in the K280 table; an unknown
                ' name on either side throws inside the loop.
                Dim drow As System.Data.DataRow = DataSet.Tables("K280").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("DT_EST") = RS("DT_EST").ToString.Trim
                drow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                drow("QTD_COR_POS") = RS("QTD_COR_POS").ToString.Trim
                drow("QTD_COR_NEG") = RS("QTD_COR_NEG").ToString.Trim
                drow("IND_EST") = RS("IND_EST").ToString.Trim
                drow("COD_PART") = RS("COD_PART").ToString.Trim
                DataSet.Tables("K280").Rows.Add(drow)
            End While
            RS.Close()

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K280"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "K290"

    ''' <summary>
    ''' Loads the K290 period, with DT_INI_OP and DT_FIN_OP as text dates plus COD_DOC_OP, into
    ''' table K290.
    ''' </summary>
    Public Sub PopulaGridImpExpK290(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK290()

        Try

            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "
            SQL += "Ano        = '2018',"
            SQL += "Mes        = '12',"
            SQL += "DT_INI_OP  = '01/12/2018',"
            SQL += "DT_FIN_OP  = '31/12/2018',"
            SQL += "COD_DOC_OP = '123343'"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read = True
                Dim drow As System.Data.DataRow = DataSet.Tables("K290").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("DT_INI_OP") = RS("DT_INI_OP").ToString.Trim
                drow("DT_FIN_OP") = RS("DT_FIN_OP").ToString.Trim
                drow("COD_DOC_OP") = RS("COD_DOC_OP").ToString.Trim
                DataSet.Tables("K290").Rows.Add(drow)
            End While
            RS.Close()

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K290"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "K291"

    ''' <summary>
    ''' Loads a single K291 row, COD_ITEM with its QTD, into table K291 using the same read, copy
    ''' and bind steps.
    ''' </summary>
    Public Sub PopulaGridImpExpK291(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK291()

        Try

            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "
            SQL += "Ano        = '2018',"
            SQL += "Mes        = '12',"
            SQL += "COD_ITEM   = '72639460',"
            SQL += "QTD        = '20,999999'"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read = True
                Dim drow As System.Data.DataRow = DataSet.Tables("K291").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                drow("QTD") = RS("QTD").ToString.Trim
                DataSet.Tables("K291").Rows.Add(drow)
            End While
            RS.Close()

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K291"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "K292"

    ''' <summary>
    ''' COD_ITEM_K291 is a separate column from COD_ITEM. The literal row gives them different
    ''' codes, 72639469 and 72639490.
    ''' </summary>
    Public Sub PopulaGridImpExpK292(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK292()

        Try

            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "
            SQL += "Ano            = '2018',"
            SQL += "Mes            = '12',"
            SQL += "COD_ITEM_K291  = '72639469',"
            SQL += "COD_ITEM       = '72639490',"
            SQL += "QTD            = '20,999999'"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read = True
                Dim drow As System.Data.DataRow = DataSet.Tables("K292").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("COD_ITEM_K291") = RS("COD_ITEM_K291").ToString.Trim
                drow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                drow("QTD") = RS("QTD").ToString.Trim
                DataSet.Tables("K292").Rows.Add(drow)
            End While
            RS.Close()

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K292"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "K300"

    ''' <summary>
    ''' Only the year, month and DT_PROD are loaded into K300, so this is the smallest of these
    ''' tables.
    ''' </summary>
    Public Sub PopulaGridImpExpK300(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK300()

        Try

            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "
            SQL += "Ano        = '2018',"
            SQL += "Mes        = '12',"
            SQL += "DT_PROD    = '31/12/2018'"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read = True
                Dim drow As System.Data.DataRow = DataSet.Tables("K300").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("DT_PROD") = RS("DT_PROD").ToString.Trim
                DataSet.Tables("K300").Rows.Add(drow)
            End While
            RS.Close()

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K300"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "K301"

    ''' <summary>
    ''' This register names its quantity Qtde, not QTD. The alias in the select, the RS lookup and
    ''' the drow column must all use that same spelling.
    ''' </summary>
    Public Sub PopulaGridImpExpK301(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK301()

        Try

            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "
            SQL += "Ano            = '2018',"
            SQL += "Mes            = '12',"
            SQL += "COD_ITEM       = '72639490',"
            SQL += "Qtde            = '20,999999'"


            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read = True
                Dim drow As System.Data.DataRow = DataSet.Tables("K301").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                drow("Qtde") = RS("Qtde").ToString.Trim
                DataSet.Tables("K301").Rows.Add(drow)
            End While
            RS.Close()

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K301"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "K302"

    ''' <summary>
    ''' Mirrors the K301 loader, with COD_ITEM_K301 as an extra column. The row is added to table
    ''' K302 and the grid is bound to it.
    ''' </summary>
    Public Sub PopulaGridImpExpK302(ByRef DataGridView1 As DataGridView)

        CriarEstruturaTabelaK302()

        Try

            DataGridView1.Columns.Clear()
            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "
            SQL += "Ano            = '2018',"
            SQL += "Mes            = '12',"
            SQL += "COD_ITEM_K301  = '72639072',"
            SQL += "COD_ITEM       = '79839490',"
            SQL += "Qtde            = '20,999999'"


            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            While RS.Read = True
                Dim drow As System.Data.DataRow = DataSet.Tables("K302").NewRow
                drow("Ano") = RS("Ano").ToString.Trim
                drow("Mes") = RS("Mes").ToString.Trim
                drow("COD_ITEM_K301") = RS("COD_ITEM_K301").ToString.Trim
                drow("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                drow("Qtde") = RS("Qtde").ToString.Trim
                DataSet.Tables("K302").Rows.Add(drow)
            End While
            RS.Close()

            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "K302"

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
#End Region
#Region "Grava GridImportação K200"

    ''' <summary>
    ''' Returns True only when every grid row went through the delete and the insert without an
    ''' exception. Any error shows a message box and returns False, and the rows already written in
    ''' earlier iterations are not undone here.
    ''' </summary>
    Public Function GravaImportacaoBlocoK200(ByRef DataGridView1 As DataGridView, ByRef ProgressBar1 As ToolStripProgressBar) As Boolean

        ' This stays False unless the loop finishes, so any path through a Catch returns False.
        Dim Validado As Boolean = False

        Try

            DB.ConnectionString = ConnectionStringSPED
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Maximum equals the number of grid rows, and each row adds one. With 3 rows, Value
            ' goes 1, 2, 3 and ends exactly at Maximum.
            ProgressBar1.Minimum = 0
            ProgressBar1.Value = 0
            ProgressBar1.Maximum = DataGridView1.Rows.Count
            ProgressBar1.Visible = True

            ' A cell whose Value is Nothing makes .ToString throw. The generic Catch then reports
            ' it, and processing stops at that row.
            For Linha As Integer = 0 To DataGridView1.Rows.Count - 1

                ' The parameters are cleared before each statement so that positions start at the
                ' first "?" again.
                cmd.Parameters.Clear()
                ' Deleting by Ano, Mes, CaixaEntrada, DT_EST, COD_ITEM, IND_EST and COD_PART
                ' before the insert means a re-imported row replaces its old copy instead of
                ' adding a second one. QTD is not part of this key, so a changed quantity also
                ' replaces the earlier row.
                SQL = "delete K200"
                SQL = SQL + " Where Ano         = ?"
                ' OleDb binds "?" markers by position, so each AdicionaParametroTexto call must
                ' directly follow the fragment that adds its marker.
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim)
                SQL = SQL + " and   Mes           = ?"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim)
                SQL = SQL + " and   CaixaEntrada  = ?"
                AdicionaParametroTexto(CaixaEntrada)
                ' DT_EST goes into the SQL text through Funcoes.SQLDate instead of a parameter, so
                ' it uses no slot. The delete has six "?" markers, matched by six parameters: Ano,
                ' Mes, CaixaEntrada, COD_ITEM, IND_EST and COD_PART.
                SQL = SQL + " and   DT_EST        = " & Funcoes.SQLDate(DataGridView1.Rows(Linha).Cells("DT_EST").Value.ToString.Trim, "S", "smalldatetime")
                SQL = SQL + " and   COD_ITEM      = ?"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("COD_ITEM").Value.ToString.Trim)
                SQL = SQL + " and   IND_EST       = ?"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("IND_EST").Value.ToString.Trim)
                SQL = SQL + " and   COD_PART      = ?"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                ' The insert lists Mes before Ano, the reverse of the delete, and the parameters
                ' follow that column order. The six parameters plus the inline DT_EST and QTD
                ' values fill all eight columns.
                SQL = "insert	K200 ("
                SQL += "Mes,"
                SQL += "Ano,"
                SQL += "CaixaEntrada,"
                SQL += "DT_EST,"
                SQL += "COD_ITEM,"
                SQL += "QTD,"
                SQL += "IND_EST,"
                SQL += "COD_PART"
                SQL += ") values ("
                SQL = SQL & "?,"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("Mes").Value.ToString.Trim)
                SQL = SQL & "?,"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("Ano").Value.ToString.Trim)
                SQL = SQL & "?,"
                AdicionaParametroTexto(CaixaEntrada)
                SQL = SQL + Funcoes.SQLDate(DataGridView1.Rows(Linha).Cells("DT_EST").Value.ToString.Trim, "S", "smalldatetime") & ","
                SQL = SQL & "?,"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("COD_ITEM").Value.ToString.Trim)
                ' QTD comes from the grid as text such as 20,999999, and Funcoes.SQLDecimal writes
                ' it into the SQL inline, so no parameter is added for it.
                SQL = SQL + Funcoes.SQLDecimal(DataGridView1.Rows(Linha).Cells("QTD").Value.ToString.Trim) & ","
                SQL = SQL & "?,"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("IND_EST").Value.ToString.Trim)
                SQL = SQL & "?)"
                AdicionaParametroTexto(DataGridView1.Rows(Linha).Cells("COD_PART").Value.ToString.Trim)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()

                ' DoEvents lets the form repaint the bar between rows. It also processes any other
                ' pending UI events, such as clicks, while the loop is still running.
                ProgressBar1.Value += 1
                Application.DoEvents()
            Next

            ' This line is reached only after the last row's insert has run.
            Validado = True

        Catch ex As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "MENSAGEM DE ERRO")
        Finally
            ' The parameters are cleared here as well, so a statement cut off by an exception
            ' leaves none behind on cmd for its next use.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
            ' The bar is hidden whether or not the import finished.
            ProgressBar1.Visible = False
        End Try

        Return Validado
    End Function

    ''' <summary>
    ''' Adds one VarChar parameter to cmd. OleDb ignores the "?" name when binding, so the order of
    ''' the calls alone decides which marker each value fills.
    ''' </summary>
    Private Sub AdicionaParametroTexto(ByVal Valor As String)
        cmd.Parameters.Add("?", OleDb.OleDbType.VarChar).Value = Valor
    End Sub
#End Region
End Class
