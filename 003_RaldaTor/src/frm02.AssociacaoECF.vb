' Opens the frm02E dialog when the associate button is clicked, but only if chkECF is checked,
' passing it the trimmed interventor, identification and name fields. It also trims and
' upper-cases the name field whenever it loses focus.
Partial Public Class frm02
    Inherits System.Windows.Forms.Form


#Region "BOTÃO ASSOCIAR ECF"
    Private Sub btnAssociar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssociar.Click

        If chkECF.Checked = False Then
            MsgBox("Caixa de Entrada Não Possui Habilitação para Transferir ECFs", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        ' ShowDialog blocks until frm02E closes, so values are assigned beforehand.
        With New frm02E
            .lblInterventor.Text = txtCNPJInterventor.Text.Trim
            .lblNomeInterventor.Text = txtNomeInterventor.Text.Trim
            .Identificacao = txtIdentificacao.Text.Trim
            .RazaoSocial = txtNome.Text.Trim
            .ShowDialog()
        End With

    End Sub
#End Region

#Region "LOST FOCUS"
    Private Sub txtNome_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.LostFocus
        txtNome.Text = txtNome.Text.Trim.ToUpper
    End Sub
#End Region


End Class
