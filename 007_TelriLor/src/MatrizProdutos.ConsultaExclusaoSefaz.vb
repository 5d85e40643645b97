' Checks whether a row exists in EFDMatrizProdutosSefaz, and deletes one, each matched on product,
' UF and start-of-validity date. Every call opens its own OleDb connection and closes it in
' Finally. Product and UF are bound as positional parameters, while the date is appended as the
' text returned by Funcoes.SQLDate. Errors are shown in a message box and the caller just gets
' False.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Partial Public Class MatrizProdutos
#Region "Sefaz Matriz"
    Public Function SelectSefaz(ByVal Produto As String, ByVal UF As String, ByVal VigenciaInicio As String) As Boolean
        Dim xReader As OleDbDataReader
        Dim xStatus As Boolean = False
        Dim xConn As New OleDbConnection
        Dim xComm As New OleDbCommand
        Dim xSQL As String = ""
        xConn.ConnectionString = _ConnectionStringDB
        xComm.Connection = xConn
        Try
            If xConn.State = ConnectionState.Closed Then
                xConn.Open()
            End If
            xSQL = "select Produto from EFDMatrizProdutosSefaz with (NOLOCK)"
            xSQL += " where Produto = ?"
            ' OleDb placeholders are positional, so parameters must be added in the same order as
            ' the ? marks. A Nothing product is sent as an empty string.
            xComm.Parameters.AddWithValue("Produto", If(Produto, ""))
            xSQL += " and UF = ?"
            xComm.Parameters.AddWithValue("UF", If(UF, ""))
            xSQL += " and VigenciaInicio = " & Funcoes.SQLDate(VigenciaInicio, "S", "")
            xComm.CommandText = xSQL
            xReader = xComm.ExecuteReader
            ' Only the existence of a first row matters. With no match, or with an error caught
            ' below, xStatus stays False.
            If xReader.Read Then
                xStatus = True
            End If
            xReader.Close()
        Catch exc As OleDbException
            MsgBox("Erro No Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' This runs whether the query succeeded or threw, so no connection is left open.
            If xConn.State = ConnectionState.Open Then
                xConn.Close()
            End If
        End Try
        Return xStatus
    End Function
    Public Function ExcluirSefaz(ByVal Produto As String, ByVal UF As String, ByVal VigenciaInicioPK As String) As Boolean
        Dim xStatus As Boolean = False
        Dim xConn As New OleDbConnection
        Dim xComm As New OleDbCommand
        Dim xSQL As String = ""
        xConn.ConnectionString = _ConnectionStringDB
        xComm.Connection = xConn
        Try
            If xConn.State = ConnectionState.Closed Then
                xConn.Open()
            End If
            xSQL = "delete EFDMatrizProdutosSefaz "
            xSQL += " where Produto = ?"
            xComm.Parameters.AddWithValue("Produto", If(Produto, ""))
            xSQL += " and UF = ?"
            ' Unlike SelectSefaz, UF is trimmed here. A Nothing UF throws inside the Try, so it is
            ' reported by the general handler and the method returns False.
            xComm.Parameters.AddWithValue("UF", UF.Trim)
            xSQL += " and VigenciaInicio = " & Funcoes.SQLDate(VigenciaInicioPK, "S", "")
            xComm.CommandText = xSQL
            xComm.ExecuteNonQuery()
            ' True only means the delete ran without error. The affected-row count is not checked,
            ' so a key matching no row still returns True.
            xStatus = True
        Catch exc As OleDbException
            MsgBox("Erro No Banco de Dados: " & exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If xConn.State = ConnectionState.Open Then
                xConn.Close()
            End If
        End Try
        Return xStatus
    End Function
#End Region
End Class
