Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every grid row into the typed credit table. It then shows the entry or output summary
    ''' report in a modal viewer. Entrada chooses both the column mapping and the report.
    ''' </summary>
    Public Sub RelCredOutorgadoSintetico(Entrada As Boolean)
        Try
            Dim COMPETENCIA As String = Format(dtpCompetencia.Value.Month, "00")
            Dim anoCompet As String = Format(dtpCompetencia.Value.Year, "0000")
            Dim RelatorioDataSet As New DataSet
            Dim credito As Relatorio.CRED_OUTORGADORow
            Dim RelatorioDataTable As New Relatorio.CRED_OUTORGADODataTable

            RelatorioDataTable.Namespace = "CredOutorgado"
            For Contador As Integer = 0 To dtg.Rows.Count - 1 Step 1
                credito = RelatorioDataTable.NewRow

                If Entrada Then
                    credito.COD_MOD = dtg.Rows.Item(Contador).Cells("COD_MOD").Value.ToString.Trim
                    ' The entry report takes the XML CST in NroFabricacao and the NCM in ECF_CX,
                    ' while the output branch fills COD_NCM. Each report layout reads the field
                    ' its branch fills.
                    credito.NroFabricacao = dtg.Rows.Item(Contador).Cells("XML_CST_ICMS").Value.ToString.Trim
                    credito.VL_BC = dtg.Rows.Item(Contador).Cells("VL_BC_ICMS").Value.ToString.Trim
                    credito.ALIQ = dtg.Rows.Item(Contador).Cells("ALIQ_ICMS").Value.ToString.Trim
                    ' IIf evaluates both branches, so the cell is read twice. A blank cell becomes
                    ' 0. Every named column must exist and hold a value, or the exception goes to
                    ' the catch and no report opens.
                    credito.VL_ICMS_Extorno = IIf(dtg.Rows.Item(Contador).Cells("VL_ICMS").Value.ToString.Trim = "", 0, dtg.Rows.Item(Contador).Cells("VL_ICMS").Value.ToString.Trim)
                    credito.CST = dtg.Rows.Item(Contador).Cells("CST_ICMS").Value.ToString.Trim
                    credito.VL_BC_ICMS = IIf(dtg.Rows.Item(Contador).Cells("XML_VL_BC_ICMS").Value.ToString.Trim = "", 0, dtg.Rows.Item(Contador).Cells("XML_VL_BC_ICMS").Value.ToString.Trim)
                    credito.ALI_ICMS = dtg.Rows.Item(Contador).Cells("XML_ALIQ_ICMS").Value.ToString.Trim
                    credito.VL_ICMS = IIf(dtg.Rows.Item(Contador).Cells("XML_VL_ICMS").Value.ToString.Trim = "", 0, dtg.Rows.Item(Contador).Cells("XML_VL_ICMS").Value.ToString.Trim)
                    credito.DESCRI_COMPL = dtg.Rows.Item(Contador).Cells("Descricao").Value.ToString.Trim
                    credito.COD_ITEM = dtg.Rows.Item(Contador).Cells("COD_ITEM").Value.ToString.Trim
                    credito.CFOP = dtg.Rows.Item(Contador).Cells("CFOP").Value.ToString.Trim
                    credito.ECF_CX = dtg.Rows.Item(Contador).Cells("COD_NCM").Value.ToString.Trim
                Else
                    credito.COD_MOD = dtg.Rows.Item(Contador).Cells("COD_MOD").Value.ToString.Trim
                    credito.VL_BC_ICMS = dtg.Rows.Item(Contador).Cells("VL_BC_ICMS").Value.ToString.Trim
                    credito.ALI_ICMS = dtg.Rows.Item(Contador).Cells("ALIQ_ICMS").Value.ToString.Trim
                    credito.ALIQ = dtg.Rows.Item(Contador).Cells("Aliq").Value.ToString.Trim
                    credito.VL_BC = IIf(dtg.Rows.Item(Contador).Cells("VL_BC_ICMS_CADPROD").Value.ToString.Trim = "", 0, dtg.Rows.Item(Contador).Cells("VL_BC_ICMS_CADPROD").Value.ToString.Trim)
                    credito.VL_ICMS_Extorno = IIf(dtg.Rows.Item(Contador).Cells("ValorEstorno").Value.ToString.Trim = "", 0, dtg.Rows.Item(Contador).Cells("ValorEstorno").Value.ToString.Trim)
                    credito.VL_ICMS = IIf(dtg.Rows.Item(Contador).Cells("VL_ICMS").Value.ToString.Trim = "", 0, dtg.Rows.Item(Contador).Cells("VL_ICMS").Value.ToString.Trim)
                    credito.CST = dtg.Rows.Item(Contador).Cells("CST_ICMS").Value.ToString.Trim
                    credito.DESCRI_COMPL = dtg.Rows.Item(Contador).Cells("Descricao").Value.ToString.Trim
                    credito.COD_ITEM = dtg.Rows.Item(Contador).Cells("COD_ITEM").Value.ToString.Trim
                    credito.CFOP = dtg.Rows.Item(Contador).Cells("CFOP").Value.ToString.Trim
                    credito.COD_NCM = dtg.Rows.Item(Contador).Cells("COD_NCM").Value.ToString.Trim
                End If

                RelatorioDataTable.Rows.Add(credito)
            Next
            RelatorioDataSet.Tables.Add(RelatorioDataTable)
            Dim oRelatorio As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rptCreditoOutorgado_Saida As New rpt_CreditoOutorgado_SaidaSintetico
            Dim rptCreditoOutorgado_Entrada As New rpt_CreditoOutorgado_EntradaSintetico
            If Entrada Then oRelatorio = rptCreditoOutorgado_Entrada Else oRelatorio = rptCreditoOutorgado_Saida
            oRelatorio.SetDataSource(RelatorioDataSet)

            ' Crystal formula strings need single quotes. Month 3 gives '03', and the year is
            ' padded to four digits.
            oRelatorio.DataDefinition.FormulaFields("Competencia").Text = ("'" & COMPETENCIA & "/" & anoCompet & "'")
            oRelatorio.DataDefinition.FormulaFields("Title").Text = "'1 - Relatório de Crédito Outorgado - " & IIf(Entrada, "Entrada", "Saída") & " Sintético'"
            oRelatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'( " & CaixaEntrada & " ) - " & NomeCaixaEntrada & "'"
            Dim oView As New rptViewer
            oView.rptDocument = oRelatorio
            oView.ShowDialog()

        Catch Err As Exception
            MsgBox("Mensagem do Processamento: " & Err.Message)
        Finally
            ' Closes the shared connection on every path, including after an error.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True and warns when both the include and exclude CFOP boxes hold text. Callers
    ''' should stop filtering when it is True.
    ''' </summary>
    Private Function FiltroConflitante() As Boolean
        Dim Retorno As Boolean = False
        If Not txtCFOP.Text.Trim.Length = 0 And Not txtCFOPNao.Text.Trim.Length = 0 Then
            Retorno = True
            MsgBox("Filtro de CFOPs São Mutuamente Exclusivos! Escolha Apenas um Filtro de CFOPs para Informar!", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
        Return Retorno
    End Function

    ''' <summary>
    ''' Normalizes the end day against the start day and the competence month when the box loses
    ''' focus.
    ''' </summary>
    Private Sub txtAte_Leave_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ComData As String

        ' Without a start day, the end day is cleared.
        If txtDe.Text.Trim.Length = 0 Then
            txtAte.Text = ""
            Exit Sub
        End If
        If txtAte.Text.Trim.Length = 0 Then
            ' An empty end day defaults to the month's last day, taken from the first two
            ' characters of Func_Ultimo_Dia_Mes. This relies on that text starting with a
            ' two-digit day.
            txtAte.Text = Mid(Func_Ultimo_Dia_Mes(Format(dtpCompetencia.Value, "yyyy"), Format(dtpCompetencia.Value, "MM")), 1, 2)
            Exit Sub
        End If
        ComData = txtAte.Text + "/" + Format(dtpCompetencia.Value, "MM/yyyy")

        If Not IsDate(ComData) Then
            ' An invalid day becomes the last day of the month, found as the day before the first
            ' of the next month; "31" in a 30-day month becomes "30". The date text is built day
            ' first, so parsing follows the current culture.
            txtAte.Text = Format(DateAdd(DateInterval.Day, -1, CDate("01/" + Format(dtpCompetencia.Value.AddMonths(1), "MM/yyyy"))), "dd")
        End If
        ' Val compares the days as numbers, so "5" stays before "10", unlike a text comparison. A
        ' start day after the end day clears the end day.
        If Val(txtDe.Text) > Val(txtAte.Text) Then
            txtAte.Text = ""
        End If
    End Sub

    Private Sub btnGerarPlanilhaExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGerarPlanilhaExcel.Click
        Try
            ' Only a grid without columns is refused. A grid with columns but no rows is still
            ' exported.
            If dtg.Columns.Count = 0 Then
                MsgBox("Não há registros na GRID a serem exportados", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            If FolderBrowserDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            ' The file name is the chosen folder, the box code, today's yyyyMMdd and the current
            ' caption. Spaces become underscores, and slashes and backslashes are dropped. "Mapa
            ' Resumo" for box 001 ends in "001_yyyyMMdd_Mapa_Resumo.xls".
            Dim Destino As String = FolderBrowserDialog1.SelectedPath & "\" & CaixaEntrada & "_" & Format(Now, "yyyyMMdd_") & PegaCaptionBotao.Replace(" ", "_").Replace("\", "").Replace("/", "")
            ' An existing file is only announced, not confirmed; it is always deleted and
            ' replaced.
            If FileIO.FileSystem.FileExists(Destino & ".xls") Then
                MsgBox(Destino & ".xls ja existe, e será Substituído.", MsgBoxStyle.Information, "MENSAGEM")
                FileIO.FileSystem.DeleteFile(Destino & ".xls")
                ' Blocks the UI thread for three seconds after the delete.
                Thread.Sleep(3000)
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Lets the wait cursor repaint before the export takes over the thread.
            Application.DoEvents()
            Funcoes.ExportToExcel(dtg, Destino & ".xls", False, False)
            Me.Cursor = Cursors.Default
            MsgBox("Planilha salva com sucesso em: " & Destino & ".xls")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Typing in either CFOP box disables the other, and clearing it re-enables the other. This
    ''' keeps the include and exclude filters mutually exclusive.
    ''' </summary>
    Private Sub txtCFOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCFOP.TextChanged, txtCFOPNao.TextChanged
        Select Case sender.Name
            Case "txtCFOP"
                txtCFOPNao.Enabled = True
                If sender.Text.Length <> 0 Then
                    txtCFOPNao.Enabled = False
                End If
            Case "txtCFOPNao"
                txtCFOP.Enabled = True
                If sender.Text.Length <> 0 Then
                    txtCFOP.Enabled = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Switches the form to the granted-credit view. Every analysis option, the Options menu and
    ''' the Filters menu are disabled, leaving only printing and Excel export.
    ''' </summary>
    Public Sub layoutCredOutorgado()
        ' Unchecks the options that could otherwise stay selected from a previous view.
        btnDivergenciaECF.Checked = False
        btnDivergenciaECF.Enabled = False
        mnuGFE_NFeSaidaValidadas.Enabled = False
        mnuNFsDivergICMSSTInter.Enabled = False
        btnEmissaoPropria.Enabled = False
        btnDevolucaoSimplesNacional.Enabled = False
        btnDiferencasIgnorar.Enabled = False
        btnAnaliseXMLemitidoComICMSSTVazio.Enabled = False
        btnGFE_ICMSSTNaoCalculados.Enabled = False
        btnGFE_NFeSaiCompl.Enabled = False
        btnGFE_NFeSaiSimpl.Enabled = False
        btnGFE_ValEntSimpl.Enabled = False
        btnICMSSTEstadual.Enabled = False
        btnICMSSTInterEstadual.Enabled = False
        btnMapaResumo.Enabled = False
        btnMapaResumoNovo.Enabled = False
        btnRelAuxFaturamentoSAT_Novo.Enabled = False
        btnRelAuxFaturamentoSAT_Novo_Totais.Enabled = False
        btnNaoInterUF.Enabled = False
        btnProdutoFiltro.Enabled = False
        btnNecessitamNotaComplementar.Enabled = False
        btnReducCAD.Enabled = False
        btnReducXML.Enabled = False
        btnSomenteDivergenciaEstornoXML.Enabled = False
        btnSomenteQuebras.Enabled = False
        btnDevolucao_ST.Enabled = False
        btnNFsVendasCarne.Enabled = False
        btnComplementarCIAP.Enabled = False
        btnCreditoSimplesNacional.Enabled = False
        btnAnaliseICMSProprio.Enabled = False
        mnuGFE_NFeEntrValidadas.Enabled = False
        ' The map-summary and SAT billing options are unchecked as well as disabled, so no earlier
        ' choice stays active.
        btnMapaResumo.Checked = False
        btnMapaResumoNovo.Checked = False
        btnRelAuxFaturamentoSAT_Novo.Checked = False
        btnRelAuxFaturamentoSAT_Novo_Totais.Checked = False
        btnEstornoICMSProprio.Enabled = False
        btnSAT_EmissaoPropria.Enabled = False
        btnSAT_EscrituracaoVsCadastro.Enabled = False
        btnNotasEmitidasSaidas.Enabled = False
        btnImprimir.Enabled = True
        btnOpcoes.Enabled = False
        btnFiltros.Enabled = False
        btnExcel.Visible = True
    End Sub

    ''' <summary>
    ''' LimpaGrid runs before every toggle. Each click inverts only the option clicked, so both SAT
    ''' options may be checked at once.
    ''' </summary>
    Private Sub optSATImportado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSATImportado.Click, optSATNaoImportado.Click
        LimpaGrid()
        If sender.name = "optSATImportado" Then
            If optSATImportado.Checked Then
                optSATImportado.Checked = False
            Else
                optSATImportado.Checked = True
            End If
        ElseIf sender.name = "optSATNaoImportado" Then
            If optSATNaoImportado.Checked Then
                optSATNaoImportado.Checked = False
            Else
                optSATNaoImportado.Checked = True
            End If
        End If
    End Sub

End Class
