Partial Public Class frmNF3e

    ''' <summary>
    ''' Headers, widths and alignment of the NF3e list that ArquivoNF3e.PopulaGridNotas binds.
    ''' </summary>
    Private Sub FormataDataGridNF3e()

        DataGridView1.Columns("Serie").HeaderText = "Série"
        DataGridView1.Columns("Serie").Width = 41
        DataGridView1.Columns("Serie").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns("NumeroNF3e").HeaderText = "Número NF3e"
        DataGridView1.Columns("NumeroNF3e").Width = 86
        DataGridView1.Columns("NumeroNF3e").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("DataHoraEmissao").HeaderText = "Emissão"
        DataGridView1.Columns("DataHoraEmissao").DefaultCellStyle.Format = "dd/MM/yyyy HH:mm"

        DataGridView1.Columns("ValorTotal").HeaderText = "Valor Total"
        DataGridView1.Columns("ValorTotal").DefaultCellStyle.Format = "###,###,##0.00"
        DataGridView1.Columns("ValorTotal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns("ChaveAcessoNF3e").HeaderText = "Chave de Acesso"
        DataGridView1.Columns("ChaveAcessoNF3e").Width = 290

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    Private Sub txtDe_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDe.ValueChanged
        ' Like the other document screens, a new start date makes the period a single day.
        txtAte.Value = txtDe.Value
    End Sub

    Private Sub cmbSerieFiltro_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSerieFiltro.SelectedIndexChanged
        ' "<todos>" lists every series; any other item narrows the refresh to that series.
        SerieEspecifico = IIf(cmbSerieFiltro.Text = "<todos>", "", cmbSerieFiltro.Text.Trim)
    End Sub

    ''' <summary>
    ''' Clears the details and items of the note shown before, so that a new list never sits beside
    ''' the data of an old note.
    ''' </summary>
    Private Sub LimpaTela(ByVal sender As Object, ByVal e As EventArgs)
        For Each Pagina As TabPage In tabDadosNF.TabPages
            LimpaCampos(Pagina)
        Next
        DataGridItens.DataSource = Nothing
    End Sub

    Private Sub LimpaCampos(ByVal Recipiente As Control)
        For Each Campo As Control In Recipiente.Controls
            If TypeOf Campo Is TextBox Then
                Campo.Text = ""
            ElseIf TypeOf Campo Is ComboBox Then
                DirectCast(Campo, ComboBox).SelectedIndex = -1
            ElseIf TypeOf Campo Is CheckBox Then
                DirectCast(Campo, CheckBox).Checked = False
            ElseIf Campo.HasChildren Then
                LimpaCampos(Campo)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks for a number and refreshes the grid with that note alone; the number is cleared after,
    ''' so later refreshes list every number again.
    ''' </summary>
    Private Sub btnNumero_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNumero.Click
        NumeroEspecifico = InputBox("Entre Com o Número da NF3e para Pesquisar:", "Filtrar Número NF3e")
        If Val(NumeroEspecifico) = 0 Then
            NumeroEspecifico = ""
            MsgBox("Número Inválido Ou Não Informado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        btnRefresh_Click(sender, e)
        NumeroEspecifico = ""
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Expotar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

End Class
