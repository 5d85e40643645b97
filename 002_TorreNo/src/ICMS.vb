' Reads and updates, over OLE DB, the last closed competence of one CaixaEntrada in the
' TORROREXGadGetCompetencia table. Both methods share the connection and command fields. Each call
' sets the connection string, opens the connection if it is closed, runs parameterised SQL and
' closes the connection in Finally. Errors go to a message box instead of being thrown, so callers
' see only empty outputs or a False result. ConnectionStringDB and UsuarioLogin come from the
' imported modules.
Imports System.Data
Imports System.Data.OleDb

Imports TORROREXFuncoes
Imports ValdaNo.Diversos

Public Class ICMS

    ''' <summary>
    ''' Used only after a successful close, to record the action against the month and year.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' The connection and command are reused by both methods, and the connection string is
    ''' reassigned on every call.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction

    Dim RS As OleDbDataReader
    Dim SQL As String

    Public DataSet As New DataSet


    ''' <summary>
    ''' All four outputs are reset to "" first, so they stay empty when there is no matching row or
    ''' an error occurs.
    ''' </summary>
    Public Sub VerificarCompetenciaAberta(ByVal CaixaEntrada As String,
                                          ByRef UltimaDataCompetencia As String,
                                          ByRef UsuarioCompetencia As String,
                                          ByRef DataHoraFechamentoUltimaCompetencia As String,
                                          ByRef QtdeAtrasados As String)
        UltimaDataCompetencia = ""
        UsuarioCompetencia = ""
        DataHoraFechamentoUltimaCompetencia = ""
        QtdeAtrasados = ""

        ' CONECTAR AO BANCO DE DADOS
        DB.ConnectionString = ConnectionStringDB

        cmd.Connection = DB

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' The subquery takes the latest DataHoraUltimoStatusSefaz from rows of the same
            ' CaixaEntrada whose Ano and Mes match the last closed date. For example, a closed
            ' date in month 3 of a year Y matches Mes 3 and Ano Y.
            SQL = "select distinct UsuarioCompetenciaFechadaSefaz,"
            SQL = SQL & "UltimaDataCompetenciaFechadaSefaz, "
            SQL = SQL & "DataHoraFechamentoUltimaCompetenciaSefaz = "
            SQL = SQL & "(select max(DataHoraUltimoStatusSefaz)   "
            SQL = SQL & " from  TORROREXGadGetCompetencia cc (nolock)"
            SQL = SQL & " where	cc.CaixaEntrada = c.CaixaEntrada"
            SQL = SQL & " and  cc.Ano		    =  datepart(year,c.UltimaDataCompetenciaFechadaSefaz) "
            SQL = SQL & " and  cc.Mes			=  datepart(month,c.UltimaDataCompetenciaFechadaSefaz)  )"
            SQL = SQL & " from  TORROREXGadGetCompetencia c (nolock)"
            ' OLE DB binds ? placeholders by position, so parameter names are ignored and only the
            ' order in which they are added matters.
            SQL = SQL & " where CaixaEntrada = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            RS = cmd.ExecuteReader
            ' Only the first row is read, and any further distinct rows are ignored.
            If RS.Read Then

                UsuarioCompetencia = RS("UsuarioCompetenciaFechadaSefaz").ToString.Trim

                ' The DBNull checks leave the output empty instead of formatting a null value.
                If Not IsDBNull(RS("UltimaDataCompetenciaFechadaSefaz")) Then
                    UltimaDataCompetencia = Format(RS("UltimaDataCompetenciaFechadaSefaz"), "dd/MM/yyyy")
                End If

                If Not IsDBNull(RS("DataHoraFechamentoUltimaCompetenciaSefaz")) Then
                    DataHoraFechamentoUltimaCompetencia = Format(RS("DataHoraFechamentoUltimaCompetenciaSefaz"), "dd/MM/yyyy HH:mm:ss")
                End If

            End If
            RS.Close()

        Catch ex As OleDbException
            Dim Message As String = ex.Message

            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            MsgBox("Aviso do Banco de Dados: " + Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Catch ex As Exception
            Dim Message As String = ex.Message

            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            MsgBox("Erro: " + Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Returns True only if the update and the status call both finish. If CDate cannot parse
    ''' UltimaDataCompetencia under the current culture, the exception is caught and the result
    ''' stays False.
    ''' </summary>
    Public Function zFecharCompetenciaAberta(ByVal CaixaEntrada As String, ByRef UltimaDataCompetencia As String) As Boolean
        zFecharCompetenciaAberta = False

        ' CONECTAR AO BANCO DE DADOS
        DB.ConnectionString = ConnectionStringDB

        cmd.Connection = DB

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "update TORROREXGadGetCompetencia set "
            SQL = SQL & " UltimaDataCompetenciaFechadaSefaz = ?,"
            SQL = SQL & " UsuarioCompetenciaFechadaSefaz = ?"
            SQL = SQL & " where CaixaEntrada = ?"
            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' The three values are added in the same order as the placeholders: date, user,
            ' CaixaEntrada.
            cmd.Parameters.AddWithValue("@UltimaDataCompetencia", Format(CDate(UltimaDataCompetencia), "yyyy/MM/dd"))
            cmd.Parameters.AddWithValue("@UsuarioLogin", UsuarioLogin)
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.ExecuteNonQuery()

            ' Month is padded to two digits and year to four, so month 3 becomes "03".
            Dim Mes As String = Format(CDate(UltimaDataCompetencia).Month, "00")
            Dim Ano As String = Format(CDate(UltimaDataCompetencia).Year, "0000")
            Funcoes.AtualizaStatusAcaoCompetencia(ConnectionStringDB, UsuarioLogin, CaixaEntrada, Mes, Ano, "F", "", "S")

            zFecharCompetenciaAberta = True

        Catch ex As OleDbException
            Dim Message As String = ex.Message

            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            MsgBox("Aviso do Banco de Dados: " + Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Catch ex As Exception
            Dim Message As String = ex.Message

            If Not objTran Is Nothing Then
                objTran.Rollback()
            End If
            MsgBox("Erro: " + Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Function
        Finally
            ' Runs even after the Exit Function in a Catch block, so the connection is closed on
            ' every path.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try


    End Function

End Class
