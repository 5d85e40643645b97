' Added to join the cell check of the grid that no file handles, as the SEFAZ matrix
' (frmMatrizSefaz.ValidacaoCelulas.vb) checks its own cells: the referential, the period, the CST of IPI, PIS and
' COFINS, and the rates and values.
Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the cell the user edits: a refused value keeps the editor on the cell and shows the
    ''' reason; an accepted one is stored normalised (dates dd/MM/yyyy, rates with two decimals).
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        If Not DataGridView1.IsCurrentCellInEditMode Then Exit Sub

        Dim Coluna As String = DataGridView1.Columns(e.ColumnIndex).Name.Trim
        Dim Valor As String = e.FormattedValue.ToString.Trim
        Dim Erro As String = ""

        If Coluna = "Produto" Then
            If Valor.Length <> 0 Then
                If Not New MatrizProdutos(Diversos.ConnectionStringRFDCAT).SelectReferencial(Valor, "", "", "", Nothing, "") Then
                    Erro = "Produto Referencial Não Existe no Cadastro"
                End If
            End If
            If Erro.Length = 0 Then DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Valor
        ElseIf Coluna = "VigenciaInicio" Then
            If Not IsDate(Valor) Then
                Erro = "Data Vigencia Inicio Inválida"
            ElseIf Not Valor = DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicio").Value.ToString.Trim AndAlso _
                   New MatrizProdutos(Diversos.ConnectionStringRFDCAT).SelectFederal(DataGridView1.Rows(e.RowIndex).Cells("Produto").Value.ToString.Trim, Valor) Then
                Erro = "Vigencia Inicial Ja Existe para o Referencial no Banco de Dados."
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDate(Valor), "dd/MM/yyyy")
                ' A new row takes its start date as key; a loaded row keeps the key it was read with.
                If DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicioPK").Value.ToString.Trim.Length = 0 Then
                    DataGridView1.Rows(e.RowIndex).Cells("VigenciaInicioPK").Value = Format(CDate(Valor), "dd/MM/yyyy")
                End If
            End If
        ElseIf Coluna = "VigenciaFinal" Then
            If Not IsDate(Valor) Then
                Erro = "Data Vigencia Final Inválida"
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(CDate(Valor), "dd/MM/yyyy")
            End If
        ElseIf Coluna.StartsWith("CSTIpi") Or Coluna.StartsWith("CSTPIS") Or Coluna.StartsWith("CSTCOFINS") Then
            Dim Tipo As String = If(Coluna.StartsWith("CSTIpi"), "IPI", If(Coluna.StartsWith("CSTPIS"), "PIS", "COFINS"))
            If Valor.Length <> 0 AndAlso Not Funcoes.ValidaSituacaoTributaria(Tipo, Valor) Then
                Erro = "CST Informado Invalido."
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Valor
            End If
        ElseIf Coluna = "IPI" Or Coluna = "ValorIPIPauta" Or Coluna.EndsWith("Valor") Or Coluna.Contains("Aliq") Then
            If Valor.Length <> 0 AndAlso Funcoes.MyVal(Valor) < 0 Then
                Erro = "Valores Devem Se Igual ou maior que zero."
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(Funcoes.MyVal(Valor), "#0.00")
            End If
        Else
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Valor
        End If

        If Erro.Length <> 0 Then
            e.Cancel = True
            MsgBox(Erro, MsgBoxStyle.Information, "MENSAGEM")
        Else
            DataGridView1.RefreshEdit()
        End If
    End Sub

End Class
