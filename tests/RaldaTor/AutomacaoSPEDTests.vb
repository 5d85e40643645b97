''' <summary>
''' frm08 (SPED automation) as the menu opens it, without a database: its models and export
''' formats, the SINTEGRA header records it writes, and the billing map rows of the SAT and NFC-e.
''' </summary>
Public Class AutomacaoSPEDTests

    Private Shared Function Membro(ByVal Nome As String) As Reflection.FieldInfo
        Return GetType(RaldaTor.frm08).GetField(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
    End Function

    ' The designer's controls are Friend: they are read through their fields.
    Private Shared Function Controle(Of T)(ByVal Tela As RaldaTor.frm08, ByVal Nome As String) As T
        Dim Campo As Reflection.FieldInfo = If(Membro("_" & Nome), Membro(Nome))
        Return CType(Campo.GetValue(Tela), T)
    End Function

    Private Shared Function Itens(ByVal Combo As ToolStripComboBox) As IEnumerable(Of String)
        Return Combo.Items.Cast(Of Object).Select(Function(i) i.ToString)
    End Function

    <Fact>
    Public Sub Frm08_AbreComOsModelosEOsFormatosDoModelo()
        Using Tela As New RaldaTor.frm08
            Tela.Show()
            Application.DoEvents()
            Dim Modelo As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbModelo")
            Dim Movimento As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbTipoMovimento")
            Dim Sistema As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbSistema")
            Assert.Equal("NFe", Modelo.Text)
            Assert.Contains("ECF", Itens(Modelo))
            Assert.Equal("E", Mid(Movimento.Text, 1, 1))
            Assert.Contains("SINTEGRA", Itens(Sistema))
            Modelo.SelectedItem = "ECF"
            Movimento.SelectedIndex = 1
            Assert.Contains("TOTALCONTROL", Itens(Sistema))
            Assert.False(Controle(Of CheckBox)(Tela, "chkUsaDataEmissao").Visible)
            Tela.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Frm08_Registros10e11DoSintegraTem126PosicoesCadaUm()
        Using Tela As New RaldaTor.frm08
            Tela.Identificacao = "12345678000190"
            Membro("CaixaEntradaNome").SetValue(Tela, "POSTO TESTE")
            Membro("CaixaEntradaUF").SetValue(Tela, "SP")
            Membro("CaixaEntradaCEP").SetValue(Tela, "01001000")
            Controle(Of DateTimePicker)(Tela, "txtDe").Value = New Date(2024, 3, 1)
            Controle(Of DateTimePicker)(Tela, "txtAte").Value = New Date(2024, 3, 31)
            Dim Texto As String = CStr(GetType(RaldaTor.frm08).GetMethod("RetornaRegistro10_11", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing))
            Dim Linhas() As String = Texto.Split(New String() {vbCrLf}, StringSplitOptions.None)
            Assert.Equal(2, Linhas.Length)
            Assert.Equal(126, Linhas(0).Length)
            Assert.Equal(126, Linhas(1).Length)
            Assert.Equal("1012345678000190", Linhas(0).Substring(0, 16))
            Assert.Equal("POSTO TESTE", Linhas(0).Substring(30, 35).Trim)
            Assert.Equal("SP", Linhas(0).Substring(95, 2))
            Assert.Equal("2024030120240331", Linhas(0).Substring(107, 16))
            Assert.Equal("01001000", Linhas(1).Substring(78, 8))
        End Using
    End Sub

    <Fact>
    Public Sub Frm05_SomaDaColunaLeVirgulaOuPontoDecimal()
        Using Grid As New DataGridView
            Grid.Columns.Add("c1", "Valor")
            Grid.Rows.Add("1,50")
            Grid.Rows.Add("2.25")
            Grid.Rows.Add("")
            Assert.Equal(3.75D, RaldaTor.frm05.SomaColuna(Grid, 0))
        End Using
    End Sub

    <Fact>
    Public Sub MapaResumo_CancelamentosEDescontosNumaSoColuna()
        Dim SAT As New DataTable
        For Each Coluna As String In {"NSerieSat", "PrimeiroCFe", "UltimoCFe", "Movimento", "Descontos", "Cancelados", "ValorContabil", "SubsTrib", "Isento", "NaoTrib", "ISS",
                                      "TotalICMS", "Base1", "Base2", "Base3", "Base4", "Base5", "Base6", "Base7", "Dinheiro", "Outros", "DataEmissao"}
            SAT.Columns.Add(Coluna)
        Next
        SAT.Rows.Add("900001", "10", "20", "150.5", "2.5", "7", "141", "0", "0", "0", "0", "25.38", "141", "0", "0", "0", "0", "0", "0", "100", "41", "2024-03-01")
        Dim NFC As DataTable = SAT.Clone
        NFC.Columns.Remove("Descontos")
        NFC.Columns.Remove("Cancelados")
        NFC.Columns.Add("tCANtDesc")
        NFC.Rows.Add("1", "10", "20", "150.5", "141", "0", "0", "0", "0", "25.38", "141", "0", "0", "0", "0", "0", "0", "100", "41", "2024-03-01", "4")
        Dim Principal As New TorreNo.Relatorio.MapaResumoDataTable
        RaldaTor.MapaResumoRelatorio.Preencher(Principal, SAT, "12345678000190", "POSTO")
        RaldaTor.MapaResumoRelatorio.Preencher(Principal, NFC, "12345678000190", "POSTO")
        Assert.Equal(9.5D, Principal(0).tCANtDesc)
        Assert.Equal(4D, Principal(1).tCANtDesc)
        Assert.Equal(150.5D, Principal(0).tDia)
        Assert.Equal(New Date(2024, 3, 1), Principal(0).DataMovimento)
        Assert.Equal("12345678000190", Principal(0).Identificacao)
    End Sub

End Class
