' Writes, deletes and updates rows for C176 items and their resale-credit data through one OleDb
' connection built from the CENTRALIZADOR connection string. Callers fill the public string
' fields, then call one of the methods. Each method clears the shared command's parameters and
' builds its SQL with positional "?" placeholders, which Parametro adds in the order they appear.
' It then opens the connection if it is closed, runs the statement and closes the connection in
' Finally. Any failure reaches the caller as a plain Exception, and a normal finish returns True.
Imports TORROREXFuncoes
Imports System.Data.OleDb

Public Class C176

#Region "Conexao"
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim DB As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' One command object is reused by every method, so each method must clear its Parameters
    ''' before building new SQL or stale values would bind to the new placeholders.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String
    ''' <summary>
    ''' Set only in the constructor; the connection uses this string for all statements.
    ''' </summary>
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Fixed for the object's lifetime and used as a key column in every insert, delete and update.
    ''' </summary>
    Dim CaixaEntrada As String = ""
#End Region
#Region "Declaração"
    ''' <summary>
    ''' Ano and Mes form the period key in every WHERE clause; in the update they also become the
    ''' credit period.
    ''' </summary>
    Public Ano As String = ""
    Public Mes As String = ""

    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public NUM_DOC As String = ""
    Public NUM_ITEM As String = ""
    Public COD_MOD_ULT_E As String = ""
    Public NUM_DOC_ULT_E As String = ""
    Public SER_ULT_E As String = ""
    Public COD_PART_ULT_E As String = ""
    Public CHAVE_NFE_ULT_E As String = ""        ' <-----------Alterado V_3.5
    Public DT_ULT_E As String = ""

    Public QUANT_ULT_E As String = ""
    Public VL_UNIT_ULT_E As String = ""
    Public VL_UNIT_BC_ST As String = ""
    Public NUM_ITEM_ULT_E As String = ""

    Public VL_UNIT_BC_ICMS_ULT_E As String = ""
    Public ALIQ_ICMS_ULT_E As String = ""
    Public VL_UNIT_LIMITE_BC_ICMS_ULT_E As String = ""
    Public VL_UNIT_ICMS_ULT_E As String = ""
    Public ALIQ_ST_ULT_E As String = ""
    Public VL_UNIT_RES As String = ""
    Public COD_RESP_RET As String = ""
    Public COD_MOT_RES As String = ""
    Public CHAVE_NFE_RET As String = ""
    Public COD_PART_NFE_RET As String = ""
    Public SER_NFE_RET As String = ""
    Public NUM_NFE_RET As String = ""
    Public ITEM_NFE_RET As String = ""
    Public NUM_DA As String = ""
    Public VL_UNIT_RES_FCP_ST As String = ""

    Public C176_VL_ICMS_UNIT As String = ""
    Public C176_VL_ICMS_ST_UNIT As String = ""
    Public C197_VL_ICMS_UNIT As String = ""
    Public C197_VL_ICMS_ST_UNIT As String = ""
    ''' <summary>
    ''' Chooses the update form: "I" writes the credit period and unit values, while any other
    ''' value, including the empty default, sets them to NULL.
    ''' </summary>
    Public R_Atividade As String = ""
#End Region

#Region "INICIAR_REGISTRO"

    ''' <summary>
    ''' OleDb binds parameters by position, not by name, so each call adds its value as the next "?"
    ''' and the SQL text must use placeholders in exactly the order of these calls. Nothing (null)
    ''' is stored as an empty string.
    ''' </summary>
    Private Function Parametro(ByVal Valor As String) As String
        cmd.Parameters.AddWithValue("?", If(Valor, String.Empty))
        Return "?"
    End Function

    ''' <summary>
    ''' The connection is bound to the command here, so the class can run statements only against
    ''' the CENTRALIZADOR database.
    ''' </summary>
    Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _CaixaEntrada As String)
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        cmd.Connection = DB
    End Sub

#End Region

