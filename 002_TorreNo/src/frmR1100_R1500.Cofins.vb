Partial Public Class frmR1100_R1500
    Inherits System.Windows.Forms.Form

    ' The COFINS side of the screen (registers 1500, M500 and M600): the same steps as the PIS side
    ' (1100, M100, M200) in frmR1100_R1500.Pis.vb and frmR1100_R1500.CargaCofins.vb, on the COFINS controls.

    Private Sub txtM500_Utilizar_Credito_LostFocus(sender As Object, e As System.EventArgs) Handles txtM500_Utilizar_Credito.TabIndexChanged, txtM500_Utilizar_Credito.Validated
        If txtM500_Utilizar_Credito.Text.Length = 0 Then
            Exit Sub
        End If
        If Funcoes.MyVal(txtM500_Utilizar_Credito.Text) > Funcoes.MyVal(txtM500_Disponivel_Utilizacao.Text) Then
            MsgBox("Utilização de Crédito não pode ser Maior que disponível para Utilização!", MsgBoxStyle.Critical, "Mensagem")
            Exit Sub
        End If
        If COFINSJaFoiSalvo = False Then
            Exit Sub
        End If
        Dim TotalUtilConta As Decimal = 0.0
        Dim qtTextBox As Decimal = 0.0
        Dim UtilizarCreditoEmCampoIndividual As Decimal = 0.0
        Dim TotUtilizarCreditoEmCampoIndividual As Decimal = 0.0
        Dim l As Integer

        qtTextBox = Funcoes.MyVal(txtM500_Utilizar_Credito.Text)

        UtilizarCreditoEmCampoIndividual = 0.0
        TotUtilizarCreditoEmCampoIndividual = 0.0

        Dim valorDisp As Decimal = Funcoes.MyVal(txtM500_VL_CRED_DISP.Text)

        For l = 0 To dtgR1500.Rows.Count - 1
            If cmbCodCredCOFINS.Text = dtgR1500.Rows(l).Cells("COD_CRED").Value.ToString Then
                If qtTextBox - Funcoes.MyVal(dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value) < 0 Then
                    dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value = Format(Funcoes.MyVal(qtTextBox), "###,###,##0.00")
                    qtTextBox -= dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value
                Else
                    dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value = dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value
                    qtTextBox -= dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value
                End If
                TotUtilizarCreditoEmCampoIndividual += dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value
            End If
        Next
        If qtTextBox > 0 Then
            If CDbl(qtTextBox) > CDbl(txtM500_VL_CRED_DISP.Text) Then
                UtilizarCreditoEmCampoIndividual = Format(Funcoes.MyVal(txtM500_VL_CRED_DISP.Text), "###,###,##0.00")
                qtTextBox = Format(CDbl(qtTextBox) - CDbl(txtM500_Utilizar_Credito.Text), "###,###,##0.00")
            Else
                UtilizarCreditoEmCampoIndividual = Format(qtTextBox, "###,###,##0.00")
                qtTextBox = Format(qtTextBox - qtTextBox, "###,###,##0.00")
            End If
        End If

        txt600VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(txt600VL_TOT_CRED_DESC_ANT.Text) + CDbl(TotUtilizarCreditoEmCampoIndividual), "###,###,##0.00")

        txt600VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(txt600VL_TOT_CRED_DESC.Text) + Funcoes.MyVal(UtilizarCreditoEmCampoIndividual), "###,###,##0.00")

        Dim TotDisponivelUtilizacao As Decimal = 0.0
        TotUtilizarCreditoEmCampoIndividual = 0.0

        TotDisponivelUtilizacao = Funcoes.MyVal(txtM500_VL_CRED_DISP.Text)
        For l = 0 To dtgR1500.Rows.Count - 1
            If cmbCodCredCOFINS.Text = dtgR1500.Rows(l).Cells("COD_CRED").Value.ToString Then
                TotDisponivelUtilizacao += CDbl(dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value.ToString())
                TotUtilizarCreditoEmCampoIndividual += CDbl(dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value.ToString())
            End If
        Next

        TotUtilizarCreditoEmCampoIndividual += UtilizarCreditoEmCampoIndividual
        txt600VL_TOT_CONT_REC.Text = Format(Funcoes.MyVal(txt600VL_TOT_CONT_NC_PER.Text) - Funcoes.MyVal(txt600VL_TOT_CRED_DESC.Text) - Funcoes.MyVal(txt600VL_TOT_CRED_DESC_ANT.Text) - Funcoes.MyVal(txt600VL_RET_NC.Text) - Funcoes.MyVal(txt600VL_OUT_DED_NC.Text), "###,###,##0.00")
        txtM500_Disponivel_Utilizacao.Text = Format(CDbl(TotDisponivelUtilizacao - TotUtilizarCreditoEmCampoIndividual) - Funcoes.MyVal(txt_M500_Credito_Utilizado_Periodo.Text), "###,###,##0.00")
        BtnM500_UtilizarCreditosAutomaticamente.Enabled = False

        txtM500_Utilizar_Credito.Text = Format(Funcoes.MyVal(txtM500_Utilizar_Credito.Text), "###,###,##0.00")

        txt600VL_TOT_CRED_DESC.Focus()
        btnSalvar1500.Enabled = True
        btnUtilizarCreditosUltraAutomatico.Enabled = False
        COFINSJaFoiSalvo = False
    End Sub

    Private Sub BtnM500_UtilizarCreditosAutomaticamente_Click(sender As Object, e As System.EventArgs) Handles BtnM500_UtilizarCreditosAutomaticamente.Click
        If cmbCodCredCOFINS.Text.Trim.Length = 0 Then
            MsgBox("Nenhum Código do tipo de Crédito selecionado para utilização dos Créditos!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        Dim TotUtilConta As Decimal = 0.0
        Dim utilizarcredito As Decimal = 0.0
        Dim TotUtilizarCreditoEmCampoIndividual As Decimal = 0.0
        Dim l As Integer
        utilizarcredito = Funcoes.MyVal(txt600VL_TOT_CONT_REC.Text)
        TotUtilizarCreditoEmCampoIndividual = 0.0
        Dim valorDisp As Decimal = CDec(txtM500_VL_CRED_DISP.Text)
        For l = 0 To dtgR1500.Rows.Count - 1
            If cmbCodCredCOFINS.Text = dtgR1500.Rows(l).Cells("COD_CRED").Value.ToString Then
                If utilizarcredito - Funcoes.MyVal(dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value) < 0 Then
                    dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value = Format(Funcoes.MyVal(utilizarcredito), "###,###,##0.00")
                    utilizarcredito -= dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value
                Else
                    dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value = dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value
                    utilizarcredito -= dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value
                End If
                TotUtilizarCreditoEmCampoIndividual += dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value
            End If
        Next
        If utilizarcredito > 0 Then
            If CDbl(utilizarcredito) > CDbl(txtM500_VL_CRED_DISP.Text) Then
                txtM500_Utilizar_Credito.Text = Format(Funcoes.MyVal(txtM500_VL_CRED_DISP.Text), "###,###,##0.00")
                utilizarcredito = Format(CDbl(utilizarcredito) - CDbl(txtM500_Utilizar_Credito.Text), "###,###,##0.00")
            Else
                txtM500_Utilizar_Credito.Text = Format(utilizarcredito, "###,###,##0.00")
                utilizarcredito = Format(utilizarcredito - utilizarcredito, "###,###,##0.00")
            End If
        End If

        txt600VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(txt600VL_TOT_CRED_DESC_ANT.Text) + CDbl(TotUtilizarCreditoEmCampoIndividual), "###,###,##0.00")
        txt600VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(txt600VL_TOT_CRED_DESC.Text) + Funcoes.MyVal(txtM500_Utilizar_Credito.Text), "###,###,##0.00")
        txtM500_Utilizar_Credito.Text = Format(CDbl(txtM500_Utilizar_Credito.Text) + Funcoes.MyVal(TotUtilizarCreditoEmCampoIndividual), "###,###,##0.00")
        CalculaTotaisCOFINS()
        BtnM500_UtilizarCreditosAutomaticamente.Enabled = False
    End Sub

    Private Sub dtgR1500_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dtgR1500.CellValidating

        If Not dtgR1500.IsCurrentCellInEditMode Then
            Exit Sub
        End If

        If cmbCodCredCOFINS.Text.Trim.Length = 0 Then
            MsgBox("Nenhum Código do tipo de Crédito selecionado para utilização dos Créditos!", vbCritical, "MENSAGEM")
            e.Cancel = True
        Else

            Dim HeaderText As String = dtgR1500.Columns(e.ColumnIndex).Name

            If HeaderText.ToUpper = "ValorEfetivoUtilizado".ToUpper Then
                Dim _ref As String = e.FormattedValue.ToString.Trim

                If Funcoes.MyVal(_ref) > 0 And cmbCodCredCOFINS.Text <> dtgR1500.Rows(e.RowIndex).Cells("COD_CRED").Value Then
                    MsgBox("Código do Tipo de Crédito selecionado no M500 diferente do Código do Tipo de Crédito!", vbCritical, "MENSAGEM")
                    e.Cancel = True
                Else

                    If Funcoes.MyVal(_ref) > Funcoes.MyVal(txtM500_Disponivel_Utilizacao.Text) + Funcoes.MyVal(dtgR1500.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                        MsgBox("Valor digitado de utilização do Crédito Não pode ser maior do que o Disponível para Utilização do respectivo Código de Crédito!", vbCritical, "MENSAGEM")
                        e.Cancel = True
                    Else

                        If Funcoes.MyVal(_ref) > Funcoes.MyVal(dtgR1500.Rows(e.RowIndex).Cells("SD_CRED_DISP_EFD").Value) Then
                            MsgBox("Valor digitado de utilização do Crédito Não pode ser maior do que o Disponível para Utilização de Períodos Anteriores!", vbCritical, "MENSAGEM")
                            e.Cancel = True
                        Else
                            dtgR1500.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Funcoes.MyVal(_ref)
                        End If

                    End If

                End If

            End If

        End If

        If dtgR1500.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel = True Then
                MsgBox(dtgR1500.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                dtgR1500.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            dtgR1500.RefreshEdit()
        End If

        CalculaTotaisCOFINS()
    End Sub

    Private Function ConsistenciasCOFINS() As Boolean
        ConsistenciasCOFINS = True

        Dim DebitosCOFINSconsistente As Decimal = 0
        Dim CreditosUtilizados As Decimal = 0

        DebitosCOFINSconsistente = txt600VL_TOT_CONT_NC_PER.Text

        Dim I As Integer

        For I = 0 To dtgR1500.Rows.Count - 1
            CreditosUtilizados = CreditosUtilizados + dtgR1500.Rows(I).Cells("ValorEfetivoUtilizado").Value.ToString
        Next
        CreditosUtilizados = CreditosUtilizados + Funcoes.MyVal(txt_M500_Credito_Utilizado_Periodo.Text)

        If Funcoes.MyVal(CreditosUtilizados) > Funcoes.MyVal(DebitosCOFINSconsistente) Then
            If Not ModoSilencioso Then
                MsgBox("Total do Valor Utilizado Inválido, Valor De Crédito Maior que o Valor A Pagar do Periódo", vbCritical, "MENSAGEM")
            End If
            Return False
        End If

    End Function

    Private Sub dtgR1500_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgR1500.CellEndEdit
        dtgR1500.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub btnSalvar1500_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar1500.Click

        If Not ConsistenciasCOFINS() Then
            Exit Sub
        End If

        If dtgR1500.IsCurrentCellInEditMode Then
            MsgBox("Ainda esta em Modo de Edição a Informaçao: " & dtgR1500.CurrentCell.Value, vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        Dim txtTOT_CRED_DESC As New TextBox
        Dim txtVL_TOT_DED As New TextBox
        Dim txtVL_DEB_PER As New TextBox

        txtTOT_CRED_DESC.Text = CDec(Funcoes.MyVal(txt600VL_TOT_CONT_NC_PER.Text) - Funcoes.MyVal(txt600VL_TOT_CRED_DESC.Text) - Funcoes.MyVal(txt600VL_TOT_CRED_DESC_ANT.Text)).ToString("F2")

        txtVL_TOT_DED.Text = CDec(Funcoes.MyVal(txtTOT_CRED_DESC.Text) - Funcoes.MyVal(txt600VL_RET_NC.Text) - Funcoes.MyVal(txt600VL_OUT_DED_NC.Text)).ToString("F2")

        txtVL_DEB_PER.Text = 0

        If Funcoes.MyVal(txtTOT_CRED_DESC.Text) < 0 Or Funcoes.MyVal(txtVL_TOT_DED.Text) < 0 Or Funcoes.MyVal(txtVL_DEB_PER.Text) < 0 Or Funcoes.MyVal(txt600VL_TOT_CONT_REC.Text) < 0 Then
            If Not ModoSilencioso Then
                MsgBox("Valores da Contribuição do COFINS Não Pode Ser Negativa!", vbInformation, "MENSAGEM")
            End If
            Exit Sub
        End If

        If Not ModoSilencioso Then
            If MsgBox("Deseja Salvar esta Apuração ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim PisCofins3 As New PisCofins3(TSPED)
        Dim Salvou As Boolean = PisCofins3.SalvarApuracaoMesCOFINS(CaixaEntradaMatriz, Ano, Mes, dtgR1500,
                                                                cmbCodCredCOFINS.SelectedItem.ToString,
                                                                txtM500_Disponivel_Utilizacao.Text,
                                                                txtM500_VL_CRED_DISP.Text,
                                                                txtM500_Utilizar_Credito.Text,
                                                                txt600VL_TOT_CRED_DESC_ANT.Text,
                                                                txt600VL_TOT_CRED_DESC.Text,
                                                                txtTOT_CRED_DESC.Text, txtVL_TOT_DED.Text, txtVL_DEB_PER.Text,
                                                                txt600VL_TOT_CONT_REC.Text)

        If Not Salvou Then
            If Not ModoSilencioso Then
                MsgBox("Atualização Não Efetuada!", vbInformation, "MENSAGEM")
            End If
        Else
            If Not ModoSilencioso Then
                MsgBox("Apuração Salva Com Sucesso!", vbInformation, "MENSAGEM")
            End If
        End If

        btnRefresh1500_Click(sender, e)

        btnSalvar1500.Enabled = False

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub txt_M500_Credito_Utilizado_Periodo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_M500_Credito_Utilizado_Periodo.LostFocus

        If txt_M500_Credito_Utilizado_Periodo.Text.Trim.Length > 0 Then
            CalculaTotaisCOFINS()
        End If

        Dim CreditosUtilizados As Decimal = 0

        Dim I As Integer

        For I = 0 To dtgR1500.Rows.Count - 1
            If cmbCodCredCOFINS.Text = dtgR1500.Rows(I).Cells("COD_CRED").Value.ToString Then
                CreditosUtilizados = CreditosUtilizados + dtgR1500.Rows(I).Cells("ValorEfetivoUtilizado").Value
            End If
        Next

        Dim DT As New DataTable
        Dim PisCofins3 As New PisCofins3(TSPED)

        Dim cmbPis_M600_VL_TOT_CONT_NC_PER As New ComboBox
        PisCofins3.RecuperaApuracaoDebitos(CaixaEntradaMatriz, Ano, Mes, cmbPis_M600_VL_TOT_CONT_NC_PER)

        Dim dadoAlterado As Boolean = False

        Dim txtCOFINS_VL_TOT_CRED_DESC_ANT As New TextBox
        Dim txtCOFINS_VL_TOT_CRED_DESC As New TextBox

        DT = PisCofins3.DataSet.Tables(0)
        For I = 0 To DT.Rows.Count - 1
            If DT.Rows(I)("Origem").ToString.Trim = "M600" Then
                txtCOFINS_VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CRED_DESC_ANT").ToString.Trim), "###,###,##0.00")
                txtCOFINS_VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CRED_DESC").ToString.Trim), "###,###,##0.00")
            End If
        Next

        txt600VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(txtCOFINS_VL_TOT_CRED_DESC_ANT.Text) + CreditosUtilizados, "###,###,##0.00")
        txt600VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(txtCOFINS_VL_TOT_CRED_DESC.Text) + Funcoes.MyVal(txt_M500_Credito_Utilizado_Periodo.Text), "###,###,##0.00")
        txt_M500_Credito_Utilizado_Periodo.Text = Format(Funcoes.MyVal(txt_M500_Credito_Utilizado_Periodo.Text), "###,###,##0.00")
        CalculaTotaisCOFINS()

    End Sub

    ''' <summary>
    ''' Uses the credits of the selected code automatically for PIS and then for COFINS and saves
    ''' both, without the questions and messages of each step.
    ''' </summary>
    Private Sub btnUtilizarCreditosUltraAutomatico_Click(sender As Object, e As System.EventArgs) Handles btnUtilizarCreditosUltraAutomatico.Click
        ModoSilencioso = True
        Try
            BtnUtilizarCreditosAutomaticamente_Click(sender, e)
            btnSalvar1100_Click(sender, e)
            BtnM500_UtilizarCreditosAutomaticamente_Click(sender, e)
            btnSalvar1500_Click(sender, e)
        Finally
            ModoSilencioso = False
        End Try
        MsgBox("Utilização Automática dos Créditos Concluída!", vbInformation, "MENSAGEM")
    End Sub

End Class
