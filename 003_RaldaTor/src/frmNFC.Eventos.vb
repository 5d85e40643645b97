Partial Public Class frmNFC

    ' The screen's start, its exit, the refresh of the NFC-e grid and the items of the chosen note.

    Private Sub frmNFC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' The situation view hands over the end date before the form opens; setting txtDe moves
        ' txtAte (txtDe_ValueChanged), so the handed date is put back after.
        Dim AteInformado As Date = txtAte.Value
        If VisaoSit Then
            txtDe.Value = dataNFC
            txtAte.Value = AteInformado
        Else
            txtDe.Value = New Date(Now.Year, Now.Month, 1)
            txtAte.Value = Now.Date
        End If

        DataGridView1.AutoGenerateColumns = True
        DataGridItens.AutoGenerateColumns = False

        ' The first letter ("<", "S" or "E") is the movement; NFC-e are the inbox's own sales.
        cmbTipoMovimento.Items.Clear()
        cmbTipoMovimento.Items.Add("<todos>")
        cmbTipoMovimento.Items.Add("Saída")
        cmbTipoMovimento.Items.Add("Entrada")
        cmbTipoMovimento.SelectedIndex = cmbTipoMovimento.FindString("Saída")

        ' The first character is the status the query filters on ("<" = every status).
        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("4-Processadas pela SEFAZ")
        cmbStatus.Items.Add("5-Denegadas pela SEFAZ")
        cmbStatus.Items.Add("E-Canceladas via Evento")
        cmbStatus.Items.Add("I-Números Inutilizados")
        cmbStatus.Items.Add("<todos os status>")
        cmbStatus.SelectedIndex = IIf(VisaoSit, cmbStatus.Items.Count - 1, 0)

        If VisaoSit Then btnRefresh_Click(btnRefresh, e)

    End Sub

    Private Sub frmNFC_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        lblStatusProgressBar.Visible = False
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid for the inbox, status and period. SerieEspecifico (set by the situation
    ''' view) and NumeroEspecifico (set by btnNumero just before it calls here) narrow it.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim Arquivo As New ArquivoNFC
            Arquivo.PopulaGridNotasNova(DataGridView1, Mid$(cmbStatus.Text, 1, 1), SerieEspecifico, NumeroEspecifico, Identificacao,
                                        txtDe.Value.ToShortDateString, txtAte.Value.ToShortDateString, ProdutoEfetivado)

            If DataGridView1.Columns.Count > 0 Then FormataDataGridNFC()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shows the items of the clicked note in the items tab.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If e.RowIndex < 0 Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim Arquivo As New ArquivoNFC
            Arquivo.CNPJCPFEmitente = DataGridView1.Rows(e.RowIndex).Cells("CNPJCPFEmitente").Value.ToString.Trim
            Arquivo.Serie = DataGridView1.Rows(e.RowIndex).Cells("Serie").Value.ToString.Trim
            Arquivo.NumeroNFE = DataGridView1.Rows(e.RowIndex).Cells("NumeroNFE").Value.ToString.Trim

            Dim DS As New DataSet
            Arquivo.PopulaDadosGeralNF(DS, Identificacao)

            Arquivo.CriaColunasDataGridItens(DataGridItens, False, True)
            If DS.Tables.Contains("TabItens") Then
                DataGridItens.DataSource = DS.Tables("TabItens")
                FormataDataGridItens()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            Me.Cursor = Cursors.Default
        End Try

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
