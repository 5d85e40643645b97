' A Windows Forms screen that maintains pump records (series, manufacturer, model and measurement
' type) and the seals attached to each pump. Every grid load, select, insert, update and delete
' goes through a new LMC object built with CaixaEntrada, whose properties are filled from the text
' boxes before a single method is called. The Acao field links the screens: btnNovo sets it to
' insert and entering a grid row sets it to alter, and btnSalvar reads it to pick the operation.
' The seal area is revealed by widening the form to 870 in btnLacres and hidden again whenever
' LimpaTela sets the width back to 600.
Imports TORROREXFuncoes

Public Class frmRFDMonitorLMCCadastroBombas_2

    Dim Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' Passed unchanged to every LMC created on this screen.
    ''' </summary>
    Public CaixaEntrada As String = ""

    ''' <summary>
    ''' Holds "I" after btnNovo and "A" after a grid row is entered. With any other value, including
    ''' the initial empty one, Save calls neither LMC method but still refreshes the grid and
    ''' disables the group.
    ''' </summary>
    Private Acao As String = ""

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The edit group stays disabled until the user chooses Novo or enters a grid row.
        gp.Enabled = False

        LimpaTela()

    End Sub


    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        Me.Close()
        Me.Dispose()

    End Sub


    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Dim objLMC As New LMC(CaixaEntrada, "", "")

        ' Columns exist only after the grid is populated, and FormataDataGridView looks columns up
        ' by name, so formatting is skipped while the grid has none.
        objLMC.PopulaGridTORROREXBombasLMC(DataGridView1)

        If DataGridView1.Columns.Count > 0 Then
            FormataDataGridView()
        End If

        ' Besides clearing the fields, this shrinks the form back to 600 wide, which hides the
        ' seal area.
        LimpaTela()


    End Sub


    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        Acao = "I"

        gp.Enabled = True

        LimpaTela()

        ' A new pump's series can be typed, and seals stay disabled because the pump has not been
        ' saved yet.
        LiberaCamposPrimaryKey(True)

        txtSerie.Focus()

    End Sub


    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        Dim objLMC As LMC

        If Consistencias() = False Then
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        objLMC = New LMC(CaixaEntrada, "", "")

        objLMC.SERIE = txtSerie.Text.Trim
        objLMC.FABRICANTE = txtFabricante.Text.Trim
        objLMC.MODELO = txtModelo.Text.Trim
        ' Only the first character of the selected item's text is stored. CellEnter maps it back
        ' with FindString, which selects the first item whose text starts with that character.
        objLMC.TIPO_MEDICAO = Mid(cmbTipoMedicao.Text, 1, 1)


        If Acao = "I" Then
            If objLMC.IncluirRegistroTORROREXBombasLMC() = False Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                ' Exiting here leaves the group enabled, so the user can correct the fields and
                ' save again.
                Exit Sub
            End If
        ElseIf Acao = "A" Then
            If objLMC.AlterarRegistroTORROREXBombasLMC() = False Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' Reuses the refresh handler to reload the grid, reformat it and clear the fields.
        Call btnRefresh_Click(sender, e)

        gp.Enabled = False

    End Sub


    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        Dim objLMC As LMC

        ' Delete runs the same checks as Save, so manufacturer and model must be filled even
        ' though only SERIE is sent.
        If Consistencias() = False Then
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        objLMC = New LMC(CaixaEntrada, "", "")

        objLMC.SERIE = txtSerie.Text.Trim

        If objLMC.ExcluirRegistroTORROREXBombasLMC() = False Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        ' The grid is refreshed whether or not the delete succeeded.
        Call btnRefresh_Click(sender, e)

    End Sub


    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' A header cell raises this event with RowIndex -1, and there is no record to load for it.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Acao = "A"

        LimpaTela()

        Dim objLMC As New LMC(CaixaEntrada, "", "")

        ' Only the key is read from the grid. The full record is then reloaded through
        ' SelectRegistroTORROREXBombasLMC. If that call returns False, the fields stay cleared and
        ' the group keeps its previous state.
        objLMC.SERIE = DataGridView1.Rows(e.RowIndex).Cells("SERIE").Value.ToString.Trim

        If objLMC.SelectRegistroTORROREXBombasLMC() = False Then
            Exit Sub
        End If

        txtSerie.Text = objLMC.SERIE
        txtFabricante.Text = objLMC.FABRICANTE
        txtModelo.Text = objLMC.MODELO
        ' FindString returns -1 when no item matches, which leaves the combo with no selection.
        cmbTipoMedicao.SelectedIndex = (cmbTipoMedicao.FindString(objLMC.TIPO_MEDICAO))

        btnExcluir.Enabled = True

        ' SERIE is locked because it is the key that alter and delete send, and the seal button is
        ' enabled for the loaded pump.
        LiberaCamposPrimaryKey(False)

        gp.Enabled = True

    End Sub


    Private Sub LimpaTela()

        txtSerie.Text = ""
        txtFabricante.Text = ""
        txtModelo.Text = ""
        cmbTipoMedicao.SelectedIndex = -1

        ' 600 is the narrow width without the seal area. btnLacres widens the form to 870 to show
        ' it.
        Me.Width = 600

    End Sub


    Private Sub FormataDataGridView()

        With DataGridView1
            .Columns("SERIE").HeaderText = "Série"
            .Columns("FABRICANTE").HeaderText = "Fabricante"
            .Columns("MODELO").HeaderText = "Modelo"
            .Columns("TIPO_MEDICAO").HeaderText = "Tipo Medição"
        End With

        Dim aa As Integer

        ' With four columns, indexes 0 to 2 size to their displayed cells and index 3 fills the
        ' remaining width.
        For aa = 0 To DataGridView1.ColumnCount - 1
            If aa = (DataGridView1.ColumnCount - 1) Then
                DataGridView1.Columns(aa).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(aa).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        DataGridView1.MultiSelect = False
        ' The grid is read-only with full-row selection, so edits happen only through the text
        ' boxes filled in CellEnter.
        DataGridView1.ReadOnly = True

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DataGridView1.RowHeadersVisible = False

    End Sub


    Private Sub FormataDataGridViewLacres()

        With DataGridView2

            .Columns("NUM_LACRE").HeaderText = "Numero Lacre"
            .Columns("DT_APLICACAO").HeaderText = "Data Aplicação"

        End With

        Dim aa As Integer

        For aa = 0 To DataGridView2.ColumnCount - 1
            If aa = (DataGridView2.ColumnCount - 1) Then
                DataGridView2.Columns(aa).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView2.Columns(aa).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If
        Next

        DataGridView2.DefaultCellStyle.NullValue = ""
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AllowUserToDeleteRows = False
        DataGridView2.AllowUserToResizeColumns = True
        DataGridView2.AllowUserToResizeRows = False

        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView2.AlternatingRowsDefaultCellStyle = alternatingCellStyle

        DataGridView2.MultiSelect = False
        DataGridView2.ReadOnly = True

        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DataGridView2.RowHeadersVisible = False

    End Sub


    Private Function Consistencias() As Boolean

        ' The function returns False at the first empty field after showing its message. Only the
        ' length of the untrimmed text is checked.
        Consistencias = False

        If txtSerie.Text.Length = 0 Then
            MsgBox("campo SÉRIE é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If


        If txtFabricante.Text.Length = 0 Then
            MsgBox("campo FABRICANTE é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If


        If txtModelo.Text.Length = 0 Then
            MsgBox("campo MODELO é obrigatório", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Function
        End If

        Consistencias = True

    End Function


    ''' <summary>
    ''' True makes the series editable and disables seals, for a new record. False locks the series
    ''' and enables seals, for an existing record.
    ''' </summary>
    Private Sub LiberaCamposPrimaryKey(ByVal Libera As Boolean)

        ' Both controls are first set for the False case and then overridden when Libera is True.
        txtSerie.Enabled = False

        btnLacres.Enabled = True

        If Libera = True Then
            txtSerie.Enabled = True

            btnLacres.Enabled = False
        End If

    End Sub


    Private Sub btnLacres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLacres.Click

        ' The seal list is keyed on the series currently shown in the text box.
        If txtSerie.Text.Trim.Length = 0 Then
            MsgBox("Nenhuma Série da Bomba Esta Selecionada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Me.Width = 870

        Dim objLMC As New LMC(CaixaEntrada, "", "")

        objLMC.PopulaGridTORROREXLacresLMC(DataGridView2, txtSerie.Text.Trim)

        If DataGridView1.Columns.Count > 0 Then
            FormataDataGridViewLacres()
        End If

        ' Clears the seal inputs so the panel opens ready for a new seal.
        btnNovoLacre_Click(sender, e)

    End Sub


    Private Sub btnNovoLacre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoLacre.Click

        txtNUM_LACRE.Text = ""
        ' Resets to the mask's placeholder text. IsDate rejects this text, so Save refuses to
        ' proceed until a real date is typed.
        txtDT_APLICACAO.Text = "__/__/____"

    End Sub


    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter

        ' Because MultiSelect is False and selection is by full row, at most one row can be
        ' selected here.
        If DataGridView2.SelectedRows.Count = 1 Then

            txtNUM_LACRE.Text = DataGridView2.SelectedRows(0).Cells("NUM_LACRE").Value.ToString.Trim
            ' The cell value is converted to a string, parsed with CDate under the current
            ' culture, and rewritten as dd/MM/yyyy to match the input mask.
            txtDT_APLICACAO.Text = Format(CDate(DataGridView2.SelectedRows(0).Cells("DT_APLICACAO").Value.ToString.Trim), "dd/MM/yyyy")

        End If

    End Sub


    Private Sub btnExcluiLacre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluiLacre.Click

        If txtNUM_LACRE.Text.Trim.Length = 0 Then
            MsgBox("Nenhum LACRE Selecionado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim objLMC As New LMC(CaixaEntrada, "", "")

        ' The seal is identified by its number alone. SERIE is not set for the delete.
        objLMC.NUM_LACRE = txtNUM_LACRE.Text

        ' The result is not checked, and the list is reloaded for the current series either way.
        objLMC.ExcluirRegistroTORROREXLacresLMC()

        objLMC.PopulaGridTORROREXLacresLMC(DataGridView2, txtSerie.Text.Trim)

        If DataGridView1.Columns.Count > 0 Then
            FormataDataGridViewLacres()
        End If

        btnNovoLacre_Click(sender, e)

    End Sub


    Private Sub btnSalvaLacre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvaLacre.Click

        If txtNUM_LACRE.Text.Trim.Length = 0 Then
            MsgBox("Nenhum LACRE Selecionado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not IsDate(txtDT_APLICACAO.Text) Then
            MsgBox("Data Aplicação do Lacre Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + vbYesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If


        Dim objLMC As New LMC(CaixaEntrada, "", "")

        objLMC.SERIE = txtSerie.Text.Trim
        objLMC.NUM_LACRE = txtNUM_LACRE.Text.Trim
        ' The date is passed on as the typed text after IsDate accepted it, not as a converted
        ' Date.
        objLMC.DT_APLICACAO = txtDT_APLICACAO.Text.Trim


        ' This always calls the insert method, even when the seal number was loaded from an
        ' existing row.
        objLMC.IncluirRegistroTORROREXLacresLMC()


        objLMC.PopulaGridTORROREXLacresLMC(DataGridView2, txtSerie.Text.Trim)

        If DataGridView1.Columns.Count > 0 Then
            FormataDataGridViewLacres()
        End If

        btnNovoLacre_Click(sender, e)

    End Sub


    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
