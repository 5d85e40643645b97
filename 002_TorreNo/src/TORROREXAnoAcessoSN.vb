''' <summary>
''' Asks for the competence (month and year) the Simples Nacional is opened for; the menu reads
''' Ano and Mes after ShowDialog and opens the screen of the rules of that year.
''' </summary>
Public Class TORROREXAnoAcessoSN
    Inherits System.Windows.Forms.Form

    Public Ano As String = ""
    Public Mes As String = ""

    Friend WithEvents dtpCompetencia As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "MM/yyyy", .ShowUpDown = True,
                                                                 .Location = New Point(110, 20), .Size = New Size(90, 20), .Name = "dtpCompetencia"}
    Friend WithEvents lblCompetencia As New Label With {.Text = "Competência:", .Location = New Point(15, 23), .AutoSize = True, .Name = "lblCompetencia"}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(125, 60), .Size = New Size(75, 23), .Name = "btnOK"}

    Public Sub New()
        Text = "Simples Nacional - Competência"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(220, 95)
        Controls.AddRange(New Control() {lblCompetencia, dtpCompetencia, btnOK})
        AcceptButton = btnOK
        dtpCompetencia.Value = New Date(Now.Year, Now.Month, 1)
        Ano = dtpCompetencia.Value.Year.ToString
        Mes = dtpCompetencia.Value.Month.ToString
    End Sub

    Private Sub dtpCompetencia_ValueChanged(sender As Object, e As EventArgs) Handles dtpCompetencia.ValueChanged
        Ano = dtpCompetencia.Value.Year.ToString
        Mes = dtpCompetencia.Value.Month.ToString
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
