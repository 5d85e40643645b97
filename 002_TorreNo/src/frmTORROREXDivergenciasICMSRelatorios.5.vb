Imports TORROREXFuncoes
Partial Public Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

#Region "VARIÁVEIS DE FORMULÁRIO"

#End Region

#Region "MONTAGEM DAS VIEWS"

    ''' <summary>
    ''' A first click, when nothing is sorted yet, sorts ascending; later clicks toggle the
    ''' direction based on the grid's last sort order, not on the column clicked.
    ''' </summary>
    Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick
        Dim newColumn As DataGridViewColumn = dtg.Columns(e.ColumnIndex)
        If dtg.SortOrder = SortOrder.Ascending Then
            dtg.Sort(newColumn, System.ComponentModel.ListSortDirection.Descending)
        Else
            dtg.Sort(newColumn, System.ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

#End Region

#Region "BOTÕES"

    Private Sub LimpaGrid()
        ' The data source is detached before the columns are removed, so columns generated from
        ' the old source don't linger.
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
    End Sub

    Private Sub btnLimparFiltros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimparFiltros.Click

        txtCFOP.Text = ""
        txtCFOPNao.Text = ""
        txtAliqICMSXML.Text = ""
        txtAliqICMSCAD.Text = ""
        txtCSTCAD.Text = ""
        txtProdutoFiltro.Text = ""
        txtCSTXML.Text = ""
        txtDiferencasIgnorar.Text = ""
        txtReducXML.Text = ""
        txtReducCAD.Text = ""
        txtSerieNFC.Text = ""

        ' This height fills the space left when dtg2 is hidden.
        dtg.Height = 551
        dtg2.Visible = False

        ' Setting the default divergence after this call raises TextChanged again, so the clear
        ' button stays enabled whenever a default exists.
        txtFiltros_Click(sender, e)

        ' VL_PADRAO_DIVERGENCIA must be assigned before this runs, because Trim on Nothing throws.
        ' When it is blank, the field stays empty and editable.
        If VL_PADRAO_DIVERGENCIA.Trim <> "" Then
            txtDiferencasIgnorar.Text = VL_PADRAO_DIVERGENCIA
            ' Disabling the field locks the default value in place, so the user cannot type over
            ' it.
            txtDiferencasIgnorar.Enabled = False
        End If

        optSATCancelado.Checked = False
        optSATRegular.Checked = False
        optSATXMLDeCancelamento.Checked = False

        optNFCXMLCancelamento.Checked = False
        optNFCCancelado.Checked = False
        optNFCRegular.Checked = False
        optNFCQuebraSeq.Checked = False

        Call LimpaGrid()

    End Sub

    Private Sub txtDiferencas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiferencasIgnorar.LostFocus
        ' Val only reads "." as the decimal mark, so commas are swapped first; for example "1,5"
        ' becomes 1.5. Text that is not a number, or an empty field, gives 0.
        If Val(txtDiferencasIgnorar.Text.Trim.Replace(",", ".")) < 0 Then
            MsgBox("Valor Deste Filtro Não Pode Ser Negativo.", MsgBoxStyle.Exclamation, "MENSAGEM")
            txtDiferencasIgnorar.Text = ""
        Else
            ' Format uses the current culture's separator, so 1.5 may show as "1,50". That is why
            ' the comma is replaced again on the next read.
            txtDiferencasIgnorar.Text = Format(Val(txtDiferencasIgnorar.Text.Trim.Replace(",", ".")), "#0.00")
        End If
    End Sub

    ''' <summary>
    ''' txtSerieNFC is neither handled nor checked here, so text in it alone never enables the clear
    ''' button.
    ''' </summary>
    Private Sub txtFiltros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCFOP.TextChanged, txtCSTCAD.TextChanged, txtAliqICMSXML.TextChanged, txtCSTXML.TextChanged, txtAliqICMSCAD.TextChanged, txtReducXML.TextChanged, txtReducCAD.TextChanged, txtCFOPNao.TextChanged, txtProdutoFiltro.TextChanged, txtDiferencasIgnorar.TextChanged

        If txtCFOP.Text.Trim.Length <> 0 Or txtCFOPNao.Text.Trim.Length <> 0 Or txtAliqICMSXML.Text.Trim.Length <> 0 Or txtAliqICMSCAD.Text.Trim.Length <> 0 Or txtCSTCAD.Text.Trim.Length <> 0 Or txtProdutoFiltro.Text.Trim.Length <> 0 Or txtCSTXML.Text.Trim.Length <> 0 Or txtDiferencasIgnorar.Text.Trim.Length <> 0 Or txtReducXML.Text.Trim.Length <> 0 Or txtReducCAD.Text.Trim.Length <> 0 Then
            btnLimparFiltros.Enabled = True
        Else
            btnLimparFiltros.Enabled = False
        End If

    End Sub

    Private Sub btnProdutosAtalho_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProdutosAtalho.Click
        Dim frmProduto As New frmProduto
        frmProduto.MySettingsDigitarProdutoRelacionado = MySettingsDigitarProdutoRelacionado
        frmProduto.MySettingsPermSincronizacaoCad = MySettingsPermSincronizacaoCad
        frmProduto.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        frmProduto.MySettingsIDCentralizador = MySettingsIDCentralizador
        frmProduto.MySettingsNomeCentralizador = MySettingsNomeCentralizador
        frmProduto.MySettingsConnectionStringMYGASGER = ConnectionStringMYGASGER
        frmProduto.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        frmProduto.MySettingsPermCadastroProdutos = MySettingsPermCadastroProdutos
        frmProduto.MySettingsValidaNCM = MySettingsValidaNCM
        frmProduto.MySettingsClassificarSolicitacao = MySettingsClassificarSolicitacao
        frmProduto.MySettingsAtenderSolicitacao = MySettingsAtenderSolicitacao
        frmProduto.MySettingsCriarProdutosCAT = MySettingsCriarProdutosCAT
        frmProduto.Text = frmProduto.Text & " -    (" & CaixaEntrada & ")"
        frmProduto.CaixaEntrada = CaixaEntrada
        frmProduto.ConnectionStringSPED = ConnectionStringSPED
        frmProduto.PRD = PRD
        frmProduto.INV = INV
        frmProduto.INTE = INTE
        frmProduto.TSPED = TSPED
        frmProduto.WSProducaoPRD = WSProducaoPRD
        frmProduto.MySettingsPerfilUsuario = MySettingsPerfilUsuario
        frmProduto.EstaServidorHistorico = MySettingsEstaServidorHistorico
        frmProduto.IndAtiv = IndAtiv
        frmProduto.NomeCaixaEntrada = NomeCaixaEntrada
        frmProduto.TelaOrigemNaoMenu = "M"
        Cursor = Cursors.WaitCursor
        ' This lets the wait cursor paint before the modal product screen is built and shown.
        Application.DoEvents()
        ' The call blocks until the product screen closes, and only then is the cursor restored.
        frmProduto.ShowDialog()
        Cursor = Cursors.Default
    End Sub

#End Region

#Region "RELATÓRIOS"

    Public Sub RelDivergenciasECFEscrituracao()
        ' Zero-padding gives a fixed "MM/yyyy" label, for example month 3 gives "03".
        Dim mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim ano As String = Format(dtpCompetencia.Value.Year, "0000")

        Cursor = Cursors.WaitCursor
        Dim dtbECFEscr As New Relatorio.BUFFER_C400DataTable
        dtbECFEscr.Namespace = "BUFFER_C400"

        ' This loop runs before the Try, so errors raised while copying cells don't reach the
        ' error message box below. Rows are copied in the grid's current display order, which
        ' includes any header-click sort.
        For q = 0 To dtg.Rows.Count - 1
            Dim linECFEscr As Relatorio.BUFFER_C400Row = dtbECFEscr.NewRow
            linECFEscr.ECF_FAB = dtg.Rows(q).Cells("ECF_FAB").Value.ToString
            linECFEscr.C405_DT_DOC = dtg.Rows(q).Cells("C405_DT_DOC").Value.ToString
            linECFEscr.C470_COD_ITEM = dtg.Rows(q).Cells("C470_COD_ITEM").Value.ToString
            linECFEscr.DESCRICAOECF = dtg.Rows(q).Cells("DESCRICAOECF").Value.ToString
            linECFEscr.C470_CFOP = dtg.Rows(q).Cells("C470_CFOP").Value.ToString
            linECFEscr.C420_COD_TOT_PAR = dtg.Rows(q).Cells("C420_COD_TOT_PAR").Value.ToString
            linECFEscr.C470_CST_ICMS = dtg.Rows(q).Cells("C470_CST_ICMS").Value.ToString
            linECFEscr.C470_ALIQ_ICMS = dtg.Rows(q).Cells("C470_ALIQ_ICMS").Value.ToString
            linECFEscr.C470_VL_BC_ICMS = dtg.Rows(q).Cells("C470_VL_BC_ICMS").Value.ToString
            linECFEscr.C470_VL_ICMS = dtg.Rows(q).Cells("C470_VL_ICMS").Value.ToString
            linECFEscr.CST_ICMS_CADPROD = dtg.Rows(q).Cells("CST_ICMS_CADPROD").Value.ToString
            linECFEscr.ALIQ_ICMS_CADPROD = dtg.Rows(q).Cells("ALIQ_ICMS_CADPROD").Value.ToString
            linECFEscr.VL_BC_ICMS_CADPROD = dtg.Rows(q).Cells("VL_BC_ICMS_CADPROD").Value.ToString
            linECFEscr.VL_ICMS_CADPROD = dtg.Rows(q).Cells("VL_ICMS_CADPROD").Value.ToString
            linECFEscr.SALDO = dtg.Rows(q).Cells("SALDO").Value.ToString
            linECFEscr.DifMaior = dtg.Rows(q).Cells("DifMaior").Value.ToString
            linECFEscr.DifMenor = dtg.Rows(q).Cells("DifMenor").Value.ToString
            linECFEscr.MotivoDivergencia = dtg.Rows(q).Cells("MotivoDivergencia").Value.ToString
            dtbECFEscr.Rows.Add(linECFEscr)
        Next

        Cursor = Cursors.WaitCursor
        Try
            Dim ds As New DataSet
            ds.Tables.Add(dtbECFEscr)

            Dim rptECFEscr As New rpt_Diverge_ICMS_ECF_Escr_v_Cad
            rptECFEscr.SetDataSource(ds)

            ' The report is still shown when there are no rows; it just carries this notice.
            If ds.Tables(0).Rows.Count = 0 Then
                rptECFEscr.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            ' Crystal formula strings are literals, so the values are wrapped in single quotes.
            rptECFEscr.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada & ") '"
            rptECFEscr.DataDefinition.FormulaFields("Competencia").Text = "'" & mes & "/" & ano & "'"
            Dim rptDocument As New rptViewer
            rptDocument.rptDocument = rptECFEscr
            ' The viewer is modal, so Finally resets the cursor only after it closes.
            rptDocument.ShowDialog()

        Catch ex As Exception

            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

#End Region

End Class
