Partial Public Class frmGerarC597

    ''' <summary>
    ''' The document type picks the model and the direction that the lists read: the model is the
    ''' number before "-", and "(Entrada)" is IND_OPER "0", any other type "1".
    ''' </summary>
    Private Sub cmbTipoDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoDocumento.SelectedIndexChanged
        COD_MOD = cmbTipoDocumento.Text.Split("-"c)(0).Trim
        IND_OPER = If(cmbTipoDocumento.Text.Contains("(Entrada)"), "0", "1")
        LimpaGrade()
    End Sub

    ''' <summary>
    ''' Processed entries are listed as "Outros Ajustes" or "Ajustes Automáticos"; items still to
    ''' adjust as "Outros Ajustes" or "Dif. Alíquota". The first option is chosen.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        cmbTipo.Items.Clear()
        cmbTipo.Items.Add("Outros Ajustes")
        If cmbStatus.Text = "Processados" Then
            cmbTipo.Items.Add("Ajustes Automáticos")
        Else
            cmbTipo.Items.Add("Dif. Alíquota")
        End If
        cmbTipo.SelectedIndex = 0
        btnSalvar.Enabled = cmbStatus.Text <> "Processados"
        LimpaGrade()
    End Sub

    Private Sub cmbTipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipo.SelectedIndexChanged
        LimpaGrade()
    End Sub

    ''' <summary>The rows listed belong to the filters chosen before; a new choice clears them.</summary>
    Private Sub LimpaGrade()
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        btnExcluir.Enabled = False
        LimpaTela()
    End Sub

    Private Sub btnLimparFiltros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimparFiltros.Click
        For Each Filtro In {txtCFOP, txtCFOPNao, txtUsoNFEntradaFiltro, txtCSTPisCofins, txtCSTIcms, txtCSTIcmsCADPROD, txtCSTIpi, txtCOD_SIT, txtNCM, txtCodItem}
            Filtro.Text = ""
        Next
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Exportar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(DataGridView1, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the adjustment code and observation chosen on every item selected in the list of
    ''' items still to adjust. With one item the amounts on the screen are written; with several,
    ''' each item's own amounts (own ICMS or ST, as chosen).
    ''' </summary>
    Private Sub btnSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If OperacaoProibida Then
            MsgBox("Competência " + txtCompetencia.Text + " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If cmbStatus.Text = "Processados" Or DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Selecione os Itens Não Processados Que Receberão o Ajuste", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If cmbCOD_AJ.Text.Trim.Length = 0 Or cmbCOD_AJ.Text = "<todos>" Then
            MsgBox("Selecione o Código do Ajuste", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If cmbObservacoesC595.Text.Trim.Length = 0 Then
            MsgBox("Selecione a Observação", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            AjusteDocumentoFiscal.Gravar(MySettingsConnectionStringCENTRALIZADOR, DataGridView1.SelectedRows.Cast(Of DataGridViewRow).Select(Function(Linha) AjusteDaLinha(Linha)).ToList, False)
            MsgBox("Registros Gravados Com Sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The adjustment that saving writes for a row of the list: the document key from the row,
    ''' the code and observation from the screen, the origin "200", the first of those the list of
    ''' processed adjustments shows.
    ''' </summary>
    Private Function AjusteDaLinha(ByVal Linha As DataGridViewRow) As AjusteDocumentoFiscal
        Dim Ajuste As AjusteDocumentoFiscal = AjusteDocumentoFiscal.DaLinha(Bloco, "59", CaixaEntrada, txtCompetencia.Value, Linha)
        Ajuste.DefineCodigoEObservacao(cmbCOD_AJ.Text, cmbObservacoesC595.Text)
        Ajuste.OrigemTela = If(OrigemTela.Trim.Length = 0, "200", OrigemTela.Trim)
        Ajuste.UF = If(cmbUF.SelectedValue, cmbUF.Text).ToString.Trim
        If DataGridView1.SelectedRows.Count = 1 Then
            Ajuste.VL_BC_ICMS = CDec(txtC170_VL_BC_ICMS.Text)
            Ajuste.ALIQ_ICMS = CDec(txtC170_ALIQ_ICMS.Text)
            Ajuste.VL_ICMS = CDec(txtC170_VL_ICMS.Text)
            Ajuste.VL_OUTROS = CDec(txtVL_OUTROS.Text)
        ElseIf RdICMSST.Checked Then
            Ajuste.VL_BC_ICMS = CDec(ValorDaCelula(Linha, "C170_VL_BC_ICMS_ST", ""))
            Ajuste.ALIQ_ICMS = CDec(ValorDaCelula(Linha, "C170_ALIQ_ST", ""))
            Ajuste.VL_ICMS = CDec(ValorDaCelula(Linha, "C170_VL_ICMS_ST", ""))
        Else
            Ajuste.VL_BC_ICMS = CDec(ValorDaCelula(Linha, "C170_VL_BC_ICMSOriginal", "VL_BC_ICMS"))
            Ajuste.ALIQ_ICMS = CDec(ValorDaCelula(Linha, "C170_ALIQ_ICMS", "ALIQ_ICMS"))
            Ajuste.VL_ICMS = CDec(ValorDaCelula(Linha, "C170_VL_ICMS", "VL_ICMS"))
        End If
        Return Ajuste
    End Function

    ''' <summary>Deletes the processed adjustments selected in the list.</summary>
    Private Sub btnExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If OperacaoProibida Then
            MsgBox("Competência " + txtCompetencia.Text + " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If cmbStatus.Text <> "Processados" Or DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Selecione os Registros Processados a Excluir", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Excluir " & DataGridView1.SelectedRows.Count & " Registro(s)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor
            AjusteDocumentoFiscal.Gravar(MySettingsConnectionStringCENTRALIZADOR, DataGridView1.SelectedRows.Cast(Of DataGridViewRow).Select(Function(Linha) AjusteDocumentoFiscal.DaLinha(Bloco, "59", CaixaEntrada, txtCompetencia.Value, Linha)).ToList, True)
        Catch ex As System.Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler. Unchecking the other button raises it a second
    ''' time, and the conditions below keep that repeat harmless.
    ''' </summary>
    Private Sub RdICMSPropio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdICMSST.CheckedChanged, RdICMSPropio.CheckedChanged
        If RdICMSPropio.Checked = True Then
            RdICMSST.Checked = False
        ElseIf RdICMSST.Checked = True Then
            RdICMSPropio.Checked = False
        End If

        ' The fields are reloaded from the values cached for the selected row. This happens
        ' only for "Outros Ajustes" outside the processed list, with exactly one row selected.
        If cmbTipo.Text = "Outros Ajustes" And Not cmbStatus.Text = "Processados" Then
            If DataGridView1.SelectedRows.Count = 1 Then
                LimpaTela()

                If RdICMSPropio.Checked = True Then
                    txtC170_VL_BC_ICMS.Text = VL_BC_ICMS
                    txtC170_ALIQ_ICMS.Text = ALIQ_ICMS
                    txtC170_VL_ICMS.Text = VL_ICMS
                ElseIf RdICMSST.Checked = True Then
                    txtC170_VL_BC_ICMS.Text = VL_BC_ICMS_ST
                    txtC170_ALIQ_ICMS.Text = ALIQ_ICMS_ST
                    txtC170_VL_ICMS.Text = VL_ICMS_ST
                End If
                ' Switching between own and substitution tax always clears the other-values
                ' amount.
                txtVL_OUTROS.Text = "0,00"
            End If
        End If
    End Sub

    Private Sub txtCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        ' Without a connection string the status lookup is skipped and the flag keeps its
        ' previous value.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        ' Year and month are zero-padded for the lookup, so month 3 becomes "03".
        Dim Ano As String = Format(txtCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(txtCompetencia.Value.Month, "00")

        ' The flag is reset before the lookup, so any status other than "A" blocks
        ' calculation, including an empty one.
        OperacaoProibida = False

        'VERIFICA A OPERAÇAO PELO STATUS DA COMPETENCIA

        '********* A escolha da nomenclatura visual utilizado nos GRIDS é totalmente opcional ***********
        '*****************************      (A,F,V,E)      ****************************
        Dim EventoTela As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        Dim ReturnEstrutura As String = ""
        Dim RetornarRegistro As String = ""
        EventoTela.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, ReturnEstrutura, RetornarRegistro, "", "")
        If Not RetornarRegistro = "A" Then
            OperacaoProibida = True
            MsgBox("Competência " + txtCompetencia.Text + " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub

    Private Sub btnImprimirC597_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImprimirC597.Click
        ' With an empty grid no report is built.
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não existem itens na grid para a impressão!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Try
            Dim Relatorio As New TorreNo.Relatorio.DTE113DataTable
            Relatorio.Namespace = "C597"
            For i = 0 To DataGridView1.Rows.Count - 1
                Dim row As TorreNo.Relatorio.DTE113Row = Relatorio.NewRow
                row.COD_MOD = DataGridView1.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                row.COD_AJ_APUR = DataGridView1.Rows(i).Cells("COD_AJ").Value.ToString.Trim
                row.NUM_DOC = DataGridView1.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                row.VL_AJ_ITEM = DataGridView1.Rows(i).Cells("C170_VL_ICMS").Value.ToString.Trim
                row.NUM_ITEM = DataGridView1.Rows(i).Cells("NUM_ITEM").Value.ToString.Trim
                row.COD_PART = DataGridView1.Rows(i).Cells("COD_PART").Value.ToString.Trim
                row.COD_ITEM = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim
                row.SER = DataGridView1.Rows(i).Cells("SER").Value.ToString.Trim
                Relatorio.Rows.Add(row)
            Next

            Dim Dataset As New DataSet
            Dataset.Tables.Add(Relatorio)

            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim Crystal As New rpt_C197
            report = Crystal
            report.SetDataSource(Dataset)
            ' Crystal formula fields take formula text, so the value is wrapped in single
            ' quotes as a string literal.
            report.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & txtCompetencia.Text.Trim & "'"
            report.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & (NomeCaixaEntrada & " - ( " & CaixaEntrada & " )").Replace("'", "''") & "'"

            Dim rptVcRegistros As New rptViewer
            rptVcRegistros.rptDocument = report
            ' The viewer is modal, so the next line runs only after it closes.
            rptVcRegistros.ShowDialog()


        Catch ex As Exception
            MsgBox("Houve erro na impressão do relatório," & ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' This runs when either field loses focus, not on every keystroke. It only reformats and
    ''' recalculates while the status filter is "Não Processados".
    ''' </summary>
    Private Sub txtC170_VL_BC_ICMS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtC170_ALIQ_ICMS.LostFocus, txtC170_VL_BC_ICMS.LostFocus
        If cmbStatus.Text = "Não Processados" Then
            If IsNumeric(txtC170_VL_BC_ICMS.Text.Trim) Then
                txtC170_VL_BC_ICMS.Text = Format(CDec(txtC170_VL_BC_ICMS.Text.Trim), "#,##0.00")
            Else
                txtC170_VL_BC_ICMS.Text = Format(0, "#,##0.00")
            End If

            If IsNumeric(txtC170_ALIQ_ICMS.Text.Trim) Then
                txtC170_ALIQ_ICMS.Text = Format(CDec(txtC170_ALIQ_ICMS.Text.Trim), "#,##0.00")
            Else
                txtC170_ALIQ_ICMS.Text = Format(0, "#,##0.00")
            End If
            ' The tax value is base times rate over 100, rounded by the format to two places.
            ' For example, a base of 1.000,00 at 18,00 gives 180,00. Both fields are
            ' reformatted first, so an empty field counts as 0,00 and the result is 0,00.
            txtC170_VL_ICMS.Text = Format(CDec(txtC170_VL_BC_ICMS.Text.Trim) * CDec(txtC170_ALIQ_ICMS.Text.Trim / 100), "#,##0.00")
        End If
    End Sub
End Class
