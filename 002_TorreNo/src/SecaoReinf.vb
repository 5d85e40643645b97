''' <summary>
''' What the section grids of the R-4010 and R-4020 screens share: the text of a cell, and the grid
''' side of a section's action.
''' </summary>
Friend Module SecaoReinf

    Friend Function Celula(ByVal Linha As DataGridViewRow, ByVal Coluna As String) As String
        Return If(Linha.Cells(Coluna).Value, "").ToString.Trim
    End Function

    ''' <summary>
    ''' Applies a section's action to its grid: "I" adds a row (its Sequencial the next of the grid,
    ''' its parent keys and fields; refused when the value of the column Unico stands already), "A"
    ''' rewrites the fields of the chosen row, "E" runs Exclui on the chosen row and removes it.
    ''' Descricao gets what was done; False, after a message, when nothing was.
    ''' </summary>
    Friend Function AplicaNaGrade(ByVal Grade As DataGridView, ByVal Acao As String, ByVal Chaves As Dictionary(Of String, String), ByVal Campos As Dictionary(Of String, String),
                                  ByVal Unico As String, ByVal ProximoSequencial As Func(Of DataGridView, Integer), ByVal Exclui As Action(Of DataGridViewRow),
                                  ByRef Descricao As String) As Boolean
        If Acao = "I" Then
            If Unico <> "" AndAlso Grade.Rows.Cast(Of DataGridViewRow).Any(Function(r) Celula(r, Unico) = Campos(Unico)) Then
                MsgBox(Grade.Columns(Unico).HeaderText & " já informado!", vbInformation, "ATENÇÃO")
                Return False
            End If
            Dim Sequencial As Integer = ProximoSequencial(Grade)
            Dim Linha As DataGridViewRow = Grade.Rows(Grade.Rows.Add())
            Linha.Cells("Sequencial").Value = Sequencial
            For Each Par In Chaves.Concat(Campos)
                Linha.Cells(Par.Key).Value = Par.Value
            Next
            Descricao &= " incluída manualmente"
            Return True
        End If
        If Grade.SelectedRows.Count = 0 OrElse Grade.CurrentRow Is Nothing Then
            MsgBox("Nenhum item selecionado para " & If(Acao = "E", "Excluir", "Salvar") & "!", vbInformation, "ATENÇÃO")
            Return False
        End If
        If Acao = "A" Then
            For Each Par In Campos
                Grade.CurrentRow.Cells(Par.Key).Value = Par.Value
            Next
            Descricao &= " alterada manualmente"
        Else
            Exclui(Grade.CurrentRow)
            Descricao &= " excluída manualmente. Sequencial: " & Celula(Grade.CurrentRow, "Sequencial")
            Grade.Rows.RemoveAt(Grade.CurrentRow.Index)
        End If
        Return True
    End Function

End Module
