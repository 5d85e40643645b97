' Reads, inserts, updates and deletes rows of the R1200 table and its child table R1210 through
' OleDb, and fills grids and combo boxes used to edit them. Callers set the public string fields
' (ANO, MES, COD_AJ_APUR and, for R1210, TIPO_UTIL and NR_DOC) and then call a method. The Select
' functions copy column values back into those same fields, while the Incluir, Alterar and Excluir
' functions read them. Every SQL statement is limited to the CaixaEntrada value given to the
' constructor. All database methods share one connection and one command, opening the connection
' if it is closed and closing it in Finally. On errors they show a message box instead of
' throwing; the functions then return False.
Imports System.Data.OleDb
''' <summary>
''' Calls must not overlap. Each database method rewrites the shared SQL text, cmd.CommandText and
''' cmd.Parameters, and closes DB in its Finally, which would cut off another method still using the
''' connection.
''' </summary>
Public Class R1200_Novo
    ''' <summary>
    ''' Only SQLDecimal is called on this object. Its returned text is concatenated straight into
    ''' INSERT and UPDATE statements rather than bound as a parameter, so the amount fields never
    ''' pass through AdicionaParametro.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Its connection string is fixed by the constructor. Every method opens it only when Closed
    ''' and closes it in Finally, so a call normally leaves it closed when it returns.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' Bound to DB in the constructor and reused by every query and by dtAdapter. Each method
    ''' resets CommandText and clears Parameters before adding its own, so parameters left from the
    ''' previous call do not reach the next statement.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    Dim DB2 As New OleDbConnection
    Dim cmd2 As New OleDbCommand
    ''' <summary>
    ''' Backs the R1200 grid; PopulaGridR1200 empties its rows and refills the table named Tabela on
    ''' each call.
    ''' </summary>
    Dim DataSet As New DataSet
    ''' <summary>
    ''' A separate DataSet for the R1210 grid, so refilling one grid does not empty the other, even
    ''' though both use the table name Tabela.
    ''' </summary>
    Dim DataSetR1210 As New DataSet
    ''' <summary>
    ''' Shared by both grid methods. Its SelectCommand is set to cmd each time, so Fill runs
    ''' whatever statement and parameters were just placed on cmd.
    ''' </summary>
    Dim dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Reader returned by the two Select functions; on the normal path it is closed before the
    ''' Finally block closes DB.
    ''' </summary>
    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Overwritten at the start of every database method, so its content only matters between being
    ''' built and being copied into cmd.CommandText.
    ''' </summary>
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Set once by the constructor and bound as a parameter in every WHERE clause and every INSERT,
    ''' so all reads and writes only touch rows carrying this value.
    ''' </summary>
    Dim CaixaEntrada As String = ""
    Public ModoSilencioso As Boolean = False

    ''' <summary>
    ''' Together with ANO, MES and CaixaEntrada, this identifies one R1200 row and the set of R1210
    ''' rows under it. Callers must set it before any Select, Incluir, Alterar or Excluir call and
    ''' before PopulaGridR1210.
    ''' </summary>
    Public COD_AJ_APUR As String = ""
    ''' <summary>
    ''' SLD_CRED through SLD_CRED_FIM hold the amounts of an R1200 row as text. SelectRegistroR1200
    ''' fills them from trimmed column values, and the R1200 insert and update pass them through
    ''' Funcoes.SQLDecimal.
    ''' </summary>
    Public SLD_CRED As String = ""
    Public CRED_APR As String = ""
    Public CRED_RECEB As String = ""
    Public CRED_UTIL As String = ""
    Public SLD_CRED_FIM As String = ""
    ''' <summary>
    ''' Written only by AlterarRegistroR1200. IncluirRegistroR1200 leaves this column out and
    ''' neither Select reads it back, so after a select the field still holds whatever value it had
    ''' before.
    ''' </summary>
    Public VL_DEVOLUCAO As String = ""
    ''' <summary>
    ''' TIPO_UTIL and NR_DOC extend the R1200 key to a single R1210 row. The R1210 select matches on
    ''' TIPO_UTIL only, while the R1210 update and single-row delete match on both.
    ''' </summary>
    Public TIPO_UTIL As String = ""
    Public NR_DOC As String = ""
    Public VL_CRED_UTIL As String = ""
    ''' <summary>
    ''' Mapped to the CHV_DOC column. It is read by SelectRegistroR1210 and written only by
    ''' IncluirRegistroR1210, because AlterarRegistroR1210 changes nothing but VL_CRED_UTIL.
    ''' </summary>
    Public CHV_DOCe As String = ""
    ''' <summary>
    ''' MES and ANO are bound as strings. The grid methods ignore these fields and take their own
    ''' month and year arguments instead.
    ''' </summary>
    Public MES As String = ""
    Public ANO As String = ""

    ''' <summary>
    ''' _ConnectionStringSPED must not be Nothing, because Trim is called on it.
    ''' _ConnectionStringMYGASGER is only stored in a field.
    ''' </summary>
    Public Sub New(_ConnectionStringMYGASGER As String, _ConnectionStringCENTRALIZADOR As String, _ConnectionStringSPED As String, _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        ' ConnectionStringCENTRALIZADOR is the default and is replaced whenever the SPED string
        ' holds any non-blank character. For example, a SPED string made only of spaces trims to
        ' length 0, so DB keeps ConnectionStringCENTRALIZADOR.
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        If ConnectionStringSPED.Trim.Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        ' Binding the connection once here lets every method use cmd without setting it again, and
        ' dtAdapter reaches the same connection through SelectCommand.
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' Turns Nothing into an empty string, so every placeholder receives a string value even when a
    ''' public field was set to Nothing.
    ''' </summary>
    Private Sub AdicionaParametro(valor As String)
        ' OleDb binds parameters by position, not by name, so the order of calls must match the
        ' order of the ? marks in the statement; the "?" name here is only a label.
        cmd.Parameters.AddWithValue("?", If(valor, ""))
    End Sub


    ''' <summary>
    ''' Looks up one R1200 row by CaixaEntrada, ANO, MES and COD_AJ_APUR and copies its five amount
    ''' columns into the public fields. True means no exception occurred, not that a row was found.
    ''' </summary>
    Public Function SelectRegistroR1200() As Boolean
        ' The result starts as False, so every Exit Function in a Catch returns False. Only
        ' reaching the line after End Try sets True; the other functions follow the same pattern.
        SelectRegistroR1200 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' (nolock) is a SQL Server table hint, so the read takes no shared locks and can see
            ' uncommitted changes.
            SQL = "SELECT * FROM R1200 (nolock)"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and ANO=?"
            SQL &= " AND MES=?"
            SQL &= " AND COD_AJ_APUR=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' Bound in the same order as the four ? marks: CaixaEntrada, ANO, MES, COD_AJ_APUR.
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(COD_AJ_APUR)
            RS = cmd.ExecuteReader
            ' Only the first matching row is read. When none matches, the five fields keep their
            ' earlier values, so clear them before calling if a miss must show as empty.
            If RS.Read Then
                SLD_CRED = RS("SLD_CRED").ToString.Trim
                CRED_APR = RS("CRED_APR").ToString.Trim
                CRED_RECEB = RS("CRED_RECEB").ToString.Trim
                CRED_UTIL = RS("CRED_UTIL").ToString.Trim
                SLD_CRED_FIM = RS("SLD_CRED_FIM").ToString.Trim
            End If
            RS.Close()
        Catch ex As System.Data.OleDb.OleDbException
            ' The database error is shown to the user and swallowed. Exit Function still runs
            ' Finally, so DB is closed and the function returns False.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            ' Runs on success and on Exit Function from either Catch, closing DB only if it is
            ' still open.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        SelectRegistroR1200 = True
    End Function
    ''' <summary>
    ''' Looks up one R1210 row by the four R1200 key fields plus TIPO_UTIL, and copies NR_DOC,
    ''' VL_CRED_UTIL and the document key into fields. NR_DOC is an output here rather than a
    ''' filter, so when several rows share a TIPO_UTIL only the first one returned is read.
    ''' </summary>
    Public Function SelectRegistroR1210() As Boolean
        SelectRegistroR1210 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT * FROM R1210 (nolock)"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and ANO=?"
            SQL &= " AND MES=?"
            SQL &= " AND COD_AJ_APUR=?"
            SQL &= " AND TIPO_UTIL=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(COD_AJ_APUR)
            AdicionaParametro(TIPO_UTIL)
            RS = cmd.ExecuteReader
            ' As in SelectRegistroR1200, a miss leaves NR_DOC, VL_CRED_UTIL and CHV_DOCe
            ' unchanged, and the function still returns True.
            If RS.Read Then
                NR_DOC = RS("NR_DOC").ToString.Trim
                VL_CRED_UTIL = RS("VL_CRED_UTIL").ToString.Trim
                ' The column is named CHV_DOC while the field is CHV_DOCe.
                CHV_DOCe = RS("CHV_DOC").ToString.Trim
            End If
            RS.Close()
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        SelectRegistroR1210 = True
    End Function

    ''' <summary>
    ''' Inserts a new R1200 row from the public fields, after checking that no row exists with the
    ''' same four key values. A duplicate shows a message and returns False without writing
    ''' anything.
    ''' </summary>
    Public Function IncluirRegistroR1200() As Boolean
        IncluirRegistroR1200 = False
        Dim _SQL As String = ""
        Dim _Qtd As String = ""


        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' COUNT(*) always returns exactly one row, so ExecuteScalar yields a number even when
            ' nothing matches.
            SQL = "SELECT COUNT(*) FROM R1200 "
            SQL &= " WHERE CaixaEntrada = ?"
            SQL &= " AND Ano=?"
            SQL &= " AND Mes=?"
            SQL &= " AND COD_AJ_APUR=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(COD_AJ_APUR)
            ' Val reads the leading number of the text. For example, "0" gives 0 and the insert
            ' goes ahead, while "1" gives 1 and the function exits; Finally still closes DB on
            ' that exit.
            If Val(cmd.ExecuteScalar.ToString) > 0 Then
                MsgBox("Lançamento já existente!", MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
                Exit Function
            End If


            ' The first four values use ? marks, and the five amounts are spliced in as text from
            ' Funcoes.SQLDecimal. VL_DEVOLUCAO is not part of this insert.
            SQL = " insert	R1200 ("
            SQL &= " Ano,"
            SQL &= " Mes,"
            SQL &= " CaixaEntrada,"
            SQL &= " COD_AJ_APUR,"
            SQL &= " SLD_CRED,"
            SQL &= " CRED_APR,"
            SQL &= " CRED_RECEB,"
            SQL &= " CRED_UTIL,"
            SQL &= " SLD_CRED_FIM ) values ("

            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += Funcoes.SQLDecimal(SLD_CRED) & ","
            SQL += Funcoes.SQLDecimal(CRED_APR) & ","
            SQL += Funcoes.SQLDecimal(CRED_RECEB) & ","
            SQL += Funcoes.SQLDecimal(CRED_UTIL) & ","
            SQL += Funcoes.SQLDecimal(SLD_CRED_FIM) & ")"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' This order follows the INSERT column list (ANO, MES, CaixaEntrada, COD_AJ_APUR),
            ' which differs from the WHERE order used in the count above. If either list changes,
            ' keep the parameters aligned with it.
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(COD_AJ_APUR)
            ' The number of rows affected is not checked; reaching End Try without an exception is
            ' what sets True.
            cmd.ExecuteNonQuery()
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        IncluirRegistroR1200 = True
    End Function

    ''' <summary>
    ''' Inserts one R1210 row from the public fields. Unlike IncluirRegistroR1200, no count check
    ''' runs before writing.
    ''' </summary>
    Public Function IncluirRegistroR1210() As Boolean
        IncluirRegistroR1210 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " Insert R1210 ("
            SQL += " Ano,"
            SQL += " Mes,"
            SQL += " CaixaEntrada,"
            SQL += " COD_AJ_APUR,"
            SQL += " TIPO_UTIL,"
            SQL += " NR_DOC,"
            SQL += " VL_CRED_UTIL,"
            SQL += " CHV_DOC "
            SQL += " ) Values ("
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            ' VL_CRED_UTIL is spliced in as text, so the statement has seven ? marks for eight
            ' columns: six before the amount and one after it, for CHV_DOC.
            SQL += Funcoes.SQLDecimal(VL_CRED_UTIL) & ","
            SQL += "?)"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' Seven parameters fill the seven ? marks. The first six fill Ano through NR_DOC. The
            ' seventh, CHV_DOCe, lands on the ? after the spliced amount, because the amount is
            ' not a parameter.
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(COD_AJ_APUR)
            AdicionaParametro(TIPO_UTIL)
            AdicionaParametro(NR_DOC)
            AdicionaParametro(CHV_DOCe)
            cmd.ExecuteNonQuery()
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        IncluirRegistroR1210 = True

    End Function

    ''' <summary>
    ''' Rewrites the six amount columns of the R1200 row matching the four key fields, VL_DEVOLUCAO
    ''' included. This update never changes the key columns themselves.
    ''' </summary>
    Public Function AlterarRegistroR1200() As Boolean
        AlterarRegistroR1200 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " Update	R1200 "
            SQL &= " Set SLD_CRED		= " & Funcoes.SQLDecimal(SLD_CRED) & ","
            SQL &= " CRED_APR			= " & Funcoes.SQLDecimal(CRED_APR) & ","
            SQL &= " CRED_RECEB			= " & Funcoes.SQLDecimal(CRED_RECEB) & ","
            SQL &= " CRED_UTIL			= " & Funcoes.SQLDecimal(CRED_UTIL) & ","
            SQL &= " SLD_CRED_FIM		= " & Funcoes.SQLDecimal(SLD_CRED_FIM) & ","
            SQL &= " VL_DEVOLUCAO       = " & Funcoes.SQLDecimal(VL_DEVOLUCAO)
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and Ano = ?"
            SQL &= " and Mes = ?"
            SQL &= " and COD_AJ_APUR = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' Only the four WHERE marks are bound, in the order CaixaEntrada, Ano, Mes,
            ' COD_AJ_APUR; the SET values are spliced into the text above.
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(COD_AJ_APUR)
            ' The count of rows changed is ignored, so updating a key that matches no row still
            ' returns True.
            cmd.ExecuteNonQuery()
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        AlterarRegistroR1200 = True
    End Function

    ''' <summary>
    ''' Changes only VL_CRED_UTIL in the R1210 row matched by the four R1200 key fields plus
    ''' TIPO_UTIL and NR_DOC. CHV_DOC keeps the value it was inserted with.
    ''' </summary>
    Public Function AlterarRegistroR1210() As Boolean
        AlterarRegistroR1210 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = " Update	R1210 "
            SQL &= " Set VL_CRED_UTIL	= " & Funcoes.SQLDecimal(VL_CRED_UTIL)
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and Ano = ?"
            SQL &= " and Mes = ?"
            SQL &= " and COD_AJ_APUR = ?"
            SQL &= " and TIPO_UTIL = ?"
            SQL &= " and NR_DOC		= ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' Six parameters follow the WHERE order, ending with TIPO_UTIL then NR_DOC; the new
            ' amount is spliced in, not bound.
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(COD_AJ_APUR)
            AdicionaParametro(TIPO_UTIL)
            AdicionaParametro(NR_DOC)
            cmd.ExecuteNonQuery()
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        AlterarRegistroR1210 = True
    End Function

    ''' <summary>
    ''' Deletes the R1200 row for the four key fields, then every R1210 row under it, whatever their
    ''' TIPO_UTIL and NR_DOC.
    ''' </summary>
    Public Function ExcluirRegistroR1200() As Boolean
        ExcluirRegistroR1200 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "DELETE R1200"
            SQL &= " WHERE CaixaEntrada = ?"
            SQL &= " AND ANO=?"
            SQL &= " and MES=?"
            SQL &= " AND COD_AJ_APUR=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(COD_AJ_APUR)
            ' The count of rows affected is ignored here too, so the R1210 delete runs even when
            ' no R1200 row matched.
            cmd.ExecuteNonQuery()


            ' No transaction wraps the two deletes. If this second delete throws, the R1200 row
            ' removed above stays removed and the function returns False.
            SQL = "DELETE R1210"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " AND ANO=?"
            SQL &= " and MES=?"
            SQL &= " AND COD_AJ_APUR=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(COD_AJ_APUR)
            cmd.ExecuteNonQuery()
            ' Unlike the other functions, True is set inside the Try right after the second
            ' delete, so there is no assignment after End Try.
            ExcluirRegistroR1200 = True

        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Function
    ''' <summary>
    ''' Deletes a single R1210 row chosen by the four R1200 key fields plus NR_DOC and TIPO_UTIL.
    ''' Its parent R1200 row and its sibling rows stay in place.
    ''' </summary>
    Public Function ExcluirRegistroR1210() As Boolean
        ExcluirRegistroR1210 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "DELETE R1210"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " AND ANO=?"
            SQL &= " and MES=?"
            SQL &= " AND COD_AJ_APUR=?"
            SQL &= " AND NR_DOC=?"
            SQL &= " AND TIPO_UTIL = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(ANO)
            AdicionaParametro(MES)
            AdicionaParametro(COD_AJ_APUR)
            ' NR_DOC is added before TIPO_UTIL to follow this WHERE clause, which is the reverse
            ' of the order in AlterarRegistroR1210.
            AdicionaParametro(NR_DOC)
            AdicionaParametro(TIPO_UTIL)
            cmd.ExecuteNonQuery()
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ExcluirRegistroR1210 = True
    End Function

    ''' <summary>
    ''' Shows all R1200 rows for CaixaEntrada and the given month and year in dgv, using the _Mes
    ''' and _Ano arguments instead of the MES and ANO fields.
    ''' </summary>
    Public Sub PopulaGridR1200(ByRef dgv As DataGridView, _Mes As String, _Ano As String)
        Try
            ' Columns are cleared so the grid rebuilds them from the newly filled table. The
            ' R1210 grid uses its own DataSet, so the two grids do not share a table.
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT * FROM R1200 (nolock)"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and Ano = ?"
            SQL &= " and Mes = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            ' _Ano comes before _Mes to match the WHERE order, not the order of the sub's own
            ' arguments.
            AdicionaParametro(_Ano)
            AdicionaParametro(_Mes)
            ' The adapter reuses cmd with the parameters just added. Because DB is already open,
            ' Fill leaves it open, and Finally closes it.
            dtAdapter.SelectCommand = cmd
            ' Clear removes the rows but keeps the Tabela table, so Fill puts only the new rows
            ' into it instead of appending to the old ones.
            DataSet.Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            ' Binding after the fill lets the grid build its columns from the table as it now
            ' stands.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Shows the R1210 rows under one R1200 key in dgv. COD_AJ_APUR comes from the public field
    ''' while month and year come from the arguments, so set COD_AJ_APUR first.
    ''' </summary>
    Public Sub PopulaGridR1210(ByRef dgv As DataGridView, _Mes As String, _Ano As String)
        Try
            ' The grid is unbound before its columns and its DataSet are cleared, so it
            ' does not redraw from a table being emptied.
            dgv.DataSource = Nothing
            dgv.Columns.Clear()
            DataSetR1210.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT * FROM R1210 (nolock)"
            SQL &= " where CaixaEntrada = ?"
            SQL &= " and Ano = ?"
            SQL &= " and Mes = ?"
            SQL &= " and COD_AJ_APUR = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            AdicionaParametro(CaixaEntrada)
            AdicionaParametro(_Ano)
            AdicionaParametro(_Mes)
            ' The COD_AJ_APUR field is bound last, after the two arguments, to match the WHERE
            ' order.
            AdicionaParametro(COD_AJ_APUR)
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSetR1210, "Tabela")
            dgv.DataSource = DataSetR1210
            dgv.DataMember = "Tabela"
        Catch ex As System.Data.OleDb.OleDbException
            ' Unlike PopulaGridR1200, the Catch blocks have no Exit Sub, but the effect is the
            ' same: the message is shown and Finally closes DB.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills combo with a fixed list of adjustment codes and reads nothing from the database. Each
    ''' entry is one string of pipe-separated fields: an eight-character code starting with SP, a
    ''' description, and two more fields, the last of which is empty on many entries.
    ''' </summary>
    Public Sub CriaTabelaCodigosAjsuteR1200(ByRef combo As ComboBox)
        combo.Items.Clear()
        ' A single space is added first so the combo offers a blank choice at index 0, which
        ' places every code entry at index 1 or higher.
        combo.Items.Add(" ")
        ' Entries are added in blocks separated by blank lines. In the first blocks, the codes
        ' within a block share their first four characters; later blocks mix prefixes.
        combo.Items.Add("SP000202|Diferença de imposto apurada por contribuinte.|01012015|")
        combo.Items.Add("SP000206|Entrada de mercadoria com imposto a pagar ou utilização de serviços com imposto a pagar.|01012015|")
        combo.Items.Add("SP000207|Entrada de mercadoria, oriunda de outro Estado, destinada a uso, consumo ou integração no ativo imobilizado ou utilização de serviço iniciado fora do território paulista - Diferencial de alíquota.|01012015|")
        combo.Items.Add("SP000208|Complemento do imposto por contribuinte substituído - Complemento de Substituição Tributária.|01012015|")
        combo.Items.Add("SP000209|Ressarcimento de substituição tributária por Pedido de Liquidação de Débito Fiscal.|01012015|")
        combo.Items.Add("SP000210|Ressarcimento de substituição tributária por Nota Fiscal de Ressarcimento.|01012015|")
        combo.Items.Add("SP000211|Ressarcimento de substituição tributária por Pedido de Ressarcimento.|01012015|")
        combo.Items.Add("SP000212|Estabelecimento que receber de outro Estado, mercadoria abrangida pela substituição tributária, quando a responsabilidade pelo pagamento do imposto seja a ele atribuída - valor do imposto incidente sobre sua própria operação.|01012015|")
        combo.Items.Add("SP000213|Sujeito passivo por substituição que realizar operação fora do estabelecimento, sem destinatário certo, com mercadoria abrangida pela Substituição Tributária - ICMS próprio em remessa para venda fora do estabelecimento.|01012015|")
        combo.Items.Add("SP000214|Entrada de resíduo de materiais em estabelecimento industrial.|01012015|")
        combo.Items.Add("SP000215|Entrada de metais não-ferrosos  em estabelecimentos industriais. (Validade até a referência 08/2000).|01012015|")
        combo.Items.Add("SP000216|Remessa para venda fora do estabelecimento.|01012015|30092019")
        combo.Items.Add("SP000217|Diferença paga por empresa seguradora relativamente a peças adquiridas para emprego em conserto de veículo acidentado.|01012015|")
        combo.Items.Add("SP000218|Transferência de saldo credor  para estabelecimento centralizador.|01012015|")
        combo.Items.Add("SP000219|Recebimento de saldo devedor - estabelecimento centralizador.|01012015|")
        combo.Items.Add("SP000220|Devolução de crédito acumulado mediante autorização eletrônica.|01012015|")
        combo.Items.Add("SP000221|Apropriação de crédito acumulado mediante autorização eletrônica.|01012015|")
        combo.Items.Add("SP000222|Transferência de crédito acumulado – Protocolo ICM 12/84.|01012015|")
        combo.Items.Add("SP000223|Devolução de crédito recebido de Produtor Rural ou Cooperativa de Produtores Rurais mediante autorização eletrônica.|01012015|")
        combo.Items.Add("SP000224|Imposto devido na prestação de serviço de comunicação a usuário localizado neste Estado, na hipótese de inexistência de estabelecimento do prestador no território paulista.|01012015|")
        combo.Items.Add("SP000225|Transferência de Crédito Simples do ICMS, decorrente da entrada de bem destinado ao ativo permanente.|01012015|")
        combo.Items.Add("SP000226|Transferência de crédito do ICMS para cooperativa centralizadora de vendas.|01012015|")
        combo.Items.Add("SP000299|OUTRAS HIPÓTESES - PREENCHIDA PELO CONTRIBUINTE.|01012015|")

        combo.Items.Add("SP010301|Estorno de imposto creditado quando a mercadoria entrada no estabelecimento vier a perecer, deteriorar-se ou for objeto de roubo, furto ou extravio.|01012015|")
        combo.Items.Add("SP010302|Estorno de imposto creditado quando o serviço tomado ou a mercadoria adquirida for objeto de saída ou prestação de serviço não tributada.|01012015|")
        combo.Items.Add("SP010303|Estorno de imposto creditado quando a mercadoria adquirida for integrada ou consumida em processo de industrialização ou produção rural, quando a saída não for tributada ou estiver isenta do imposto.|01012015|")
        combo.Items.Add("SP010304|Estorno de imposto creditado quando a mercadoria adquirida for integrada ou consumida em processo de industrialização ou produção rural, quando a saída tiver base de cálculo reduzida.|01012015|")
        combo.Items.Add("SP010305|Estorno do valor do crédito deduzido na guia de recolhimento nas saídas de café cru, em coco ou em grão.|01012015|")
        combo.Items.Add("SP010306|Estorno do valor do crédito deduzido na guia de recolhimento nas saídas de gado em pé bovino e suíno.|01012015|")
        combo.Items.Add("SP010307|Ativo Permanente - transferência de crédito  remanescente.|01012015|")
        combo.Items.Add("SP010308|Saídas de produtos agrícolas - ICMS recolhido pelo armazém geral, por guia de recolhimentos especiais.|01012015|")
        combo.Items.Add("SP010309|Uso ou consumo da mercadoria ou serviço destinado à comercialização ou Industrialização.|01012015|")
        combo.Items.Add("SP010310|Estorno do imposto creditado na ocorrência 007.08.|01012015|")
        combo.Items.Add("SP010311|Estorno de imposto creditado nos termos do Artigo 5º da Portaria SRE 09/2022|01072023|")
        combo.Items.Add("SP010312|Estorno de imposto creditado nos termos do Artigo 5º da Portaria CAT 55/2017|01072023|")
        combo.Items.Add("SP010313|Estorno de imposto creditado nos termos do Artigo 5º da Portaria CAT 35/2017|01072023|")
        combo.Items.Add("SP010399|OUTRAS HIPÓTESES - PREENCHIDA PELO CONTRIBUINTE.|01012015|")

        combo.Items.Add("SP020708|Importação de bem ou mercadoria com direito a crédito de ICMS.|01012015|")
        combo.Items.Add("SP020709|Crédito outorgado sobre o imposto devido na prestação de serviço de transporte, exceto aéreo.|01012015|30062023")
        combo.Items.Add("SP020710|Imposto pago indevidamente, em virtude de erro de fato ocorrido na escrituração dos livros fiscais ou no preparo da guia de recolhimento.|01012015|")
        combo.Items.Add("SP020711|Imposto correspondente à diferença verificada entre a importância recolhida e a apurada decorrente do desenquadramento do regime de estimativa.|01012015|")
        combo.Items.Add("SP020712|Imposto pago indevidamente, objeto de pedido administrativo de restituição quando a decisão não tiver sido proferida no prazo de 45 dias, contados da data do respectivo pedido.|01012015|")
        combo.Items.Add("SP020713|Imposto pago indevidamente em razão de destaque a maior em documento fiscal, até o limite estabelecido pela Secretaria da Fazenda.|01012015|")
        combo.Items.Add("SP020714|Valor do imposto destacado na nota fiscal relativa à aquisição de bem, objeto de arrendamento mercantil  pela empresa arrendadora, por ocasião da entrada no estabelecimento.|01012015|")
        combo.Items.Add("SP020716|Imposto recolhido por guia de recolhimentos  especiais nas saídas de álcool carburante e  de produtos resultantes da industrialização do petróleo.|01012015|")
        combo.Items.Add("SP020717|Imposto recolhido pelo destinatário por guia de recolhimentos especiais, relativo a serviço tomado ou mercadoria entrada no estabelecimento.|01012015|")
        combo.Items.Add("SP020718|Entrada de mercadoria, oriunda de outro Estado, destinada a uso, consumo ou integração no ativo imobilizado, ou utilização de serviço iniciado noutro Estado - Diferencial de alíquota.|01012015|")
        combo.Items.Add("SP020719|Ressarcimento de substituição tributária, por estabelecimento de contribuinte substituído.|01012015|")
        combo.Items.Add("SP020720|Compensação de imposto pago na operação própria do substituto, por estabelecimento de contribuinte substituído, relativamente a operações com veículos.|01012015|")
        combo.Items.Add("SP020721|Crédito relativo à operação própria do Substituto  em operação interestadual promovida pelo  contribuinte substituído.|01012015|")
        combo.Items.Add("SP020722|Imposto recolhido mediante guia de recolhimentos especiais nas operações com café cru.|01012015|")
        combo.Items.Add("SP020723|Imposto recolhido por guia de recolhimentos especiais pelo abate de gado.|01012015|")
        combo.Items.Add("SP020724|Crédito outorgado – abate de bovinos e suínos.|01012015|30062023")
        combo.Items.Add("SP020725|Imposto recolhido mediante guia de recolhimentos especiais nas operações com gado em pé.|01012015|")
        combo.Items.Add("SP020726|Imposto relativo à entrada de gado em pé originário de outro Estado.|01012015|")
        combo.Items.Add("SP020727|Recolhimento em outros Estados nas operações de vendas fora do estabelecimento.|01012015|")
        combo.Items.Add("SP020728|Na desistência de ressarcimento por Nota Fiscal de Ressarcimento, Pedido de Ressarcimento ou Pedido de Liquidação de Débito Fiscal - Reincorporação do imposto.|01012015|")
        combo.Items.Add("SP020729|Transferência de saldo devedor para estabelecimento centralizador.|01012015|")
        combo.Items.Add("SP020730|Recebimento de saldo credor – estabelecimento centralizador.|01012015|")
        combo.Items.Add("SP020731|Crédito outorgado – abate de aves.|01012015|30062023")
        combo.Items.Add("SP020732|Crédito outorgado – outros produtos alimentícios.|01012015|30062023")
        combo.Items.Add("SP020733|Crédito outorgado – informática periférico.|01012015|30062023")
        combo.Items.Add("SP020734|Crédito outorgado – telefone celular.|01012015|30062023")
        combo.Items.Add("SP020735|Crédito outorgado – unidade de processamento.|01012015|30062023")
        combo.Items.Add("SP020736|Crédito outorgado –  informática outros.|01012015|30062023")
        combo.Items.Add("SP020737|Crédito outorgado - leite esterilizado UHT (longa vida).|01012015|30062023")
        combo.Items.Add("SP020738|Crédito outorgado – adesivo hidroxilado - garrafas PET.|01012015|30062023")
        combo.Items.Add("SP020739|Valor destinado ao Programa de Ação Cultural - PAC.|01012015|")
        combo.Items.Add("SP020740|Recebimento de crédito acumulado mediante autorização eletrônica.|01012015|")
        combo.Items.Add("SP020741|Reincorporação de crédito acumulado mediante autorização eletrônica.|01012015|")
        combo.Items.Add("SP020742|Valor destinado ao Programa de Incentivo ao Esporte - PIE.|01012015|")
        combo.Items.Add("SP020743|Recebimento de Crédito Acumulado – Protocolo ICM 12/84.|01012015|")
        combo.Items.Add("SP020744|Recebimento de crédito de estabelecimento de Produtor Rural ou de estabelecimento de Cooperativas de Produtores Rurais mediante autorização eletrônica.|01012015|")
        combo.Items.Add("SP020745|Incorporação de Crédito por estabelecimento de Cooperativas de Produtores Rurais mediante autorização eletrônica.|01012015|")
        combo.Items.Add("SP020746|Crédito oriundo de serviço de comunicação utilizado na prestação de serviço de mesma natureza a usuário localizado neste Estado, na hipótese de inexistência de estabelecimento do prestador no território paulista.|01012015|")
        combo.Items.Add("SP020747|Recebimento de Crédito Simples do ICMS, a que se refere o Decreto 56.133/2010.|01012015|")
        combo.Items.Add("SP020748|Recebimento de crédito do ICMS de estabelecimento fabricante de açúcar ou etanol.|01012015|")
        combo.Items.Add("SP020751|Crédito outorgado - Convênio ICMS 116/2022.|01082022|31122022")
        combo.Items.Add("SP020752|Crédito outorgado – ACETONA E BISFENOL|01072023|")
        combo.Items.Add("SP020753|Imposto recolhido por guia de recolhimentos especiais nas saídas por imposição de regime especial.|01032023|")
        combo.Items.Add("SP020799|OUTRAS HIPÓTESES - PREENCHIDA PELO CONTRIBUINTE.|01012015|")

        combo.Items.Add("SP030801|Devolução de mercadoria oriunda de outro Estado, destinada a uso, consumo ou integração no ativo imobilizado, ou de utilização de serviço iniciado em outro Estado.|01012015|")
        combo.Items.Add("SP030802|Regularização de documentos fiscais em virtude de diferença no preço, em operação ou prestação, ou na quantidade de mercadoria, quando a regularização se efetuar após o período de apuração.|01012015|")
        combo.Items.Add("SP030803|Lançamento do imposto, não efetuado em época própria, em virtude de erro de cálculo ou de classificação fiscal, ou outro, quando a regularização se efetuar após o período de apuração.|01012015|")
        combo.Items.Add("SP030804|Imposto relativo à operações realizadas pelo sujeito passivo por substituição fora do estabelecimento com mercadoria abrangida pela substituição tributária - Estorno do ICMS próprio no retorno - venda fora do estabelecimento.|01012015|")
        combo.Items.Add("SP030805|Operações com café cru: imposto a ser recolhido em período posterior.|01012015|")
        combo.Items.Add("SP030806|Imposto destacado em Nota Fiscal de remessa para venda fora do estabelecimento.|01012015|30092019")
        combo.Items.Add("SP030807|Estorno de débito decorrente de cancelamento de BP-e escriturado com débito do imposto.|01122018|")
        combo.Items.Add("SP030899|OUTRAS HIPÓTESES - PREENCHIDA PELO CONTRIBUINTE.|01012015|")

        combo.Items.Add("SP041499|Deduções – RPA – ST – RES.|01012015|")

        combo.Items.Add("SP100201|Imposto retido em remessa para venda fora do estabelecimento.|01012015|")
        combo.Items.Add("SP100202|ICMS retido nas vendas efetuadas a revendedores ambulantes para revenda no sistema porta-a-porta para consumidores finais.|01012015|")
        combo.Items.Add("SP100203|Outros débitos - Anexo VI-M - Convênio ICMS n° 199/2022|01052023|")
        combo.Items.Add("SP100299|OUTRAS HIPÓTESES - PREENCHIDA PELO CONTRIBUINTE.|01012015|")

        combo.Items.Add("SP110399|OUTRAS HIPÓTESES - PREENCHIDA PELO CONTRIBUINTE.|01012015|")


        combo.Items.Add("SP120701|Ressarcimento de imposto retido por nota fiscal|01012015|")
        combo.Items.Add("SP120702|Dedução de imposto retido – ressarcimento por depósito bancário.|01012015|")
        combo.Items.Add("SP120703|Ressarcimento relativo a operações interestaduais com combustíveis.|01012015|")
        combo.Items.Add("SP120704|Repasse a outras unidades federadas relativo a operações interestaduais com combustíveis.|01012015|")
        combo.Items.Add("SP120705|Outros créditos - Anexo VI-M - Convênio ICMS n° 199/2022|01052023|")
        combo.Items.Add("SP120753|Imposto recolhido por guia de recolhimentos especiais nas saídas por imposição de regime especial|01032023|")
        combo.Items.Add("SP120799|OUTRAS HIPÓTESES - PREENCHIDA PELO CONTRIBUINTE.|01012015|")

        combo.Items.Add("SP130801|Estorno de imposto retido no retorno – venda fora do estabelecimento.|01012015|")
        combo.Items.Add("SP130899|OUTRAS HIPÓTESES - PREENCHIDA PELO CONTRIBUINTE.|01012015|")

        combo.Items.Add("SP141499|Deduções – RPA – ST – RES.|01012015|")

        ' In this block, the codes end in 9999 and most have their fourth field filled. SP059999
        ' and SP159999 have it empty.
        combo.Items.Add("SP009999|Outros débitos para ajuste de apuração ICMS.|01012009|31032015")
        combo.Items.Add("SP109999|Outros débitos para ajuste de apuração ICMS ST.|01012009|31032015")
        combo.Items.Add("SP019999|Estorno de créditos para ajuste de apuração ICMS.|01012009|31032015")
        combo.Items.Add("SP119999|Estorno de créditos para ajuste de apuração ICMS ST.|01012009|31032015")
        combo.Items.Add("SP029999|Outros créditos para ajuste de apuração ICMS.|01012009|31032015")
        combo.Items.Add("SP129999|Outros créditos para ajuste de apuração ICMS ST.|01012009|31032015")
        combo.Items.Add("SP039999|Estorno de débitos para ajuste de apuração ICMS.|01012009|31032015")
        combo.Items.Add("SP139999|Estorno de débitos para ajuste de apuração ICMS ST.|01012009|31032015")
        combo.Items.Add("SP049999|Deduções do imposto apurado na apuração ICMS.|01012009|31032015")
        combo.Items.Add("SP149999|Deduções do imposto apurado na apuração ICMS ST.|01012009|31032015")
        combo.Items.Add("SP059999|Débito especial de ICMS .|01012009|")
        combo.Items.Add("SP159999|Débito especial de ICMS ST.|01012009|")
        combo.Items.Add("SP099999|Controle do ICMS extra-apuração .|01012013|31032015")

        combo.Items.Add("SP000287|Parcela do diferencial de alíquota decorrente de operações e prestações que destinem bens e serviços a não contribuinte do ICMS localizado em outra unidade federada, líquida das devoluções (EC 87/2015)|01012016|")
        ' SP209999 to SP259999 are added again further down with a different description and third
        ' field, so the combo holds two entries per code, and the code part alone does not
        ' identify one entry.
        combo.Items.Add("SP209999|Outros débitos para ajuste de apuração ICMS Difal/FCP|01012016|31122016")
        combo.Items.Add("SP219999|Estorno de créditos para ajuste de apuração ICMS Difal/FCP|01012016|31122016")
        combo.Items.Add("SP229999|Outros créditos para ajuste de apuração ICMS Difal/FCP|01012016|31122016")
        combo.Items.Add("SP239999|Estorno de débitos para ajuste de apuração ICMS Difal/FCP|01012016|31122016")
        combo.Items.Add("SP249999|Deduções do imposto apurado na apuração ICMS Difal/FCP|01012016|31122016")
        combo.Items.Add("SP259999|Débito especial de ICMS Difal/FCP|01012016|31122016")

        combo.Items.Add("SP020770|Transferência do ICMS próprio devido ao FECOEP para apuração específica.|01022016|")
        combo.Items.Add("SP120770|Transferência do ICMS ST devido ao FECOEP para apuração específica.|01022016|")


        combo.Items.Add("SP019319|Transferência do saldo apurado correspondente ao ressarcimento do imposto retido por substituição tributária, do registro de apuração de operações próprias do ICMS para o registro de controle de créditos fiscais do ICMS (1200).|01012017|31122018")
        combo.Items.Add("SP029719|Transferência do total de créditos de ressarcimento do imposto retido por substituição tributária a ser utilizado no período (campo 06 do Registro 1200) para o registro de apuração de operações próprias do ICMS.|01012017|31122018")
        combo.Items.Add("SP099719|Código de controle do saldo de créditos fiscais decorrentes do ressarcimento do imposto retido por substituição tributária, de uso exclusivo no Registro 1200.|01012017|31122018")

        combo.Items.Add("SP209999|Outros débitos para ajuste de apuração ICMS Difal.|01012017|")
        combo.Items.Add("SP219999|Estorno de créditos para ajuste de apuração ICMS Difal.|01012017|")
        combo.Items.Add("SP229999|Outros créditos para ajuste de apuração ICMS Difal.|01012017|")
        combo.Items.Add("SP239999|Estorno de débitos para ajuste de apuração ICMS Difal.|01012017|")
        combo.Items.Add("SP249999|Deduções do imposto apurado na apuração ICMS Difal.|01012017|")
        combo.Items.Add("SP259999|Débito especial de ICMS Difal.|01012017|")
        combo.Items.Add("SP309999|Outros débitos para ajuste de apuração ICMS FCP.|01012017|")
        combo.Items.Add("SP319999|Estorno de créditos para ajuste de apuração ICMS FCP.|01012017|")
        combo.Items.Add("SP329999|Outros créditos para ajuste de apuração ICMS FCP.|01012017|")
        combo.Items.Add("SP339999|Estorno de débitos para ajuste de apuração ICMS FCP.|01012017|")
        combo.Items.Add("SP349999|Deduções do imposto apurado na apuração ICMS FCP.|01012017|")
        combo.Items.Add("SP359999|Débito especial de ICMS FCP.|01012017|")

        combo.Items.Add("SP020749|Ressarcimento de Substituição Tributária - Compensação Escritural mediante autorização eletrônica.|01052018|")

        combo.Items.Add("SP020750|Crédito relativo ao estoque de mercadoria excluída do regime da substituição tributária.|01022020|")
        combo.Items.Add("SP000227|Débito relativo ao estoque de mercadoria incluída no regime da substituição tributária.|01022020|")
        combo.Items.Add("SP090001|Uso determinado por regime especial - Controle de créditos de ressarcimento de ST ou antecipação por determinação de regime especial|01072020|")
        combo.Items.Add("SP090002|Código de controle do saldo de créditos fiscais decorrentes do tratamento tributário diferenciado no diferimento de ICMS do B100, pela portaria SRE 109/22, de uso exclusivo no Registro 1200.|01102022|")
        combo.Items.Add("SP019001|Uso determinado por regime especial - Transferência do valor creditado a título de ressarcimento de ST ou antecipação, da apuração de operações próprias do ICMS para o controle de créditos fiscais do ICMS (registro 1200)|01072020|")
        combo.Items.Add("SP029001|Uso determinado por regime especial – Utilização de créditos de ressarcimento do imposto retido por substituição tributária, ou antecipado, na apuração do ICMS de operações próprias|01072020|")
        combo.Items.Add("SP129001|Uso determinado por regime especial – Utilização de créditos de ressarcimento do imposto retido por substituição tributária, ou antecipado, na apuração do ICMS ST|01072020|")
        combo.Items.Add("SP029002|Imposto recolhido por guia de recolhimentos especiais para entradas interestaduais (art. 426A) - parcela correspondente a ICMS sobre operação própria|01072020|")
        combo.Items.Add("SP129002|Imposto recolhido por guia de recolhimentos especiais para entradas interestaduais (art. 426A) - parcela correspondente a ICMS sobre operações subsequentes|01072020|")

    End Sub
    ''' <summary>
    ''' Fills combo with six entries whose codes are built by prefixing UF to a two-digit number.
    ''' For example, UF "SP" gives "SP01|...", and a Nothing UF gives "01|..." because &amp; treats
    ''' Nothing as an empty string.
    ''' </summary>
    Public Sub CriaTabelaTipoUtilR1210(ByRef combo As ComboBox, UF As String)
        combo.Items.Clear()
        ' As in CriaTabelaCodigosAjsuteR1200, a single space gives a blank first choice, followed
        ' by entries in the same code|description|field|field layout.
        combo.Items.Add(" ")
        combo.Items.Add(UF & "01|Compensação Escritural - conjuntamente com a apuração relativa às operações submetidas ao regime comum de tributação, mediante lançamento no livro Registro de Apuração do ICMS (inciso I do artigo 270 do RICMS/00)|01012017|")
        combo.Items.Add(UF & "02|Nota Fiscal de Ressarcimento - mercadoria recebida diretamente do estabelecimento do sujeito passivo por substituição, mediante emissão de documento fiscal, previamente visado pela repartição fiscal, indicando como destinatário o referido estabelecimento e como valor da operação aquele a ser ressarcido (art 270, II do RICMS/00)|01012017|")
        combo.Items.Add(UF & "03|Pedido de Ressarcimento - mediante requerimento à Secretaria da Fazenda (inciso III do artigo 270 do RICMS/00)|01012017|")
        combo.Items.Add(UF & "04|Liquidação de débito fiscal do estabelecimento ou de outro do mesmo titular (§ 2º do artigo 270 do RICMS/00)|01012017|")
        combo.Items.Add(UF & "05|Compensação de ICMS antecipado, devido pela própria operação de saída, nos termos do § 5°, alínea 1, do art. 426-A.|01072020|")
        combo.Items.Add(UF & "06|Compensação de ICMS antecipado, devido pelas operações subsequentes, nos termos do § 5°, alínea 2, do art. 426-A.|01072020|")


    End Sub
End Class
