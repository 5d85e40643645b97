' Reads, inserts, updates and deletes rows of the F800 table through one shared OleDb connection
' and command, and lists a month's rows in a DataGridView. The caller fills the public fields
' first, then calls a method. The row key is CaixaEntrada, ANO, MES, IND_NAT_EVEN, CNPJ_SUCED,
' PA_CONT_CRED and COD_CRED. Each method opens the connection if it is closed, builds SQL with
' positional ? parameters, and closes the connection in Finally. On an error a Boolean method
' shows a message box and returns False.
Imports System.Data.OleDb
Public Class F800

    'VARIÁVEIS DE ORDEM DA CLASSE
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Shared by every method and closed in each Finally block, so the connection does not stay
    ''' open between calls.
    ''' </summary>
    Dim DB As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Bound to DB in the constructor and reused by every method. Each method clears Parameters
    ''' before adding its own, because OleDb binds parameters by position and leftover values would
    ''' shift them.
    ''' </summary>
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' Kept for the life of the instance so the grid stays bound to the same "Tabela" table across
    ''' refreshes.
    ''' </summary>
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Only SelectRegistroF800 uses this reader. It is held at class level so that method's Finally
    ''' block can close it.
    ''' </summary>
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Dim CaixaEntrada As String = ""
    ''' <summary>
    ''' Holds the first eight characters of CaixaEntrada. It is only written by IncluirRegistroF800.
    ''' </summary>
    Dim CaixaEntradaMatriz As String = ""

    'VARIÁVEIS DE CONTROLE DO REGISTRO F800
    Public REG As String = ""
    ''' <summary>
    ''' All row values are kept as strings and converted where they are used: ANO and MES with CInt,
    ''' DT_EVEN with CDate, and the three amounts through Funcoes.SQLDecimal.
    ''' </summary>
    Public IND_NAT_EVEN As String = ""
    Public DT_EVEN As String = ""
    Public CNPJ_SUCED As String = ""
    Public PA_CONT_CRED As String = ""
    Public COD_CRED As String = ""
    Public VL_CRED_PIS As String = ""
    Public VL_CRED_COFINS As String = ""
    Public PER_CRED_CIS As String = ""
    Public MES As String = ""
    Public ANO As String = ""

    Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)

        'Passa os valores do construtor para as variáveis da classe
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        ' Mid returns the whole string when it is shorter than eight characters, so a
        ' six-character value is stored unchanged.
        CaixaEntradaMatriz = Mid(_CaixaEntrada, 1, 8)

        'Coloca as connections strings necessárias para executar alguma transação no Banco de Dados
        DB.ConnectionString = ConnectionStringSPED
        ' When the SPED string is empty, the CENTRALIZADOR string is used instead.
        If ConnectionStringSPED.Length = 0 Then
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
        End If
        cmd.Connection = DB

    End Sub

#Region "SELECT_REGISTRO_F800"
    ''' <summary>
    ''' Looks up the row matching the key fields and copies its DT_EVEN and amount columns into the
    ''' public fields. It returns True whether or not a row was found.
    ''' </summary>
    Function SelectRegistroF800() As Boolean

        SelectRegistroF800 = False

        Try

            'ABRIR CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            cmd.Parameters.Clear()
            SQL = "SELECT * FROM F800 (nolock)"
            SQL += " WHERE CaixaEntrada = ?"
            ' Each AdicionaParametro call must follow its ? in the text, because OleDb matches
            ' values to placeholders only by order.
            AdicionaParametro(CaixaEntrada)
            ' ANO and MES are joined into the text as integers, not passed as parameters. An empty
            ' or non-numeric value makes CInt throw, which ends in the general Catch with a False
            ' result.
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND IND_NAT_EVEN=?"
            AdicionaParametro(IND_NAT_EVEN)
            SQL += " AND CNPJ_SUCED=?"
            AdicionaParametro(CNPJ_SUCED)
            SQL += " AND PA_CONT_CRED=?"
            AdicionaParametro(PA_CONT_CRED)
            SQL += " AND COD_CRED=?"
            AdicionaParametro(COD_CRED)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader()

            ' Only the first matching row is read. With no row, the four fields keep whatever
            ' values they already had.
            If RS.Read Then

                DT_EVEN = RS.Item("DT_EVEN").ToString.Trim
                VL_CRED_PIS = RS.Item("VL_CRED_PIS").ToString.Trim
                VL_CRED_COFINS = RS.Item("VL_CRED_COFINS").ToString.Trim
                PER_CRED_CIS = RS.Item("PER_CRED_CIS").ToString.Trim

            End If

            RS.Close()

            'FECHA A CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        Catch ex As OleDb.OleDbException

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            ' Exit Function leaves the result False; the Finally block still closes the reader and
            ' the connection.
            Exit Function

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function

        Finally

            ' Covers an exception thrown after ExecuteReader, when the Close call in the Try block
            ' was never reached.
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then
                RS.Close()
            End If

            'FECHA A CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

        SelectRegistroF800 = True

    End Function
