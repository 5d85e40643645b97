' Gives two lookups: the entry boxes served by one centralizer on a given SPED server and
' database, as pipe-separated text, and a per-box count of Buffer_C100 documents that match rows
' in Buffer_AjusteCreditoPerdas. The first lookup reuses the instance connection but points it at
' Diversos.ConnectionStringDB2. The second opens its own connection from the string passed in.
' Both show errors in a message box instead of throwing.
Imports System.Data
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports RaldaTor

Public Class Dados

    'Conectar na base de dados SQL
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private objTran As OleDbTransaction
    Private RS As OleDbDataReader
    Private SQL As String = ""
    Private CaixaEntrada As String = ""
    Private ANO As String = ""
    Private MES As String = ""

    ''' <summary>
    ''' The connection string set here is replaced by RetornaGrupoCaixasEntrada before it opens the
    ''' connection.
    ''' </summary>
    Public Sub New(ByVal _Ano As String, ByVal _Mes As String, ByVal _CaixaEntrada As String)
        DB.ConnectionString = Diversos.ConnectionStringDB
        cmd.Connection = DB
        ANO = _Ano
        MES = _Mes
        CaixaEntrada = _CaixaEntrada
    End Sub

    ''' <summary>
    ''' Example: rows (001, Alfa) and (002, Beta) return "001-Alfa|002-Beta" and set
    ''' ListaCaixasEntradas to "001|002|". The returned text loses its trailing pipe; the ByRef list
    ''' keeps it.
    ''' </summary>
    Public Function RetornaGrupoCaixasEntrada(ByRef ListaCaixasEntradas As String, ByVal TSPED As String, ByVal IPServidorSPED As String, ByVal NomeDatabaseSPED As String) As String
        RetornaGrupoCaixasEntrada = ""
        ListaCaixasEntradas = ""
        Try
            ' Assigned while the connection is closed, because ADO.NET does not allow the
            ' connection string of an open connection to be changed. The new value stays on this
            ' instance.
            DB.ConnectionString = Diversos.ConnectionStringDB2
            If DB.State = ConnectionState.Closed Then DB.Open()
            Dim ContadorDeNomes As String = ""
            Dim CaixasEntradasJuntas As String = ""

            Me.SQL = "select Identificacao, Nome from RFDCaixaEntrada (nolock)"
            Me.SQL = Me.SQL & " where Centralizador = " & Me.Funcoes.aspas(Diversos.IDCentralizador)
            Me.SQL = Me.SQL & " and IPServidorSPED = " & Me.Funcoes.aspas(IPServidorSPED)
            Me.SQL = Me.SQL & " and NomeDatabaseSPED = " & Me.Funcoes.aspas(NomeDatabaseSPED)

            Me.SQL = Me.SQL & "and Status <> 'B'"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            While RS.Read
                ContadorDeNomes = RS("Identificacao").ToString.Trim & "-" & RS("Nome").ToString.Trim
                CaixasEntradasJuntas = CaixasEntradasJuntas & ContadorDeNomes & "|"
                ListaCaixasEntradas = ListaCaixasEntradas & RS("Identificacao").ToString.Trim & "|"
            End While
            RS.Close()

            ' With no rows nothing is cut, and an empty string is returned.
            If CaixasEntradasJuntas.Trim.Length > 0 Then
                CaixasEntradasJuntas = CaixasEntradasJuntas.Substring(0, CaixasEntradasJuntas.Length - 1)
            End If

            If DB.State = ConnectionState.Open Then DB.Close()
            RetornaGrupoCaixasEntrada = CaixasEntradasJuntas

        Catch ex As OleDbException
            ' On error the return value stays empty, but ListaCaixasEntradas may already hold
            ' identifiers read before the failure.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally
            If RS IsNot Nothing AndAlso Not RS.IsClosed Then RS.Close()
            If DB.State <> ConnectionState.Closed Then DB.Close()

        End Try

    End Function

    ''' <summary>
    ''' Returns one "Quantidade = N" line per box, with the prefix "CaixaEntrada = X - " when
    ''' Contexto is "F". The result is empty when nothing matches or after an error.
    ''' </summary>
    Public Function TrazQtdeAjustePerdaSemSalvar(ByVal Contexto As String, ByVal CaixaEntrada As String, ByVal Ano As String, ByVal Mes As String, ByVal ConnectionStringDB As String) As String
        Dim SQL As String = ""
        ' The local connection, command and SQL shadow the instance fields, so this method ignores
        ' the constructor's values.
        Dim Conexao As New OleDbConnection
        Dim cmd As New OleDbCommand
        Conexao.ConnectionString = ConnectionStringDB
        cmd.Connection = Conexao

        Dim Qtde As String = ""
        Dim RS As OleDbDataReader

        Try

            If Conexao.State = ConnectionState.Closed Then Conexao.Open()

            SQL = " SELECT distinct b.CaixaEntrada, b.num_doc"
            ' #TempAjuste belongs to this call's own connection session; the first statement fills
            ' it and the final SELECT in the same batch reads it.
            SQL = SQL & " into #TempAjuste"
            SQL = SQL & " From Buffer_C100 b"
            SQL = SQL & " LEFT JOIN Buffer_AjusteCreditoPerdas p"
            SQL = SQL & " ON b.Ano = p.ano and b.Mes = p.Mes"
            SQL = SQL & " And b.CaixaEntrada = p.CaixaEntrada"
            SQL = SQL & " And b.IND_OPER = p.IND_OPER"
            SQL = SQL & " And b.IND_EMIT = p.IND_EMIT"
            SQL = SQL & " And b.COD_PART = p.COD_PART"
            SQL = SQL & " And b.COD_MOD  = p.COD_MOD"
            SQL = SQL & " And b.COD_SIT  = p.COD_SIT"
            SQL = SQL & " And b.SER      = p.SER"
            SQL = SQL & " And b.NUM_DOC  = p.NUM_DOC"
            SQL = SQL & " And b.C170_NUM_ITEM = p.C170_NUM_ITEM"
            SQL = SQL & " And  b.C170_COD_ITEM = p.C170_COD_ITEM"


            ' "S" limits the query to the exact box; "F" covers every box whose identifier shares
            ' its first eight characters, e.g. 12345678 from 123456780001.
            If Contexto = "S" Then
                'Coloca a CaixaEntrada
                SQL = SQL & " Where" & Chr(9) & "b.CaixaEntrada = " & Me.Funcoes.aspas(CaixaEntrada)
            ElseIf Contexto = "F" Then
                SQL = SQL & " Where" & Chr(9) & "substring(b.CaixaEntrada, 1, 8) = " & Me.Funcoes.aspas(Mid(CaixaEntrada, 1, 8))
            End If

            SQL = SQL & " And b.C170_CFOP = '5927'"
            SQL = SQL & " And b.COD_SIT" & vbTab & "  = '0'"

            SQL = SQL & " And b.Ano =" & Me.Funcoes.aspas(Ano)
            SQL = SQL & " And b.Mes =" & Me.Funcoes.aspas(Mes)
            SQL = SQL & " And b.IND_OPER = '1'"
            SQL = SQL & " And b.Status = 'C'"
            ' Because p.OrigemTela is tested in WHERE, documents with no matching adjustment row
            ' drop out, since their p columns are null.
            SQL = SQL & " And p.OrigemTela = 0"

            ' A document number is excluded when, in the same period and scope, any other outgoing
            ' row with COD_SIT '0' and that number has a Status other than 'C'.
            SQL = SQL & " And b.NUM_DOC Not In ( Select distinct BUffer_c100.NUM_DOC from BUffer_c100 "
            SQL = SQL & " Where Buffer_c100.ano = " & Me.Funcoes.aspas(Ano)
            SQL = SQL & " And Buffer_c100.Mes = " & Me.Funcoes.aspas(Mes)
            If Contexto = "S" Then
                SQL = SQL & " And Buffer_c100.CaixaEntrada = " & Me.Funcoes.aspas(CaixaEntrada)
            ElseIf Contexto = "F" Then
                SQL = SQL & " And substring(Buffer_c100.CaixaEntrada, 1, 8) = " & Me.Funcoes.aspas(Mid(CaixaEntrada, 1, 8))
            End If
            SQL = SQL & " And Buffer_c100.IND_OPER = '1' "
            SQL = SQL & " And Buffer_c100.COD_SIT = '0' "
            SQL = SQL & " And Buffer_c100.Status <> 'C' )"

            SQL = SQL & " Group by b.CaixaEntrada, b.num_doc"

            SQL = SQL & " select distinct CaixaEntrada, QUANT = COUNT(*) from #TempAjuste group by CaixaEntrada"

            cmd.CommandText = SQL

            RS = cmd.ExecuteReader

            While RS.Read

                If Contexto = "F" Then
                    Qtde &= "CaixaEntrada = " & RS("CaixaEntrada").ToString.Trim & " - "
                End If

                Qtde &= "Quantidade = " & RS("QUANT").ToString.Trim & vbNewLine

            End While

            RS.Close()

        Catch ex As OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally
            If Conexao.State = ConnectionState.Open Then Conexao.Close()

        End Try

        Return Qtde

    End Function

End Class
