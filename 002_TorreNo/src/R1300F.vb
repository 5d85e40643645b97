' Keeps one row of the table named in Tabela in public fields and moves it to and from the
' database through OleDb. A caller sets Tabela and the key fields, then calls SelectRegistro to
' load the rest. Alternatively it sets the value fields and calls IncluirRegistro, AlterarRegistro
' or ExcluirRegistro. PopulaGrid lists every row for the same Ano, Mes and CaixaEntrada. All
' methods share one connection and one command, opening the connection on entry and closing it in
' Finally; errors are shown in a message box and reported as a False return instead of being
' rethrown.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class R1300F

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Dim DB As New OleDbConnection
    ''' <summary>
    ''' Shared by every method. Each method clears Parameters first because OleDb binds '?'
    ''' placeholders by position, not by the '@' names, so leftover parameters from an earlier call
    ''' would shift every value.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As System.Data.OleDb.OleDbTransaction
    ''' <summary>
    ''' Reused across PopulaGrid calls; its 'Tabela' table stays bound to the grid between calls.
    ''' </summary>
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""

    ''' <summary>
    ''' Ind_Nat_Ret, Pr_Rec_ret, Ano, Mes and CaixaEntrada together form the WHERE key for select,
    ''' update and delete; the Vl_ fields and Sld_ret are the values written by insert and update.
    ''' </summary>
    Public Ind_Nat_Ret As String = ""
    Public Pr_Rec_ret As String = ""
    Public Vl_Ret_Apu As Decimal = 0
    Public Vl_Ret_Ded As Decimal = 0
    Public Vl_Ret_Per As Decimal = 0
    Public Vl_Ret_Dcomp As Decimal = 0
    Public Sld_ret As Decimal = 0
    Public Ano As Integer = 0
    Public Mes As Integer = 0
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' Written as-is by IncluirRegistro; PopulaGrid shows 'M' as Manual and every other value as
    ''' Calculado.
    ''' </summary>
    Public Origem As String = "M"
    ''' <summary>
    ''' Spliced into the SQL text, since a table name cannot be a '?' parameter; it must be set
    ''' before any method runs or the statement names no table.
    ''' </summary>
    Public Tabela As String = ""

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String)

        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER

        ' The SPED string wins whenever it has non-blank text; otherwise the CENTRALIZADOR string
        ' is used. The MYGASGER string is only stored.
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        If ConnectionStringSPED.Trim.Length > 0 Then
            DB.ConnectionString = ConnectionStringSPED
        End If
        cmd.Connection = DB

    End Sub

    ''' <summary>
    ''' Loads the row matching the five key fields into the public fields, replacing the keys with
    ''' their trimmed stored values. Returns True only when a row was found and read; otherwise a
    ''' message box is shown and the function returns its default False.
    ''' </summary>
    Public Function SelectRegistro() As Boolean
        Dim RetorValue As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Parameters.Clear()
            SQL = "select Ano, "
            SQL &= " Mes, "
            SQL &= " CaixaEntrada, "
            SQL &= " CaixaEntradaMatriz, "
            ' Periodo is selected but not copied into any field here.
            SQL &= " Periodo = convert(varchar(2), Mes) + '/' + convert(char(4), Ano), "
            SQL &= " IND_NAT_RET, "
            ' Reads PR_REC_RET as stored, so the value loaded into Pr_Rec_ret matches the key
            ' columns used by the other methods.
            SQL &= " PR_REC_RET, "
            SQL &= " VL_RET_APU,"
            SQL &= " Vl_Ret_Ded,"
            SQL &= " VL_RET_PER,"
            SQL &= " Vl_Ret_Dcomp,"
            SQL &= " SLD_RET, "
            SQL &= " Origem "
            SQL &= " FROM " & Tabela & " (nolock)"
            SQL &= " where Ind_Nat_Ret = ?"
            cmd.Parameters.AddWithValue("@Ind_Nat_Ret", Ind_Nat_Ret)
            SQL &= " AND Pr_Rec_ret = ?"
            cmd.Parameters.AddWithValue("@Pr_Rec_ret", Pr_Rec_ret)
            SQL &= " AND Ano = ?"
            ' Ano and Mes are sent as text via CStr, e.g. Mes 7 becomes '7'.
            cmd.Parameters.AddWithValue("@Ano", CStr(Ano))
            SQL &= " AND Mes = ?"
            cmd.Parameters.AddWithValue("@Mes", CStr(Mes))
            SQL &= " AND CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' A missing row raises an exception that the generic Catch turns into a message and a
            ' False result, so a caller cannot tell it from a database error except by the message
            ' text.
            If Not RS.Read Then
                Throw New System.Exception("Registro Não Mais Localizado Na Base de Dados")
            Else
                Ind_Nat_Ret = RS("Ind_Nat_Ret").ToString.Trim
                Pr_Rec_ret = RS("Pr_Rec_ret").ToString.Trim
                ' A NULL in any of these columns cannot be assigned to a Decimal, which also ends
                ' in the generic Catch with False.
                Vl_Ret_Apu = RS("Vl_Ret_Apu")
                Vl_Ret_Ded = RS("Vl_Ret_Ded")
                Vl_Ret_Per = RS("Vl_Ret_Per")
                Vl_Ret_Dcomp = RS("Vl_Ret_Dcomp")
                Sld_ret = RS("Sld_ret")
                ' The trimmed text is turned back into an Integer by implicit conversion.
                Ano = RS("Ano").ToString.Trim
                Mes = RS("Mes").ToString.Trim
                CaixaEntrada = RS("CaixaEntrada").ToString.Trim
                Origem = RS("Origem").ToString.Trim
            End If
            RS.Close()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch exc As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Function still runs Finally and returns the function's default False, because
            ' RetorValue is only set to True after End Try.
            Exit Function
        Catch exc As Exception
            MsgBox("Mensagem: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            ' Closes the reader when an exception skipped the Close inside Try.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then
                RS.Close()
            End If
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        RetorValue = True
        Return RetorValue
    End Function

    ''' <summary>
    ''' Inserts a new row from every public field. Returns True when the insert ran; any database
    ''' error shows its message and returns False.
    ''' </summary>
    Public Function IncluirRegistro() As Boolean
        Dim RetorValue As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Parameters.Clear()
            SQL = "insert into " & Tabela & " ( "
            SQL &= "Ind_Nat_Ret,"
            SQL &= "Pr_Rec_ret,"
            SQL &= "Vl_Ret_Apu,"
            SQL &= "Vl_Ret_Ded,"
            SQL &= "Vl_Ret_Per,"
            SQL &= "Vl_Ret_Dcomp, "
            SQL &= "Sld_ret,"
            SQL &= "Ano,"
            SQL &= "Mes,"
            SQL &= "CaixaEntrada,"
            SQL &= "CaixaEntradaMatriz,"
            SQL &= "Origem"
            SQL &= ") values ("
            ' Each '?' is followed by the AddWithValue for the same column, keeping placeholder
            ' order equal to the column list order.
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Ind_Nat_Ret", Ind_Nat_Ret)
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Pr_Rec_ret", Pr_Rec_ret)
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Vl_Ret_Apu", Vl_Ret_Apu)
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Vl_Ret_Ded", Vl_Ret_Ded)
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Vl_Ret_Per", Vl_Ret_Per)
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Vl_Ret_Dcomp", Vl_Ret_Dcomp)
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Sld_ret", Sld_ret)
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Ano", CStr(Ano))
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@Mes", CStr(Mes))
            SQL &= "?,"
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            SQL &= "?,"
            ' CaixaEntradaMatriz is the first eight characters of CaixaEntrada, e.g. '1234567890'
            ' gives '12345678'; a shorter value is stored whole.
            cmd.Parameters.AddWithValue("@CaixaEntradaMatriz", Mid(CaixaEntrada, 1, 8))
            SQL &= "?)"
            cmd.Parameters.AddWithValue("@Origem", Origem)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch exc As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch exc As Exception
            MsgBox("Mensagem: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        RetorValue = True
        Return RetorValue
    End Function

    ''' <summary>
    ''' Updates only the five value columns of the row matching the key fields; keys,
    ''' CaixaEntradaMatriz and Origem keep their stored values. Zero matching rows is not an error
    ''' and still returns True.
    ''' </summary>
    Public Function AlterarRegistro() As Boolean
        Dim RetorValue As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Parameters.Clear()
            SQL = "update " & Tabela & " set  " _
            & "Vl_Ret_Apu = ?," _
            & "Vl_Ret_Ded = ?," _
            & "Vl_Ret_Per = ?," _
            & "Vl_Ret_Dcomp = ?," _
            & "Sld_ret = ?"
            ' The SET values are added before the WHERE values because that is the order of their
            ' '?' in the statement.
            cmd.Parameters.AddWithValue("@Vl_Ret_Apu", Vl_Ret_Apu)
            cmd.Parameters.AddWithValue("@Vl_Ret_Ded", Vl_Ret_Ded)
            cmd.Parameters.AddWithValue("@Vl_Ret_Per", Vl_Ret_Per)
            cmd.Parameters.AddWithValue("@Vl_Ret_Dcomp", Vl_Ret_Dcomp)
            cmd.Parameters.AddWithValue("@Sld_ret", Sld_ret)
            SQL &= " where Ind_Nat_Ret = ?"
            cmd.Parameters.AddWithValue("@Ind_Nat_Ret", Ind_Nat_Ret)
            SQL &= " AND Pr_Rec_ret = ?"
            cmd.Parameters.AddWithValue("@Pr_Rec_ret", Pr_Rec_ret)
            SQL &= " AND Ano = ?"
            cmd.Parameters.AddWithValue("@Ano", CStr(Ano))
            SQL &= " AND Mes = ?"
            cmd.Parameters.AddWithValue("@Mes", CStr(Mes))
            SQL &= " AND CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch exc As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch exc As Exception
            MsgBox("Mensagem: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        RetorValue = True
        Return RetorValue
    End Function

    ''' <summary>
    ''' Deletes the row matching the key fields. As with the update, a key that matches nothing
    ''' still returns True.
    ''' </summary>
    Public Function ExcluirRegistro() As Boolean
        Dim RetorValue As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Parameters.Clear()
            SQL = "delete " & Tabela
            SQL &= " where Ind_Nat_Ret = ?"
            cmd.Parameters.AddWithValue("@Ind_Nat_Ret", Ind_Nat_Ret)
            SQL &= " AND Pr_Rec_ret = ?"
            cmd.Parameters.AddWithValue("@Pr_Rec_ret", Pr_Rec_ret)
            SQL &= " AND Ano = ?"
            cmd.Parameters.AddWithValue("@Ano", CStr(Ano))
            SQL &= " AND Mes = ?"
            cmd.Parameters.AddWithValue("@Mes", CStr(Mes))
            SQL &= " AND CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch exc As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch exc As Exception
            MsgBox("Mensagem: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        RetorValue = True
        Return RetorValue
    End Function

    ''' <summary>
    ''' Fills the grid with every row for the current Ano, Mes and CaixaEntrada, whatever their
    ''' Ind_Nat_Ret and Pr_Rec_ret. Columns are cleared first so they are rebuilt from the new
    ''' result; on error a message is shown and the grid keeps no columns.
    ''' </summary>
    Public Sub PopulaGrid(ByRef DataGridView1 As DataGridView)
        Try
            DataGridView1.Columns.Clear()
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Parameters.Clear()
            SQL = "select "
            SQL &= " Periodo = convert(varchar(2), Mes) + '/' + convert(char(4), Ano), "
            SQL &= " IND_NAT_RET, "
            ' Shown as the first two characters, a slash, then characters three to six, e.g.
            ' 'ABCDEF' becomes 'AB/CDEF'.
            SQL &= " PR_REC_RET = substring (PR_REC_RET,1,2) + '/' +  substring (PR_REC_RET,3,4), "
            SQL &= " VL_RET_APU, "
            SQL &= " VL_RET_DED, "
            SQL &= " VL_RET_PER, "
            SQL &= " VL_RET_DCOMP, "
            SQL &= " SLD_RET, "
            ' A NULL Origem fails the equality test and so shows as Calculado.
            SQL &= " Origem = case when Origem = 'M' then 'Manual' else 'Calculado' end "
            SQL &= " from " & Tabela & " (nolock)"
            SQL &= " where Ano = ?"
            cmd.Parameters.AddWithValue("@Ano", CStr(Ano))
            SQL &= " AND Mes = ?"
            cmd.Parameters.AddWithValue("@Mes", CStr(Mes))
            SQL &= " AND CaixaEntrada = ?"
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Clearing the existing table before Fill stops rows from earlier calls accumulating
            ' in the shared DataSet.
            If DataSet.Tables.Contains("Tabela") Then
                DataSet.Tables("Tabela").Clear()
            End If
            dtAdapter.Fill(DataSet, "Tabela")
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            DataGridView1.DataSource = DataSet
            DataGridView1.DataMember = "Tabela"
        Catch exc As OleDbException
            MsgBox("Mensagem do Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch exc As Exception
            MsgBox("Mensagem: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

End Class
