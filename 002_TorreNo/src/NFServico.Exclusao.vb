' Deletes one service invoice, identified by ten key fields, from either the SPED tables or the
' buffer table, using the class's shared connection DB, command cmd and transaction objTran. The
' connection is opened and a transaction started or reused before any delete runs. All deletes in
' a call share that transaction and are committed together. On any error the transaction is rolled
' back and a new exception is thrown, and the connection is closed afterwards in every case.
Imports System.Data.OleDb

Partial Public Class NFServico

#Region "Declarações"

#End Region

#Region "Propriedades Públicas"

    '0100

    '0150

#End Region

#Region "Propriedades Privadas"

#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' BaseSPED True deletes from A170 and A100; False deletes only from Buffer_A100.
    ''' </summary>
    Public Sub ExcluiRegistro(ByVal BaseSPED As Boolean)

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Reuses a transaction already held in objTran; otherwise starts one and binds it to
            ' cmd so every delete below runs inside it.
            If objTran Is Nothing Then
                objTran = DB.BeginTransaction
                cmd.Transaction = objTran
            End If

            ' A170 rows are deleted before A100 rows, both matched on the same ten fields, each
            ' value wrapped by Funcoes.aspas.
            If BaseSPED Then

                SQL = "DELETE FROM A170"
                SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " AND ANO=" & Funcoes.aspas(ANO)
                SQL += " AND MES=" & Funcoes.aspas(MES)
                SQL += " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
                SQL += " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
                SQL += " AND COD_PART=" & Funcoes.aspas(COD_PART)
                SQL += " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
                SQL += " AND SER=" & Funcoes.aspas(SER)
                SQL += " AND SUB=" & Funcoes.aspas(OSUB) 'SUB está escapando usar a propriedade tipo string OSUB
                SQL += " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                SQL = "DELETE FROM A100"
                SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " AND ANO=" & Funcoes.aspas(ANO)
                SQL += " AND MES=" & Funcoes.aspas(MES)
                SQL += " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
                SQL += " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
                SQL += " AND COD_PART=" & Funcoes.aspas(COD_PART)
                SQL += " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
                SQL += " AND SER=" & Funcoes.aspas(SER)
                SQL += " AND SUB=" & Funcoes.aspas(OSUB) 'SUB está escapando usar a propriedade tipo string OSUB
                SQL += " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            Else

                SQL = "DELETE FROM Buffer_A100"
                SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " AND ANO=" & Funcoes.aspas(ANO)
                SQL += " AND MES=" & Funcoes.aspas(MES)
                SQL += " AND IND_OPER=" & Funcoes.aspas(IND_OPER)
                SQL += " AND IND_EMIT=" & Funcoes.aspas(IND_EMIT)
                SQL += " AND COD_PART=" & Funcoes.aspas(COD_PART)
                SQL += " AND COD_SIT=" & Funcoes.aspas(COD_SIT)
                SQL += " AND SER=" & Funcoes.aspas(SER)
                SQL += " AND SUB=" & Funcoes.aspas(OSUB) 'SUB está escapando usar a propriedade tipo string OSUB
                SQL += " AND NUM_DOC=" & Funcoes.aspas(NUM_DOC)
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            End If

            ' Commits every delete of this call together.
            objTran.Commit()

        Catch ex As OleDbException
            Dim mensagem As String : mensagem = ex.Message
            ' Rolls back the deletes, then rethrows with a prefix that tells database errors from
            ' other failures, keeping only the original message.
            If objTran IsNot Nothing Then objTran.Rollback()
            Throw New Exception("Aviso do Banco de Dados: " & mensagem)
        Catch ex As Exception
            Dim mensagem As String : mensagem = ex.Message
            If objTran IsNot Nothing Then objTran.Rollback()
            Throw New Exception("Mensagem do Processamento: " & mensagem)
        Finally
            ' Closes the connection whether the call succeeded or failed.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

    End Sub

#End Region

End Class
