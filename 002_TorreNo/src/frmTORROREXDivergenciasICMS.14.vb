Imports System.Threading
Imports System.Drawing.Printing

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    Private Function FiltroConflitante() As Boolean
        FiltroConflitante = False
        ' Both boxes are trimmed, so whitespace alone does not count as a filter. Returns True and
        ' warns only when both are filled.
        If txtCFOP.Text.Trim.Length <> 0 And txtCFOPNao.Text.Trim.Length <> 0 Then
            FiltroConflitante = True
            MsgBox("Filtro de CFOPs São Mutuamente Exclusivos! Escolha Apenas um Filtro de CFOPs para Informar!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Function

    Private Sub txtAte_Leave_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Without a start day there is no range, so the end day is cleared too.
        If txtDe.Text.Trim.Length = 0 Then
            txtAte.Text = ""
        ElseIf txtAte.Text.Trim.Length = 0 Then
            ' An empty end day defaults to the first two characters of the month-end value, so the
            ' range covers the rest of the month.
            txtAte.Text = Mid(Func_Ultimo_Dia_Mes(Format(dtpCompetencia.Value, "yyyy"), Format(dtpCompetencia.Value, "MM")), 1, 2)
        Else
            Dim campo As String
            ' The date is built day first, so IsDate and CDate read it as intended only under a
            ' day/month culture such as pt-BR.
            campo = txtAte.Text & "/" & Format(dtpCompetencia.Value, "MM/yyyy")
            If Not IsDate(campo) Then
                ' An impossible day is replaced by the last day of the month, taken as the day
                ' before the 1st of the next month. For example, "31" in April becomes "30".
                campo = Format(DateAdd(DateInterval.Day, -1, CDate("01/" & Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))), "dd")
                txtAte.Text = campo
            End If
            ' Val gives 0 for non-numeric text, so a non-numeric "De" never clears "Ate".
            If Val(txtDe.Text) > Val(txtAte.Text) Then
                txtAte.Text = ""
            End If
        End If
    End Sub

    Private Sub btnGerarPlanilhaExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerarPlanilhaExcel.Click
        Try
            'Verifica se ha registros na GRID para gerar 
            If dtg.Columns.Count = 0 Then
                MsgBox("Não há registros na GRID a serem exportados", vbInformation, "MENSAGEM") : Exit Sub
            End If

            If Not FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then Exit Sub

            ' The file name is folder\CaixaEntrada_yyyyMMdd_caption. Spaces in the caption become
            ' underscores, and slashes and backslashes are removed so the caption cannot add
            ' folder levels.
            Dim pathArquivo As String = FolderBrowserDialog1.SelectedPath & "\" & Me.CaixaEntrada & "_" & Format(Now, "yyyyMMdd_") & Me.PegaCaptionBotao.Replace(" ", "_").Replace("\", "").Replace("/", "")
            If FileIO.FileSystem.FileExists(pathArquivo & ".xls") Then
                ' The user is told about the overwrite but cannot cancel it.
                MsgBox(pathArquivo & ".xls ja existe, e será Substituído.", vbInformation, "MENSAGEM")
                FileIO.FileSystem.DeleteFile(pathArquivo & ".xls")
                System.Threading.Thread.Sleep(3000)
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Lets the wait cursor paint before the export blocks the UI thread.
            Application.DoEvents()
            Funcoes.ExportToExcel(dtg, pathArquivo & ".xls", False, False)
            Me.Cursor = Cursors.Default
            MsgBox("Planilha salva com sucesso em: " & pathArquivo & ".xls")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles TextChanged of both CFOP boxes. While one holds text the other is disabled, and
    ''' clearing it enables the other again.
    ''' </summary>
    Private Sub txtCFOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCFOP.TextChanged, txtCFOPNao.TextChanged
        ' sender is Object, so reading .Name and .Text is late-bound and needs Option Strict Off.
        If sender.Name = "txtCFOP" Then
            txtCFOPNao.Enabled = True
            ' The length is not trimmed here, unlike FiltroConflitante. A box holding only spaces
            ' still disables the other one but is not counted as a conflict.
            If sender.Text.Length <> 0 Then txtCFOPNao.Enabled = False
        ElseIf sender.Name = "txtCFOPNao" Then
            txtCFOP.Enabled = True
            If sender.Text.Length <> 0 Then txtCFOP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reduced layout for granted-credit analysis. Only printing and Excel export stay available,
    ''' and nothing here turns the options back on.
    ''' </summary>
    Public Sub layoutCredOutorgado()
        btnDivergenciaECF.Checked = False
        btnDivergenciaECF.Enabled = False
        mnuGFE_NFeSaidaValidadas.Enabled = False
        mnuNFsDivergICMSSTInter.Enabled = False
        btnDevolucao.Enabled = False
        btnEmissaoPropria.Enabled = False
        btnDevolucaoSimplesNacional.Enabled = False
        btnGerarEstornoE113.Enabled = False
        btnDiferencasIgnorar.Enabled = False
        btnGFE_ICMSSTvsXML.Enabled = False
        btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Enabled = False
        btnGFE_ICMSSTNaoCalculados.Enabled = False
        btnGFE_NFeSaiCompl.Enabled = False
        btnGFE_NFeSaiSimpl.Enabled = False
        btnGFE_ValEntSimpl.Enabled = False
        btnICMSSTEstadual.Enabled = False
        btnICMSSTInterEstadual.Enabled = False
        btnInterestaduaisUso3_4.Enabled = False
        btnInterestaduaisUso3_4_7_A.Enabled = False
        btnMapaResumo.Enabled = False
        btnMapaResumoNovo.Enabled = False
        btnRelAuxFaturamentoSAT_Novo.Enabled = False
        btnRelAuxFaturamentoSAT_Novo_Totais.Enabled = False
        btnNaoInterUF.Enabled = False
        btnProdutoFiltro.Enabled = False
        btnNecessitamNotaComplementar.Enabled = False
        btnReducCAD.Enabled = False
        btnReducXML.Enabled = False
        btnSomenteDivergenciaEstorno.Enabled = False
        btnSomenteDivergenciaEstornoXML.Enabled = False
        btnSomenteQuebras.Enabled = False
        btnTipoItem278.Enabled = False
        btnDevolucao_ST.Enabled = False
        btnNFsVendasCarne.Enabled = False
        btnRelFCPRJ.Enabled = False
        btnComplementarCIAP.Enabled = False
        btnCreditoSimplesNacional.Enabled = False
        btnAnaliseICMSProprio.Enabled = False
        mnuGFE_NFeEntrValidadas.Enabled = False

        ' These items are unchecked as well as disabled, so no earlier report choice stays active
        ' once it can no longer be changed.
        btnSomenteDivergenciaEstorno.Checked = False
        btnMapaResumo.Checked = False
        btnMapaResumoNovo.Checked = False
        btnRelAuxFaturamentoSAT_Novo.Checked = False
        btnRelAuxFaturamentoSAT_Novo_Totais.Checked = False

        btnEstornoICMSProprio.Enabled = False
        btnSAT_EmissaoPropria.Enabled = False
        btnSAT_EscrituracaoVsCadastro.Enabled = False
        btnNotasEmitidasSaidas.Enabled = False
        btnNFSaidasMateriaPrima.Enabled = False

        btnImprimir.Enabled = True
        ' The top-level Options and Filters drop-downs are also disabled, which blocks every item
        ' under them.
        btnOpcoes.Enabled = False
        btnFiltros.Enabled = False
        btnExcel.Visible = True
    End Sub

    Private Sub optSATImportado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSATImportado.Click, optSATNaoImportado.Click
        ' The grid is cleared first so rows from the previous SAT filter are not shown under the
        ' new one.
        LimpaGrid()

        ' Each item toggles only its own check. Both may end up checked or both unchecked.
        If sender.Name = "optSATImportado" Then
            If optSATImportado.Checked Then
                optSATImportado.Checked = False
            Else
                optSATImportado.Checked = True
            End If
        ElseIf sender.Name = "optSATNaoImportado" Then
            If optSATNaoImportado.Checked Then
                optSATNaoImportado.Checked = False
            Else
                optSATNaoImportado.Checked = True
            End If
        End If
    End Sub
End Class
