Partial Public Class frm02

    ' The handler of frm02.ValidacaoInscSubst.vb that opens frmCadNFC, a screen that exists nowhere.

    ' from frm02.ValidacaoInscSubst.vb
    Private Sub btnAssocciaNFC_Click(sender As Object, e As EventArgs) Handles btnAssocciaNFC.Click
        ' Each click opens a new modal dialog with trimmed values from this screen.
        Dim Frm As New frmCadNFC
        Frm.lblInterventor.Text = txtCNPJInterventor.Text.Trim
        Frm.lblNomeInterventor.Text = txtNomeInterventor.Text.Trim
        Frm.Identificacao = txtIdentificacao.Text.Trim
        Frm.RazaoSocial = txtNome.Text.Trim
        Frm.ShowDialog()

    End Sub
End Class
