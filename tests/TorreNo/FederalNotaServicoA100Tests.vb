''' <summary>002's service invoice screen of the EFD Contribuicoes (frmA100, register A100/A170), without a database.</summary>
Public Class FederalNotaServicoA100Tests

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function Controle(Of T As Control)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.Controls.Find(Nome, True).Single, T)
    End Function

    Private Shared Function AbreA100() As TorreNo.frmA100
        Dim Tela As New TorreNo.frmA100 With {.CaixaEntrada = "12345678000195", .RegimeTributario = "R"}
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    <Fact>
    Public Sub A100_Abre_NovaNotaComAsColunasDosItens()
        Dim Tela As TorreNo.frmA100 = AbreA100()
        Try
            Dim Itens As DataGridView = Controle(Of DataGridView)(Tela, "DataGridItens")
            Assert.Equal(15, Itens.Columns.Count)
            Assert.IsType(Of DataGridViewComboBoxColumn)(Itens.Columns("CST_PIS"))
            Assert.Equal("A", Controle(Of TextBox)(Tela, "txtSER").Text)
            Assert.StartsWith("0-", Controle(Of ComboBox)(Tela, "cmbIND_OPER").Text)
        Finally
            Tela.Close()
        End Try
    End Sub

    ''' <summary>A service contracted by the establishment (an entry) is issued by third parties.</summary>
    <Fact>
    Public Sub A100_ServicoContratado_PoeEmissaoDeTerceiros()
        Dim Tela As TorreNo.frmA100 = AbreA100()
        Try
            Dim Operacao As ComboBox = Controle(Of ComboBox)(Tela, "cmbIND_OPER")
            Operacao.SelectedIndex = 1
            Operacao.SelectedIndex = 0
            Assert.StartsWith("1-", Controle(Of ComboBox)(Tela, "cmbIND_EMIT").Text)
        Finally
            Tela.Close()
        End Try
    End Sub

    ''' <summary>A new item starts at zero; a base and rate typed give the tax (1000 x 1,65% = 16,50).</summary>
    <Fact>
    Public Sub A100_ItemNovo_BaseVezesAliquotaDaOPIS()
        Dim Tela As TorreNo.frmA100 = AbreA100()
        Try
            Tela.btnNovoItem_Click(Tela, EventArgs.Empty)
            Dim Itens As DataGridView = Controle(Of DataGridView)(Tela, "DataGridItens")
            Dim Linha As DataGridViewRow = Itens.Rows(0)
            Assert.Equal("0,00", Linha.Cells("VL_PIS").Value)
            Linha.Cells("VL_BC_PIS").Value = "1000"
            Linha.Cells("ALIQ_PIS").Value = "1,65"
            Dim FimEdicao = Tela.GetType.GetMethod("DataGridItens_CellEndEdit", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            FimEdicao.Invoke(Tela, {Itens, New DataGridViewCellEventArgs(Itens.Columns("ALIQ_PIS").Index, 0)})
            Assert.Equal("16,50", Linha.Cells("VL_PIS").Value)
            Assert.Equal("0,00", Linha.Cells("VL_COFINS").Value)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub A100_ConsistenciaDosItens_ApontaFaltasESomaABase()
        Dim Grade As New DataGridView
        For Each Coluna As String In TorreNo.A100.ColunasItens : Grade.Columns.Add(Coluna, Coluna) : Next
        Grade.Rows.Add("SERV1", "", "1000,00", "0,00", "", "01", "1000,00", "1,65", "16,50", "01", "1000,00", "7,60", "76,00", "", "")
        Grade.Rows.Add("", "", "0", "0,00", "", "", "500,00", "1,65", "1,00", "01", "0", "0", "0", "", "")
        Dim Nota As New TorreNo.A100("2024", "1", "12345678000195", False)

        Dim Erros() As String = Nota.ConsistenciasItensGeral(Grade).TrimEnd("|"c).Split("|"c)

        Assert.Equal({"Item 2: Código do Produto Não Informado", "Item 2: Valor do Item Deve Ser Maior que Zero", "Item 2: CST do PIS Não Informado",
                      "Item 2: Valor do PIS Diverge da Base x Alíquota"}, Erros)
        Assert.Equal("1500,00", Nota.VL_BC_PIS_TOTAL)
    End Sub

End Class
