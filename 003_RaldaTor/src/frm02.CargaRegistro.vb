' Loads one stored record into the edit form's many controls; the record is picked by the key in
' the first cell of the grid row being entered. Control passes from clearing the screen, to
' fetching the record through CaixaEntrada, to rebuilding each adjustment-code combo through
' DadosSPED with a register tag chosen from the record's UF, to copying every property into text
' boxes, check boxes, combos and radio buttons, then to reading the R1010 judicial-process data
' and deciding which tabs and buttons are enabled. The combos have to be rebuilt before their
' SelectedValue is set, because a stored code can only be matched against the list built for the
' current UF. The form-level flag CarregandoDadosCaixaEntrada is True for the whole load and is
' reset in Finally on every exit path.
Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entering a cell of a data row reloads the whole record for that row into the edit form. An
    ''' exception ends the load at the point it occurs and shows the error message; the fields
    ''' filled up to there keep their values.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            ' Header cells report a negative RowIndex and have no record to load. This exit still
            ' passes through Finally, so the loading flag is written False here too.
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            ' Raising the flag before any control is touched lets the form's other handlers tell
            ' programmatic changes made during this load from user edits. The Finally block lowers
            ' it again whether the load completes, exits early or fails.
            CarregandoDadosCaixaEntrada = True
            ' The screen is cleared before the lookup. If SelectRegistro then finds nothing, the
            ' method returns and leaves the form empty, not showing the previous row's data.
            LimpaTela(sender, e)

            ' The record object receives both configured connection strings. Every value copied
            ' into the form below is read from its properties after SelectRegistro has run.
            Dim dadosCaixaEntrada As TORROREXFuncoes.CaixaEntrada = New TORROREXFuncoes.CaixaEntrada(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB)
            ' The key is the first column of the entered row, trimmed. A cell whose Value is
            ' Nothing makes ToString throw, and the Catch then ends the load with that message.
            dadosCaixaEntrada.Identificacao = DataGridView1.Rows(e.RowIndex).Cells(0).Value.ToString.Trim
            ' A False result ends the load quietly, with no message. The form stays in the cleared
            ' state left by LimpaTela.
            If dadosCaixaEntrada.SelectRegistro() = False Then
                Exit Sub
            End If

            ' One DadosSPED instance builds every adjustment combo below. Each call passes the
            ' combo, the record's UF and a register tag, either "C197" or "E111".
            Dim dadosSped As New TORROREXFuncoes.DadosSPED(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, "", "")

            ' Combo 11 is the only one before the UF branches whose tag depends on UF. "RJ" gets
            ' "C197" and every other UF gets "E111".
            If dadosCaixaEntrada.UF = "RJ" Then
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_11, dadosCaixaEntrada.UF, "C197")
            Else
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_11, dadosCaixaEntrada.UF, "E111")
            End If
            ' Combos 12, 13, 18 and 23 first receive the "E111" tag. Combos 13 and 23 are rebuilt
            ' further down for "SP" and "RJ", so the later call is the one that holds for those
            ' UFs.
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_12, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_13, dadosCaixaEntrada.UF, "E111")
            ' These label texts are defaults for any UF. The "SP" branch and the "RJ" block below
            ' replace them with texts naming the UF-specific register.
            Label79.Text = "13 – Crédito de Simples Nacional - (Relatório)"
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_18, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_23, dadosCaixaEntrada.UF, "E111")
            Label86.Text = "23 – Crédito extemporâneo (NF de devolução XML x Cadastro) - (Relatório)"
            ' The "SP" branch and its Else decide the tag for combos 13, 15-17, 19, 20, 23 and
            ' 25-28. Under "SP", combos 15, 16, 17, 20, 25, 26, 27 and 28 get "C197" and combos
            ' 13, 19 and 23 get "E111".
            If dadosCaixaEntrada.UF = "SP" Then
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_13, dadosCaixaEntrada.UF, "E111")
                Label79.Text = "13 – Crédito de Simples Nacional - Registro E111/E113 para UF de São Paulo"

                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_15, dadosCaixaEntrada.UF, "C197")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_16, dadosCaixaEntrada.UF, "C197")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_17, dadosCaixaEntrada.UF, "C197")

                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_19, dadosCaixaEntrada.UF, "E111")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_20, dadosCaixaEntrada.UF, "C197")

                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_25, dadosCaixaEntrada.UF, "C197")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_26, dadosCaixaEntrada.UF, "C197")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_27, dadosCaixaEntrada.UF, "C197")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_28, dadosCaixaEntrada.UF, "C197")
                ' Only "SP" gets these two label texts for items 25 and 26. Every other UF gets
                ' the plainer texts set at the end of the Else branch.
                Label88.Text = "25 - Antecipação Op. Própria Débito - (Apuração) - Válido até 06/2020"
                Label89.Text = "26 - Valor Recolhido Op. Própria Crédito - Válido até 06/2020"

                ' Combo 23 is built again with the same "E111" tag it was given before the branch,
                ' and its label is switched to the São Paulo text.
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_23, dadosCaixaEntrada.UF, "E111")
                Label86.Text = "23 – Crédito extemporâneo (NF de devolução XML x Cadastro) - Registro E111/E113 para UF de São Paulo"
            Else
                ' Outside "SP", only "RJ" rebuilds combos 13 and 23 with "C197" and relabels them.
                ' Taking "RJ" end to end, combos 11, 13, 19 and 23 all end on "C197".
                If dadosCaixaEntrada.UF = "RJ" Then
                    dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_13, dadosCaixaEntrada.UF, "C197")
                    Label79.Text = "13 – Crédito de Simples Nacional - Registro C195/C197 para UF do Rio de Janeiro"
                    dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_23, dadosCaixaEntrada.UF, "C197")
                    Label86.Text = "23 – Crédito extemporâneo (NF de devolução XML x Cadastro) - Registro C195/C197 para UF do Rio de Janeiro"
                End If

                ' "MG" is the only UF outside "SP" whose combo 15 uses "C197". Any other non-SP
                ' UF, "RJ" included, gets "E111" for it.
                If dadosCaixaEntrada.UF = "MG" Then
                    dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_15, dadosCaixaEntrada.UF, "C197")
                Else
                    dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_15, dadosCaixaEntrada.UF, "E111")
                End If
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_16, dadosCaixaEntrada.UF, "E111")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_17, dadosCaixaEntrada.UF, "E111")
                ' Combo 19 follows the same UF rule as combo 11: "C197" for "RJ", "E111"
                ' otherwise. "SP" already set it to "E111" in its own branch.
                If dadosCaixaEntrada.UF = "RJ" Then
                    dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_19, dadosCaixaEntrada.UF, "C197")
                Else
                    dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_19, dadosCaixaEntrada.UF, "E111")
                End If
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_20, dadosCaixaEntrada.UF, "E111")

                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_25, dadosCaixaEntrada.UF, "E111")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_26, dadosCaixaEntrada.UF, "E111")
                ' Outside "SP", combo 27 is the one in the 25-28 group that keeps "C197"; combos
                ' 25, 26 and 28 switch to "E111".
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_27, dadosCaixaEntrada.UF, "C197")
                dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_28, dadosCaixaEntrada.UF, "E111")
                Label88.Text = "25 – Pagamento antecipado (Débito)"
                Label89.Text = "26 – Pagamento antecipado (Crédito)"
            End If
            ' From here to combo 54, each combo gets a fixed tag whatever the UF is. Changing a
            ' tag in this run affects every UF at once.
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_21, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_22, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_24, dadosCaixaEntrada.UF, "E111")

            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_29, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_30, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_31, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_32, dadosCaixaEntrada.UF, "C197")

            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_33, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_34, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_35, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_36, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_37, dadosCaixaEntrada.UF, "E111")

            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_38, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_39, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_40, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_41, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_42, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_43, dadosCaixaEntrada.UF, "C197")

            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_44, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_45, dadosCaixaEntrada.UF, "E111")

            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_46, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_47, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_48, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_49, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_50, dadosCaixaEntrada.UF, "E111")

            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_51, dadosCaixaEntrada.UF, "E111")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_52, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_53, dadosCaixaEntrada.UF, "C197")
            dadosSped.CriaTabela8Digitos_Novo(cmbCodAjuste_54, dadosCaixaEntrada.UF, "C197")


            'Cadastro
            txtIdentificacao.Text = dadosCaixaEntrada.Identificacao

            ' The five check boxes and the four form-level flags are reset before
            ' btnAtualizarOpcoes_Click runs. The handler is invoked directly, with this event's
            ' sender and e, after chkRFDWeb has been set from the record.
            chkECF.Checked = False
            chkNFVC.Checked = False
            chkNF1.Checked = False
            chkNFE.Checked = False
            chkBAK.Checked = False
            INTE = False
            GCD = False
            TSPED = False
            SPK = False
            chkRFDWeb.Checked = dadosCaixaEntrada.RFDWeb

            ' The call sits between the resets above and the loading of the remaining fields. It
            ' sees the cleared flags and the loaded RFDWeb value, but the earlier state for
            ' everything after this line.
            btnAtualizarOpcoes_Click(sender, e)

            txtCodigoAcesso.Text = dadosCaixaEntrada.CodigoAcesso
            txtNome.Text = dadosCaixaEntrada.Nome

            txtEndereco.Text = dadosCaixaEntrada.Endereco
            txtBairro.Text = dadosCaixaEntrada.Bairro
            txtNro.Text = dadosCaixaEntrada.Nro
            txtComplemento.Text = dadosCaixaEntrada.Complemento
            txtIE.Text = dadosCaixaEntrada.IE

            txtCNAE.Text = dadosCaixaEntrada.CNAE
            ' The LostFocus handler is run by hand right after the CNAE text is set. This way the
            ' work it does on the CNAE value happens during the load and does not wait for the
            ' user to leave the field.
            txtCNAE_LostFocus(sender, e)
            txtDataAberturaCNPJ.Text = dadosCaixaEntrada.DataAberturaCNPJ
            txtDataBaixaCNPJ.Text = dadosCaixaEntrada.DataBaixaCNPJ
            txtDt_Vencimento.Text = dadosCaixaEntrada.Dt_vencimento
            txtCod_Receita.Text = dadosCaixaEntrada.Cod_Receita
            txtCOD_CTA.Text = dadosCaixaEntrada.COD_CTA

            'Ajuste da apuração
            cmbCodAjuste_11.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_11)
            cmbCodAjuste_12.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_12)
            cmbCodAjuste_13.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_13)

            cmbCodAjuste_15.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_15)
            cmbCodAjuste_16.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_16)
            cmbCodAjuste_17.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_17)
            cmbCodAjuste_18.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_18)
            cmbCodAjuste_19.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_19)
            cmbCodAjuste_20.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_20)
            cmbCodAjuste_21.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_21)
            cmbCodAjuste_22.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_22)
            cmbCodAjuste_23.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_23)
            cmbCodAjuste_24.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_24)
            cmbCodAjuste_25.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_25)
            cmbCodAjuste_26.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_26)
            cmbCodAjuste_27.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_27)
            cmbCodAjuste_28.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_28)
            cmbCodAjuste_29.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_29)
            cmbCodAjuste_30.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_30)

            cmbCodAjuste_31.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_31)

            cmbCodAjuste_32.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_32)
            cmbCodAjuste_33.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_33)
            cmbCodAjuste_34.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_34)
            cmbCodAjuste_35.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_35)
            cmbCodAjuste_36.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_36)
            cmbCodAjuste_37.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_37)

            cmbCodAjuste_38.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_38)
            cmbCodAjuste_39.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_39)
            cmbCodAjuste_40.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_40)
            cmbCodAjuste_41.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_41)
            cmbCodAjuste_42.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_42)
            cmbCodAjuste_43.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_43)
            cmbCodAjuste_44.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_44)
            cmbCodAjuste_45.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_45)
            cmbCodAjuste_46.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_46)
            cmbCodAjuste_47.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_47)
            cmbCodAjuste_48.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_48)
            cmbCodAjuste_49.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_49)
            cmbCodAjuste_50.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_50)

            txtCpfResponsavel.Text = dadosCaixaEntrada.CpfResponsavel
            txtNomeResponsavel.Text = dadosCaixaEntrada.NomeResponsavel
            txtEMailResponsavel.Text = dadosCaixaEntrada.EMailResponsavel
            txtCodigoUsuario.Text = dadosCaixaEntrada.CodigoUsuario
            txtCodigoContribuinte.Text = dadosCaixaEntrada.CodigoContribuinte
            txtVL_PADRAO_DIVERGENCIA.Text = dadosCaixaEntrada.VL_PADRAO_DIVERGENCIA
            ' Several settings are stored as "S" or something else. Only an exact "S" checks the
            ' box, so "s", " S" or an empty value all leave it unchecked.
            ChkIncluirSTLivroFiscal.Checked = IIf(dadosCaixaEntrada.IncluirSTLivroFiscal = "S", True, False)
            chkLimparCOD_CTA.Checked = IIf(dadosCaixaEntrada.LimparCod_CTA = "S", True, False)
            chkConsiderarComoMatrizFederal.Checked = IIf(dadosCaixaEntrada.ConsiderarComoMatrizFederal = "S", True, False)
            chkGerarCadastroTipoItemDefault.Checked = IIf(dadosCaixaEntrada.GerarCadastroTipoItemDefault = "S", True, False)
            chkSATComVisaoXML.Checked = IIf(dadosCaixaEntrada.SATComVisaoXML = "S", True, False)
            chkDesconsideraRateio.Checked = IIf(dadosCaixaEntrada.DesconsideraRateio = "S", True, False)
            chkConsideraBaseComoReceita.Checked = IIf(dadosCaixaEntrada.ConsideraBaseComoReceita = "S", True, False)
            chkGerarEstornoDevulucaoVendas.Checked = IIf(dadosCaixaEntrada.GerarEstornoDevulucaoVendas = "S", True, False)
            chkBasePisCofinsXML.Checked = IIf(dadosCaixaEntrada.BasePisCofinsXML = "S", True, False)
            chkIgnoraRegraImportacao.Checked = IIf(dadosCaixaEntrada.IgnoraRegraImportacao = "S", True, False)
            txtCodigoCidade.Text = dadosCaixaEntrada.CodigoCidade
            txtCidade.Text = dadosCaixaEntrada.Cidade
            ' The UF combo is set from the same UF value that drove the adjustment-code tags
            ' above.
            cmbUF.SelectedValue = dadosCaixaEntrada.UF
            ' Separators are stripped so the box gets only the remaining characters. For example,
            ' "ab.c-d/e" becomes "abcde" after trimming.
            txtCEP.Text = dadosCaixaEntrada.CEP.Trim.Replace("-", "").Replace(".", "").Replace("/", "")
            txtTelefone.Text = dadosCaixaEntrada.Telefone
            txtContato.Text = dadosCaixaEntrada.Contato
            ' The selection is cleared first so that, if no item matches, nothing from a previous
            ' record stays selected. Each item is matched on its first character against the
            ' stored value.
            cmbPermiteCalculoInventario.SelectedIndex = -1
            If dadosCaixaEntrada.PermiteCalculoInventario.Trim.Length <> 0 Then
                For i As Integer = 0 To cmbPermiteCalculoInventario.Items.Count - 1
                    ' Substring(0, 1) throws on an item whose text is empty, and the Catch would
                    ' then end the load. The Mid-based lookups further down return an empty string
                    ' in that case instead.
                    If cmbPermiteCalculoInventario.Items.Item(i).ToString.Substring(0, 1) = dadosCaixaEntrada.PermiteCalculoInventario Then
                        cmbPermiteCalculoInventario.SelectedIndex = i
                        Exit For
                    End If
                Next
            Else
                ' An empty or blank stored value selects the second item (index 1) as the default.
                ' With fewer than two items this assignment throws and ends the load.
                cmbPermiteCalculoInventario.SelectedIndex = 1
            End If
            ' The three conversion-rule combos are matched on each item's full text, which must be
            ' exactly equal. Any difference in case or spacing leaves the combo with no selection.
            cmbNomeRegraConversaoICMS.SelectedIndex = -1
            For i As Integer = 0 To cmbNomeRegraConversaoICMS.Items.Count - 1
                If cmbNomeRegraConversaoICMS.Items.Item(i).ToString = dadosCaixaEntrada.NomeRegraConversaoICMS Then
                    cmbNomeRegraConversaoICMS.SelectedIndex = i
                    Exit For
                End If
            Next
            cmbNomeRegraConversaoIPI.SelectedIndex = -1
            For i As Integer = 0 To cmbNomeRegraConversaoIPI.Items.Count - 1
                If cmbNomeRegraConversaoIPI.Items.Item(i).ToString = dadosCaixaEntrada.NomeRegraConversaoIPI Then
                    cmbNomeRegraConversaoIPI.SelectedIndex = i
                    Exit For
                End If
            Next
            cmbNomeRegraConversaoPISCOFINS.SelectedIndex = -1
            For i As Integer = 0 To cmbNomeRegraConversaoPISCOFINS.Items.Count - 1
                If cmbNomeRegraConversaoPISCOFINS.Items.Item(i).ToString = dadosCaixaEntrada.NomeRegraConversaoPISCOFINS Then
                    cmbNomeRegraConversaoPISCOFINS.SelectedIndex = i
                    Exit For
                End If
            Next
            cmbRegraConversaoCadProdutos.SelectedValue = dadosCaixaEntrada.RegraConversaoCadProdutos
            cmbRegraConversaoCadProdutosSaida.SelectedValue = dadosCaixaEntrada.RegraConversaoCadProdutosSaida
            chkAssumirZerosPLU.Checked = IIf(dadosCaixaEntrada.AssumirZerosPLU = "S", True, False)
            chkFlagCod9999.Checked = dadosCaixaEntrada.FlagCod9999
            chkObrigatorioProdutoValidacao.Checked = dadosCaixaEntrada.ObrigatorioProdutoValidacao
            chkImportarAutomaticoNoErroValidacao.Checked = dadosCaixaEntrada.ImportarAutomaticoNoErroValidacao
            chkManifestacao.Checked = dadosCaixaEntrada.Manifestacao
            ' Once Manifestacao is stored as on, the box is locked so it cannot be unchecked from
            ' this form. When it is off, the box stays editable.
            If chkManifestacao.Checked = True Then
                chkManifestacao.Enabled = False
            Else
                chkManifestacao.Enabled = True
            End If
            chkRegimeBenefEspICMS.Checked = dadosCaixaEntrada.RegimeBenefEspICMS
            chkObrigatorioDigitarDataApuracao.Checked = dadosCaixaEntrada.ObrigatorioDigitarDataApuracao
            ckbRelacionarProdutosNaoCadastrados.Checked = dadosCaixaEntrada.RelacionarProdutosNaoCadastrados
            ckbImportarNotasBarradasProxDiaUtil.Checked = dadosCaixaEntrada.ImportarNotasBarradasProxDiaUtil
            chkIntervencaoCSTProduto.Checked = dadosCaixaEntrada.IntervencaoCSTProduto
            ChkRegraCestaBasicaRJ.Checked = dadosCaixaEntrada.RegraCestaBasicaRJ
            chkGeraCreditoCombustivel.Checked = dadosCaixaEntrada.GeraCreditoCombustivel
            chkCentralizaValores.Checked = dadosCaixaEntrada.CentralizaValores
            chkApuracaoCentralizada.Checked = dadosCaixaEntrada.ApuracaoCentralizada
            chkProdInsConsICMS.Checked = IIf(dadosCaixaEntrada.ProdutoInsumoConsumoCreditoICMS = "S", True, False)
            ' The match uses only the first character of each item against
            ' VinculaManifestacaoValidacao. With no match the combo stays at -1.
            cmbValidacaoManifestacao.SelectedIndex = -1
            For i As Integer = 0 To cmbValidacaoManifestacao.Items.Count - 1
                If Mid(cmbValidacaoManifestacao.Items.Item(i).ToString, 1, 1) = dadosCaixaEntrada.VinculaManifestacaoValidacao Then
                    cmbValidacaoManifestacao.SelectedIndex = i
                    Exit For
                End If
            Next
            chkObrigatorioValidarDuplicata.Checked = dadosCaixaEntrada.ObrigatorioValidarDuplicata
            chkBloqueiaSemGNRE.Checked = dadosCaixaEntrada.BloqueiaSemGNRE
            chkBloqueiaSemReferenciada.Checked = dadosCaixaEntrada.BloqueiaSemReferenciada
            chkBloqueiaProdutorRural.Checked = dadosCaixaEntrada.BloqueiaProdutorRural
            txtAliqPISDefault.Text = dadosCaixaEntrada.AliqPISDefault
            txtAliqCOFINSDefault.Text = dadosCaixaEntrada.AliqCOFINSDefault
            txtUsuarioSefaz.Text = dadosCaixaEntrada.UsuarioSefaz
            txtSenhaSefaz.Text = dadosCaixaEntrada.SenhaSefaz
            cmbCategoriaUsuarioSefaz.SelectedValue = dadosCaixaEntrada.CategoriaUsuarioSefaz
            txtObs.Text = dadosCaixaEntrada.Obs
            txtEmail.Text = dadosCaixaEntrada.Email
            ' EmailAnterior keeps the trimmed e-mail exactly as loaded, separate from the text
            ' box. Later edits to txtEmail do not change it.
            EmailAnterior = txtEmail.Text.Trim

            chkBlocoP.Checked = dadosCaixaEntrada.BlocoP
            txtCOD_ATIV_ECON.Text = dadosCaixaEntrada.COD_ATIV_ECON

            txtCodigoGenericoNFServico.Text = dadosCaixaEntrada.CodigoGenericoNFServico
            txtCodigoGenericoNFServicoContratado.Text = dadosCaixaEntrada.CodigoGenericoNFServicoContratado
            txtCodigoGenericoCTEOS.Text = dadosCaixaEntrada.CodigoGenericoCTEOS
            chkIgnorarSPEDSefaz.Checked = dadosCaixaEntrada.IgnorarSPEDSefaz
            chkIgnoraLmc.Checked = dadosCaixaEntrada.IgnoraLMC
            chkLiminarEnergia.Checked = dadosCaixaEntrada.LiminarEnergia

            chkflagGeraNCM_Branco_TipoItemUsoConsumo.Checked = dadosCaixaEntrada.flagGeraNCM_Branco_TipoItemUsoConsumo
            chkIntervencaoFatorConversaoXML.Checked = dadosCaixaEntrada.IntervencaoFatorConversaoXML
            chkIntervencaoCFOPTipoItem.Checked = dadosCaixaEntrada.IntervencaoCFOPTipoItem
            chkIntervencaoCFOPTipoItemSaida.Checked = dadosCaixaEntrada.IntervencaoCFOPTipoItemSaida
            chkIntervencaoValorContabilDiferente.Checked = dadosCaixaEntrada.IntervencaoValorContabilDiferente
            ckbIntervencaoAtividadeEmBranco.Checked = dadosCaixaEntrada.IntervencaoAtividadeEmBranco

            ckbIntervencaoIEParticipanteDivergeIEXML.Checked = dadosCaixaEntrada.IntervencaoIEParticipanteDivergeIEXML
            ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Checked = dadosCaixaEntrada.IntervencaoTamanhoIEParticipanteDivergenteUF
            chkAssumir70_PisCofins_ProdutorRural.Checked = dadosCaixaEntrada.Assumir70_PisCofins_ProdutorRural

            chkAssumirCNPJPLU.Checked = dadosCaixaEntrada.AssumirCNPJPLU
            chkNaoAplicarMateriaPrima0002.Checked = dadosCaixaEntrada.NaoAplicarMateriaPrima0002
            chkRelacionarProdutoPeloEAN.Checked = dadosCaixaEntrada.RelacionarProdutoPeloEAN

            ' Only "N", "P" and "A" select a radio button. Any other value leaves the three
            ' buttons as they were before this point.
            If dadosCaixaEntrada.CriterioPeriodoCalculoBlocoG = "N" Then
                rdbBlocoGNaoCalcula.Checked = True
            ElseIf dadosCaixaEntrada.CriterioPeriodoCalculoBlocoG = "P" Then
                rdbBlocoGPeriodoAtual.Checked = True
            ElseIf dadosCaixaEntrada.CriterioPeriodoCalculoBlocoG = "A" Then
                rdbBlocoGPeriodoAnterior.Checked = True
            End If

            ' Both CIAP date boxes are emptied first. They are filled only when the Bloco G
            ' criterion is not "N" and the stored value is non-empty.
            txtVigenciaCIAPDe.Text = ""
            txtVigenciaCIAPAte.Text = ""
            If rdbBlocoGNaoCalcula.Checked = False Then
                If dadosCaixaEntrada.VigenciaCIAPDe.ToString.Length > 0 Then
                    ' CDate parses the stored value and Format writes it as zero-padded day and
                    ' month plus a four-digit year. A value CDate cannot parse throws and ends the
                    ' load.
                    txtVigenciaCIAPDe.Text = Format(CDate(dadosCaixaEntrada.VigenciaCIAPDe), "dd/MM/yyyy")
                End If
                If dadosCaixaEntrada.VigenciaCIAPAte.ToString.Length > 0 Then
                    txtVigenciaCIAPAte.Text = Format(CDate(dadosCaixaEntrada.VigenciaCIAPAte), "dd/MM/yyyy")
                End If
            End If
            ' This combo's selection is not cleared first. If no item's first character matches
            ' FlagAjustePerdaMesPosterior, the combo keeps whatever index it already had.
            For i As Integer = 0 To cmbCacularAjusteInventario.Items.Count - 1
                If Mid(cmbCacularAjusteInventario.Items.Item(i).ToString, 1, 1) = dadosCaixaEntrada.FlagAjustePerdaMesPosterior Then
                    cmbCacularAjusteInventario.SelectedIndex = i
                    Exit For
                End If
            Next
            chkAtivo.Checked = dadosCaixaEntrada.Ativo
            chkNotificacao.Checked = dadosCaixaEntrada.Notificacao
            cmbTipoArmazenagemECF.SelectedValue = dadosCaixaEntrada.TipoArmazenagemECF
            txtCodigoServicoISS.Text = dadosCaixaEntrada.CodigoServicoISS
            txtInscricaoMunicipal.Text = dadosCaixaEntrada.InscricaoMunicipal
            txtSerieRPS.Text = dadosCaixaEntrada.SerieRPS
            txtGrupoEconomico.Text = dadosCaixaEntrada.GrupoEconomico
            txtCaixaEntradaBaseRelacionaProdutoOld.Text = dadosCaixaEntrada.CaixaEntradaBaseRelacionaProdutoOld
            txtCertificadoSubject.Text = dadosCaixaEntrada.CertificadoSubject
            txtCertificadoSerial.Text = dadosCaixaEntrada.CertificadoSerial
            txtSuframa.Text = dadosCaixaEntrada.Suframa
            cmbPerfil.SelectedValue = dadosCaixaEntrada.Perfil
            cmbIndAtiv.SelectedValue = dadosCaixaEntrada.IndAtiv
            cmbCLAS_ESTAB_IND.SelectedValue = dadosCaixaEntrada.CLAS_ESTAB_IND
            cmbIndAtivSPEDFederal.SelectedValue = dadosCaixaEntrada.IndAtivSPEDFederal

            ' Each item's text is formatted with one decimal place before the comparison. An item
            ' "8" is therefore compared as "8.0" or "8,0", depending on the current culture,
            ' against the stored presumption value.
            For i As Integer = 0 To cmbPresuncaoIRPJComercio.Items.Count - 1
                If FormatNumber(cmbPresuncaoIRPJComercio.Items.Item(i).ToString, 1) = dadosCaixaEntrada.PresuncaoIRPJComercio Then
                    cmbPresuncaoIRPJComercio.SelectedIndex = i
                    Exit For
                End If
            Next
            For i As Integer = 0 To cmbPresuncaoIRPJServico.Items.Count - 1
                If FormatNumber(cmbPresuncaoIRPJServico.Items.Item(i).ToString, 1) = dadosCaixaEntrada.PresuncaoIRPJServico Then
                    cmbPresuncaoIRPJServico.SelectedIndex = i
                    Exit For
                End If
            Next
            For i As Integer = 0 To cmbPresuncaoCSLL.Items.Count - 1
                If FormatNumber(cmbPresuncaoCSLL.Items.Item(i).ToString, 1) = dadosCaixaEntrada.PresuncaoCSLL Then
                    cmbPresuncaoCSLL.SelectedIndex = i
                    Exit For
                End If
            Next

            ' The stored digits "3" to "6" map to the Roman-numeral items "III" to "VI". Any other
            ' value leaves cmbAnexo as it was.
            If dadosCaixaEntrada.IndAtivAnexo = "3" Then
                cmbAnexo.SelectedItem = "III"
            ElseIf dadosCaixaEntrada.IndAtivAnexo = "4" Then
                cmbAnexo.SelectedItem = "IV"
            ElseIf dadosCaixaEntrada.IndAtivAnexo = "5" Then
                cmbAnexo.SelectedItem = "V"
            ElseIf dadosCaixaEntrada.IndAtivAnexo = "6" Then
                cmbAnexo.SelectedItem = "VI"
            End If
            ckbSeparaDAS.Checked = IIf(dadosCaixaEntrada.SeparaDAS = "S", True, False)
            ckbFatorR.Checked = IIf(dadosCaixaEntrada.FatorR = "S", True, False)
            ' The Simples Nacional tax-ID box takes the record key itself, not a separate stored
            ' field.
            txtCNPJSimplesNacional.Text = dadosCaixaEntrada.Identificacao
            txtCPFResponsavelSimplesNacional.Text = dadosCaixaEntrada.CPFResponsavelSimplesNacional
            txtCodigoAcessoSimplesNacional.Text = dadosCaixaEntrada.CodigoAcessoSimplesNacional
            cmbDefaulUsoNFEntrada.SelectedValue = dadosCaixaEntrada.DefaulUsoNFEntrada
            cmbRegimeTributario.SelectedValue = dadosCaixaEntrada.RegimeTributario

            cmbOptanteSimplesNacional.SelectedValue = dadosCaixaEntrada.OptanteSimplesNacional
            cmbCodIncTrib.SelectedValue = dadosCaixaEntrada.CodIncTrib
            cmbIndAproCred.SelectedValue = dadosCaixaEntrada.IndAproCred
            cmbCodTipoCont.SelectedValue = dadosCaixaEntrada.CodTipoCont
            txtCodRecM205_08.Text = dadosCaixaEntrada.CodRecM205_08
            txtCodRecM205_12.Text = dadosCaixaEntrada.CodRecM205_12
            txtCodRecM605_08.Text = dadosCaixaEntrada.CodRecM605_08
            txtCodRecM605_12.Text = dadosCaixaEntrada.CodRecM605_12
            chkConsiderarIPInoPISCOFINS.Checked = dadosCaixaEntrada.ConsiderarIPInoPISCOFINS
            chkIntervensaoEmissaoPropriaICMS.Checked = dadosCaixaEntrada.IntervensaoEmissaoPropriaICMS
            chkIntervensaoEmissaoPropriaPISCOFINS.Checked = dadosCaixaEntrada.IntervensaoEmissaoPropriaPISCOFINS
            chkProdInsConsICMS.Checked = IIf(dadosCaixaEntrada.ProdutoInsumoConsumoCreditoICMS = "S", True, False)
            txtCNPJInterventor.Text = dadosCaixaEntrada.CNPJInterventor
            txtNomeInterventor.Text = dadosCaixaEntrada.NomeInterventor
            txtIEInterventor.Text = dadosCaixaEntrada.IEInterventor
            txtIMInterventor.Text = dadosCaixaEntrada.IMInterventor
            txtEnderecoInterventor.Text = dadosCaixaEntrada.EnderecoInterventor
            txtUFInterventor.Text = dadosCaixaEntrada.UFInterventor
            txtChaveConsultaSATSefaz.Text = dadosCaixaEntrada.ChaveConsultaSATSefaz
            txtCFOPIsentasTrib.Text = dadosCaixaEntrada.CFOPIsentasTrib
            ' A blank stored CFOP for exempt operations is shown as "5.102". The default only
            ' fills the text box and does not change the record.
            If txtCFOPIsentasTrib.Text.Trim.Length = 0 Then
                txtCFOPIsentasTrib.Text = "5.102"
            End If
            txtCFOPSubs.Text = dadosCaixaEntrada.CFOPSubs
            If txtCFOPSubs.Text.Trim.Length = 0 Then
                ' The default substitution CFOP depends on the activity combo set above. If its
                ' value is "0" the box shows "5.403", and for anything else it shows "5.405". This
                ' line therefore has to stay after cmbIndAtiv is set.
                If cmbIndAtiv.SelectedValue <> "0" Then
                    txtCFOPSubs.Text = "5.405"
                Else
                    txtCFOPSubs.Text = "5.403"
                End If
            End If
            ' Val turns each stored day count into a number before it is shown, so an empty value
            ' shows as "0".
            txtLimiteDiasManifestValidEstadual.Text = Val(dadosCaixaEntrada.LimiteDiasManifestValidEstadual)
            txtLimiteDiasManifestValidInterEstadual.Text = Val(dadosCaixaEntrada.LimiteDiasManifestValidInterEstadual)
            txtDiasManifestNRealizadaEstadual.Text = Val(dadosCaixaEntrada.DiasManifestNRealizadaEstadual)
            txtDiasManifestNRealizadaInterEstadual.Text = Val(dadosCaixaEntrada.DiasManifestNRealizadaInterEstadual)
            chkRegimeEspecialICMS.Checked = dadosCaixaEntrada.RegimeEspecialICMS
            chkRegimeEspecialICMSDePara.Checked = dadosCaixaEntrada.RegimeEspecialICMSDePara
            txtCContabilInventario.Text = dadosCaixaEntrada.CContabilInventario
            ' One hard-coded Identificacao skips the stored regime flag. For it, the box is forced
            ' unchecked and both controls are left editable.
            If Not dadosCaixaEntrada.Identificacao = "07705530000427" Then
                chkRegimeEspecialICMS2.Checked = dadosCaixaEntrada.RegimeEspecialICMS2
                ' When the regime is on, its check box is locked. The date box stays editable only
                ' while no date is stored, so the date can be filled in once and is then locked
                ' too.
                If chkRegimeEspecialICMS2.Checked Then
                    txtDataRegimeEspecialICMS2.Text = dadosCaixaEntrada.DataRegimeEspecialICMS2
                    chkRegimeEspecialICMS2.Enabled = False
                    If dadosCaixaEntrada.DataRegimeEspecialICMS2.Trim = "" Then
                        txtDataRegimeEspecialICMS2.Enabled = True
                    Else
                        txtDataRegimeEspecialICMS2.Enabled = False
                    End If
                Else
                    chkRegimeEspecialICMS2.Enabled = True
                    txtDataRegimeEspecialICMS2.Enabled = True
                End If
            Else
                chkRegimeEspecialICMS2.Enabled = True
                chkRegimeEspecialICMS2.Checked = False
                txtDataRegimeEspecialICMS2.Enabled = True
                txtDataRegimeEspecialICMS2.Text = ""
            End If
            ' These flags go through CBool. A stored value CBool cannot convert throws, and the
            ' Catch then ends the load.
            chkCreditoOutorgado.Checked = CBool(dadosCaixaEntrada.CreditoOutorgado)
            txtVigenciaInicialCreditoOutorgado.Text = dadosCaixaEntrada.VigenciaInicialCreditoOutorgado
            txtVigenciaFinalCreditoOutorgado.Text = dadosCaixaEntrada.VigenciaFinalCreditoOutorgado
            chkLimiteCredito.Checked = CBool(dadosCaixaEntrada.LimiteCredito)
            txtVigenciaInicialLimiteCredito.Text = dadosCaixaEntrada.VigenciaInicialLimiteCredito
            txtVigenciaFinalLimiteCredito.Text = dadosCaixaEntrada.VigenciaFinalLimiteCredito
            chkIncluirIPISTLivroFiscalRJ.Checked = CBool(dadosCaixaEntrada.IncluirIPISTLivroFiscalRJ)
            chkAjusteUnidC220.Checked = CBool(dadosCaixaEntrada.AjusteUnidC220)
            chkRevalidarNotasJaImportadasTSPED.Checked = CBool(dadosCaixaEntrada.RevalidarNotasJaImportadasTSPED)
            chkIgnorarZerosEsquerdaCodigoProduto.Checked = CBool(dadosCaixaEntrada.IgnorarZerosEsquerdaCodigoProduto)
            ChkDetalharR1011.Checked = CBool(dadosCaixaEntrada.DetalharR1011)

            ' Combos 51-54 are set here, well after the others. Their lists were already built in
            ' the fixed-tag run above, which is all the assignment needs.
            cmbCodAjuste_51.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_51)
            cmbCodAjuste_52.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_52)
            cmbCodAjuste_53.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_53)
            cmbCodAjuste_54.SelectedValue = Val(dadosCaixaEntrada.COD_AJ_APUR_54)


            ' The R1010 object is opened for the current record key. SelectProcessoJudicial is
            ' then called with that object's own NUM_PROC, and its return value is not checked
            ' before the fields are copied.
            Dim dadosR1010 As TORROREXFuncoes.R1010 = New TORROREXFuncoes.R1010(My.Settings.ConnectionStringDB2, My.Settings.ConnectionStringDB, dadosCaixaEntrada.Identificacao)
            dadosR1010.SelectProcessoJudicial(dadosR1010.NUM_PROC)
            txtNUM_PROC.Text = dadosR1010.NUM_PROC
            txtID_SEC_JUD.Text = dadosR1010.ID_SEC_JUD
            txtID_VARA.Text = dadosR1010.ID_VARA
            ' FindString returns the first item whose text begins with the stored text, ignoring
            ' case. It returns -1 when none does, which clears the selection.
            cmbR1010NatAcaoJudicial.SelectedIndex = cmbR1010NatAcaoJudicial.FindString(dadosR1010.IND_NAT_ACAO)
            txtDESC_DEC_JUD.Text = dadosR1010.DESC_DEC_JUD
            txtR1010VigenciaInicial.Text = dadosR1010.VigenciaInicio
            txtR1010VigenciaFinal.Text = dadosR1010.VigenciaFinal


            ' Both R1050 combos are matched by text prefix in the same way, so a stored value that
            ' begins no item leaves the combo unselected.
            cmbR1050_Ind_Nat_Ajuste_BC.SelectedIndex = cmbR1050_Ind_Nat_Ajuste_BC.FindString(dadosCaixaEntrada.R1050_IND_AJ_BC)
            cmbR1050_Ind_Aprop_Ajuste.SelectedIndex = cmbR1050_Ind_Aprop_Ajuste.FindString(dadosCaixaEntrada.R1050_IND_APROP)
            txtR1050_Num_Recibo.Text = dadosCaixaEntrada.R1050_NUM_REC
            txtR1050_Info_Complementar.Text = dadosCaixaEntrada.R1050_INFO_COMPL

            txtCIAPCentroCusto.Text = dadosCaixaEntrada.CIAPCentroCusto
            txtCIAPDescricaoCusto.Text = dadosCaixaEntrada.CIAPDescricaoCusto

            txtLaudoGas55_CodigoProduto.Text = dadosCaixaEntrada.LaudoGas55_CodigoProduto
            txtLaudoGas55_ReducaoICMS.Text = dadosCaixaEntrada.LaudoGas55_ReducaoICMS
            txtLaudoGas66_CodigoProduto.Text = dadosCaixaEntrada.LaudoGas66_CodigoProduto
            txtLaudoGas66_ReducaoICMS.Text = dadosCaixaEntrada.LaudoGas66_ReducaoICMS
            cmbDeduzirICMSdePisConfinsNFESaidas.SelectedValue = dadosCaixaEntrada.DeduzirICMSdePisConfinsNFESaidas
            cmbDeduzirICMSdePisConfinsSATNFC.SelectedValue = dadosCaixaEntrada.DeduzirICMSdePisConfinsSATNFC
            cmbDeduzirICMSdePisConfinsECF.SelectedValue = dadosCaixaEntrada.DeduzirICMSdePisConfinsECF
            cmbDeduzirICMSdePisConfinsNFEEntradas.SelectedValue = dadosCaixaEntrada.DeduzirICMSdePisConfinsNFEEntradas
            cmbDeduzirICMSdePisConfinsDevolucoesEntradas.SelectedValue = dadosCaixaEntrada.DeduzirICMSdePisConfinsDevolucoesEntradas
            cmbDeduzirICMSdePisConfinsDevolucoesSaidas.SelectedValue = dadosCaixaEntrada.DeduzirICMSdePisConfinsDevolucoesSaidas
            txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.Text = dadosCaixaEntrada.DeduzirICMSdePisConfins_VigenciaInicialSaidas
            txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.Text = dadosCaixaEntrada.DeduzirICMSdePisConfins_VigenciaFinalSaidas
            txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.Text = dadosCaixaEntrada.DeduzirICMSdePisConfins_VigenciaInicialEntradas
            txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.Text = dadosCaixaEntrada.DeduzirICMSdePisConfins_VigenciaFinalEntradas
            ' ExclusaoICMSEntradasXML picks between the two radio buttons: "S" means the XML
            ' option, "N" means the recorded option, and any other value leaves both unchecked.
            If (dadosCaixaEntrada.ExclusaoICMSEntradasXML = "S") Then
                RDDeduzirICMSdePisConfinsNFEEntradasXML.Checked = True
                RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Checked = False
            ElseIf (dadosCaixaEntrada.ExclusaoICMSEntradasXML = "N") Then
                RDDeduzirICMSdePisConfinsNFEEntradasXML.Checked = False
                RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Checked = True
            Else
                RDDeduzirICMSdePisConfinsNFEEntradasXML.Checked = False
                RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Checked = False
            End If

            If (dadosCaixaEntrada.ExclusaoICMSEntradasXML = "S") Then
                RDDeduzirICMSdePisConfinsNFEEntradasXML.Checked = True
            ElseIf (dadosCaixaEntrada.ExclusaoICMSEntradasXML = "N") Then
                RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Checked = True
            Else
                RDDeduzirICMSdePisConfinsNFEEntradasXML.Checked = False
                RDDeduzirICMSdePisConfinsNFEEntradasEscriturado.Checked = False
            End If

            ' An empty or blank code leaves cmbCodContribuicao as it was, because FindString is
            ' skipped.
            If dadosCaixaEntrada.CodContribuicao.Trim.Length <> 0 Then
                cmbCodContribuicao.SelectedIndex = cmbCodContribuicao.FindString(dadosCaixaEntrada.CodContribuicao)
            End If
            cmbNatRendPadraoR4080.SelectedValue = dadosCaixaEntrada.NatRendPadraoR4080

            ' The K010 layout combo is matched on the first character of each item and is cleared
            ' first, so it ends at -1 when nothing matches.
            cmbTipoLeiauteK010.SelectedIndex = -1
            For i As Integer = 0 To cmbTipoLeiauteK010.Items.Count - 1
                If Mid(cmbTipoLeiauteK010.Items.Item(i).ToString, 1, 1) = dadosCaixaEntrada.TipoLeiauteK010 Then
                    cmbTipoLeiauteK010.SelectedIndex = i
                    Exit For
                End If
            Next

            ' The audit labels show who last changed the record and when, as stored on it.
            lblUsuarioAlteracao.Text = dadosCaixaEntrada.UusarioAlteracao
            lblUltimaAlteracao.Text = dadosCaixaEntrada.DatahoraAlteracao
            ' The substitute-registration grid is loaded only after the record fields are filled.
            ' The grid and the delete and associate buttons are enabled only once a record has
            ' loaded.
            CarregaGridIESubs()
            DataGridView2.Enabled = True
            btnExcluir.Enabled = True
            btnAssociar.Enabled = True

            ' The key box is locked after a load so that an existing record's identification
            ' cannot be edited in place.
            txtIdentificacao.Enabled = False

            ' The non-Old box is not filled by this method. Whatever earlier steps left in it is
            ' compared with the stored value just loaded, and any difference warns that the record
            ' has to be saved.
            If Not txtCaixaEntradaBaseRelacionaProduto.Text = txtCaixaEntradaBaseRelacionaProdutoOld.Text Then
                MsgBox("Caixa de Entrada Referencial para Sincronização de Produtos está Divergente com Contrato! Este Registro Precisa ser Salvo!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

            ' Tabs 0 to 6 are all disabled first. They are enabled again only for one specific
            ' economic group name, for user types "2" and "5", or for one specific administrative
            ' login.
            TabControl1.TabPages(0).Enabled = False
            TabControl1.TabPages(1).Enabled = False
            TabControl1.TabPages(2).Enabled = False
            TabControl1.TabPages(3).Enabled = False
            TabControl1.TabPages(4).Enabled = False
            TabControl1.TabPages(5).Enabled = False
            TabControl1.TabPages(6).Enabled = False
            ' Or does not short-circuit in Visual Basic, so all four tests are evaluated even when
            ' an earlier one is already True.
            If txtGrupoEconomico.Text = "DORMENIA" Or TipoUsuario = "2" Or TipoUsuario = "5" Or My.Settings.UsuarioLogin.ToUpper = "USRADM" Then
                TabControl1.TabPages(0).Enabled = True
                TabControl1.TabPages(1).Enabled = True
                TabControl1.TabPages(2).Enabled = True
                TabControl1.TabPages(3).Enabled = True
                TabControl1.TabPages(4).Enabled = True
                TabControl1.TabPages(5).Enabled = True
                TabControl1.TabPages(6).Enabled = True
            End If

            ' txtIdentificacao was disabled just above, so along this path the deduction button
            ' ends up enabled.
            If txtIdentificacao.Enabled Then
                btnDeduzirICMSdePisConfins.Enabled = False
            Else
                btnDeduzirICMSdePisConfins.Enabled = True
            End If
            ' Regime "P" disables the incoming-NFE deduction combo. Any other regime value, or no
            ' selection, leaves it enabled.
            If cmbRegimeTributario.SelectedValue = "P" Then
                cmbDeduzirICMSdePisConfinsNFEEntradas.Enabled = False
            Else
                cmbDeduzirICMSdePisConfinsNFEEntradas.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' This runs after success, after either early Exit Sub and after an error. Because of
            ' that, the flag can never be left True after a load.
            CarregandoDadosCaixaEntrada = False
        End Try

    End Sub


End Class