#End Region

#Region "INCLUIR_REGISTRO_F800"
    ''' <summary>
    ''' Inserts one F800 row from the public fields. It returns True only after ExecuteNonQuery
    ''' succeeds.
    ''' </summary>
    Function IncluirRegistroF800() As Boolean

        IncluirRegistroF800 = False

        Try

            'ABRIR CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "INSERT INTO F800("

            SQL += "CaixaEntrada,"
            SQL += "CaixaEntradaMatriz,"
            SQL += "ANO,"
            SQL += "MES,"

            SQL += "IND_NAT_EVEN,"
            SQL += "DT_EVEN,"
            SQL += "CNPJ_SUCED,"
            SQL += "PA_CONT_CRED,"
            SQL += "COD_CRED,"
            SQL += "VL_CRED_PIS,"
            SQL += "VL_CRED_COFINS,"
            SQL += "PER_CRED_CIS"

            cmd.Parameters.Clear()
            SQL += ") VALUES ("
            SQL += "?,"
            AdicionaParametro(CaixaEntrada)
            SQL += "?,"
            AdicionaParametro(CaixaEntradaMatriz)
            ' The twelve values must stay in the column order above: seven ? parameters plus ANO,
            ' MES and three decimals written as text.
            SQL += CInt(ANO) & ","
            SQL += CInt(MES) & ","

            SQL += "?,"
            AdicionaParametro(IND_NAT_EVEN)
            SQL += "?,"
            ' CDate reads DT_EVEN using the current culture and then formats it as year/month/day
            ' text. An unreadable date throws before anything is inserted.
            AdicionaParametro(Format(CDate(DT_EVEN), "yyyy/MM/dd"))
            SQL += "?,"
            AdicionaParametro(CNPJ_SUCED)
            SQL += "?,"
            AdicionaParametro(PA_CONT_CRED)
            SQL += "?,"
            AdicionaParametro(COD_CRED)
            ' Whatever SQLDecimal returns is placed straight into the statement text, not passed
            ' as a parameter.
            SQL += Funcoes.SQLDecimal(VL_CRED_PIS) & ","
            SQL += Funcoes.SQLDecimal(VL_CRED_COFINS) & ","
            SQL += Funcoes.SQLDecimal(PER_CRED_CIS) & ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            IncluirRegistroF800 = True

        Catch ex As OleDb.OleDbException

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function

        Finally

            'FECHA A CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Function
#End Region

