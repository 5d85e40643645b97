' Reconciles PIS and COFINS credit use on this form: PIS works through grid dtgR1100 and the
' M100/M200 fields, and COFINS through grid dtgR1500 and the M500/M600 fields.
' btnRefresh1500_Click rebuilds the COFINS grid and selects the first COFINS code. That selection
' loads the available credit and debit totals and recalculates them. A credit amount, typed by
' hand or taken from the amount payable, is spread greedily over the grid rows for the selected
' code, and any remainder goes to the current-period credit. All figures live as formatted text in
' text boxes and grid cells and are read back with Funcoes.MyVal or late-bound conversion. The
' flags PISJaFoiSalvo and COFINSJaFoiSalvo gate when a typed amount may be applied.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Partial Public Class frmR1100_R1500
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spreads the amount typed into txtM100_Utilizar_Credito over the PIS rows whose COD_CRED
    ''' equals the selected PIS code and puts the rest on the current-period credit. Both parts are
    ''' added onto the M200 deduction fields, which are increased rather than rebuilt, so a second
    ''' run would add the same amount again. PISJaFoiSalvo is cleared at the end, so later events
    ''' stop at the flag check until something sets it True again, as btnRefresh1500_Click does.
    ''' </summary>
    Private Sub txtM100_Utilizar_Credito_LostFocus(sender As Object, e As System.EventArgs) Handles txtM100_Utilizar_Credito.TabIndexChanged, txtM100_Utilizar_Credito.Validated
        If txtM100_Utilizar_Credito.Text.Length = 0 Then
            Exit Sub
        End If
        ' The check uses the text currently shown as available, so that field must already be up
        ' to date when the event fires.
        If Funcoes.MyVal(txtM100_Utilizar_Credito.Text) > Funcoes.MyVal(txtM100_Disponivel_Utilizacao.Text) Then
            MsgBox("Utilização de Crédito não pode ser Maior que disponível para Utilização!", MsgBoxStyle.Critical, "Mensagem")
            Exit Sub
        End If
        If PISJaFoiSalvo = False Then
            Exit Sub
        End If
        Dim TotalUtilConta As Decimal = 0.0
        Dim qtTextBox As Decimal = 0.0
        Dim UtilizarCreditoEmCampoIndividual As Decimal = 0.0
        Dim TotUtilizarCreditoEmCampoIndividual As Decimal = 0.0
        Dim l As Integer

        qtTextBox = Funcoes.MyVal(txtM100_Utilizar_Credito.Text)

        UtilizarCreditoEmCampoIndividual = 0.0
        TotUtilizarCreditoEmCampoIndividual = 0.0

        Dim valorDisp As Decimal = Funcoes.MyVal(txtM100_VL_CRED_DISP.Text)

        For l = 0 To dtgR1100.Rows.Count - 1
            If cmbCodCredPIS.Text = dtgR1100.Rows(l).Cells("COD_CRED").Value.ToString Then
                ' A row takes its whole balance while enough of the amount remains, otherwise only
                ' what remains, and every later matching row gets 0. Example: amount 150 with
                ' balances 100 and 80; the first row takes 100, leaving 50, and the second takes
                ' 50, leaving 0.
                If qtTextBox - Funcoes.MyVal(dtgR1100.Rows(l).Cells("SD_CRED_DISP_EFD").Value) < 0 Then
                    ' The cell receives formatted text. The subtraction and the running total
                    ' convert it back through late binding, which relies on Option Strict Off and
                    ' the current culture's separators.
                    dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value = Format(Funcoes.MyVal(qtTextBox), "###,###,##0.00")
                    qtTextBox -= dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value
                Else
                    dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value = dtgR1100.Rows(l).Cells("SD_CRED_DISP_EFD").Value
                    qtTextBox -= dtgR1100.Rows(l).Cells("SD_CRED_DISP_EFD").Value
                End If
                TotUtilizarCreditoEmCampoIndividual += dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value
            End If
        Next
        ' Whatever the rows could not absorb goes to the current-period credit, capped at
        ' txtM100_VL_CRED_DISP. Example: amount 300 with rows taking 180 leaves 120, and with a
        ' credit of 200 the whole 120 is used.
        If qtTextBox > 0 Then
            If CDbl(qtTextBox) > CDbl(txtM100_VL_CRED_DISP.Text) Then
                UtilizarCreditoEmCampoIndividual = Format(Funcoes.MyVal(txtM100_VL_CRED_DISP.Text), "###,###,##0.00")
                qtTextBox = Format(CDbl(qtTextBox) - CDbl(txtM100_Utilizar_Credito.Text), "###,###,##0.00")
            Else
                UtilizarCreditoEmCampoIndividual = Format(qtTextBox, "###,###,##0.00")
                qtTextBox = Format(qtTextBox - qtTextBox, "###,###,##0.00")
            End If
        End If

        ' Row usage counts as credit from earlier periods and the remainder as current-period
        ' credit, each added onto what the field already held.
        txt200VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(txt200VL_TOT_CRED_DESC_ANT.Text) + CDbl(TotUtilizarCreditoEmCampoIndividual), "###,###,##0.00")

        txt200VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(txt200VL_TOT_CRED_DESC.Text) + Funcoes.MyVal(UtilizarCreditoEmCampoIndividual), "###,###,##0.00")

        Dim TotDisponivelUtilizacao As Decimal = 0.0
        TotUtilizarCreditoEmCampoIndividual = 0.0

        ' Available is the current credit plus the balances of the matching rows. Used is the
        ' rows' ValorEfetivoUtilizado plus the current-period part.
        TotDisponivelUtilizacao = Funcoes.MyVal(txtM100_VL_CRED_DISP.Text)
        For l = 0 To dtgR1100.Rows.Count - 1
            If cmbCodCredPIS.Text = dtgR1100.Rows(l).Cells("COD_CRED").Value.ToString Then
                TotDisponivelUtilizacao += CDbl(dtgR1100.Rows(l).Cells("SD_CRED_DISP_EFD").Value.ToString())
                TotUtilizarCreditoEmCampoIndividual += CDbl(dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value.ToString())
            End If
        Next

        TotUtilizarCreditoEmCampoIndividual += UtilizarCreditoEmCampoIndividual
        ' Payable = contribution − current credit − earlier credit − withholdings − other
        ' deductions; for example 1000 − 200 − 300 − 0 − 0 gives 500.
        txt200VL_TOT_CONT_REC.Text = Format(Funcoes.MyVal(txt200VL_TOT_CONT_NC_PER.Text) - Funcoes.MyVal(txt200VL_TOT_CRED_DESC.Text) - Funcoes.MyVal(txt200VL_TOT_CRED_DESC_ANT.Text) - Funcoes.MyVal(txt200VL_RET_NC.Text) - Funcoes.MyVal(txt200VL_OUT_DED_NC.Text), "###,###,##0.00")
        ' Continuing the example: available 200 + 100 + 80 = 380, used 180 + 120 = 300, none
        ' already used in the period, so 80 remains.
        txtM100_Disponivel_Utilizacao.Text = Format(CDbl(TotDisponivelUtilizacao - TotUtilizarCreditoEmCampoIndividual) - Funcoes.MyVal(txt_M100_Credito_Utilizado_Periodo.Text), "###,###,##0.00")
        ' After a manual amount is applied, both automatic options are turned off and saving is
        ' enabled.
        BtnM100_UtilizarCreditosAutomaticamente.Enabled = False

        txtM100_Utilizar_Credito.Text = Format(Funcoes.MyVal(txtM100_Utilizar_Credito.Text), "###,###,##0.00")

        txt200VL_TOT_CRED_DESC.Focus()
        btnSalvar1100.Enabled = True
        btnUtilizarCreditosUltraAutomatico.Enabled = False
        PISJaFoiSalvo = False
    End Sub

    ''' <summary>
    ''' Uses the PIS amount still payable (txt200VL_TOT_CONT_REC) as the sum to cover. It is spread
    ''' like a typed amount: matching grid rows first, then the current-period credit capped at
    ''' txtM100_VL_CRED_DISP.
    ''' </summary>
    Private Sub BtnUtilizarCreditosAutomaticamente_Click(sender As Object, e As System.EventArgs) Handles BtnM100_UtilizarCreditosAutomaticamente.Click
        'Somente para Utilizar automaticamente em Cada Campo Individual
        If cmbCodCredPIS.Text.Trim.Length = 0 Then
            MsgBox("Nenhum Código do tipo de Crédito selecionado para utilização dos Créditos!", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        Dim TotUtilConta As Decimal = 0.0
        Dim utilizarcredito As Decimal = 0.0
        Dim TotUtilizarCreditoEmCampoIndividual As Decimal = 0.0
        Dim l As Integer
        utilizarcredito = Funcoes.MyVal(txt200VL_TOT_CONT_REC.Text)
        TotUtilizarCreditoEmCampoIndividual = 0.0
        Dim valorDisp As Decimal = CDec(txtM100_VL_CRED_DISP.Text)
        For l = 0 To dtgR1100.Rows.Count - 1
            If cmbCodCredPIS.Text = dtgR1100.Rows(l).Cells("COD_CRED").Value.ToString Then
                If utilizarcredito - Funcoes.MyVal(dtgR1100.Rows(l).Cells("SD_CRED_DISP_EFD").Value) < 0 Then
                    dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value = Format(Funcoes.MyVal(utilizarcredito), "###,###,##0.00")
                    utilizarcredito -= dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value
                Else
                    dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value = dtgR1100.Rows(l).Cells("SD_CRED_DISP_EFD").Value
                    utilizarcredito -= dtgR1100.Rows(l).Cells("SD_CRED_DISP_EFD").Value
                End If
                TotUtilizarCreditoEmCampoIndividual += dtgR1100.Rows(l).Cells("ValorEfetivoUtilizado").Value
            End If
        Next
        ' When the rows absorb everything, txtM100_Utilizar_Credito keeps its existing text, and
        ' that text is still what gets added to the totals below.
        If utilizarcredito > 0 Then
            If CDbl(utilizarcredito) > CDbl(txtM100_VL_CRED_DISP.Text) Then
                txtM100_Utilizar_Credito.Text = Format(Funcoes.MyVal(txtM100_VL_CRED_DISP.Text), "###,###,##0.00")
                utilizarcredito = Format(CDbl(utilizarcredito) - CDbl(txtM100_Utilizar_Credito.Text), "###,###,##0.00")
            Else
                txtM100_Utilizar_Credito.Text = Format(utilizarcredito, "###,###,##0.00")
                utilizarcredito = Format(utilizarcredito - utilizarcredito, "###,###,##0.00")
            End If
        End If

        ' Example: payable 500, balances 100 and 80, current credit 200. The rows take 180 and the
        ' 320 left exceeds 200, so the field gets 200. Earlier-period credit then grows by 180,
        ' current credit by 200, and the field ends showing 380, the combined use.
        txt200VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(txt200VL_TOT_CRED_DESC_ANT.Text) + CDbl(TotUtilizarCreditoEmCampoIndividual), "###,###,##0.00")
        txt200VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(txt200VL_TOT_CRED_DESC.Text) + Funcoes.MyVal(txtM100_Utilizar_Credito.Text), "###,###,##0.00")
        txtM100_Utilizar_Credito.Text = Format(CDbl(txtM100_Utilizar_Credito.Text) + Funcoes.MyVal(TotUtilizarCreditoEmCampoIndividual), "###,###,##0.00")
        ' The button is disabled because the totals above were increased in place, and a second
        ' click would add the same amounts again.
        CalculaTotaisPIS()
        BtnM100_UtilizarCreditosAutomaticamente.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds the COFINS grid from the data for the form's year, month and matrix, then reselects
    ''' a COFINS code so its figures reload.
    ''' </summary>
    Private Sub btnRefresh1500_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh1500.Click

        COFINSJaFoiSalvo = True

        ' Columns are recreated each time so their order matches the array filled below. Rows.Add
        ' places values by position, while CalculaTotaisCOFINS finds cells by column name.
        dtgR1500.Columns.Clear()

        dtgR1500.Columns.Add("Ano", "Ano")
        dtgR1500.Columns.Item("Ano").Width = 10

        dtgR1500.Columns.Add("Mes", "Mes")
        dtgR1500.Columns.Item("Mes").Width = 5

        dtgR1500.Columns.Add("CaixaEntrada", "CaixaEntrada")
        dtgR1500.Columns.Item("CaixaEntrada").Width = 20

        dtgR1500.Columns.Add("CaixaEntradaMatriz", "CaixaEntradaMatriz")
        dtgR1500.Columns.Item("CaixaEntradaMatriz").Width = 15

        dtgR1500.Columns.Add("PER_APU_CRED", "PER_APU_CRED")
        dtgR1500.Columns.Item("PER_APU_CRED").Width = 20

        dtgR1500.Columns.Add("CNPJ_SUC", "CNPJ_SUC")
        dtgR1500.Columns.Item("CNPJ_SUC").Width = 15

        dtgR1500.Columns.Add("COD_CRED", "COD_CRED")
        dtgR1500.Columns.Item("COD_CRED").Width = 200

        dtgR1500.Columns.Add("ORIG_CRED", "ORIG_CRED")
        dtgR1500.Columns.Item("ORIG_CRED").Width = 10

        dtgR1500.Columns.Add("SD_CRED_DISP_EFD", "SD_CRED_DISP_EFD")
        dtgR1500.Columns.Item("SD_CRED_DISP_EFD").Width = 75

        dtgR1500.Columns.Add("ValorEfetivoUtilizado", "ValorEfetivoUtilizado")
        dtgR1500.Columns.Item("ValorEfetivoUtilizado").Width = 75

        dtgR1500.Columns.Add("VL_CRED_EXT_APU", "VL_CRED_EXT_APU")
        dtgR1500.Columns.Item("VL_CRED_EXT_APU").Width = 75

        dtgR1500.Columns.Add("VL_TOT_CRED_APU", "VL_TOT_CRED_APU")
        dtgR1500.Columns.Item("VL_TOT_CRED_APU").Width = 75

        dtgR1500.Columns.Add("VL_CRED_DESC_PA_ANT", "VL_CRED_DESC_PA_ANT")
        dtgR1500.Columns.Item("VL_CRED_DESC_PA_ANT").Width = 75

        dtgR1500.Columns.Add("VL_CRED_PER_PA_ANT", "VL_CRED_PER_PA_ANT")
        dtgR1500.Columns.Item("VL_CRED_PER_PA_ANT").Width = 75

        dtgR1500.Columns.Add("VL_CRED_DCOMP_PA_ANT", "VL_CRED_DCOMP_PA_ANT")
        dtgR1500.Columns.Item("VL_CRED_DCOMP_PA_ANT").Width = 75

        dtgR1500.Columns.Add("VL_CRED_APU", "VL_CRED_APU")
        dtgR1500.Columns.Item("VL_CRED_APU").Width = 75

        dtgR1500.Columns.Add("VL_CRED_DESC_EFD", "VL_CRED_DESC_EFD")
        dtgR1500.Columns.Item("VL_CRED_DESC_EFD").Width = 75

        dtgR1500.Columns.Add("VL_CRED_PER_EFD", "VL_CRED_PER_EFD")
        dtgR1500.Columns.Item("VL_CRED_PER_EFD").Width = 75

        dtgR1500.Columns.Add("VL_CRED_DCOMP_EFD", "VL_CRED_DCOMP_EFD")
        dtgR1500.Columns.Item("VL_CRED_DCOMP_EFD").Width = 75

        dtgR1500.Columns.Add("VL_CRED_TRANS", "VL_CRED_TRANS")
        dtgR1500.Columns.Item("VL_CRED_TRANS").Width = 75

        dtgR1500.Columns.Add("VL_CRED_OUT", "VL_CRED_OUT")
        dtgR1500.Columns.Item("VL_CRED_OUT").Width = 75

        dtgR1500.Columns.Add("SLD_CRED_FIM", "SLD_CRED_FIM")
        dtgR1500.Columns.Item("SLD_CRED_FIM").Width = 75


        ' The grid and the DataSet are passed to PopulaGridR1500. The rows are then read from the
        ' DataSet's first table, so that table must exist after the call.
        Dim r1i0010 As New R1100_R1500(Ano, Mes, CaixaEntradaMatriz)
        Dim ds As New DataSet
        Dim dtParticipantes As New DataTable
        Dim l As Integer

        r1i0010.PopulaGridR1500(dtgR1500, ds)

        ' Indices 0 to 21 give 22 slots, one per column in the order added above. Amounts from
        ' index 8 on are parsed and reformatted with two decimals and thousands separators.
        Dim CamposGrid200(21) As String
        dtParticipantes = ds.Tables(0)

        For l = 0 To dtParticipantes.Rows.Count - 1

            'Iniciando o Preenchimento do DataGridView

            CamposGrid200(0) = dtParticipantes.Rows(l).Item("Ano").ToString.Trim
            CamposGrid200(1) = dtParticipantes.Rows(l).Item("Mes").ToString.Trim
            CamposGrid200(2) = dtParticipantes.Rows(l).Item("CaixaEntrada").ToString.Trim
            CamposGrid200(3) = dtParticipantes.Rows(l).Item("CaixaEntradaMatriz").ToString.Trim
            CamposGrid200(4) = dtParticipantes.Rows(l).Item("PER_APU_CRED").ToString.Trim
            CamposGrid200(5) = dtParticipantes.Rows(l).Item("CNPJ_SUC").ToString.Trim
            CamposGrid200(6) = dtParticipantes.Rows(l).Item("COD_CRED").ToString.Trim
            CamposGrid200(7) = dtParticipantes.Rows(l).Item("ORIG_CRED").ToString.Trim
            CamposGrid200(8) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("SD_CRED_DISP_EFD").ToString.Trim), "###,###,##0.00")
            CamposGrid200(9) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("ValorEfetivoUtilizado").ToString.Trim), "###,###,##0.00")
            CamposGrid200(10) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_EXT_APU").ToString.Trim), "###,###,##0.00")
            CamposGrid200(11) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_TOT_CRED_APU").ToString.Trim), "###,###,##0.00")
            CamposGrid200(12) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_DESC_PA_ANT").ToString.Trim), "###,###,##0.00")
            CamposGrid200(13) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_PER_PA_ANT").ToString.Trim), "###,###,##0.00")
            CamposGrid200(14) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_DCOMP_PA_ANT").ToString.Trim), "###,###,##0.00")
            CamposGrid200(15) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_APU").ToString.Trim), "###,###,##0.00")
            CamposGrid200(16) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_DESC_EFD").ToString.Trim), "###,###,##0.00")
            CamposGrid200(17) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_PER_EFD").ToString.Trim), "###,###,##0.00")
            CamposGrid200(18) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_DCOMP_EFD").ToString.Trim), "###,###,##0.00")
            CamposGrid200(19) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_TRANS").ToString.Trim), "###,###,##0.00")
            CamposGrid200(20) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("VL_CRED_OUT").ToString.Trim), "###,###,##0.00")
            CamposGrid200(21) = Format(Funcoes.MyVal(dtParticipantes.Rows(l).Item("SLD_CRED_FIM").ToString.Trim), "###,###,##0.00")


            dtgR1500.Rows.Add(CamposGrid200)

        Next

        FormataDataGridView(dtgR1500)

        ' Setting -1 first makes the move to index 0 a real change. SelectedIndexChanged then
        ' fires and reloads the figures even when the first code was already selected.
        cmbCodCredCOFINS.SelectedIndex = -1
        If cmbCodCredCOFINS.Items.Count > 0 Then
            cmbCodCredCOFINS.SelectedIndex = 0
        End If
        ' Setting PISJaFoiSalvo here lets the next validation of txtM100_Utilizar_Credito apply
        ' its amount.
        txtM100_Utilizar_Credito.ReadOnly = False
        PISJaFoiSalvo = True
    End Sub

    Private Sub btnSair1500_Click(sender As System.Object, e As System.EventArgs) Handles btnSair1500.Click
        ' The form is closed and then disposed, so no code may use it after this handler.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the credit available and the debit totals for the chosen COFINS code, then
    ''' recalculates the COFINS totals.
    ''' </summary>
    Private Sub cmbCodCredCOFINS_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbCodCredCOFINS.SelectedIndexChanged
        ' COFINS fields are reset first, so an empty selection or a code without data shows zeros
        ' instead of the previous code's figures.
        txt600VL_TOT_CONT_NC_PER.Text = "0,00"
        txt600VL_TOT_CRED_DESC.Text = "0,00"
        txt600VL_TOT_CRED_DESC_ANT.Text = "0,00"
        txt600VL_RET_NC.Text = "0,00"
        txt600VL_OUT_DED_NC.Text = "0,00"
        txt600VL_TOT_CONT_REC.Text = "0,00"

        txtM500_VL_CRED_DISP.Text = "0,00"
        txtM500_Disponivel_Utilizacao.Text = "0,00"
        txt_M500_Credito_Utilizado_Periodo.Text = "0,00"
        txtM500_Utilizar_Credito.Text = "0,00"

        COFINSJaFoiSalvo = True

        ' The reset above still happens when no code is selected; only the lookups are skipped.
        If cmbCodCredCOFINS.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim dt As DataTable = New DataTable
        Dim PisCofins As New PisCofins3(TSPED)
        Dim achou As Boolean
        Dim l As Integer
        ' Only the first three characters of the combo text are used as the credit code for the
        ' lookup.
        Dim OpcaoBuscaCodCred As String = Mid(cmbCodCredCOFINS.Text, 1, 3)

        ' The call writes the stored credit and the credit already used in the period straight
        ' into the two M500 text boxes.
        PisCofins.RecuperaCreditoDisponivel(CaixaEntradaMatriz, Ano, Mes, OpcaoBuscaCodCred, "C", txtM500_VL_CRED_DISP, txt_M500_Credito_Utilizado_Periodo)

        ' cbdeb is a new combo that is never placed on the form, so nothing it receives is
        ' displayed.
        Dim cbdeb As New ComboBox

        PisCofins.RecuperaApuracaoDebitos(CaixaEntradaMatriz, Ano, Mes, cbdeb)
        achou = False
        dt = PisCofins.DataSet.Tables(0)
        ' Rows tagged M200 refresh the PIS totals and rows tagged M600 refresh the COFINS totals.
        ' Other origins are ignored, and if an origin repeats, the last row's values stay.
        For l = 0 To dt.Rows.Count - 1
            achou = True
            'Tratamento para M100 (PIS)
            If dt.Rows(l)("Origem").ToString.Trim = "M200" Then
                txt200VL_TOT_CONT_NC_PER.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_TOT_CONT_NC_PER").ToString), "###,###,##0.00")
                txt200VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_TOT_CRED_DESC").ToString.Trim), "###,###,##0.00")
                txt200VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_TOT_CRED_DESC_ANT").ToString.Trim), "###,###,##0.00")
                txt200VL_RET_NC.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_RET_NC").ToString.Trim), "###,###,##0.00")
                txt200VL_OUT_DED_NC.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_OUT_DED_NC").ToString.Trim), "###,###,##0.00")
                txt200VL_TOT_CONT_REC.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_TOT_CONT_REC").ToString.Trim), "###,###,##0.00")
            ElseIf dt.Rows(l)("Origem").ToString.Trim = "M600" Then
                'Tratamento para M500 (COFINS)
                txt600VL_TOT_CONT_NC_PER.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_TOT_CONT_NC_PER").ToString.Trim), "###,###,##0.00")
                txt600VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_TOT_CRED_DESC").ToString.Trim), "###,###,##0.00")
                txt600VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_TOT_CRED_DESC_ANT").ToString.Trim), "###,###,##0.00")
                txt600VL_RET_NC.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_RET_NC").ToString.Trim), "###,###,##0.00")
                txt600VL_OUT_DED_NC.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_OUT_DED_NC").ToString.Trim), "###,###,##0.00")
                txt600VL_TOT_CONT_REC.Text = Format(Funcoes.MyVal(dt.Rows(l)("VL_TOT_CONT_REC").ToString.Trim), "###,###,##0.00")
            End If
        Next
        BtnM500_UtilizarCreditosAutomaticamente.Enabled = True
        ' Automatic use stays off when credit was already used in the period or nothing is
        ' payable. Comparing the text with 0.0 converts it to a number under Option Strict Off.
        If Funcoes.MyVal(txt_M500_Credito_Utilizado_Periodo.Text) > 0.0 Or txt600VL_TOT_CONT_REC.Text = 0.0 Then
            BtnM500_UtilizarCreditosAutomaticamente.Enabled = False
        End If
        ' Totals are recalculated after loading. The PIS combo is then pointed at the same code
        ' text so both taxes show the same credit type.
        CalculaTotaisCOFINS()
        cmbCodCredPIS.SelectedItem = cmbCodCredCOFINS.Text

    End Sub

    ''' <summary>
    ''' Recalculates the COFINS amount payable and the credit still available from the M600 fields
    ''' and the grid. A row counts only when its COD_CRED equals the full combo text, not just its
    ''' first three characters.
    ''' </summary>
    Private Sub CalculaTotaisCOFINS()
        Dim TotUtilConta As Decimal = 0.0
        Dim TotUtilizarCreditoEmCampoIndividual As Decimal = 0.0
        Dim TotDisponivelUtilizacao As Decimal = 0.0
        Dim l As Integer
        TotDisponivelUtilizacao = Funcoes.MyVal(txtM500_VL_CRED_DISP.Text)
        For l = 0 To dtgR1500.Rows.Count - 1
            If cmbCodCredCOFINS.Text = dtgR1500.Rows(l).Cells("COD_CRED").Value.ToString Then
                TotDisponivelUtilizacao += CDbl(dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value.ToString())
                TotUtilConta += CDbl(dtgR1500.Rows(l).Cells("SD_CRED_DISP_EFD").Value.ToString())
                TotUtilizarCreditoEmCampoIndividual += CDbl(dtgR1500.Rows(l).Cells("ValorEfetivoUtilizado").Value.ToString())
            End If
        Next
        ' Payable = contribution − current credit − earlier credit − withholdings − other
        ' deductions; for example 900 − 100 − 250 − 50 − 0 gives 500.
        txt600VL_TOT_CONT_REC.Text = Format(Funcoes.MyVal(txt600VL_TOT_CONT_NC_PER.Text) - Funcoes.MyVal(txt600VL_TOT_CRED_DESC.Text) - Funcoes.MyVal(txt600VL_TOT_CRED_DESC_ANT.Text) - Funcoes.MyVal(txt600VL_RET_NC.Text) - Funcoes.MyVal(txt600VL_OUT_DED_NC.Text), "###,###,##0.00")
        ' Example: credit 200 plus balances 100 and 80 gives 380 available. Subtracting 180 used
        ' by rows, 0 already used in the period and 50 typed leaves 150.
        txtM500_Disponivel_Utilizacao.Text = Format(CDbl(TotDisponivelUtilizacao - TotUtilizarCreditoEmCampoIndividual) - Funcoes.MyVal(txt_M500_Credito_Utilizado_Periodo.Text) - Funcoes.MyVal(txtM500_Utilizar_Credito.Text), "###,###,##0.00")
    End Sub

End Class
