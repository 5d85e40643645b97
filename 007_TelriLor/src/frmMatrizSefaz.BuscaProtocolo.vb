' Reacts to a click on the BuscarProtocolo cell of a grid row while Acao is "A" and the cell holds
' a value. It opens the protocol search form modally, preloaded with that row's protocol, product
' and the selected UF. Afterwards it copies back the form's saved-data flag and empties the cell,
' so clicking that row again does nothing.
Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

#Region "Acao quando Clicar no botão BuscarProtocolo_AcessoPelaSefaz e criar o Form de Pesquisa de Protocolos"
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Ignores clicks while a cell is being edited.
        If DataGridView1.IsCurrentCellInEditMode = True Then
            Exit Sub
        End If

        ' Header clicks give negative indices and are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If

        If Acao = "A" Then
            If DataGridView1.Columns(e.ColumnIndex).Name.ToUpper = "BuscarProtocolo".ToUpper Then
                If DataGridView1.Rows(e.RowIndex).Cells("BuscarProtocolo").Value IsNot Nothing AndAlso Not DataGridView1.Rows(e.RowIndex).Cells("BuscarProtocolo").Value.ToString = "" Then 'é protocolo
                    'Estes valores serão passados para o Form a ser aberto com base no produto atual

                    Dim frm As New TORROREXMatrizProtocolosImpostos2
                    frm.Text = "(TelriLor) - Associação de Produtos Referenciais a UFs - NOVO"
                    frm.AcessoPelaSefaz = True
                    frm.txtPesquisarProtocolo.Text = DataGridView1.Rows(e.RowIndex).Cells("BuscarProtocolo").Value.ToString()
                    frm.txtPesquisaNCM.Text = DataGridView1.Rows(e.RowIndex).Cells("Produto").Value.ToString()
                    frm.PesquisaNCM_AcessoPelaSefaz = DataGridView1.Rows(e.RowIndex).Cells("Produto").Value.ToString()
                    frm.UFDestino_AcessoPelaSefaz = cmbUF.Text

                    ' The trimmed text is compared with the numbers 10 and 70, so for example "10"
                    ' lets the form save. Any other CST code makes the form read-only.
                    If DataGridView1.Rows(e.RowIndex).Cells("CSTInd").Value.ToString.Trim = 10 Or DataGridView1.Rows(e.RowIndex).Cells("CSTInd").Value.ToString.Trim = 70 Then
                        frm.PermiteSalvarDados_AcessoPelaSefaz = True
                    Else
                        frm.PermiteSalvarDados_AcessoPelaSefaz = False
                    End If

                    frm.ShowDialog()
                    ' The flag is read before Dispose.
                    Me.SalvouDadosProtocolosAcessandoPelaSefaz = frm.SalvouDadosProtocolosAcessandoPelaSefaz
                    frm.Dispose()
                    DataGridView1.Rows(e.RowIndex).Cells("BuscarProtocolo").Value = "" 'o botão será retirado daqui

                Else
                    'não é protocolo
                End If
            Else
                'outro nome de coluna
            End If
        End If

    End Sub
#End Region


End Class
