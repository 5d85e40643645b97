' Responds to a double-click on the form by setting a local integer to zero.
Partial Public Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    Private Sub frmMatrizConsultaSefaz_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        Dim c As Integer = 0
    End Sub
End Class
