' On load, the form copies the shared identifier, name and IE values into two matching sets of
' text boxes. It then looks up phone and email for that identifier and fills both sets.
' PreencheInfoContribuinte uses the shared DB connection, cmd command and RS reader, and resets
' them when done. Printing starts disabled, and both stock fields are locked at "0,00".
Imports System.Data.OleDb
Imports System.Security.Cryptography

Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmDeclan2
    Inherits System.Windows.Forms.Form

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            txtCNPJ.Text = CaixaEntrada.Trim
            txtRazaoSocial.Text = CaixaEntradaNome.Trim
            txtIE.Text = CaixaEntradaIE.Trim
            txtCNPJ2.Text = CaixaEntrada.Trim
            txtRazaoSocial2.Text = CaixaEntradaNome.Trim
            txtIE2.Text = CaixaEntradaIE.Trim
            ' This runs after the boxes are filled, but it queries by CaixaEntrada itself rather
            ' than by the text box contents.
            PreencheInfoContribuinte()
            lblAno.Text = "Ano " & dtpCompetencia.Value.Year
            lblAno2.Text = "Ano " & dtpCompetencia.Value.Year
            btnImprimir.Enabled = False
            txtEstoqueInicial.Text = "0,00"
            txtEstoqueFinal.Text = "0,00"
            txtEstoqueInicial.Enabled = False
            txtEstoqueFinal.Enabled = False
            Me.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Sub PreencheInfoContribuinte()
        Try
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            cmd.Connection = DB
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "select OptanteSimplesNacional, Telefone, CodigoCidade, Email, Contato from TORROREXCaixaEntrada "
            ' OLE DB binds "?" markers by position, so the order of added parameters matters and
            ' the @Identificacao name is only a label.
            SQL += "where Identificacao = ?"

            cmd.CommandText = SQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Identificacao", CaixaEntrada)
            cmd.CommandTimeout = 0
            RS = cmd.ExecuteReader

            ' If several rows match, the last row's values remain. If none match, the boxes keep
            ' their earlier text.
            While RS.Read()
                txtTelefone.Text = RS.Item("Telefone").ToString.Trim
                txtEmail.Text = RS.Item("Email").ToString.Trim
                txtTelefone2.Text = RS.Item("Telefone").ToString.Trim
                txtEmail2.Text = RS.Item("Email").ToString.Trim
            End While

            RS.Close()
        Catch ex As OleDbException
            MsgBox("Mensagem do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            ' Finally also runs after Exit Sub in the catch block, so parameters are cleared and
            ' the connection is closed on every path.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        Close()
        Dispose()

    End Sub

End Class