#Region "INCLUIR_REGISTRO"
    Public Function IncluirRegistroC176() As Boolean
        ' The initial False is never returned: a failure throws, so callers see either True or an
        ' exception.
        IncluirRegistroC176 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            ' The column list and the VALUES list below are matched only by position, so adding or
            ' moving a column means editing both lists in the same place.
            SQL = "INSERT INTO C176("

            SQL &= " CaixaEntrada,"
            SQL &= " Ano,"
            SQL &= " Mes,"
            SQL &= " IND_OPER,"
            SQL &= " IND_EMIT,"
            SQL &= " COD_PART,"
            SQL &= " COD_MOD,"
            SQL &= " COD_SIT,"
            SQL &= " SER,"
            SQL &= " NUM_DOC,"
            SQL &= " NUM_ITEM,"
            SQL &= " COD_MOD_ULT_E,"
            SQL &= " NUM_DOC_ULT_E,"
            SQL &= " SER_ULT_E,"
            SQL &= " COD_PART_ULT_E,"
            SQL &= " DT_ULT_E,"
            SQL &= " QUANT_ULT_E,"
            SQL &= " VL_UNIT_ULT_E,"
            SQL &= " VL_UNIT_BC_ST,"
            SQL &= " NUM_ITEM_ULT_E,"

            SQL &= " VL_UNIT_BC_ICMS_ULT_E,"
            SQL &= " CHAVE_NFE_ULT_E," ' <-----------Alterado V_3.5
            SQL &= " ALIQ_ICMS_ULT_E,"
            SQL &= " VL_UNIT_LIMITE_BC_ICMS_ULT_E,"
            SQL &= " VL_UNIT_ICMS_ULT_E,"
            SQL &= " ALIQ_ST_ULT_E,"
            SQL &= " VL_UNIT_RES,"
            SQL &= " COD_RESP_RET,"
            SQL &= " COD_MOT_RES,"
            SQL &= " CHAVE_NFE_RET,"
            SQL &= " COD_PART_NFE_RET,"
            SQL &= " SER_NFE_RET,"
            SQL &= " NUM_NFE_RET,"
            SQL &= " ITEM_NFE_RET,"
            SQL &= " VL_UNIT_RES_FCP_ST,"
            SQL &= " NUM_DA"
            SQL &= ") VALUES ("
            SQL &= Parametro(CaixaEntrada) & ","
            SQL &= Parametro(Ano) & ","
            SQL &= Parametro(Mes) & ","

            SQL &= Parametro(IND_OPER) & ","
            SQL &= Parametro(IND_EMIT) & ","
            SQL &= Parametro(COD_PART) & ","
            SQL &= Parametro(COD_MOD) & ","
            SQL &= Parametro(COD_SIT) & ","
            SQL &= Parametro(SER) & ","
            SQL &= Parametro(NUM_DOC) & ","
            SQL &= Parametro(NUM_ITEM) & ","
            SQL &= Parametro(COD_MOD_ULT_E) & ","
            SQL &= Parametro(NUM_DOC_ULT_E) & ","
            SQL &= Parametro(SER_ULT_E) & ","
            SQL &= Parametro(COD_PART_ULT_E) & ","
            ' CDate parses DT_ULT_E with the current culture and Format rewrites it as
            ' year/month/day text. An empty or unparseable value throws, and the generic Catch
            ' rethrows it.
            SQL &= Parametro(Format(CDate(DT_ULT_E), "yyyy/MM/dd")) & ","
            ' Decimal fields lose any "R$" prefix first, so " 12,50" comes from "R$ 12,50", and
            ' the result is passed to Funcoes.SQLDecimal. Its text is spliced straight into the
            ' statement and takes no parameter slot, so it does not shift the "?" order.
            SQL &= Funcoes.SQLDecimal(QUANT_ULT_E.Replace("R$", "")) & ","
            SQL &= Funcoes.SQLDecimal(VL_UNIT_ULT_E.Replace("R$", "")) & ","
            SQL &= Funcoes.SQLDecimal(VL_UNIT_BC_ST.Replace("R$", "")) & ","
            ' NUM_ITEM_ULT_E is stripped of "R$" like the amounts but is bound as a text parameter
            ' instead of going through SQLDecimal.
            SQL &= Parametro(NUM_ITEM_ULT_E.Replace("R$", "")) & ","

            SQL &= Funcoes.SQLDecimal(VL_UNIT_BC_ICMS_ULT_E.Replace("R$", "")) & ","
            SQL &= Parametro(CHAVE_NFE_ULT_E) & ","
            SQL &= Funcoes.SQLDecimal(ALIQ_ICMS_ULT_E.Replace("R$", "")) & ","
            SQL &= Funcoes.SQLDecimal(VL_UNIT_LIMITE_BC_ICMS_ULT_E.Replace("R$", "")) & ","
            SQL &= Funcoes.SQLDecimal(VL_UNIT_ICMS_ULT_E.Replace("R$", "")) & ","
            SQL &= Funcoes.SQLDecimal(ALIQ_ST_ULT_E.Replace("R$", "")) & ","
            SQL &= Funcoes.SQLDecimal(VL_UNIT_RES.Replace("R$", "")) & ","
            SQL &= Parametro(COD_RESP_RET) & ","
            SQL &= Parametro(COD_MOT_RES) & ","
            SQL &= Parametro(CHAVE_NFE_RET) & ","
            SQL &= Parametro(COD_PART_NFE_RET) & ","
            SQL &= Parametro(SER_NFE_RET) & ","
            SQL &= Parametro(NUM_NFE_RET) & ","
            SQL &= Parametro(ITEM_NFE_RET) & ","
            SQL &= Parametro(VL_UNIT_RES_FCP_ST) & ","
            SQL &= Parametro(NUM_DA)
            SQL &= ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            ' Exit Try skips to Finally, which closes the connection, and then execution reaches
            ' Return True.
            Exit Try
        Catch ex As OleDb.OleDbException
            ' Database errors get a prefix, and all other errors keep only their message; in both
            ' cases callers receive System.Exception.
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ' The connection is closed on success and on failure, so each call opens and closes
            ' its own connection.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function
#End Region

