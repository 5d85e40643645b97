' Edits the R-4020 screen's retention totals, its grid of process records linked to a payment, and
' its judicial-process section, then saves and logs each change. The mode fields AcaoRetencoes,
' AcaoInfoProcRet and AcaoInfoProcJud hold "I", "A" or "E", and they decide which branch a save
' routine takes. For process records, a grid click loads a row into the text boxes in mode "A",
' the New button clears them in mode "I", and Save writes the boxes into the grid before the whole
' grid is persisted. Each save builds an R4020Funcoes helper from the connection strings, the
' generation period, txtID and the user. It then writes a REINF log entry and sets
' ExigirSalvarEventoGeral, so the main event must be saved again.
Imports TORROREXFuncoes
Imports System.Data.SqlClient

Partial Public Class R4020
    Inherits Form

    ''' <summary>
    ''' Persists the retention totals for the payment identified by txtSequencial_idePgto and
    ''' txtSequencial_infoPgto. Mode "I" covers both inclusion and alteration, as its log text says.
    ''' Mode "E" calls the same SalvaR4020Retencoes with every value blank. With any other mode
    ''' neither branch runs, RetornoSalva stays empty, and the log and flag steps still run before
    ''' True is returned.
    ''' </summary>
    Private Function SalvarAlteracaoRetencoes() As Boolean
        Try
            Dim RetornoSalva As String = ""
            Dim Sequencial_idePgto As String = txtSequencial_idePgto.Text
            Dim Sequencial_infoPgto As String = txtSequencial_infoPgto.Text

            ' The helper is configured the same way in SalvarAlteracaoInfoProcRet. Ano and Mes
            ' come from dtpGeracao, so a generation date in month 3 gives Mes = 3 whatever the
            ' day.
            Dim vR4020Funcoes As New R4020Funcoes
            vR4020Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            vR4020Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            vR4020Funcoes.CaixaEntrada = CaixaEntrada
            vR4020Funcoes.Ano = dtpGeracao.Value.Year
            vR4020Funcoes.Mes = dtpGeracao.Value.Month
            vR4020Funcoes.ID = txtID.Text.Trim
            vR4020Funcoes.Usuario = MySettingsUsuarioLogin

            If AcaoRetencoes = "I" Then 'SE EH UM NOVO
                ' Text box contents are passed through unchanged as strings. No numeric check
                ' happens here, so any format problem surfaces only inside the helper, as an
                ' exception caught below.
                vR4020Funcoes.retencoes_vlrBaseIR = txtvlrBaseIR_retencoes.Text
                vR4020Funcoes.retencoes_vlrIR = txtvlrIR_retencoes.Text
                vR4020Funcoes.retencoes_vlrBaseAgreg = txtvlrBaseAgreg_retencoes.Text
                vR4020Funcoes.retencoes_vlrAgreg = txtvlrAgreg_retencoes.Text
                vR4020Funcoes.retencoes_vlrBaseCSLL = txtvlrBaseCSLL_retencoes.Text
                vR4020Funcoes.retencoes_vlrCSLL = txtvlrCSLL_retencoes.Text
                vR4020Funcoes.retencoes_vlrBaseCofins = txtvlrBaseCofins_retencoes.Text
                vR4020Funcoes.retencoes_vlrCofins = txtvlrCofins_retencoes.Text
                vR4020Funcoes.retencoes_vlrBasePP = txtvlrBasePP_retencoes.Text
                vR4020Funcoes.retencoes_vlrPP = txtvlrPP_retencoes.Text
                vR4020Funcoes.SalvaR4020Retencoes(Sequencial_idePgto, Sequencial_infoPgto)
                RetornoSalva = "Informações complementares relativas a pagamentos a residente fiscal no exterior incluída/alterada manualmente"

            ElseIf AcaoRetencoes = "E" Then 'SE VAI EXCLUIR
                ' Blanking every value and reusing the save call is how removal of the totals is
                ' expressed. No separate delete routine is called.
                vR4020Funcoes.retencoes_vlrBaseIR = ""
                vR4020Funcoes.retencoes_vlrIR = ""
                vR4020Funcoes.retencoes_vlrBaseAgreg = ""
                vR4020Funcoes.retencoes_vlrAgreg = ""
                vR4020Funcoes.retencoes_vlrBaseCSLL = ""
                vR4020Funcoes.retencoes_vlrCSLL = ""
                vR4020Funcoes.retencoes_vlrBaseCofins = ""
                vR4020Funcoes.retencoes_vlrCofins = ""
                vR4020Funcoes.retencoes_vlrBasePP = ""
                vR4020Funcoes.retencoes_vlrPP = ""
                vR4020Funcoes.SalvaR4020Retencoes(Sequencial_idePgto, Sequencial_infoPgto)
                RetornoSalva = "Informações complementares relativas a pagamentos a residente fiscal no exterior excluída manualmente"
            End If

            ' SQL is read from the same helper instance after the save call, so the log receives
            ' whatever that call left there. The log must therefore stay after the save.
            Dim vTORROREXReinf As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            vTORROREXReinf.GravaLogREINF(vR4020Funcoes.SQL, "TELA R-4020", MySettingsUsuarioLogin, "R4020", RetornoSalva, vR4020Funcoes.ID, AcaoRetencoes)
            ' Set only on the success path. When an exception jumps to the catch, the flag is left
            ' as it was.
            ExigirSalvarEventoGeral = True

            Return True
        Catch ex As Exception
            ' Any failure in configuring, saving or logging is shown to the user and reported as
            ' False instead of being rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills a combo with the two process types, whose values are "1" and "2". A grid column takes
    ''' precedence when both arguments are given, and nothing is bound when both are Nothing.
    ''' </summary>
    Private Sub CriaComboTipoProcesso(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim vCombo As New ComboItem
        vCombo.Add("1 - Administrativo", "1")
        vCombo.Add("2 - Judicial", "2")

        If Not combogrid Is Nothing Then
            vCombo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            vCombo.Bind(combobox)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the process grid as an unbound grid. DataSource is cleared first because WinForms
    ''' refuses Rows.Clear on a data-bound grid. Each column name must match the Cells("...") keys
    ''' used by the load, save and delete code in this file. DataPropertyName uses the same names,
    ''' so a data source with matching field names maps straight onto these columns.
    ''' </summary>
    Private Sub CriarColunasDataGridInfoProcRet()

        DataGridInfoProcRet.DataSource = Nothing
        DataGridInfoProcRet.Rows.Clear()
        DataGridInfoProcRet.Columns.Clear()

        ' The hidden key columns still carry the values that the delete code reads, and they
        ' travel with the grid when it is passed to SalvaGridR4020InfoProcRet.
        DataGridInfoProcRet.Columns.Add("Sequencial", "Sequencial")
        DataGridInfoProcRet.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridInfoProcRet.Columns("Sequencial").Visible = False

        DataGridInfoProcRet.Columns.Add("Sequencial_idePgto", "Sequencial idePgto")
        DataGridInfoProcRet.Columns("Sequencial_idePgto").DataPropertyName = "Sequencial_idePgto"
        DataGridInfoProcRet.Columns("Sequencial_idePgto").Visible = False

        DataGridInfoProcRet.Columns.Add("Sequencial_infoPgto", "Sequencial infoPgto")
        DataGridInfoProcRet.Columns("Sequencial_infoPgto").DataPropertyName = "Sequencial_infoPgto"
        DataGridInfoProcRet.Columns("Sequencial_infoPgto").Visible = False

        DataGridInfoProcRet.Columns.Add("tpProcRet", "Tipo de processo")
        DataGridInfoProcRet.Columns("tpProcRet").DataPropertyName = "tpProcRet"

        DataGridInfoProcRet.Columns.Add("nrProcRet", "Número do processo")
        DataGridInfoProcRet.Columns("nrProcRet").DataPropertyName = "nrProcRet"

        DataGridInfoProcRet.Columns.Add("codSusp", "Código do indicativo da suspensão")
        DataGridInfoProcRet.Columns("codSusp").DataPropertyName = "codSusp"

        DataGridInfoProcRet.Columns.Add("vlrBaseSuspIR", "Valor da base do IR com exigibilidade suspensa")
        DataGridInfoProcRet.Columns("vlrBaseSuspIR").DataPropertyName = "vlrBaseSuspIR"

        DataGridInfoProcRet.Columns.Add("vlrNIR", "Valor da retenção que deixou de ser efetuada")
        DataGridInfoProcRet.Columns("vlrNIR").DataPropertyName = "vlrNIR"

        DataGridInfoProcRet.Columns.Add("vlrDepIR", "Valor do depósito judicial de IR")
        DataGridInfoProcRet.Columns("vlrDepIR").DataPropertyName = "vlrDepIR"

        ' Hidden value columns are still filled on insert and alteration and read back on row
        ' click, so hiding affects display only.
        DataGridInfoProcRet.Columns.Add("vlrBaseSuspCSLL", "Valor da base da Contribuição Social sobre Lucro Líquido - CSLL, com exigibilidade suspensa")
        DataGridInfoProcRet.Columns("vlrBaseSuspCSLL").DataPropertyName = "vlrBaseSuspCSLL"
        DataGridInfoProcRet.Columns("vlrBaseSuspCSLL").Visible = False

        DataGridInfoProcRet.Columns.Add("vlrNCSLL", "Valor da retenção da Contribuição Social sobre Lucro Líquido - CSLL, que deixou de ser efetuada")
        DataGridInfoProcRet.Columns("vlrNCSLL").DataPropertyName = "vlrNCSLL"
        DataGridInfoProcRet.Columns("vlrNCSLL").Visible = False

        DataGridInfoProcRet.Columns.Add("vlrDepCSLL", "Valor relativo a depósito judicial de Contribuição Social sobre Lucro Líquido - CSLL")
        DataGridInfoProcRet.Columns("vlrDepCSLL").DataPropertyName = "vlrDepCSLL"
        DataGridInfoProcRet.Columns("vlrDepCSLL").Visible = False

        DataGridInfoProcRet.Columns.Add("vlrBaseSuspCofins", "Valor da base de cálculo da Cofins com exibilidade suspensa")
        DataGridInfoProcRet.Columns("vlrBaseSuspCofins").DataPropertyName = "vlrBaseSuspCofins"
        DataGridInfoProcRet.Columns("vlrBaseSuspCofins").Visible = False

        DataGridInfoProcRet.Columns.Add("vlrNCofins", "Valor da retenção de Cofins que deixou de ser efetuada")
        DataGridInfoProcRet.Columns("vlrNCofins").DataPropertyName = "vlrNCofins"
        DataGridInfoProcRet.Columns("vlrNCofins").Visible = False

        DataGridInfoProcRet.Columns.Add("vlrDepCofins", "Valor do depósito judicial da Cofins em função de processo administrativo ou judicial")
        DataGridInfoProcRet.Columns("vlrDepCofins").DataPropertyName = "vlrDepCofins"
        DataGridInfoProcRet.Columns("vlrDepCofins").Visible = False

        DataGridInfoProcRet.Columns.Add("vlrBaseSuspPP", "Valor da base do PIS/PASEP com exigibilidade suspensa")
        DataGridInfoProcRet.Columns("vlrBaseSuspPP").DataPropertyName = "vlrBaseSuspPP"
        DataGridInfoProcRet.Columns("vlrBaseSuspPP").Visible = False

        DataGridInfoProcRet.Columns.Add("vlrNPP", "Valor da retenção de PIS/PASEP que deixou de ser efetuada")
        DataGridInfoProcRet.Columns("vlrNPP").DataPropertyName = "vlrNPP"

        DataGridInfoProcRet.Columns.Add("vlrDepPP", "Valor depósito judicial de PIS/PASEP, em função de processo administrativo ou judicial")
        DataGridInfoProcRet.Columns("vlrDepPP").DataPropertyName = "vlrDepPP"

        FormataGrid(DataGridInfoProcRet, False)

    End Sub

    ''' <summary>
    ''' Ignores clicks when no row is selected. The New handler runs first to reset the fields and
    ''' set mode "I", and the loader then fills the boxes and switches to "A". Reversing these calls
    ''' would leave empty fields in insert mode.
    ''' </summary>
    Private Sub DataGridInfoProcRet_CellClick(ByVal sender As Object,
                                  ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridInfoProcRet.CellClick
        If DataGridInfoProcRet.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        btnNovoInfoProcRet_Click(sender, Nothing)
        CarregaInfoProcRetSelecionado()
    End Sub

    Private Sub CarregaInfoProcRetSelecionado()
        Try
            ' Each cell's Value is converted with ToString, so a cell holding Nothing raises an
            ' exception, which is reported by the catch below. In that case the boxes loaded so
            ' far keep their values.
            Dim Sequencial_idePgto As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial_idePgto").Value.ToString.Trim
            Dim Sequencial_infoPgto As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial_infoPgto").Value.ToString.Trim

            ' The combo's SelectedValue is matched against the stored type code, such as "2", not
            ' against the display text.
            cmbtpProcRet.SelectedValue = DataGridInfoProcRet.CurrentRow.Cells("tpProcRet").Value.ToString.Trim
            txtnrProcRet.Text = DataGridInfoProcRet.CurrentRow.Cells("nrProcRet").Value.ToString.Trim
            txtcodSusp.Text = DataGridInfoProcRet.CurrentRow.Cells("codSusp").Value.ToString.Trim
            txtvlrBaseSuspIR.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrBaseSuspIR").Value.ToString.Trim
            txtvlrNIR.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrNIR").Value.ToString.Trim
            txtvlrDepIR.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrDepIR").Value.ToString.Trim
            txtvlrBaseSuspCSLL.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrBaseSuspCSLL").Value.ToString.Trim
            txtvlrNCSLL.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrNCSLL").Value.ToString.Trim
            txtvlrDepCSLL.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrDepCSLL").Value.ToString.Trim
            txtvlrBaseSuspCofins.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrBaseSuspCofins").Value.ToString.Trim
            txtvlrNCofins.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrNCofins").Value.ToString.Trim
            txtvlrDepCofins.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrDepCofins").Value.ToString.Trim
            txtvlrBaseSuspPP.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrBaseSuspPP").Value.ToString.Trim
            txtvlrNPP.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrNPP").Value.ToString.Trim
            txtvlrDepPP.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrDepPP").Value.ToString.Trim

            ' Type and number are locked in alteration mode. Together they form the key that the
            ' insert duplicate check compares, so only the remaining values can be edited.
            AcaoInfoProcRet = "A"
            cmbtpProcRet.Enabled = False
            txtnrProcRet.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the entry area to insert mode. SelectedIndex = 0 picks the first item of the type
    ''' combo, so the combo must already be filled or this assignment fails.
    ''' </summary>
    Private Sub btnNovoInfoProcRet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNovoInfoProcRet.Click

        cmbtpProcRet.SelectedIndex = 0
        txtnrProcRet.Text = ""
        txtcodSusp.Text = ""
        txtvlrBaseSuspIR.Text = ""
        txtvlrNIR.Text = ""
        txtvlrDepIR.Text = ""
        txtvlrBaseSuspCSLL.Text = ""
        txtvlrNCSLL.Text = ""
        txtvlrDepCSLL.Text = ""
        txtvlrBaseSuspCofins.Text = ""
        txtvlrNCofins.Text = ""
        txtvlrDepCofins.Text = ""
        txtvlrBaseSuspPP.Text = ""
        txtvlrNPP.Text = ""
        txtvlrDepPP.Text = ""

        cmbtpProcRet.Enabled = True
        txtnrProcRet.Enabled = True

        AcaoInfoProcRet = "I"

    End Sub

    ''' <summary>
    ''' After a successful save the fields are reset to insert mode. After a failed save the typed
    ''' values stay for correction.
    ''' </summary>
    Private Sub btnSalvarInfoProcRet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvarInfoProcRet.Click
        If SalvarAlteracaoInfoProcRet() Then
            btnNovoInfoProcRet_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The previous mode is kept so that a failed or rejected delete restores it. A validation exit
    ''' also counts as failure, because Exit Function returns False.
    ''' </summary>
    Private Sub btnExcluirInfoProcRet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcluirInfoProcRet.Click
        Dim AcaoAnterior As String = AcaoInfoProcRet
        AcaoInfoProcRet = "E"
        If SalvarAlteracaoInfoProcRet() Then
            btnNovoInfoProcRet_Click(sender, e)
        Else
            AcaoInfoProcRet = AcaoAnterior
        End If
    End Sub

    Private Function SalvarAlteracaoInfoProcRet() As Boolean
        Try
            Dim RetornoSalva As String = ""

            ' Each early Exit Function returns the default False without touching the grid or the
            ' log. If no item is selected, SelectedValue is Nothing, and ToString throws into the
            ' catch instead of showing this message.
            If cmbtpProcRet.SelectedValue.ToString = "" Then
                MsgBox("Informar o tipo de processo!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            ElseIf txtnrProcRet.Text = "" Then
                MsgBox("Informar o número do processo administrativo/judicial!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            ElseIf Not IsNumeric(txtnrProcRet.Text) Then
                MsgBox("Número do processo deve conter apenas números!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' Duplicate protection applies only to inserts. A new record whose type and trimmed
            ' number both equal those of an existing row, such as type "2" and number "555", is
            ' rejected. The And operator evaluates both comparisons for every row.
            If AcaoInfoProcRet = "I" Then
                If DataGridInfoProcRet.Rows.Count > 0 Then
                    For i As Integer = 0 To DataGridInfoProcRet.Rows.Count - 1
                        If cmbtpProcRet.SelectedValue.ToString = DataGridInfoProcRet.Rows(i).Cells("tpProcRet").Value And txtnrProcRet.Text.Trim = DataGridInfoProcRet.Rows(i).Cells("nrProcRet").Value Then
                            MsgBox("Tipo/Número de Processo já informado!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            Dim vR4020Funcoes As New R4020Funcoes
            vR4020Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            vR4020Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            vR4020Funcoes.CaixaEntrada = CaixaEntrada
            vR4020Funcoes.Ano = dtpGeracao.Value.Year
            vR4020Funcoes.Mes = dtpGeracao.Value.Month
            vR4020Funcoes.ID = txtID.Text.Trim
            vR4020Funcoes.Usuario = MySettingsUsuarioLogin

            Dim IndexDataGrid As Integer
            If AcaoInfoProcRet = "I" Then 'SE EH UM NOVO
                ' Rows.Add works only while the grid is unbound, which
                ' CriarColunasDataGridInfoProcRet guarantees. The new row's Sequencial comes from
                ' ProximoSequencialGrid, computed before the row exists. GetLastRow with state
                ' None returns the index of the row just added.
                Dim Sequencial As Integer = ProximoSequencialGrid(DataGridInfoProcRet)
                DataGridInfoProcRet.Rows.Add()
                IndexDataGrid = DataGridInfoProcRet.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("Sequencial").Value = Sequencial
                ' The payment keys come from the form's text boxes, which ties the new record to
                ' the payment currently being edited.
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("Sequencial_idePgto").Value = txtSequencial_idePgto.Text
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("Sequencial_infoPgto").Value = txtSequencial_infoPgto.Text
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("tpProcRet").Value = cmbtpProcRet.SelectedValue.ToString
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("nrProcRet").Value = txtnrProcRet.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("codSusp").Value = txtcodSusp.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrBaseSuspIR").Value = txtvlrBaseSuspIR.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrNIR").Value = txtvlrNIR.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrDepIR").Value = txtvlrDepIR.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrBaseSuspCSLL").Value = txtvlrBaseSuspCSLL.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrNCSLL").Value = txtvlrNCSLL.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrDepCSLL").Value = txtvlrDepCSLL.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrBaseSuspCofins").Value = txtvlrBaseSuspCofins.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrNCofins").Value = txtvlrNCofins.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrDepCofins").Value = txtvlrDepCofins.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrBaseSuspPP").Value = txtvlrBaseSuspPP.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrNPP").Value = txtvlrNPP.Text.Trim
                DataGridInfoProcRet.Rows(IndexDataGrid).Cells("vlrDepPP").Value = txtvlrDepPP.Text.Trim
                RetornoSalva = "Informações de processos relacionados incluída manualmente"

            ElseIf AcaoInfoProcRet = "A" Then 'SE EH UMA ALTERAÇÃO
                ' Alteration overwrites CurrentRow, the row loaded by the cell click, with the
                ' current box values. The type and number lines rewrite the values that were
                ' locked at load.
                If DataGridInfoProcRet.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If
                DataGridInfoProcRet.CurrentRow.Cells("tpProcRet").Value = cmbtpProcRet.SelectedValue.ToString
                DataGridInfoProcRet.CurrentRow.Cells("nrProcRet").Value = txtnrProcRet.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("codSusp").Value = txtcodSusp.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrBaseSuspIR").Value = txtvlrBaseSuspIR.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrNIR").Value = txtvlrNIR.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrDepIR").Value = txtvlrDepIR.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrBaseSuspCSLL").Value = txtvlrBaseSuspCSLL.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrNCSLL").Value = txtvlrNCSLL.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrDepCSLL").Value = txtvlrDepCSLL.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrBaseSuspCofins").Value = txtvlrBaseSuspCofins.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrNCofins").Value = txtvlrNCofins.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrDepCofins").Value = txtvlrDepCofins.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrBaseSuspPP").Value = txtvlrBaseSuspPP.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrNPP").Value = txtvlrNPP.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrDepPP").Value = txtvlrDepPP.Text.Trim
                RetornoSalva = "Informações de processos relacionados alterada manualmente"

            ElseIf AcaoInfoProcRet = "E" Then 'SE VAI EXCLUIR
                If DataGridInfoProcRet.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If
                ' The delete keys are read from the row itself, not from the text boxes. Storage
                ' removal runs before the grid removal, so if the helper throws, the row stays
                ' visible.
                Dim Sequencial_idePgto As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial_idePgto").Value.ToString
                Dim Sequencial_infoPgto As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial_infoPgto").Value.ToString
                Dim Sequencial As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial").Value.ToString

                vR4020Funcoes.ExcluiRegistrosIDR4020InfoProcRet(Sequencial_idePgto, Sequencial_infoPgto, Sequencial)
                DataGridInfoProcRet.Rows.RemoveAt(DataGridInfoProcRet.CurrentRow.Index)
                RetornoSalva = "Informações de processos relacionados excluída manualmente. Sequencial " & Sequencial

            End If

            ' In insert and alteration modes the whole grid, not just the changed row, is handed
            ' to the helper for saving. Delete relies on the exclusion call above instead.
            If AcaoInfoProcRet <> "E" Then
                vR4020Funcoes.SalvaGridR4020InfoProcRet(DataGridInfoProcRet)
            End If

            Dim vTORROREXReinf As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' The mode letter is logged along with the description, so the log records whether a
            ' row was included, altered or excluded.
            vTORROREXReinf.GravaLogREINF(vR4020Funcoes.SQL, "TELA R-4020", MySettingsUsuarioLogin, "R4020", RetornoSalva, vR4020Funcoes.ID, AcaoInfoProcRet)
            ExigirSalvarEventoGeral = True

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Validates the resource-origin CNPJ when the box loses focus. Only a trimmed length of
    ''' exactly 14 triggers a lookup. For example, "12345678000199" is looked up, while "1234" or an
    ''' empty box is simply cleared. A lookup that returns an empty result clears the box after
    ''' warning.
    ''' </summary>
    Private Sub txtcnpjOrigRecurso_infoProcJud_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtcnpjOrigRecurso_infoProcJud.LostFocus

        Try
            If txtcnpjOrigRecurso_infoProcJud.Text.Trim.Length = 14 Then
                Dim Participante As New Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)
                ' The untrimmed text is sent to SelectItem, so surrounding spaces on a
                ' 14-character value reach the lookup as typed.
                If Participante.SelectItem(txtcnpjOrigRecurso_infoProcJud.Text).Length = 0 Then
                    MsgBox("Participante não localizado", MsgBoxStyle.Information, "MENSAGEM")
                    txtcnpjOrigRecurso_infoProcJud.Text = String.Empty
                    Exit Sub
                End If
            Else
                txtcnpjOrigRecurso_infoProcJud.Text = String.Empty
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the origin-indicator combo with a blank first entry, so "no indicator" can be
    ''' selected, followed by codes "1" and "2". As with CriaComboTipoProcesso, a grid column takes
    ''' precedence. The result is True on every path.
    ''' </summary>
    Public Function CriaComboIndOrigRec(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean

        Dim Existe As Boolean = False

        Dim vCombo As New ComboItem
        vCombo.Add("", "")
        vCombo.Add("1 - Recursos do próprio declarante", "1")
        vCombo.Add("2 - Recursos de terceiros - Declarante é a instituição financeira responsável pelo repasse dos valores", "2")

        If Not combogrid Is Nothing Then
            vCombo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            vCombo.Bind(combobox)
        End If

        Existe = True

        Return Existe
    End Function

    ''' <summary>
    ''' The mode is forced to "I" on every click, so this section has no separate alteration mode.
    ''' The success message depends only on the save's return value.
    ''' </summary>
    Private Sub btnSalvarInfoProcJud_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalvarInfoProcJud.Click
        AcaoInfoProcJud = "I"
        If SalvarAlteracaoInfoProcJud() Then
            MsgBox("Informações complementares - Demais rendimentos decorrentes de decisão judicial / Despesas com processo judicial salvas com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub


    ''' <summary>
    ''' The judicial fields are cleared before the save runs in mode "E", so they stay empty even if
    ''' that save fails. SelectedIndex = 0 picks the combo's first entry, the blank one when the
    ''' combo was filled by CriaComboIndOrigRec.
    ''' </summary>
    Private Sub btnExcluirInfoProcJud_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcluirInfoProcJud.Click
        txtnrProc_infoProcJud.Text = ""
        cmbindOrigRec_infoProcJud.SelectedIndex = 0
        txtcnpjOrigRecurso_infoProcJud.Text = ""
        txtdesc_infoProcJud.Text = ""
        txtvlrDespCustas_infoProcJud.Text = ""
        txtvlrDespAdvogados_infoProcJud.Text = ""

        AcaoInfoProcJud = "E"
        If SalvarAlteracaoInfoProcJud() Then
            ' Only after a successful exclusion are the lawyer grid rows dropped and the lawyer
            ' entry fields reset through their New handler.
            DataGridIdeAdv_InfoProcJud.Rows.Clear()
            btnNovoIdeAdv_InfoProcJud_Click(sender, Nothing)
            MsgBox("Informações complementares - Demais rendimentos decorrentes de decisão judicial / Despesas com processo judicial excluídas com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub

End Class
