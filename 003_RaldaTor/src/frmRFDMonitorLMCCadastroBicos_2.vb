''' <summary>
''' A Windows form that maintains pump-nozzle records, each keyed by a pump serial chosen from a
''' combo box and a nozzle number. Every data operation builds a new LMC object from CaixaEntrada,
''' sets its SERIE and NUM_BICO properties and calls one include, alter, delete or select method on
''' it. Clicking a grid row loads that record and switches the form to alter mode, while Novo
''' switches it to include mode. The mode is kept in Acao, and SerieAnterior keeps the serial of the
''' loaded row so an alteration can pass the old serial along. After each save or delete, the grid
''' is reloaded through the refresh handler.
''' </summary>
Public Class frmRFDMonitorLMCCadastroBicos_2

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public PRD As String = "N"
    Public INTE As String = "N"
    Public TSPED As String = "N"
    ''' <summary>
    ''' Holds "I" after Novo and "A" after a row is loaded. While it is still empty, Salvar runs
    ''' neither branch but still refreshes the grid.
    ''' </summary>
    Dim Acao As String = ""
    Dim SerieAnterior As String = ""

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The year is formatted to four digits and the month to two, so month 3 is passed as "03".
        Dim LMC As New LMC(CaixaEntrada, Format(Now.Year, "0000"), Format(Now.Month, "00"))

        LMC.PopulaComboBomba(cmbBomba)
        LMC.PopulaComboBombaFiltro(cmbBombaFiltro)

        ' The edit group stays disabled until Novo or a grid row click enables it.
        gp.Enabled = False
        LimpaTela()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        'carga do grid
        Dim LMC As New LMC(CaixaEntrada, "", "")
        ' The grid is filtered by cmbBombaFiltro's text, not by the edit combo.
        LMC.SERIE = cmbBomba.Text
        LMC.PopulaGridTORROREXBicosLMC(DataGridView1, cmbBombaFiltro.Text)

        ' Formatting runs only when columns came back, because FormataDataGridView looks up the
        ' NUM_BICO and SERIE columns by name.
        If DataGridView1.Columns.Count > 0 Then
            FormataDataGridView()
        End If

        LimpaTela()

    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click

        Acao = "I"
        gp.Enabled = True
        LimpaTela()
        LiberaCamposPrimaryKey(True)
        txtNumeroBico.Focus()

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        If Not Consistencias() Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        'atualizar
        Dim LMC As New LMC(CaixaEntrada, "", "")
        LMC.SERIE = cmbBomba.Text
        LMC.NUM_BICO = txtNumeroBico.Text.Trim
        LMC.SerieAnterior = SerieAnterior.Trim

        ' Item code and tank number are sent blank; this form sets only the serial and the nozzle
        ' number.
        LMC.COD_ITEM = ""
        LMC.NUM_TANQUE = ""


        If Acao = "I" Then
            If Not LMC.IncluirRegistroTORROREXBicosLMC Then
                MsgBox("Inclusão Não Efetuada!", vbInformation, "MENSAGEM")
                Exit Sub
            End If
        ElseIf Acao = "A" Then
            If Not LMC.AlterarRegistroTORROREXBicosLMC Then
                MsgBox("Alteração Não Efetuada!", vbInformation, "MENSAGEM")
                Exit Sub
            End If
        End If

        'carga do grid
        btnRefresh_Click(sender, e)
        ' The group is disabled again, so a further edit needs Novo or a row click.
        gp.Enabled = False

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        If Not Consistencias() Then Exit Sub

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        'excluir
        Dim LMC As New LMC(CaixaEntrada, "", "")

        LMC.SERIE = cmbBomba.Text
        LMC.NUM_BICO = txtNumeroBico.Text.Trim
        LMC.NUM_TANQUE = ""

        ' Unlike a failed save, a failed delete does not exit, so the grid is still reloaded.
        If Not LMC.ExcluirRegistroTORROREXBicosLMC Then
            MsgBox("Exclusão Não Efetuada!", vbInformation, "MENSAGEM")
        End If

        'carga do grid
        btnRefresh_Click(sender, e)

    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' Clicks on the header row arrive with RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        LimpaTela()

        Dim LMC As New LMC(CaixaEntrada, "", "")
        LMC.SERIE = DataGridView1.Rows(e.RowIndex).Cells("SERIE").Value.ToString.Trim
        LMC.NUM_BICO = DataGridView1.Rows(e.RowIndex).Cells("NUM_BICO").Value.ToString.Trim

        If Not LMC.SelectRegistroTORROREXBicosLMC Then Exit Sub

        ' The combo item is matched by trimmed text. If nothing matches, the combo stays empty
        ' after LimpaTela.
        For comboCnt As Integer = 0 To cmbBomba.Items.Count - 1

            If cmbBomba.Items(comboCnt).ToString.Trim = LMC.SERIE.Trim Then
                cmbBomba.SelectedIndex = comboCnt
                Exit For
            End If

        Next

        txtNumeroBico.Text = LMC.NUM_BICO
        btnExcluir.Enabled = True
        ' In alter mode the nozzle number is locked but the serial can still be changed, which is
        ' why the loaded serial is kept.
        LiberaCamposPrimaryKey(False)
        Acao = "A"

        ' This is read after the combo selection, so it is empty if no item matched.
        SerieAnterior = cmbBomba.Text


        gp.Enabled = True

    End Sub

    Private Sub LimpaTela()
        cmbBomba.SelectedIndex = -1
        txtNumeroBico.Text = ""

        SerieAnterior = ""

    End Sub

    Private Sub FormataDataGridView()

        'formatar o grid  
        With DataGridView1

            .Columns("NUM_BICO").HeaderText = "Bico"
            .Columns("SERIE").HeaderText = "Série"

        End With

        'ajusta o tamanh das colunas
        For colCnt As Integer = 0 To (DataGridView1.ColumnCount - 1)
            If colCnt = (DataGridView1.ColumnCount - 1) Then
                ' The last column takes the remaining width, and the others size to their visible
                ' cells.
                DataGridView1.Columns(colCnt).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridView1.Columns(colCnt).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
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
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    Private Function Consistencias() As Boolean

        Consistencias = False

        If cmbBomba.Text.Trim.Length = 0 Then
            MsgBox("campo SÉRIE DA BOMBA é obrigatório!", vbExclamation, "MENSAGEM")
            cmbBomba.Focus()
            Exit Function
        End If

        ' Val gives 0 for blank or non-numeric text, so "abc" and "0" are both rejected. "1a" has
        ' a Val of 1 but fails IsNumeric, so it is also rejected, while "12" passes.
        If Val(txtNumeroBico.Text) = 0 Or Not IsNumeric(txtNumeroBico.Text) Then
            MsgBox("campo NÚMERO DO BICO é obrigatório!", vbExclamation, "MENSAGEM")
            txtNumeroBico.Focus()
            Exit Function
        End If

        Return True

    End Function

    Private Sub LiberaCamposPrimaryKey(ByVal Libera As Boolean)
        ' The serial combo is always enabled. The nozzle number is editable only for a new record.
        txtNumeroBico.Enabled = False
        cmbBomba.Enabled = True
        If Libera Then
            txtNumeroBico.Enabled = True
        End If

    End Sub

End Class
