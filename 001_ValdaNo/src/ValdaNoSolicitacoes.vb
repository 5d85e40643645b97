' Queues one processing request by inserting a single row into the ValdaNoSolicitacoes table over
' OleDb. Each call opens the shared connection from the connection string it is given, builds the
' INSERT text and its positional parameters side by side, runs it, and closes the connection in
' Finally. The function returns True only when the insert completes. Any error is shown in a
' message box and the call returns False.
Imports System.Data.OleDb

''' <summary>
''' Writes processing requests into the shared ValdaNoSolicitacoes queue table. The connection and
''' command are fields reused by every call, so calls on one instance must not overlap.
''' </summary>
Public Class ValdaNoSolicitacoes

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The connection string is set again on every call. An OleDbConnection cannot have its
    ''' connection string changed while it is open, so each call depends on the previous one having
    ''' closed it in Finally.
    ''' </summary>
    Dim DB As New OleDbConnection()
    Dim cmd As New OleDbCommand()
    Dim RS As OleDb.OleDbDataReader
    ''' <summary>
    ''' Holds the command text for the current call only. It is rebuilt from scratch at the start of
    ''' each insert.
    ''' </summary>
    Dim SQL As String

    ''' <summary>
    ''' The result stays at the Boolean default of False unless the line after ExecuteNonQuery is
    ''' reached. A False result therefore means the row was not written and the user has already
    ''' seen an error box. Flag-style arguments use "S"/"N" text. ConnectionStringMYGASGER selects
    ''' the target database, so callers must supply it; with the empty default the open fails and
    ''' the call ends in the generic error branch.
    ''' </summary>
    Function GravarSolicitacao(ByVal Tarefa As String, _
                               Optional ByVal OrigemSolicitacao As String = "N", _
                               Optional ByVal Centralizador As String = "", _
                               Optional ByVal CaixaEntrada As String = "", _
                               Optional ByVal Status As String = "PENDENTE", _
                               Optional ByVal COD_FIN As String = "", _
                               Optional ByVal TIPO_ESCRIT As String = "", _
                               Optional ByVal IND_SIT_ESP As String = "", _
                               Optional ByVal NUM_REC_ANTERIOR As String = "", _
                               Optional ByVal NOME As String = "", _
                               Optional ByVal CPF As String = "", _
                               Optional ByVal CRC As String = "", _
                               Optional ByVal CNPJ As String = "", _
                               Optional ByVal CEP As String = "", _
                               Optional ByVal ENDERECO As String = "", _
                               Optional ByVal NUM As String = "", _
                               Optional ByVal COMPL As String = "", _
                               Optional ByVal BAIRRO As String = "", _
                               Optional ByVal FONE As String = "", _
                               Optional ByVal FAX As String = "", _
                               Optional ByVal EMAIL As String = "", _
                               Optional ByVal COD_MUN As String = "", _
                               Optional ByVal Provisorio As String = "N", _
                               Optional ByVal ListaCaixaEntradasGeral As String = "", _
                               Optional ByVal ConnectionStringSPED As String = "", _
                               Optional ByVal Ano As String = "", _
                               Optional ByVal Mes As String = "", _
                               Optional ByVal TipoRemessa As String = "", _
                               Optional ByVal CODVER As String = "", _
                               Optional ByVal LimparCOD_CTA As String = "S", _
                               Optional ByVal EmailOperador As String = "", _
                               Optional ByVal UsuarioOperador As String = "", _
                               Optional ByVal DataInventario As String = "", _
                               Optional ByVal IgnorarH As String = "N", _
                               Optional ByVal ConnectionStringMYGASGER As String = "", _
                               Optional ByVal ServidorLocalRemoto As String = "", _
                               Optional ByVal CompetenciaAntiga As Boolean = False) As Boolean


        Try

            'Conectando ao Banco de Dados
            DB.ConnectionString = ConnectionStringMYGASGER

            ' The connection is opened only from the Closed state.
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' cmd is a field, so without this clear the previous call's parameters would remain.
            ' The extra values would then shift every later value out of line with its
            ' placeholder.
            cmd.Parameters.Clear()

            ' The column list and the VALUES list must stay in the same order. To add a column,
            ' insert it in both lists at matching positions.
            SQL = "INSERT INTO ValdaNoSolicitacoes ("
            SQL += " DataHora,"
            SQL += " Tarefa,"
            SQL += " OrigemSolicitacao,"
            SQL += " Centralizador,"
            SQL += " CaixaEntrada,"
            SQL += " Status,"
            SQL += " DataHoraStatus,"
            SQL += " COD_FIN,"
            SQL += " TIPO_ESCRIT,"
            SQL += " IND_SIT_ESP,"
            SQL += " NUM_REC_ANTERIOR,"
            SQL += " NOME,"
            SQL += " CPF,"
            SQL += " CRC,"
            SQL += " CNPJ,"
            SQL += " CEP,"
            SQL += " ENDERECO,"
            SQL += " NUM,"
            SQL += " COMPL,"
            SQL += " BAIRRO,"
            SQL += " FONE,"
            SQL += " FAX,"
            SQL += " EMAIL,"
            SQL += " COD_MUN,"
            SQL += " Provisorio,"
            SQL += " ListaCaixaEntradasGeral,"
            SQL += " ConnectionStringSPED,"
            SQL += " Ano,"
            SQL += " Mes,"
            SQL += " TipoRemessa,"
            SQL += " CODVER,"
            SQL += " LimparCOD_CTA,"
            SQL += " EmailOperador,"
            SQL += " UsuarioOperador,"
            SQL += " DataInventario,"
            SQL += " IgnorarH,"
            SQL += " ServidorLocalRemoto,"
            SQL += " CompetenciaAntiga"
            SQL += " ) VALUES ("
            ' DataHora is filled by the database server's clock through GETDATE(), not by a
            ' parameter. No AddWithValue follows, which keeps the parameter count equal to the
            ' number of "?" markers.
            SQL += "GETDATE(),"
            ' OleDb binds "?" markers by position, not by the names given to AddWithValue. Each
            ' AddWithValue must therefore come right after its own "?" in the same order.
            SQL += "?,"
            cmd.Parameters.AddWithValue("Tarefa", Tarefa)
            SQL += "?,"
            cmd.Parameters.AddWithValue("OrigemSolicitacao", OrigemSolicitacao)
            SQL += "?,"
            cmd.Parameters.AddWithValue("Centralizador", Centralizador)
            SQL += "?,"
            cmd.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada)
            SQL += "?,"
            cmd.Parameters.AddWithValue("Status", Status)
            ' DataHoraStatus is also stamped from the server clock. At insert time it gets the
            ' same kind of value as DataHora, with no parameter.
            SQL += "GETDATE(),"
            SQL += "?,"
            cmd.Parameters.AddWithValue("COD_FIN", COD_FIN)
            SQL += "?,"
            cmd.Parameters.AddWithValue("TIPO_ESCRIT", TIPO_ESCRIT)
            SQL += "?,"
            cmd.Parameters.AddWithValue("IND_SIT_ESP", IND_SIT_ESP)
            SQL += "?,"
            cmd.Parameters.AddWithValue("NUM_REC_ANTERIOR", NUM_REC_ANTERIOR)
            SQL += "?,"
            cmd.Parameters.AddWithValue("NOME", NOME)
            SQL += "?,"
            cmd.Parameters.AddWithValue("CPF", CPF)
            SQL += "?,"
            cmd.Parameters.AddWithValue("CRC", CRC)
            SQL += "?,"
            cmd.Parameters.AddWithValue("CNPJ", CNPJ)
            SQL += "?,"
            cmd.Parameters.AddWithValue("CEP", CEP)
            SQL += "?,"
            cmd.Parameters.AddWithValue("ENDERECO", ENDERECO)
            SQL += "?,"
            cmd.Parameters.AddWithValue("NUM", NUM)
            SQL += "?,"
            cmd.Parameters.AddWithValue("COMPL", COMPL)
            SQL += "?,"
            cmd.Parameters.AddWithValue("BAIRRO", BAIRRO)
            SQL += "?,"
            cmd.Parameters.AddWithValue("FONE", FONE)
            SQL += "?,"
            cmd.Parameters.AddWithValue("FAX", FAX)
            SQL += "?,"
            cmd.Parameters.AddWithValue("EMAIL", EMAIL)
            SQL += "?,"
            cmd.Parameters.AddWithValue("COD_MUN", COD_MUN)
            SQL += "?,"
            cmd.Parameters.AddWithValue("Provisorio", Provisorio)
            SQL += "?,"
            cmd.Parameters.AddWithValue("ListaCaixaEntradasGeral", ListaCaixaEntradasGeral)
            SQL += "?,"
            cmd.Parameters.AddWithValue("ConnectionStringSPED", ConnectionStringSPED)
            SQL += "?,"
            cmd.Parameters.AddWithValue("Ano", Ano)
            SQL += "?,"
            cmd.Parameters.AddWithValue("Mes", Mes)
            SQL += "?,"
            cmd.Parameters.AddWithValue("TipoRemessa", TipoRemessa)
            SQL += "?,"
            cmd.Parameters.AddWithValue("CODVER", CODVER)
            SQL += "?,"
            cmd.Parameters.AddWithValue("LimparCOD_CTA", LimparCOD_CTA)
            SQL += "?,"
            cmd.Parameters.AddWithValue("EmailOperador", EmailOperador)
            SQL += "?,"
            cmd.Parameters.AddWithValue("UsuarioOperador", UsuarioOperador)
            ' A blank or whitespace-only DataInventario writes a literal NULL and adds no
            ' parameter, so the remaining parameters stay aligned. Otherwise the text goes through
            ' CDate, which parses it with the current culture. Text that cannot be parsed throws
            ' and is reported by the generic catch. The date is sent as formatted text, not as a
            ' date value.
            If DataInventario.Trim.Length <> 0 Then
                SQL += "?,"
                cmd.Parameters.AddWithValue("DataInventario", Format(CDate(DataInventario), "yyyy/MM/dd"))
            Else
                SQL += "NULL,"
            End If
            SQL += "?,"
            cmd.Parameters.AddWithValue("IgnorarH", IgnorarH)
            SQL += "?,"
            cmd.Parameters.AddWithValue("ServidorLocalRemoto", ServidorLocalRemoto)
            SQL += "?"
            ' The Boolean is stored as "S" or "N", the same convention as the other flag columns.
            ' CStr is needed because IIf returns Object.
            cmd.Parameters.AddWithValue("CompetenciaAntiga", CStr(IIf(CompetenciaAntiga, "S", "N")))
            SQL += ")"

            'Gravando as alterações no banco
            cmd.Connection = DB
            cmd.CommandText = SQL
            ' This is the only statement that touches the database. An exception here skips the
            ' True assignment and goes to the catches, and Finally still closes the connection.
            cmd.ExecuteNonQuery()
            GravarSolicitacao = True


        Catch ex As OleDb.OleDbException
            ' OleDbException is caught before the general Exception because it derives from it. In
            ' the reverse order, this branch would never run.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally
            ' Closing here on every path, success or failure, lets the next call reset the
            ' connection string and open again.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Function

End Class
