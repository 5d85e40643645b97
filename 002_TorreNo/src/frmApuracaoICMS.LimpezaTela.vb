' Resets the ICMS apuração screen and handles its grids and the E210 state combo, calling
' ApuracaoICMS for CFOP detail, the E210 of one UF and the saving of the E116 and E250
' obligations. Each handler builds its own ApuracaoICMS from the form's connection strings and
' inbox, and passes the competence from dtpCompetencia as a two-digit month and four-digit year.
' Saving first checks that the grid's obligations add up to the amount to collect plus the special
' debits, and that the due date is not a holiday. A CellClick on the entries or exits grid records
' that grid in GridSelecionada, and btnVisualizarDetalheItens reads it.
Partial Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing the columns empties each grid; the ApuracaoICMS methods that fill these grids clear
    ''' them again before binding. The amount boxes go back to "0,00", and the UF combos lose their
    ''' items so that the next calculation without a UF can refill them.
    ''' </summary>
    Private Sub LimpaTela()
        Me.dtgEntrada.Columns.Clear()
        Me.dtgEntradaDetalhe.Columns.Clear()
        Me.dtgSaida.Columns.Clear()
        Me.dtgSaidaDetalhe.Columns.Clear()
        Me.dtgE116.Columns.Clear()
        Me.dtgE250.Columns.Clear()
        Me.dtgE316.Columns.Clear()
        Me.dtgIPIEntrada.Columns.Clear()
        Me.cmbUF.Items.Clear()
        Me.cmbUF.SelectedIndex = -1
        Me.cmbUF_DIFAL.Items.Clear()
        Me.cmbUF_DIFAL.SelectedIndex = -1
        Me.txtVL_TOT_DEBITOS.Text = "0,00"
        Me.txtVL_AJ_DEBITOS.Text = "0,00"
        Me.txtVL_ESTORNOS_CRED.Text = "0,00"
        Me.txtVL_TOT_AJ_DEBITOS.Text = "0,00"
        ' The debit, credit and overall total boxes are zeroed along with the fields they add up.
        Me.txtTD.Text = "0,00"
        Me.txtVL_TOT_CREDITOS.Text = "0,00"
        Me.txtVL_AJ_CREDITOS.Text = "0,00"
        Me.txtVL_ESTORNOS_DEB.Text = "0,00"
        Me.txtVL_TOT_AJ_CREDITOS.Text = "0,00"
        Me.txtSC.Text = "0,00"
        Me.txtVL_SLD_CREDOR_ANT.Text = "0,00"
        Me.txtTC.Text = "0,00"
        Me.txtVL_SLD_APURADO.Text = "0,00"
        Me.txtVL_TOT_DED.Text = "0,00"
        Me.txtVL_ICMS_RECOLHER.Text = "0,00"
        Me.txtVL_ICMS_RECOLHER.Text = "0,00"
        Me.txtTD.Text = "0,00"
        Me.txtSC.Text = "0,00"
        Me.txtTC.Text = "0,00"
        Me.txtVL_TOT_DEBITOS.Text = "0,00"
        Me.txtVL_AJ_DEBITOS.Text = "0,00"
        Me.txtVL_ESTORNOS_CRED.Text = "0,00"
        Me.txtVL_TOT_AJ_DEBITOS.Text = "0,00"
        Me.txtTD.Text = "0,00"
        Me.txtVL_TOT_CREDITOS.Text = "0,00"
        Me.txtVL_AJ_CREDITOS.Text = "0,00"
        Me.txtVL_ESTORNOS_DEB.Text = "0,00"
        Me.txtVL_TOT_AJ_CREDITOS.Text = "0,00"
        Me.txtSC.Text = "0,00"
        Me.txtVL_SLD_CREDOR_ANT.Text = "0,00"
        Me.txtTC.Text = "0,00"
        Me.txtVL_SLD_APURADO.Text = "0,00"
        Me.txtVL_TOT_DED.Text = "0,00"
        Me.txtVL_ICMS_RECOLHER.Text = "0,00"
        Me.txtVL_SLD_CREDOR_TRANSPORTAR.Text = "0,00"
        Me.txtTDST.Text = "0,00"
        Me.txtSCST.Text = "0,00"
        Me.txtTCST.Text = "0,00"
        Me.txtVL_SLD_CRED_ANT_ST.Text = "0,00"
        Me.txtVL_DEVOLV_ST.Text = "0,00"
        Me.txtVL_RESSARC_ST.Text = "0,00"
        Me.txtVL_OUT_CRED_ST.Text = "0,00"
        Me.txtVL_AJ_CREDITOS_ST.Text = "0,00"
        Me.txtVL_RETENCAO_ST.Text = "0,00"
        Me.txtVL_OUT_DEB_ST.Text = "0,00"
        Me.txtVL_AJ_DEBITOS_ST.Text = "0,00"
        Me.txtVL_SLD_DEV_ANT_ST.Text = "0,00"
        Me.txtVL_DEDUCOES_ST.Text = "0,00"
        Me.txtVL_ICMS_RECOL_ST.Text = "0,00"
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Text = "0,00"
        Me.txtDEB_ESP_ST.Text = "0,00"
        Me.txtVL_DEB_IPI.Text = "0,00"
        Me.txtVL_OD_IPI.Text = "0,00"
        Me.txtVL_CRED_IPI.Text = "0,00"
        Me.txtVL_OC_IPI.Text = "0,00"
        Me.txtVL_SD_ANT_IPI.Text = "0,00"
        Me.txtVL_SC_IPI.Text = "0,00"
        Me.txtVL_SD_IPI.Text = "0,00"
        Me.txtTDIPI.Text = "0,00"
        Me.txtSCIPI.Text = "0,00"
        Me.txtTCIPI.Text = "0,00"
        Me.cmbCOD_OR.SelectedIndex = -1
        Me.cmbCOD_OR_ST.SelectedIndex = -1
        Me.cmbCOD_OR_DIFAL.SelectedIndex = -1
        ' The typed obligation amounts go back to empty text, not "0,00".
        Me.txtValor.Text = ""
        Me.txtValorST.Text = ""
        Me.txtValor_DIFAL.Text = ""
        Me.txtVL_TOT_DEBITOS_DIFAL.Text = "0,00"
        Me.txtVL_OUT_DEB_DIFAL.Text = "0,00"
        Me.txtVL_TOT_DEB_FCP.Text = "0,00"
        Me.txtTD_DIFAL.Text = "0,00"
        Me.txtVL_TOT_CREDITOS_DIFAL.Text = "0,00"
        Me.txtVL_OUT_CRED_DIFAL.Text = "0,00"
        Me.txtVL_TOT_CRED_FCP.Text = "0,00"
        Me.txtSC_DIFAL.Text = "0,00"
        Me.txtVL_SLD_CRED_ANT_DIFAL.Text = "0,00"
        Me.txtTC_DIFAL.Text = "0,00"
        Me.txtVL_SLD_DEV_ANT_DIFAL.Text = "0,00"
        Me.txtVL_TOT_DED_DIFAL.Text = "0,00"
        Me.txtVL_RECOL_DIFAL.Text = "0,00"
        Me.txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL.Text = "0,00"
        Me.txtDEB_ESP_DIFAL.Text = "0,00"
        Me.txtVL_OUT_DEB_FCP.Text = "0,00"
        Me.txtVL_OUT_CRED_FCP.Text = "0,00"

        Me.grpRecolhimento.Enabled = True
        Me.grpRecolhimentoST.Enabled = True
        Me.grpRecolhimentoST.Enabled = True

        ' The save, add and clear buttons start disabled. For ST, cmbUF_SelectedIndexChanged
        ' enables them only after it has calculated a UF.
        Me.btnSalvar.Enabled = False
        Me.btnAdicionar.Enabled = False
        Me.btnLimpar.Enabled = False

        Me.btnSalvarST.Enabled = False
        Me.btnAdicionarST.Enabled = False
        Me.btnLimparST.Enabled = False
    End Sub

    ''' <summary>
    ''' Late-bound Name read. btnVisualizarDetalheItens uses this value to pick the grid whose
    ''' current row it opens.
    ''' </summary>
    Private Sub dtg_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgEntrada.CellClick, dtgSaida.CellClick
        GridSelecionada = sender.Name
    End Sub

    ''' <summary>
    ''' Double-clicking a CFOP on the entries or exits grid fills the matching detail grid with that
    ''' CFOP's totals by CST and rate. "E" keeps CFOPs that start with 1, 2 or 3, and "S" keeps
    ''' those that start with 5, 6 or 7.
    ''' </summary>
    Private Sub dtgDetalhes_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgEntrada.CellDoubleClick, dtgSaida.CellDoubleClick

        ' A negative RowIndex is a click on the column header, which has no CFOP cell to read.
        If e.RowIndex < 0 Then Exit Sub

        ' AcrescentaTotal puts the summing row last with "TOTAL" in the CFOP column. It is not a
        ' real CFOP, so it opens no detail.
        If sender.Rows(e.RowIndex).Cells("CFOP").Value.ToString.Trim = "TOTAL" Then
            Exit Sub
        Else
            Dim obj As New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            Dim CFOP As String


            CFOP = sender.Rows(e.RowIndex).Cells("CFOP").Value.ToString.Trim

            If sender.name = "dtgEntrada" Then
                obj.PopulaGridDetalhe(Me.dtgEntradaDetalhe, CFOP, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), "E")
                FormataDataGridView(Me.dtgEntradaDetalhe)
            ElseIf sender.name = "dtgSaida" Then
                obj.PopulaGridDetalhe(Me.dtgSaidaDetalhe, CFOP, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), "S")
                FormataDataGridView(Me.dtgSaidaDetalhe)
            End If

        End If

    End Sub

    ''' <summary>
    ''' This handler saves the E116. When the sender is btnSalvar, three checks must pass first: the
    ''' grid total, a non-holiday due date and the user's confirmation.
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        If sender.name = "btnSalvar" Then
            Dim TotalColuna As String = ""
            Dim dif As Boolean
            ' Adds up the Valor cell of every grid row. The numeric sum is kept in a string, and
            ' MyVal reads it back on the next pass.
            For item As Integer = 0 To Me.dtgE116.Rows.Count - 1
                TotalColuna = MyVal(TotalColuna) + MyVal(Me.dtgE116.Rows(item).Cells("Valor").Value.ToString.Trim)
            Next
            TotalColuna = Format(MyVal(TotalColuna), "###,###,##0.00")
            ' The grid total must equal the ICMS to collect plus the special debits, rounded to
            ' two decimals. Example: rows of 600,00 and 400,00 make 1000,00. That matches 950,00
            ' to collect plus 50,00 of DEB_ESP, so the save goes on; a total of 990,00 would stop
            ' it here.
            dif = MyVal(TotalColuna) <> CDbl(Format(MyVal(txtVL_ICMS_RECOLHER.Text) + MyVal(txtDEB_ESP.Text), "#0.00"))

            If dif Then
                MsgBox("Valor Total das Obrigações Não Bate Com a Somatória dos Valores a Recolher da Apuração, ou Não foram incluídas na Grid.", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            ' Only the date typed in txtDT_VCTO is checked against holidays. The dates saved come
            ' from each row's Vencimento cell.
            Dim fer As New Feriados(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
            fer.Data = txtDT_VCTO.Text
            If fer.VerificaFeriados Then
                MsgBox("Data do Vencimento informada é um Feriado! Por favor informar uma data valida.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            If MsgBox("Deseja Salvar as Obrigações?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        End If

        ' SalvarE116 deletes the competence's E116 and inserts the grid rows that have an
        ' obligation code, numbered from 1. It then shows its own success or error message.
        Dim obj As New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        obj.SalvarE116(Me.dtgE116, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"))

    End Sub

    ''' <summary>
    ''' Double-clicking a CFOP, CST and rate row of a detail grid opens the item viewer filtered by
    ''' those three values. The CST and Aliquota columns come from PopulaGridDetalhe.
    ''' </summary>
    Private Sub dtgDetalheItens_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgEntradaDetalhe.CellDoubleClick, dtgSaidaDetalhe.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub

        ' The detail grids also end with an AcrescentaTotal row, and that row has no single CST or
        ' rate to filter on.
        If sender.Rows(e.RowIndex).Cells("CFOP").Value.ToString.Trim = "TOTAL" Then
            Exit Sub
        Else
            Dim frm As New TORROREXFuncoes.frmGadgetGIAItem
            frm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
            frm.TelaOrigem = "GIA"
            frm.CaixaEntrada = CaixaEntrada
            frm.ConnectionStringSPED = ConnectionStringSPED
            frm.Ano = Format(dtpCompetencia.Value.Year, "0000")
            frm.Mes = Format(dtpCompetencia.Value.Month, "00")
            frm.CFOP = sender.Rows(e.RowIndex).Cells("CFOP").Value.ToString.Trim
            frm.CST = sender.Rows(e.RowIndex).Cells("CST").Value.ToString.Trim
            frm.Aliquota = sender.Rows(e.RowIndex).Cells("Aliquota").Value.ToString.Trim
            frm.TSPED = TSPED
            frm.ShowDialog()

        End If
    End Sub


    ''' <summary>
    ''' Recalculates the tax-substitution figures for the selected state. A blank selection only
    ''' zeroes the fields and leaves the ST save, add and clear buttons disabled.
    ''' </summary>
    Private Sub cmbUF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUF.SelectedIndexChanged

        Dim obj As ApuracaoICMS

        ' Clearing first means that switching to another state never shows a mix of the old and
        ' new state's obligations, nor keeps the previous state's ST buttons enabled.
        Me.dtgE250.Columns.Clear()
        Me.btnSalvarST.Enabled = False
        Me.btnAdicionarST.Enabled = False
        Me.btnLimparST.Enabled = False
        Me.txtVL_SLD_CRED_ANT_ST.Text = "0,00"
        Me.txtVL_DEVOLV_ST.Text = "0,00"
        Me.txtVL_RESSARC_ST.Text = "0,00"
        Me.txtVL_OUT_CRED_ST.Text = "0,00"
        Me.txtVL_AJ_CREDITOS_ST.Text = "0,00"
        Me.txtVL_RETENCAO_ST.Text = "0,00"
        Me.txtVL_OUT_DEB_ST.Text = "0,00"
        Me.txtVL_AJ_DEBITOS_ST.Text = "0,00"
        Me.txtVL_SLD_DEV_ANT_ST.Text = "0,00"
        Me.txtVL_DEDUCOES_ST.Text = "0,00"
        Me.txtVL_ICMS_RECOL_ST.Text = "0,00"
        Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Text = "0,00"
        Me.txtDEB_ESP_ST.Text = "0,00"
        ' These totals are rebuilt from the fields just zeroed, so they show 0,00 until a UF is
        ' calculated.
        Me.txtTDST.Text = Format(MyVal(txtVL_RETENCAO_ST.Text) + MyVal(txtVL_OUT_DEB_ST.Text) + MyVal(txtVL_AJ_DEBITOS_ST.Text), "###,###,##0.00")
        Me.txtSCST.Text = Format(MyVal(txtVL_DEVOLV_ST.Text) + MyVal(txtVL_RESSARC_ST.Text) + MyVal(txtVL_OUT_CRED_ST.Text) + MyVal(txtVL_AJ_CREDITOS_ST.Text), "###,###,##0.00")
        Me.txtTCST.Text = Format(MyVal(txtSCST.Text) + MyVal(txtVL_SLD_CRED_ANT_ST.Text), "###,###,##0.00")

        ' The blank first item, which CalcularE210 adds when it refills the combo, means no UF.
        ' The fields then stay at zero.
        If cmbUF.Text.Trim.Length = 0 Then
            Exit Sub
        Else
            obj = New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            ' Because a UF is given, CalcularE210 calculates only that UF and leaves the combo's
            ' items alone. The form's UF is used only when no UF is given. Unless OperacaoProibida
            ' is set, the UF's E210 row is deleted and written again.
            obj.CalcularE210(Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF.Text, cmbUF, OperacaoProibida, UF)
            ' The object's fields hold two-decimal text from T. MyVal reads it, and the format
            ' adds thousand separators; for example, 1234,50 is shown as 1.234,50.
            Me.txtVL_SLD_CRED_ANT_ST.Text = Format(MyVal(obj.VL_SLD_CRED_ANT_ST), "###,###,##0.00")
            Me.txtVL_DEVOLV_ST.Text = Format(MyVal(obj.VL_DEVOLV_ST), "###,###,##0.00")
            Me.txtVL_RESSARC_ST.Text = Format(MyVal(obj.VL_RESSARC_ST), "###,###,##0.00")
            Me.txtVL_OUT_CRED_ST.Text = Format(MyVal(obj.VL_OUT_CRED_ST), "###,###,##0.00")
            Me.txtVL_AJ_CREDITOS_ST.Text = Format(MyVal(obj.VL_AJ_CREDITOS_ST), "###,###,##0.00")
            Me.txtVL_RETENCAO_ST.Text = Format(MyVal(obj.VL_RETENCAO_ST), "###,###,##0.00")
            Me.txtVL_OUT_DEB_ST.Text = Format(MyVal(obj.VL_OUT_DEB_ST), "###,###,##0.00")
            Me.txtVL_AJ_DEBITOS_ST.Text = Format(MyVal(obj.VL_AJ_DEBITOS_ST), "###,###,##0.00")
            Me.txtVL_SLD_DEV_ANT_ST.Text = Format(MyVal(obj.VL_SLD_DEV_ANT_ST), "###,###,##0.00")
            Me.txtVL_DEDUCOES_ST.Text = Format(MyVal(obj.VL_DEDUCOES_ST), "###,###,##0.00")
            Me.txtVL_ICMS_RECOL_ST.Text = Format(MyVal(obj.VL_ICMS_RECOL_ST), "###,###,##0.00")
            Me.txtVL_SLD_CRED_ST_TRANSPORTAR.Text = Format(MyVal(obj.VL_SLD_CRED_ST_TRANSPORTAR), "###,###,##0.00")
            Me.txtDEB_ESP_ST.Text = Format(MyVal(obj.DEB_ESP_ST), "###,###,##0.00")
            ' Total debits add fields 08, 09 and 10. The credit subtotal adds fields 04 to 07, and
            ' the total credits add the previous balance (03). Example: 100,00 returned, 20,00
            ' other credits and 30,00 adjustments give 150,00; with 50,00 carried in, the total is
            ' 200,00. These are the same debits and credits that ApurarE210 subtracts.
            Me.txtTDST.Text = Format(MyVal(txtVL_RETENCAO_ST.Text) + MyVal(txtVL_OUT_DEB_ST.Text) + MyVal(txtVL_AJ_DEBITOS_ST.Text), "###,###,##0.00")
            Me.txtSCST.Text = Format(MyVal(txtVL_DEVOLV_ST.Text) + MyVal(txtVL_RESSARC_ST.Text) + MyVal(txtVL_OUT_CRED_ST.Text) + MyVal(txtVL_AJ_CREDITOS_ST.Text), "###,###,##0.00")
            Me.txtTCST.Text = Format(MyVal(txtSCST.Text) + MyVal(txtVL_SLD_CRED_ANT_ST.Text), "###,###,##0.00")

            ' ST save, add and clear are enabled only when the calculation leaves OperacaoProibida
            ' False; otherwise they stay disabled from the clearing above.
            If OperacaoProibida = False Then
                Me.btnSalvarST.Enabled = True
                Me.btnAdicionarST.Enabled = True
                Me.btnLimparST.Enabled = True
            End If

            ' The UF's obligations are loaded after the calculation, so the grid and the amounts
            ' on screen belong to the same UF.
            obj.TrazObrigacoesE250(Me.dtgE250, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF.Text.Trim)
            FormataDataGridView(Me.dtgE250)
        End If
    End Sub

    ''' <summary>
    ''' The ST save uses the same total check as the E116 save, with the ST amount to collect plus
    ''' the ST special debits. Here the running total is formatted again on each row.
    ''' </summary>
    Private Sub btnSalvarST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarST.Click
        Dim TotalColuna As String = ""
        Dim dif As Boolean
        For item As Integer = 0 To Me.dtgE250.Rows.Count - 1
            TotalColuna = Format(MyVal(TotalColuna) + MyVal(Me.dtgE250.Rows(item).Cells("Valor").Value.ToString.Trim), "###,###,##0.00")
        Next
        dif = MyVal(TotalColuna) <> CDbl(Format(MyVal(txtVL_ICMS_RECOL_ST.Text) + MyVal(txtDEB_ESP_ST.Text), "#0.00"))
        If dif Then
            MsgBox("Valor Total das Obrigações Não Bate Com a Somatória dos Valores a Recolher da Apuração, ou Não foram incluídas na Grid.", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        ' The check for a selected UF comes after the total check. A blank UF would give
        ' SalvarE250 no state to replace.
        If cmbUF.Text.Trim.Length = 0 Then
            MsgBox("Selecione UF", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim fer As New Feriados(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR)
        ' The ST due date is read from the control's Value, not from text as in the E116 save.
        fer.Data = txtDT_VCTO_ST.Value

        If fer.VerificaFeriados Then
            MsgBox("Data informada é um Feriado! Por favor informar uma data valida.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Salvar as Obrigações?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim obj As New ApuracaoICMS(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' SalvarE250 replaces only the rows of this UF for the competence. The obligations of
        ' other states stay as they are.
        obj.SalvarE250(Me.dtgE250, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"), cmbUF.Text.Trim)

    End Sub

    Private Sub btnVisualizarDetalheItens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarDetalheItens.Click
        ' dg starts as a new, empty grid. If no entries or exits cell was clicked first, the row
        ' count below is zero and the message is shown.
        Dim dg As New DataGridView, CFOP As String
        Dim SemFiltro As Boolean

        If GridSelecionada = "dtgEntrada" Then
            dg = dtgEntrada
        ElseIf GridSelecionada = "dtgSaida" Then
            dg = dtgSaida
        End If

        If dg.Rows.Count = 0 Then
            MsgBox("Nenhuma Linha Selecionada na Grid", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If dg.CurrentRow.Cells("CFOP").Value.ToString.Trim = "TOTAL" Then
            Exit Sub
        End If
        CFOP = dg.CurrentRow.Cells("CFOP").Value.ToString.Trim

        SemFiltro = False
        ' Answering No sets SemFiltro to True; answering Yes leaves it False.
        If MsgBox("Deseja Totalizar por Documento a Consulta Na CFOP " + CFOP + " que Esta Selecionada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            SemFiltro = True
        End If

        Dim frm As New TORROREXFuncoes.frmGadgetGIAItem
        frm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        frm.TelaOrigem = "GIA"
        frm.CaixaEntrada = CaixaEntrada
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.TSPED = TSPED
        frm.Ano = Format(dtpCompetencia.Value.Year, "0000")
        frm.Mes = Format(dtpCompetencia.Value.Month, "00")
        frm.CFOP = CFOP
        frm.SemFiltro = SemFiltro
        ' CST and rate are blank here, so the viewer sees the whole CFOP. The double-click path
        ' passes the row's CST and rate instead.
        frm.CST = ""
        frm.Aliquota = ""
        frm.ShowDialog()

    End Sub

End Class
