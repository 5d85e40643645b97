''' <summary>
''' The second EAN referentials screen (without its database): the description filter over the grid.
''' </summary>
Public Class frmManutencaoReferenciaisEAN2Tests

    <Fact>
    Public Sub Aplicar_FiltraDescricaoComApostrofo()
        Dim Tela = TelaSemConexao(Of TelriLor.frmManutencaoReferenciaisEAN2)()
        Try
            Dim Produtos As New DataTable
            Produtos.Columns.Add("Descricao")
            Produtos.Rows.Add("COPO D'AGUA 200ML")
            Produtos.Rows.Add("AGUA MINERAL 500ML")
            Membro(Of DataGridView)(Tela, "dgvEAN").DataSource = Produtos.DefaultView
            Membro(Of TextBox)(Tela, "txtContendo").Text = "D'AGUA"
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Membro(Of Button)(Tela, "btnAplicar"), New Object() {EventArgs.Empty})
            Assert.Equal(1, Produtos.DefaultView.Count)
            Assert.Equal("COPO D'AGUA 200ML", Produtos.DefaultView(0)("Descricao"))
        Finally
            Tela.Dispose()
        End Try
    End Sub

End Class
