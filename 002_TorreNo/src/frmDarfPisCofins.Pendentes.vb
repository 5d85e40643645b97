''' <summary>
''' Handlers moved here verbatim from the pieces named above each one, because the screen they open
''' exists nowhere (the line above each says which). This piece stays in the left-out block; once the
''' screen builds, the handler goes back to its piece.
''' </summary>
Partial Public Class frmDarfPisCofins

    ' BtnVizualizarDarfs_Click, from frmDarfPisCofins.RecalculoDARF.vb: opens a screen that exists nowhere: frmDarfDetalhes
    Private Sub BtnVizualizarDarfs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVizualizarDarfs.Click

        Dim Vizualizar As New frmDarfDetalhes

        Vizualizar.Text = "Vizualizar Status Darfs Anteriores (" & CaixaEntrada & ")"

        Vizualizar.CaixaEntrada = CaixaEntrada
        Me.Cursor = Cursors.WaitCursor

        ' Lets the wait cursor appear before the modal dialog opens.
        Application.DoEvents()

        Vizualizar.ShowDialog()

    End Sub

End Class