#Region "ALTERAR_REGISTRO_F800"
    ''' <summary>
    ''' Rewrites the row found by the current key fields. The SET part uses five parameters and the
    ''' WHERE part five more, ten in this exact order.
    ''' </summary>
    Function AlterarRegistroF800() As Boolean

        AlterarRegistroF800 = False

        Try

            'ABRIR CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            cmd.Parameters.Clear()
            SQL = "UPDATE F800"
            SQL += " SET"
            SQL += " IND_NAT_EVEN=?,"
            AdicionaParametro(IND_NAT_EVEN)
            SQL += " DT_EVEN=?,"
            AdicionaParametro(Format(CDate(DT_EVEN), "yyyy/MM/dd"))
            SQL += " CNPJ_SUCED=?,"
            AdicionaParametro(CNPJ_SUCED)
            SQL += " PA_CONT_CRED=?,"
            AdicionaParametro(PA_CONT_CRED)
            SQL += " COD_CRED=?,"
            AdicionaParametro(COD_CRED)
            SQL += " VL_CRED_PIS=" & Funcoes.SQLDecimal(VL_CRED_PIS) & ","
            SQL += " VL_CRED_COFINS=" & Funcoes.SQLDecimal(VL_CRED_COFINS) & ","
            SQL += " PER_CRED_CIS=" & Funcoes.SQLDecimal(PER_CRED_CIS)

            ' The WHERE filter reads the same fields the SET part writes, so the key columns are
            ' written back with their current values. Only DT_EVEN and the three amounts can
            ' actually change here.
            SQL += " WHERE CaixaEntrada = ?"
            AdicionaParametro(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND IND_NAT_EVEN=?"
            AdicionaParametro(IND_NAT_EVEN)
            SQL += " AND CNPJ_SUCED=?"
            AdicionaParametro(CNPJ_SUCED)
            SQL += " AND PA_CONT_CRED=?"
            AdicionaParametro(PA_CONT_CRED)
            SQL += " AND COD_CRED=?"
            AdicionaParametro(COD_CRED)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Also True when no row matched, since the affected row count is not checked.
            AlterarRegistroF800 = True

        Catch ex As OleDb.OleDbException

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function

        Finally

            'FECHA A CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Function
#End Region

#Region "EXCLUIR_REGISTRO_F800"
    ''' <summary>
    ''' Deletes the rows matching the same key used by SelectRegistroF800 and AlterarRegistroF800.
    ''' It returns True even when nothing was deleted.
    ''' </summary>
    Function ExcluirRegistroF800() As Boolean

        ExcluirRegistroF800 = False

        Try

            'ABRIR CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            cmd.Parameters.Clear()
            SQL = "DELETE F800"
            SQL += " WHERE CaixaEntrada = ?"
            AdicionaParametro(CaixaEntrada)
            SQL += " AND ANO=" & CInt(ANO)
            SQL += " AND MES=" & CInt(MES)
            SQL += " AND IND_NAT_EVEN=?"
            AdicionaParametro(IND_NAT_EVEN)
            SQL += " AND CNPJ_SUCED=?"
            AdicionaParametro(CNPJ_SUCED)
            SQL += " AND PA_CONT_CRED=?"
            AdicionaParametro(PA_CONT_CRED)
            SQL += " AND COD_CRED=?"
            AdicionaParametro(COD_CRED)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ExcluirRegistroF800 = True

        Catch ex As OleDb.OleDbException

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function

        Finally

            'FECHA A CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Function
#End Region

#Region "POPULA_DGV_F800"
    ''' <summary>
    ''' Loads every row for this CaixaEntrada, ANO and MES into the "Tabela" table and binds the
    ''' grid to it. Errors are only shown, not returned.
    ''' </summary>
    Sub PopulaGridF800(ByRef dgv As DataGridView)

        Try

            'LIMPA AS COLUNAS INSERIDAS NO DGV
            dgv.Columns.Clear()

            'ABRIR CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "SELECT"
            SQL += " IND_NAT_EVEN, DT_EVEN, CNPJ_SUCED, PA_CONT_CRED, COD_CRED, VL_CRED_PIS, VL_CRED_COFINS, PER_CRED_CIS"
            cmd.Parameters.Clear()
            SQL += " FROM F800 (nolock)"
            SQL += " WHERE CaixaEntrada = ?"
            AdicionaParametro(CaixaEntrada)
            SQL += " AND ANO = ?"
            ' Here ANO and MES go in as string parameters, unlike the other methods, so empty
            ' values do not throw at this step.
            AdicionaParametro(ANO)
            SQL += " AND MES = ?"
            AdicionaParametro(MES)

            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Fill adds rows to an existing table, so the old rows are cleared first to stop a
            ' refresh from repeating them.
            If DataSet.Tables.Contains("Tabela") Then
                DataSet.Tables("Tabela").Clear()
            End If
            dtAdapter.Fill(DataSet, "Tabela")

            'FECHA A CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

            ' Binding is set after the connection is closed; the grid only reads the in-memory
            ' DataSet.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"

        Catch ex As OleDb.OleDbException

            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            'FECHA A CONEXÃO COM O BANCO
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Every parameter gets the same "?" name because OleDb ignores names and binds by position. A
    ''' Nothing value is sent as an empty string.
    ''' </summary>
    Private Sub AdicionaParametro(ByVal valor As String)
        cmd.Parameters.AddWithValue("?", If(valor, String.Empty))
    End Sub

End Class
