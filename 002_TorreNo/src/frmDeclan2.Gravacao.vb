' Saves the yearly opening and closing stock for the current CaixaEntrada by running one OLE DB
' batch that deletes any Declan row for that year and inserts the new values. btnAlterar unlocks
' the two stock boxes, and btnSalvar locks them before saving through the shared DB connection and
' cmd command.
Imports System.Data.OleDb
Partial Public Class frmDeclan2
    Inherits System.Windows.Forms.Form


    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        txtEstoqueInicial.Enabled = False
        txtEstoqueFinal.Enabled = False
        Try

            Me.Cursor = Cursors.WaitCursor

            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then DB.Open()


            ' The delete and the insert share one command text, so a year and box pair is replaced
            ' rather than duplicated. OLE DB placeholders are positional, so the four parameters
            ' must be added in this order.
            SQL = " Delete Declan"
            SQL += " where Ano = ?"
            SQL += " and CaixaEntrada = ?"


            SQL += " Insert Declan (Ano, CaixaEntrada, EstoqueInicial, EstoqueFinal)"
            SQL += " Values( ?,"
            SQL += "?,"
            SQL += Funcoes.SQLDecimal(txtEstoqueInicial.Text) + ","
            SQL += Funcoes.SQLDecimal(txtEstoqueFinal.Text) + ")"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            ' A year such as 2023 is sent as the string "2023".
            cmd.Parameters.AddWithValue("@Ano", CStr(dtpCompetencia.Value.Year))
            ' A Nothing CaixaEntrada is sent as an empty string.
            cmd.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, String.Empty))
            cmd.Parameters.AddWithValue("@Ano2", CStr(dtpCompetencia.Value.Year))
            cmd.Parameters.AddWithValue("@CaixaEntrada2", If(CaixaEntrada, String.Empty))
            cmd.ExecuteNonQuery()
            MsgBox("Alteração realizada com sucesso!", MsgBoxStyle.Information)

            txtEstoqueInicial.Enabled = False
            txtEstoqueFinal.Enabled = False


        Catch ex As OleDbException

            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            btnImprimir.Enabled = False
        Catch ex As Exception

            MsgBox(ex.Message)
            btnImprimir.Enabled = False
        Finally

            Me.Cursor = Cursors.Default
            cmd.Parameters.Clear()
            ' The connection is closed on success and on failure, so the next save's Closed check
            ' reopens it.
            If DB.State = ConnectionState.Open Then DB.Close()


        End Try

    End Sub

    Private Sub btnAlterar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlterar.Click
        txtEstoqueInicial.Enabled = True
        txtEstoqueFinal.Enabled = True
    End Sub

End Class
