''' <summary>
''' Edits the Simples Nacional settings stored for one inbox key, which is the last 14 characters of
''' the selected cmbCaixaEntrada entry. For users that UsuarioHomologacaoInterna accepts, it also
''' edits a grid of service-code parameters keyed by tab letter and option number. Every load, save
''' and delete uses a fresh CalculoSimplesNacional object, and the form then re-reads storage with
''' RefreshTela followed by RefreshParametros. That order matters because RefreshTela recomputes the
''' CaixaEntrada field that RefreshParametros queries with. Control events carry much of the logic:
''' choosing an anexo resets the DAS and fator r checkboxes, choosing a tab letter rebuilds the
''' option list, and checking one option unchecks the others, so a stored option number is a 1-based
''' position in that list.
''' </summary>
Public Class frmConfigSimplesNacional
    ''' <summary>
    ''' Used only by RefreshParametros, to decide from the logged-in user whether the service-code
    ''' tab stays on the form.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes()
    ''' <summary>
    ''' Inbox key shared by every load, save and delete. Load passes its starting value to
    ''' PopulaCmbCaixaEntradas, and afterwards each refresh or save overwrites it from the combo
    ''' text.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Fills the anexo combo before RefreshTela runs, because RefreshTela selects items by their
    ''' exact text. The inbox combo is then populated, so the key that RefreshTela derives from it
    ''' is available.
    ''' </summary>
    Private Sub frmParametrosCodigoServico_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        tstExcluir.Visible = False
        btnExcluir.Visible = False

        cmbAnexo.Items.Clear()

        ' The blank entry stands for "no anexo". SalvarGeral maps no value for it, and
        ' cmbAnexo_SelectedIndexChanged treats it like VI.
        cmbAnexo.Items.Add(" ")
        cmbAnexo.Items.Add("III")
        cmbAnexo.Items.Add("IV")
        cmbAnexo.Items.Add("V")
        cmbAnexo.Items.Add("VI (até 2017)")

        Dim objSimples As New CalculoSimplesNacional()
        objSimples.PopulaCmbCaixaEntradas(cmbCaixaEntrada, CaixaEntrada)

        RefreshTela()
        RefreshParametros()
    End Sub
    Private Sub btnSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvar.Click
        Try
            ' Errors from SalvarGeral and SalvarParametro reach this handler. The parameter is
            ' saved only when the service-code tab is selected.
            SalvarGeral()
            If tbpConfig.SelectedTab Is tbpParamCodServico Then
                SalvarParametro()
            End If

            MsgBox("Salvo com sucesso!", vbInformation, "")

            ' Reloading after the save shows what storage now holds rather than what was typed. It
            ' also re-runs the anexo rules over the checkboxes.
            RefreshTela()
            RefreshParametros()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "ERRO")
        End Try
    End Sub
    ''' <summary>
    ''' Saves the general tab for the current inbox key. Errors are rethrown unchanged, so
    ''' btnSalvar_Click reports them and skips the success message.
    ''' </summary>
    Private Sub SalvarGeral()
        Try
            ' Mid is 1-based, so a start of Length - 13 returns the last 14 characters. For
            ' example, 30 characters give Mid(text, 17), which is characters 17 to 30. Text
            ' shorter than 14 characters gives a start below 1, which Mid rejects with an
            ' ArgumentException.
            Me.CaixaEntrada = Mid(cmbCaixaEntrada.Text, cmbCaixaEntrada.Text.Length - 13)
            Dim objSimples As New CalculoSimplesNacional()

            ' Maps the combo text to the stored digit, the reverse of the mapping in RefreshTela.
            ' The blank entry matches no branch, so IndAtivAnexo keeps whatever the new object
            ' starts with.
            If cmbAnexo.Text = "III" Then
                objSimples.IndAtivAnexo = "3"
            ElseIf cmbAnexo.Text = "IV" Then
                objSimples.IndAtivAnexo = "4"
            ElseIf cmbAnexo.Text = "V" Then
                objSimples.IndAtivAnexo = "5"
            ElseIf cmbAnexo.Text.Contains("VI") Then
                objSimples.IndAtivAnexo = "6"
            End If

            objSimples.SeparaDAS = ckbSeparaDAS.Checked
            objSimples.FatorR = ckbFatorR.Checked

            objSimples.CPFResponsavelSimplesNacional = txtCPFResponsavelSimplesNacional.Text.Trim
            objSimples.CodigoAcessoSimplesNacional = txtCodigoAcessoSimplesNacional.Text.Trim

            objSimples.SalvaConfigSimplesNacional(Me.CaixaEntrada)

        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Checks the service-code inputs, turns the radio buttons and the checked option into a tab
    ''' letter and a 1-based option number, and saves them with the codes for the current inbox key.
    ''' </summary>
    Private Sub SalvarParametro()
        Try
            ' An option is required only when the chosen tab has options. Tabs E, F and N add
            ' none, so they pass this check with no option.
            If cklbSubAnexos.CheckedItems.Count = 0 And cklbSubAnexos.Items.Count > 0 Then
                Throw New Exception("Selecione uma das opções da aba.")
            End If

            If txtCodigoServico.Text.Trim.Length = 0 Then
                Throw New Exception("Informe o(s) código(s) de serviço a serem parametrizados.")
            End If

            ' Only the presence of at least one ";" is checked. The text is stored trimmed but
            ' otherwise as typed, without being split or validated.
            If txtCodigoServico.Text.IndexOf(";") = -1 Then
                Throw New Exception("Informe o(s) código(s) de serviço de acordo com o exemplo.")
            End If

            Dim ABA As String
            Dim SubABA As String
            Dim CodigoServico As String = ""

            Me.CaixaEntrada = Mid(cmbCaixaEntrada.Text, cmbCaixaEntrada.Text.Length - 13)

            ' Select Case True takes the first radio button that is checked. Only one can be
            ' checked in a group, and the Else branch runs only if none is.
            Select Case True
                Case rdbOutrosAnexosE.Checked : ABA = "E"
                Case rdbOutrosAnexosF.Checked : ABA = "F"
                Case rdbOutrosAnexosG.Checked : ABA = "G"
                Case rdbOutrosAnexosH.Checked : ABA = "H"
                Case rdbOutrosAnexosI.Checked : ABA = "I"
                Case rdbOutrosAnexosJ.Checked : ABA = "J"
                Case rdbOutrosAnexosK.Checked : ABA = "K"
                Case rdbOutrosAnexosL.Checked : ABA = "L"
                Case rdbOutrosAnexosM.Checked : ABA = "M"
                Case rdbOutrosAnexosN.Checked : ABA = "N"
                Case Else : Throw New Exception("Aba inválida.")
            End Select

            ' The option number is the position of the first checked item plus one, converted to a
            ' string. For example, the third item has index 2 and is stored as "3". An empty list
            ' stores "".
            If cklbSubAnexos.CheckedIndices.Count > 0 Then
                SubABA = cklbSubAnexos.CheckedIndices(0) + 1
            Else
                SubABA = ""
            End If
            CodigoServico = txtCodigoServico.Text.Trim()
            Dim objSimples As New CalculoSimplesNacional()
            objSimples.SalvaParametroSimplesNacional(ABA, SubABA, Me.CaixaEntrada, CodigoServico)

        Catch ex As Exception
            ' Only the message is kept, so btnSalvar_Click receives a plain Exception with the
            ' same text.
            Throw New Exception(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the stored configuration for the key taken from the combo and shows it on the general
    ''' tab.
    ''' </summary>
    Private Sub RefreshTela()
        Me.CaixaEntrada = Mid(cmbCaixaEntrada.Text, cmbCaixaEntrada.Text.Length - 13)

        Dim objSimples As New CalculoSimplesNacional()
        objSimples.ConfigSimplesNacional(Me.CaixaEntrada)

        ' A stored value other than "3" to "6" selects nothing, so the combo keeps its previous
        ' selection.
        If objSimples.IndAtivAnexo = "3" Then
            cmbAnexo.SelectedItem = "III"
        ElseIf objSimples.IndAtivAnexo = "4" Then
            cmbAnexo.SelectedItem = "IV"
        ElseIf objSimples.IndAtivAnexo = "5" Then
            cmbAnexo.SelectedItem = "V"
        ElseIf objSimples.IndAtivAnexo = "6" Then
            cmbAnexo.SelectedItem = "VI (até 2017)"
        End If

        ' Runs before the checkboxes are loaded from storage, so the anexo rules set the enabled
        ' state and the stored values set the final checked state. It is called directly because
        ' assigning the same SelectedItem does not raise SelectedIndexChanged.
        cmbAnexo_SelectedIndexChanged(Nothing, Nothing)

        ' Stored flags count as set only when they equal "S". Any other value unchecks the box.
        ckbSeparaDAS.Checked = IIf(objSimples.SeparaDAS = "S", True, False)
        ckbFatorR.Checked = IIf(objSimples.FatorR = "S", True, False)
        txtCNPJSimplesNacional.Text = Me.CaixaEntrada
        txtCPFResponsavelSimplesNacional.Text = objSimples.CPFResponsavelSimplesNacional
        txtCodigoAcessoSimplesNacional.Text = objSimples.CodigoAcessoSimplesNacional
    End Sub
    ''' <summary>
    ''' Users that UsuarioHomologacaoInterna rejects lose the service-code tab. btnSalvar_Click then
    ''' never matches that tab, so SalvarParametro never runs for them. Other users get a reset
    ''' editor and a grid reloaded for Me.CaixaEntrada.
    ''' </summary>
    Private Sub RefreshParametros()

        If Funcoes.UsuarioHomologacaoInterna(Diversos.UsuarioLogin) = False Then
            Me.tbpConfig.TabPages.Remove(tbpParamCodServico)
        Else
            NovoParametro()

            Dim objSimples As New CalculoSimplesNacional()
            ' SelectParametro fills the grid before FormataDataGrid runs, because formatting looks
            ' up columns by name and needs them to exist.
            objSimples.SelectParametro(dtgParamCodServico, Me.CaixaEntrada)
            FormataDataGrid(dtgParamCodServico)
        End If

    End Sub
    ''' <summary>
    ''' Sets a read-only, single full-row selection, which the delete and click handlers rely on
    ''' when they read SelectedRows(0).
    ''' </summary>
    Private Sub FormataDataGrid(ByRef dtg As DataGridView)
        dtg.ScrollBars = ScrollBars.Both
        dtg.AllowUserToAddRows = False
        dtg.AllowUserToDeleteRows = False
        dtg.AllowUserToResizeColumns = True
        dtg.AllowUserToResizeRows = False
        Dim LinhaAlternada As New DataGridViewCellStyle
        LinhaAlternada.BackColor = Color.FromArgb(216, 228, 248)
        dtg.AlternatingRowsDefaultCellStyle = LinhaAlternada
        dtg.MultiSelect = False
        dtg.ReadOnly = True
        dtg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dtg.RowHeadersVisible = False
        For c As Integer = 0 To dtg.ColumnCount - 1 Step 1
            dtg.Columns(c).SortMode = DataGridViewColumnSortMode.Automatic
        Next
        dtg.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' These names must match the columns returned by SelectParametro. A missing name leaves
        ' Columns(...) as Nothing, and setting a property on it fails.
        dtg.Columns("Descricao").HeaderText = "Aba"
        dtg.Columns("DescricaoSubAba").HeaderText = "Opção da Aba"
        dtg.Columns("CodigosServico").HeaderText = "Códigos de Serviço"

        dtg.Columns("Descricao").Width = 450
        dtg.Columns("DescricaoSubAba").Width = 450
        dtg.Columns("CodigosServico").Width = 315

        ' The hidden Aba and SubAba columns are still read by btnExcluir_Click and
        ' dtgParamCodServico_CellClick to identify the row.
        dtg.Columns("CaixaEntrada").Visible = False
        dtg.Columns("Aba").Visible = False
        dtg.Columns("SubAba").Visible = False
    End Sub
    ''' <summary>
    ''' Shared by the CNPJ and CPF boxes. Backspace (8) and the digits 0 to 9 (48 to 57) pass
    ''' through, and every other typed key is discarded through e.Handled.
    ''' </summary>
    Private Sub txtCNPJSimplesNacional_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCNPJSimplesNacional.KeyPress, txtCPFResponsavelSimplesNacional.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' With a blank or VI anexo, both flags are cleared and their enabled state is left as it was.
    ''' Otherwise fator r is disabled and is checked for III and V but not for IV, and Separa DAS is
    ''' enabled and cleared.
    ''' </summary>
    Private Sub cmbAnexo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbAnexo.SelectedIndexChanged
        If cmbAnexo.Text.Trim.Length = 0 Or cmbAnexo.Text.Contains("VI") Then
            ckbSeparaDAS.Checked = False
            ckbFatorR.Checked = False
        Else
            ckbSeparaDAS.Checked = False
            ckbSeparaDAS.Enabled = True
            ckbFatorR.Enabled = False
            ckbFatorR.Checked = False
            If cmbAnexo.Text = "V" Then
                ckbSeparaDAS.Enabled = True
            End If
            If cmbAnexo.Text <> "IV" Then
                ckbFatorR.Checked = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' E, F and N are not wired here. Moving to one of them still raises this handler for the
    ''' button being unchecked (G to M), which clears the list and adds nothing, so those tabs end
    ''' up with no options.
    ''' </summary>
    Private Sub rdbOutrosAnexosG_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbOutrosAnexosI.CheckedChanged, rdbOutrosAnexosH.CheckedChanged, rdbOutrosAnexosG.CheckedChanged, rdbOutrosAnexosJ.CheckedChanged, rdbOutrosAnexosK.CheckedChanged, rdbOutrosAnexosL.CheckedChanged, rdbOutrosAnexosM.CheckedChanged
        If cklbSubAnexos.Items.Count > 0 Then
            cklbSubAnexos.Items.Clear()
        End If
        If rdbOutrosAnexosG.Checked Then
            ' Item order is significant. SalvarParametro stores an option as its 1-based position,
            ' and CellClick checks position SubAba - 1, so reordering or inserting items changes
            ' the meaning of rows already saved.
            cklbSubAnexos.Items.Add("Escritórios de serviços contábeis autorizados pela legislação municipal a pagar o ISS em valor fixo em guia do Município")
            cklbSubAnexos.Items.Add("Sujeitos ao fator 'r', sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Sujeitos ao fator 'r', sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Sujeitos ao fator 'r', com retenção/substituição tributária de ISS")
            cklbSubAnexos.Items.Add("Não sujeitos ao fator 'r' e tributados pelo Anexo III, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Não sujeitos ao fator 'r' e tributados pelo Anexo III, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Não sujeitos ao fator 'r' e tributados pelo Anexo III, com retenção/substituição tributária de ISS")
            cklbSubAnexos.Items.Add("Sujeitos ao Anexo IV, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Sujeitos ao Anexo IV, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Sujeitos ao Anexo IV, com retenção/substituição tributária de ISS")
        ElseIf rdbOutrosAnexosH.Checked Then
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo III, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo III, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo III, com retenção/substituição tributária de ISS")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo IV, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo IV, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo IV, com retenção/substituição tributária de ISS")
            cklbSubAnexos.Items.Add("Serviços de transporte coletivo municipal rodoviário, metroviário, ferroviário e aquaviário de passageiros, sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Serviços de transporte coletivo municipal rodoviário, metroviário, ferroviário e aquaviário de passageiros, sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Serviços de transporte coletivo municipal rodoviário, metroviário, ferroviário e aquaviário de passageiros, com retenção/substituição tributária de ISS")
        ElseIf rdbOutrosAnexosI.Checked Then
            cklbSubAnexos.Items.Add("Escritórios de serviços contábeis autorizados pela legislação municipal a pagar o ISS em valor fixo em guia do Município")
            cklbSubAnexos.Items.Add("Sujeitos ao fator 'r'")
            cklbSubAnexos.Items.Add("Não sujeitos ao fator 'r' e tributados pelo Anexo III")
            cklbSubAnexos.Items.Add("Sujeitos ao Anexo IV")
        ElseIf rdbOutrosAnexosJ.Checked Then
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo III")
            cklbSubAnexos.Items.Add("Serviços da área da construção civil relacionados nos subitens 7.02 e 7.05 da lista anexa à LC 116/2003 e tributados pelo Anexo IV")
        ElseIf rdbOutrosAnexosK.Checked Then
            cklbSubAnexos.Items.Add("Transporte sem substituição tributária de ICMS (o substituto tributário deve utilizar essa opção)")
            cklbSubAnexos.Items.Add("Transporte com substituição tributária de ICMS (o substituído tributário deve utilizar essa opção)")
            cklbSubAnexos.Items.Add("Comunicação sem substituição tributária de ICMS (o substituto tributário deve utilizar essa opção)")
            cklbSubAnexos.Items.Add("Comunicação com substituição tributária de ICMS (o substituído tributário deve utilizar essa opção)")
        ElseIf rdbOutrosAnexosL.Checked Then
            cklbSubAnexos.Items.Add("Transporte")
            cklbSubAnexos.Items.Add("Comunicação")
        ElseIf rdbOutrosAnexosM.Checked Then
            cklbSubAnexos.Items.Add("Sem retenção/substituição tributária de ISS, com ISS devido a outro(s) Município(s)")
            cklbSubAnexos.Items.Add("Sem retenção/substituição tributária de ISS, com ISS devido ao próprio Município do estabelecimento")
            cklbSubAnexos.Items.Add("Com retenção/substituição tributária de ISS")
        End If
    End Sub
    ''' <summary>
    ''' Shows the delete controls only while the service-code tab is selected. The tab is matched by
    ''' its Name string.
    ''' </summary>
    Private Sub tbpConfig_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tbpConfig.SelectedIndexChanged
        tstExcluir.Visible = False
        btnExcluir.Visible = False
        If tbpConfig.SelectedTab.Name = "tbpParamCodServico" Then
            tstExcluir.Visible = True
            btnExcluir.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Deletes the parameter of the selected grid row, identified by its hidden Aba and SubAba
    ''' values and the current inbox key, after a Yes/No confirmation. It then reloads the grid.
    ''' </summary>
    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click
        Try
            If dtgParamCodServico.SelectedRows.Count = 0 Then
                MsgBox("Selecione o parâmetro a ser excluído na lista abaixo.")
                Exit Sub
            End If
            If MsgBox("Deseja excluir o parâmetro selecionado?", MsgBoxStyle.YesNo, "ATENÇÃO") = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim AbaTabela As String
            Dim SubAbaTabela As String = ""

            AbaTabela = dtgParamCodServico.SelectedRows(0).Cells("Aba").Value.ToString()
            ' A tab with no options was saved with an empty SubAba, so "" is passed on as the
            ' row's option.
            SubAbaTabela = dtgParamCodServico.SelectedRows(0).Cells("SubAba").Value.ToString()

            Dim objSimples As New CalculoSimplesNacional()
            objSimples.ExcluiParametro(AbaTabela, SubAbaTabela, Me.CaixaEntrada)

            MsgBox("Excluído com sucesso!", vbInformation, "")
            RefreshParametros()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "ERRO")
        End Try
    End Sub
    ''' <summary>
    ''' Changing the inbox reloads both tabs for the new key. The assignment here is repeated inside
    ''' RefreshTela.
    ''' </summary>
    Private Sub cmbCaixaEntrada_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        CaixaEntrada = Mid(cmbCaixaEntrada.Text, cmbCaixaEntrada.Text.Length - 13)
        RefreshTela()
        RefreshParametros()
    End Sub
    ''' <summary>
    ''' Keeps at most one option checked. ItemCheck fires before the new state is applied, so the
    ''' other items are unchecked here, and the clicked item's Checked state is then applied by the
    ''' control.
    ''' </summary>
    Private Sub cklbSubAnexos_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles cklbSubAnexos.ItemCheck
        If e.NewValue = CheckState.Checked Then
            For i As Integer = 0 To cklbSubAnexos.Items.Count - 1
                If e.Index = i Then
                    ' The handler is detached while the clicked item is set, because setting it
                    ' would raise ItemCheck with Checked again and re-enter this loop. Unchecking
                    ' the other items re-raises the event only with Unchecked, which the outer If
                    ' ignores.
                    RemoveHandler Me.cklbSubAnexos.ItemCheck, AddressOf Me.cklbSubAnexos_ItemCheck
                    Me.cklbSubAnexos.SetItemCheckState(i, CheckState.Checked)
                    Me.cklbSubAnexos.SetItemChecked(i, True)
                    Me.cklbSubAnexos.SelectedItem = Me.cklbSubAnexos.GetItemText(cklbSubAnexos.Items(i))
                    AddHandler Me.cklbSubAnexos.ItemCheck, AddressOf Me.cklbSubAnexos_ItemCheck
                Else
                    cklbSubAnexos.SetItemCheckState(i, CheckState.Unchecked)
                End If
            Next
        End If
    End Sub
    Private Sub btnNovoParametro_Click(sender As System.Object, e As System.EventArgs) Handles btnNovoParametro.Click
        NovoParametro()
    End Sub
    ''' <summary>
    ''' Selecting E also raises the CheckedChanged handler of a previously checked G to M button,
    ''' which empties the option list, so the editor returns to a blank state.
    ''' </summary>
    Private Sub NovoParametro()

        rdbOutrosAnexosE.Checked = True
        txtCodigoServico.Text = ""
    End Sub
    Private Sub dtgParamCodServico_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgParamCodServico.CellClick

        ' A row or column index of -1 means a header was clicked. Those clicks, and clicks with no
        ' selected row, do nothing.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Or dtgParamCodServico.SelectedRows.Count = 0 Then
        Else
            Dim AbaTabela As String
            Dim SubAbaTabela As String
            Dim CodigoTabela As String = ""

            AbaTabela = dtgParamCodServico.SelectedRows(0).Cells("Aba").Value.ToString()
            SubAbaTabela = dtgParamCodServico.SelectedRows(0).Cells("SubAba").Value.ToString()
            CodigoTabela = dtgParamCodServico.SelectedRows(0).Cells("CodigosServico").Value.ToString()

            txtCodigoServico.Text = CodigoTabela.Trim()

            ' Setting the radio button first matters: for G to M it rebuilds cklbSubAnexos through
            ' CheckedChanged before the option is selected below. If the letter is already
            ' selected, no event fires and the existing list is reused.
            Select Case AbaTabela
                Case "E" : rdbOutrosAnexosE.Checked = True
                Case "F" : rdbOutrosAnexosF.Checked = True
                Case "G" : rdbOutrosAnexosG.Checked = True
                Case "H" : rdbOutrosAnexosH.Checked = True
                Case "I" : rdbOutrosAnexosI.Checked = True
                Case "J" : rdbOutrosAnexosJ.Checked = True
                Case "K" : rdbOutrosAnexosK.Checked = True
                Case "L" : rdbOutrosAnexosL.Checked = True
                Case "M" : rdbOutrosAnexosM.Checked = True
                Case "N" : rdbOutrosAnexosN.Checked = True
            End Select


            If SubAbaTabela.Trim.Length > 0 Then
                ' "3" - 1 converts the string to a number, so CInt gives index 2. Setting the item
                ' to Checked raises ItemCheck, which unchecks any option left from before. The
                ' stored number must lie within the list that the radio button produced.
                cklbSubAnexos.SetSelected(CInt(SubAbaTabela - 1), True)
                cklbSubAnexos.SetItemCheckState(CInt(SubAbaTabela - 1), CheckState.Checked)
            End If
        End If
    End Sub
End Class
