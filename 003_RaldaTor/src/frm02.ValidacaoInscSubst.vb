' Validates and normalizes cell edits in a grid of state registrations, covering the UF,
' InscricaoRG, VigenciaInicial and VigenciaFinal columns, and toggles a help panel from a button.
' Each rejected edit is cancelled and control jumps to one shared exit block, which shows any row
' error in a message box.
Imports RalvaNia
Partial Public Class frm02
    Inherits System.Windows.Forms.Form


    Private Sub DataGridView2_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DataGridView2.CellValidating

        ' Only a cell the user is actively editing is checked.
        If (Me.DataGridView2.IsCurrentCellInEditMode = False) Then Return


        ' Column names are compared case-insensitively by upper-casing both sides.
        If (Me.DataGridView2.Columns(e.ColumnIndex).Name.ToUpper = "UF".ToUpper) Then

            ' A blank result from the UF code lookup rejects the entry; otherwise the trimmed,
            ' upper-cased text is written back, so " sp " is stored as "SP".
            If Funcoes.CodigoUFCodigo(e.FormattedValue.ToString.Trim.ToUpper).Trim = "" Then
                Me.DataGridView2.Rows(e.RowIndex).ErrorText = "UF Inválida"
                e.Cancel = True
                GoTo Continues

            Else
                Me.DataGridView2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim.ToUpper
            End If

        End If


        If (Me.DataGridView2.Columns(e.ColumnIndex).Name.ToUpper = "InscricaoRG".ToUpper) Then
            ' An empty entry is accepted and stored empty; a non-empty one must be numeric and
            ' then pass ValidaIE against the row's UF cell value.
            If e.FormattedValue.ToString.Trim.Length > 0 Then
                If Not IsNumeric(e.FormattedValue.ToString) Then
                    Me.DataGridView2.Rows(e.RowIndex).ErrorText = "Incrição Estadual Inválida"
                    e.Cancel = True
                    GoTo Continues
                End If
                ' This rejection cancels the edit without setting ErrorText here.
                If Not Funcoes.ValidaIE(e.FormattedValue.ToString.Trim, Me.DataGridView2.Rows(e.RowIndex).Cells("UF").Value.ToString) Then
                    e.Cancel = True
                    GoTo Continues
                End If
            End If

            Me.DataGridView2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = e.FormattedValue.ToString.Trim

        End If

        If (Me.DataGridView2.Columns(e.ColumnIndex).Name.ToUpper = "VigenciaInicial".ToUpper) Then
            If Not IsDate(e.FormattedValue.ToString) Then
                Me.DataGridView2.Rows(e.RowIndex).ErrorText = "Vigência Inicial da Incrição Estadual Inválida"
                e.Cancel = True
                GoTo Continues
            End If
            ' An accepted date is rewritten as dd/MM/yyyy, so a date parsed as the 5th of March is
            ' stored as "05/03/" followed by the four-digit year.
            Me.DataGridView2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDate(e.FormattedValue.ToString), "dd/MM/yyyy")
        End If

        If (Me.DataGridView2.Columns(e.ColumnIndex).Name.ToUpper = "VigenciaFinal".ToUpper) Then
            If Not IsDate(e.FormattedValue.ToString) Then
                Me.DataGridView2.Rows(e.RowIndex).ErrorText = "Vigência Final da Incrição Estadual Inválida"
                e.Cancel = True
            Else
                Me.DataGridView2.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDate(e.FormattedValue.ToString), "dd/MM/yyyy")
            End If
        End If


' ErrorText carries the message only briefly: it is shown and then cleared. With no error,
' RefreshEdit pushes the normalized value back into the editing control.
Continues:

        If Me.DataGridView2.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            MsgBox(Me.DataGridView2.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")

            Me.DataGridView2.Rows(e.RowIndex).ErrorText = ""

        Else

            Me.DataGridView2.RefreshEdit()
        End If

    End Sub


    ''' <summary>
    ''' Each click flips the help panel between shown and hidden.
    ''' </summary>
    Private Sub btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas_Click(sender As Object, e As EventArgs) Handles btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Click
        Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Visible = Not Me.pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas.Visible

    End Sub
End Class
