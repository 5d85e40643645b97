Partial Public Class frmNF

    ''' <summary>
    ''' The numbers missing in the sequence of each series of the notes listed in the grid (own
    ''' issues, so the movement must be "Saída"): every number between the lowest and the highest of
    ''' the series that no listed note has.
    ''' </summary>
    Private Sub btnNumeroNFInexistentes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNumeroNFInexistentes.Click, btnNumeroNFInexistentes2.Click
        If Me.cmbTipoMovimento.Text <> "Saída" Then
            MsgBox("Para Verificar Números Inexistentes Voce Deve Estar com o Tipo de Movimento Igual a Saída!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Há Registros Listados Para Verificar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        MsgBox(MensagemNumerosInexistentes(DataGridView1), MsgBoxStyle.Information, "MENSAGEM")
    End Sub

    ''' <summary>The missing numbers of each series of the grid (columns Serie and NumeroNFE).</summary>
    Friend Shared Function NumerosInexistentes(ByVal Grid As DataGridView) As SortedDictionary(Of String, List(Of Long))
        Dim Numeros As New SortedDictionary(Of String, SortedSet(Of Long))
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            Dim Numero As Long = CLng(Val(If(Linha.Cells("NumeroNFE").Value, "").ToString.Trim))
            If Numero = 0 Then Continue For
            Dim Serie As String = If(Linha.Cells("Serie").Value, "").ToString.Trim
            If Not Numeros.ContainsKey(Serie) Then Numeros.Add(Serie, New SortedSet(Of Long))
            Numeros(Serie).Add(Numero)
        Next
        Dim Faltantes As New SortedDictionary(Of String, List(Of Long))
        For Each Serie As KeyValuePair(Of String, SortedSet(Of Long)) In Numeros
            Dim Lista As New List(Of Long)
            For n As Long = Serie.Value.Min To Serie.Value.Max
                If Not Serie.Value.Contains(n) Then Lista.Add(n)
            Next
            Faltantes.Add(Serie.Key, Lista)
        Next
        Return Faltantes
    End Function

    Friend Shared Function MensagemNumerosInexistentes(ByVal Grid As DataGridView) As String
        Dim Mensagem As String = ""
        For Each Serie As KeyValuePair(Of String, List(Of Long)) In NumerosInexistentes(Grid)
            If Serie.Value.Count = 0 Then Continue For
            Mensagem &= "Série " & Serie.Key & ": " & String.Join(", ", Serie.Value) & vbCrLf
        Next
        If Mensagem.Length = 0 Then Return "Nenhum Número Inexistente na Sequência das Notas Listadas"
        Return "Números Inexistentes na Sequência das Notas Listadas:" & vbCrLf & vbCrLf & Mensagem
    End Function

End Class
