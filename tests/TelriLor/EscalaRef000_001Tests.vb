''' <summary>
''' The referential rename screen (without its database): the last question before a bulk rename.
''' </summary>
Public Class EscalaRef000_001Tests

    <Fact>
    Public Sub RenomearSemMudancaLegal_PerguntaOQueSeraProcessado()
        Dim Tela = TelaSemConexao(Of TelriLor.frmEscalaRef000_001)()
        Try
            ' One client base loaded, one spreadsheet row in the grid, the legal-change box left
            ' unchecked.
            Dim Bases As New DataSet
            Bases.Tables.Add().Rows.Add()
            Tela.GetType.GetField("DSet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Tela, Bases)
            Membro(Of RadioButton)(Tela, "optRenomear").Checked = True
            Dim Grid = Membro(Of DataGridView)(Tela, "DataGridView1")
            Grid.Columns.Add("Acao", "Acao")
            Grid.Rows.Add("SALVAR")
            Membro(Of ToolStripButton)(Tela, "btnSalvar").Enabled = True
            Using Respostas As New RespostasMensagens(DialogResult.No)
                Membro(Of ToolStripButton)(Tela, "btnSalvar").PerformClick()
                Assert.Equal({"Somente as Linhas com Acao = SALVAR é que serão Processadas!" & vbCrLf & vbCrLf & "CONFIRMA ?"}, Respostas.Mensagens)
            End Using
        Finally
            Tela.Dispose()
        End Try
    End Sub

End Class
