' Builds and formats the monthly revenue grids for the Simples Nacional calculation form, and
' switches the screen between the accumulated view and the annex views. CriaLinhasDataGrid fills a
' grid with the twelve months before the selected competência, and FormataDataGrid styles a grid
' and locks the months from PrimeiraCompetencia onward. The save handler writes dtgFaturamento and
' dtgFolhaPgto through CalculoSimplesNacional. The save is keyed by CaixaEntrada, which the combo
' handler sets. The annex buttons set the shared Anexo field, call AjustaTela to swap the visible
' tab, then AjustaBtnVoltarSalvar to set the step buttons and group boxes.
Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    Private Sub CriaLinhasDataGrid(ByRef dtg As DataGridView)
        ' Read as a DataSet only when the grid is bound, in which case new rows must go into its
        ' first table.
        Dim _DataSet As DataSet = dtg.DataSource
        Dim Data(1) As Object

        'Inclusão das colunas no DataGridView
        If dtg.Columns.Count = 0 Then
            Dim TextBoxColunaData As New DataGridViewTextBoxColumn
            Dim TextBoxColunaValor As New DataGridViewTextBoxColumn

            TextBoxColunaData.Name = "Data"
            TextBoxColunaValor.Name = "Valor"

            dtg.Columns.Add(TextBoxColunaData)
            dtg.Columns.Add(TextBoxColunaValor)
        End If

        'Inclusão das linhas no DataGridView
        For icont As Integer = 1 To 12
            Data(0) = Format(dtpCompetencia.Value.AddMonths(-icont), "MM/yyyy")
            ' Zero is seeded as text in the Brazilian decimal format, not as a number.
            Data(1) = "0,00"

            ' A data-bound DataGridView rejects Rows.Add, so bound grids get the row through their
            ' DataTable instead.
            If Not dtg.DataSource Is Nothing Then
                _DataSet.Tables(0).Rows.Add(Data)
            Else
                dtg.Rows.Add(Data)
            End If
        Next

        'Barras de rolagem
        dtg.ScrollBars = ScrollBars.Both
        'Quebra de palavras nas colunas
        dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        'Desabilitar exclusão de linhas
        dtg.AllowUserToDeleteRows = False
        'Permitir redimensionamento de colunas
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        'Zebrar linhas do datagrid
        Dim _DataGridViewCellStyle As New DataGridViewCellStyle
        _DataGridViewCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = _DataGridViewCellStyle
        dtg.RowHeadersVisible = False          'Ocultar a primeira coluna do datagrid
        ' The last column fills the remaining width; the others size to their content.
        For icont As Integer = 0 To dtg.ColumnCount - 1
            If icont = dtg.ColumnCount - 1 Then
                dtg.Columns(icont).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dtg.Columns(icont).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
            dtg.Columns(icont).SortMode = DataGridViewColumnSortMode.Automatic
        Next icont
        dtg.Columns.Item("Data").ReadOnly = True
        dtg.Columns.Item("Data").HeaderText = "Mês/Ano"
        ' Valor is only made editable here; a consolidated view leaves its ReadOnly state as it
        ' already was.
        If chkConsolidado.Checked = False Then
            dtg.Columns.Item("Valor").ReadOnly = False
        End If
        dtg.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("Valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub FormataDataGrid(ByRef dtg As DataGridView)
        If dtg.Columns.Contains("Origem") Then
            dtg.Columns("Origem").Visible = False
        End If

        'Diz quais meses não pode alterar o faturamento porque já foram tributados no PA
        For Each Linha As DataGridViewRow In dtg.Rows
            ' The "MM/yyyy" cell text is turned into a day-first date by prefixing "01/", and it
            ' is parsed with the current culture. Months on or after PrimeiraCompetencia are
            ' locked row by row.
            If Convert.ToDateTime("01/" & Linha.Cells("Data").Value) >= Convert.ToDateTime(PrimeiraCompetencia) Then
                Linha.ReadOnly = True
            End If
        Next

        'Desabilitar adição de linhas
        dtg.AllowUserToAddRows = False
        'Desabilitar exclusão de linhas
        dtg.AllowUserToDeleteRows = False
        'Permitir redimensionamento de colunas
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        'Zebrar as linhas da grid
        Dim _DataGridViewCellStyle As New DataGridViewCellStyle
        _DataGridViewCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = _DataGridViewCellStyle
        'Não permitir selecionar mais de uma linha ou coluna
        dtg.MultiSelect = False

        'Seleciona somente uma célula par o usuário
        dtg.SelectionMode = DataGridViewSelectionMode.CellSelect

        dtg.RowHeadersVisible = False          'Ocultar a primeira coluna do datagrid
        For icont As Integer = 0 To dtg.ColumnCount - 1
            If icont = dtg.ColumnCount - 1 Then
                dtg.Columns(icont).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dtg.Columns(icont).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If
            dtg.Columns(icont).SortMode = DataGridViewColumnSortMode.Automatic
        Next icont
        dtg.Columns.Item("Data").ReadOnly = True
        dtg.Columns.Item("Data").HeaderText = "Mês/Ano"
        If chkConsolidado.Checked = False Then
            dtg.Columns.Item("Valor").ReadOnly = False
            ' Currency formatting applies only to the non-consolidated view, together with making
            ' Valor editable.
            dtg.Columns.Item("Valor").DefaultCellStyle.Format = "c"
        End If
        dtg.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dtg.Columns("Valor").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


    End Sub


    Private Sub cmbCaixaEntrada_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged

        ' The screen is cleared before the new inbox is read, so data from the previous selection
        ' is not kept.
        LimpaTela()

        ' Mid is 1-based, so starting at Length-13 returns the last 14 characters. For a
        ' 30-character entry, Mid starts at 17 and returns characters 17 through 30.
        CaixaEntrada = Mid(cmbCaixaEntrada.Text, cmbCaixaEntrada.Text.Length - 13)

        ' Characters 9 to 12 of that 14-character key decide whether the consolidated view may be
        ' chosen. Any other value also unchecks it, so a consolidated state never carries over.
        If Mid(CaixaEntrada, 9, 4) = "0001" Then
            chkConsolidado.Enabled = True
        Else
            chkConsolidado.Checked = False
            chkConsolidado.Enabled = False
        End If

    End Sub

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click

        ' Both grids must have rows, because faturamento and folha are saved together as a pair.
        If dtgFaturamento.Rows.Count = 0 Or dtgFolhaPgto.Rows.Count = 0 Then
            Exit Sub
        End If

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta conexão é com o database histórico. Funcionalidade não disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Consolidated values are a combined view, so saving is refused rather than writing them
        ' under this single CaixaEntrada.
        If chkConsolidado.Checked = True Then
            MsgBox("Os valores de faturamento não podem ser salvos consolidados!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim _CalculaST As New CalculoSimplesNacional

        ' Faturamento is saved before folha, and only faturamento records the logged-in user.
        _CalculaST.SalvarFaturamento(dtgFaturamento, CaixaEntrada, MySettingsUsuarioLogin)
        _CalculaST.SalvarFolhaPgto(dtgFolhaPgto, CaixaEntrada)
    End Sub

    Private Sub CalculaTotaisGridFaturamento()
        Dim TotalFaturamento As Decimal = 0.0
        Dim TotalFolhaPgto As Decimal = 0.0
        Dim TotalAnual As Decimal = 0.0

        For Linha As Integer = 0 To Me.dtgFaturamento.RowCount - 1
            ' Cell values are added through implicit conversion, so each Valor cell must hold
            ' something convertible to Decimal.
            TotalFaturamento += dtgFaturamento.Rows(Linha).Cells("Valor").Value
        Next

        For Linha As Integer = 0 To Me.dtgFolhaPgto.RowCount - 1
            TotalFolhaPgto += dtgFolhaPgto.Rows(Linha).Cells("Valor").Value
        Next

        For Linha As Integer = 0 To Me.dtgFaturamentoAnual.RowCount - 1
            TotalAnual += dtgFaturamentoAnual.Rows(Linha).Cells("Valor").Value
        Next

        ' Formatted with two decimals, a leading zero, no parentheses for negatives, and digit
        ' grouping. In a Brazilian culture, 1234.5 shows as "R$1.234,50".
        Me.lblTotalFaturamento.Text = "R$" & FormatNumber(TotalFaturamento, 2, TriState.True, TriState.False, TriState.True)
        Me.lblTotalFolhaPgto.Text = "R$" & FormatNumber(TotalFolhaPgto, 2, TriState.True, TriState.False, TriState.True)
        Me.lblTotalAnual.Text = "R$" & FormatNumber(TotalAnual, 2, TriState.True, TriState.False, TriState.True)

    End Sub

    Private Sub AjustaBtnVoltarSalvar(_Anexo As String, _sender As String)

        ' And binds tighter than Or, so "I" and "II" match for any annex, and "Voltar" matches
        ' only when the annex is 1 or 2.
        If _sender = "I" Or _sender = "II" Or _sender = "Voltar" And (_Anexo = "1" Or _Anexo = "2") Then
            btnVoltarAnexo1.Enabled = False
            btnOkAnexo1.Text = "Continuar"
            gbSTAnexo1.Location = New Point(15, 18)
            gbSTAnexo1.Visible = True
            pnlAnexo1.Visible = False
            ' Keeps at least one entry row in dtgAnexo1, so the first-row checks in the annex
            ' handlers have a row to read.
            If dtgAnexo1.Rows.Count = 0 Then
                dtgAnexo1.Rows.Add()
            End If
            gbSTAnexo3.Visible = False
            lblNovoAnexo1.Visible = False
            btnSalvar.Enabled = False
            btnRefresh.Enabled = False
            btnOkAnexo1.Enabled = True
        ElseIf _sender = "III" Or _sender = "IV" Or _sender = "V" Or _sender = "VI" Or _sender = "Voltar" And (_Anexo = "3" Or _Anexo = "4" Or _Anexo = "5" Or _Anexo = "6") Then
            btnVoltarAnexo1.Enabled = False
            btnOkAnexo1.Text = "Continuar"
            gbSTAnexo3.Location = New Point(15, 18)
            gbSTAnexo3.Visible = False
            gbSTAnexo1.Visible = False
            pnlAnexo1.Visible = False
            If dtgAnexo1.Rows.Count = 0 Then
                dtgAnexo1.Rows.Add()
            End If
            gbSTAnexo3.Visible = True
            lblNovoAnexo1.Visible = False
            btnCalcular.Enabled = False
            btnSalvar.Enabled = False
            btnRefresh.Enabled = False
            btnOkAnexo1.Enabled = True
        Else
            btnVoltarAnexo1.Enabled = True
            btnOkAnexo1.Text = "Salvar"
            gbSTAnexo1.Visible = False
            gbSTAnexo3.Visible = False
            ' IIf evaluates both branches. The text of ChkSemSt is used when it is checked, and
            ' otherwise the text of ChkComSt, each lowercased without periods.
            txtAnexo1.Text = "Revenda de mercadorias, " & IIf(ChkSemSt.Checked, ChkSemSt.Text.Replace(".", "").ToLower, ChkComSt.Text.Replace(".", "").ToLower) & "( o substituto tributário de ICMS deve utilizar essa opção)."
            txtAnexo1.Text &= vbNewLine & "Para inserir uma nova receita,"
            txtAnexo1.Visible = False
            pnlAnexo1.Visible = True
            lblNovoAnexo1.Visible = False
            btnCalcular.Enabled = True
            btnSalvar.Enabled = False
            btnRefresh.Enabled = False
        End If

    End Sub

    Private Sub btnAcumulado_Click(sender As Object, e As EventArgs) Handles btnAcumulado.Click

        ' Confirmation is asked only when the first row already has a BaseCalculo value, as a sign
        ' of typed data.
        If dtgAnexo1.Rows.Count > 0 Then
            If Not dtgAnexo1.Rows.Item(0).Cells("BaseCalculo").Value Is Nothing Then
                If MsgBox("Qualquer alteração não salva será perdida. Deseja Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' "T" selects the accumulated tab in AjustaTela.
        Anexo = "T"
        gbAnexo.Text = "Acumulado"
        AjustaTela(Anexo)

        ' Triggers the refresh handler so the accumulated tab is reloaded for the current
        ' competência.
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnAnexo1_Click(sender As Object, e As EventArgs) Handles btnAnexo1.Click

        If dtgAnexo1.Rows.Count > 0 Then 'verifica se tem dados
            If Not dtgAnexo1.Rows.Item(0).Cells("BaseCalculo").Value Is Nothing Then 'verifica se existe dados digitados
                If MsgBox("Qualquer alteração não salva será perdida. Deseja Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        Anexo = "1"
        gbAnexo.Text = "Anexo I"
        gbSTAnexo1.Text = "Revenda de Mercadorias Industrializadas pelo Contribuinte, exceto para o exterior."
        ' Both grids and TORROREXImpostoSN are cleared, so the new annex starts with no earlier
        ' rows.
        dtgAnexo1.Rows.Clear()
        dtgMotivoSusp.Rows.Clear()
        dtgAnexo1.Columns("Municipior").Visible = False
        dtgAnexo1.Columns("UFr").Visible = False
        TORROREXImpostoSN.Rows.Clear()

        AjustaTela(Anexo)

        ' The clicked control's Text is the key AjustaBtnVoltarSalvar compares against "I", "II"
        ' and so on. This call comes after AjustaTela, so its disabling of Salvar and Refresh
        ' overrides what AjustaTela enabled.
        AjustaBtnVoltarSalvar(Anexo, sender.text)

    End Sub

    Private Sub AjustaTela(_Anexo As String)

        ' The branch is chosen by the form's Anexo field, so callers must set Anexo before
        ' calling.
        If Anexo = "T" Then
            TabControl1.TabPages.Clear()
            Me.TabControl1.TabPages.Add(tabAcumulado)
            Me.btnSalvar.Enabled = True
            Me.btnRefresh.Enabled = True
        Else
            ' Clearing first leaves exactly one tab page, either the accumulated tab or the annex
            ' tab.
            TabControl1.TabPages.Clear()
            Me.TabControl1.TabPages.Add(tabAnexo1)
            Me.btnCalcular.Enabled = True
        End If

        dtpCompetencia.Enabled = True
        ' These run for every annex. Any narrower enabling has to be done by a later call, as
        ' btnAnexo1_Click does.
        Me.btnSalvar.Enabled = True
        Me.btnRefresh.Enabled = True

    End Sub

End Class
