' A Windows form that manages inventory calculation records for the company in CaixaEntrada. The
' user picks a start and end month, a unit-value basis (C, M or U) and, for M and U, a markup type
' (G or S), then saves them through RFDInvCalculo. Clicking a grid row loads that record, and the
' first letter of its Status decides which actions are offered: calculate, delete, reopen, view,
' generate H010 or delete H010. The save, calculate, delete, view/generate, reopen and H010-delete
' handlers each stop when My.Settings.EstaServidorHistorico is "S". After a successful change, the
' handler reloads the grid through btnRefresh_Click. The caller must set CaixaEntrada and the SPED
' fields before showing the form.
Imports System.Data.SqlClient

Partial Public Class frmTORROREXInvGestao
    ''' <summary>
    ''' Shared helper whose MyVal parses the markup text boxes and grid values before they are
    ''' formatted.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Company key passed to every RFDInvCalculo and competence lookup on this form. While it is
    ''' empty, IniciaPeriodoInicial returns without loading any period.
    ''' </summary>
    Public CaixaEntrada As String = ""

    Public ConnectionStringSPED As String = ""
    ''' <summary>
    ''' PRD, INTE, TSPED and NomeDatabaseSPED are not read by this form's own logic. They are handed
    ''' on to the H010 dialog and to ExcluirH010.
    ''' </summary>
    Public PRD As String = ""
    Public INTE As String = ""
    Public TSPED As String = ""
    Public NomeDatabaseSPED As String = ""

    Private Sub frmINVCalculo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting optCMP fires optCMP_CheckedChanged, so the form opens with the markup group
        ' disabled.
        Call LimpaTela()

        lblAnterior.Text = ""

        Dim AnoMesAbertoInicial As String = ""

        Dim cINV As New RFDInvCalculo
        ' The call is expected to fill AnoMesAbertoInicial through its argument. If the value
        ' comes back blank, lblAnterior stays empty.
        cINV.BuscaH010Anterior(AnoMesAbertoInicial, CaixaEntrada, Now())
        If AnoMesAbertoInicial.Trim.Length <> 0 Then
            lblAnterior.Text = AnoMesAbertoInicial
        End If

        ' This must run after lblAnterior is set, because IniciaPeriodoInicial reads the label to
        ' choose the start month.
        Call IniciaPeriodoInicial()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck, so both markup boxes are always cleared. Only the option
    ''' being checked switches which box is editable.
    ''' </summary>
    Private Sub optMarkupGeral_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMarkupGeral.CheckedChanged
        txtMarkupGeral.Text = ""
        txtMarkupDefault.Text = ""
        If optMarkupGeral.Checked = True Then
            txtMarkupGeral.Enabled = True
            txtMarkupDefault.Enabled = False
        End If
    End Sub

    Private Sub optMarkupSubGrupo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMarkupSubGrupo.CheckedChanged
        txtMarkupGeral.Text = ""
        txtMarkupDefault.Text = ""
        If optMarkupSubGrupo.Checked = True Then
            txtMarkupGeral.Enabled = False
            txtMarkupDefault.Enabled = True
        End If
    End Sub

    Private Sub txtMarkupGeral_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkupGeral.LostFocus
        ' Normalises the entry to four decimals, e.g. a parsed 1.5 becomes 1.5000, using the
        ' current culture's separator. CellClick calls this handler directly to format loaded
        ' values.
        txtMarkupGeral.Text = Format(Funcoes.MyVal(txtMarkupGeral.Text), "0.0000")
    End Sub

    Private Sub txtMarkupDefault_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMarkupDefault.LostFocus
        txtMarkupDefault.Text = Format(Funcoes.MyVal(txtMarkupDefault.Text), "0.0000")
    End Sub

    ''' <summary>
    ''' The average-cost basis takes no markup, so both markup options are cleared and the whole
    ''' group is locked.
    ''' </summary>
    Private Sub optCMP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCMP.CheckedChanged
        optMarkupGeral.Checked = False
        optMarkupSubGrupo.Checked = False
        grpMarkup.Enabled = False
    End Sub

    ''' <summary>
    ''' The average and last-value bases both default to a general markup. Checking optMarkupGeral
    ''' runs its handler, which enables txtMarkupGeral.
    ''' </summary>
    Private Sub optValUniMedia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optValUniMedia.CheckedChanged
        optMarkupGeral.Checked = True
        optMarkupSubGrupo.Checked = False
        grpMarkup.Enabled = True
    End Sub

    Private Sub optValUniUltimo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optValUniUltimo.CheckedChanged
        optMarkupGeral.Checked = True
        optMarkupSubGrupo.Checked = False
        grpMarkup.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets only the valuation option, to CMP. Dates, grid selection and button states are left
    ''' unchanged.
    ''' </summary>
    Private Sub LimpaTela()
        optCMP.Checked = True
    End Sub

    ''' <summary>
    ''' Unlocks both dates, but IniciaPeriodoInicial may lock txtINI again when an earlier or open
    ''' competence exists. In that case the start moves one month past it, e.g. 01/05/2024 becomes
    ''' 01/06/2024. Through txtINI_ValueChanged, txtFIN follows it. Only Save stays enabled for a
    ''' new record.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        txtINI.Enabled = True
        txtFIN.Enabled = True

        Call LimpaTela()
        Call IniciaPeriodoInicial()
        If txtINI.Enabled = False Then
            txtINI.Value = txtINI.Value.AddMonths(1)
        End If

        btnSalvar.Enabled = True
        btnExcluir.Enabled = False
        btnCalcular.Enabled = False
        btnReabrirCalculo.Enabled = False
        btnVisualizarCalculo.Enabled = False
        btnGerarBlocoH010.Enabled = False
        btnExcluirBlocoH010.Enabled = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call LimpaTela()

        Dim cINV As New RFDInvCalculo
        ' PopulaGrid fills DataGridView1 for the company. Formatting runs only when columns came
        ' back, because FormataDataGrid looks each column up by name and fails on an empty grid.
        cINV.PopulaGrid(DataGridView1, CaixaEntrada)

        If DataGridView1.Columns.Count <> 0 Then
            Call FormataDataGrid()
        End If

    End Sub

    ''' <summary>
    ''' Relies on the exact column names produced by PopulaGrid. Columns hidden here, such as Ano,
    ''' Mes, AnoIni and MesFim, are still read through Cells(...) by the click handlers.
    ''' </summary>
    Private Sub FormataDataGrid()

        DataGridView1.Columns.Item("AnoMes").HeaderText = "Cálculo"
        DataGridView1.Columns.Item("AnoMes").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item("AnoMesIni").HeaderText = "Competência Inicial"
        DataGridView1.Columns.Item("AnoMesIni").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item("AnoMesFim").HeaderText = "Competência Final"
        DataGridView1.Columns.Item("AnoMesFim").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns.Item("AnoMesH010").HeaderText = "Competência H010"
        DataGridView1.Columns.Item("AnoMesH010").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns.Item("TipoBaseValUni").HeaderText = "Critério Valor do Estoque"
        DataGridView1.Columns.Item("TipoBaseValUni").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns.Item("Status").HeaderText = "Status"
        DataGridView1.Columns.Item("Status").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns.Item("UsuarioCalculo").HeaderText = "Usuário Ult. Cálculo"
        DataGridView1.Columns.Item("UsuarioCalculo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns.Item("DataHoraCalculo").HeaderText = "Último Cálculo"
        DataGridView1.Columns.Item("DataHoraCalculo").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns.Item("UsuarioEdicao").HeaderText = "Usuário Ult. Edição"
        DataGridView1.Columns.Item("UsuarioEdicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns.Item("DataHoraEdicao").HeaderText = "Última Edição"
        DataGridView1.Columns.Item("DataHoraEdicao").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns.Item("UsuarioFechamento").HeaderText = "Usuário Fechamento"
        DataGridView1.Columns.Item("UsuarioFechamento").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns.Item("DataHoraFechamento").HeaderText = "Último Fechamento"
        DataGridView1.Columns.Item("DataHoraFechamento").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns.Item("UsuarioH010").HeaderText = "Usuário Geração H010"
        DataGridView1.Columns.Item("UsuarioH010").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns.Item("DataHoraH010").HeaderText = "Última Geração H010"
        DataGridView1.Columns.Item("DataHoraH010").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        'Escondidas
        DataGridView1.Columns.Item("TipoMarkup").Visible = False
        DataGridView1.Columns.Item("MarkupGeral").Visible = False
        DataGridView1.Columns.Item("MarkupDefault").Visible = False
        DataGridView1.Columns.Item("AnoMes").Visible = False
        DataGridView1.Columns.Item("Ano").Visible = False
        DataGridView1.Columns.Item("Mes").Visible = False

        DataGridView1.Columns.Item("AnoIni").Visible = False
        DataGridView1.Columns.Item("MesIni").Visible = False
        DataGridView1.Columns.Item("AnoFim").Visible = False
        DataGridView1.Columns.Item("MesFim").Visible = False

        DataGridView1.DefaultCellStyle.NullValue = ""

        ' Each column sizes itself to the cells currently displayed.
        For i = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns.Item(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns.Item(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim cellStyle1 As New DataGridViewCellStyle()
        ' Alternate rows get a light blue background.
        cellStyle1.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGridView1.AlternatingRowsDefaultCellStyle = cellStyle1
        ' Single, full-row, read-only selection keeps SelectedRows at exactly one row after a
        ' click. The action handlers check for that count.
        DataGridView1.MultiSelect = False
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' All actions are disabled first, so a header click (RowIndex -1) or an unknown status
        ' leaves every button off.
        Call LimpaTela()

        btnSalvar.Enabled = False
        btnExcluir.Enabled = False
        btnCalcular.Enabled = False
        btnReabrirCalculo.Enabled = False
        btnVisualizarCalculo.Enabled = False
        btnGerarBlocoH010.Enabled = False
        btnExcluirBlocoH010.Enabled = False

        If e.RowIndex < 0 Then Exit Sub

        ' Builds a day-first date text from the hidden month and year columns, e.g. MesIni 3 and
        ' AnoIni 2024 give "01/3/2024". Setting txtINI fires txtINI_ValueChanged, which overwrites
        ' txtFIN, so txtFIN has to be assigned afterwards.
        txtINI.Text = "01/" & DataGridView1.Rows.Item(e.RowIndex).Cells("MesIni").Value.ToString.Trim & "/" & DataGridView1.Rows.Item(e.RowIndex).Cells("AnoIni").Value.ToString.Trim
        txtFIN.Text = "01/" & DataGridView1.Rows.Item(e.RowIndex).Cells("MesFim").Value.ToString.Trim & "/" & DataGridView1.Rows.Item(e.RowIndex).Cells("AnoFim").Value.ToString.Trim

        ' Maps the stored basis letter back to its option; these are the same letters
        ' btnSalvar_Click writes. Any other value keeps the CMP choice made by LimpaTela.
        If DataGridView1.Rows.Item(e.RowIndex).Cells("TipoBaseValUni").Value.ToString.Trim = "C" Then
            optCMP.Checked = True
        ElseIf DataGridView1.Rows.Item(e.RowIndex).Cells("TipoBaseValUni").Value.ToString.Trim = "M" Then
            optValUniMedia.Checked = True
        ElseIf DataGridView1.Rows.Item(e.RowIndex).Cells("TipoBaseValUni").Value.ToString.Trim = "U" Then
            optValUniUltimo.Checked = True
        End If

        ' The option is checked before the text is filled, because its CheckedChanged handler
        ' clears both markup boxes. The direct LostFocus call then formats the value to four
        ' decimals.
        If DataGridView1.Rows.Item(e.RowIndex).Cells("TipoMarkup").Value.ToString.Trim = "G" Then
            optMarkupGeral.Checked = True
            txtMarkupGeral.Text = Funcoes.MyVal(DataGridView1.Rows.Item(e.RowIndex).Cells("MarkupGeral").Value.ToString.Trim)
            txtMarkupDefault.Text = ""
            Call txtMarkupGeral_LostFocus(txtMarkupGeral, e)
        ElseIf DataGridView1.Rows.Item(e.RowIndex).Cells("TipoMarkup").Value.ToString.Trim = "S" Then
            optMarkupSubGrupo.Checked = True
            txtMarkupGeral.Text = ""
            txtMarkupDefault.Text = Funcoes.MyVal(DataGridView1.Rows.Item(e.RowIndex).Cells("MarkupDefault").Value.ToString.Trim)
            Call txtMarkupDefault_LostFocus(txtMarkupDefault, e)
        End If

        ' Existing records keep their period. btnSalvar_Click still reads these locked dates when
        ' saving.
        txtINI.Enabled = False
        txtFIN.Enabled = False

        ' Status letters map to actions. A (open): save, delete, calculate. E (edited): delete,
        ' calculate, view. F (closed): reopen, view, generate H010. H (H010 generated): view,
        ' delete H010. For example, a status beginning with "F" enables only Reopen, View and
        ' Generate H010.
        If Mid(DataGridView1.Rows.Item(e.RowIndex).Cells("Status").Value.ToString.Trim, 1, 1) = "A" Then
            btnSalvar.Enabled = True
            btnExcluir.Enabled = True
            btnCalcular.Enabled = True
        End If

        If Mid(DataGridView1.Rows.Item(e.RowIndex).Cells("Status").Value.ToString.Trim, 1, 1) = "E" Then
            btnSalvar.Enabled = False
            btnExcluir.Enabled = True
            btnCalcular.Enabled = True
            btnVisualizarCalculo.Enabled = True
        End If

        If Mid(DataGridView1.Rows.Item(e.RowIndex).Cells("Status").Value.ToString.Trim, 1, 1) = "F" Then
            btnReabrirCalculo.Enabled = True
            btnVisualizarCalculo.Enabled = True
            btnGerarBlocoH010.Enabled = True
        End If

        If Mid(DataGridView1.Rows.Item(e.RowIndex).Cells("Status").Value.ToString.Trim, 1, 1) = "H" Then
            btnVisualizarCalculo.Enabled = True
            btnExcluirBlocoH010.Enabled = True
        End If

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            Call MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The end month must not come before the start month. Equal months are accepted.
        If txtFIN.Value < txtINI.Value Then
            Call MsgBox("Competência Final para Cálculo deve ser Maior ou igual a Inicial", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim AnoMesIni As String = Format(txtINI.Value, "yyyyMM")
        Dim AnoMesFim As String = Format(txtFIN.Value, "yyyyMM")

        If MsgBox("Deseja Salvar Os Parâmetros para o Cálculo ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim AnoIni As String = Format(txtINI.Value, "yyyy")
        Dim MesIni As String = Format(txtINI.Value, "MM")
        Dim AnoFim As String = Format(txtFIN.Value, "yyyy")
        Dim MesFim As String = Format(txtFIN.Value, "MM")

        ' The H010 competence is always the end month, e.g. a 01/2024 to 03/2024 period stores
        ' H010 as 2024/03.
        Dim AnoH010 As String = Format(txtFIN.Value, "yyyy")
        Dim MesH010 As String = Format(txtFIN.Value, "MM")

        Dim TipoBaseValUni As String = ""
        If optCMP.Checked = True Then
            TipoBaseValUni = "C"
        ElseIf optValUniMedia.Checked = True Then
            TipoBaseValUni = "M"
        ElseIf optValUniUltimo.Checked = True Then
            TipoBaseValUni = "U"
        End If

        Dim TipoMarkup As String = ""
        ' With the C basis, TipoMarkup stays empty. The markup texts are still sent as they
        ' currently appear.
        If TipoBaseValUni <> "C" Then
            If optMarkupGeral.Checked = True Then
                TipoMarkup = "G"
            ElseIf optMarkupSubGrupo.Checked = True Then
                TipoMarkup = "S"
            End If
        End If

        Dim MarkupGeral As String = txtMarkupGeral.Text
        Dim MarkupDefault As String = txtMarkupDefault.Text

        Dim cINV As New RFDInvCalculo
        ' A False result ends the handler without the success message or a grid reload.
        If Not cINV.SalvarParametros(CaixaEntrada, AnoIni, MesIni, AnoFim, MesFim, AnoH010, MesH010, TipoBaseValUni, TipoMarkup, MarkupGeral, MarkupDefault) Then
            Exit Sub
        End If
        Call MsgBox("Registro Salvo Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

        ' Reloading also resets the valuation option to CMP via LimpaTela.
        Call btnRefresh_Click(btnRefresh, e)

    End Sub

    Private Sub btnCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            Call MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Selecione Um Parâmetro de Cálculo da Grid para Execução", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The warning tells the user that any earlier calculation and its edits for this record
        ' will be erased by the run.
        If MsgBox("ATENÇÃO: Ao Efetuar o Cálculo com base nos parametros abaixo, se houver calculo e alteração anteriores serão apagadas!" & vbCrLf & vbCrLf & "CONFIRMA ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the blocking calculation starts.
        System.Windows.Forms.Application.DoEvents()

        Dim Ano As String = DataGridView1.SelectedRows.Item(0).Cells("Ano").Value.ToString.Trim
        ' The month is zero-padded from the hidden Mes column, e.g. "3" becomes "03", before being
        ' passed to ExecutarCalculo.
        Dim Mes As String = Format(Val(DataGridView1.SelectedRows.Item(0).Cells("Mes").Value.ToString.Trim), "00")

        Dim cINV As New RFDInvCalculo
        If Not cINV.ExecutarCalculo(CaixaEntrada, Ano, Mes) Then
            MsgBox("Processamento Interrompido", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("Processamento Concluído com Sucesso", MsgBoxStyle.Exclamation, "MENSAGEM")
            Call btnRefresh_Click(btnRefresh, e)
        End If

        ' The cursor is restored after either outcome.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub IniciaPeriodoInicial()

        ' txtINI starts locked. With an empty CaixaEntrada it stays locked at its current value.
        txtINI.Enabled = False
        If CaixaEntrada.Trim.Length = 0 Then Exit Sub

        Dim cINV As New RFDInvCalculo
        Dim AnoMesAberto As String = ""
        ' Expected to fill AnoMesAberto as yyyyMM text, which Mid slices below.
        cINV.BuscaUltimaCompetenciaFechada(AnoMesAberto, CaixaEntrada)

        ' With neither an open competence nor an earlier H010 month, the start month is editable
        ' and defaults to the first day of the current month.
        If AnoMesAberto.Trim.Length = 0 And lblAnterior.Text.Trim.Length = 0 Then
            txtINI.Enabled = True
            txtINI.Value = CDate("01/" & Format(Now(), "MM/yyyy"))
        Else
            If lblAnterior.Text.Trim.Length <> 0 Then
                ' Starts the month after lblAnterior, e.g. a label of 01/03/2024 gives 01/04/2024.
                txtINI.Value = CDate("01/" & Format(CDate(lblAnterior.Text).AddMonths(1), "MM/yyyy"))
            End If

            ' An open competence overrides the label's month, e.g. "202405" gives "01/05/2024".
            ' Both paths build "01/MM/yyyy" for CDate, so they assume day-first parsing. Each
            ' assignment also copies the date into txtFIN.
            If AnoMesAberto.Trim.Length <> 0 Then
                txtINI.Value = CDate("01/" & Mid(AnoMesAberto, 5, 2) & "/" & Mid(AnoMesAberto, 1, 4))
            End If

            txtINI.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' One handler serves three help buttons and tells them apart by the sender's Name property.
    ''' </summary>
    Private Sub btnHelpCMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpCMP.Click, btnHelpMedia.Click, btnHelpUltima.Click
        Dim hInv As New frmTORROREXInvHelp
        If sender.name = "btnHelpCMP" Then
            hInv.Opcao = "CMP"
        ElseIf sender.name = "btnHelpMedia" Then
            hInv.Opcao = "MEDIA"
        ElseIf sender.name = "btnHelpUltima" Then
            hInv.Opcao = "ULTIMO"
        End If
        hInv.ShowDialog()
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            Call MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Selecione Um Parâmetro de Cálculo da Grid para Execução", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Mensagem As String = "CONFIRMA EXCLUSÃO DO CÁLCULO?"
        ' The stronger warning appears only when the trimmed status is exactly "E". Other letters
        ' get the plain confirmation.
        If DataGridView1.SelectedRows.Item(0).Cells("Status").Value.ToString.Trim = "E" Then
            Mensagem = "Cálculo se Encontra Editado e ao Excluir, todas as Alterações Serão Perdidas!" & vbCrLf & vbCrLf & "CONFIRMA ?"
        End If

        If MsgBox(Mensagem, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Dim Ano As String = DataGridView1.SelectedRows.Item(0).Cells("Ano").Value.ToString.Trim
        Dim Mes As String = Format(Val(DataGridView1.SelectedRows.Item(0).Cells("Mes").Value.ToString.Trim), "00")

        Dim cINV As New RFDInvCalculo
        If Not cINV.ExcluirCalculo(CaixaEntrada, Ano, Mes) Then
            MsgBox("Processamento Interrompido", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("Processamento Concluído com Sucesso", MsgBoxStyle.Exclamation, "MENSAGEM")
            Call btnRefresh_Click(btnRefresh, e)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Shared by the view and generate buttons. OrigemTela tells the dialog which mode to open in.
    ''' The grid is not reloaded after the dialog closes.
    ''' </summary>
    Private Sub btnVisualizarCalculo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarCalculo.Click, btnGerarBlocoH010.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            Call MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Selecione Um Parâmetro de Cálculo da Grid para Execução", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Ano As String = DataGridView1.SelectedRows.Item(0).Cells("Ano").Value.ToString.Trim
        Dim Mes As String = Format(Val(DataGridView1.SelectedRows.Item(0).Cells("Mes").Value.ToString.Trim), "00")

        Dim vCalculo As New frmTORROREXInvGerarBlocoH010
        vCalculo.CaixaEntrada = CaixaEntrada
        vCalculo.Ano = Ano
        vCalculo.Mes = Mes

        'Dados do SPED 
        vCalculo.PRD = PRD
        vCalculo.INTE = INTE
        vCalculo.TSPED = TSPED
        vCalculo.NomeDatabaseSPED = NomeDatabaseSPED

        If sender.name = "btnVisualizarCalculo" Then
            vCalculo.OrigemTela = "VISUALIZAR"
        ElseIf sender.name = "btnGerarBlocoH010" Then
            vCalculo.OrigemTela = "GERARH010"
        End If

        vCalculo.ShowDialog()

    End Sub

    Private Sub btnReabrirCalculo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReabrirCalculo.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            Call MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Selecione Um Parâmetro de Cálculo da Grid para Execução", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("CONFIRMA REABERTURA DO CÁLCULO?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim Ano As String = DataGridView1.SelectedRows.Item(0).Cells("Ano").Value.ToString.Trim
        Dim Mes As String = Format(Val(DataGridView1.SelectedRows.Item(0).Cells("Mes").Value.ToString.Trim), "00")

        Dim cINV As New RFDInvCalculo
        ' Sends status "A", the same letter that CellClick treats as an open record, which makes
        ' Save, Delete and Calculate available again.
        If Not cINV.AlterarStatusFechamento(CaixaEntrada, "A", Ano, Mes) Then
            MsgBox("Processamento Interrompido", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("Processamento Concluído com Sucesso", MsgBoxStyle.Exclamation, "MENSAGEM")
            Call btnRefresh_Click(btnRefresh, e)
        End If

    End Sub

    Private Sub ExcluirBlocoH010DoCálculoSelecionadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirBlocoH010.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            Call MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Selecione Um Parâmetro de Cálculo da Grid para Execução", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim AnoINV As String = DataGridView1.SelectedRows.Item(0).Cells("Ano").Value.ToString.Trim
        Dim MesINV As String = Format(Val(DataGridView1.SelectedRows.Item(0).Cells("Mes").Value.ToString.Trim), "00")

        Dim AnoMesH010 As String = DataGridView1.SelectedRows.Item(0).Cells("AnoMesH010").Value.ToString.Trim
        ' AnoMesH010 is read as month first then year, e.g. "03/2024" gives year "2024" (from
        ' position 4) and month "03" (from position 1).
        Dim AnoH010 As String = Mid(AnoMesH010, 4, 4)
        Dim MesH010 As String = Mid(AnoMesH010, 1, 2)

        Dim objTSPED As New TORROREXFuncoes.TSPEDCompetencia(Diversos.ConnectionStringDB)
        Dim AnoMes As String = ""
        Dim Status As String = ""
        ' Returns the SPED competence status in Status. Anything other than "A" blocks the
        ' deletion.
        Call objTSPED.RetornarStatusCompetencia(CaixaEntrada, AnoH010, MesH010, AnoMes, Status, "", "")
        If Status <> "A" Then
            Call MsgBox("Competência do SPED " & AnoMesH010 & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Excluído!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("CONFIRMA EXCLUSÃO DO H010 do PVA " & AnoMesH010 & " a Competência de Cálculo " & MesINV & "/" & AnoINV & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim cINV As New RFDInvCalculo
        ' The H010 deletion takes both the calculation month and the H010 month, together with the
        ' SPED connection values this form received.
        If Not cINV.ExcluirH010(CaixaEntrada, TSPED, PRD, INTE, NomeDatabaseSPED, AnoINV, MesINV, AnoH010, MesH010) Then
            MsgBox("Processamento Interrompido", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("Processamento Concluído com Sucesso", MsgBoxStyle.Exclamation, "MENSAGEM")
            Call btnRefresh_Click(btnRefresh, e)
        End If

    End Sub

    Private Sub txtINI_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtINI.ValueChanged
        ' The end month follows the start month on every change, including changes made by code.
        ' This is why CellClick sets txtFIN after txtINI, and why btnNovo_Click's one-month shift
        ' moves the end date as well.
        txtFIN.Value = txtINI.Value
    End Sub

End Class
