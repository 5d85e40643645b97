''' <summary>
''' The screens 003's menu opens for the adjustment codes (C197, E111/E220) and the LMC readings
''' (R1320, R1310), without a database: what the panel hands to its data class, the rules Salvar
''' and Consultar check first, and the values the grid works out from the readings.
''' </summary>
Public Class TelasCodAjusteLmcTests

    Public Sub New()
        ' The program runs in the Brazilian locale (decimal comma, day-first dates).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function Abre(Of T As Form)(ByVal Tela As T) As T
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    Private Shared Function Controle(Of C As Control)(ByVal Tela As Form, ByVal Nome As String) As C
        Return CType(Tela.Controls.Find(Nome, True).Single, C)
    End Function

    Private Shared Function ItemDaBarra(Of I As ToolStripItem)(ByVal Tela As Form, ByVal Nome As String) As I
        Return CType(Controle(Of ToolStrip)(Tela, "ts").Items(Nome), I)
    End Function

    Private Shared Function Chama(ByVal Tela As Form, ByVal Metodo As String, ParamArray Argumentos As Object()) As Object
        Return Tela.GetType.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, Argumentos)
    End Function

    ''' <summary>A grid row bound to a table of decimal columns, as the LMC procedures return them.</summary>
    Private Shared Function Linha(ByVal Tela As Form, ByVal Colunas As String(), ByVal Valores As Decimal()) As DataGridViewRow
        Dim Tabela As New DataTable("Tabela")
        For Each Coluna As String In Colunas
            Tabela.Columns.Add(Coluna, GetType(Decimal))
        Next
        Tabela.Rows.Add(Valores.Cast(Of Object).ToArray)
        Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridView1")
        Grade.DataSource = Tabela
        Application.DoEvents()
        Return Grade.Rows(0)
    End Function

    Private Shared Function Valor(ByVal Linha As DataGridViewRow, ByVal Coluna As String) As Decimal
        Return CDec(Linha.Cells(Coluna).Value)
    End Function

    <Fact>
    Public Sub CodAjuste_Novo_ComecaPelaUFEEntregaOCodigoEmMaiusculas()
        Dim Tela As RaldaTor.frmManutencaoCodAjuste = Abre(New RaldaTor.frmManutencaoCodAjuste With {.Registro = "E111"})
        Try
            Dim UF As ComboBox = Controle(Of ComboBox)(Tela, "cmbUF")
            UF.Items.Add("SP")
            UF.SelectedIndex = 0
            ItemDaBarra(Of ToolStripButton)(Tela, "btnNovo").PerformClick()
            Dim Codigo As TextBox = Controle(Of TextBox)(Tela, "txtCOD_AJ_APUR")
            Assert.True(Controle(Of GroupBox)(Tela, "gp").Enabled)
            Assert.Equal("SP", Codigo.Text)
            Assert.Equal(8, Codigo.MaxLength)
            Codigo.Text = "sp000009"
            Controle(Of TextBox)(Tela, "txtDescricaoPropria").Text = "Outros débitos"
            Controle(Of TextBox)(Tela, "txtObservacao").Text = "RICMS art. 1"

            Dim Registro As RaldaTor.ManutencaoCodAjuste = CType(Chama(Tela, "PreencheRegistro", Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(RaldaTor.ManutencaoCodAjuste))), RaldaTor.ManutencaoCodAjuste)
            Assert.Equal({"SP000009", "SP", "Outros débitos", "RICMS art. 1"}, {Registro.COD_AJ_APUR, Registro.UF, Registro.DescricaoPropria, Registro.Observacoes})
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CodAjuste_C197_PedeDezCaracteresDaUFEDescricao()
        Dim Tela As RaldaTor.frmManutencaoCodAjuste = Abre(New RaldaTor.frmManutencaoCodAjuste With {.Registro = "C197"})
        Try
            Dim UF As ComboBox = Controle(Of ComboBox)(Tela, "cmbUF")
            UF.Items.Add("MG")
            Assert.Equal("Selecione a UF!", Chama(Tela, "Consistencias"))
            UF.SelectedIndex = 0
            Dim Codigo As TextBox = Controle(Of TextBox)(Tela, "txtCOD_AJ_APUR")
            Codigo.Text = "MG000001"
            Assert.Equal("O Código de Ajuste do Registro C197 Deve Ter 10 Caracteres!", Chama(Tela, "Consistencias"))
            Codigo.Text = "SP10000001"
            Assert.Equal("O Código de Ajuste Deve Começar pela UF MG!", Chama(Tela, "Consistencias"))
            Codigo.Text = "MG10000001"
            Assert.Equal("Informe a Descrição!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtDescricaoPropria").Text = "Estorno"
            Assert.Equal("", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LMC1320_VendasDoBicoSaoFechamentoMenosAberturaMenosAfericao()
        Dim Tela As RaldaTor.frmTORROREXMonitorLMC1320 = Abre(New RaldaTor.frmTORROREXMonitorLMC1320)
        Try
            Dim Bico As DataGridViewRow = Linha(Tela, {"VAL_FECHA", "VAL_ABERT", "VOL_AFERI", "VOL_VENDAS"}, {15000.5D, 14000.25D, 20D, 0D})
            Chama(Tela, "CalculaVendas", Bico)
            Assert.Equal(980.25D, Valor(Bico, "VOL_VENDAS"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LMC1320_ModoBicoPedeOBico()
        Dim Tela As RaldaTor.frmTORROREXMonitorLMC1320 = Abre(New RaldaTor.frmTORROREXMonitorLMC1320)
        Try
            Assert.Equal({"D", ""}, {Chama(Tela, "Modo"), Chama(Tela, "Consistencias")})
            Controle(Of RadioButton)(Tela, "rdbBico").Checked = True
            Assert.True(Controle(Of TextBox)(Tela, "txtBico").Enabled)
            Assert.Equal({"B", "Informe o Bico!"}, {Chama(Tela, "Modo"), Chama(Tela, "Consistencias")})
            Controle(Of TextBox)(Tela, "txtBico").Text = "3"
            Assert.Equal("", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LMC1310_EstoqueDoTanqueDaPerdaOuGanhoPeloFechamentoFisico()
        Dim Tela As RaldaTor.frmTORROREXMonitorLMC1310 = Abre(New RaldaTor.frmTORROREXMonitorLMC1310)
        Try
            Dim Colunas As String() = {"ESTQ_ABERTO", "VOL_ENTR", "VOL_DISP", "VOL_SAIDAS", "ESTQ_ESCR", "FECH_FISICO", "VAL_AJ_PERDA", "VAL_AJ_GANHO"}
            Dim Dia As DataGridViewRow = Linha(Tela, Colunas, {1000D, 5000D, 0D, 4500D, 0D, 1490D, 0D, 0D})
            Chama(Tela, "CalculaEstoque", Dia)
            Assert.Equal({6000D, 1500D, 10D, 0D}, {Valor(Dia, "VOL_DISP"), Valor(Dia, "ESTQ_ESCR"), Valor(Dia, "VAL_AJ_PERDA"), Valor(Dia, "VAL_AJ_GANHO")})
            Dia.Cells("FECH_FISICO").Value = 1503.5D
            Chama(Tela, "CalculaEstoque", Dia)
            Assert.Equal({0D, 3.5D}, {Valor(Dia, "VAL_AJ_PERDA"), Valor(Dia, "VAL_AJ_GANHO")})
            ' Consultar needs the product and then the tank.
            Assert.Equal("Selecione o Produto!", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub
End Class
