''' <summary>
''' Menu items of the screen that no piece handled: the IPI copy of the grid's popup menu, the
''' PIS/COFINS base x discount adjustments and the resending of SAT coupons to "Intervenção".
''' </summary>
Partial Public Class frmTurboSpedImpMovDOC

    ''' <summary>
    ''' "Copiar Valor do IPI" (offered for the error "[Aliquota IPI] => Inválido para CST de IPI não
    ''' Tributada."): like "Copiar Valor de IPI + ICMS-ST", the IPI amount of the row is added to
    ''' C170_VL_OUT_DA of each selected cell of that column, and the row is marked to be saved.
    ''' </summary>
    Private Sub btnCopiarValorIPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiarValorIPI.Click
        For iSelect As Integer = 0 To DataGridView1.SelectedCells.Count() - 1
            Dim Celula As DataGridViewCell = DataGridView1.SelectedCells(iSelect)
            Dim NomeColuna As String = DataGridView1.Columns(Celula.ColumnIndex).Name
            If NomeColuna <> "C170_VL_OUT_DA" Then
                MsgBox("Não é possível copiar o Valor do IPI para Essa coluna", MsgBoxStyle.Exclamation, "ERRO")
                Exit Sub
            End If
            Dim Linha As DataGridViewRow = DataGridView1.Rows(Celula.RowIndex)
            Linha.Cells(NomeColuna).Value = Format(CDbl(Val(Linha.Cells(NomeColuna).Value.ToString.Replace(",", ".")) + Val(Linha.Cells("C170_VL_IPI").Value.ToString.Replace(",", "."))), "#,##0.00")
            Linha.Cells("FlagSalvar").Value = "S"
        Next
    End Sub

    Private Sub btnBasePISCOFINSDescontoTirar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBasePISCOFINSDescontoTirar.Click
        AjustaBasePISCOFINSDesconto(-1)
    End Sub

    Private Sub btnBasePISCOFINSDescontoDevolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBasePISCOFINSDescontoDevolver.Click
        AjustaBasePISCOFINSDesconto(1)
    End Sub

    ''' <summary>
    ''' The PIS and COFINS columns of the document model: discount, base, rate and amount
    ''' (C170 for the documents, the SAT item for 59, C481/C485 for ECFs).
    ''' </summary>
    Private Function ColunasPISCOFINSDesconto() As String()()
        If TipoDocumento = "59" Then
            Return New String()() {New String() {"VL_DESC", "VL_BC_PIS", "ALIQ_PIS", "VL_PIS"},
                                   New String() {"VL_DESC", "VL_BC_COFINS", "ALIQ_COFINS", "VL_COFINS"}}
        ElseIf TipoDocumento = "2D" Then
            Return New String()() {New String() {"C481_VL_DESC", "C481_VL_BC_PIS", "C481_ALIQ_PIS", "C470_VL_PIS"},
                                   New String() {"C485_VL_DESC", "C485_VL_BC_COFINS", "C485_ALIQ_COFINS", "C470_VL_COFINS"}}
        End If
        Return New String()() {New String() {"C170_VL_DESC", "C170_VL_BC_PIS", "C170_ALIQ_PIS", "C170_VL_PIS"},
                               New String() {"C170_VL_DESC", "C170_VL_BC_COFINS", "C170_ALIQ_COFINS", "C170_VL_COFINS"}}
    End Function

    ''' <summary>
    ''' Takes the item's discount out of (Sinal -1) or back into (Sinal 1) the PIS and COFINS bases
    ''' of the selected lines, recomputes both amounts from their rates and marks the lines to be
    ''' saved. Example: base 100, discount 10, rate 2 taken out gives base 90.00 and PIS 1.80.
    ''' </summary>
    Private Sub AjustaBasePISCOFINSDesconto(ByVal Sinal As Integer)
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Colunas As String()() = ColunasPISCOFINSDesconto()
        If Not DataGridView1.Columns.Contains(Colunas(0)(0)) Or Not DataGridView1.Columns.Contains(Colunas(1)(0)) Then
            MsgBox("A Grid Não Possui a Coluna do Desconto do Item", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Linhas As New List(Of Integer)
        For Each Celula As DataGridViewCell In DataGridView1.SelectedCells
            If Not Linhas.Contains(Celula.RowIndex) Then Linhas.Add(Celula.RowIndex)
        Next

        For Each Indice As Integer In Linhas
            Dim Linha As DataGridViewRow = DataGridView1.Rows(Indice)
            For Each Imposto As String() In Colunas
                Dim Base As Double = Val(Linha.Cells(Imposto(1)).Value.ToString.Replace(",", ".")) + Sinal * Val(Linha.Cells(Imposto(0)).Value.ToString.Replace(",", "."))
                Linha.Cells(Imposto(1)).Value = Format(Base, "##0.00")
                Linha.Cells(Imposto(3)).Value = Format((Val(Linha.Cells(Imposto(1)).Value.ToString.Replace(",", ".")) * Val(Linha.Cells(Imposto(2)).Value.ToString.Replace(",", "."))) / 100, "##0.00")
            Next
            Linha.Cells("FlagSalvar").Value = "S"
        Next
    End Sub

    ''' <summary>
    ''' "Reenviar Registros SAT para Status 'Intervenção'": the SAT counterpart of "Reenviar" (which
    ''' does the same for the other models and ECFs): each selected coupon in "Corretos" gets the
    ''' error "Reenviado Novamente Por Opçao do Operador" in Buffer_C800_Erros for its items and goes
    ''' back to status "I".
    ''' </summary>
    Private Sub btnReenviarSATIntervencao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReenviarSATIntervencao.Click
        If OperacaoProibida Then MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", MsgBoxStyle.Exclamation, "MENSAGEM") : Exit Sub
        If Me.DataGridView1.SelectedRows.Count = 0 Then MsgBox("Não Existem Registro(s) Relacionados para Reenviar", MsgBoxStyle.Critical, "MENSAGEM") : Exit Sub
        If MsgBox("Reenviar o(s) Registro(s) Agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim AnoTela As String = Format(Me.txtCompetencia.Value.Year, "0000")
        Dim MesTela As String = Format(Me.txtCompetencia.Value.Month, "00")
        Dim Chaves As New List(Of String)
        For i As Integer = 0 To Me.DataGridView1.SelectedRows.Count - 1
            Dim Chave As String = Me.DataGridView1.SelectedRows(i).Cells("CHV_CFE").Value.ToString.Trim
            If Not Chaves.Contains(Chave) Then Chaves.Add(Chave)
        Next

        Dim Filtro As String = " where CaixaEntrada = ? and Ano = ? and Mes = ? and Status = 'C' and CHV_CFE = ?"
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            Me.ProgressBar1.Visible = True
            Me.ProgressBar1.Maximum = Chaves.Count
            For i As Integer = 0 To Chaves.Count - 1
                Me.ProgressBar1.Value = i
                Application.DoEvents()
                For Each Texto As String In New String() {
                    "insert Buffer_C800_Erros (Ano, Mes, CaixaEntrada, CHV_CFE, COD_ITEM, DataHoraValidacao, ColecaoErros)" &
                    " select Ano, Mes, CaixaEntrada, CHV_CFE, COD_ITEM, getdate(), ColecaoErros = '<Erro:X:099> Reenviado Novamente Por Opçao do Operador'" &
                    " from Buffer_C800" & Filtro,
                    "update Buffer_C800 with (rowlock) set Status = 'I'" & Filtro}
                    Dim Comando As New OleDb.OleDbCommand(Texto, DB)
                    Comando.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
                    Comando.Parameters.AddWithValue("@Ano", AnoTela)
                    Comando.Parameters.AddWithValue("@Mes", MesTela)
                    Comando.Parameters.AddWithValue("@CHV_CFE", Chaves(i))
                    Comando.ExecuteNonQuery()
                Next
            Next
            MsgBox("Registro Re-enviados com Sucesso", MsgBoxStyle.Information, "MENSAGEM")
            AjustaTabsBotoes()
        Catch err As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " & err.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
            Me.ProgressBar1.Visible = False
        End Try
    End Sub

End Class