#Region "Excluir_REGISTRO"
    Public Function ExcluirRegistroC176() As Boolean
        ExcluirRegistroC176 = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            ' Deletes only the rows for one document item. The key is the period, CaixaEntrada,
            ' operation and issuer indicators, participant, model, situation, series, number and
            ' item. Empty fields match only empty column values.
            SQL = "Delete From C176"
            SQL &= " Where Ano = " & Parametro(Ano)
            SQL &= " And Mes = " & Parametro(Mes)
            SQL &= " And CaixaEntrada = " & Parametro(CaixaEntrada)
            SQL &= " And IND_OPER = " & Parametro(IND_OPER)
            SQL &= " And IND_EMIT = " & Parametro(IND_EMIT)
            SQL &= " And COD_PART = " & Parametro(COD_PART)
            SQL &= " And COD_MOD = " & Parametro(COD_MOD)
            SQL &= " And COD_SIT = " & Parametro(COD_SIT)
            SQL &= " And SER = " & Parametro(SER)
            SQL &= " And NUM_DOC = " & Parametro(NUM_DOC)
            SQL &= " And NUM_ITEM = " & Parametro(NUM_ITEM)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Exit Try
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function

#End Region

#Region "Excluir_REGISTRO_GERAL"
    ''' <summary>
    ''' Removes every C176 row for the period, CaixaEntrada and IND_OPER at once, whatever the
    ''' document or participant. This is wider than ExcluirRegistroC176.
    ''' </summary>
    Public Function ExcluirRegistroC176Geral() As Boolean
        ExcluirRegistroC176Geral = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Parameters.Clear()
            SQL = "Delete From C176"
            SQL &= " Where Ano = " & Parametro(Ano)
            SQL &= " And Mes = " & Parametro(Mes)
            SQL &= " And CaixaEntrada = " & Parametro(CaixaEntrada)
            SQL &= " And IND_OPER = " & Parametro(IND_OPER)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Exit Try
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function

#End Region

#Region "Alterar_REGISTRO"
    Public Function AtualizaRessarcimento() As Boolean
        AtualizaRessarcimento = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.Parameters.Clear()
            ' Updates the matching Buffer_Ressarc rows instead of C176, recording or clearing the
            ' credit period and unit ICMS values taken from C176 and C197.
            SQL = "  Update Buffer_Ressarc "

            If R_Atividade = "I" Then
                ' In this branch Ano and Mes are each bound twice: once here as AnoCred/MesCred
                ' and again in the WHERE clause. Parametro is called per placeholder, so both
                ' bindings are added in order.
                SQL &= " Set AnoCred = " & Parametro(Ano)
                SQL &= " , MesCred = " & Parametro(Mes)
                ' These four values go through SQLDecimal without the "R$" stripping used on
                ' insert, so they must already be plain numeric text.
                SQL &= " , C176_VL_ICMS_UNIT = " & Funcoes.SQLDecimal(C176_VL_ICMS_UNIT)
                SQL &= " , C176_VL_ICMS_ST_UNIT = " & Funcoes.SQLDecimal(C176_VL_ICMS_ST_UNIT)
                SQL &= " , C197_VL_ICMS_UNIT = " & Funcoes.SQLDecimal(C197_VL_ICMS_UNIT)
                SQL &= " , C197_VL_ICMS_ST_UNIT = " & Funcoes.SQLDecimal(C197_VL_ICMS_ST_UNIT)
            Else
                ' The NULL literals add no parameters, so in this branch the first "?" is the
                ' WHERE clause's Ano.
                SQL &= " Set AnoCred = NULL "
                SQL &= " , MesCred = NULL "
                SQL &= " , C176_VL_ICMS_UNIT = NULL"
                SQL &= " , C176_VL_ICMS_ST_UNIT = NULL"
                SQL &= " , C197_VL_ICMS_UNIT = NULL"
                SQL &= " , C197_VL_ICMS_ST_UNIT = NULL"
            End If

            SQL &= " Where Ano = " & Parametro(Ano)
            SQL &= " And Mes = " & Parametro(Mes)
            SQL &= " And CaixaEntrada = " & Parametro(CaixaEntrada)
            SQL &= " And IND_OPER = " & Parametro(IND_OPER)
            SQL &= " And IND_EMIT = " & Parametro(IND_EMIT)

            SQL &= " And COD_PART = " & Parametro(COD_PART)
            SQL &= " And COD_MOD = " & Parametro(COD_MOD)
            SQL &= " And COD_SIT = " & Parametro(COD_SIT)
            SQL &= " And SER = " & Parametro(SER)
            SQL &= " And NUM_DOC = " & Parametro(NUM_DOC)
            ' The buffer table stores the item number as C170_NUM_ITEM, and NUM_ITEM is matched
            ' against it.
            SQL &= " And C170_NUM_ITEM = " & Parametro(NUM_ITEM)

            cmd.CommandText = SQL
            ' ExecuteNonQuery's affected-row count is discarded, so a key that matches no row
            ' still returns True.
            cmd.ExecuteNonQuery()
            Exit Try
        Catch ex As OleDb.OleDbException
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        Return True
    End Function

#End Region


End Class
