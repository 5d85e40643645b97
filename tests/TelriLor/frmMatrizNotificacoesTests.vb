''' <summary>The notices screen (without its database) with a notice of the test's own in its grid.</summary>
Public Class frmMatrizNotificacoesTests

    <Fact>
    Public Sub Excluir_PerguntaAntesDeExcluirONoticeCarregado()
        Dim Tela = TelaSemConexao(Of TelriLor.frmMatrizNotificacoes)()
        Dim Avisos As New DataTable
        For Each Coluna As String In New String() {"DataHoraCriacao", "Titulo", "Texto", "DataHoraLiberadoLeitura"}
            Avisos.Columns.Add(Coluna, If(Coluna.StartsWith("DataHora"), GetType(Date), GetType(String)))
        Next
        Avisos.Rows.Add(New Date(2024, 3, 1, 9, 30, 0), "Feriado", "Sem expediente", DBNull.Value)
        Try
            Tela.Show()
            Dim Grid = CType(GetType(TelriLor.frmMatrizNotificacoes).GetProperty("DataGridView1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), DataGridView)
            Grid.DataSource = Avisos
            Grid.CurrentCell = Grid.Rows(0).Cells("Titulo")
            Application.DoEvents()
            Using Respostas As New RespostasMensagens(DialogResult.No)
                CType(GetType(TelriLor.frmMatrizNotificacoes).GetProperty("btnExcluir", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), ToolStripButton).PerformClick()
                Assert.Equal(New String() {"Deseja Excluir o Registro?"}, Respostas.Mensagens.ToArray)
            End Using
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

End Class
