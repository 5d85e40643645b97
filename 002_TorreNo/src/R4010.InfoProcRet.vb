' Backs the edit panels of the R-4010 form for exempt-income rows, related-process rows and the
' deduction rows under each process. Each save routine checks the editor fields and then applies
' the pending action to its in-memory grid. That action is kept in AcaoRendIsento or
' AcaoInfoProcRet as "I" (insert), "A" (alter) or "E" (delete). Inserts and alterations then
' persist the whole grid through R4010Funcoes, while deletions remove one keyed row from the
' database. Every successful save writes a REINF log entry and raises ExigirSalvarEventoGeral.
' Clicking a grid row resets its editor, loads the row and its child rows, and then enables the
' next group down.
Imports TORROREXFuncoes
Partial Public Class R4010
    Inherits Form

    ''' <summary>
    ''' Returns True only when the action completes. Every validation failure uses Exit Try, which
    ''' skips the Catch and reaches End Function, so the default Boolean False is returned without
    ''' an exception.
    ''' </summary>
    Private Function SalvarAlteracaoRendIsento() As Boolean
        Try
            Dim banco As String = ""
            ' A zero as read by Funcoes.MyVal rejects the entry for every action, including
            ' deletion, so the value box must be filled even to delete.
            If Funcoes.MyVal(txtvlrIsento.Text) = 0 Then
                MsgBox("Valor da parcela isenta deve ser maior que zero!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Try
            End If

            ' The duplicate check runs only on insert: an exemption type may appear once in the
            ' grid, so adding a second row with the same tpIsencao as an existing row is refused.
            If AcaoRendIsento = "I" Then
                If DataGridRendIsento.Rows.Count > 0 Then
                    For i As Integer = 0 To DataGridRendIsento.Rows.Count - 1
                        If cmbtpIsencao.SelectedValue.ToString = DataGridRendIsento.Rows(i).Cells("tpIsencao").Value Then
                            MsgBox("Tipo de Isenção já informado!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Try
                        End If
                    Next
                End If
            End If

            ' A fresh R4010Funcoes is configured with both connection strings, the inbox, the
            ' period taken from dtpGeracao (year and month only), the trimmed ID and the user
            ' before any persistence call is made on it.
            Dim rn As New R4010Funcoes

            rn.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            rn.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            rn.CaixaEntrada = CaixaEntrada

            rn.Ano = dtpGeracao.Value.Year
            rn.Mes = dtpGeracao.Value.Month
            rn.ID = txtID.Text.Trim

            rn.Usuario = MySettingsUsuarioLogin

            Dim novosequencial As Integer
            Dim ponteiro As String
            If AcaoRendIsento = "I" Then

                ' The next sequence number is taken from the grid before the new row is added.
                novosequencial = ProximoSequencialGrid(DataGridRendIsento)

                DataGridRendIsento.Rows.Add()
                ' ponteiro holds the row index as a String; Visual Basic converts it back to
                ' Integer when it is used to index Rows below.
                ponteiro = DataGridRendIsento.Rows.GetLastRow(DataGridViewElementStates.None)

                DataGridRendIsento.Rows(ponteiro).Cells("Sequencial").Value = novosequencial
                ' The new row is tied to its parent payment through the idePgto and infoPgto
                ' sequence numbers shown in the form's text boxes.
                DataGridRendIsento.Rows(ponteiro).Cells("Sequencial_idePgto").Value = txtSequencial_idePgto.Text
                DataGridRendIsento.Rows(ponteiro).Cells("Sequencial_infoPgto").Value = txtSequencial_infoPgto.Text

                DataGridRendIsento.Rows(ponteiro).Cells("tpIsencao").Value = cmbtpIsencao.SelectedValue.ToString
                DataGridRendIsento.Rows(ponteiro).Cells("vlrIsento").Value = txtvlrIsento.Text.Trim
                DataGridRendIsento.Rows(ponteiro).Cells("descRendimento").Value = txtdescRendimento.Text.Trim
                ' The report date is stored as a short-date string, so its format follows the
                ' current culture.
                DataGridRendIsento.Rows(ponteiro).Cells("dtLaudo").Value = dtpdtLaudo.Value.ToShortDateString

                ' banco carries the human-readable description written to the log below; it stays
                ' empty if none of the three actions matched.
                banco = "Rendimentos isentos ou não tributáveis incluída manualmente"

            ElseIf AcaoRendIsento = "A" Then
                ' The guard tests SelectedRows, but the values are written to CurrentRow.
                If DataGridRendIsento.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Try
                End If

                DataGridRendIsento.CurrentRow.Cells("tpIsencao").Value = cmbtpIsencao.SelectedValue.ToString
                DataGridRendIsento.CurrentRow.Cells("vlrIsento").Value = txtvlrIsento.Text.Trim
                DataGridRendIsento.CurrentRow.Cells("descRendimento").Value = txtdescRendimento.Text.Trim
                DataGridRendIsento.CurrentRow.Cells("dtLaudo").Value = dtpdtLaudo.Value.ToShortDateString

                banco = "Rendimentos isentos ou não tributáveis alterada manualmente"

            ElseIf AcaoRendIsento = "E" Then

                If DataGridRendIsento.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Try
                End If

                ' The three sequence cells form the row's key; the cell Objects are converted
                ' implicitly to String.
                Dim Sequencial_idePgto As String = DataGridRendIsento.CurrentRow.Cells("Sequencial_idePgto").Value
                Dim Sequencial_infoPgto As String = DataGridRendIsento.CurrentRow.Cells("Sequencial_infoPgto").Value
                Dim Sequencial As String = DataGridRendIsento.CurrentRow.Cells("Sequencial").Value

                ' The database delete runs before the grid row is removed, so if it throws, the
                ' Catch reports the error and the grid keeps the row.
                rn.ExcluiRegistrosIDR4010RendIsento(Sequencial_idePgto, Sequencial_infoPgto, Sequencial)
                DataGridRendIsento.Rows.RemoveAt(DataGridRendIsento.CurrentRow.Index)

                banco = "Rendimentos isentos ou não tributáveis excluída manualmente."

            End If


            ' Deletion was already applied by the keyed delete above; only insert and alteration
            ' rewrite the full grid contents.
            If AcaoRendIsento <> "E" Then
                rn.SalvaGridR4010RendIsento(DataGridRendIsento)
            End If

            Dim LogRN As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            ' rn.SQL is whatever statement text the last R4010Funcoes call left on rn. The action
            ' letter is logged alongside the description in banco.
            LogRN.GravaLogREINF(rn.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", banco, rn.ID, AcaoRendIsento)

            ' Set on every successful path, including deletions, so the form knows the general
            ' event needs saving again.
            ExigirSalvarEventoGeral = True

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Builds a blank entry plus "1" and "2" and binds them to the grid column when one is given,
    ''' otherwise to the ComboBox. If both are passed, only the column is bound; if neither is
    ''' passed, nothing is bound.
    ''' </summary>
    Private Sub CriaComboTipoProcesso(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim cm As New ComboItem
        cm.add("", "")
        cm.add("1 - Administrativo", "1")
        cm.add("2 - Judicial", "2")

        If combogrid IsNot Nothing Then
            cm.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            cm.Bind(combobox)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the process grid as unbound columns whose Name equals DataPropertyName. Other
    ''' routines reach the cells by these names, so renaming a column breaks them. The three
    ''' Sequencial columns are hidden keys linking each row to its payment.
    ''' </summary>
    Private Sub CriarColunasDataGridInfoProcRet()
        DataGridInfoProcRet.DataSource = Nothing

        DataGridInfoProcRet.Rows.Clear()
        DataGridInfoProcRet.Columns.Clear()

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

        DataGridInfoProcRet.Columns.Add("vlrNRetido", "Valor da retenção")
        DataGridInfoProcRet.Columns("vlrNRetido").DataPropertyName = "vlrNRetido"

        DataGridInfoProcRet.Columns.Add("vlrDepJud", "Valor do depósito judicial")
        DataGridInfoProcRet.Columns("vlrDepJud").DataPropertyName = "vlrDepJud"

        DataGridInfoProcRet.Columns.Add("vlrCmpAnoCal", "Valor da compensação relativa ao ano calendário em função de processo judicial")
        DataGridInfoProcRet.Columns("vlrCmpAnoCal").DataPropertyName = "vlrCmpAnoCal"

        DataGridInfoProcRet.Columns.Add("vlrCmpAnoAnt", "Valor da compensação relativa a anos anteriores, em função de processo judicial")
        DataGridInfoProcRet.Columns("vlrCmpAnoAnt").DataPropertyName = "vlrCmpAnoAnt"

        DataGridInfoProcRet.Columns.Add("vlrRendSusp", "Valor do rendimento com exigibilidade suspensa")
        DataGridInfoProcRet.Columns("vlrRendSusp").DataPropertyName = "vlrRendSusp"

        FormataGrid(DataGridInfoProcRet, False)
    End Sub

    ''' <summary>
    ''' The order matters. The reset clears DataGridDedSusp and sets AcaoInfoProcRet to "I", so it
    ''' must run before the load, which fills the deductions and sets "A". Only then is the
    ''' deduction group enabled and its editor cleared.
    ''' </summary>
    Private Sub DataGridInfoProcRet_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridInfoProcRet.CellClick
        If DataGridInfoProcRet.SelectedRows.Count = 0 Then Exit Sub
        btnNovoInfoProcRet_Click(sender, Nothing)
        CarregaInfoProcRetSelecionado()
        grpDedSusp.Enabled = True
        btnNovoDedSusp_Click(sender, Nothing)
    End Sub
    ''' <summary>
    ''' Copies the current process row into the editors and appends its stored deductions to
    ''' DataGridDedSusp. The deduction grid is not cleared here, so callers must clear it first, as
    ''' btnNovoInfoProcRet_Click does. A cell holding Nothing makes ToString throw, which the Catch
    ''' shows as a message.
    ''' </summary>
    Private Sub CarregaInfoProcRetSelecionado()
        Try
            Dim Sequencial_idePgto As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial_idePgto").Value.ToString.Trim
            Dim Sequencial_infoPgto As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial_infoPgto").Value.ToString.Trim
            Dim Sequencial As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial").Value.ToString.Trim

            txtSequencial_infoProcRet.Text = Sequencial
            cmbtpProcRet.SelectedValue = DataGridInfoProcRet.CurrentRow.Cells("tpProcRet").Value.ToString.Trim
            txtnrProcRet.Text = DataGridInfoProcRet.CurrentRow.Cells("nrProcRet").Value.ToString.Trim
            txtcodSusp.Text = DataGridInfoProcRet.CurrentRow.Cells("codSusp").Value.ToString.Trim
            txtvlrNRetido.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrNRetido").Value.ToString.Trim
            txtvlrDepJud.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrDepJud").Value.ToString.Trim
            txtvlrCmpAnoCal.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrCmpAnoCal").Value.ToString.Trim
            txtvlrCmpAnoAnt.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrCmpAnoAnt").Value.ToString.Trim
            txtvlrRendSusp.Text = DataGridInfoProcRet.CurrentRow.Cells("vlrRendSusp").Value.ToString.Trim


            Dim rn As New R4010Funcoes

            rn.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            rn.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            rn.CaixaEntrada = CaixaEntrada

            rn.Ano = dtpGeracao.Value.Year
            rn.Mes = dtpGeracao.Value.Month
            rn.ID = txtID.Text

            ' Loads into rn.DataSetDedSusp the deductions matching the three keys; only its first
            ' table is read below.
            rn.BuscaRegistrosIDR4010DedSusp(Sequencial_idePgto, Sequencial_infoPgto, Sequencial)

            For i As Integer = 0 To rn.DataSetDedSusp.Tables(0).Rows.Count - 1
                DataGridDedSusp.Rows.Add()
                ' RowCount - 1 addresses the row Rows.Add just appended; each field is trimmed
                ' text.
                DataGridDedSusp.Rows(DataGridDedSusp.RowCount - 1).Cells("Sequencial").Value = rn.DataSetDedSusp.Tables(0).Rows(i).Item("Sequencial").ToString.Trim
                DataGridDedSusp.Rows(DataGridDedSusp.RowCount - 1).Cells("Sequencial_idePgto").Value = rn.DataSetDedSusp.Tables(0).Rows(i).Item("Sequencial_idePgto").ToString.Trim
                DataGridDedSusp.Rows(DataGridDedSusp.RowCount - 1).Cells("Sequencial_infoPgto").Value = rn.DataSetDedSusp.Tables(0).Rows(i).Item("Sequencial_infoPgto").ToString.Trim
                DataGridDedSusp.Rows(DataGridDedSusp.RowCount - 1).Cells("Sequencial_infoProcRet").Value = rn.DataSetDedSusp.Tables(0).Rows(i).Item("Sequencial_infoProcRet").ToString.Trim
                DataGridDedSusp.Rows(DataGridDedSusp.RowCount - 1).Cells("indTpDeducao").Value = rn.DataSetDedSusp.Tables(0).Rows(i).Item("indTpDeducao").ToString.Trim
                DataGridDedSusp.Rows(DataGridDedSusp.RowCount - 1).Cells("vlrDedSusp").Value = rn.DataSetDedSusp.Tables(0).Rows(i).Item("vlrDedSusp").ToString.Trim
            Next

            ' Once a row is loaded, its type and number are locked, because that pair is the
            ' duplicate key checked on insert.
            AcaoInfoProcRet = "A"
            cmbtpProcRet.Enabled = False
            txtnrProcRet.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the process editor to insert mode. The child deduction and beneficiary grids are
    ''' cleared and their groups disabled, because they belonged to the previously selected process.
    ''' </summary>
    Private Sub btnNovoInfoProcRet_Click(sender As Object, e As EventArgs) Handles btnNovoInfoProcRet.Click
        txtSequencial_infoProcRet.Text = ""
        ' Index 0 is the first item of the type combo.
        cmbtpProcRet.SelectedIndex = 0
        txtnrProcRet.Text = ""
        txtcodSusp.Text = ""
        txtvlrNRetido.Text = ""
        txtvlrDepJud.Text = ""
        txtvlrCmpAnoCal.Text = ""
        txtvlrCmpAnoAnt.Text = ""
        txtvlrRendSusp.Text = ""
        cmbtpProcRet.Enabled = True
        txtnrProcRet.Enabled = True

        DataGridDedSusp.Rows.Clear()
        DataGridBenefPen_DedSusp.Rows.Clear()

        grpDedSusp.Enabled = False
        grpBenefPen_DedSusp.Enabled = False

        AcaoInfoProcRet = "I"
    End Sub
    ''' <summary>
    ''' Clearing the editor happens only after a successful save, so a rejected entry stays on
    ''' screen for correction.
    ''' </summary>
    Private Sub btnSalvarInfoProcRet_Click(sender As Object, e As EventArgs) Handles btnSalvarInfoProcRet.Click
        If SalvarAlteracaoInfoProcRet() Then
            btnNovoInfoProcRet_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' The action is switched to "E" only for this call. On failure, the previous action is
    ''' restored so the editor stays in its former insert or alter mode.
    ''' </summary>
    Private Sub btnExcluirInfoProcRet_Click(sender As Object, e As EventArgs) Handles btnExcluirInfoProcRet.Click
        Dim acaoAnterior As String = AcaoInfoProcRet
        AcaoInfoProcRet = "E"
        If SalvarAlteracaoInfoProcRet() Then
            btnNovoInfoProcRet_Click(sender, e)
        Else
            AcaoInfoProcRet = acaoAnterior
        End If
    End Sub

    ''' <summary>
    ''' Same flow as SalvarAlteracaoRendIsento: validate, apply the action to the grid, persist or
    ''' delete, log and flag. It also returns False through Exit Try on any rejected input.
    ''' </summary>
    Private Function SalvarAlteracaoInfoProcRet() As Boolean
        Try
            Dim banco As String = ""
            ' The type, the number and the numeric check are validated for every action, deletion
            ' included.
            If cmbtpProcRet.SelectedValue.ToString = "" Then
                MsgBox("Informar o tipo de processo!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Try
            End If
            ' The empty test uses the untrimmed text; blanks alone pass it, but IsNumeric rejects
            ' them on the next check.
            If txtnrProcRet.Text = "" Then
                MsgBox("Informar o número do processo administrativo/judicial!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Try
            End If
            If Not IsNumeric(txtnrProcRet.Text) Then
                MsgBox("Número do processo deve conter apenas números!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Try
            End If

            If AcaoInfoProcRet = "I" Then
                If DataGridInfoProcRet.Rows.Count > 0 Then
                    For i As Integer = 0 To DataGridInfoProcRet.Rows.Count - 1
                        ' On insert, the key is the pair of type and number. For example, if type
                        ' "1" with number "123" exists, the same pair is refused but type "2" with
                        ' "123" is accepted. And evaluates both comparisons on every row.
                        If cmbtpProcRet.SelectedValue.ToString = DataGridInfoProcRet.Rows(i).Cells("tpProcRet").Value And txtnrProcRet.Text.Trim = DataGridInfoProcRet.Rows(i).Cells("nrProcRet").Value Then
                            MsgBox("Tipo/Número de Processo já informado!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Try
                        End If
                    Next
                End If
            End If


            Dim rn As New R4010Funcoes

            rn.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            rn.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            rn.CaixaEntrada = CaixaEntrada

            rn.Ano = dtpGeracao.Value.Year
            rn.Mes = dtpGeracao.Value.Month
            rn.ID = txtID.Text.Trim

            rn.Usuario = MySettingsUsuarioLogin

            Dim novosequencial As Integer
            Dim ponteiro As String
            If AcaoInfoProcRet = "I" Then

                ' The sequence number is computed from the process grid before its row is added,
                ' mirroring the exempt-income insert.
                novosequencial = ProximoSequencialGrid(DataGridInfoProcRet)

                DataGridInfoProcRet.Rows.Add()
                ponteiro = DataGridInfoProcRet.Rows.GetLastRow(DataGridViewElementStates.None)

                DataGridInfoProcRet.Rows(ponteiro).Cells("Sequencial").Value = novosequencial
                ' The new process row inherits the current payment's keys, which later link its
                ' deductions through Sequencial_infoProcRet.
                DataGridInfoProcRet.Rows(ponteiro).Cells("Sequencial_idePgto").Value = txtSequencial_idePgto.Text
                DataGridInfoProcRet.Rows(ponteiro).Cells("Sequencial_infoPgto").Value = txtSequencial_infoPgto.Text

                DataGridInfoProcRet.Rows(ponteiro).Cells("tpProcRet").Value = cmbtpProcRet.SelectedValue.ToString
                DataGridInfoProcRet.Rows(ponteiro).Cells("nrProcRet").Value = txtnrProcRet.Text.Trim
                DataGridInfoProcRet.Rows(ponteiro).Cells("codSusp").Value = txtcodSusp.Text.Trim
                DataGridInfoProcRet.Rows(ponteiro).Cells("vlrNRetido").Value = txtvlrNRetido.Text.Trim
                DataGridInfoProcRet.Rows(ponteiro).Cells("vlrDepJud").Value = txtvlrDepJud.Text.Trim
                DataGridInfoProcRet.Rows(ponteiro).Cells("vlrCmpAnoCal").Value = txtvlrCmpAnoCal.Text.Trim
                DataGridInfoProcRet.Rows(ponteiro).Cells("vlrCmpAnoAnt").Value = txtvlrCmpAnoAnt.Text.Trim
                DataGridInfoProcRet.Rows(ponteiro).Cells("vlrRendSusp").Value = txtvlrRendSusp.Text.Trim

                banco = "Informações de processos relacionados incluída manualmente"

            ElseIf AcaoInfoProcRet = "A" Then
                If DataGridInfoProcRet.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Try
                End If

                ' Type and number are written back too, although the editors for them are disabled
                ' while a loaded row is being altered.
                DataGridInfoProcRet.CurrentRow.Cells("tpProcRet").Value = cmbtpProcRet.SelectedValue.ToString
                DataGridInfoProcRet.CurrentRow.Cells("nrProcRet").Value = txtnrProcRet.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("codSusp").Value = txtcodSusp.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrNRetido").Value = txtvlrNRetido.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrDepJud").Value = txtvlrDepJud.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrCmpAnoCal").Value = txtvlrCmpAnoCal.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrCmpAnoAnt").Value = txtvlrCmpAnoAnt.Text.Trim
                DataGridInfoProcRet.CurrentRow.Cells("vlrRendSusp").Value = txtvlrRendSusp.Text.Trim

                banco = "Informações de processos relacionados alterada manualmente"

            ElseIf AcaoInfoProcRet = "E" Then

                If DataGridInfoProcRet.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Try
                End If

                Dim Sequencial_idePgto As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial_idePgto").Value
                Dim Sequencial_infoPgto As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial_infoPgto").Value
                Dim Sequencial As String = DataGridInfoProcRet.CurrentRow.Cells("Sequencial").Value

                ' Deletes by the three-part key; deductions already loaded for this process stay
                ' in DataGridDedSusp until the editor is reset after success.
                rn.ExcluiRegistrosIDR4010InfoProcRet(Sequencial_idePgto, Sequencial_infoPgto, Sequencial)
                DataGridInfoProcRet.Rows.RemoveAt(DataGridInfoProcRet.CurrentRow.Index)

                ' Unlike the other log texts, the deletion description includes the removed row's
                ' Sequencial.
                banco = "Informações de processos relacionados excluída manualmente. Sequencial: " & Sequencial

            End If


            If AcaoInfoProcRet <> "E" Then
                rn.SalvaGridR4010InfoProcRet(DataGridInfoProcRet)
            End If

            Dim LogRN As New TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            LogRN.GravaLogREINF(rn.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", banco, rn.ID, AcaoInfoProcRet)

            ExigirSalvarEventoGeral = True

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the deduction grid. Four hidden key columns tie each deduction to its payment and
    ''' process. indTpDeducao is a combo column filled by CriaComboIndTpDeducao and read through the
    ''' getText and getValue members of its items.
    ''' </summary>
    Private Sub CriarColunasDataGridDedSusp()
        DataGridDedSusp.DataSource = Nothing

        DataGridDedSusp.Rows.Clear()
        DataGridDedSusp.Columns.Clear()

        DataGridDedSusp.Columns.Add("Sequencial", "Sequencial")
        DataGridDedSusp.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridDedSusp.Columns("Sequencial").Visible = False

        DataGridDedSusp.Columns.Add("Sequencial_idePgto", "Sequencial idePgto")
        DataGridDedSusp.Columns("Sequencial_idePgto").DataPropertyName = "Sequencial_idePgto"
        DataGridDedSusp.Columns("Sequencial_idePgto").Visible = False

        DataGridDedSusp.Columns.Add("Sequencial_infoPgto", "Sequencial infoPgto")
        DataGridDedSusp.Columns("Sequencial_infoPgto").DataPropertyName = "Sequencial_infoPgto"
        DataGridDedSusp.Columns("Sequencial_infoPgto").Visible = False

        DataGridDedSusp.Columns.Add("Sequencial_infoProcRet", "Sequencial infoProcRet")
        DataGridDedSusp.Columns("Sequencial_infoProcRet").DataPropertyName = "Sequencial_infoProcRet"
        DataGridDedSusp.Columns("Sequencial_infoProcRet").Visible = False

        Dim indTpDeducao As New DataGridViewComboBoxColumn
        Call CriaComboIndTpDeducao(indTpDeducao, Nothing)
        ' With DisplayStyle Nothing, the combo cell shows only its text and no drop-down button.
        indTpDeducao.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        indTpDeducao.Name = "indTpDeducao"
        indTpDeducao.HeaderText = "Indicativo do tipo de dedução"
        indTpDeducao.DisplayMember = "getText"
        indTpDeducao.ValueMember = "getValue"
        indTpDeducao.DataPropertyName = "indTpDeducao"
        DataGridDedSusp.Columns.Add(indTpDeducao)
        ' DataPropertyName is set again here with the same value already given before the column
        ' was added.
        DataGridDedSusp.Columns("indTpDeducao").DataPropertyName = "indTpDeducao"

        DataGridDedSusp.Columns.Add("vlrDedSusp", "Valor da dedução")
        DataGridDedSusp.Columns("vlrDedSusp").DataPropertyName = "vlrDedSusp"

        FormataGrid(DataGridDedSusp, False)
    End Sub

    ''' <summary>
    ''' Mirrors the process click one level down. The deduction editor is reset, the selected
    ''' deduction is loaded, the beneficiary group is enabled and its editor is reset.
    ''' </summary>
    Private Sub DataGridDedSusp_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridDedSusp.CellClick
        If DataGridDedSusp.SelectedRows.Count = 0 Then Exit Sub
        btnNovoDedSusp_Click(sender, Nothing)
        CarregarDedSuspSelecionado()
        grpBenefPen_DedSusp.Enabled = True
        btnNovoBenefPen_DedSusp_Click(sender, Nothing)
    End Sub

End Class
