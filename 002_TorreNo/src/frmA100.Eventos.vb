''' <summary>
''' The service invoices (A100) screen: Novo clears it for a new note, a click on the month's list
''' loads a note with its items, Excluir deletes it; the items' grid takes the PIS/COFINS of each
''' item, the tax worked out as base times rate.
''' </summary>
Partial Public Class frmA100

    ''' <summary>A new note: cleared fields, the items' columns, the usual choices preselected.</summary>
    Public Sub btnNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNovo.Click
        LimpaTela()
        CriaColunasItens()
        If cmbIND_OPER.Items.Count > 0 Then cmbIND_OPER.SelectedIndex = 0
        If cmbIND_PGTO.Items.Count > 0 Then cmbIND_PGTO.SelectedIndex = 0
        gp.Enabled = True
    End Sub

    Private Sub CriaColunasItens()
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()
        For Each Coluna As String In A100.ColunasItens
            If Coluna = "CST_PIS" Or Coluna = "CST_COFINS" Then
                Dim Combo As New DataGridViewComboBoxColumn With {.Name = Coluna, .HeaderText = Coluna.Replace("_", " ")}
                If Coluna = "CST_PIS" Then
                    TORROREXFuncoes.TORROREXMonitorFuncoes.CriaComboTributacaoPIS(Combo, Nothing, Nothing, "T")
                Else
                    TORROREXFuncoes.TORROREXMonitorFuncoes.CriaComboTributacaoCOFINS(Combo, Nothing, Nothing, "T")
                End If
                DataGridItens.Columns.Add(Combo)
            Else
                DataGridItens.Columns.Add(Coluna, Coluna.Replace("_", " "))
            End If
        Next
        DataGridItens.AllowUserToAddRows = False
        DataGridItens.AllowUserToDeleteRows = False
        DataGridItens.RowHeadersVisible = False
    End Sub

    ''' <summary>The note's own fields; the first missing one is shown and gives False.</summary>
    Private Function Consistencias() As Boolean
        Dim Erro As String = ""
        If cmbIND_OPER.SelectedIndex = -1 Then
            Erro = "Informe o Tipo de Operação"
        ElseIf cmbIND_EMIT.SelectedIndex = -1 Then
            Erro = "Informe o Emitente"
        ElseIf cmbCOD_SIT.SelectedIndex = -1 Then
            Erro = "Informe a Situação do Documento"
        ElseIf txtCOD_PART.Text.Trim.Length <> 14 And txtCOD_PART.Text.Trim.Length <> 11 Then
            Erro = "Código do Participante Deve Ser um CNPJ (14) ou CPF (11)"
        ElseIf txtNUM_DOC.Text.Trim.Length = 0 Then
            Erro = "Informe o Número do Documento"
        ElseIf cmbIND_PGTO.SelectedIndex = -1 Then
            Erro = "Informe o Indicador de Pagamento"
        ElseIf A100.Valor(txtVL_DOC.Text) <= 0 Then
            Erro = "Valor do Documento Deve Ser Maior que Zero"
        End If
        If Erro = "" Then Return True
        MsgBox(Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
        Return False
    End Function

    ''' <summary>The key fields of the screen in a new A100 of the month.</summary>
    Private Function NotaDaTela() As A100
        Dim Nota As New A100(CStr(txtCompetencia.Value.Year), CStr(txtCompetencia.Value.Month), CaixaEntrada, modoBackground)
        Nota.IND_OPER = Mid(cmbIND_OPER.Text, 1, 1)
        Nota.IND_EMIT = Mid(cmbIND_EMIT.Text, 1, 1)
        Nota.COD_PART = txtCOD_PART.Text.Trim
        Nota.COD_SIT = Mid(cmbCOD_SIT.Text, 1, 2)
        Nota.SER = txtSER.Text.Trim
        Nota.OSUB = txtSUB.Text.Trim
        Nota.NUM_DOC = txtNUM_DOC.Text.Trim
        Return Nota
    End Function

    Private Shared Sub Posiciona(ByVal Combo As ComboBox, ByVal Codigo As String)
        Combo.SelectedIndex = -1
        If Codigo.Trim = "" Then Exit Sub
        For i As Integer = 0 To Combo.Items.Count - 1
            If Combo.Items(i).ToString.StartsWith(Codigo.Trim & "-") Then Combo.SelectedIndex = i : Exit Sub
        Next
    End Sub

    ''' <summary>Loads the clicked note of the month's list, with its participant and items.</summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            Dim Linha As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
            Dim Celula = Function(c As String) If(Linha.Cells(c).Value, "").ToString.Trim
            btnNovo_Click(sender, e)
            Posiciona(cmbIND_OPER, Celula("IND_OPER"))
            Posiciona(cmbIND_EMIT, Celula("IND_EMIT"))
            Posiciona(cmbCOD_SIT, Celula("COD_SIT"))
            txtCOD_PART.Text = Celula("COD_PART")
            txtSER.Text = Celula("SER")
            txtSUB.Text = Celula("SUB")
            txtNUM_DOC.Text = Celula("NUM_DOC")
            Dim Nota As A100 = NotaDaTela()
            Dim Itens As DataTable = Nota.SelecionaNota()
            txtCHV_NFSE.Text = Nota.CHV_NFSE
            If IsDate(Nota.DT_DOC) Then txtDT_DOC.Value = CDate(Nota.DT_DOC)
            If IsDate(Nota.DT_EXE_SERV) Then txtDT_EXE_SERV.Value = CDate(Nota.DT_EXE_SERV)
            txtVL_DOC.Text = Format(A100.Valor(Nota.VL_DOC), "#,##0.00")
            Posiciona(cmbIND_PGTO, Nota.IND_PGTO)
            txtVL_PIS_RET.Text = Format(A100.Valor(Nota.VL_PIS_RET), "#,##0.00")
            txtVL_COFINS_RET.Text = Format(A100.Valor(Nota.VL_COFINS_RET), "#,##0.00")
            txtVL_ISS.Text = Format(A100.Valor(Nota.VL_ISS), "#,##0.00")
            Posiciona(cmbCodContribuicao, Nota.CodContribuicao)
            Posiciona(cmbCodCred, Nota.CodCred)
            Posiciona(cmbCOD_ATIV_ECON, Nota.COD_ATIV_ECON)
            txtNatRec.Text = Nota.NatRec
            txtCOD_PART_LostFocus(sender, e)
            For Each Item As DataRow In Itens.Rows
                Dim Nova As Integer = DataGridItens.Rows.Add()
                For Each Coluna As String In A100.ColunasItens
                    DataGridItens.Rows(Nova).Cells(Coluna).Value = If(IsDBNull(Item(Coluna)), "", Item(Coluna).ToString.Trim)
                Next
            Next
            TrataCamposChave(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcluir.Click
        If My.Settings.PermNotaServico <> "S" Then
            MsgBox("Voce Não Tem Permissão Para Manutenção de Notas de Serviço.", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If
        If txtNUM_DOC.Enabled Then
            MsgBox("Selecione Uma Nota da Lista Para Excluir", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Try
            NotaDaTela().ExcluirNota()
            MsgBox("Exclusão Efetuada Com Sucesso", MsgBoxStyle.Exclamation, "MENSAGEM")
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>A new item row, its values at zero, made the current one.</summary>
    Public Sub btnNovoItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNovoItem.Click
        If DataGridItens.Columns.Count = 0 Then CriaColunasItens()
        Dim Nova As Integer = DataGridItens.Rows.Add()
        For Each Coluna As String In {"VL_ITEM", "VL_DESC", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS"}
            DataGridItens.Rows(Nova).Cells(Coluna).Value = "0,00"
        Next
        DataGridItens.CurrentCell = DataGridItens.Rows(Nova).Cells("COD_ITEM")
    End Sub

    Private Sub btnExcluirItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcluirItem.Click
        If DataGridItens.CurrentRow Is Nothing Then Exit Sub
        DataGridItens.Rows.Remove(DataGridItens.CurrentRow)
    End Sub

    Private Shared ReadOnly ColunasValor() As String = {"VL_ITEM", "VL_DESC", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS"}

    ''' <summary>An amount typed in a value column must be a number.</summary>
    Private Sub DataGridItens_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DataGridItens.CellValidating
        If Not ColunasValor.Contains(DataGridItens.Columns(e.ColumnIndex).Name) Then Exit Sub
        Dim Digitado As String = If(e.FormattedValue, "").ToString.Trim
        DataGridItens.Rows(e.RowIndex).ErrorText = ""
        If Digitado <> "" AndAlso Not IsNumeric(Digitado) Then
            DataGridItens.Rows(e.RowIndex).ErrorText = "Valor Inválido"
            e.Cancel = True
        End If
    End Sub

    ''' <summary>Values get two decimals; a base or rate changed works out its tax again (base x rate / 100).</summary>
    Private Sub DataGridItens_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridItens.CellEndEdit
        Dim Linha As DataGridViewRow = DataGridItens.Rows(e.RowIndex)
        Dim Nome As String = DataGridItens.Columns(e.ColumnIndex).Name
        If Not ColunasValor.Contains(Nome) Then Exit Sub
        Linha.Cells(Nome).Value = Format(A100.Valor(Linha.Cells(Nome).Value), "#0.00")
        For Each Tributo As String In {"PIS", "COFINS"}
            If Nome = "VL_BC_" & Tributo Or Nome = "ALIQ_" & Tributo Then
                Linha.Cells("VL_" & Tributo).Value = Format(Math.Round(A100.Valor(Linha.Cells("VL_BC_" & Tributo).Value) * A100.Valor(Linha.Cells("ALIQ_" & Tributo).Value) / 100D, 2), "#0.00")
            End If
        Next
    End Sub

    ''' <summary>A CST not in the list shows on the row instead of stopping the screen.</summary>
    Private Sub DataGridItens_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridItens.DataError
        e.ThrowException = False
        If e.RowIndex >= 0 Then DataGridItens.Rows(e.RowIndex).ErrorText = "Valor Não Permitido em " & DataGridItens.Columns(e.ColumnIndex).HeaderText
    End Sub

    Private Sub txtRetencoes_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtVL_PIS_RET.LostFocus, txtVL_COFINS_RET.LostFocus, txtVL_ISS.LostFocus
        Dim Campo As TextBox = CType(sender, TextBox)
        Campo.Text = Format(A100.Valor(Campo.Text), "#,##0.00")
    End Sub

End Class
