Imports System.Data.SqlClient
Imports RaldaTor.TORROREXBanco

''' <summary>
''' Holds one adjustment record in its public fields and runs select, insert, update and delete for
''' it against table M215 or M615. All methods share one OleDb connection and command, and each
''' builds its SQL by concatenating those fields with the period and CaixaEntradaMatriz/CaixaEntrada
''' values given to the constructor. The Boolean functions return True when the statement ran, or
''' the default False after showing a message box for a caught exception.
''' </summary>
Public Class M215M615

    ''' <summary>
    ''' Supplies aspas and SQLDecimal, which every text and decimal field passes through before
    ''' going into the SQL text; ANO and MES skip it everywhere except the grid queries.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by every method; each opens it only when closed and closes it again on the normal
    ''' path.
    ''' </summary>
    Private DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Bound to DB once in the constructor and reused for every statement; NaoUtilizarM215M615 is
    ''' the only place that attaches a transaction to it.
    ''' </summary>
    Private cmd As New OleDb.OleDbCommand
    Private objTran As OleDb.OleDbTransaction
    Private DataSet As New DataSet
    Private dtAdapter As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Shared reader; the select methods close it before returning so the shared command can run
    ''' its next statement.
    ''' </summary>
    Private RS As OleDb.OleDbDataReader
    ''' <summary>
    ''' Overwritten from the start by each method; it holds only the statement currently being
    ''' built.
    ''' </summary>
    Private SQL As String
    ''' <summary>
    ''' Always part of the WHERE clause. CaixaEntrada is added only when it is not blank after Trim,
    ''' so a blank CaixaEntrada matches every CaixaEntrada under the same CaixaEntradaMatriz.
    ''' </summary>
    Private CaixaEntradaMatriz As String = ""
    Private CaixaEntrada As String = ""
    ''' <summary>
    ''' Put into most statements without aspas, so it must be numeric text; a blank value leaves
    ''' "AND MES=" and the database rejects the statement.
    ''' </summary>
    Private MES As String = ""
    Private ANO As String = ""
    ''' <summary>
    ''' Public record buffer used by both the M215 and the M615 methods. COD_CONT, COD_AJ_BC and
    ''' NUM_DOC form the key in every WHERE clause except the grid and delete-all cases, so the
    ''' caller sets them before calling.
    ''' </summary>
    Public COD_CONT As String = ""
    Public COD_CTA As String = ""
    Public COD_AJ_BC As String = ""
    Public IND_AJ_BC As String = ""
    ''' <summary>
    ''' Kept as text; only the insert and update statements convert it, through SQLDecimal.
    ''' </summary>
    Public VL_AJ_BC As String = ""
    Public NUM_DOC As String = ""
    Public DESCR_AJ_BC As String = ""
    ''' <summary>
    ''' Must be text that CDate accepts under the current culture. The writes reformat it as
    ''' yyyy/MM/dd, and an empty or unreadable value throws before the statement runs, so Incluir
    ''' and Alterar return False.
    ''' </summary>
    Public DT_REF As String = ""
    Public INFO_COMPL As String = ""
    Public CST As String = ""

    ''' <summary>
    ''' Only stores the connection string and the filter values; no connection is opened and nothing
    ''' is checked until a method runs.
    ''' </summary>
    Public Sub New(ByVal _Ano As String, ByVal _Mes As String, ByVal _CaixaEntradaMatriz As String, ByVal _CaixaEntrada As String)
        DB.ConnectionString = ConnectionStringDB
        cmd.Connection = DB

        ANO = _Ano
        MES = _Mes
        CaixaEntradaMatriz = _CaixaEntradaMatriz
        CaixaEntrada = _CaixaEntrada
    End Sub

    Public Function SelectRegistroM215() As Boolean
        Try
            ' Opens only when closed, so a connection still open from an earlier call is reused
            ' instead of failing on a second Open.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The SQL Server nolock hint reads without shared locks, so the row returned may
            ' include uncommitted changes.
            SQL = "SELECT * FROM M215 (nolock)"
            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)

            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If

            ' Appended raw, so ANO and MES must be digits; text would be read as a column name and
            ' raise an OleDbException.
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
            SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)

            cmd.CommandText = SQL
            ' Only the first row is read; when CaixaEntrada is blank and several CaixaEntrada
            ' values match, the rest are ignored.
            RS = cmd.ExecuteReader()
            ' When no row matches, the fields keep what the caller set and the function still
            ' returns True, so True does not mean a row was found.
            If RS.Read() Then
                COD_CONT = RS("COD_CONT").ToString.Trim
                COD_CTA = RS("COD_CTA").ToString.Trim
                COD_AJ_BC = RS("COD_AJ_BC").ToString.Trim
                IND_AJ_BC = RS("IND_AJ_BC").ToString.Trim
                VL_AJ_BC = RS("VL_AJ_BC").ToString.Trim
                NUM_DOC = RS("NUM_DOC").ToString.Trim
                DESCR_AJ_BC = RS("DESCR_AJ_BC").ToString.Trim
                DT_REF = RS("DT_REF").ToString.Trim
                ' Overwrites the private period with the stored one, so later calls on this
                ' instance filter by the row's MES and ANO.
                MES = RS("MES").ToString.Trim
                ANO = RS("ANO").ToString.Trim
                INFO_COMPL = RS("INFO_COMPL").ToString.Trim
                CST = RS("CST").ToString.Trim
            End If
            RS.Close()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            ' Exit Function leaves with the default False; the Finally block below still runs.
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            ' Runs on every path, so the reader and connection are closed even after an error and
            ' the shared command is free for the next call.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then
                RS.Close()
            End If
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function

    Public Function IncluirRegistroM215() As Boolean
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' VERIFICA SE NÃO EXISTE AJUSTE COM MESMO COD_CONT/ COD_AJ_BC
            SQL = " SELECT count(*) from M215"
            ' Despite the comment above, the count also matches NUM_DOC and DESCR_AJ_BC, and
            ' counts only rows marked 'X'.
            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)

            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If

            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
            SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND DESCR_AJ_BC = " + Funcoes.aspas(DESCR_AJ_BC)
            ' isnull treats NULL as '', so only a matching row explicitly marked 'X' blocks the
            ' insert; matching unmarked rows do not stop a new row being added.
            SQL &= " AND isnull(NaoUtilizado, '') = 'X'"

            cmd.CommandText = SQL
            ' ExecuteScalar returns an Object compared late-bound to 0. When a marked row exists
            ' nothing is written and the function still returns True. Because the Excluir methods
            ' never delete 'X' rows, a marked row both survives deletion and blocks re-insertion
            ' of the same key and description.
            If cmd.ExecuteScalar() = 0 Then
                SQL = "INSERT INTO M215("
                SQL &= "CaixaEntradaMatriz,"
                SQL &= "CaixaEntrada,"
                SQL &= "ANO,"
                SQL &= "MES,"
                SQL &= "COD_CONT,"
                SQL &= "COD_AJ_BC,"
                SQL &= "IND_AJ_BC,"
                SQL &= "VL_AJ_BC,"
                SQL &= "NUM_DOC,"
                SQL &= "DESCR_AJ_BC,"
                SQL &= "INFO_COMPL,"
                SQL &= "COD_CTA,"
                SQL &= "DT_REF,"
                SQL &= "CST"
                SQL &= ") VALUES ("
                SQL &= Funcoes.aspas(CaixaEntradaMatriz) & ","
                ' Written even when blank, whereas the WHERE clauses drop the CaixaEntrada filter
                ' in that case.
                SQL &= Funcoes.aspas(CaixaEntrada) & ","
                SQL &= ANO & ","
                SQL &= MES & ","
                SQL &= Funcoes.aspas(COD_CONT) & ","
                SQL &= Funcoes.aspas(COD_AJ_BC) & ","
                SQL &= Funcoes.aspas(IND_AJ_BC) & ","
                SQL &= Funcoes.SQLDecimal(VL_AJ_BC) & ","
                SQL &= Funcoes.aspas(NUM_DOC) & ","
                SQL &= Funcoes.aspas(DESCR_AJ_BC) & ","
                SQL &= Funcoes.aspas(INFO_COMPL) & ","
                SQL &= Funcoes.aspas(COD_CTA) & ","
                ' CDate then Format turns DT_REF into yyyy/MM/dd text. A parse failure throws
                ' here, before ExecuteNonQuery, and ends in the general Exception branch.
                SQL &= Funcoes.aspas(Format(CDate(DT_REF), "yyyy/MM/dd")) & ","
                SQL &= Funcoes.aspas(CST)
                SQL &= ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        End Try
        Return True
    End Function

    Public Function AlterarRegistroM215() As Boolean
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "UPDATE M215"
            SQL &= " SET"
            ' SET and WHERE read the same COD_CONT, COD_AJ_BC and NUM_DOC fields, so the matched
            ' row keeps its key and only the other columns change.
            SQL &= " COD_CONT=" & Funcoes.aspas(COD_CONT) & ","
            SQL &= " COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC) & ","
            SQL &= " IND_AJ_BC=" & Funcoes.aspas(IND_AJ_BC) & ","
            SQL &= " VL_AJ_BC=" & Funcoes.SQLDecimal(VL_AJ_BC) & ","
            SQL &= " NUM_DOC=" & Funcoes.aspas(NUM_DOC) & ","
            SQL &= " DESCR_AJ_BC=" & Funcoes.aspas(DESCR_AJ_BC) & ","
            SQL &= " COD_CTA=" & Funcoes.aspas(COD_CTA) & ","
            SQL &= " INFO_COMPL=" & Funcoes.aspas(INFO_COMPL) & ","
            SQL &= " DT_REF=" & Funcoes.aspas(Format(CDate(DT_REF), "yyyy/MM/dd")) & ","
            SQL &= " CST=" + Funcoes.aspas(CST)
            ' With a blank CaixaEntrada, every row under the CaixaEntradaMatriz with this period
            ' and key is updated at once.
            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
            SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)

            cmd.CommandText = SQL
            ' The affected-row count is not checked, so a key that matches nothing still returns
            ' True.
            cmd.ExecuteNonQuery()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Se Empresa não utiliza Código automático, Variável ExcluirTodoCodigoAjustePeloAutomatico deve ficar em FALSE.    
    ''' </summary>
    ''' <param name="ExcluirTodoCodigoAjustePeloAutomatico">
    ''' TRUE: Exclui TODOS os ajustes provenientes do automátio
    ''' FALSE: Exclui apenas um ajste oriundo do automático
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExcluirRegistroM215(ByVal ExcluirTodoCodigoAjustePeloAutomatico As Boolean) As Boolean
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' T-SQL accepts DELETE without FROM.
            SQL = "DELETE M215"

            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            ' False deletes the rows matching the key. True ignores the key and deletes every row
            ' in the period with the same DESCR_AJ_BC. Example: three rows in the period share
            ' DESCR_AJ_BC with different COD_AJ_BC and one is marked 'X'. True removes the two
            ' unmarked rows; False removes only the row whose key matches, if it is unmarked.
            If Not ExcluirTodoCodigoAjustePeloAutomatico Then
                SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
                SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
                SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            Else
                SQL &= " AND DESCR_AJ_BC = " + Funcoes.aspas(DESCR_AJ_BC)
            End If

            ' Applies in both modes: rows marked 'X' are always kept, and NULL counts as unmarked
            ' through isnull.
            SQL &= " AND isnull(NaoUtilizado, '') <> 'X'"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        End Try
        Return True
    End Function

    Public Sub PopulaGridM215(ByRef dgv As DataGridView)
        Try
            ' Removes the columns generated by the previous binding so they are rebuilt from the
            ' new result.
            dgv.Columns.Clear()

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' The isnull alias makes the column '' instead of DBNull, so the comparison with "X"
            ' in the loop below always sees a string.
            SQL = "SELECT COD_CONT, COD_AJ_BC, NUM_DOC, VL_AJ_BC, DT_REF, COD_CTA, NaoUtilizado = isnull(NaoUtilizado, ''),CST"
            SQL &= " FROM M215 (nolock)"
            SQL &= " WHERE CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            ' Unlike the other statements, ANO and MES go through aspas here.
            SQL &= " AND ANO = " & Funcoes.aspas(ANO)
            SQL &= " AND MES = " & Funcoes.aspas(MES)

            cmd.CommandText = SQL
            ' A fresh DataSet keeps rows from a previous fill from accumulating in "Tabela".
            DataSet = New DataSet
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "Tabela")
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            ' The DataSet is disconnected, so binding after the connection is closed still shows
            ' all rows.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
            ' Runs after binding so the grid rows exist. Each row whose NaoUtilizado is "X" has
            ' every cell painted red; for example, 5 rows with 2 marked and 8 columns recolour 16
            ' cells.
            For dg As Int32 = 0 To dgv.Rows.Count - 1
                If dgv.Rows(dg).Cells("NaoUtilizado").Value = "X" Then
                    For dg2 As Int32 = 0 To dgv.ColumnCount - 1
                        dgv.Item(dg2, dg).Style.ForeColor = Color.Red
                    Next
                End If
            Next

        Catch ex As OleDb.OleDbException
            ' Errors are only shown; the grid may be left with its columns cleared.
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub
    ' #################################################################################################
    ' ------------------------------- FUNÇÕES PARA TABELA M615 --------------------------------------
    ' #################################################################################################


    Public Function SelectRegistroM615() As Boolean
        ' Same flow as SelectRegistroM215, against M615: the first matching row fills the fields,
        ' and True is returned even when no row is found.
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT * FROM M615 (nolock)"
            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
            SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader()
            If RS.Read() Then
                COD_CTA = RS("COD_CTA").ToString.Trim
                COD_CONT = RS("COD_CONT").ToString.Trim
                COD_AJ_BC = RS("COD_AJ_BC").ToString.Trim
                IND_AJ_BC = RS("IND_AJ_BC").ToString.Trim
                VL_AJ_BC = RS("VL_AJ_BC").ToString.Trim
                NUM_DOC = RS("NUM_DOC").ToString.Trim
                DESCR_AJ_BC = RS("DESCR_AJ_BC").ToString.Trim
                DT_REF = RS("DT_REF").ToString.Trim
                ' Replaces the period with the stored row's values, as in the M215 select.
                MES = RS("MES").ToString.Trim
                ANO = RS("ANO").ToString.Trim
                INFO_COMPL = RS("INFO_COMPL").ToString.Trim
                CST = RS("CST").ToString.Trim
            End If
            RS.Close()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            ' Closes the reader and connection on every path, so the shared command is usable
            ' afterwards.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then
                RS.Close()
            End If
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function

    Public Function IncluirRegistroM615() As Boolean
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' VERIFICA SE NÃO EXISTE AJUSTE COM MESMO COD_CONT/ COD_AJ_BC
            SQL = " SELECT count(*) from M615"
            ' Same check as the M215 insert: only a row marked 'X' with the same key and
            ' DESCR_AJ_BC stops the insert.
            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
            SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            SQL &= " AND DESCR_AJ_BC = " + Funcoes.aspas(DESCR_AJ_BC)
            SQL &= " AND isnull(NaoUtilizado, '') = 'X'"

            cmd.CommandText = SQL

            ' A nonzero count skips the INSERT, and the function still returns True.
            If cmd.ExecuteScalar() = 0 Then
                SQL = "INSERT INTO M615("
                SQL &= "CaixaEntradaMatriz,"
                SQL &= "CaixaEntrada,"
                SQL &= "ANO,"
                SQL &= "MES,"
                SQL &= "COD_CONT,"
                ' Column order differs from the M215 insert; the VALUES list below follows this
                ' order, with COD_CTA second after COD_CONT.
                SQL &= "COD_CTA,"
                SQL &= "COD_AJ_BC,"
                SQL &= "IND_AJ_BC,"
                SQL &= "VL_AJ_BC,"
                SQL &= "NUM_DOC,"
                SQL &= "DESCR_AJ_BC,"
                SQL &= "INFO_COMPL,"
                SQL &= "DT_REF,"
                SQL &= "CST"
                SQL &= ") VALUES ("
                SQL &= Funcoes.aspas(CaixaEntradaMatriz) & ","
                SQL &= Funcoes.aspas(CaixaEntrada) & ","
                SQL &= ANO & ","
                SQL &= MES & ","
                SQL &= Funcoes.aspas(COD_CONT) & ","
                SQL &= Funcoes.aspas(COD_CTA) & ","
                SQL &= Funcoes.aspas(COD_AJ_BC) & ","
                SQL &= Funcoes.aspas(IND_AJ_BC) & ","
                SQL &= Funcoes.SQLDecimal(VL_AJ_BC) & ","
                SQL &= Funcoes.aspas(NUM_DOC) & ","
                SQL &= Funcoes.aspas(DESCR_AJ_BC) & ","
                SQL &= Funcoes.aspas(INFO_COMPL) & ","
                ' An empty or unreadable DT_REF throws here, and the function returns False with
                ' nothing written.
                SQL &= Funcoes.aspas(Format(CDate(DT_REF), "yyyy/MM/dd")) & ","
                SQL &= Funcoes.aspas(CST)
                SQL &= ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        End Try
        Return True
    End Function

    Public Function AlterarRegistroM615() As Boolean
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "UPDATE M615"
            SQL &= " SET"
            ' As in the M215 update, the key columns are set to the same values they are matched
            ' on, so only the non-key columns actually change.
            SQL &= " COD_CONT=" & Funcoes.aspas(COD_CONT) & ","
            SQL &= " COD_CTA=" & Funcoes.aspas(COD_CTA) & ","
            SQL &= " COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC) & ","
            SQL &= " IND_AJ_BC=" & Funcoes.aspas(IND_AJ_BC) & ","
            SQL &= " VL_AJ_BC=" & Funcoes.SQLDecimal(VL_AJ_BC) & ","
            SQL &= " NUM_DOC=" & Funcoes.aspas(NUM_DOC) & ","
            SQL &= " DESCR_AJ_BC=" & Funcoes.aspas(DESCR_AJ_BC) & ","
            SQL &= " INFO_COMPL=" & Funcoes.aspas(INFO_COMPL) & ","
            SQL &= " DT_REF=" & Funcoes.aspas(Format(CDate(DT_REF), "yyyy/MM/dd")) & ","
            SQL &= " CST=" + Funcoes.aspas(CST)
            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
            SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)

            cmd.CommandText = SQL
            ' Rows affected are not checked; True only means the statement ran.
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Same two modes as ExcluirRegistroM215: True deletes by DESCR_AJ_BC across the period, False
    ''' deletes by key, and rows marked 'X' are kept in both.
    ''' </summary>
    Public Function ExcluirRegistroM615(ByVal ExcluirTodoCodigoAjustePeloAutomatico As Boolean) As Boolean
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "DELETE M615"

            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            If Not ExcluirTodoCodigoAjustePeloAutomatico Then
                SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
                SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
                SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
            Else
                SQL &= " AND DESCR_AJ_BC = " + Funcoes.aspas(DESCR_AJ_BC)
            End If

            ' NULL is read as '' and deleted; only the 'X' mark protects a row.
            SQL &= " AND isnull(NaoUtilizado, '') <> 'X'"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        End Try
        Return True
    End Function

    Public Sub PopulaGridM615(ByRef dgv As DataGridView)
        Try
            ' Clears the previous columns so they are regenerated from the new DataSet.
            dgv.Columns.Clear()

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            ' isnull gives '' instead of DBNull, so the "X" test below compares strings.
            SQL = "SELECT COD_CONT, COD_AJ_BC, NUM_DOC, VL_AJ_BC, DT_REF,COD_CTA, NaoUtilizado = isnull(NaoUtilizado, ''),CST"
            SQL &= " FROM M615 (nolock)"
            SQL &= " WHERE CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO = " & Funcoes.aspas(ANO)
            SQL &= " AND MES = " & Funcoes.aspas(MES)

            cmd.CommandText = SQL
            DataSet = New DataSet
            dtAdapter.SelectCommand = cmd
            ' Fill runs on the already-open shared connection, using cmd as its select command.
            dtAdapter.Fill(DataSet, "Tabela")
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
            ' Paints every cell red in rows marked "X", the same marking shown for M215.
            For dg As Int32 = 0 To dgv.Rows.Count - 1
                If dgv.Rows(dg).Cells("NaoUtilizado").Value = "X" Then
                    For dg2 As Int32 = 0 To dgv.ColumnCount - 1
                        dgv.Item(dg2, dg).Style.ForeColor = Color.Red
                    Next
                End If
            Next

        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub


    ''' <summary>
    ''' Sets NaoUtilizado to the given value in both M215 and M615 for the rows matching the current
    ''' key, inside one transaction. 'X' makes those rows show red in the grids, survive the Excluir
    ''' methods and count in the Incluir checks; any other value removes all three effects.
    ''' </summary>
    Public Sub NaoUtilizarM215M615(ByVal NaoUtilizado As String)
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' BeginTransaction needs an open connection, hence the open above. The shared command
            ' must carry the transaction because OleDb refuses commands on a connection with a
            ' pending transaction unless they are enlisted in it.
            objTran = DB.BeginTransaction()
            cmd.Transaction = objTran

            SQL = " UPDATE M215"
            SQL &= " SET NaoUtilizado = " & Funcoes.aspas(NaoUtilizado)
            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
            SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)

            cmd.CommandText = SQL
            ' A key present in only one table still lets the second update run and the commit
            ' happen.
            cmd.ExecuteNonQuery()

            SQL = " UPDATE M615"
            SQL &= " SET NaoUtilizado = " & Funcoes.aspas(NaoUtilizado)
            SQL &= " WHERE CaixaEntradaMatriz = " + Funcoes.aspas(CaixaEntradaMatriz)
            If Not CaixaEntrada.Trim.Length = 0 Then
                SQL &= " AND CaixaEntrada= " + Funcoes.aspas(CaixaEntrada)
            End If
            SQL &= " AND ANO=" & ANO
            SQL &= " AND MES=" & MES
            SQL &= " AND COD_CONT=" & Funcoes.aspas(COD_CONT)
            SQL &= " AND COD_AJ_BC=" & Funcoes.aspas(COD_AJ_BC)
            SQL &= " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ' Reached only when both updates succeeded, so both tables change together.
            objTran.Commit()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As OleDb.OleDbException
            ' No explicit Rollback is called. Closing the connection in Finally rolls back the
            ' pending transaction, so a failure in the second update also undoes the first.
            MsgBox("Erro No Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Detaches the finished transaction from the shared command so later methods on this
            ' instance run outside it.
            cmd.Transaction = Nothing
            objTran = Nothing
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return
    End Sub

End Class
