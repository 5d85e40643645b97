Partial Public Class frmGerarC197

    ''' <summary>
    ''' Clears the amount fields of the adjustment being edited, so values of a row picked
    ''' earlier are not saved with another one.
    ''' </summary>
    Private Sub LimpaTela()
        txtC170_VL_BC_ICMS.Text = "0,00"
        txtC170_ALIQ_ICMS.Text = "0,00"
        txtC170_VL_ICMS.Text = "0,00"
        txtVL_OUTROS.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Keeps the own and substitution ICMS amounts of the row entered, which the radio buttons
    ''' switch between, and shows the ones of the option chosen.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        ' Deleting takes the processed rows of the list.
        btnExcluir.Enabled = (cmbStatus.Text = "Processados")
        Dim Linha As System.Windows.Forms.DataGridViewRow = DataGridView1.Rows(e.RowIndex)

        VL_BC_ICMS = ValorDaCelula(Linha, "C170_VL_BC_ICMSOriginal", "VL_BC_ICMS")
        ALIQ_ICMS = ValorDaCelula(Linha, "C170_ALIQ_ICMS", "ALIQ_ICMS")
        VL_ICMS = ValorDaCelula(Linha, "C170_VL_ICMS", "VL_ICMS")
        VL_BC_ICMS_ST = ValorDaCelula(Linha, "C170_VL_BC_ICMS_ST", "")
        ALIQ_ICMS_ST = ValorDaCelula(Linha, "C170_ALIQ_ST", "")
        VL_ICMS_ST = ValorDaCelula(Linha, "C170_VL_ICMS_ST", "")

        If RdICMSST.Checked Then
            txtC170_VL_BC_ICMS.Text = VL_BC_ICMS_ST
            txtC170_ALIQ_ICMS.Text = ALIQ_ICMS_ST
            txtC170_VL_ICMS.Text = VL_ICMS_ST
        Else
            txtC170_VL_BC_ICMS.Text = VL_BC_ICMS
            txtC170_ALIQ_ICMS.Text = ALIQ_ICMS
            txtC170_VL_ICMS.Text = VL_ICMS
        End If
        If DataGridView1.Columns.Contains("VL_OUTROS") Then
            txtVL_OUTROS.Text = ValorDaCelula(Linha, "VL_OUTROS", "")
        End If
    End Sub

    ''' <summary>
    ''' The amount of the first of the two columns that the grid holds, as "#,##0.00"; "0,00"
    ''' when it holds neither or the cell is empty.
    ''' </summary>
    Private Function ValorDaCelula(ByVal Linha As System.Windows.Forms.DataGridViewRow, ByVal Coluna As String, ByVal OutraColuna As String) As String
        Dim Nome As String = ""
        If DataGridView1.Columns.Contains(Coluna) Then
            Nome = Coluna
        ElseIf OutraColuna <> "" AndAlso DataGridView1.Columns.Contains(OutraColuna) Then
            Nome = OutraColuna
        End If
        If Nome = "" OrElse Linha.Cells(Nome).Value Is Nothing OrElse IsDBNull(Linha.Cells(Nome).Value) _
            OrElse Not IsNumeric(Linha.Cells(Nome).Value) Then
            Return "0,00"
        End If
        Return Format(CDec(Linha.Cells(Nome).Value), "#,##0.00")
    End Function

End Class
