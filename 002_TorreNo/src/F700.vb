' Keeps one F700 row per combination of inbox, year, month, IND_ORI_DED and CNPJ in a table
' reached through OLE DB, with methods that read, insert, update and delete that row and fill a
' grid for a year and month. Callers set the public fields before a call, and the select also
' writes back into them. All methods share one connection and one command. Each opens the
' connection if it is closed, replaces the command text and parameters, and closes the connection
' in Finally, so an instance must not run two calls at once. Errors are shown in a message box and
' the method returns False.
Imports System.Data.OleDb
Public Class F700
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes()
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Set once in the constructor and used as the first key column in every query.
    ''' </summary>
    Dim CaixaEntrada As String = ""
    ''' <summary>
    ''' Holds the first eight characters of the inbox value, for example "12345678000190" gives
    ''' "12345678". Only the insert writes it.
    ''' </summary>
    Dim CaixaEntradaMatriz As String = ""
    Public REG As String = ""
    Public IND_ORI_DED As String = ""
    Public IND_NAT_DED As String = ""
    Public VL_DED_PIS As String = ""
    Public VL_DED_COFINS As String = ""
    Public VL_BC_OPER As String = ""
    Public CNPJ As String = ""
    Public INF_COMP As String = ""
    Public MES As String = ""
    Public ANO As String = ""
    Public Sub New(_ConnectionStringMYGASGER As String, _ConnectionStringCENTRALIZADOR As String, _ConnectionStringSPED As String, _CaixaEntrada As String)
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        CaixaEntradaMatriz = Mid(_CaixaEntrada, 1, 8)
        DB.ConnectionString = ConnectionStringSPED
        ' When the SPED connection string is empty, the centralizer string is used instead.
        If ConnectionStringSPED.Length = 0 Then DB.ConnectionString = ConnectionStringCENTRALIZADOR
        cmd.Connection = DB
    End Sub
    ''' <summary>
    ''' Looks up the row for the current key fields and, if one is found, overwrites the seven
    ''' public fields with the stored values after trimming them. If no row matches, it still
    ''' returns True and leaves the fields unchanged, so callers cannot tell a miss from a hit by
    ''' the result alone.
    ''' </summary>
    Public Function SelectRegistroF700() As Boolean
        SelectRegistroF700 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT * FROM F700 (nolock)"
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND ANO=?"
            SQL += " AND MES=?"
            SQL += " AND IND_ORI_DED=?"
            SQL += " AND CNPJ=?"
            cmd.CommandText = SQL
            ' OLE DB binds "?" placeholders by position, not by name, so parameters must be added
            ' in the same order as the placeholders appear in the SQL.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("ANO", ANO)
            cmd.Parameters.AddWithValue("MES", MES)
            cmd.Parameters.AddWithValue("IND_ORI_DED", IND_ORI_DED)
            cmd.Parameters.AddWithValue("CNPJ", CNPJ)
            RS = cmd.ExecuteReader
            If RS.Read() Then
                ' IND_ORI_DED and CNPJ are part of the lookup key but are reassigned from the row
                ' here. Any padding the caller supplied is replaced by the trimmed stored value.
                IND_ORI_DED = RS.Item("IND_ORI_DED").ToString.Trim
                IND_NAT_DED = RS.Item("IND_NAT_DED").ToString.Trim
                VL_DED_PIS = RS.Item("VL_DED_PIS").ToString.Trim
                VL_DED_COFINS = RS.Item("VL_DED_COFINS").ToString.Trim
                VL_BC_OPER = RS.Item("VL_BC_OPER").ToString.Trim
                CNPJ = RS.Item("CNPJ").ToString.Trim
                INF_COMP = RS.Item("INF_COMP").ToString.Trim
            End If
            ' On the success path the reader and connection are closed here. Finally repeats both
            ' steps behind state checks, so the second close does nothing.
            RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
        ' Only reached when no exception occurred, because each Catch exits first with the result
        ' still False.
        SelectRegistroF700 = True
    End Function
    ''' <summary>
    ''' Inserts a row from the current field values. A duplicate or failed insert is reported by
    ''' message box and returns False.
    ''' </summary>
    Public Function IncluirRegistroF700() As Boolean
        IncluirRegistroF700 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "INSERT INTO F700("
            SQL += "CaixaEntrada,"
            SQL += "CaixaEntradaMatriz,"
            SQL += "ANO,"
            SQL += "MES,"
            SQL += "IND_ORI_DED,"
            SQL += "IND_NAT_DED,"
            SQL += "VL_DED_PIS,"
            SQL += "VL_DED_COFINS,"
            SQL += "VL_BC_OPER,"
            SQL += "CNPJ,"
            SQL += "INF_COMP"
            SQL += ") VALUES ("
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            SQL += "?,"
            ' The three values are not parameters. The text returned by SQLDecimal is pasted
            ' straight into the SQL, which leaves eight placeholders for the eight parameters
            ' added below.
            SQL += Funcoes.SQLDecimal(VL_DED_PIS) + ","
            SQL += Funcoes.SQLDecimal(VL_DED_COFINS) + ","
            SQL += Funcoes.SQLDecimal(VL_BC_OPER) + ","
            SQL += "?,"
            SQL += "?)"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("CaixaEntradaMatriz", CaixaEntradaMatriz)
            cmd.Parameters.AddWithValue("ANO", ANO)
            cmd.Parameters.AddWithValue("MES", MES)
            cmd.Parameters.AddWithValue("IND_ORI_DED", IND_ORI_DED)
            cmd.Parameters.AddWithValue("IND_NAT_DED", IND_NAT_DED)
            cmd.Parameters.AddWithValue("CNPJ", CNPJ)
            cmd.Parameters.AddWithValue("INF_COMP", INF_COMP)
            cmd.ExecuteNonQuery()
            IncluirRegistroF700 = True
            Exit Function
        Catch ex As OleDbException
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
    ''' Updates the row matched by the current key fields. IND_ORI_DED supplies both the SET value
    ''' and the WHERE value, so this method cannot move a row to a different IND_ORI_DED. It returns
    ''' True even when no row matched, because the affected row count is ignored.
    ''' </summary>
    Public Function AlterarRegistroF700() As Boolean
        AlterarRegistroF700 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "UPDATE F700"
            SQL += " SET"
            SQL += " IND_ORI_DED=?,"
            SQL += " IND_NAT_DED=?,"
            ' The decimal values are inlined as text, the same way as in the insert, so only six
            ' "?" placeholders remain.
            SQL += " VL_DED_PIS=" + Funcoes.SQLDecimal(VL_DED_PIS) + ","
            SQL += " VL_DED_COFINS=" + Funcoes.SQLDecimal(VL_DED_COFINS) + ","
            SQL += " VL_BC_OPER=" + Funcoes.SQLDecimal(VL_BC_OPER) + ","
            SQL += " INF_COMP=?"
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND ANO=?"
            SQL += " AND MES=?"
            SQL += " AND IND_ORI_DED=?"
            SQL += " AND CNPJ=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' The order here is SET IND_ORI_DED, IND_NAT_DED, INF_COMP, then the five WHERE keys,
            ' which matches the placeholder order in the SQL. The names are only labels.
            cmd.Parameters.AddWithValue("SET_IND_ORI_DED", IND_ORI_DED)
            cmd.Parameters.AddWithValue("IND_NAT_DED", IND_NAT_DED)
            cmd.Parameters.AddWithValue("INF_COMP", INF_COMP)
            cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("ANO", ANO)
            cmd.Parameters.AddWithValue("MES", MES)
            cmd.Parameters.AddWithValue("IND_ORI_DED", IND_ORI_DED)
            cmd.Parameters.AddWithValue("CNPJ", CNPJ)
            cmd.ExecuteNonQuery()
            AlterarRegistroF700 = True
            Exit Function
        Catch ex As OleDbException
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
    ''' Deletes every row matching the five key fields. It returns True even when nothing was
    ''' deleted.
    ''' </summary>
    Public Function ExcluirRegistroF700() As Boolean
        ExcluirRegistroF700 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "DELETE F700"
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND ANO=?"
            SQL += " AND MES=?"
            SQL += " AND IND_ORI_DED=?"
            SQL += " AND CNPJ=?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("ANO", ANO)
            cmd.Parameters.AddWithValue("MES", MES)
            cmd.Parameters.AddWithValue("IND_ORI_DED", IND_ORI_DED)
            cmd.Parameters.AddWithValue("CNPJ", CNPJ)
            cmd.ExecuteNonQuery()
            ExcluirRegistroF700 = True
            Exit Function
        Catch ex As OleDbException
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
    ''' Lists the rows for the current inbox, year and month, across all IND_ORI_DED and CNPJ
    ''' values, and binds them to the grid as table "Tabela".
    ''' </summary>
    Public Sub PopulaGridF700(ByRef dgv As DataGridView)
        Try
            ' Removing the existing columns makes the grid rebuild them from the bound table, so
            ' the grid always shows the five selected columns.
            dgv.Columns.Clear()
            If DB.State = ConnectionState.Closed Then DB.Open()
            SQL = "SELECT"
            SQL += " IND_ORI_DED, CNPJ, VL_DED_PIS, VL_DED_COFINS, VL_BC_OPER"
            SQL += " FROM F700 (nolock)"
            SQL += " WHERE CaixaEntrada = ?"
            SQL += " AND ANO = ?"
            SQL += " AND MES = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("ANO", ANO)
            cmd.Parameters.AddWithValue("MES", MES)
            ' The adapter reuses the shared command, including the three parameters just added, so
            ' the next method call replaces them.
            dtAdapter.SelectCommand = cmd
            ' Clear removes the rows left from the previous fill. Without it, Fill would add the
            ' new rows to the old ones in the same table.
            DataSet.Clear()
            dtAdapter.Fill(DataSet, "Tabela")
            If DB.State = ConnectionState.Open Then DB.Close()
            ' The DataSet is bound after the connection is closed, because Fill has already copied
            ' the rows into memory.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"
        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub
End Class
