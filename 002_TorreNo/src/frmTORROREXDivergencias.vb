' Lets the user pick a competence month, a document type and one divergence check, then fills the
' grid dtg with the rows returned by a stored procedure on the SPED connection. Form_Load wires
' the shared connection DB and command cmd, sets the date range and fills the combos; each date
' change asks the centralizer whether that competence is still open and sets OperacaoProibida.
' Clicking a check runs MarcaDesmarcaOpcoesDivergencias, which keeps a single check marked,
' enables the filters that suit it and clears filters and grid. btnRefresh_Click then routes by
' document type and check to a query routine and enables print and export once the grid has
' columns.
Imports TORROREXFuncoes
Imports System
Imports System.Data.OleDb

Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form




    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' DB and cmd are shared by the query routines, so binding them once here means each query
        ' only sets CommandText and parameters.
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB

        Dim DataAtual As Date
        Dim Mes As String = ""
        Dim Ano As String = ""


        ' On a history server with a chosen fiscal year the picker is confined to that year, from
        ' 01/01 to 31/12; the implicit string-to-Date conversions follow the current culture's
        ' day/month order.
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            dtpCompetencia.Value = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MinDate = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31/12/" & MySettingsExercicioEscolhido
        Else
            ' This first-of-current-month value is overwritten below by the competence that
            ' CompetenciaAtual leaves in _Ano and _Mes.
            DataAtual = "01/" & Format(Now, "MM/yyyy")

            Dim _Ano = ""
            Dim _Mes = ""
            Dim oTSPEDCompetencia = New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            oTSPEDCompetencia.CompetenciaAtual(CaixaEntrada, _Ano, _Mes)
            DataAtual = "01/" & _Mes & "/" & _Ano
            ' When the new value differs from the picker's current one, ValueChanged fires and
            ' checks whether this competence is still open.
            dtpCompetencia.Value = DataAtual
        End If


        ' btnRefresh_Click matches these texts with Contains, so renaming an item changes which
        ' query runs.
        cmbTipoDocumento.Items.Clear()
        cmbTipoDocumento.Items.Add("Entrada")
        cmbTipoDocumento.Items.Add("Saída")
        cmbTipoDocumento.Items.Add("ECF")
        cmbTipoDocumento.Items.Add("NFC")
        cmbTipoDocumento.Items.Add("SAT")
        cmbTipoDocumento.SelectedIndex = 0

        cmbTipoRelatorio.Items.Clear()
        ' Divergencias_PISCOFINS compares cmbTipoRelatorio.Text with these exact strings to choose
        ' @TipoRelatorio.
        cmbTipoRelatorio.Items.Add("Analítico")
        cmbTipoRelatorio.Items.Add("Sintético")
        cmbTipoRelatorio.SelectedIndex = 0

        ' Print and export stay off until a query leaves columns in the grid.
        btnImprimir.Enabled = False
        btnGerarPlanilhaExcel.Enabled = False

        MnuSituacaoDoSATs.Visible = False
        btnCSTCAD.Visible = False
        btnCSTXML.Visible = False

        btnProdutoFiltro.Visible = False
    End Sub
    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged
        ' Skips the status lookup while no SPED connection string is configured.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub


        ' Month 3 becomes "03", and the year is padded to four digits before being passed to
        ' RetornarStatusCompetencia.
        Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(dtpCompetencia.Value.Month, "00")
        ' Reset on every date change so the flag reflects only the competence now selected.
        OperacaoProibida = False

        '-- BUSCA DADOS DA COMPETENCIA O ULTIMO REGISTRO SE O PROGRAMA G.C JÁ A FECHOU OU NAO ----------------- 
        Dim oTSPEDCompetencia = New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        Dim _TipoAcao As String = ""
        Dim UsuarioGC As String = ""
        Dim DataAcao As String = ""
        Dim HoraAcao As String = ""
        oTSPEDCompetencia.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, _TipoAcao, UsuarioGC, DataAcao, HoraAcao)
        ' Any action code other than "A" marks the competence as closed, sets OperacaoProibida and
        ' warns the user.
        If _TipoAcao <> "A" Then
            OperacaoProibida = True
            MsgBox("Competência " & ToolStripLabel1.Text & " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Stops when none of the nine divergence checks is marked.
        If optXMLEscrituracao.Checked = False And optXML_VERSUS_Escrituracao.Checked = False And optPisCofins_ECF.Checked = False And optPisCofins_SAT.Checked = False And optNFC_EscrituracaoVsCadastro.Checked = False And optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked = False And optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked = False And optRelNCM_EscrituracaoVsCadastro.Checked = False And optNFEntradasComCreditoProdutoEssencial.Checked = False Then
            MsgBox("Nenhuma Opção de Divergência Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        lblStatus.Text = "Opção Selecionada: " & PegaCaptionBotao.ToUpper

        ' Routing is by document type first, then by check; a pairing without a branch, such as
        ' ECF with an XML check, runs no query.
        If cmbTipoDocumento.Text.Contains("Entrada") Then
            If optXMLEscrituracao.Checked Then
                MontaSelect_DivergenciaCSTsFederaisXMLEscrituracao_Entradas()
            ElseIf optXML_VERSUS_Escrituracao.Checked Then
                MontaSelect_XML_VERSUS_Escrituracao_Entradas()
            ElseIf optNFEntradasComCreditoProdutoEssencial.Checked Then
                MontaSelect_NFEntradasComCreditoProdutoEssencial()
            ElseIf (optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Or optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked) Then
                Divergencias_PISCOFINS_ExclusaoICMS()
            End If
        ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
            If optXMLEscrituracao.Checked Then
                MontaSelect_DivergenciaCSTsFederaisXMLEscrituracao_Saidas()
            ElseIf optXML_VERSUS_Escrituracao.Checked Then
                MontaSelect_XML_VERSUS_Escrituracao_Saidas()
            ElseIf (optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Or optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked) Then
                Divergencias_PISCOFINS_ExclusaoICMS()
            End If

        ElseIf cmbTipoDocumento.Text.Contains("ECF") Then
            If optPisCofins_ECF.Checked Then
                Divergencias_PISCOFINS()
            End If

        ElseIf cmbTipoDocumento.Text.Contains("SAT") Then
            If optPisCofins_SAT.Checked Then
                Divergencias_PISCOFINS()
            ElseIf (optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Or optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked) Then
                Divergencias_PISCOFINS_ExclusaoICMS()

            End If
        ElseIf cmbTipoDocumento.Text.Contains("NFC") Then
            If optNFC_EscrituracaoVsCadastro.Checked Then
                Divergencias_PISCOFINS_NFC()
            ElseIf (optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Or optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked) Then
                Divergencias_PISCOFINS_ExclusaoICMS()
            End If
        End If

        ' The NCM check runs whatever document type is selected.
        If optRelNCM_EscrituracaoVsCadastro.Checked Then
            MontaSelect_NCM_Escrituracao_vs_Cadastro()
        End If

        ' Formatting needs rows, but the buttons below only need columns, so a query returning an
        ' empty table still enables print and export.
        If dtg.Rows.Count > 0 Then
            FormataDataGridView(dtg)
        End If

        btnImprimir.Enabled = dtg.Columns.Count > 0
        btnGerarPlanilhaExcel.Enabled = dtg.Columns.Count > 0
    End Sub
    'MARCA A OPÇÃO SELECIONADA PELO USUARIO
    Private Sub MarcaDesmarcaOpcoesDivergencias(sender As Object, e As EventArgs) Handles optXMLEscrituracao.Click, optXML_VERSUS_Escrituracao.Click, optPisCofins_ECF.Click, optPisCofins_SAT.Click, optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Click, optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Click, optRelNCM_EscrituracaoVsCadastro.Click, optNFEntradasComCreditoProdutoEssencial.Click

        ' Clearing every check before marking the sender makes these menu items behave like a
        ' radio group; optNFC_EscrituracaoVsCadastro is not cleared here and is only unchecked in
        ' the branches below.
        optXMLEscrituracao.Checked = False
        optXML_VERSUS_Escrituracao.Checked = False
        optPisCofins_ECF.Checked = False
        optPisCofins_SAT.Checked = False
        optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked = False
        optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked = False
        optRelNCM_EscrituracaoVsCadastro.Checked = False
        optNFEntradasComCreditoProdutoEssencial.Checked = False

        ' All filter buttons start disabled and are re-enabled per check further down.
        btnCFOP.Enabled = False
        btnCFOPNao.Enabled = False
        btnCSTCAD.Enabled = False
        btnProdutoFiltro.Enabled = False
        btnCSTXML.Enabled = False
        MnuSituacaoDoSATs.Enabled = False
        cmbTipoDocumento.Enabled = True
        cmbTipoRelatorio.Enabled = True

        ' Clearing filters also resets the SAT situations and empties the grid, so no result stays
        ' on screen under a different check.
        btnLimparFiltros_Click(btnLimparFiltros, e)

        If Not sender Is Nothing Then

            ' The sender is assumed to be a ToolStripMenuItem; its caption is kept in
            ' PegaCaptionBotao and shown in lblStatus on refresh.
            DirectCast(sender, ToolStripMenuItem).Checked = True
            PegaCaptionBotao = sender.Text

            If optXMLEscrituracao.Checked Or optXML_VERSUS_Escrituracao.Checked Then
                btnCFOP.Enabled = True
                btnCFOPNao.Enabled = True


                btnCSTCAD.Enabled = True
                btnCSTXML.Enabled = False
                btnProdutoFiltro.Enabled = True

                optNFC_EscrituracaoVsCadastro.Checked = False
            ElseIf optPisCofins_ECF.Checked Then

                btnProdutoFiltro.Enabled = True
                btnCSTXML.Enabled = True
                cmbTipoRelatorio.Enabled = False

                optNFC_EscrituracaoVsCadastro.Checked = False
            ElseIf optPisCofins_SAT.Checked Then

                cmbTipoRelatorio.Enabled = False
                MnuSituacaoDoSATs.Enabled = True

                ' The SAT check and both ICMS-exclusion checks start with all three SAT situations
                ' selected, undoing the reset done by btnLimparFiltros_Click.
                optSATCancelado.Checked = True
                optSATRegular.Checked = True
                optSATXMLDeCancelamento.Checked = True

                optNFC_EscrituracaoVsCadastro.Checked = False
                optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked = False
                optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked = False
            ElseIf optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Then

                cmbTipoRelatorio.Enabled = False
                MnuSituacaoDoSATs.Enabled = True

                optSATCancelado.Checked = True
                optSATRegular.Checked = True
                optSATXMLDeCancelamento.Checked = True

                optNFC_EscrituracaoVsCadastro.Checked = False
                optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked = False
                optPisCofins_SAT.Checked = False

            ElseIf optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked Then

                cmbTipoRelatorio.Enabled = False
                MnuSituacaoDoSATs.Enabled = True

                optSATCancelado.Checked = True
                optSATRegular.Checked = True
                optSATXMLDeCancelamento.Checked = True

                optNFC_EscrituracaoVsCadastro.Checked = False
                optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked = False
                optPisCofins_SAT.Checked = False
            ElseIf optNFC_EscrituracaoVsCadastro.Checked Then
                cmbTipoRelatorio.Enabled = False
            ElseIf optRelNCM_EscrituracaoVsCadastro.Checked Then
                cmbTipoRelatorio.Enabled = False
            End If

        End If

    End Sub


    ''' <summary>
    ''' Also called from MarcaDesmarcaOpcoesDivergencias whenever a divergence check is clicked.
    ''' </summary>
    Private Sub btnLimparFiltros_Click(sender As Object, e As EventArgs) Handles btnLimparFiltros.Click
        txtCFOP.Text = ""
        txtCFOPNAO.Text = ""
        txtProdutoFiltro.Text = ""
        ' Recomputes whether btnLimparFiltros is enabled now that the three filter texts are
        ' empty.
        txtFiltros_Click(sender, e)
        optSATCancelado.Checked = False
        optSATRegular.Checked = False
        optSATXMLDeCancelamento.Checked = False
        LimpaGrid()
    End Sub

    Private Sub txtFiltros_Click(sender As Object, e As EventArgs) Handles txtCFOP.TextChanged, txtCFOPNAO.TextChanged, txtProdutoFiltro.TextChanged

        ' Enabled when any of the three filter boxes has non-blank text; whitespace alone counts
        ' as empty.
        If txtCFOP.Text.Trim.Length <> 0 Or txtCFOPNAO.Text.Trim.Length <> 0 Or txtProdutoFiltro.Text.Trim.Length <> 0 Then
            btnLimparFiltros.Enabled = True
        Else
            btnLimparFiltros.Enabled = False
        End If

    End Sub

    Private Sub LimpaGrid()
        ' Unbinding first and then clearing columns leaves Columns.Count at 0, which
        ' btnRefresh_Click uses to keep print and export disabled.
        dtg.DataSource = Nothing
        dtg.Columns.Clear()
    End Sub

    ''' <summary>
    ''' Each click toggles the clicked SAT situation and unchecks btnQuebraSeqSPED; the grid is
    ''' cleared first so it never shows results for a different selection. sender.Name is resolved
    ''' by late binding.
    ''' </summary>
    Private Sub MarcaDesmarcaSituacoesSAT(sender As Object, e As EventArgs) Handles optSATCancelado.Click, optSATRegular.Click, optSATXMLDeCancelamento.Click
        LimpaGrid()
        If sender.Name = "optSATCancelado" And optSATCancelado.Checked = True Then
            optSATCancelado.Checked = False
            btnQuebraSeqSPED.Checked = False
        ElseIf sender.Name = "optSATCancelado" And optSATCancelado.Checked = False Then
            optSATCancelado.Checked = True
            btnQuebraSeqSPED.Checked = False
            btnQuebraSeqSPED.Checked = False
        ElseIf sender.Name = "optSATQuebraDeSequencial" And optSATQuebraDeSequencial.Checked = False Then
            optSATQuebraDeSequencial.Checked = True
            btnQuebraSeqSPED.Checked = False
        ElseIf sender.Name = "optSATRegular" And optSATRegular.Checked = True Then
            optSATRegular.Checked = False
            btnQuebraSeqSPED.Checked = False
        ElseIf sender.Name = "optSATRegular" And optSATRegular.Checked = False Then
            optSATRegular.Checked = True
            btnQuebraSeqSPED.Checked = False
        ElseIf sender.Name = "optSATXMLDeCancelamento" And optSATXMLDeCancelamento.Checked = True Then
            optSATXMLDeCancelamento.Checked = False
            btnQuebraSeqSPED.Checked = False
        ElseIf sender.Name = "optSATXMLDeCancelamento" And optSATXMLDeCancelamento.Checked = False Then
            optSATXMLDeCancelamento.Checked = True
            btnQuebraSeqSPED.Checked = False
        End If


    End Sub
    ''' <summary>
    ''' Runs the ECF or SAT PIS/COFINS CST comparison after two Yes/No prompts: No to the first
    ''' cancels, and Yes to the second sets Dif to "S" so only divergent rows are requested.
    ''' </summary>
    Private Sub Divergencias_PISCOFINS()

        Dim Dif As String = "N"
        Dim TituloRelatorio As String = "Divergências entre os CSTs do PIS/COFINS das ECFs e a Escrituração"
        If optPisCofins_SAT.Checked Then
            TituloRelatorio = "Divergências entre os CSTs do PIS/COFINS do XML E-Sat e o Cadastro"
        End If
        If MsgBox("Deseja imprimir o Relatório de " & TituloRelatorio & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        If MsgBox("Deseja imprimir somente as divergências?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then Dif = "S"

        Cursor = Cursors.WaitCursor

        Dim Ano As String
        Dim Mes As String

        Try
            Mes = Format(dtpCompetencia.Value.Month, "00")
            Ano = Format(dtpCompetencia.Value.Year, "0000")

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' ECF uses PrRFDECFDifFederal; SAT switches to PrTORROREXDivergSAT and puts
            ' @TipoRelatorio first, "3" for Analítico and "5" for Sintético.
            SQL = "EXEC PrRFDECFDifFederal" & Space(1)
            If optPisCofins_SAT.Checked Then
                SQL = "EXEC PrTORROREXDivergSAT" & Space(1)

                If cmbTipoRelatorio.Text = "Analítico" Then
                    SQL = SQL & "@TipoRelatorio = '3'" & Space(1) & ","
                ElseIf cmbTipoRelatorio.Text = "Sintético" Then
                    SQL = SQL & "@TipoRelatorio = '5'" & Space(1) & ","
                End If

            End If

            ' Val drops the padding, so month "03" is sent as @Mes = 3. For SAT Analítico with
            ' only divergences the text reads "EXEC PrTORROREXDivergSAT @TipoRelatorio = '3'
            ' ,@CaixaEntrada = ..., @Ano = ..., @Mes = 3, @Dif = 'S' ".
            SQL = SQL & "@CaixaEntrada = " & aspas(CaixaEntrada) & "," & Space(1)
            SQL = SQL & "@Ano = " & Val(Ano) & "," & Space(1)
            SQL = SQL & "@Mes = " & Val(Mes) & "," & Space(1)
            SQL = SQL & "@Dif = " & aspas(Dif) & Space(1)

            ' Parameters are cleared before the optional one because OleDb binds "?" placeholders
            ' by position, not by name.
            cmd.Parameters.Clear()
            ' The CF-e number filter is appended only when txtNroNF has text.
            If txtNroNF.Text <> "" Then
                SQL = SQL & ", @NUM_CFE = ?"
                cmd.Parameters.AddWithValue("@NUM_CFE", txtNroNF.Text)
            End If


            ' A timeout of 0 makes the command wait without limit for the procedure to finish.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL

            Dim ds As New DataSet, da As New OleDbDataAdapter
            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            ProgressBar1.Maximum = dtg.Rows.Count
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True


            ' Binding to the "Tabela" table of the DataSet lets the grid generate its columns from
            ' the procedure's result.
            dtg.DataSource = ds
            dtg.DataMember = "Tabela"

            Cursor = Cursors.Default


        Catch ex As OleDbException
            ' Database errors and all other errors are shown in separate message boxes, and the
            ' grid keeps whatever it showed before.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Runs on success and on error alike: parameters are cleared for the next query, the
            ' connection is closed if it was opened, and the cursor is restored.
            cmd.Parameters.Clear()
            If DB.State = ConnectionState.Open Then DB.Close()
            Cursor = Cursors.Default
        End Try

    End Sub


End Class
