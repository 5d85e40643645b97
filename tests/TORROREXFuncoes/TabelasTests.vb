<Collection("Telas sob Xvfb")>
Public Class TabelasTests

    <Fact>
    Public Sub CriaTabelaObrigacoes_ComecaPeloICMSARecolherComOCodigoNoTextoENoValor()
        Dim Combo As New System.Windows.Forms.ComboBox
        Combo.BindingContext = New System.Windows.Forms.BindingContext
        Dim Tabela As New TORROREXFuncoes.Tabelas
        Tabela.CriaTabelaObrigacoes(Combo)
        Combo.SelectedIndex = 0

        Assert.Equal(9, Combo.Items.Count)
        Assert.Equal("000", Combo.Text.Substring(0, 3))
        Assert.Equal("000", Combo.SelectedValue)
    End Sub

    <Fact>
    Public Sub CriaTabelaIndicadorOrigemCredito_PreencheAColunaDaGradeQuandoDada()
        Dim Coluna As New System.Windows.Forms.DataGridViewComboBoxColumn
        Dim Tabela As New TORROREXFuncoes.Tabelas
        Tabela.CriaTabelaIndicadorOrigemCredito(Coluna, Nothing, Nothing, "")
        Dim Itens As IList = DirectCast(Coluna.DataSource, IList)
        Assert.Equal(2, Itens.Count)
        Assert.Equal("1", DirectCast(Itens(1), TORROREXFuncoes.ComboItem.ItemTextValue).getValue)
    End Sub

    <Fact>
    Public Sub ValidacaoCoerenciaPIS_CreditoCompletoECoerentePassa()
        Dim Tabela As New TORROREXFuncoes.Tabelas
        Assert.Equal("", Tabela.ValidacaoCoerenciaPIS("C", "50", "1,65", "", "", "02", "101"))
        Assert.Equal("", Tabela.ValidacaoCoerenciaCOFINS("C", "56", "7,60", "", "", "02", "701"))
    End Sub

    <Fact>
    Public Sub ValidacaoCoerenciaPIS_CreditoSemBaseSemAliquotaOuComCodigoDeOutroGrupoEhRecusado()
        Dim Tabela As New TORROREXFuncoes.Tabelas
        Assert.Contains("Natureza da Base", Tabela.ValidacaoCoerenciaPIS("C", "50", "1,65", "", "", "", "101"))
        Assert.Contains("Maior que Zero", Tabela.ValidacaoCoerenciaPIS("C", "50", "0,00", "", "", "02", "101"))
        Assert.Contains("Incompatível", Tabela.ValidacaoCoerenciaPIS("C", "51", "1,65", "", "", "02", "101"))
    End Sub

    <Fact>
    Public Sub ValidacaoCoerenciaPIS_CSTDoOutroLadoDaOperacaoEhRecusado()
        Dim Tabela As New TORROREXFuncoes.Tabelas
        Assert.Contains("Entrada", Tabela.ValidacaoCoerenciaPIS("C", "01", "1,65", "", "", "02", "101"))
        Assert.Contains("Saída", Tabela.ValidacaoCoerenciaCOFINS("D", "50", "7,60", "", "", "", ""))
        Assert.Contains("Inválido", Tabela.ValidacaoCoerenciaPIS("D", "", "1,65", "", "", "", ""))
    End Sub

    <Fact>
    Public Sub ValidacaoCoerenciaPIS_ReceitaSemTributacaoPedeAliquotaZeroENaturezaDaReceita()
        Dim Tabela As New TORROREXFuncoes.Tabelas
        Assert.Contains("Deve Ser Zero", Tabela.ValidacaoCoerenciaPIS("D", "06", "1,65", "", "101", "", ""))
        Assert.Contains("Natureza da Receita", Tabela.ValidacaoCoerenciaPIS("D", "06", "0", "", "", "", ""))
        Assert.Equal("", Tabela.ValidacaoCoerenciaPIS("D", "06", "0", "", "101", "", ""))
        Assert.Contains("Maior que Zero", Tabela.ValidacaoCoerenciaCOFINS("D", "01", "0", "", "", "", ""))
    End Sub

    <Fact>
    Public Sub ValidaCFOPxNatBcCred_AceitaSoEntradasDaNaturezaDoCredito()
        Dim Tabela As New TORROREXFuncoes.Tabelas
        Assert.True(Tabela.ValidaCFOPxNatBcCred("2102", "01"))
        Assert.False(Tabela.ValidaCFOPxNatBcCred("1102", "02"))
        Assert.True(Tabela.ValidaCFOPxNatBcCred("1.202", "12"))
        Assert.False(Tabela.ValidaCFOPxNatBcCred("5102", "13"))
        Assert.True(Tabela.ValidaCFOPxNatBcCred("1949", "13"))
    End Sub

End Class
