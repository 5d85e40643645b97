''' <summary>
''' The protocols screen (TORROREXMatrizProtocolosImpostos2, without its database): entering the
''' first product row and pressing Enter in the referential search before any UF is listed.
''' </summary>
Public Class TORROREXMatrizProtocolosImpostos2Tests

    <Fact>
    Public Sub EntrarNaPrimeiraLinhaDeProduto_CarregaAsVigenciasDela()
        Dim Tela = TelaSemConexao(Of TelriLor.TORROREXMatrizProtocolosImpostos2)()
        Try
            Dim Produtos As New DataTable
            Produtos.Columns.Add("Produto")
            Produtos.Columns.Add("VigenciaInicioProduto")
            Produtos.Columns.Add("VigenciaFinalProduto")
            Produtos.Rows.Add("22021000", #2/1/2024#.ToShortDateString, #12/31/2024#.ToShortDateString)
            Produtos.Rows.Add("22030000", #3/1/2025#.ToShortDateString, #12/31/2025#.ToShortDateString)
            Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView4")
            Grid.BindingContext = New BindingContext()
            Grid.AllowUserToAddRows = False
            Grid.DataSource = Produtos

            Grid.CurrentCell = Grid.Rows(1).Cells(0)
            Grid.CurrentCell = Grid.Rows(0).Cells(0)

            Assert.Equal(#2/1/2024#, Membro(Of DateTimePicker)(Tela, "txtVigenciaInicioRef").Value.Date)
            Assert.Equal(#12/31/2024#, Membro(Of DateTimePicker)(Tela, "txtVigenciaFinalRef").Value.Date)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EnterNaPesquisaDeReferencialSemUFListada_NaoFalha()
        Dim Tela = TelaSemConexao(Of TelriLor.TORROREXMatrizProtocolosImpostos2)()
        Try
            Dim Caixa As TextBox = Membro(Of TextBox)(Tela, "txtPesquisarProdutoDatagridView8")
            Caixa.Text = "2202"
            Dim Erro = Record.Exception(Sub() GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Caixa, New Object() {New KeyPressEventArgs(ChrW(13))}))
            Assert.Null(Erro)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

End Class
