' Runs the PIS part of this form: it fills the dtgR1100 grid with credit balances from earlier
' periods, shows the M100 credit and M200 debit figures for the chosen credit code, lets the user
' type how much of each credit to use, and saves the month's result. Control flows from
' btnRefresh1100_Click, which builds the grid and selects the first credit code, into
' cmbCodCredPIS_SelectedIndexChanged, which loads credit and debit totals and then calls
' CalculaTotaisPIS. Every grid edit and every change to the period credit field ends in
' CalculaTotaisPIS again, so the derived text boxes always follow the latest inputs. All lookups
' and the save share the form-level Ano, Mes, CaixaEntradaMatriz and TSPED values, and a save
' finishes by re-running the refresh.
Imports TORROREXFuncoes

Partial Public Class frmR1100_R1500
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------
    Private Sub btnRefresh1100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh1100.Click
        PISJaFoiSalvo = True

        ' Clearing the columns also drops every row, so each refresh, including the one after a
        ' save, rebuilds the grid from nothing.
        dtgR1100.Columns.Clear()
        dtgR1100.Columns.Add("Ano", "Ano")
        dtgR1100.Columns("Ano").Width = 10

        dtgR1100.Columns.Add("Mes", "Mes")
        dtgR1100.Columns("Mes").Width = 5

        dtgR1100.Columns.Add("CaixaEntrada", "CaixaEntrada")
        dtgR1100.Columns("CaixaEntrada").Width = 20

        dtgR1100.Columns.Add("CaixaEntradaMatriz", "CaixaEntradaMatriz")
        dtgR1100.Columns("CaixaEntradaMatriz").Width = 15

        dtgR1100.Columns.Add("PER_APU_CRED", "PER_APU_CRED")
        dtgR1100.Columns("PER_APU_CRED").Width = 20

        dtgR1100.Columns.Add("CNPJ_SUC", "CNPJ_SUC")
        dtgR1100.Columns("CNPJ_SUC").Width = 15

        dtgR1100.Columns.Add("COD_CRED", "COD_CRED")
        dtgR1100.Columns("COD_CRED").Width = 200

        dtgR1100.Columns.Add("ORIG_CRED", "ORIG_CRED")
        dtgR1100.Columns("ORIG_CRED").Width = 10

        dtgR1100.Columns.Add("SD_CRED_DISP_EFD", "SD_CRED_DISP_EFD")
        dtgR1100.Columns("SD_CRED_DISP_EFD").Width = 75

        dtgR1100.Columns.Add("ValorEfetivoUtilizado", "ValorEfetivoUtilizado")
        dtgR1100.Columns("ValorEfetivoUtilizado").Width = 75

        dtgR1100.Columns.Add("VL_CRED_EXT_APU", "VL_CRED_EXT_APU")
        dtgR1100.Columns("VL_CRED_EXT_APU").Width = 75

        dtgR1100.Columns.Add("VL_TOT_CRED_APU", "VL_TOT_CRED_APU")
        dtgR1100.Columns("VL_TOT_CRED_APU").Width = 75

        dtgR1100.Columns.Add("VL_CRED_DESC_PA_ANT", "VL_CRED_DESC_PA_ANT")
        dtgR1100.Columns("VL_CRED_DESC_PA_ANT").Width = 75

        dtgR1100.Columns.Add("VL_CRED_PER_PA_ANT", "VL_CRED_PER_PA_ANT")
        dtgR1100.Columns("VL_CRED_PER_PA_ANT").Width = 75

        dtgR1100.Columns.Add("VL_CRED_DCOMP_PA_ANT", "VL_CRED_DCOMP_PA_ANT")
        dtgR1100.Columns("VL_CRED_DCOMP_PA_ANT").Width = 75

        dtgR1100.Columns.Add("VL_CRED_APU", "VL_CRED_APU")
        dtgR1100.Columns("VL_CRED_APU").Width = 75

        dtgR1100.Columns.Add("VL_CRED_DESC_EFD", "VL_CRED_DESC_EFD")
        dtgR1100.Columns("VL_CRED_DESC_EFD").Width = 75

        dtgR1100.Columns.Add("VL_CRED_PER_EFD", "VL_CRED_PER_EFD")
        dtgR1100.Columns("VL_CRED_PER_EFD").Width = 75

        dtgR1100.Columns.Add("VL_CRED_DCOMP_EFD", "VL_CRED_DCOMP_EFD")
        dtgR1100.Columns("VL_CRED_DCOMP_EFD").Width = 75

        dtgR1100.Columns.Add("VL_CRED_TRANS", "VL_CRED_TRANS")
        dtgR1100.Columns("VL_CRED_TRANS").Width = 75

        dtgR1100.Columns.Add("VL_CRED_OUT", "VL_CRED_OUT")
        dtgR1100.Columns("VL_CRED_OUT").Width = 75

        dtgR1100.Columns.Add("SLD_CRED_FIM", "SLD_CRED_FIM")
        dtgR1100.Columns("SLD_CRED_FIM").Width = 75

        ' The grid is loaded for the form's current year, month and head-office key.
        Dim R1100_R1500 As New R1100_R1500(Ano, Mes, CaixaEntradaMatriz)
        Dim DataSet As New DataSet
        Dim DataTable As New DataTable
        Dim I As Integer

        ' PopulaGridR1100 fills DataSet. Only its first table is read below, and its column names
        ' must match the names used in the loop.
        R1100_R1500.PopulaGridR1100(dtgR1100, DataSet)

        ' An upper bound of 21 gives 22 slots, one for each column added above, in the same order.
        Dim Colunas(21) As String

        DataTable = DataSet.Tables(0)
        For I = 0 To DataTable.Rows.Count - 1
            ' Rows.Add fills cells by position, so each index here must match the order in which
            ' the columns were added.
            Colunas(0) = DataTable.Rows(I)("Ano").ToString.Trim
            Colunas(1) = DataTable.Rows(I)("Mes").ToString.Trim
            Colunas(2) = DataTable.Rows(I)("CaixaEntrada").ToString.Trim
            Colunas(3) = DataTable.Rows(I)("CaixaEntradaMatriz").ToString.Trim
            Colunas(4) = DataTable.Rows(I)("PER_APU_CRED").ToString.Trim
            Colunas(5) = DataTable.Rows(I)("CNPJ_SUC").ToString.Trim
            Colunas(6) = DataTable.Rows(I)("COD_CRED").ToString.Trim
            Colunas(7) = DataTable.Rows(I)("ORIG_CRED").ToString.Trim
            ' From here on the values are amounts. Each one goes through Funcoes.MyVal and is
            ' shown with two decimals and group separators in the current culture, e.g. 1234.5 is
            ' shown as 1,234.50 or 1.234,50.
            Colunas(8) = Format(Funcoes.MyVal(DataTable.Rows(I)("SD_CRED_DISP_EFD").ToString.Trim), "###,###,##0.00")
            Colunas(9) = Format(Funcoes.MyVal(DataTable.Rows(I)("ValorEfetivoUtilizado").ToString.Trim), "###,###,##0.00")
            Colunas(10) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_EXT_APU").ToString.Trim), "###,###,##0.00")
            Colunas(11) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_TOT_CRED_APU").ToString.Trim), "###,###,##0.00")
            Colunas(12) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_DESC_PA_ANT").ToString.Trim), "###,###,##0.00")
            Colunas(13) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_PER_PA_ANT").ToString.Trim), "###,###,##0.00")
            Colunas(14) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_DCOMP_PA_ANT").ToString.Trim), "###,###,##0.00")
            Colunas(15) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_APU").ToString.Trim), "###,###,##0.00")
            Colunas(16) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_DESC_EFD").ToString.Trim), "###,###,##0.00")
            Colunas(17) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_PER_EFD").ToString.Trim), "###,###,##0.00")
            Colunas(18) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_DCOMP_EFD").ToString.Trim), "###,###,##0.00")
            Colunas(19) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_TRANS").ToString.Trim), "###,###,##0.00")
            Colunas(20) = Format(Funcoes.MyVal(DataTable.Rows(I)("VL_CRED_OUT").ToString.Trim), "###,###,##0.00")
            Colunas(21) = Format(Funcoes.MyVal(DataTable.Rows(I)("SLD_CRED_FIM").ToString.Trim), "###,###,##0.00")
            Me.dtgR1100.Rows.Add(Colunas)
        Next
        FormataDataGridView(dtgR1100)

        ' Moving to -1 first makes the move to 0 raise SelectedIndexChanged even when item 0 was
        ' already selected, so the M100/M200 panels always reload after a refresh.
        cmbCodCredPIS.SelectedIndex = -1
        If cmbCodCredPIS.Items.Count > 0 Then
            cmbCodCredPIS.SelectedIndex = 0
        End If

        ' Credit to use in the period can be typed only after a refresh has loaded data.
        txtM100_Utilizar_Credito.ReadOnly = False

        ' This runs after the selection-change handler above, which also sets the flag, so the
        ' form ends the refresh in the saved state.
        PISJaFoiSalvo = True

    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub btnSair1100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair1100.Click, btnSair1500.Click
        ' Handles both the R1100 and the R1500 exit buttons.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads the M100 credit and M200/M600 debit panels for the chosen credit code and then
    ''' recomputes the totals. It runs on every selection change, including the -1 step a refresh
    ''' forces.
    ''' </summary>
    Private Sub cmbCodCredPIS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCodCredPIS.SelectedIndexChanged

        ' The M200 and M100 fields are zeroed first, so a code with no stored data shows zeros
        ' instead of the previous code's values. The M600 fields are not reset here.
        txt200VL_TOT_CONT_NC_PER.Text = "0,00"
        txt200VL_TOT_CRED_DESC.Text = "0,00"
        txt200VL_TOT_CRED_DESC_ANT.Text = "0,00"
        txt200VL_RET_NC.Text = "0,00"
        txt200VL_OUT_DED_NC.Text = "0,00"
        txt200VL_TOT_CONT_REC.Text = "0,00"

        txtM100_VL_CRED_DISP.Text = "0,00"
        txtM100_Disponivel_Utilizacao.Text = "0,00"
        txt_M100_Credito_Utilizado_Periodo.Text = "0,00"
        txtM100_Utilizar_Credito.Text = "0,00"

        PISJaFoiSalvo = True

        ' With no code selected (for example after SelectedIndex = -1) the panels stay at zero and
        ' nothing is fetched.
        If cmbCodCredPIS.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim DT As New DataTable
        Dim PisCofins3 As New PisCofins3(TSPED)

        ' Only the first three characters of the combo text are passed as the credit code. "P"
        ' selects the PIS side. The two text boxes are passed in to receive the available credit
        ' and the credit already used in the period.
        PisCofins3.RecuperaCreditoDisponivel(CaixaEntradaMatriz, Ano, Mes, Mid(cmbCodCredPIS.Text, 1, 3), "P", txtM100_VL_CRED_DISP, txt_M100_Credito_Utilizado_Periodo)

        Dim cmbPis_M200_VL_TOT_CONT_NC_PER As New ComboBox
        ' The new combo box is only a receiver for the call. The debit rows are read from
        ' PisCofins3.DataSet afterwards.
        PisCofins3.RecuperaApuracaoDebitos(CaixaEntradaMatriz, Ano, Mes, cmbPis_M200_VL_TOT_CONT_NC_PER)

        '   Se é um Débito Consistente Não Posso Alterar ´Para uma Pasta Vazia
        Dim dadoAlterado As Boolean = False

        '   Popula a Pasta M200 do PIS
        DT = PisCofins3.DataSet.Tables(0)
        For I As Integer = 0 To DT.Rows.Count - 1
            dadoAlterado = True
            ' Each row's Origem picks the panel it fills: M200 rows go to the PIS fields and M600
            ' rows to the txt600 fields. With several rows of the same origin, the last one wins.
            If DT.Rows(I)("Origem").ToString.Trim = "M200" Then
                txt200VL_TOT_CONT_NC_PER.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CONT_NC_PER").ToString), "###,###,##0.00")
                txt200VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CRED_DESC").ToString.Trim), "###,###,##0.00")
                txt200VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CRED_DESC_ANT").ToString.Trim), "###,###,##0.00")
                txt200VL_RET_NC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_RET_NC").ToString.Trim), "###,###,##0.00")
                txt200VL_OUT_DED_NC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_OUT_DED_NC").ToString.Trim), "###,###,##0.00")
                txt200VL_TOT_CONT_REC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CONT_REC").ToString.Trim), "###,###,##0.00")
            ElseIf DT.Rows(I)("Origem").ToString.Trim = "M600" Then
                ' Apart from one unbroken value, the same MyVal and format conversion used for
                ' M200 is applied to the M600 values.
                txt600VL_TOT_CONT_NC_PER.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CONT_NC_PER").ToString.Trim), "###,###,##0.00")
                txt600VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CRED_DESC").ToString.Trim), "###,###,##0.00")
                txt600VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CRED_DESC_ANT").ToString.Trim), "###,###,##0.00")
                txt600VL_RET_NC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_RET_NC").ToString.Trim), "###,###,##0.00")
                txt600VL_OUT_DED_NC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_OUT_DED_NC").ToString.Trim), "###,###,##0.00")
                txt600VL_TOT_CONT_REC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CONT_REC").ToString.Trim), "###,###,##0.00")
            End If
        Next

        BtnM100_UtilizarCreditosAutomaticamente.Enabled = True

        ' This test runs before CalculaTotaisPIS recomputes txt200VL_TOT_CONT_REC, so it sees the
        ' stored M200 value (or the "0,00" reset). The automatic-use button stays enabled only
        ' when no credit has been used in the period and there is something left to pay.
        If Funcoes.MyVal(txt_M100_Credito_Utilizado_Periodo.Text) > 0 Or txt200VL_TOT_CONT_REC.Text = 0 Then
            BtnM100_UtilizarCreditosAutomaticamente.Enabled = False
        End If

        ' The totals are recomputed only after both panels are filled, because CalculaTotaisPIS
        ' reads them.
        CalculaTotaisPIS()

        ' Keeps the COFINS combo on the same credit code. This has an effect only if that text is
        ' one of its items.
        cmbCodCredCOFINS.SelectedItem = cmbCodCredPIS.Text

    End Sub
    '--------------------------------------------------------------------------------------------------------------
    Private Sub CalculaTotaisPIS()

        Dim SLD_CRED_PIS As Decimal = 0
        Dim SLD_CRED_PIS_DISP_UTIL As Decimal = 0
        Dim ValorEfetivoUtilizado As Decimal = 0

        Dim I As Integer

        ' Available credit starts from the M100 value and adds the SD_CRED_DISP_EFD of every grid
        ' row whose COD_CRED equals the full combo text. The same rows' ValorEfetivoUtilizado
        ' values are then subtracted. Cell strings are converted to Decimal implicitly.
        SLD_CRED_PIS_DISP_UTIL = Funcoes.MyVal(txtM100_VL_CRED_DISP.Text)
        For I = 0 To dtgR1100.Rows.Count - 1
            If cmbCodCredPIS.Text = dtgR1100.Rows(I).Cells("COD_CRED").Value.ToString Then
                SLD_CRED_PIS_DISP_UTIL = SLD_CRED_PIS_DISP_UTIL + dtgR1100.Rows(I).Cells("SD_CRED_DISP_EFD").Value.ToString
                SLD_CRED_PIS = SLD_CRED_PIS + dtgR1100.Rows(I).Cells("SD_CRED_DISP_EFD").Value.ToString
                ValorEfetivoUtilizado = ValorEfetivoUtilizado + dtgR1100.Rows(I).Cells("ValorEfetivoUtilizado").Value.ToString
            End If
        Next

        ' Contribution to pay equals the period contribution minus the credits deducted, the
        ' earlier credits deducted, the withholdings and the other deductions, e.g. 1000 - 200 -
        ' 100 - 50 - 0 = 650.
        txt200VL_TOT_CONT_REC.Text = Format(Funcoes.MyVal(txt200VL_TOT_CONT_NC_PER.Text) -
                                    Funcoes.MyVal(txt200VL_TOT_CRED_DESC.Text) -
                                    Funcoes.MyVal(txt200VL_TOT_CRED_DESC_ANT.Text) -
                                    Funcoes.MyVal(txt200VL_RET_NC.Text) -
                                    Funcoes.MyVal(txt200VL_OUT_DED_NC.Text), "###,###,##0.00")


        ' Credit still available equals M100 available plus grid balances, minus grid usage, minus
        ' credit used in the period, minus credit to use, e.g. 300 + 500 - 200 - 100 - 0 = 500.
        txtM100_Disponivel_Utilizacao.Text = Format(SLD_CRED_PIS_DISP_UTIL - ValorEfetivoUtilizado - Funcoes.MyVal(txt_M100_Credito_Utilizado_Periodo.Text) - Funcoes.MyVal(txtM100_Utilizar_Credito.Text), "###,###,##0.00")

    End Sub

    ''' <summary>
    ''' Checks a typed usage amount against the selected code and both available limits before the
    ''' grid commits it, then recomputes the totals.
    ''' </summary>
    Private Sub dtgR1100_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dtgR1100.CellValidating

        ' Validation also fires when the focus only moves between cells. Only a real edit is
        ' checked.
        If Not dtgR1100.IsCurrentCellInEditMode Then
            Exit Sub
        End If

        If cmbCodCredPIS.Text.Trim.Length = 0 Then
            MsgBox("Nenhum Código do tipo de Crédito selecionado para utilização dos Créditos!", vbCritical, "MENSAGEM")
            e.Cancel = True
        Else

            Dim HeaderText As String = dtgR1100.Columns(e.ColumnIndex).Name

            ' Only the usage column is checked. The name comparison ignores case.
            If HeaderText.ToUpper = "ValorEfetivoUtilizado".ToUpper Then
                Dim _ref As String = e.FormattedValue.ToString.Trim

                ' A positive amount can be used only on rows whose COD_CRED matches the code
                ' chosen in M100. Zero is allowed on any row, so a usage can be cleared.
                If Funcoes.MyVal(_ref) > 0 And cmbCodCredPIS.Text <> dtgR1100.Rows(e.RowIndex).Cells("COD_CRED").Value Then
                    MsgBox("Código do Tipo de Crédito selecionado no M100 diferente do Código do Tipo de Crédito!", vbCritical, "MENSAGEM")
                    e.Cancel = True
                Else

                    ' The cell still holds its old value during validation, and that value is
                    ' already subtracted from the available total, so it is added back. Example:
                    ' available 500 and old value 200 allow up to 700.
                    If Funcoes.MyVal(_ref) > Funcoes.MyVal(txtM100_Disponivel_Utilizacao.Text) + Funcoes.MyVal(dtgR1100.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                        MsgBox("Valor digitado de utilização do Crédito Não pode ser maior do que o Disponível para Utilização do respectivo Código de Crédito!", vbCritical, "MENSAGEM")
                        e.Cancel = True
                    Else

                        ' An amount also cannot exceed the row's own balance from earlier periods.
                        If Funcoes.MyVal(_ref) > Funcoes.MyVal(dtgR1100.Rows(e.RowIndex).Cells("SD_CRED_DISP_EFD").Value) Then
                            MsgBox("Valor digitado de utilização do Crédito Não pode ser maior do que o Disponível para Utilização de Períodos Anteriores!", vbCritical, "MENSAGEM")
                            e.Cancel = True
                        Else
                            ' The accepted amount is stored as a number, so the implicit
                            ' conversions in CalculaTotaisPIS and ConsistenciasPIS get a numeric
                            ' value.
                            dtgR1100.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Funcoes.MyVal(_ref)
                        End If

                    End If

                End If

            End If

        End If

        ' A row error text is shown and cleared only when the edit was rejected. With no error
        ' text, RefreshEdit redraws the editor from the value stored above.
        If dtgR1100.Rows(e.RowIndex).ErrorText.Trim.Length > 0 Then
            If e.Cancel = True Then
                MsgBox(dtgR1100.Rows(e.RowIndex).ErrorText, MsgBoxStyle.Information, "MENSAGEM")
                dtgR1100.Rows(e.RowIndex).ErrorText = String.Empty
            End If
        Else
            dtgR1100.RefreshEdit()
        End If

        ' Runs on every validation, accepted or not, so the available field tracks the grid.
        CalculaTotaisPIS()
    End Sub
    '-------------------------------------------------------------------------------------
    Private Function ConsistenciasPIS() As Boolean
        ' Starts as True, so the function passes unless the check below fails.
        ConsistenciasPIS = True

        Dim DebitosPISconsistente As Decimal = 0
        Dim CreditosUtilizados As Decimal = 0

        ' The period contribution is the ceiling for all credit used. The text is converted to
        ' Decimal implicitly.
        DebitosPISconsistente = txt200VL_TOT_CONT_NC_PER.Text

        Dim I As Integer

        ' Unlike CalculaTotaisPIS, this sums usage on all rows, whatever their credit code.
        For I = 0 To dtgR1100.Rows.Count - 1
            CreditosUtilizados = CreditosUtilizados + dtgR1100.Rows(I).Cells("ValorEfetivoUtilizado").Value.ToString
        Next
        ' Credit used in the period counts against the same ceiling, e.g. 700 from the grid plus
        ' 400 in the period is 1100, which fails against 1000.
        CreditosUtilizados = CreditosUtilizados + Funcoes.MyVal(txt_M100_Credito_Utilizado_Periodo.Text)

        ' In silent mode the failure is reported only through the False return.
        If Funcoes.MyVal(CreditosUtilizados) > Funcoes.MyVal(DebitosPISconsistente) Then
            If Not ModoSilencioso Then
                MsgBox("Total do Valor Utilizado Inválido, Valor De Crédito Maior que o Valor A Pagar do Periódo", vbCritical, "MENSAGEM")
            End If
            Return False
        End If

    End Function

    ''' <summary>
    ''' Clears the row's error text once editing ends, so CellValidating's error branch does not act
    ''' on an old message.
    ''' </summary>
    Private Sub dtgR1100_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgR1100.CellEndEdit
        dtgR1100.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------
    '                                       TERMINO DAS ROTIANAS DO PIS
    '-----------------------------------------------------------------------------------------------------------------------------
    Private Sub btnSalvar1100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar1100.Click

        ' The order of checks is credit total, then a pending edit, then a closed period. Each one
        ' stops the save on failure.
        If Not ConsistenciasPIS() Then
            Exit Sub
        End If

        If dtgR1100.IsCurrentCellInEditMode Then
            MsgBox("Ainda esta em Modo de Edição a Informaçao: " & dtgR1100.CurrentCell.Value, vbInformation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", vbInformation, "MENSAGEM")
            Exit Sub
        End If

        Dim txtTOT_CRED_DESC As New TextBox
        Dim txtVL_TOT_DED As New TextBox
        Dim txtVL_DEB_PER As New TextBox

        ' Contribution left after credits, e.g. 1000 - 200 - 100 = 700. "F2" keeps two decimals in
        ' the current culture.
        txtTOT_CRED_DESC.Text = CDec(Funcoes.MyVal(txt200VL_TOT_CONT_NC_PER.Text) - Funcoes.MyVal(txt200VL_TOT_CRED_DESC.Text) - Funcoes.MyVal(txt200VL_TOT_CRED_DESC_ANT.Text)).ToString("F2")

        ' Then withholdings and other deductions are taken off, e.g. 700 - 50 - 0 = 650.
        txtVL_TOT_DED.Text = CDec(Funcoes.MyVal(txtTOT_CRED_DESC.Text) - Funcoes.MyVal(txt200VL_RET_NC.Text) - Funcoes.MyVal(txt200VL_OUT_DED_NC.Text)).ToString("F2")

        ' The period debit is always sent as zero.
        txtVL_DEB_PER.Text = 0

        ' Any negative intermediate value or contribution to pay stops the save before the
        ' confirmation is asked.
        If Funcoes.MyVal(txtTOT_CRED_DESC.Text) < 0 Or Funcoes.MyVal(txtVL_TOT_DED.Text) < 0 Or Funcoes.MyVal(txtVL_DEB_PER.Text) < 0 Or Funcoes.MyVal(txt200VL_TOT_CONT_REC.Text) < 0 Then
            If Not ModoSilencioso Then
                MsgBox("Valores da Contribuição do PIS Não Pode Ser Negativa!", vbInformation, "MENSAGEM")
            End If
            Exit Sub
        End If

        ' Silent mode skips the confirmation and saves directly.
        If Not ModoSilencioso Then
            If MsgBox("Deseja Salvar esta Apuração ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim PisCofins3 As New PisCofins3(TSPED)
        ' Sends the grid together with the selected code and the M100/M200 text values. Success is
        ' reported only through the returned flag.
        Dim Salvou As Boolean = PisCofins3.SalvarApuracaoMesPIS(CaixaEntradaMatriz, Ano, Mes, dtgR1100,
                                                                cmbCodCredPIS.SelectedItem.ToString,
                                                                txtM100_Disponivel_Utilizacao.Text,
                                                                txtM100_VL_CRED_DISP.Text,
                                                                txtM100_Utilizar_Credito.Text,
                                                                txt200VL_TOT_CRED_DESC_ANT.Text,
                                                                txt200VL_TOT_CRED_DESC.Text,
                                                                txtTOT_CRED_DESC.Text, txtVL_TOT_DED.Text, txtVL_DEB_PER.Text,
                                                                txt200VL_TOT_CONT_REC.Text)

        If Not Salvou Then
            If Not ModoSilencioso Then
                MsgBox("Atualização Não Efetuada!", vbInformation, "MENSAGEM")
            End If
        Else
            If Not ModoSilencioso Then
                MsgBox("Apuração Salva Com Sucesso!", vbInformation, "MENSAGEM")
            End If
        End If

        ' Reloads the grid and panels from the stored data, whether or not the save succeeded.
        btnRefresh1100_Click(sender, e)

        ' The save button stays disabled after a save until something outside this file enables it
        ' again.
        btnSalvar1100.Enabled = False

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on LostFocus. It rebuilds the M200 deduction fields from the
    ''' stored values plus the credit now entered.
    ''' </summary>
    Private Sub txt_M100_Credito_Utilizado_Periodo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_M100_Credito_Utilizado_Periodo.LostFocus

        ' The first recalculation refreshes the available total before the deductions are rebuilt.
        If txt_M100_Credito_Utilizado_Periodo.Text.Trim.Length > 0 Then
            CalculaTotaisPIS()
        End If

        Dim CreditosUtilizados As Decimal = 0

        Dim I As Integer

        ' Only usage on rows with the selected code counts toward the earlier-period deduction.
        For I = 0 To dtgR1100.Rows.Count - 1
            If cmbCodCredPIS.Text = dtgR1100.Rows(I).Cells("COD_CRED").Value.ToString Then
                CreditosUtilizados = CreditosUtilizados + dtgR1100.Rows(I).Cells("ValorEfetivoUtilizado").Value
            End If
        Next

        Dim DT As New DataTable
        Dim PisCofins3 As New PisCofins3(TSPED)

        Dim cmbPis_M200_VL_TOT_CONT_NC_PER As New ComboBox
        ' The stored M200 values are fetched again each time, so leaving the field repeatedly does
        ' not stack deductions.
        PisCofins3.RecuperaApuracaoDebitos(CaixaEntradaMatriz, Ano, Mes, cmbPis_M200_VL_TOT_CONT_NC_PER)

        '   Se é um Débito Consistente Não Posso Alterar ´Para uma Pasta Vazia
        Dim dadoAlterado As Boolean = False

        Dim txtPIS_VL_TOT_CRED_DESC_ANT As New TextBox
        Dim txtPIS_VL_TOT_CRED_DESC As New TextBox

        '   Popula a Pasta M200 do PIS
        DT = PisCofins3.DataSet.Tables(0)
        ' The two values are read into temporary text boxes and only the M200 row is used. They
        ' stay empty when there is no such row.
        For I = 0 To DT.Rows.Count - 1
            If DT.Rows(I)("Origem").ToString.Trim = "M200" Then
                txtPIS_VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CRED_DESC_ANT").ToString.Trim), "###,###,##0.00")
                txtPIS_VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(DT.Rows(I)("VL_TOT_CRED_DESC").ToString.Trim), "###,###,##0.00")
            End If
        Next

        ' Earlier-period deductions equal the stored value plus grid usage, e.g. 100 + 200 = 300.
        txt200VL_TOT_CRED_DESC_ANT.Text = Format(Funcoes.MyVal(txtPIS_VL_TOT_CRED_DESC_ANT.Text) + CreditosUtilizados, "###,###,##0.00")
        ' Period deductions equal the stored value plus the credit used in the period, e.g. 50 +
        ' 80 = 130.
        txt200VL_TOT_CRED_DESC.Text = Format(Funcoes.MyVal(txtPIS_VL_TOT_CRED_DESC.Text) + Funcoes.MyVal(txt_M100_Credito_Utilizado_Periodo.Text), "###,###,##0.00")
        ' Rewrites the field in the two-decimal display format. This handler runs on LostFocus,
        ' not TextChanged, so rewriting the text does not run it again.
        txt_M100_Credito_Utilizado_Periodo.Text = Format(Funcoes.MyVal(txt_M100_Credito_Utilizado_Periodo.Text), "###,###,##0.00")
        ' Recomputes the contribution to pay and the available credit from the new deductions.
        CalculaTotaisPIS()

    End Sub

End Class
