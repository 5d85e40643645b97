' Works as a confirmation dialog: Save sets lblFlagSalvar to "S" and closes only after the
' permission check, a UF choice and a yes/no prompt, while Exit sets "N", so the label records how
' the form closed. When Diversos.MatrizExportarSefaz is False, Ctrl+C and losing focus both
' overwrite the clipboard with a fixed marker string.
Partial Public Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

#Region "Botões"
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        lblFlagSalvar.Text = "N"
        Me.Close()
    End Sub
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Diversos.MatrizManutencaoSefaz = False Then
            MsgBox("Voce Não Tem Permissão para esta Funcionalidade.", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf cmbuf.Text.Trim.Length = 0 Or cmbuf.Text = "<*>" Then
            MsgBox("Selecione uma UF.", MsgBoxStyle.Information, "MENSAGEM")
        ElseIf MsgBox("Deseja Salvar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        Else
            lblFlagSalvar.Text = "S"
            Me.Close()
        End If
    End Sub
#End Region

#Region "Eventos do Formulário"
    ''' <summary>
    ''' This handles both KeyDown and KeyUp, so the body runs for the press and again for the
    ''' release.
    ''' </summary>
    Private Sub Form_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            If Not Me.ActiveControl.Name Is Nothing Then MsgBox(Me.ActiveControl.Name.ToString.Replace("txt", ""))
        ElseIf Diversos.MatrizExportarSefaz = False Then
            ' Ctrl+C puts the marker text on the clipboard in place of whatever was just copied.
            If e.Control And e.KeyCode = Keys.C Then
                Try
                    Clipboard.Clear()
                    Application.DoEvents()
                    Clipboard.SetDataObject("copia_não_autorizada")
                    Application.DoEvents()
                Catch ex As Exception
                    ' Out-of-memory errors show their raw message, and any other error gets an
                    ' "Erro no Clipboard" prefix.
                    If ex.Message.ToUpper.IndexOf("OutOfMemory".ToUpper) >= 0 Then
                        MsgBox(ex.Message)
                    Else
                        MsgBox("Erro no Clipboard: " & ex.Message)
                    End If
                End Try
            End If
        Else
            If e.Control And e.KeyCode = Keys.V And Me.ActiveControl.Name = "DataGridView1" Then
            End If
        End If
    End Sub
    Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Switching away from the form overwrites the clipboard the same way. Other exception
        ' types still propagate.
        If Diversos.MatrizExportarSefaz = False Then
            Try
                Clipboard.Clear()
                Application.DoEvents()
                Clipboard.SetDataObject("copia_não_autorizada")
                Application.DoEvents()
            Catch ex As System.Runtime.InteropServices.ExternalException
                ' Clipboard held open by another program; leave it as it is.
            End Try
        End If
    End Sub
#End Region

End Class
