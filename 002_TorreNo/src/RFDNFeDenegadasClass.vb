' Reads, inserts, updates and deletes rows of the Buffer_C100 table through one shared OleDb
' connection and command, using the SPED connection string. The public fields act as both input
' and output: the caller sets the key fields (ANO, MES, COD_SIT, SER, NUM_DOC, and others per
' method) before calling a method, and SelectRegistro copies a found row back into those same
' fields. Every statement clears the shared command's parameters, then builds SQL text by calling
' Parametro in the same order its placeholders appear. Errors are shown in a message box and
' reported as a False return instead of being thrown.
Imports System.Data.OleDb

Public Class RFDNFeDenegadasClass

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    Dim RS As OleDbDataReader
    Dim SQL As String

    ''''''Strings para conexão'''''''
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Dim CaixaEntrada As String = ""
    Dim Usuario As String = ""
    ''''''Campos do Banco'''''''
    Public Status As String = ""
    Public IND_OPER As String = ""
    Public IND_EMIT As String = ""
    Public COD_PART As String = ""
    Public COD_MOD As String = ""
    Public COD_SIT As String = ""
    Public SER As String = ""
    Public NUM_DOC As String = ""
    Public DataHoraImportacao As String = ""
    Public CHV_NFE As String = ""
    Public MES As String = ""
    Public ANO As String = ""
    Public NovoAno As String = ""
    Public NovoMes As String = ""
    Public DT_DOC As String = ""
    ''' <summary>
    ''' Only the exact value "S" triggers the validation procedure in IncluirRegistro; when it is
    ''' left as Nothing, the comparison is False in VB, so no procedure runs.
    ''' </summary>
    Public TSPED As String ''''Flag do turbo SPED

    ''''''''''''''''''''''''''''''''
    ''''''''''CONSTRUTOR'''''''''''
    ''''''''''''''''''''''''''''''''
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String, ByVal _Usuario As String)
        ''''''''''Pegando string da conexão de quem chamou a classe''''''''''
        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        Usuario = _Usuario

        ' Only the SPED string is used for the connection; the other connection strings are kept
        ' in fields but no statement here reads them.
        DB.ConnectionString() = ConnectionStringSPED
        cmd.Connection = DB
    End Sub

    ''' <summary>
    ''' OleDb placeholders are positional, so each call appends one "?" parameter and returns the
    ''' marker text; the order of calls must match the order of "?" in the finished SQL. A Nothing
    ''' value is sent as an empty string.
    ''' </summary>
    Private Function Parametro(ByVal valor As String) As String
        cmd.Parameters.AddWithValue("?", If(valor, ""))
        Return "?"
    End Function

    Function SelectRegistro() As Boolean
        SelectRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Parameters left from an earlier statement would otherwise shift every positional
            ' value.
            cmd.Parameters.Clear()
            SQL = "SELECT Status, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, DT_DOC, CHV_NFE, DataHoraImportacao"
            SQL &= " FROM Buffer_C100 (nolock)"
            SQL &= " WHERE 1=1"

            SQL &= " AND Ano=" & Parametro(ANO)
            SQL &= " AND Mes=" & Parametro(MES)
            SQL &= " AND CaixaEntrada=" & Parametro(CaixaEntrada)
            SQL &= " AND COD_SIT=" & Parametro(COD_SIT)
            SQL &= " AND SER=" & Parametro(SER)
            SQL &= " AND NUM_DOC=" & Parametro(NUM_DOC)
            SQL &= " AND Status=" & Parametro(Status)
            SQL &= " AND COD_MOD=" & Parametro(COD_MOD)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader()

            ' Only the first matching row is read. When no row matches, the fields keep their
            ' previous values and the method still returns True, so a True result does not mean a
            ' record was found.
            If RS.Read Then

                Status = RS("Status").ToString.Trim
                IND_OPER = RS("IND_OPER").ToString.Trim
                IND_EMIT = RS("IND_EMIT").ToString.Trim
                COD_PART = RS("COD_PART").ToString.Trim
                COD_MOD = RS("COD_MOD").ToString.Trim
                COD_SIT = RS("COD_SIT").ToString.Trim
                SER = RS("SER").ToString.Trim
                NUM_DOC = RS("NUM_DOC").ToString.Trim
                DT_DOC = RS("DT_DOC").ToString.Trim
                CHV_NFE = RS("CHV_NFE").ToString.Trim
                DataHoraImportacao = RS("DataHoraImportacao").ToString.Trim

            End If

            RS.Close()

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        End Try

        SelectRegistro = True
    End Function

    Function IncluirRegistro(ByVal MySettingsUsuarioLogin As String) As Boolean
        IncluirRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.Parameters.Clear()
            SQL = "INSERT INTO Buffer_C100 ("
            SQL &= " Status,"
            SQL &= " Ano,"
            SQL &= " Mes,"

            SQL &= " CaixaEntrada,"
            SQL &= " IND_OPER,"
            SQL &= " IND_EMIT,"
            SQL &= " COD_PART,"
            SQL &= " COD_MOD,"
            SQL &= " COD_SIT,"
            SQL &= " SER,"
            SQL &= " NUM_DOC,"
            SQL &= " DT_DOC,"

            '''''''''''''''''''''''''''''''''''''''''''''
            '''''''''C170 Item'''''''''''''''''''''''''''
            '''''''''''''''''''''''''''''''''''''''''''''
            SQL &= " C170_NUM_ITEM,"
            SQL &= " C170_COD_ITEM,"
            SQL &= " C170_COD_ITEM_REF_SPED,"

            SQL &= " CHV_NFE,"
            SQL &= " ColecaoErros"
            ' The column and the matching GETDATE() value further down use the same test, so the
            ' column and value lists stay the same length. The stored time comes from the server,
            ' not from the field's text.
            If DataHoraImportacao.Length > 0 Then
                SQL &= " ,DataHoraImportacao"
            End If
            SQL &= " ) VALUES ("
            ' Literals built with Funcoes.aspas add no parameter, so they take no "?" position.
            ' This insert always writes Status "N", IND_OPER "1", IND_EMIT "0" and item number "1"
            ' with empty item codes.
            SQL &= Funcoes.aspas("N") & ","
            SQL &= Parametro(ANO) & ","
            SQL &= Parametro(MES) & ","
            SQL &= Parametro(CaixaEntrada) & ","

            SQL &= Funcoes.aspas("1") & ","
            SQL &= Funcoes.aspas("0") & ","
            SQL &= Parametro(COD_PART) & ","
            SQL &= Parametro(COD_MOD) & ","
            SQL &= Parametro(COD_SIT) & ","
            SQL &= Parametro(SER) & ","
            SQL &= Parametro(NUM_DOC) & ","
            ' CDate parses DT_DOC with the current culture and Format rewrites it as yyyy/MM/dd
            ' text. Text that cannot be parsed throws, which the general Catch turns into a
            ' message and a False return.
            SQL &= Parametro(Format(CDate(DT_DOC), "yyyy/MM/dd")) & ","
            SQL &= Funcoes.aspas("1") & ","
            SQL &= Funcoes.aspas("") & "," 'COD_ITEM
            SQL &= Funcoes.aspas("") & "," 'COD_ITEM_REF_SPED
            SQL &= Parametro(CHV_NFE) & ","

            ' ColecaoErros receives the user name stored by the constructor followed by a fixed
            ' screen tag. It does not use the method's argument.
            SQL &= Parametro(Usuario & " (TELA-ESCRITURACAO)")

            If DataHoraImportacao.Length > 0 Then
                SQL &= ", GETDATE()"
            End If
            SQL &= ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' No transaction wraps the two statements. An insert that succeeded therefore stays in
            ' the table if the procedure call then fails, even though the method returns False.
            If TSPED = "S" Then
                cmd.Parameters.Clear()
                SQL = "Exec PrTurboSPEDValidarDOC "
                SQL &= "@CaixaEntrada = " & Parametro(CaixaEntrada) & ","
                ' Ano, Mes and NUM_DOC are inlined as numbers through Val, not as parameters. For
                ' example, Val("0123") gives 123, Val("12abc") gives 12 and Val("") gives 0.
                SQL &= "@Ano = " & Val(ANO) & ","
                SQL &= "@Mes = " & Val(MES) & ","

                SQL &= "@IND_OPER = " & Funcoes.aspas("1") & ","
                SQL &= "@COD_MOD = " & Parametro(COD_MOD) & ","
                SQL &= "@IND_EMIT = " & Funcoes.aspas("0") & ","
                SQL &= "@COD_PART = " & Parametro(COD_PART) & ","
                SQL &= "@SER = " & Parametro(SER) & ","
                SQL &= "@NUM_DOC = " & Val(NUM_DOC) & ","
                ' Origem is fixed to 'V' for calls made from this class.
                SQL &= "@Origem  = 'V'"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
            End If

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        IncluirRegistro = True
    End Function

    Function AlterarRegistro() As Boolean
        AlterarRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.Parameters.Clear()
            SQL = "UPDATE Buffer_C100"
            SQL &= " SET"
            ' The SET list writes NovoAno and NovoMes while the WHERE clause matches the old ANO
            ' and MES, which moves the record to another period. COD_SIT, SER and NUM_DOC receive
            ' the same values they are matched on, so in practice they do not change.
            SQL &= " Ano=" & Parametro(NovoAno) & ","
            SQL &= " Mes=" & Parametro(NovoMes) & ","

            SQL &= " COD_PART=" & Parametro(COD_PART) & ","
            SQL &= " NUM_DOC=" & Parametro(NUM_DOC) & ","
            ' This date is formatted with dashes, while the insert uses slashes. Both go through
            ' CDate first.
            SQL &= " DT_DOC=" & Parametro(Format(CDate(DT_DOC), "yyyy-MM-dd")) & ","
            SQL &= " SER=" & Parametro(SER) & ","
            SQL &= " COD_SIT=" & Parametro(COD_SIT) & ","
            SQL &= " CHV_NFE=" & Parametro(CHV_NFE)

            ' The key has no Status, COD_MOD or COD_PART filter. Every row sharing period, inbox,
            ' situation, series and number is updated, and all of them get the same new values.
            SQL &= " WHERE 1=1"

            ' Parameters are numbered across the whole statement: the seven SET values come first,
            ' then these six WHERE values, thirteen in all.
            SQL &= " AND Ano=" & Parametro(ANO)
            SQL &= " AND Mes=" & Parametro(MES)
            SQL &= " AND CaixaEntrada=" & Parametro(CaixaEntrada)
            SQL &= " AND COD_SIT=" & Parametro(COD_SIT)
            SQL &= " AND SER=" & Parametro(SER)
            SQL &= " AND NUM_DOC=" & Parametro(NUM_DOC)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

        AlterarRegistro = True
    End Function

    Function ExcluirRegistro() As Boolean
        ExcluirRegistro = False
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            cmd.Parameters.Clear()
            ' Unlike AlterarRegistro, this key also includes COD_PART but leaves out Status and
            ' COD_MOD. Every matching row is deleted, and a call that matches nothing still
            ' returns True.
            SQL = "DELETE Buffer_C100"
            SQL &= " WHERE 1=1"

            SQL &= " AND Ano=" & Parametro(ANO)
            SQL &= " AND Mes=" & Parametro(MES)
            SQL &= " AND CaixaEntrada=" & Parametro(CaixaEntrada)
            SQL &= " AND COD_PART=" & Parametro(COD_PART)
            SQL &= " AND COD_SIT=" & Parametro(COD_SIT)
            SQL &= " AND SER=" & Parametro(SER)
            SQL &= " AND NUM_DOC=" & Parametro(NUM_DOC)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            If DB.State = ConnectionState.Open Then DB.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Function
        End Try
        ExcluirRegistro = True
    End Function

    Sub PopulaGrid(ByRef dgv As DataGridView)
        Try

            ' Dropping the columns first lets the grid rebuild them from the freshly bound table.
            dgv.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "SELECT Status, IND_OPER, IND_EMIT, COD_PART, COD_MOD, COD_SIT, SER, NUM_DOC, DT_DOC, CHV_NFE, DataHoraImportacao"
            SQL &= " FROM Buffer_C100 (nolock)"
            cmd.Parameters.Clear()
            ' Only ANO, MES, CaixaEntrada, COD_SIT and COD_MOD filter the list, so those fields
            ' must be set before the call. SER and NUM_DOC are ignored here.
            SQL &= " where Ano=" & Parametro(ANO)
            SQL &= " AND Mes=" & Parametro(MES)
            SQL &= " AND CaixaEntrada=" & Parametro(CaixaEntrada)
            SQL &= " AND COD_SIT=" & Parametro(COD_SIT)
            SQL &= " AND COD_MOD=" & Parametro(COD_MOD)
            ' The status codes are literal text, not parameters, so they do not shift the "?"
            ' positions.
            SQL &= " AND Status IN ('N', 'C','S')"


            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd
            ' Fill adds rows to the class-level DataSet, which is kept between calls, so earlier rows are cleared first.
            If DataSet.Tables.Contains("Tabela") Then DataSet.Tables("Tabela").Clear()
            ' The connection was opened above, so Fill leaves it open; the next line closes it.
            dtAdapter.Fill(DataSet, "Tabela")

            If DB.State = ConnectionState.Open Then DB.Close()

            ' Binding to the DataSet with DataMember "Tabela" points the grid at the same reused
            ' table instance on every call.
            dgv.DataSource = DataSet
            dgv.DataMember = "Tabela"

        Catch Ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & Ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        End Try
    End Sub

End Class
