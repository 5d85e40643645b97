' Checks the day-range filter against the competence month and keeps the two CFOP filter boxes
' mutually exclusive.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form



    Private Sub txtAte_Leave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ComData As String

        ' With no start day, the end day is cleared too.
        If txtDe.Text.Trim.Length = 0 Then
            txtAte.Text = ""
            Exit Sub
        End If
        If txtAte.Text.Trim.Length = 0 Then
            ' An empty end day defaults to the first two characters returned for the competence
            ' month's last day.
            txtAte.Text = Mid(Func_Ultimo_Dia_Mes(Format(dtpCompetencia.Value, "yyyy"), Format(dtpCompetencia.Value, "MM")), 1, 2)
            Exit Sub
        End If
        ComData = txtAte.Text + "/" + Format(dtpCompetencia.Value, "MM/yyyy")

        If Not IsDate(ComData) Then
            ' An impossible day becomes the month's real last day: for April, "31" fails IsDate,
            ' and 01/05 minus one day gives "30".
            txtAte.Text = Format(DateAdd(DateInterval.Day, -1, CDate("01/" + Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))), "dd")
        End If
        ' Val compares the days as numbers, so an end before the start is cleared.
        If Val(txtDe.Text) > Val(txtAte.Text) Then
            txtAte.Text = ""
        End If
    End Sub


    Private Sub txtCFOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCFOP.TextChanged, txtCFOPNao.TextChanged
        ' Text in either box disables the other, and emptying it enables the other again.
        Select Case sender.Name
            Case "txtCFOP"
                txtCFOPNao.Enabled = True
                If sender.Text.Length <> 0 Then
                    txtCFOPNao.Enabled = False
                End If
            Case "txtCFOPNao"
                txtCFOP.Enabled = True
                If sender.Text.Length <> 0 Then
                    txtCFOP.Enabled = False
                End If
        End Select
    End Sub



End Class
