''' <summary>
''' The tabs of the adjustments of the PIS (M215) and COFINS (M615) calculation base: checks before
''' saving, a row entered loads its adjustment, delete, mark not to be used, Excel and close, as the
''' M220/M620 tabs do, through M215M615.
''' </summary>
Partial Public Class frmRFDM220M620

    Private Function NovoM215M615() As M215M615
        Return New M215M615(Ano, Mes, CaixaEntradaMatriz, If(TSPED = "S", CaixaEntrada, ""))
    End Function

    ''' <summary>Contribution code, description, adjustment code and CST are required; the first one missing is shown.</summary>
    Private Function ConsistenciasBase(ByVal CodContribuicao As ComboBox, ByVal Descricao As TextBox, ByVal CodAjuste As ComboBox, ByVal CST As ComboBox) As Boolean
        Dim Erro As String = ""
        If CodContribuicao.SelectedIndex = -1 Then
            Erro = "Código do Tipo de Crédito é Obrigatório"
        ElseIf Descricao.Text.Trim.Length = 0 Then
            Erro = "Entre com a Descrição Resumida"
        ElseIf CodAjuste.Text.Trim.Length < 2 Then
            Erro = "Código do Ajuste é obrigatório"
        ElseIf CST.Text.Trim.Length < 2 Then
            Erro = "CST é obrigatório"
        End If
        If Erro = "" Then Return True
        MsgBox(Erro, MsgBoxStyle.Information, "MENSAGEM")
        Return False
    End Function

    Private Function ConsistenciasM215() As Boolean
        Return ConsistenciasBase(cmbCodContribuicaoM215, txtDESCR_AJM215, cmbCOD_AJM215, cmbCST_PIS)
    End Function

    Private Function ConsistenciasM615() As Boolean
        Return ConsistenciasBase(cmbCodContribuicaoM615, txtDESCR_AJM615, cmbCOD_AJM615, cmbCST_COFINS)
    End Function

    Private Shared Sub PosicionaPorCodigo(ByVal Combo As ComboBox, ByVal Codigo As String, ByVal Tamanho As Integer)
        For i As Integer = 0 To Combo.Items.Count - 1
            If Mid(Combo.Items(i).ToString, 1, Tamanho) = Codigo Then
                Combo.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Sub dtg_RowEnterM215(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dtgM215.RowEnter
        If e.RowIndex < 0 Then Exit Sub
        gp.Enabled = True
        Acao = "A"
        LimpaTelaValores("215")
        Dim M215_615 As M215M615 = NovoM215M615()
        M215_615.COD_CONT = dtgM215.Rows(e.RowIndex).Cells("COD_CONT").Value.ToString
        M215_615.COD_AJ_BC = dtgM215.Rows(e.RowIndex).Cells("COD_AJ_BC").Value.ToString
        M215_615.NUM_DOC = dtgM215.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString
        If Not M215_615.SelectRegistroM215() Then Exit Sub
        PosicionaPorCodigo(cmbCodContribuicaoM215, M215_615.COD_CONT, 2)
        PosicionaPorCodigo(cmbIND_AJM215, M215_615.IND_AJ_BC, 1)
        PosicionaPorCodigo(cmbCOD_AJM215, M215_615.COD_AJ_BC, 2)
        PosicionaPorCodigo(cmbCST_PIS, M215_615.CST, 2)
        txtNUM_DOCM215.Text = M215_615.NUM_DOC
        txtVL_AJM215.Text = M215_615.VL_AJ_BC
        If IsDate(M215_615.DT_REF) Then dtpDT_REFM215.Value = CDate(M215_615.DT_REF)
        txtDESCR_AJM215.Text = M215_615.DESCR_AJ_BC
        txtCOD_CTAM215.Text = M215_615.COD_CTA
        txtINFO_COMPLM215.Text = M215_615.INFO_COMPL
        btnExcluirM215.Enabled = True
        TrataCamposChaveM215(True)
    End Sub

    Private Sub dtg_RowEnterM615(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dtgM615.RowEnter
        If e.RowIndex < 0 Then Exit Sub
        GroupBox1.Enabled = True
        Acao = "A"
        LimpaTelaValores("615")
        Dim M215_615 As M215M615 = NovoM215M615()
        M215_615.COD_CONT = dtgM615.Rows(e.RowIndex).Cells("COD_CONT").Value.ToString
        M215_615.COD_AJ_BC = dtgM615.Rows(e.RowIndex).Cells("COD_AJ_BC").Value.ToString
        M215_615.NUM_DOC = dtgM615.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString
        If Not M215_615.SelectRegistroM615() Then Exit Sub
        PosicionaPorCodigo(cmbCodContribuicaoM615, M215_615.COD_CONT, 2)
        PosicionaPorCodigo(cmbIND_AJM615, M215_615.IND_AJ_BC, 1)
        PosicionaPorCodigo(cmbCOD_AJM615, M215_615.COD_AJ_BC, 2)
        PosicionaPorCodigo(cmbCST_COFINS, M215_615.CST, 2)
        txtNUM_DOCM615.Text = M215_615.NUM_DOC
        txtVL_AJM615.Text = M215_615.VL_AJ_BC
        If IsDate(M215_615.DT_REF) Then dtpDT_REFM615.Value = CDate(M215_615.DT_REF)
        txtDESCR_AJM615.Text = M215_615.DESCR_AJ_BC
        txtCOD_CTAM615.Text = M215_615.COD_CTA
        txtINFO_COMPLM615.Text = M215_615.INFO_COMPL
        btnExcluirM615.Enabled = True
        TrataCamposChaveM615(True)
    End Sub

    Private Sub btnExcluirM215_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcluirM215.Click, btnExcluirM615.Click
        Dim PIS As Boolean = sender Is btnExcluirM215
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Not If(PIS, ConsistenciasM215(), ConsistenciasM615()) Then Exit Sub
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Dim M215_615 As M215M615 = NovoM215M615()
        M215_615.COD_CONT = Mid(If(PIS, cmbCodContribuicaoM215, cmbCodContribuicaoM615).Text, 1, 2)
        M215_615.COD_AJ_BC = If(PIS, cmbCOD_AJM215, cmbCOD_AJM615).Text.Trim.Substring(0, 2)
        M215_615.NUM_DOC = If(PIS, txtNUM_DOCM215, txtNUM_DOCM615).Text.Trim
        M215_615.DESCR_AJ_BC = If(PIS, txtDESCR_AJM215, txtDESCR_AJM615).Text
        If Not If(PIS, M215_615.ExcluirRegistroM215(False), M215_615.ExcluirRegistroM615(False)) Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        Else
            HouveRegSalvo = True
        End If
        If PIS Then btnRefreshAjusteM215_Click(sender, e) Else btnRefreshAjusteM615_Click(sender, e)
    End Sub

    ''' <summary>Toggles the "not to be used" mark of the selected automatic adjustment, in M215 and M615.</summary>
    Private Sub btnNaoUtilizarM215_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNaoUtilizarM215.Click, btnNaoUtilizarM615.Click
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Essa opção irá Inutilizar os Ajustes Automáticos dos Registros M215 e M615." & vbCrLf & "Dseja Continuar?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, Nothing) = MsgBoxResult.No Then Exit Sub
        Dim Grade As DataGridView = If(sender Is btnNaoUtilizarM215, dtgM215, dtgM615)
        If Grade.SelectedRows.Count <> 1 Then Exit Sub
        Dim Linha As DataGridViewRow = Grade.SelectedRows(0)
        Dim M215_615 As M215M615 = NovoM215M615()
        M215_615.COD_CONT = Linha.Cells("COD_CONT").Value.ToString
        M215_615.COD_AJ_BC = Linha.Cells("COD_AJ_BC").Value.ToString
        M215_615.NUM_DOC = Linha.Cells("NUM_DOC").Value.ToString
        M215_615.NaoUtilizarM215M615(If(Linha.Cells("NaoUtilizado").Value.ToString = "X", "", "X"))
        btnRefreshAjusteM215_Click(sender, e)
        btnRefreshAjusteM615_Click(sender, e)
        dtgM215.ClearSelection()
        dtgM615.ClearSelection()
    End Sub

    Private Sub btnExcelM215_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcelM215.Click, btnExcelM615.Click
        Dim Grade As DataGridView = If(sender Is btnExcelM215, dtgM215, dtgM615)
        If Grade.Rows.Count = 0 Then
            MsgBox("Não há Registros na Grid para serem Exportados!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja exportar as informações da Grid para Excel?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Funcoes.ExportToExcel(Grade, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSairM215_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSairM215.Click, btnSairM615.Click
        Close()
        Dispose()
    End Sub

End Class
