' Event handlers for the document grid and help button: double-clicking a row opens a modal item
' dialog built from that row's key cells, the help button shows a fixed explanation of how the
' PIS/COFINS base is computed, and right-clicking opens a popup menu. These handlers read form
' state kept elsewhere in the class (TipoDocumento, CaixaEntrada, ConnectionStringDB, cmbStatus).
Imports TORROREXFuncoes

Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Nothing opens for document types "2D" and "59".
        If TipoDocumento = "2D" Or TipoDocumento = "59" Then
            Exit Sub
        End If
        ' Clicks on the column header row arrive with RowIndex -1.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        ' The presence of "Ano" is the only column check before the other eight cells are read by
        ' name.
        If DataGridView1.Columns.Contains("Ano") = False Then
            Exit Sub
        End If

        Dim frm As New frmGadgetGIAItem
        With frm
            ' The dialog receives a fixed origin tag plus this form's inbox and connection string,
            ' then the trimmed text of each key cell.
            .TelaOrigem = "INTERVENCAO"
            .CaixaEntrada = CaixaEntrada
            .ConnectionStringDB = ConnectionStringDB
            .Ano = DataGridView1.Rows(e.RowIndex).Cells("Ano").Value.ToString.Trim
            .Mes = DataGridView1.Rows(e.RowIndex).Cells("Mes").Value.ToString.Trim
            .IND_OPER = DataGridView1.Rows(e.RowIndex).Cells("IND_OPER").Value.ToString.Trim
            .IND_EMIT = DataGridView1.Rows(e.RowIndex).Cells("IND_EMIT").Value.ToString.Trim
            .COD_PART = DataGridView1.Rows(e.RowIndex).Cells("COD_PART").Value.ToString.Trim
            .COD_MOD = DataGridView1.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString.Trim
            .COD_SIT = DataGridView1.Rows(e.RowIndex).Cells("COD_SIT").Value.ToString.Trim
            .SER = DataGridView1.Rows(e.RowIndex).Cells("SER").Value.ToString.Trim
            .NUM_DOC = DataGridView1.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString.Trim
            .ShowDialog()
        End With

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Mostra Composição da Base de Cálculo do PIS/COFINS
        Dim frm As New frmMsg
        With frm
            .TituloTela = "Composição da Base de Cálculo do PIS/COFINS"
            Dim xTexto As String
            ' The text is static; each Aplicacao value maps to a sum of C170 fields, e.g. 4 or 5
            ' uses only C170_VL_ITEM.
            xTexto = ""
            xTexto += vbNewLine & "Aplicacao = 1:"
            xTexto += vbNewLine & "   C170_VL_ITEM + C170_VL_IPI + C170_VL_FRT + C170_VL_SEG + C170_VL_OUT_DA - C170_VL_DESC" & vbNewLine
            xTexto += vbNewLine & "Aplicacao = 2 ou 6:"
            xTexto += vbNewLine & "   C170_VL_ITEM + C170_VL_FRT + C170_VL_SEG + C170_VL_OUT_DA - C170_VL_DESC" & vbNewLine
            xTexto += vbNewLine & "Aplicacao = 3:"
            xTexto += vbNewLine & "   C170_VL_ITEM + C170_VL_ICMS + C170_VL_IPI + C170_VL_FRT + C170_VL_SEG + C170_VL_OUT_DA - C170_VL_DESC" & vbNewLine
            xTexto += vbNewLine & "Aplicacao = 4 ou 5:"
            xTexto += vbNewLine & "   C170_VL_ITEM" & vbNewLine
            .Texto = xTexto
            .ShowDialog()
        End With
    End Sub

    Private Sub DataGridView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        ' The menu works only for right clicks while the status combo reads "Intervenção".
        If e.Button = MouseButtons.Right And cmbStatus.Text = "Intervenção" Then
            If DataGridView1.Rows.Count = 0 Then
                Exit Sub
            End If
            ' At least one cell must be selected and the grid must be in CellSelect mode; style 48
            ' + 0 is an exclamation icon with only an OK button.
            If DataGridView1.SelectedCells.Count = 0 Or DataGridView1.SelectionMode <> DataGridViewSelectionMode.CellSelect Then
                MsgBox("Não Existem Celulas (linhas/colunas) selecionadas", 48 + 0, "MENSAGEM")
                Exit Sub
            Else
                ' The menu opens at the click point in grid coordinates.
                mnuPopup.Show(DataGridView1, New Point(e.X, e.Y))
            End If
        End If
    End Sub

End Class
