' Drives the detailing panel for the PIS/COFINS calculation. It picks which entry box to detail,
' opens modal viewers for the debit and credit buffers, and opens the R1100/R1500 credit-control
' dialog. It also loads the M210 (PIS) and M610 (COFINS) figures for the chosen contribution code
' and rates. The menu handler writes the chosen box into CaixaEntradaSelecionadaParaDetalhamento
' and Consolidado. It then re-runs the contribution-code refresh, so every dialog opened later
' receives that same selection.
Imports System.Data.SqlClient
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Partial Public Class frmTORROREXCadgetApurPisCofins3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' JaDeuAlerta works as a three-state flag. On "LOAD" it only moves to "NAO" and exits without
    ''' touching the selection. On "NAO" it shows the warning once and moves to "SIM". On "SIM" the
    ''' warning is skipped.
    ''' </summary>
    Private Sub Handle_btnCaixaEntrada_Consolidar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If JaDeuAlerta = "LOAD" Then
            JaDeuAlerta = "NAO"
            Exit Sub
        ElseIf JaDeuAlerta = "NAO" Then
            MsgBox("ATENÇÃO: Esta opção de seleção de Caixas de Entrada só tem Funcionalidade para o botão [Detalhamento da Apuração do Crédito & Débito]", _
                   MsgBoxStyle.Exclamation, "MENSAGEM")
            JaDeuAlerta = "SIM"
        End If

        ' Starts as an empty item, so if no menu item's Name matches the sender, the Else branch
        ' below runs with empty text. CaixaEntradaSelecionadaParaDetalhamento then becomes ""
        ' while Consolidado is False.
        Dim btnCaixa As ToolStripMenuItem = New ToolStripMenuItem
        For k As Integer = 0 To btnCaixasEntradas.DropDownItems.Count - 1
            ' Matches by Name through a late-bound call on sender. Every other item is unchecked,
            ' and the clicked item's own Checked state is left as it is.
            If DirectCast(btnCaixasEntradas.DropDownItems.Item(k), ToolStripMenuItem).Name <> sender.name Then
                DirectCast(btnCaixasEntradas.DropDownItems.Item(k), ToolStripMenuItem).Checked = False
            Else
                btnCaixa = DirectCast(btnCaixasEntradas.DropDownItems.Item(k), ToolStripMenuItem)
            End If
        Next

        ' The consolidate entry clears both selection fields, so the detail queries run for all
        ' boxes together.
        If btnCaixa.Text = "<Consolidar Todos>" Then
            CaixaEntradaSelecionadaParaDetalhamento = ""
            DescricaoCaixaEntradaSelecionadaParaDetalhamento = ""
            Consolidado = True
        Else
            DescricaoCaixaEntradaSelecionadaParaDetalhamento = btnCaixa.Text.Trim
            ' Keeps the text before the first hyphen. For example, "0012 - Filial" gives "0012 "
            ' with its trailing space, because Trim runs before Split. Text with no hyphen is kept
            ' whole.
            CaixaEntradaSelecionadaParaDetalhamento = DescricaoCaixaEntradaSelecionadaParaDetalhamento.Trim.Split("-"c)(0)
            Consolidado = False
        End If

        ' Reloads the detail for the current contribution code under the new selection, then runs
        ' VerNaoAlcancadas.
        cmbCOD_CONT_SelectedIndexChanged(cmbCOD_CONT, e)
        VerNaoAlcancadas()
    End Sub

    ''' <summary>
    ''' One handler serves three buttons, and the sender's Name picks the movement filter. The plain
    ''' button passes "" for no filter, and the others pass TRIBUTADO or NAO_TRIBUTADO. Any other
    ''' sender leaves TipoMovimento at the viewer's own default.
    ''' </summary>
    Private Sub btnVisualizarBuffer_Deb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarBuffer_Deb_Trib.Click, btnVisualizarBuffer_Deb_NaoTrib.Click, btnVisualizarBuffer_Deb.Click
        Dim frm As TORROREXFuncoes.frmGadgetGIAItem
        frm = New TORROREXFuncoes.frmGadgetGIAItem
        frm.ConnectionStringDB = Diversos.ConnectionStringDB
        frm.CaixaEntradaMatriz = CaixaEntradaMatriz
        frm.CaixaEntrada = CaixaEntradaSelecionadaParaDetalhamento
        frm.Ano = Ano
        frm.Mes = Mes
        frm.TelaOrigem = "Buffer_Deb"
        If sender.name = "btnVisualizarBuffer_Deb" Then
            frm.TipoMovimento = ""
        ElseIf sender.name = "btnVisualizarBuffer_Deb_Trib" Then
            frm.TipoMovimento = "TRIBUTADO"
        ElseIf sender.name = "btnVisualizarBuffer_Deb_NaoTrib" Then
            frm.TipoMovimento = "NAO_TRIBUTADO"
        End If
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same viewer in credit mode. It has no movement filter and uses the same box, year and month.
    ''' </summary>
    Private Sub btnVisualizarBuffer_Cre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarBuffer_Cre.Click
        Dim frm As TORROREXFuncoes.frmGadgetGIAItem
        frm = New TORROREXFuncoes.frmGadgetGIAItem
        frm.ConnectionStringDB = Diversos.ConnectionStringDB
        frm.CaixaEntradaMatriz = CaixaEntradaMatriz
        frm.CaixaEntrada = CaixaEntradaSelecionadaParaDetalhamento
        frm.Ano = Ano
        frm.Mes = Mes
        frm.TelaOrigem = "Buffer_Cre"
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the credit-control dialog with Origem "C" and copies the current M200/M600 totals into
    ''' it. CDate throws if txtCompetencia does not hold a valid date, so the dialog never opens in
    ''' that case.
    ''' </summary>
    Private Sub btnUtilizarHomol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtilizarNovo.Click

        Dim frm As New frmR1100_R1500
        frm.Text = "(R1100/R1500) - Controle de Credito PIS/COFINS"
        frm.CaixaEntradaMatriz = CaixaEntradaMatriz
        frm.CaixaEntrada = CaixaEntradaSelecionadaParaDetalhamento
        frm.TSPED = TSPED
        frm.Ano = Ano
        frm.Mes = Mes
        frm.OperacaoProibida = OperacaoProibida
        frm.NomeDatabaseSPED = NomeDatabaseSPED
        frm.CaixaEntradaMatriz = CaixaEntradaMatriz
        frm.Competencia = CDate(txtCompetencia.Text)
        frm.Origem = "C"
        frm.txt200VL_TOT_CONT_NC_PER.Text = txt200VL_TOT_CONT_NC_PER.Text
        frm.txt200VL_TOT_CONT_REC.Text = txt200VL_TOT_CONT_REC.Text
        frm.txt200VL_TOT_CRED_DESC.Text = txt200VL_TOT_CRED_DESC.Text
        frm.txt200VL_TOT_CRED_DESC_ANT.Text = txt200VL_TOT_CRED_DESC_ANT.Text
        frm.txt200VL_RET_NC.Text = txt200VL_RET_NC.Text
        frm.txt200VL_OUT_DED_NC.Text = txt200VL_OUT_DED_NC.Text
        frm.txt600VL_TOT_CONT_NC_PER.Text = txt600VL_TOT_CONT_NC_PER.Text
        frm.txt600VL_TOT_CONT_REC.Text = txt600VL_TOT_CONT_REC.Text
        frm.txt600VL_TOT_CRED_DESC.Text = txt600VL_TOT_CRED_DESC.Text
        frm.txt600VL_TOT_CRED_DESC_ANT.Text = txt600VL_TOT_CRED_DESC_ANT.Text
        frm.txt600VL_RET_NC.Text = txt600VL_RET_NC.Text
        frm.txt600VL_OUT_DED_NC.Text = txt600VL_OUT_DED_NC.Text
        frm.ShowDialog()

        ' Runs after the modal dialog closes, so anything it changed is reloaded into this form.
        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Shared by both rate combos. Every PIS and COFINS field is reset to "0,00" first, so an empty
    ''' code or a query with no matching rows leaves zeros rather than stale values.
    ''' </summary>
    Private Sub cmbAliq_PIS_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbAliq_Cofins.SelectedIndexChanged, cmbAliq_PIS.SelectedIndexChanged

        txtVL_AJUS_REDUC_BC_PIS.Text = "0,00"
        txt210VL_BC_CONT.Text = "0,00"
        txtALIQ_PIS.Text = "0,00"
        txtQUANT_BC_PIS.Text = "0,00"
        txtALIQ_PIS_QUANT.Text = "0,00"
        txt210VL_CONT_APUR.Text = "0,00"
        txt210VL_AJUS_ACRES.Text = "0,00"
        txt210VL_AJUS_REDUC.Text = "0,00"
        txt210VL_CONT_DIFER.Text = "0,00"
        txt210VL_CONT_DIFER_ANT.Text = "0,00"
        txt210VL_CONT_PER.Text = "0,00"

        txtVL_AJUS_REDUC_BC_COFINS.Text = "0,00"
        txt610VL_BC_CONT.Text = "0,00"
        txtALIQ_COFINS.Text = "0,00"
        txtQUANT_BC_COFINS.Text = "0,00"
        txtALIQ_COFINS_QUANT.Text = "0,00"
        txt610VL_CONT_APUR.Text = "0,00"
        txt610VL_AJUS_ACRES.Text = "0,00"
        txt610VL_AJUS_REDUC.Text = "0,00"
        txt610VL_CONT_DIFER.Text = "0,00"
        txt610VL_CONT_DIFER_ANT.Text = "0,00"
        txt610VL_CONT_PER.Text = "0,00"

        ' Without a contribution code there is nothing to query, and only the reset above takes
        ' effect.
        If cmbCOD_CONT.Text.Trim.Length = 0 Then
            Exit Sub
        End If
        Dim dt As New DataTable

        Dim oPis As New PisCofins3(TSPED)
        ' Passes only the first two characters of the code combo, so "01 - Receita" becomes "01".
        ' It also passes the trimmed rate texts and the selected box, which is empty when
        ' consolidated.
        oPis.RecuperaApuracaoDebitosDetalhamento( _
                CaixaEntradaMatriz, _
                CaixaEntradaSelecionadaParaDetalhamento, _
                Ano, _
                Mes, _
                Mid(cmbCOD_CONT.Text, 1, 2), _
                cmbAliq_PIS.Text.Trim, _
                cmbAliq_Cofins.Text.Trim)
        Dim pRE As Boolean = False
        dt = oPis.DataSet.Tables(0)
        For i As Integer = 0 To dt.Rows.Count - 1
            pRE = True
            ' The Origem column routes each row to the PIS (M210) or COFINS (M610) fields, and
            ' rows with any other origin are ignored. If several rows share an origin, the last
            ' one's values remain on screen.
            If dt.Rows(i).Item("Origem").ToString.Trim = "M210" Then
                ' Amounts use thousand grouping with two decimals, and the ALIQ fields below use
                ' four decimals.
                txtVL_AJUS_REDUC_BC_PIS.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_REC_BRT").ToString.Trim), "###,###,##0.00")
                txt210VL_BC_CONT.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_BC_CONT").ToString.Trim), "###,###,##0.00")
                txtALIQ_PIS.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("ALIQ").ToString.Trim), "0.0000")
                txtQUANT_BC_PIS.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("QUANT_BC").ToString.Trim), "###,###,##0.00")
                txtALIQ_PIS_QUANT.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("ALIQ_QUANT").ToString.Trim), "0.0000")
                txt210VL_CONT_APUR.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_CONT_APUR").ToString.Trim), "###,###,##0.00")
                txt210VL_AJUS_ACRES.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                txt210VL_AJUS_REDUC.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                txt210VL_CONT_DIFER.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_CONT_DIFER").ToString.Trim), "###,###,##0.00")
                txt210VL_CONT_DIFER_ANT.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_CONT_DIFER_ANT").ToString.Trim), "###,###,##0.00")
                txt210VL_CONT_PER.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_CONT_PER").ToString.Trim), "###,###,##0.00")
            ElseIf dt.Rows(i).Item("Origem").ToString.Trim = "M610" Then
                txtVL_AJUS_REDUC_BC_COFINS.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_REC_BRT").ToString.Trim), "###,###,##0.00")
                txt610VL_BC_CONT.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_BC_CONT").ToString.Trim), "###,###,##0.00")
                txtALIQ_COFINS.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("ALIQ").ToString.Trim), "0.0000")
                txtQUANT_BC_COFINS.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("QUANT_BC").ToString.Trim), "###,###,##0.00")
                txtALIQ_COFINS_QUANT.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("ALIQ_QUANT").ToString.Trim), "0.0000")
                txt610VL_CONT_APUR.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_CONT_APUR").ToString.Trim), "###,###,##0.00")
                txt610VL_AJUS_ACRES.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                txt610VL_AJUS_REDUC.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                txt610VL_CONT_DIFER.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_CONT_DIFER").ToString.Trim), "###,###,##0.00")
                txt610VL_CONT_DIFER_ANT.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_CONT_DIFER_ANT").ToString.Trim), "###,###,##0.00")
                txt610VL_CONT_PER.Text = Format(Funcoes.MyVal(dt.Rows(i).Item("VL_CONT_PER").ToString.Trim), "###,###,##0.00")
            End If
        Next
    End Sub


    ''' <summary>
    ''' Opens the same credit-control dialog with Origem "V", without copying the M200/M600 totals.
    ''' Unlike the button path, it does not refresh after closing.
    ''' </summary>
    Private Sub lnkR1100_1500_LinkClicked(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkR1100_1500.LinkClicked
        Dim frm As New frmR1100_R1500
        frm.Text = "(R1100/R1500) - Controle de Credito PIS/COFINS"
        frm.CaixaEntradaMatriz = CaixaEntradaMatriz
        frm.CaixaEntrada = CaixaEntradaSelecionadaParaDetalhamento
        frm.TSPED = TSPED
        frm.Ano = Ano
        frm.Mes = Mes
        frm.OperacaoProibida = OperacaoProibida
        frm.NomeDatabaseSPED = NomeDatabaseSPED
        frm.CaixaEntradaMatriz = CaixaEntradaMatriz
        frm.Competencia = CDate(txtCompetencia.Text)
        frm.Origem = "V"
        frm.ShowDialog()
        ' After the dialog closes, both summary buttons are disabled instead of reloading.
        tsbResumoApuracaoPIS.Enabled = False
        tsbResumoApuracaoCOFINS.Enabled = False

    End Sub

End Class
