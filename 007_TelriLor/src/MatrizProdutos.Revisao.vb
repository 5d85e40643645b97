' Marks or unmarks rows of EFDMatrizProdutos as fully reviewed for one NCM, and checks whether a
' login is on a fixed allowed list. MarcarRevisadoIntegral opens its own connection, builds an
' UPDATE whose SET clause depends on Acao, runs it, shows any error in a message box and returns
' True only when the update ran.
Imports TORROREXFuncoes

Partial Public Class MatrizProdutos

    Public Function MarcarRevisadoIntegral(ByVal NCM As String, ByVal Acao As String, ByVal UsuarioLogin As String) As Boolean


        Dim Conn As OleDb.OleDbConnection
        Dim sqlcmd As OleDb.OleDbCommand
        Dim AcaoResult As Boolean = False
        Dim SQL As String = ""

        Conn = New OleDb.OleDbConnection
        sqlcmd = New OleDb.OleDbCommand()

        Conn.ConnectionString = _ConnectionStringDB
        sqlcmd.Connection = Conn

        Try

            If Conn.State = ConnectionState.Closed Then
                Conn.Open()
            End If

            SQL = "update EFDMatrizProdutos set "

            ' Acao "S" stamps the server time and the user, and "N" clears both fields.
            If Acao = "S" Then
                SQL = SQL & " DataHoraRevisaoIntegral = GETDATE(),"
                SQL += " UsuarioRevisaoIntegral = ?"
                ' OleDb binds "?" markers by position, so the user parameter must be added before
                ' the NCM parameter, matching their order in the SQL.
                sqlcmd.Parameters.AddWithValue("@UsuarioRevisaoIntegral", If(UsuarioLogin, ""))
            ElseIf Acao = "N" Then
                SQL = SQL & " DataHoraRevisaoIntegral = NULL,"
                SQL += " UsuarioRevisaoIntegral = NULL"

            End If

            ' Matches on the first eight characters of Produto, so NCM "12345678" updates every
            ' product code starting with those digits.
            SQL += " where left(Produto,8) = ?"
            sqlcmd.Parameters.AddWithValue("@NCM", If(NCM, ""))

            Try
                sqlcmd.CommandText = SQL
                sqlcmd.ExecuteNonQuery()
            Catch exc As Exception
                ' The outer Catch shows this message, including the SQL, and leaves AcaoResult
                ' False.
                Throw New Exception("Erro No Banco de Dados: " & exc.Message & " - SQL: " & SQL)
            End Try

            AcaoResult = True

        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs whether or not the update succeeded, so the connection is closed on every path.
            If Conn.State = ConnectionState.Open Then
                Conn.Close()
            End If
        End Try

        Return AcaoResult


    End Function

    Public Function UsuarioMatrizPRD(ByVal UsuarioLogin As String) As Boolean

        Dim Result As Boolean = False

        ' "ADMIN" is matched ignoring case, while the numeric logins must match exactly after
        ' trimming.
        If UsuarioLogin.ToUpper.Trim = "ADMIN" _
            Or UsuarioLogin.Trim = "00000000001" _
            Or UsuarioLogin.Trim = "00000000002" _
            Or UsuarioLogin.Trim = "00000000003" _
            Or UsuarioLogin.Trim = "00000000004" _
            Or UsuarioLogin.Trim = "00000000004" _
            Or UsuarioLogin.Trim = "00000000005" _
            Or UsuarioLogin.Trim = "00000000006" _
            Or UsuarioLogin.Trim = "00000000007" _
            Or UsuarioLogin.Trim = "00000000008" _
            Or UsuarioLogin.Trim = "00000000009" _
            Or UsuarioLogin.Trim = "00000000010" _
            Or UsuarioLogin.Trim = "00000000011" _
            Or UsuarioLogin.Trim = "00000000012" _
            Or UsuarioLogin.Trim = "00000000013" _
            Or UsuarioLogin.Trim = "00000000014" _
            Or UsuarioLogin.Trim = "00000000015" _
        Then

            Result = True

        End If

        Return Result

    End Function

End Class
