' Adds editors to the R-4010 form for three things: the lawyers tied to a judicial process, the
' extra data for payments abroad, and the health-plan operators grid. Button and grid handlers set
' an action letter in AcaoIdeAdv_InfoProcJud or AcaoInfoPgtoExt ("I" insert, "A" alter, "E"
' exclude) before calling a shared save function, which reads that letter to choose its branch.
' Each save function checks the inputs and sets up a TORROREXFuncoes.R4010Funcoes object from the
' form's connection strings, generation date and ID. It then persists or deletes the data, logs
' the operation's SQL through GravaLogREINF and sets ExigirSalvarEventoGeral so the whole event
' must be saved again.
Partial Public Class R4010
    Inherits System.Windows.Forms.Form

#Region "Processo Judicial"

    Private Sub CriarColunasDataGridIdeAdv_InfoProcJud()
        ' The grid is unbound and rebuilt from scratch, so the data source, rows and columns are
        ' all cleared first; otherwise repeated calls would stack duplicate columns.
        DataGridIdeAdv_InfoProcJud.DataSource = Nothing
        DataGridIdeAdv_InfoProcJud.Rows.Clear()
        DataGridIdeAdv_InfoProcJud.Columns.Clear()

        ' The three hidden sequential columns carry the row's own key and its two parent keys;
        ' deletion reads all three from the current row.
        DataGridIdeAdv_InfoProcJud.Columns.Add("Sequencial", "Sequencial")
        DataGridIdeAdv_InfoProcJud.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridIdeAdv_InfoProcJud.Columns("Sequencial").Visible = False

        DataGridIdeAdv_InfoProcJud.Columns.Add("Sequencial_idePgto", "Sequencial idePgto")
        DataGridIdeAdv_InfoProcJud.Columns("Sequencial_idePgto").DataPropertyName = "Sequencial_idePgto"
        DataGridIdeAdv_InfoProcJud.Columns("Sequencial_idePgto").Visible = False

        DataGridIdeAdv_InfoProcJud.Columns.Add("Sequencial_infoPgto", "Sequencial infoPgto")
        DataGridIdeAdv_InfoProcJud.Columns("Sequencial_infoPgto").DataPropertyName = "Sequencial_infoPgto"
        DataGridIdeAdv_InfoProcJud.Columns("Sequencial_infoPgto").Visible = False

        ' The inscription-type column is a combo column filled by CriaComboTpInscAdv. Its cell
        ' values are the item values, and the item texts are only displayed, so the save code
        ' writes SelectedValue.ToString into it.
        Dim cmbTipoInscricaoAdv_InfoProcJud As New DataGridViewComboBoxColumn
        Me.CriaComboTpInscAdv(cmbTipoInscricaoAdv_InfoProcJud, Nothing)
        ' DisplayStyle Nothing shows the cell as plain text, with no drop-down button.
        cmbTipoInscricaoAdv_InfoProcJud.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        cmbTipoInscricaoAdv_InfoProcJud.Name = "tpInscAdv"
        cmbTipoInscricaoAdv_InfoProcJud.HeaderText = "Tipo de inscrição do advogado"
        cmbTipoInscricaoAdv_InfoProcJud.DisplayMember = "getText"
        cmbTipoInscricaoAdv_InfoProcJud.ValueMember = "getValue"
        cmbTipoInscricaoAdv_InfoProcJud.DataPropertyName = "tpInscAdv"
        DataGridIdeAdv_InfoProcJud.Columns.Add(cmbTipoInscricaoAdv_InfoProcJud)
        DataGridIdeAdv_InfoProcJud.Columns("tpInscAdv").DataPropertyName = "tpInscAdv"

        DataGridIdeAdv_InfoProcJud.Columns.Add("nrInscAdv", "Número de inscrição do advogado")
        DataGridIdeAdv_InfoProcJud.Columns("nrInscAdv").DataPropertyName = "nrInscAdv"
        DataGridIdeAdv_InfoProcJud.Columns.Add("vlrAdv", "Valor da despesa com o advogado")
        DataGridIdeAdv_InfoProcJud.Columns("vlrAdv").DataPropertyName = "vlrAdv"

        ' FormataGrid is applied only after every column exists, so its formatting reaches all of
        ' them.
        FormataGrid(DataGridIdeAdv_InfoProcJud, False)
    End Sub

    Private Sub DataGridIdeAdv_InfoProcJud_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridIdeAdv_InfoProcJud.CellClick
        ' Only an actual row selection loads the editor; a click that leaves nothing selected
        ' keeps the current editor state and action.
        If DataGridIdeAdv_InfoProcJud.SelectedRows.Count = 0 Then
            Exit Sub
        Else
            CarregarIdeAdv_InfoProcJudSelecionado()
        End If

    End Sub

    Private Sub CarregarIdeAdv_InfoProcJudSelecionado()
        Try
            'Carrega campos para futura edição do item selecionado
            cmbtpInscAdv_InfoProcJud.SelectedValue = DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("tpInscAdv").Value
            txtnrInscAdv_InfoProcJud.Text = DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("nrInscAdv").Value
            txtvlrAdv_InfoProcJud.Text = DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("vlrAdv").Value

            'Ações que podem ser efetuadas em registros já cadastrados para o sequencial selecionado
            AcaoIdeAdv_InfoProcJud = "A"

            'Itens chave ficam desabilitados para edição, para edição somente por exclusão e reinclusão
            cmbtpInscAdv_InfoProcJud.Enabled = False
            txtnrInscAdv_InfoProcJud.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

    Private Sub btnNovoIdeAdv_InfoProcJud_Click(sender As Object, e As System.EventArgs) Handles btnNovoIdeAdv_InfoProcJud.Click
        ' Resetting to index 0 assumes the combo has at least one item; on an empty combo this
        ' assignment throws.
        cmbtpInscAdv_InfoProcJud.SelectedIndex = 0
        txtnrInscAdv_InfoProcJud.Text = ""
        txtvlrAdv_InfoProcJud.Text = ""
        cmbtpInscAdv_InfoProcJud.Enabled = True
        txtnrInscAdv_InfoProcJud.Enabled = True

        'Ações que podem ser efetuadas em registros já cadastrados para o sequencial selecionado
        'A - Altera - altera a Identificação do advogado do Processo Judicial 
        'I - Inclui - inclui a Identificação do advogado do Processo Judicial 
        AcaoIdeAdv_InfoProcJud = "I"

    End Sub

    Private Sub btnSalvarIdeAdv_InfoProcJud_Click(sender As Object, e As System.EventArgs) Handles btnSalvarIdeAdv_InfoProcJud.Click
        'Altera dados do item selecionado
        If SalvarAlteracaoIdeAdv_InfoProcJud() Then
            ' After a successful save the editor is reset through the Novo handler, which leaves
            ' the form in insert mode with the key fields unlocked.
            btnNovoIdeAdv_InfoProcJud_Click(sender, e)
        End If
    End Sub

    Private Sub btnExcluirIdeAdv_InfoProcJud_Click(sender As Object, e As System.EventArgs) Handles btnExcluirIdeAdv_InfoProcJud.Click
        'Excluir item selecionado
        Dim acaoAnterior As String = AcaoIdeAdv_InfoProcJud
        AcaoIdeAdv_InfoProcJud = "E"
        If SalvarAlteracaoIdeAdv_InfoProcJud() Then
            btnNovoIdeAdv_InfoProcJud_Click(sender, e)
        Else
            AcaoIdeAdv_InfoProcJud = acaoAnterior
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the whole branch ran and the log was written. Each validation Exit
    ''' Function leaves the Boolean result at its default, False, so the callers keep the editor
    ''' contents after a refusal.
    ''' </summary>
    Private Function SalvarAlteracaoIdeAdv_InfoProcJud() As Boolean
        Try
            Dim msg As String = ""

            ' The parent process number and origin indicator are checked here, even though this
            ' grid doesn't store them, so no lawyer row is saved for an incomplete process.
            If txtnrProc_infoProcJud.Text.Trim = "" Then
                MsgBox("Informe o número do processo judicial!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' If the combo has no selection, SelectedValue is Nothing and ToString throws; the
            ' Catch then shows the message and the function returns False.
            If cmbindOrigRec_infoProcJud.SelectedValue.ToString = "" Then
                MsgBox("Informe o Indicativo da origem dos recursos do Processo!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' Only the length of the trimmed number is checked, with no digit or check-digit test.
            ' For example, with type "1", "12345678000199" (14 characters) passes and an
            ' 11-character number is refused.
            If cmbtpInscAdv_InfoProcJud.SelectedValue.ToString = "1" And Not txtnrInscAdv_InfoProcJud.Text.Trim.Length = 14 Then
                MsgBox("Tipo de inscrição do advogado não é um CNPJ válido!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' Type "2" requires exactly 11 characters. Any other type value skips both length
            ' checks.
            If cmbtpInscAdv_InfoProcJud.SelectedValue.ToString = "2" And Not txtnrInscAdv_InfoProcJud.Text.Trim.Length = 11 Then
                MsgBox("Tipo de inscrição do advogado não é um CPF válido!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            If AcaoIdeAdv_InfoProcJud = "I" Then
                'Testa chave composta para inserção
                If DataGridIdeAdv_InfoProcJud.Rows.Count > 0 Then
                    ' Every existing row is compared on the trimmed inscription number alone,
                    ' whatever its type, so the same number can't be entered twice in this grid.
                    For i As Integer = 0 To DataGridIdeAdv_InfoProcJud.Rows.Count - 1
                        If txtnrInscAdv_InfoProcJud.Text.Trim = DataGridIdeAdv_InfoProcJud.Rows(i).Cells("nrInscAdv").Value Then
                            MsgBox("Número de inscrição do advogado já informado!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            ' A fresh R4010Funcoes is configured on each save, and its Ano and Mes come from
            ' dtpGeracao's year and month. For example, a generation date in March 2024 gives Ano
            ' 2024, Mes 3.
            Dim oR4010Funcoes As New TORROREXFuncoes.R4010Funcoes
            oR4010Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            oR4010Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            oR4010Funcoes.CaixaEntrada = CaixaEntrada
            oR4010Funcoes.Ano = dtpGeracao.Value.Year
            oR4010Funcoes.Mes = dtpGeracao.Value.Month
            oR4010Funcoes.ID = txtID.Text.Trim
            oR4010Funcoes.Usuario = MySettingsUsuarioLogin

            If AcaoIdeAdv_InfoProcJud = "I" Then
                ' The next sequential comes from the grid's own rows through
                ' ProximoSequencialGrid, so it must be read before the new row is added.
                Dim s As Integer = Me.ProximoSequencialGrid(DataGridIdeAdv_InfoProcJud)
                Dim line As String
                DataGridIdeAdv_InfoProcJud.Rows.Add()
                ' GetLastRow with no state filter gives the index of the row just appended, and
                ' the following lines fill it through that index.
                line = DataGridIdeAdv_InfoProcJud.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridIdeAdv_InfoProcJud.Rows(line).Cells("Sequencial").Value = s
                ' The parent keys are taken from the form's current idePgto and infoPgto
                ' sequential text boxes, which ties the new lawyer to the payment being edited.
                DataGridIdeAdv_InfoProcJud.Rows(line).Cells("Sequencial_idePgto").Value = txtSequencial_idePgto.Text
                DataGridIdeAdv_InfoProcJud.Rows(line).Cells("Sequencial_infoPgto").Value = txtSequencial_infoPgto.Text

                DataGridIdeAdv_InfoProcJud.Rows(line).Cells("tpInscAdv").Value = cmbtpInscAdv_InfoProcJud.SelectedValue.ToString
                DataGridIdeAdv_InfoProcJud.Rows(line).Cells("nrInscAdv").Value = txtnrInscAdv_InfoProcJud.Text.Trim
                DataGridIdeAdv_InfoProcJud.Rows(line).Cells("vlrAdv").Value = txtvlrAdv_InfoProcJud.Text.Trim

                msg = "Identificação do advogado incluída manualmente"

            ElseIf AcaoIdeAdv_InfoProcJud = "A" Then
                ' Altering needs a selected row, but the values are written to CurrentRow, the row
                ' loaded by CarregarIdeAdv_InfoProcJudSelecionado.
                If DataGridIdeAdv_InfoProcJud.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function

                End If
                DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("tpInscAdv").Value = cmbtpInscAdv_InfoProcJud.SelectedValue.ToString
                DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("nrInscAdv").Value = txtnrInscAdv_InfoProcJud.Text.Trim
                DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("vlrAdv").Value = txtvlrAdv_InfoProcJud.Text.Trim

                msg = "Identificação do advogado alterada manualmente"

            ElseIf AcaoIdeAdv_InfoProcJud = "E" Then
                If DataGridIdeAdv_InfoProcJud.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                Else
                    Dim s_id, s_ip, s As String
                    ' The three keys are read before RemoveAt, because the row and its cells are
                    ' gone afterwards.
                    s_id = DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("Sequencial_idePgto").Value
                    s_ip = DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("Sequencial_infoPgto").Value
                    s = DataGridIdeAdv_InfoProcJud.CurrentRow.Cells("Sequencial").Value

                    ' The stored record is deleted before the grid row is removed. If the deletion
                    ' throws, the row stays visible and the function returns False.
                    oR4010Funcoes.ExcluiRegistrosIDR4010InfoProcJudIdeAdv(s_id, s_ip, s)
                    DataGridIdeAdv_InfoProcJud.Rows.RemoveAt(DataGridIdeAdv_InfoProcJud.CurrentRow.Index)
                    msg = "Identificação do advogado excluída manualmente. Sequencial: " & s
                End If
            End If
            ' An exclusion was already persisted by the delete call, so only inserts and
            ' alterations write the whole grid back through SalvaGridR4010InfoProcJudIdeAdv.
            If Not AcaoIdeAdv_InfoProcJud = "E" Then
                oR4010Funcoes.SalvaGridR4010InfoProcJudIdeAdv(DataGridIdeAdv_InfoProcJud)
            End If

            Dim oTORROREXReinfPrincipalFuncoes As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' The log records the SQL collected by this R4010Funcoes instance, the message chosen
            ' in the branch and the action letter.
            oTORROREXReinfPrincipalFuncoes.GravaLogREINF(oR4010Funcoes.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", msg, oR4010Funcoes.ID, AcaoIdeAdv_InfoProcJud)

            ' Any successful change marks the overall event as needing a general save.
            ExigirSalvarEventoGeral = True

            Return True

        Catch ex As Exception
            ' Assigning the function name sets the return value to False before the error message;
            ' execution then ends the function with that value.
            SalvarAlteracaoIdeAdv_InfoProcJud = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Function


    ''' <summary>
    ''' Fills the NIF indicator list with three coded items. When the grid column is not Nothing it
    ''' binds to that, otherwise to the ComboBox, and if both are Nothing it binds nothing.
    ''' </summary>
    Public Function CriaComboIndNIF(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim comboitem As TORROREXFuncoes.ComboItem
        ' The False set here is always replaced, since the function ends with Return True on every
        ' path.
        CriaComboIndNIF = False

        comboitem = New TORROREXFuncoes.ComboItem
        comboitem.add("1 - Beneficiário com NIF", "1")
        comboitem.add("2 - Beneficiário dispensado do NIF", "2")
        comboitem.add("3 - País não exige NIF", "3")

        If Not combogrid Is Nothing Then
            comboitem.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            comboitem.Bind(combobox)
        End If

        Return True 'Sempre

    End Function

    ''' <summary>
    ''' Builds the taxation-form list in which each item's text is the same as its value. Binding
    ''' follows the same grid-column-first rule as CriaComboIndNIF.
    ''' </summary>
    Public Function CriaComboFrmTribut(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim comboitem As TORROREXFuncoes.ComboItem
        CriaComboFrmTribut = False

        comboitem = New TORROREXFuncoes.ComboItem
        comboitem.add("10", "10")
        comboitem.add("11", "11")
        comboitem.add("12", "12")
        comboitem.add("13", "13")
        comboitem.add("30", "30")
        comboitem.add("40", "40")
        comboitem.add("41", "41")
        comboitem.add("42", "42")
        comboitem.add("43", "43")
        comboitem.add("44", "44")
        comboitem.add("50", "50")

        If Not combogrid Is Nothing Then
            comboitem.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            comboitem.Bind(combobox)
        End If

        Return True 'Sempre

    End Function

#End Region

#Region "Informações complementares relativas a pagamentos no Exterior"
    ''' <summary>
    ''' Clears every foreign-payment field and puts both combos back on their first item. The
    ''' exclusion handler repeats this same reset after a successful delete.
    ''' </summary>
    Private Sub btnNovoInfoPgtoExt_Click(sender As Object, e As System.EventArgs)
        cmbindNIF_InfoPgtoExt.SelectedIndex = 0
        txtnifBenef_InfoPgtoExt.Text = ""
        cmbfrmTribut_InfoPgtoExt.SelectedIndex = 0
        txtdscLograd_InfoPgtoExt.Text = ""
        txtnrLograd_InfoPgtoExt.Text = ""
        txtcomplem_InfoPgtoExt.Text = ""
        txtbairro_InfoPgtoExt.Text = ""
        txtcidade_InfoPgtoExt.Text = ""
        txtestado_InfoPgtoExt.Text = ""
        txtcodPostal_InfoPgtoExt.Text = ""
        txttelef_InfoPgtoExt.Text = ""

    End Sub

    Private Sub btnSalvarInfoPgtoExt_Click(sender As Object, e As System.EventArgs) Handles btnSalvarInfoPgtoExt.Click
        ' Saving always uses action "I", because SalvaGridR4010InfoPgtoExt covers both a new
        ' record and an existing one, as the log message says.
        AcaoInfoPgtoExt = "I"
        If SalvarAlteracaoInfoPgtoExt() Then
            MsgBox("Informações complementares relativas a pagamentos no Exterior salvas com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub

    Private Sub btnExcluirInfoPgtoExt_Click(sender As Object, e As System.EventArgs) Handles btnExcluirInfoPgtoExt.Click
        'Excluir item selecionado
        AcaoInfoPgtoExt = "E"
        If SalvarAlteracaoInfoPgtoExt() Then
            ' The fields are cleared only after a successful delete, so a failed exclusion leaves
            ' the data on screen.
            cmbindNIF_InfoPgtoExt.SelectedIndex = 0
            txtnifBenef_InfoPgtoExt.Text = ""
            cmbfrmTribut_InfoPgtoExt.SelectedIndex = 0
            txtdscLograd_InfoPgtoExt.Text = ""
            txtnrLograd_InfoPgtoExt.Text = ""
            txtcomplem_InfoPgtoExt.Text = ""
            txtbairro_InfoPgtoExt.Text = ""
            txtcidade_InfoPgtoExt.Text = ""
            txtestado_InfoPgtoExt.Text = ""
            txtcodPostal_InfoPgtoExt.Text = ""
            txttelef_InfoPgtoExt.Text = ""
            MsgBox("Informações complementares relativas a pagamentos no Exterior excluídas com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If

    End Sub

    ''' <summary>
    ''' The record is identified only by the idePgto and infoPgto sequential text boxes. It has no
    ''' grid and no selection of its own, so it always acts on the payment currently loaded in the
    ''' form.
    ''' </summary>
    Private Function SalvarAlteracaoInfoPgtoExt() As Boolean
        Try
            Dim msg As String = ""
            Dim s_ip, s As String
            s_ip = txtSequencial_idePgto.Text
            s = txtSequencial_infoPgto.Text

            Dim oR4010Funcoes As New TORROREXFuncoes.R4010Funcoes
            oR4010Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            oR4010Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            oR4010Funcoes.CaixaEntrada = CaixaEntrada
            oR4010Funcoes.Ano = dtpGeracao.Value.Year
            oR4010Funcoes.Mes = dtpGeracao.Value.Month
            oR4010Funcoes.ID = txtID.Text.Trim
            oR4010Funcoes.Usuario = MySettingsUsuarioLogin


            ' The validations run only for "I"; an exclusion needs none of the field values.
            If AcaoInfoPgtoExt = "I" Then
                ' A combo with no selection makes SelectedValue.ToString throw, which the Catch
                ' turns into a message and a False return.
                If cmbindNIF_InfoPgtoExt.SelectedValue.ToString = "" Then
                    MsgBox("Informe o Indicativo do Número de Identificação Fiscal - NIF!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If

                If cmbfrmTribut_InfoPgtoExt.SelectedValue.ToString = "" Then
                    MsgBox("Informe a Forma de tributação!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If

                ' All fields are copied into R4010Funcoes properties before the save call, and the
                ' address and phone values are trimmed and may be empty.
                oR4010Funcoes.InfoPgtoExt_indNIF = cmbindNIF_InfoPgtoExt.SelectedValue.ToString
                oR4010Funcoes.InfoPgtoExt_nifBenef = txtnifBenef_InfoPgtoExt.Text.Trim
                oR4010Funcoes.InfoPgtoExt_frmTribut = cmbfrmTribut_InfoPgtoExt.SelectedValue.ToString
                oR4010Funcoes.InfoPgtoExt_dscLograd = txtdscLograd_InfoPgtoExt.Text.Trim
                oR4010Funcoes.InfoPgtoExt_nrLograd = txtnrLograd_InfoPgtoExt.Text.Trim
                oR4010Funcoes.InfoPgtoExt_complem = txtcomplem_InfoPgtoExt.Text.Trim
                oR4010Funcoes.InfoPgtoExt_bairro = txtbairro_InfoPgtoExt.Text.Trim
                oR4010Funcoes.InfoPgtoExt_cidade = txtcidade_InfoPgtoExt.Text.Trim
                oR4010Funcoes.InfoPgtoExt_estado = txtestado_InfoPgtoExt.Text.Trim
                oR4010Funcoes.InfoPgtoExt_codPostal = txtcodPostal_InfoPgtoExt.Text.Trim
                oR4010Funcoes.InfoPgtoExt_telef = txttelef_InfoPgtoExt.Text.Trim

                oR4010Funcoes.SalvaGridR4010InfoPgtoExt(s_ip, s)

                msg = "Informações complementares relativas a pagamentos a residente fiscal no exterior incluída/alterada manualmente"

            ElseIf AcaoInfoPgtoExt = "E" Then
                ' Deletion uses the same two keys as saving, so what is deleted is the record for
                ' the payment currently loaded.
                oR4010Funcoes.ExcluiRegistrosIDR4010InfoPgtoExt(s_ip, s)
                msg = "Informações complementares relativas a pagamentos a residente fiscal no exterior excluída manualmente"

            End If

            Dim oTORROREXReinfPrincipalFuncoes As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' The log uses the SQL collected by this instance and the AcaoInfoPgtoExt letter, "I"
            ' or "E".
            oTORROREXReinfPrincipalFuncoes.GravaLogREINF(oR4010Funcoes.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", msg, oR4010Funcoes.ID, AcaoInfoPgtoExt)

            ' A save or delete here also requires the whole event to be saved again.
            ExigirSalvarEventoGeral = True

            Return True

        Catch ex As Exception
            SalvarAlteracaoInfoPgtoExt = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Checks the operator CNPJ when the field loses focus. Only a 14-character trimmed value is
    ''' looked up, and anything else is blanked at once.
    ''' </summary>
    Private Sub txtnrInscOperadora_LostFocus(sender As Object, e As System.EventArgs) Handles txtnrInscOperadora.LostFocus

        Try

            If txtnrInscOperadora.Text.Trim.Length = 14 Then
                ' The Participante lookup receives the MYGASGER connection string followed by the
                ' CENTRALIZADOR string in both remaining positions.
                Dim oParticipante As New TORROREXFuncoes.Participante(Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR, Me.ConnectionStringCENTRALIZADOR)

                ' An empty lookup result means the participant is unknown, so the field is cleared
                ' after the message.
                If oParticipante.SelectItem(txtnrInscOperadora.Text.Trim).Length = 0 Then
                    MsgBox("Participante não localizado", MsgBoxStyle.Information, "MENSAGEM")
                    txtnrInscOperadora.Text = String.Empty
                End If
            Else
                txtnrInscOperadora.Text = String.Empty
            End If

        Catch ex As Exception
            ' Lookup errors are only shown; the text is left as typed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try

    End Sub

#Region "p: Identificação das operadoras de planos privados de saúde acessadas"

    ''' <summary>
    ''' Rebuilds the operator grid the same way as the lawyer grid: unbound, with a hidden
    ''' Sequencial key and three visible data columns.
    ''' </summary>
    Private Sub CriarColunasDataGridIdeOpSaude()

        DataGridIdeOpSaude.DataSource = Nothing
        DataGridIdeOpSaude.Rows.Clear()
        DataGridIdeOpSaude.Columns.Clear()

        DataGridIdeOpSaude.Columns.Add("Sequencial", "Sequencial")
        DataGridIdeOpSaude.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridIdeOpSaude.Columns("Sequencial").Visible = False

        DataGridIdeOpSaude.Columns.Add("nrInscOperadora", "CNPJ da operadora")
        DataGridIdeOpSaude.Columns("nrInscOperadora").DataPropertyName = "nrInscOperadora"
        DataGridIdeOpSaude.Columns.Add("regANS", "Registro na Agência Nacional de Saúde - ANS")
        DataGridIdeOpSaude.Columns("regANS").DataPropertyName = "regANS"
        DataGridIdeOpSaude.Columns.Add("vlrSaude", "Valor relativo a dedução")
        DataGridIdeOpSaude.Columns("vlrSaude").DataPropertyName = "vlrSaude"

        FormataGrid(DataGridIdeOpSaude, False)

    End Sub

    Private Sub DataGridIdeOpSaude_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridIdeOpSaude.CellClick
        ' With no selected row the click does nothing, and the child groups keep their current
        ' enabled state.
        If DataGridIdeOpSaude.SelectedRows.Count = 0 Then
            Exit Sub
        Else
            ' The operator editor is reset first so that the values loaded next overwrite a clean
            ' state.
            btnNovoIdeOpSaude_Click(sender, Nothing)
            CarregarIdeOpSaudeSelecionado()
            ' The reimbursement and dependant groups are enabled only after an operator is
            ' selected, so their entries always have a parent operator row.
            grpInfoReemb.Enabled = True
            grpInfoDependPl.Enabled = True
            ' Both child editors are reset so they start in a fresh state for the operator just
            ' selected.
            btnNovoInfoReemb_Click(sender, Nothing)
            btnNovoInfoDependPl_Click(sender, Nothing)
        End If
    End Sub

#End Region

End Class
