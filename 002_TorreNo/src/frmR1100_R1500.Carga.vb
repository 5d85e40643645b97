' Prepares a form for credit-balance records of two contributions, each with its own credit-code
' combo box, refresh button, save button and grid. On load, both combo boxes are filled from
' CaixaEntradaMatriz, Ano and Mes, and both save buttons are disabled. When Origem is "V", the
' refresh and automatic credit-use buttons are also disabled, and then both refresh handlers run.
' FormataDataGridView hides key columns, sets Portuguese headers and leaves ValorEfetivoUtilizado
' as the only editable column.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports TORROREXFuncoes

Partial Public Class frmR1100_R1500
    Inherits System.Windows.Forms.Form

    Private Sub frmM100_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '2013.04.01 - inserir combobox com códigos de tipo de crédito
        Dim rr As New PisCofins3(TSPED)
        ' The same call fills each combo box, one per contribution, for the same matrix, year and
        ' month.
        rr.RecuperaCOD_CRED(CaixaEntradaMatriz, Ano, Mes, cmbCodCredPIS)
        rr.RecuperaCOD_CRED(CaixaEntradaMatriz, Ano, Mes, cmbCodCredCOFINS)

        ' Both save buttons start disabled, and nothing in this handler enables them again.
        btnSalvar1100.Enabled = False
        btnSalvar1500.Enabled = False

        ' For origin "V" these buttons are disabled before the refreshes run, so the user cannot
        ' reload the data or apply credits automatically.
        If Origem = "V" Then
            btnRefresh1100.Enabled = False
            btnRefresh1500.Enabled = False
            BtnM100_UtilizarCreditosAutomaticamente.Enabled = False
            BtnM500_UtilizarCreditosAutomaticamente.Enabled = False
            btnUtilizarCreditosUltraAutomatico.Enabled = False '2013.12.30
        End If
        ' The click handlers are called directly with the load event's arguments to fill both
        ' sides when the form opens.
        btnRefresh1100_Click(sender, e)
        btnRefresh1500_Click(sender, e)

        ' This runs after both refreshes, so these controls end up hidden for every origin,
        ' including the automatic-use buttons.
        Label10.Visible = False
        txt_M100_Credito_Utilizado_Periodo.Visible = False
        Label9.Visible = False
        txt_M500_Credito_Utilizado_Periodo.Visible = False
        BtnM100_UtilizarCreditosAutomaticamente.Visible = False
        BtnM500_UtilizarCreditosAutomaticamente.Visible = False
    End Sub
    ''' <summary>
    ''' Each column name below must exist in the grid, because looking up a missing name returns
    ''' Nothing and the next member access throws.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            .Columns("Ano").Visible = False
            .Columns("Mes").Visible = False
            .Columns("CaixaEntrada").Visible = False
            .Columns("CaixaEntradaMatriz").Visible = False
            ' ORIG_CRED stays visible, but CNPJ_SUC gets a header while staying hidden.
            .Columns("ORIG_CRED").Visible = True
            .Columns("CNPJ_SUC").Visible = False
            .Columns("PER_APU_CRED").HeaderText = "Período de Apuração do Crédito"
            .Columns("ORIG_CRED").HeaderText = "Origem Crédito"
            .Columns("CNPJ_SUC").HeaderText = "CNPJ"
            .Columns("COD_CRED").HeaderText = "Código do Tipo do Crédito"
            .Columns("ValorEfetivoUtilizado").HeaderText = "Valor Utilizado"
            .Columns("SD_CRED_DISP_EFD").HeaderText = "Saldo do Crédito Disponível para Utilização"
            .Columns("VL_CRED_EXT_APU").HeaderText = "Valor de Crédito Extemporâneo Apurado"
            .Columns("VL_TOT_CRED_APU").HeaderText = "Valor Total do Crédito Apurado"
            .Columns("VL_CRED_DESC_PA_ANT").HeaderText = "Valor do Crédito descontado em Período(s) Anterior(es)"
            .Columns("VL_CRED_PER_PA_ANT").HeaderText = "Valor do Crédito utilizado mediante Pedido de Ressarcimento em Período(s) Anterior(es)"
            .Columns("VL_CRED_DCOMP_PA_ANT").HeaderText = "Valor do Crédito utilizado mediante Declaração de Compensação Intermediária em Período(s) Anterior(es)."
            .Columns("VL_CRED_APU").HeaderText = "Valor Total do Crédito Apurado"
            .Columns("VL_CRED_DESC_EFD").HeaderText = "Valor do Crédito descontado neste período de escrituração"
            .Columns("VL_CRED_PER_EFD").HeaderText = "Valor do Crédito objeto de Pedido de Ressarcimento (PER) neste período de escrituração"
            .Columns("VL_CRED_DCOMP_EFD").HeaderText = "Valor do Crédito utilizado mediante Declaração de Compensação Intermediária Neste período"
            .Columns("VL_CRED_TRANS").HeaderText = "Valor do crédito transferido em evento de cisão,fusão ou incorporação"
            .Columns("VL_CRED_OUT").HeaderText = "Valor do crédito utilizado por outras formas"
            .Columns("SLD_CRED_FIM").HeaderText = "Saldo de Créditos a utilizar em período de apuração futuro"

        End With
        ' Every column is right-aligned and read-only, except ValorEfetivoUtilizado, which is the
        ' only value the user types.
        For t As Integer = 0 To dgv.ColumnCount - 1
            dgv.Columns(t).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            dgv.Columns(t).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '2013.02.15
            dgv.Columns(t).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight '2013.02.15
            If dgv.Columns(t).Name = "ValorEfetivoUtilizado" Then
                dgv.Columns(t).ReadOnly = False
            Else
                dgv.Columns(t).ReadOnly = True
            End If
        Next
        ' Null cells are shown blank instead of as an empty placeholder.
        dgv.DefaultCellStyle.NullValue = "" '2013.01.08
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False

        'Outra alternativa: Apply the format to the DataGridView column.
        Dim c As New DataGridViewCellStyle
        ' Assigning a new style replaces the column's default style, so the MiddleRight alignment
        ' set in the loop is dropped for this column.
        c.BackColor = Color.LightGreen
        dgv.Columns("ValorEfetivoUtilizado").DefaultCellStyle = c

        ' Selection is limited to one cell at a time.
        dgv.MultiSelect = False
        dgv.SelectionMode = DataGridViewSelectionMode.CellSelect
        dgv.RowHeadersVisible = False
    End Sub
End Class
