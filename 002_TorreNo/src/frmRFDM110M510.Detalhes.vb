Partial Public Class frmRFDM110M510
    Inherits System.Windows.Forms.Form

    ''' <summary>The number of the detail (M115 / M515) chosen in its grid; empty for a new one.</summary>
    Private SequencialM115 As String = ""
    Private SequencialM515 As String = ""

    ''' <summary>
    ''' The adjustment chosen on the M110 (Pis) or M510 tab, as key of its details; Nothing while
    ''' none is chosen (no adjustment code).
    ''' </summary>
    Private Function AjusteDosDetalhes(ByVal Pis As Boolean) As M110M510
        Dim CodAj As String = If(Pis, cmbCOD_AJM110, cmbCOD_AJM510).Text.Trim
        If CodAj.Length < 2 Then Return Nothing
        Dim Ajuste As New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada)
        Ajuste.COD_CRED = Mid(If(Pis, cmbCodCredM110, cmbCodCredM510).Text, 1, 3)
        Ajuste.IND_CRED_ORI = Mid(If(Pis, cmbIndCredOriM110, cmbIndCredOriM510).Text, 1, 1)
        Ajuste.COD_AJ = CodAj.Substring(0, 2)
        Ajuste.NUM_DOC = If(Pis, txtNUM_DOCM110, txtNUM_DOCM510).Text.Trim
        Ajuste.ALIQ_PIS = txtAliquotaM110.Text
        Ajuste.ALIQ_COFINS = txtAliquotaM510.Text
        Return Ajuste
    End Function

    Private Sub btnM115Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM115Refresh.Click
        LimpaTelaValores("M115")
        SequencialM115 = ""
        Dim Ajuste As M110M510 = AjusteDosDetalhes(True)
        If Ajuste Is Nothing Then
            dgvM115.DataSource = Nothing
            Exit Sub
        End If
        Ajuste.PopulaGridM115(dgvM115)
        If dgvM115.Columns.Count > 0 Then FormataDataGridView(dgvM115)
    End Sub

    Private Sub btnM515Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM515Refresh.Click
        LimpaTelaValores("M515")
        SequencialM515 = ""
        Dim Ajuste As M110M510 = AjusteDosDetalhes(False)
        If Ajuste Is Nothing Then
            dgvM515.DataSource = Nothing
            Exit Sub
        End If
        Ajuste.PopulaGridM515(dgvM515)
        If dgvM515.Columns.Count > 0 Then FormataDataGridView(dgvM515)
    End Sub

    Private Sub btnM115Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM115Novo.Click
        LimpaTelaValores("M115")
        SequencialM115 = ""
    End Sub

    Private Sub btnM515Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM515Novo.Click
        LimpaTelaValores("M515")
        SequencialM515 = ""
    End Sub

    Private Sub btnM115Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM115Salvar.Click
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim Ajuste As M110M510 = AjusteDosDetalhes(True)
        If Ajuste Is Nothing Then
            MsgBox("Selecione o Ajuste M110 ao Qual o Detalhamento Pertence", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Ajuste.SalvarRegistroM115(SequencialM115, Mid(cmbM115CST_PIS.Text, 1, 2), txtDET_VALOR_AJ_M115.Text, txtDET_BC_CRED_M115.Text, txtDET_ALIQ_M115.Text,
                                     txtDT_OPER_AJ_M115.Text, txtDESC_AJ_M115.Text.Trim, txtM115COD_CTA.Text.Trim, txtINFO_COMPL_M115.Text.Trim) Then
            HouveRegSalvo = True
        Else
            MsgBox("Atualização Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnM115Refresh_Click(sender, e)
    End Sub

    Private Sub btnM515Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM515Salvar.Click
        If OperacaoProibida Then
            MsgBox("Não é Possivel Salvar Valores Pois Esta Não é uma Competência Aberta", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Dim Ajuste As M110M510 = AjusteDosDetalhes(False)
        If Ajuste Is Nothing Then
            MsgBox("Selecione o Ajuste M510 ao Qual o Detalhamento Pertence", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        If Ajuste.SalvarRegistroM515(SequencialM515, Mid(cmbM515CST_COFINS.Text, 1, 2), txtDET_VALOR_AJ_M515.Text, txtDET_BC_CRED_M515.Text, txtDET_ALIQ_M515.Text,
                                     txtDT_OPER_AJ_M515.Text, txtDESC_AJ_M515.Text.Trim, txtM515COD_CTA.Text.Trim, txtINFO_COMPL_M515.Text.Trim) Then
            HouveRegSalvo = True
        Else
            MsgBox("Atualização Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnM515Refresh_Click(sender, e)
    End Sub

    Private Sub btnM115Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM115Excluir.Click
        Dim Ajuste As M110M510 = AjusteDosDetalhes(True)
        If Ajuste Is Nothing OrElse SequencialM115.Length = 0 Then Exit Sub
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If Ajuste.ExcluirRegistroM115(SequencialM115) Then
            HouveRegSalvo = True
        Else
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnM115Refresh_Click(sender, e)
    End Sub

    Private Sub btnM515Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM515Excluir.Click
        Dim Ajuste As M110M510 = AjusteDosDetalhes(False)
        If Ajuste Is Nothing OrElse SequencialM515.Length = 0 Then Exit Sub
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        If Ajuste.ExcluirRegistroM515(SequencialM515) Then
            HouveRegSalvo = True
        Else
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If
        btnM515Refresh_Click(sender, e)
    End Sub

    ''' <summary>Puts the detail of the row entered into the fields (the CST combo by its two-digit prefix).</summary>
    Private Sub CarregaDetalhe(ByVal dgv As DataGridView, ByVal Linha As Integer, ByVal CST As ComboBox, ByVal ColunaCST As String, ByVal Campos As Control())
        If Linha < 0 OrElse Linha >= dgv.Rows.Count Then Exit Sub
        Dim Celula = Function(c As String) If(dgv.Rows(Linha).Cells(c).Value, "").ToString.Trim
        CST.SelectedIndex = -1
        For i As Integer = 0 To CST.Items.Count - 1
            If Mid(CST.Items(i).ToString, 1, 2) = Celula(ColunaCST) Then
                CST.SelectedIndex = i
                Exit For
            End If
        Next
        Dim Colunas() As String = {"DET_VALOR_AJ", "DET_BC_CRED", "DET_ALIQ", "DT_OPER_AJ", "DESC_AJ", "COD_CTA", "INFO_COMPL"}
        For i As Integer = 0 To Colunas.Length - 1
            Dim Texto As String = Celula(Colunas(i))
            If i < 3 Then Texto = Format(PisCofins3.Valor(dgv.Rows(Linha).Cells(Colunas(i)).Value), "###,###,##0.00")
            If TypeOf Campos(i) Is DateTimePicker Then
                If IsDate(Texto) Then DirectCast(Campos(i), DateTimePicker).Value = CDate(Texto)
            Else
                Campos(i).Text = Texto
            End If
        Next
    End Sub

    Private Sub dgvM115_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM115.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        CarregaDetalhe(dgvM115, e.RowIndex, cmbM115CST_PIS, "CST_PIS", {txtDET_VALOR_AJ_M115, txtDET_BC_CRED_M115, txtDET_ALIQ_M115, txtDT_OPER_AJ_M115, txtDESC_AJ_M115, txtM115COD_CTA, txtINFO_COMPL_M115})
        SequencialM115 = If(dgvM115.Rows(e.RowIndex).Cells("Sequencial").Value, "").ToString.Trim
        btnM115Excluir.Enabled = True
    End Sub

    Private Sub dgvM515_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvM515.CellEnter
        If e.RowIndex < 0 Then Exit Sub
        CarregaDetalhe(dgvM515, e.RowIndex, cmbM515CST_COFINS, "CST_COFINS", {txtDET_VALOR_AJ_M515, txtDET_BC_CRED_M515, txtDET_ALIQ_M515, txtDT_OPER_AJ_M515, txtDESC_AJ_M515, txtM515COD_CTA, txtINFO_COMPL_M515})
        SequencialM515 = If(dgvM515.Rows(e.RowIndex).Cells("Sequencial").Value, "").ToString.Trim
        btnM515Excluir.Enabled = True
    End Sub

    ''' <summary>Exports the grid of the button's tab to Excel.</summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel_M110.Click, btnExcel_M510.Click, btnExcelM115.Click, btnExcelM515.Click
        Dim Grade As DataGridView = If(sender Is btnExcel_M110, dtgM110, If(sender Is btnExcel_M510, dtgM510, If(sender Is btnExcelM115, dgvM115, dgvM515)))
        If Grade.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados/Selecionados Para Exportar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Funcoes.ExportToExcel(Grade, "", False, False)
    End Sub

    ''' <summary>Shows the month's gross revenue split (register 0111), by which shared credits are apportioned.</summary>
    Private Sub btnMostrarR0111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMostrarR0111_PIS.Click, btnMostrarR0111_COFINS.Click
        Dim Receitas As DataRow = New M110M510(Ano, Mes, CaixaEntradaMatriz, CaixaEntrada).RecuperaR0111()
        If Receitas Is Nothing Then Exit Sub
        Dim Valor = Function(c As String) Format(PisCofins3.Valor(Receitas(c)), "###,###,##0.00")
        MsgBox("Registro 0111 - Receita Bruta" & vbNewLine & vbNewLine &
               "Não Cumulativa Tributada Mercado Interno: " & Valor("REC_BRU_NCUM_TRIB_MI") & vbNewLine &
               "Não Cumulativa Não Tributada Mercado Interno: " & Valor("REC_BRU_NCUM_NT_MI") & vbNewLine &
               "Não Cumulativa de Exportação: " & Valor("REC_BRU_NCUM_EXP") & vbNewLine &
               "Cumulativa: " & Valor("REC_BRU_CUM") & vbNewLine &
               "Total: " & Valor("REC_BRU_TOTAL"), MsgBoxStyle.Information, "MENSAGEM")
    End Sub

    Private Sub btnSairGeral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
