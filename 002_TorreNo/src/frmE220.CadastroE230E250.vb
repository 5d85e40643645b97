' Hosts the maintenance screens for the ICMS adjustment records E220 and its children E230, E240
' and E250, all filtered by the competence month picked in dtpCompetencia. Each handler creates a
' fresh E220 object from the same four connection settings, fills its properties from the
' controls, and calls one of its Select, Incluir, Alterar, Excluir or PopulaGrid methods. The
' form-level Acao flag links the steps: Novo sets "I", entering a grid row sets "A", and Salvar
' reads it to choose between insert and update. E230 and E240 records are keyed by the code and UF
' currently shown in the E220 controls, so an E220 row must be loaded first. Saving or deleting an
' E240 also rewrites or removes its parent E220.
Partial Public Class frmE220
    Inherits System.Windows.Forms.Form

    '*****************************************************************************************************************************************************
    '*  REGISTRO E220 - AJUSTES DA APURAÇÃO DO ICMS
    '*****************************************************************************************************************************************************
    Private Sub btnE220Refresh_Click(sender As System.Object, e As System.EventArgs) Handles btnE220Refresh.Click
        ' The screen is cleared before reloading, so the old field values are gone even if the
        ' grid comes back empty.
        LimpaTela("E220")
        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' The grid is filtered by period strings: the year is padded to four digits and the month
        ' to two, so month 3 becomes "03".
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")

        e220.PopulaGridE220(dtgE220, Mes, Ano)

        ' The child tabs are only switched on when at least one E220 row exists. Nothing here
        ' turns them back off when the grid is empty.
        If dtgE220.RowCount > 0 Then

            FormataDataGridView(dtgE220)

            tcE220_Papis.TabPages(1).Enabled = True
            tcE220_Filho.TabPages(0).Enabled = True
            tcE220_Filho.TabPages(1).Enabled = True
        End If
    End Sub

    Private Sub dtgE220_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE220.CellEnter

        ' Header clicks raise CellEnter with RowIndex -1. There is no data row to read for those,
        ' so the handler stops.
        If e.RowIndex < 0 Then Exit Sub

        gpE220.Enabled = True
        ' Entering an existing row puts the form in update mode, so a later Salvar calls the
        ' Alterar methods instead of the Incluir ones.
        Acao = "A"

        LimpaTela("E220")

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        With e220
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            ' The row key is month, year and this code. ANO is set from the integer year here,
            ' while the grid refresh uses a padded string.
            .COD_AJ_APUR = dtgE220.Rows(e.RowIndex).Cells("COD_AJ_APUR").Value.ToString()

            ' If the record is not found, the handler stops with the group box already enabled and
            ' the fields cleared by LimpaTela.
            If Not .SelectRegistroE220() Then
                Exit Sub
            End If

            cmbE220UF.SelectedValue = .UF
            txtE220DescricaoComplementar.Text = .DESCR_COMPL_AJ
            txtE220VlrAjuste.Text = .VL_AJ_APUR

            ' Each combo item's text starts with the 8-character adjustment code, so the item is
            ' matched on that prefix. If no item matches, the selection is left as it was.
            For i As Integer = 0 To cmbE220CodigoAjuste.Items.Count - 1
                If Mid(cmbE220CodigoAjuste.Items(i).ToString, 1, 8) = .COD_AJ_APUR Then
                    cmbE220CodigoAjuste.SelectedIndex = i
                    Exit For
                End If
            Next

            btnE220Excluir.Enabled = True
            ' Key fields are locked while an existing record is shown, so its identifying values
            ' cannot be edited into a different key.
            TrataCamposChave("E220", True)
        End With
    End Sub

    '*****************************************************************************************************************************************************
    '*  REGISTRO E230 - OUTRAS INFORMAÇÕES 
    '*****************************************************************************************************************************************************
    Private Sub btnE230Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE230Novo.Click
        ' A "S" setting means the connection points at the historical database. Write actions are
        ' refused there, but refresh and row browsing still work.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Insert mode is set here and read later by btnE230Salvar_Click. Only the group box and
        ' the key fields are prepared at this point; nothing is written yet.
        Acao = "I"

        gpE230.Enabled = True

        LimpaTela("E230")

        txtE230NroDA.Focus()
        TrataCamposChave("E230", False)
    End Sub

    Private Sub btnE230Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE230Salvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' OperacaoProibida blocks writes when no competence period is open. Novo does not check
        ' it, so the block happens at save time.
        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Field validation for the E230 group runs before the confirmation prompt, so invalid data
        ' never reaches the database call.
        If Not Consistencias("E230") Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        With e220
            .REG = "230"
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            ' The parent key comes from the E220 controls, not from the E230 grid. The E230 is
            ' attached to whichever E220 code is currently loaded; only its first 8 characters are
            ' used.
            .COD_AJ_APUR = Mid(cmbE220CodigoAjuste.Text, 1, 8)
            .NUM_DA = txtE230NroDA.Text
            .NUM_PROC = txtE230NroProcesso.Text
            ' The origin indicator is the first character of the combo text, which must therefore
            ' start with the one-character code.
            .IND_PROC = Mid(cmbE230iOrigem.Text, 1, 1)
            .PROCESSO = txtE230Processo.Text
            .TXT_COMPL = txtE230Complemento.Text
            .UF = cmbE220UF.Text

            ' Acao is only "I" or "A" here. Any other value skips both calls but still refreshes
            ' the grid and locks the group.
            If Acao = "I" Then
                If Not .IncluirRegistroE230() Then
                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            ElseIf Acao = "A" Then
                If Not .AlterarRegistroE230() Then
                    MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If

            ' The grid is reloaded whatever the outcome, so it always reflects the database after
            ' a failed insert or update too.
            btnE230Refresh_Click(sender, e)
            gpE230.Enabled = False
            TrataCamposChave("E230", False)
        End With
    End Sub

    Private Sub btnE230Excluir_Click(sender As System.Object, e As System.EventArgs) Handles btnE230Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The same E230 validation runs before a delete, so a delete can be refused because of the
        ' edit fields.
        If Not Consistencias("E230") Then Exit Sub

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        With e220
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            ' The delete key is period, parent code, DA number and UF. Acao is not consulted for a
            ' delete.
            .COD_AJ_APUR = Mid(cmbE220CodigoAjuste.Text, 1, 8)
            .NUM_DA = txtE230NroDA.Text
            .UF = cmbE220UF.Text

            If Not .ExcluirRegistroE230() Then
                MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If

            btnE230Refresh_Click(sender, e)
        End With
    End Sub

    Private Sub btnE230Refresh_Click(sender As System.Object, e As System.EventArgs) Handles btnE230Refresh.Click
        ' The E230 grid is loaded by period only, with the same "00" month and "0000" year strings
        ' as the E220 grid.
        LimpaTela("E230")

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")

        e220.PopulaGridE230(dtgE230, Mes, Ano)
        If dtgE230.RowCount > 0 Then
            FormataDataGridView(dtgE230)
        End If
    End Sub

    Private Sub dtgE230_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE230.CellEnter

        ' Header-row events are ignored for the same reason as in the E220 grid.
        If e.RowIndex < 0 Then Exit Sub

        gpE230.Enabled = True
        Acao = "A"

        LimpaTela("E230")

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        With e220
            ' The DA number comes from the clicked row, while the parent code comes from the E220
            ' combo. The pair must match an existing E230 for the select to succeed.
            .NUM_DA = dtgE230.Rows(e.RowIndex).Cells("NUM_DA").Value.ToString()
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            .COD_AJ_APUR = Mid(cmbE220CodigoAjuste.Text, 1, 8)
            If Not .SelectRegistroE230() Then
                Exit Sub
            End If

            txtE230NroDA.Text = .NUM_DA
            txtE230NroProcesso.Text = .NUM_PROC

            ' The origin combo is matched on the first character of each item, mirroring how
            ' IND_PROC is stored in btnE230Salvar_Click.
            For i As Integer = 0 To cmbE230iOrigem.Items.Count - 1
                If Mid(cmbE230iOrigem.Items(i).ToString, 1, 1) = .IND_PROC Then
                    cmbE230iOrigem.SelectedIndex = i
                    Exit For
                End If
            Next

            txtE230Processo.Text = .PROCESSO
            txtE230Complemento.Text = .TXT_COMPL

            btnE230Excluir.Enabled = True
            TrataCamposChave("E230", True)
        End With

    End Sub

    '*****************************************************************************************************************************************************
    '*  REGISTRO E240 - GUIAS DA ANTECIPAÇÃO PARCIAL
    '*****************************************************************************************************************************************************
    Private Sub btnE240Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE240Novo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"

        gpE240.Enabled = True

        LimpaTela("E240")

        ' Focus goes to the participant field, the first E240 key field, which stays editable
        ' because key locking is turned off right after.
        txtE240Participante.Focus()
        TrataCamposChave("E240", False)
    End Sub

    Private Sub btnE240Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE240Salvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("E240") Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' The E220 description is taken from the parent grid: the only row when there is exactly
        ' one, otherwise the first selected row. With several rows and none selected, the save is
        ' refused.
        If dtgE220.Rows.Count = 1 Then
            e220.DESCR_COMPL_AJ = dtgE220.Rows(0).Cells("DESCR_COMPL_AJ").Value.ToString
        ElseIf dtgE220.SelectedRows.Count > 0 Then

            Dim selectedRow As DataGridViewRow = dtgE220.SelectedRows(0)

            ' The DESCR_COMPL_AJ cell must hold a value, since ToString is called on it directly.
            e220.DESCR_COMPL_AJ = selectedRow.Cells("DESCR_COMPL_AJ").Value.ToString
        Else
            MsgBox("Nenhuma linha selecionada na grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        With e220

            .REG = "240"
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            ' The parent code, and the UF set below, come from the E220 controls. They identify
            ' which E220 this E240 line belongs to.
            .COD_AJ_APUR = Mid(cmbE220CodigoAjuste.Text, 1, 8)
            .COD_PART = txtE240Participante.Text
            ' The document model is the first two characters of the combo text.
            .COD_MOD = Mid(cmbE240Modelo.Text, 1, 2)
            .SER = txtE240Serie.Text
            .oSUB = txtE240Sub.Text
            .NUM_DOC = txtE240NroDoc.Text
            .CHV_DOC = txtE240CHV_DOC.Text
            .DT_DOC = dtpE240DtDoc.Text
            .COD_ITEM = txtE240Item.Text
            .VL_AJ_ITEM = txtE240VlrAjuste.Text
            .UF = cmbE220UF.Text

            If Acao = "I" Then
                If Not .IncluirRegistroE240() Then
                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            ElseIf Acao = "A" Then
                If Not .AlterarRegistroE240() Then
                    MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If

            ' After each insert or update, the parent's adjustment value is replaced by
            ' TotalValorAjusteE240. AlterarRegistroE220 then writes it, keeping the E220 value in
            ' step with its E240 lines. This runs even when the child write reported failure.
            .VL_AJ_APUR = .TotalValorAjusteE240()
            .AlterarRegistroE220()

            btnE240Refresh_Click(sender, e)
            ' The group is disabled after saving, so another edit needs Novo or a new row
            ' selection, and Acao is set again before the next save.
            gpE240.Enabled = False
            TrataCamposChave("E240", False)

        End With
    End Sub

    Private Sub btnE240Excluir_Click(sender As System.Object, e As System.EventArgs) Handles btnE240Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("E240") Then Exit Sub

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' The parent description is chosen the same way as when saving. Without a single or
        ' selected E220 row, nothing is deleted.
        If dtgE220.Rows.Count = 1 Then
            e220.DESCR_COMPL_AJ = dtgE220.Rows(0).Cells("DESCR_COMPL_AJ").Value.ToString
        ElseIf dtgE220.SelectedRows.Count > 0 Then

            Dim selectedRow As DataGridViewRow = dtgE220.SelectedRows(0)

            e220.DESCR_COMPL_AJ = selectedRow.Cells("DESCR_COMPL_AJ").Value.ToString
        Else
            MsgBox("Nenhuma linha selecionada na grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The delete key is period, parent code, participant, model, series, sub, document number,
        ' key and item, with UF. The document date and item value are not used.
        With e220
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            .COD_AJ_APUR = Mid(cmbE220CodigoAjuste.Text, 1, 8)
            .COD_PART = txtE240Participante.Text
            .COD_MOD = Mid(cmbE240Modelo.Text, 1, 2)
            .SER = txtE240Serie.Text
            .oSUB = txtE240Sub.Text
            .NUM_DOC = txtE240NroDoc.Text
            .CHV_DOC = txtE240CHV_DOC.Text
            .COD_ITEM = txtE240Item.Text
            .UF = cmbE220UF.Text

            If Not .ExcluirRegistroE240() Then
                MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If

            ' @ Compara o Valor do Registro Pai com a Soma dos Valores Lançados no Registro Filho
            ' @ Caso Não Exista nenhum Registro Filho Deleta o Registro Pai
            btnE240Refresh_Click(sender, e)
            ' ExisteRegistroE240 walks dtgE240, so the refresh just above must run first. That way
            ' the grid no longer lists the deleted line when this check runs.
            If Not ExisteRegistroE240(.COD_AJ_APUR) Then
                .ExcluirRegistroE220()
            Else
                .VL_AJ_APUR = .TotalValorAjusteE240
                .AlterarRegistroE220()
            End If

            ' A second refresh shows the grid after the parent has been updated or removed.
            btnE240Refresh_Click(sender, e)
        End With
    End Sub

    ''' <summary>
    ''' Returns True as soon as one row still in dtgE240 resolves through SelectRegistroE240 under
    ''' the given parent code. An empty grid returns False. Each listed cell must hold a value,
    ''' since ToString is called on it directly.
    ''' </summary>
    Private Function ExisteRegistroE240(ByVal CodAjApur As String) As Boolean
        For Each row As DataGridViewRow In dtgE240.Rows
            ' The placeholder new row of an editable grid has no stored data and would not form a
            ' key, so it is skipped.
            If row.IsNewRow Then Continue For
            ' A new object is built for each row, so one lookup's loaded values never carry into
            ' the next. The parent code used is the argument, not a column of the row.
            Dim e240 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            e240.MES = Format(dtpCompetencia.Value.Month, "00")
            e240.ANO = dtpCompetencia.Value.Year
            e240.COD_AJ_APUR = CodAjApur
            e240.COD_PART = row.Cells("COD_PART").Value.ToString()
            e240.COD_MOD = row.Cells("COD_MOD").Value.ToString()
            e240.SER = row.Cells("SER").Value.ToString()
            e240.oSUB = row.Cells("SUB").Value.ToString()
            e240.NUM_DOC = row.Cells("NUM_DOC").Value.ToString()
            e240.COD_ITEM = row.Cells("COD_ITEM").Value.ToString()
            If e240.SelectRegistroE240() Then Return True
        Next
        Return False
    End Function

    Private Sub btnE240Refresh_Click(sender As System.Object, e As System.EventArgs) Handles btnE240Refresh.Click
        LimpaTela("E240")

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")

        e220.PopulaGridE240(dtgE240, Mes, Ano)
        If dtgE240.RowCount > 0 Then
            FormataDataGridView(dtgE240)
        End If
    End Sub

    Private Sub dtgE240_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE240.CellEnter

        ' Header-row events are ignored for the E240 grid as well.
        If e.RowIndex < 0 Then Exit Sub

        gpE240.Enabled = True
        Acao = "A"

        LimpaTela("E240")

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        With e220
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            ' Six of the key values come from the clicked row. The parent code comes from the E220
            ' combo, so that combo must show the same parent the row belongs to.
            .COD_AJ_APUR = Mid(cmbE220CodigoAjuste.Text, 1, 8)
            .COD_PART = dtgE240.Rows(e.RowIndex).Cells("COD_PART").Value.ToString()
            .COD_MOD = dtgE240.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString()
            .SER = dtgE240.Rows(e.RowIndex).Cells("SER").Value.ToString()
            .oSUB = dtgE240.Rows(e.RowIndex).Cells("SUB").Value.ToString()
            .NUM_DOC = dtgE240.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString()
            .COD_ITEM = dtgE240.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString()

            ' If the line is not found, the handler stops with the fields already cleared and the
            ' group enabled in update mode.
            If Not .SelectRegistroE240() Then
                Exit Sub
            End If

            txtE240Participante.Text = .COD_PART

            ' The model combo is matched on the first two characters of each item, the same prefix
            ' stored by btnE240Salvar_Click.
            For i As Integer = 0 To cmbE240Modelo.Items.Count - 1
                If Mid(cmbE240Modelo.Items(i).ToString, 1, 2) = .COD_MOD Then
                    cmbE240Modelo.SelectedIndex = i
                    Exit For
                End If
            Next

            txtE240Serie.Text = .SER
            txtE240Sub.Text = .oSUB
            txtE240NroDoc.Text = .NUM_DOC
            txtE240CHV_DOC.Text = .CHV_DOC
            ' The date is set back through the picker's Text, the same property it was saved from.
            dtpE240DtDoc.Text = .DT_DOC
            txtE240Item.Text = .COD_ITEM
            txtE240VlrAjuste.Text = .VL_AJ_ITEM

            btnE240Excluir.Enabled = True
            TrataCamposChave("E240", True)
        End With
    End Sub

    '*****************************************************************************************************************************************************
    '*  REGISTRO E250 - OBRIGAÇÕES DECORRENTES DO AJUSTE
    '*****************************************************************************************************************************************************
    Private Sub btnE250Novo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnE250Novo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"

        gpE250.Enabled = True

        LimpaTela("E250")

        ' An obligation is not tied to the E220 combo, so focus goes straight to the obligation
        ' code.
        cmbE250Obrigacao.Focus()
        TrataCamposChave("E250", False)
    End Sub

    Private Sub btnE250Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE250Salvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Validation of the E250 fields runs before confirmation. E250 uses its own UF combo
        ' rather than the E220 one.
        If Not Consistencias("E250") Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        With e220
            .REG = "250"
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            ' The obligation code is the first three characters of the combo text.
            .COD_OR = Mid(cmbE250Obrigacao.Text, 1, 3)
            .VL_OR = txtE250VlrObrigacao.Text
            .DT_VCTO = dtpE250DtVencimento.Text
            .COD_REC = txtE250CodigoReceita.Text
            .NUM_PROC = txtE250NroProcesso.Text
            .IND_PROC = Mid(cmbE250iOrigem.Text, 1, 1)
            .PROCESSO = txtE250Processo.Text
            .TXT_COMPL = txtE250Complemento.Text
            .UF = cmbE250UF.Text
            ' The sequential number comes from the label and is trimmed. It separates E250 rows
            ' that share period, obligation code and UF, and is used when updating.
            .Sequencial = lblSequencial.Text.Trim()
            ' The revenue code for the tax file is the first five characters of its combo text.
            .COD_REC_EFD = Mid(cmbCodigoRecEFDICMS.Text, 1, 5)

            ' As with the other records, Acao decides between insert and update. The grid is
            ' refreshed afterwards whatever the result.
            If Acao = "I" Then
                If Not .IncluirRegistroE250() Then
                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            ElseIf Acao = "A" Then
                If Not .AlterarRegistroE250() Then
                    MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If

            btnE250Refresh_Click(sender, e)
            gpE250.Enabled = False
            TrataCamposChave("E250", False)
        End With
    End Sub

    Private Sub btnE250Excluir_Click(sender As System.Object, e As System.EventArgs) Handles btnE250Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("E250") Then Exit Sub

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        With e220
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            ' The delete key is period, obligation code, UF and the sequential number from the
            ' label.
            .COD_OR = Mid(cmbE250Obrigacao.Text, 1, 3)
            .UF = cmbE250UF.Text
            ' The label text is passed here without the trimming applied when saving.
            .Sequencial = lblSequencial.Text
            If Not .ExcluirRegistroE250() Then
                MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If

            btnE250Refresh_Click(sender, e)
        End With
    End Sub

End Class
