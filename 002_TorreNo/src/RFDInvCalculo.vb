''' <summary>
''' Inventory rules of the centralizer base (Diversos.ConnectionStringDB). RFDInvCFOP lists the
''' CFOPs whose documents move the inventory; frmRFDInvGestaoCFOP moves CFOPs of the CFOP table
''' (rfdcfop) in and out of it.
''' </summary>
Partial Public Class RFDInvCalculo

    Private ConnectionStringDB As String = Diversos.ConnectionStringDB

    ''' <summary>
    ''' Fills lstNaoExiste with the CFOPs that do not move the inventory and lstExiste with those
    ''' that do, each as code and description. Tipo "E" keeps the entry CFOPs (1, 2, 3), "S" the
    ''' exit ones (5, 6, 7); anything else keeps all.
    ''' </summary>
    Public Sub SelectGestaoCFOP(ByVal lstNaoExiste As ListView, ByVal lstExiste As ListView, ByVal Tipo As String)
        Dim SQL As String = "SELECT c.CFOP, c.Descricao, Existe = CASE WHEN i.CFOP IS NULL THEN 'N' ELSE 'S' END" &
            " FROM rfdcfop c (nolock) LEFT JOIN RFDInvCFOP i (nolock) ON i.CFOP = c.CFOP"
        If Tipo = "E" Then
            SQL &= " WHERE LEFT(c.CFOP, 1) IN ('1','2','3')"
        ElseIf Tipo = "S" Then
            SQL &= " WHERE LEFT(c.CFOP, 1) IN ('5','6','7')"
        End If
        SQL &= " ORDER BY c.CFOP"

        For Each Lista As ListView In {lstNaoExiste, lstExiste}
            Lista.Items.Clear()
            Lista.Columns.Clear()
            Lista.View = View.Details
            Lista.FullRowSelect = True
            Lista.Columns.Add("CFOP", 60)
            Lista.Columns.Add("Descrição", 400)
        Next

        Try
            Using DB As New OleDb.OleDbConnection(ConnectionStringDB)
                Using cmd As New OleDb.OleDbCommand(SQL, DB)
                    DB.Open()
                    Using RS As OleDb.OleDbDataReader = cmd.ExecuteReader
                        While RS.Read
                            Dim Lista As ListView = If(RS("Existe").ToString = "S", lstExiste, lstNaoExiste)
                            Lista.Items.Add(RS("CFOP").ToString.Trim).SubItems.Add(RS("Descricao").ToString.Trim)
                        End While
                    End Using
                End Using
            End Using
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>Acao "I" puts the CFOP among those that move the inventory, "D" takes it out.</summary>
    Public Sub AtualizaCFOP(ByVal Acao As String, ByVal CFOP As String)
        Dim SQL As String
        If Acao = "I" Then
            SQL = "IF NOT EXISTS (SELECT 1 FROM RFDInvCFOP WHERE CFOP = ?) INSERT INTO RFDInvCFOP (CFOP) VALUES (?)"
        Else
            SQL = "DELETE FROM RFDInvCFOP WHERE CFOP = ?"
        End If
        Try
            Using DB As New OleDb.OleDbConnection(ConnectionStringDB)
                Using cmd As New OleDb.OleDbCommand(SQL, DB)
                    cmd.Parameters.AddWithValue("@CFOP", CFOP.Trim)
                    If Acao = "I" Then cmd.Parameters.AddWithValue("@CFOPNovo", CFOP.Trim)
                    DB.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

End Class
