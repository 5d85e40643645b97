Partial Public Class frmGerarC197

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
        If cmbObservacoesC195.Text.Trim.Length = 0 Then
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
    ''' the code and observation from the screen, the origin "0" of the adjustments typed here.
    ''' </summary>
    Private Function AjusteDaLinha(ByVal Linha As DataGridViewRow) As AjusteDocumentoFiscal
        Dim Ajuste As AjusteDocumentoFiscal = AjusteDocumentoFiscal.DaLinha(Bloco, "19", CaixaEntrada, txtCompetencia.Value, Linha)
        Ajuste.DefineCodigoEObservacao(cmbCOD_AJ.Text, cmbObservacoesC195.Text)
        Ajuste.OrigemTela = If(OrigemTela.Trim.Length = 0, "0", OrigemTela.Trim)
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
            AjusteDocumentoFiscal.Gravar(MySettingsConnectionStringCENTRALIZADOR, DataGridView1.SelectedRows.Cast(Of DataGridViewRow).Select(Function(Linha) AjusteDocumentoFiscal.DaLinha(Bloco, "19", CaixaEntrada, txtCompetencia.Value, Linha)).ToList, True)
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

End Class
