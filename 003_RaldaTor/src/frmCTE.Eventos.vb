Partial Public Class frmCTE

    ' The screen's start, its exit and the refresh of the CT-e grid for the chosen inbox, period,
    ' model, movement and status.

    Private Sub frmCTE_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' The default period runs from the first day of the current month to today.
        txtDe.Value = New Date(Now.Year, Now.Month, 1)
        txtAte.Value = Now.Date

        DataGridView1.AutoGenerateColumns = True

        ' The first two characters are the model the query filters on.
        cmbModeloCT.Items.Clear()
        cmbModeloCT.Items.Add("57-CT-e")
        cmbModeloCT.Items.Add("67-CT-e OS")
        cmbModeloCT.SelectedIndex = 0

        ' The first letter ("<", "S" or "E") is the movement passed to the query.
        cmbTipoMovimento.Items.Clear()
        cmbTipoMovimento.Items.Add("<todos>")
        cmbTipoMovimento.Items.Add("Saída")
        cmbTipoMovimento.Items.Add("Entrada")
        cmbTipoMovimento.SelectedIndex = 0

        ' "100", "101", "150" and "151" are the response codes the screen works with; "<" lists
        ' every status.
        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("100-Autorizado o Uso do CT-e")
        cmbStatus.Items.Add("101-Cancelamento de CT-e Homologado")
        cmbStatus.Items.Add("150-Autorizado o Uso do CT-e Fora de Prazo")
        cmbStatus.Items.Add("151-Cancelamento Homologado Fora de Prazo")
        cmbStatus.Items.Add("<todos os status>")
        cmbStatus.SelectedIndex = 0

        cmbGrid.Items.Clear()
        cmbGrid.Items.Add("Grid Resumida")
        cmbGrid.Items.Add("Grid Completa")
        cmbGrid.SelectedIndex = 0

    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid. NumeroEspecifico and FiltroRazaoSocial, set by btnNumero and
    ''' btnFiltroRazao just before they call here, narrow this one refresh.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click

        Dim StatusSelecionado As String
        If Mid$(cmbStatus.Text, 1, 3) = "100" Or Mid$(cmbStatus.Text, 1, 3) = "101" Or Mid$(cmbStatus.Text, 1, 3) = "150" Or Mid$(cmbStatus.Text, 1, 3) = "151" Then
            StatusSelecionado = Mid$(cmbStatus.Text, 1, 3)
        Else
            StatusSelecionado = Mid$(cmbStatus.Text, 1, 1)
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()

            Dim Arquivo As New ArquivoCTE
            Arquivo.PopulaGrid(DataGridView1, Identificacao, StatusSelecionado, Mid$(cmbTipoMovimento.Text, 1, 1), Mid$(cmbModeloCT.Text, 1, 2),
                               WSProducaoPRD, Format(txtDe.Value, "dd/MM/yyyy"), Format(txtAte.Value, "dd/MM/yyyy"),
                               cmbGrid.Text = "Grid Completa", NumeroEspecifico, FiltroRazaoSocial, "")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
