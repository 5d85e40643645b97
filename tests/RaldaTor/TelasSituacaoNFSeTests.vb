''' <summary>
''' The service-invoice screen (frmNFSE, menu "NF Serviços") with the RFDNFS rows the XML import
''' writes, the document screens' filters, and the menu's check that the centralizer's base is
''' not stopped.
''' </summary>
Public Class TelasSituacaoNFSeTests

    Private Const Privado As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Private Shared Function Controle(Of T)(ByVal Tela As Object, ByVal Nome As String) As T
        Return DirectCast(Tela.GetType().GetProperty(Nome, Privado).GetValue(Tela), T)
    End Function

    Private Shared Function Chama(ByVal Tela As Object, ByVal Metodo As String, ByVal ParamArray Args() As Object) As Object
        Return Tela.GetType().GetMethod(Metodo, Privado).Invoke(Tela, Args)
    End Function

    <Fact>
    Public Sub NFSE_AbreComTiposDeOperacaoESituacao()
        Using Tela As New RaldaTor.frmNFSE
            Tela.Show()
            Application.DoEvents()
            Dim Tipo As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbTipoOperacao")
            Assert.Equal(New String() {"0-Serviço Contratado", "1-Serviço Prestado"}, Tipo.Items.Cast(Of String).ToArray)
            Assert.Equal(New Date(Now.Year, Now.Month, 1), Controle(Of DateTimePicker)(Tela, "txtDe").Value.Date)
            Assert.False(Controle(Of DateTimePicker)(Tela, "txtDataCancelamento").Visible)
            Controle(Of ComboBox)(Tela, "cmbCOD_SIT").SelectedIndex = 1
            Assert.True(Controle(Of DateTimePicker)(Tela, "txtDataCancelamento").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub NFSE_GradeMostraAsNotasLidasDoXML()
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath, "s3bnfs" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        IO.File.WriteAllText(IO.Path.Combine(Pasta, "n.xml"),
            "<CompNfse><Nfse><InfNfse><Numero>7</Numero><CodigoVerificacao>X7</CodigoVerificacao><DataEmissao>2024-03-05T10:00:00</DataEmissao>" &
            "<Servico><Valores><ValorServicos>200.00</ValorServicos><ValorPis>1.30</ValorPis><IssRetido>1</IssRetido><ValorIss>10.00</ValorIss></Valores>" &
            "<ItemListaServico>1.07</ItemListaServico></Servico><PrestadorServico><IdentificacaoPrestador><Cnpj>12345678000195</Cnpj></IdentificacaoPrestador>" &
            "<RazaoSocial>NOS</RazaoSocial></PrestadorServico><TomadorServico><IdentificacaoTomador><CpfCnpj><Cnpj>99999999000191</Cnpj></CpfCnpj></IdentificacaoTomador>" &
            "<RazaoSocial>CLIENTE</RazaoSocial><Endereco><Endereco>RUA A</Endereco><Uf>SP</Uf></Endereco></TomadorServico></InfNfse></Nfse></CompNfse>")
        Dim Importacao As New TORROREXFuncoes.RFDNFS("", "", "", "12345678000195")
        Importacao.ProcessarArquivosXML(Pasta, 0)
        IO.Directory.Delete(Pasta, True)
        ' the columns the table gets when the row is saved
        Importacao.TabelaRFDNFS.Columns.Add("DataHoraGravacao")
        Importacao.TabelaRFDNFS.Columns.Add("Microcomputador")
        Using Tela As New RaldaTor.frmNFSE
            Tela.Show()
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridView1")
            Grade.DataSource = Importacao.TabelaRFDNFS
            Chama(Tela, "FormataDataGrid")
            Assert.Equal("CNPJ Prestador", Grade.Columns("CPFCNPJ").HeaderText)
            Controle(Of ToolStripComboBox)(Tela, "cmbTipoOperacao").SelectedIndex = 1
            Chama(Tela, "FormataDataGrid")
            Assert.Equal("CNPJ Tomador", Grade.Columns("CPFCNPJ").HeaderText)
            Dim Linha As DataGridViewRow = Grade.Rows(0)
            Assert.Equal("99999999000191", Linha.Cells("CPFCNPJ").Value)
            Assert.Equal("RUA A", Linha.Cells("Endereco").Value)
            Assert.Equal("1.07", Linha.Cells("CodigoServico").Value)
            Assert.Equal("S", Linha.Cells("ISSRetido").Value)
            Assert.Equal("N", Linha.Cells("StatusNFe").Value)
        End Using
    End Sub

    <Fact>
    Public Sub NFSE_TotalPCCSomaPISCOFINSECSLLRetidos()
        Using Tela As New RaldaTor.frmNFSE
            Controle(Of TextBox)(Tela, "txtVL_PIS_RET").Text = "1,50"
            Controle(Of TextBox)(Tela, "txtVL_COFINS_RET").Text = "7,00"
            Controle(Of TextBox)(Tela, "txtCSLL_RET").Text = "1,00"
            Assert.Equal("9,50", Controle(Of TextBox)(Tela, "txtTotalPCC").Text)
        End Using
    End Sub

    <Fact>
    Public Sub NFSE_ArquivoLevaSoAsNotasDoTipoPedido()
        Dim DS As New DataSet
        Dim Tabela As DataTable = DS.Tables.Add("RFDNFS")
        Tabela.Columns.Add("TipoOperacao") : Tabela.Columns.Add("NumeroNFe") : Tabela.Columns.Add("Discriminacao")
        Tabela.Rows.Add("1", "10", "Suporte; mensal")
        Tabela.Rows.Add("0", "11", "Outro")
        Dim Arquivo As String = IO.Path.GetTempFileName
        Using Tela As New RaldaTor.frmNFSE
            Chama(Tela, "ExportaArquivo", Arquivo, DS, "1")
        End Using
        Assert.Equal(New String() {"TipoOperacao;NumeroNFe;Discriminacao", "1;10;Suporte, mensal"}, IO.File.ReadAllLines(Arquivo, System.Text.Encoding.Default))
        IO.File.Delete(Arquivo)
    End Sub

    <Fact>
    Public Sub Filtro_NovoStatusTiraAGradeLidaComOAnterior()
        Using Tela As New RaldaTor.frmCTE
            Tela.Show()
            Dim Grade As DataGridView = Controle(Of DataGridView)(Tela, "DataGridView1")
            Grade.Columns.Add("ChaveAcessoCTE", "Chave")
            Controle(Of ToolStripComboBox)(Tela, "cmbStatus").SelectedIndex = 1
            Assert.Equal(0, Grade.Columns.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Menu_BaseQueNaoRespondeNaoFechaOMenu()
        Using Tela As New RaldaTor.frmMenu
            Dim Antes As Date = Now
            Chama(Tela, "TimerVerificaBaseParada_Tick", Tela, EventArgs.Empty)
            Assert.False(Tela.IsDisposed)
            Assert.True(DirectCast(Tela.GetType().GetField("UltimaConsultaSeCentralizadorManutencao", Privado).GetValue(Tela), Date) >= Antes)
        End Using
    End Sub

End Class
