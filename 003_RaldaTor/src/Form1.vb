''' <summary>
''' A form sized relative to frmMenu and filled with a WebBrowser that opens a fixed page when it
''' has no content. Three buttons share one handler that steps a zoom percentage between 50 and 150
''' in steps of 5 and applies it through the browser's ActiveX optical-zoom command. The exit button
''' hides the form rather than closing it.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Kept between clicks so each step builds on the last; 100 means actual size.
    ''' </summary>
    Private zoomvalue As Integer = 100

    Private Enum Exec
        OLECMDID_OPTICAL_ZOOM = 63
        OLECMDID_ZOOM = &H13
    End Enum
    Private Enum ExecOpt
        OLECMDEXECOPT_DODEFAULT = 0
        OLECMDEXECOPT_PROMPTUSER = 1
        OLECMDEXECOPT_DONTPROMPTUSER = 2
        OLECMDEXECOPT_SHOWHELP = 3
    End Enum

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = frmMenu.Width - 23
        Me.Height = frmMenu.Height - 170
        Me.CenterToScreen()

        WebBrowser1.Dock = DockStyle.Fill
        WebBrowser1.ScriptErrorsSuppressed = True

        If WebBrowser1.DocumentText.Trim.Length = 0 Then
            WebBrowser1.Navigate("http://blog.example")
        End If

    End Sub

    Private Sub btnZoonMais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnZoonMais.Click, btnZoonMenos.Click, btnZoonZero.Click

        ' Picks the action by the sender's Name, resolved at run time; for example, 150 plus 5 is
        ' clamped back to 150.
        If sender.name = "btnZoonZero" Then
            zoomvalue = 100
        ElseIf sender.name = "btnZoonMenos" Then
            zoomvalue -= 5
            If zoomvalue < 50 Then zoomvalue = 50
        ElseIf sender.name = "btnZoonMais" Then
            zoomvalue += 5
            If zoomvalue > 150 Then zoomvalue = 150
        End If

        Try
            Dim iWebBrowser2 As Object = Nothing
            Dim o As Object = WebBrowser1.ActiveXInstance
            ' Any exception from this run-time call is shown in a message box instead of
            ' propagating.
            o.ExecWB(Exec.OLECMDID_OPTICAL_ZOOM, ExecOpt.OLECMDEXECOPT_PROMPTUSER, zoomvalue, IntPtr.Zero)
        Catch ex As Exception
            MsgBox("Error:" & ex.Message)
        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Hide keeps the instance, so its page and zoom value remain for the next time the form is
        ' shown.
        Me.Hide()
    End Sub
End Class
