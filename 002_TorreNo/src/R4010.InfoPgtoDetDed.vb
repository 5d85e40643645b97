' Supports the R-4010 form's payment-information and deduction-detail sections, where edits go
' through grid rows rather than straight to storage. Payment rows in DataGridInfoPgto are checked,
' then added, changed or removed according to the one-letter action in AcaoInfoPgto ("I", "A" or
' "E"). The helper R4010Funcoes then stores the rows and a log entry is written. In the deduction
' section, btnNovoDetDed_Click puts the edit controls into insert mode. Clicking a DataGridDetDed
' row resets them, loads that row and its beneficiaries, and sets AcaoDetDed to "A". The save and
' delete buttons call SalvarAlteracaoDetDed and reset the controls only when it succeeds.
Imports TORROREXFuncoes
Imports TORROREXFuncoes.MensagensTORROREXFuncoes
Imports TORROREXFuncoes.SpedFuncoes
Imports TORROREXFuncoes.Criptografia
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.R4010Funcoes

Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every step finishes. A failed check leaves through Exit Function
    ''' without a Return, so it yields False, the same result as an exception caught below. Callers
    ''' therefore cannot tell a rejected input from an error.
    ''' </summary>
    Private Function SalvarAlteracaoInfoPgto() As Boolean

        Try
            Dim strMsgLog As String = ""
            If cmbnatRend.SelectedValue.ToString() = "" Then
                MsgBox("Informe o Código da natureza do rendimento!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' Nature code 12001 skips the period check. For any other code, only the year and
            ' month are compared and the day is ignored. For example, a trigger date of 15/03
            ' passes against a period of 01/03, but 15/04 is rejected.
            If Not cmbnatRend.SelectedValue.ToString() = "12001" Then
                If dtpdtFG.Value.Year <> dtpperApur.Value.Year _
                Or dtpdtFG.Value.Month <> dtpperApur.Value.Month Then
                    MsgBox("A data do fato gerador informada deve estar compreendida no período de apuração ao qual se refere o arquivo!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If
            End If

            ' The check is on the parsed value, so any text that Funcoes.MyVal turns into 0 is
            ' refused here.
            If Funcoes.MyVal(txtvlrRendBruto.Text) = 0 Then
                MsgBox("Valor do rendimento bruto deve ser maior que 0 (zero)!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' Only an upper bound is enforced: exactly 100 passes, and values below zero are not
            ' checked.
            If Funcoes.MyVal(txtpercSCP.Text) > 100 Then
                MsgBox("Percentual que o beneficiário possui na Sociedade em Conta de Participação não pode ser maior que 100!", MsgBoxStyle.Information, "ATENÇÃO")
                Exit Function
            End If

            ' The duplicate check runs only on insert. Each stored dtFG cell is parsed back with
            ' CDate and only the date part is compared. An alteration can therefore give a row the
            ' same date as another row.
            If AcaoInfoPgto = "I" Then
                If DataGridInfoPgto.Rows.Count > 0 Then
                    For i As Integer = 0 To DataGridInfoPgto.Rows.Count - 1
                        If dtpdtFG.Value.Date = CDate(DataGridInfoPgto.Rows.Item(i).Cells("dtFG").Value).Date Then
                            MsgBox("Data do fato gerador já informada!", MsgBoxStyle.Information, "ATENÇÃO")
                            Exit Function
                        End If
                    Next
                End If
            End If

            ' One helper is set up with the connection strings, the year and month of dtpGeracao,
            ' the trimmed ID and the user. It is then used for the delete, the grid save and its
            ' SQL property in the log call.
            Dim R4010Funcoes As New R4010Funcoes

            With R4010Funcoes
                .ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
                .ConnectionStringMYGASGER = ConnectionStringMYGASGER
                .CaixaEntrada = CaixaEntrada
                .Ano = dtpGeracao.Value.Year
                .Mes = dtpGeracao.Value.Month
                .ID = txtID.Text.Trim()
                .Usuario = MySettingsUsuarioLogin
            End With

            If AcaoInfoPgto = "I" Then

                Dim ultimoseq As Integer
                Dim matriznovalinha As String
                ' The new row's Sequencial comes from the existing grid rows, read before the row
                ' is added so the empty new row does not take part.
                ultimoseq = ProximoSequencialGrid(DataGridInfoPgto)

                DataGridInfoPgto.Rows.Add()
                ' GetLastRow returns the index of the row just added. It is held as text in
                ' matriznovalinha and converted back when used as a row index.
                matriznovalinha = DataGridInfoPgto.Rows.GetLastRow(DataGridViewElementStates.None)
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("Sequencial").Value = ultimoseq
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("Sequencial_idePgto").Value = txtSequencial_idePgto.Text
                ' Dates are stored as short date strings, the form that CDate parses back in the
                ' duplicate check above.
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("dtFG").Value = dtpdtFG.Value.ToShortDateString()
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("compFP").Value = dtpcompFP.Value.ToShortDateString()
                ' Checkbox flags are stored as "S" or "N". The other sections read them back the
                ' same way.
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("indDecTerc").Value = IIf(chkindDecTerc.Checked, "S", "N")
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("vlrRendBruto").Value = txtvlrRendBruto.Text.Trim()
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("vlrRendTrib").Value = txtvlrRendTrib.Text.Trim()
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("vlrIR").Value = txtvlrIR.Text.Trim()
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("indRRA").Value = IIf(chkindRRA.Checked, "S", "N")
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("indFciScp").Value = cmbindFciScp.SelectedValue.ToString()
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("nrInscFciScp").Value = txtnrInscFciScp.Text.Trim()
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("percSCP").Value = txtpercSCP.Text.Trim()
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("indJud").Value = IIf(chkindJud.Checked, "S", "N")
                DataGridInfoPgto.Rows(matriznovalinha).Cells.Item("paisResidExt").Value = txtpaisResidExt.Text.Trim()

                strMsgLog = "Informações relativas ao rendimento pago/creditado incluída manualmente"

            ElseIf AcaoInfoPgto = "A" Then

                ' The check uses SelectedRows but the writes below go to CurrentRow. Sequencial
                ' and Sequencial_idePgto are not rewritten, so the row keeps its keys.
                If DataGridInfoPgto.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Salvar!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If

                DataGridInfoPgto.CurrentRow.Cells.Item("dtFG").Value = dtpdtFG.Value.ToShortDateString()
                DataGridInfoPgto.CurrentRow.Cells.Item("compFP").Value = dtpcompFP.Value.ToShortDateString()
                DataGridInfoPgto.CurrentRow.Cells.Item("indDecTerc").Value = IIf(chkindDecTerc.Checked, "S", "N")
                DataGridInfoPgto.CurrentRow.Cells.Item("vlrRendBruto").Value = txtvlrRendBruto.Text.Trim()
                DataGridInfoPgto.CurrentRow.Cells.Item("vlrRendTrib").Value = txtvlrRendTrib.Text.Trim()
                DataGridInfoPgto.CurrentRow.Cells.Item("vlrIR").Value = txtvlrIR.Text.Trim()
                DataGridInfoPgto.CurrentRow.Cells.Item("indRRA").Value = IIf(chkindRRA.Checked, "S", "N")
                DataGridInfoPgto.CurrentRow.Cells.Item("indFciScp").Value = cmbindFciScp.SelectedValue.ToString()
                DataGridInfoPgto.CurrentRow.Cells.Item("nrInscFciScp").Value = txtnrInscFciScp.Text.Trim()
                DataGridInfoPgto.CurrentRow.Cells.Item("percSCP").Value = txtpercSCP.Text.Trim()
                DataGridInfoPgto.CurrentRow.Cells.Item("indJud").Value = IIf(chkindJud.Checked, "S", "N")
                DataGridInfoPgto.CurrentRow.Cells.Item("paisResidExt").Value = txtpaisResidExt.Text.Trim()

                strMsgLog = "Informações relativas ao rendimento pago/creditado alterada manualmente"

            ElseIf AcaoInfoPgto = "E" Then

                If DataGridInfoPgto.SelectedRows.Count = 0 Then
                    MsgBox("Nenhum item selecionado para Excluir!", MsgBoxStyle.Information, "ATENÇÃO")
                    Exit Function
                End If

                ' Both keys are read before the row is removed. The stored record is deleted
                ' first, so if ExcluiRegistrosIDR4010InfoPgto throws, the grid row stays and the
                ' function returns False.
                Dim sequencial_idePgto As String = DataGridInfoPgto.CurrentRow.Cells.Item("Sequencial_idePgto").Value
                Dim sequencial As String = DataGridInfoPgto.CurrentRow.Cells.Item("Sequencial").Value

                R4010Funcoes.ExcluiRegistrosIDR4010InfoPgto(sequencial_idePgto, sequencial)

                DataGridInfoPgto.Rows.RemoveAt(DataGridInfoPgto.CurrentRow.Index)

                strMsgLog = "Informações relativas ao rendimento pago/creditado excluída manualmente." & _
                            " Sequencial: " & sequencial
            End If

            ' Insert and alter store the whole grid in one call. Delete already removed its record
            ' explicitly, so it skips this step.
            If Not AcaoInfoPgto = "E" Then
                R4010Funcoes.SalvaGridR4010InfoPgto(DataGridInfoPgto)
            End If

            ' The log entry gets the helper's SQL property, the screen name, the user, the ID and
            ' the action letter. strMsgLog stays empty if AcaoInfoPgto holds none of the three
            ' letters.
            Dim TORROREXReinfFuncoes = New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            TORROREXReinfFuncoes.GravaLogREINF(R4010Funcoes.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", strMsgLog, R4010Funcoes.ID, AcaoInfoPgto)

            ' Reached only after all steps succeed; an exception skips this flag.
            Me.ExigirSalvarEventoGeral = True

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Only a value of exactly 14 characters after trimming is looked up. Any other length,
    ''' including empty, clears the field. A lookup that returns an empty result also clears it
    ''' after a message.
    ''' </summary>
    Private Sub txtnrInscPrevComp_DetDed_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtnrInscPrevComp_DetDed.LostFocus
        Try
            If txtnrInscPrevComp_DetDed.Text.Trim.Length = 14 Then
                Dim objParticipante As New Participante(Me.ConnectionStringMYGASGER, Me.ConnectionStringCENTRALIZADOR, Me.ConnectionStringCENTRALIZADOR)
                If objParticipante.SelectItem(txtnrInscPrevComp_DetDed.Text).Length = 0 Then
                    MsgBox("Participante não localizado", MsgBoxStyle.Information, "MENSAGEM")
                    txtnrInscPrevComp_DetDed.Text = String.Empty
                End If
            Else
                txtnrInscPrevComp_DetDed.Text = String.Empty
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the deduction-type list, which has codes 1 to 5, 7 and 8 and no 6. The list is bound
    ''' to the grid column when one is given; otherwise it goes to the combobox. Neither argument is
    ''' reassigned despite ByRef, and the result is True on every path shown.
    ''' </summary>
    Public Function CriaComboIndTpDeducao(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox) As Boolean
        Dim boolretorno As Boolean = False
        Dim combo As New ComboItem
        combo.add("1 - Previdência oficial", "1")
        combo.add("2 - Previdência privada", "2")
        combo.add("3 - Fundo de aposentadoria programada individual - Fapi", "3")
        combo.add("4 - Fundação de previdência complementar do servidor público - Funpresp", "4")
        combo.add("5 - Pensão alimentícia", "5")
        combo.add("7 - Dependentes", "7")
        combo.add("8 – Desconto simplificado mensal", "8")

        If combogrid IsNot Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf combobox IsNot Nothing Then
            combo.Bind(combobox)
        End If

        boolretorno = True
        Return boolretorno
    End Function

    ''' <summary>
    ''' Clears the data source, rows and columns first, so calling this again does not add duplicate
    ''' columns. Each DataPropertyName matches a field name, so a bound table maps to the columns by
    ''' name.
    ''' </summary>
    Private Sub CriarColunasDataGridDetDed()
        DataGridDetDed.DataSource = Nothing
        DataGridDetDed.Rows.Clear()
        DataGridDetDed.Columns.Clear()

        ' The three key columns stay hidden. They are still read by CarregarDetDedSelecionado to
        ' find the row's beneficiaries.
        DataGridDetDed.Columns.Add("Sequencial", "Sequencial")
        DataGridDetDed.Columns("Sequencial").DataPropertyName = "Sequencial"
        DataGridDetDed.Columns("Sequencial").Visible = False

        DataGridDetDed.Columns.Add("Sequencial_idePgto", "Sequencial idePgto")
        DataGridDetDed.Columns("Sequencial_idePgto").DataPropertyName = "Sequencial_idePgto"
        DataGridDetDed.Columns("Sequencial_idePgto").Visible = False

        DataGridDetDed.Columns.Add("Sequencial_infoPgto", "Sequencial infoPgto")
        DataGridDetDed.Columns("Sequencial_infoPgto").DataPropertyName = "Sequencial_infoPgto"
        DataGridDetDed.Columns("Sequencial_infoPgto").Visible = False

        Dim dgccindTpDeducao As New DataGridViewComboBoxColumn
        CriaComboIndTpDeducao(dgccindTpDeducao, Nothing)
        ' With no display style, the cell shows the text for its code without a dropdown button.
        ' getText and getValue map each code to its label.
        dgccindTpDeducao.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        dgccindTpDeducao.Name = "indTpDeducao"
        dgccindTpDeducao.HeaderText = "Indicativo do tipo de dedução"
        dgccindTpDeducao.DisplayMember = "getText"
        dgccindTpDeducao.ValueMember = "getValue"
        dgccindTpDeducao.DataPropertyName = "indTpDeducao"
        DataGridDetDed.Columns.Add(dgccindTpDeducao)
        DataGridDetDed.Columns("indTpDeducao").DataPropertyName = "indTpDeducao"


        DataGridDetDed.Columns.Add("vlrDeducao", "Valor da dedução")
        DataGridDetDed.Columns("vlrDeducao").DataPropertyName = "vlrDeducao"


        DataGridDetDed.Columns.Add("infoEntid", "Possui informações da entidade de previdência complementar?")
        DataGridDetDed.Columns("infoEntid").DataPropertyName = "infoEntid"


        DataGridDetDed.Columns.Add("nrInscPrevComp", "Insc. previdência compl.")
        DataGridDetDed.Columns("nrInscPrevComp").DataPropertyName = "nrInscPrevComp"


        DataGridDetDed.Columns.Add("vlrPatrocFunp", "Valor da contribuição (Funesp)")
        DataGridDetDed.Columns("vlrPatrocFunp").DataPropertyName = "vlrPatrocFunp"

        FormataGrid(DataGridDetDed, False)
    End Sub

    ''' <summary>
    ''' The order matters. The reset clears the beneficiaries grid, disables its group and sets
    ''' insert mode. Loading afterwards refills the grid and switches to alter, and only then is the
    ''' group enabled and its own edit controls reset.
    ''' </summary>
    Private Sub DataGridDetDed_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridDetDed.CellClick
        If DataGridDetDed.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        btnNovoDetDed_Click(sender, Nothing)

        CarregarDetDedSelecionado()
        gtpBenefPen_DetDed.Enabled = True
        btnNovoBenefPen_DetDed_Click(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the edit controls from CurrentRow and then appends the stored beneficiaries of that
    ''' deduction. It does not clear DataGridBenefPen_DetDed itself, so it relies on the earlier
    ''' reset. If an exception occurs partway, AcaoDetDed and the type combobox keep their
    ''' insert-mode state.
    ''' </summary>
    Private Sub CarregarDetDedSelecionado()
        Try
            Dim Sequencial_idePgto As String
            Dim Sequencial_infoPgto As String
            Dim Sequencial As String
            ' A cell holding Nothing makes ToString throw, which is shown by the Catch below and
            ' stops the load.
            Sequencial_idePgto = DataGridDetDed.CurrentRow.Cells.Item("Sequencial_idePgto").Value.ToString.Trim
            Sequencial_infoPgto = DataGridDetDed.CurrentRow.Cells.Item("Sequencial_infoPgto").Value.ToString.Trim
            Sequencial = DataGridDetDed.CurrentRow.Cells.Item("Sequencial").Value.ToString.Trim

            txtSequencial_detDed.Text = Sequencial

            ' The combobox is selected by code, so the stored value must be one of the codes added
            ' in CriaComboIndTpDeducao.
            cmbindTpDeducao_DetDed.SelectedValue = DataGridDetDed.CurrentRow.Cells.Item("indTpDeducao").Value.ToString.Trim

            txtvlrDeducao_DetDed.Text = DataGridDetDed.CurrentRow.Cells.Item("vlrDeducao").Value

            ' Only the exact value "S" checks the box; any other stored value leaves it unchecked.
            chkinfoEntid_DetDed.Checked = DataGridDetDed.CurrentRow.Cells.Item("infoEntid").Value = "S"

            txtnrInscPrevComp_DetDed.Text = DataGridDetDed.CurrentRow.Cells.Item("nrInscPrevComp").Value

            txtvlrPatrocFunp_DetDed.Text = DataGridDetDed.CurrentRow.Cells.Item("vlrPatrocFunp").Value

            'Carrega grid de Beneficiários de Plano de Previdência
            Dim R4010Funcoes = New R4010Funcoes
            R4010Funcoes.ConnectionStringCENTRALIZADOR = Me.ConnectionStringCENTRALIZADOR
            R4010Funcoes.ConnectionStringMYGASGER = Me.ConnectionStringMYGASGER
            R4010Funcoes.CaixaEntrada = Me.CaixaEntrada
            R4010Funcoes.Ano = dtpGeracao.Value.Year
            R4010Funcoes.Mes = dtpGeracao.Value.Month
            R4010Funcoes.ID = txtID.Text

            ' The three keys of the selected deduction identify its beneficiaries. The results are
            ' read from the first table of DataSetDetDedBenefPen.
            R4010Funcoes.BuscaRegistrosIDR4010DetDedBenefPen(Sequencial_idePgto, Sequencial_infoPgto, Sequencial)

            For i As Integer = 0 To R4010Funcoes.DataSetDetDedBenefPen.Tables(0).Rows.Count - 1
                DataGridBenefPen_DetDed.Rows.Add()
                ' RowCount - 1 addresses the row added just above, so each record's cells go into
                ' its own new row.
                DataGridBenefPen_DetDed.Rows(DataGridBenefPen_DetDed.RowCount - 1).Cells.Item("Sequencial").Value = R4010Funcoes.DataSetDetDedBenefPen.Tables(0).Rows(i)("Sequencial").ToString.Trim
                DataGridBenefPen_DetDed.Rows(DataGridBenefPen_DetDed.RowCount - 1).Cells.Item("Sequencial_idePgto").Value = R4010Funcoes.DataSetDetDedBenefPen.Tables(0).Rows(i)("Sequencial_idePgto").ToString.Trim
                DataGridBenefPen_DetDed.Rows(DataGridBenefPen_DetDed.RowCount - 1).Cells.Item("Sequencial_infoPgto").Value = R4010Funcoes.DataSetDetDedBenefPen.Tables(0).Rows(i)("Sequencial_infoPgto").ToString.Trim
                DataGridBenefPen_DetDed.Rows(DataGridBenefPen_DetDed.RowCount - 1).Cells.Item("Sequencial_detDed").Value = R4010Funcoes.DataSetDetDedBenefPen.Tables(0).Rows(i)("Sequencial_detDed").ToString.Trim
                DataGridBenefPen_DetDed.Rows(DataGridBenefPen_DetDed.RowCount - 1).Cells.Item("cpfDep").Value = R4010Funcoes.DataSetDetDedBenefPen.Tables(0).Rows(i)("cpfDep").ToString.Trim
                DataGridBenefPen_DetDed.Rows(DataGridBenefPen_DetDed.RowCount - 1).Cells.Item("vlrDepen").Value = R4010Funcoes.DataSetDetDedBenefPen.Tables(0).Rows(i)("vlrDepen").ToString.Trim
            Next

            ' Switching to alter also locks the deduction type, so an existing deduction keeps its
            ' type while its values are edited.
            AcaoDetDed = "A"

            cmbindTpDeducao_DetDed.Enabled = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Used by the button and also after a row click and after a successful save or delete. It
    ''' blanks the controls, selects the first type and unlocks it, and clears and disables the
    ''' beneficiaries group. It returns to insert mode.
    ''' </summary>
    Private Sub btnNovoDetDed_Click(sender As System.Object, e As System.EventArgs) Handles btnNovoDetDed.Click
        txtSequencial_detDed.Text = ""
        cmbindTpDeducao_DetDed.SelectedIndex = 0
        txtvlrDeducao_DetDed.Text = ""
        chkinfoEntid_DetDed.Checked = False
        txtnrInscPrevComp_DetDed.Text = ""
        txtvlrPatrocFunp_DetDed.Text = ""

        cmbindTpDeducao_DetDed.Enabled = True

        DataGridBenefPen_DetDed.Rows.Clear()
        gtpBenefPen_DetDed.Enabled = False

        AcaoDetDed = "I"

    End Sub

    Private Sub btnSalvarDetDed_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarDetDed.Click
        ' The controls are reset only on success, so entered values stay in place when saving
        ' fails.
        If SalvarAlteracaoDetDed() Then btnNovoDetDed_Click(sender, e)
    End Sub

    Private Sub btnExcluirDetDed_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluirDetDed.Click
        ' Delete goes through the same save routine with the action set to "E". On success the
        ' form returns to insert mode; on failure the action goes back to what it was.
        Dim AcaoAnterior As String = AcaoDetDed
        AcaoDetDed = "E"

        If SalvarAlteracaoDetDed() Then btnNovoDetDed_Click(sender, e) Else AcaoDetDed = AcaoAnterior
    End Sub

End Class
