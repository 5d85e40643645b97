' Dialog that copies the typed number, responsible name and function, plus IndAtiv, into frm08
' when OK is pressed, then closes.
Imports System.Windows.Forms

Public Class RaldaTor_MapaResumo
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public IndAtiv As String = ""


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Val reads only the leading digits, so blank or non-numeric text gives 0, and CInt rounds
        ' any fraction.
        frm08.Numeracao = CInt(Val(txtNumeracao.Text.Trim()))
        frm08.NomeResponsavel = txtNomeResponsavel.Text.Trim()
        frm08.Funcao = txtFuncao.Text.Trim()
        frm08.IndAtiv = IndAtiv
        Me.Close()
        Me.Dispose()

    End Sub

End Class
