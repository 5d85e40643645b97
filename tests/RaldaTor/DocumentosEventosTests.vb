''' <summary>
''' The jobs joined to the document screens' buttons: the recipient's manifestation and the DANFE of frmNF, the
''' numbers missing in the sequence (frmNF, frmNFC), and the GINFES query of frmNFSE.
''' </summary>
Public Class DocumentosEventosTests

    Private Const Privado As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
    Private Const Estatico As Reflection.BindingFlags = Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public

    Private Shared Function Controle(Of T)(ByVal Tela As Object, ByVal Nome As String) As T
        Return DirectCast(Tela.GetType().GetProperty(Nome, Privado).GetValue(Tela), T)
    End Function

    Private Shared Function Chama(ByVal Tipo As Type, ByVal Metodo As String, ByVal ParamArray Args() As Object) As Object
        Return Tipo.GetMethod(Metodo, Estatico).Invoke(Nothing, Args)
    End Function

    Private Shared Function GradeNotas(ByVal ParamArray SerieNumero() As String) As DataGridView
        Dim Grade As New DataGridView With {.AllowUserToAddRows = False}
        Grade.Columns.Add("Serie", "Serie")
        Grade.Columns.Add("NumeroNFE", "NumeroNFE")
        For i As Integer = 0 To SerieNumero.Length - 1 Step 2
            Grade.Rows.Add(SerieNumero(i), SerieNumero(i + 1))
        Next
        Return Grade
    End Function

    <Fact>
    Public Sub NF_BotoesDeManifestacaoEnviamSeusEventos()
        Dim Tipo As Type = GetType(RaldaTor.frmNF)
        Assert.Equal("Confirmacao da Operacao", NFEEVE.DescricaoEvento(CStr(Chama(Tipo, "TipoEventoManifestacao", "btnConfirmar"))))
        Assert.Equal("Ciencia da Operacao", NFEEVE.DescricaoEvento(CStr(Chama(Tipo, "TipoEventoManifestacao", "btnCiencia"))))
        Assert.Equal("Desconhecimento da Operacao", NFEEVE.DescricaoEvento(CStr(Chama(Tipo, "TipoEventoManifestacao", "btnDesconhecimento"))))
        Assert.Equal("Operacao nao Realizada", NFEEVE.DescricaoEvento(CStr(Chama(Tipo, "TipoEventoManifestacao", "btnNaoRealizada"))))
    End Sub

    <Fact>
    Public Sub NF_DANFETemUmaLinhaPorItemComOCabecalhoDaNota()
        Dim Nota As RaldaTor.ArquivoNF1 = DirectCast(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(RaldaTor.ArquivoNF1)), RaldaTor.ArquivoNF1)
        Nota.Serie = "1"
        Nota.Numero = "123"
        Nota.RazaoSocial = "CLIENTE LTDA"
        Nota.DataEntradaSaida = "05/03/2024"
        Nota.ChaveAcessoNFE = "35240312345678000195550010000001231000001234"
        Dim Itens As New DataTable
        For Each Coluna As String In {"CodigoProduto", "Descricao", "OrigemMercadoria", "Tributacao", "ValTot"}
            Itens.Columns.Add(Coluna)
        Next
        Itens.Rows.Add("P1", "PARAFUSO", "0", "00", "10.00")
        Itens.Rows.Add("P2", "PORCA", "1", "60", "5.00")
        Dim Dados As New TorreNo.RelDANFE
        Chama(GetType(RaldaTor.frmNF), "AdicionaLinhasDANFE", Dados._RelDANFE, Nota, Itens, "EST01")
        Assert.Equal(2, Dados._RelDANFE.Rows.Count)
        Dim Segunda As TorreNo.RelDANFE.RelDANFERow = Dados._RelDANFE(1)
        Assert.Equal("CLIENTE LTDA", Segunda.RazaoSocial)
        Assert.Equal(2, Segunda.Sequencial)
        Assert.Equal("160", Segunda.CST)
        Assert.Equal("PORCA", Segunda.Descricao)
        Assert.Equal("1", Segunda.TipoEntradaSaida)
        Assert.Equal("05/03/2024", Segunda.DataSaida)
        Assert.Equal("3524 0312 3456 7800 0195 5500 1000 0001 2310 0000 1234", Segunda.ChaveAcessoNFEMascara)
    End Sub

    <Fact>
    Public Sub NF_NumerosInexistentesPorSerie()
        Dim Grade As DataGridView = GradeNotas("1", "10", "1", "13", "1", "11", "2", "5", "2", "6")
        Dim Faltantes = DirectCast(Chama(GetType(RaldaTor.frmNF), "NumerosInexistentes", Grade), SortedDictionary(Of String, List(Of Long)))
        Assert.Equal(New Long() {12}, Faltantes("1").ToArray)
        Assert.Empty(Faltantes("2"))
        Dim Mensagem As String = CStr(Chama(GetType(RaldaTor.frmNF), "MensagemNumerosInexistentes", Grade))
        Assert.Contains("Série 1: 12", Mensagem)
        Assert.DoesNotContain("Série 2", Mensagem)
    End Sub

    <Fact>
    Public Sub NF_SemLacunaNaSequenciaDizQueNaoHaInexistentes()
        Dim Grade As DataGridView = GradeNotas("1", "7", "1", "8")
        Assert.StartsWith("Nenhum Número Inexistente", CStr(Chama(GetType(RaldaTor.frmNF), "MensagemNumerosInexistentes", Grade)))
    End Sub

    <Fact>
    Public Sub NFC_TelaTemSerieENumerosInexistentes()
        Using Tela As New RaldaTor.frmNFC
            Dim Serie As ToolStripComboBox = Controle(Of ToolStripComboBox)(Tela, "cmbSerie")
            Assert.Same(Controle(Of ToolStrip)(Tela, "ToolStrip1"), Serie.Owner)
            Serie.Items.Add("3")
            Serie.SelectedIndex = 1
            Assert.Equal("3", Tela.SerieEspecifico)
            Assert.Same(Controle(Of ToolStripDropDownButton)(Tela, "btnOpcoes").DropDown, Controle(Of ToolStripMenuItem)(Tela, "btnNumeroNFInexistentes").Owner)
        End Using
    End Sub

    <Fact>
    Public Sub NFSE_GinfesConsultaAsEmitidasDoPeriodo()
        Dim Pedido As String = CStr(Chama(GetType(RaldaTor.frmNFSE), "MontaConsultaNfseGinfes", "12.345.678/0001-95", "998877", New Date(2024, 3, 1), New Date(2024, 3, 31)))
        Dim Documento As New XmlDocument
        Documento.LoadXml(Pedido)
        Dim Ns As New XmlNamespaceManager(Documento.NameTable)
        Ns.AddNamespace("s", "http://www.ginfes.com.br/servico_consultar_nfse_envio_v03.xsd")
        Ns.AddNamespace("t", "http://www.ginfes.com.br/tipos_v03.xsd")
        Assert.Equal("12345678000195", Documento.SelectSingleNode("/s:ConsultarNfseEnvio/s:Prestador/t:Cnpj", Ns).InnerText)
        Assert.Equal("998877", Documento.SelectSingleNode("/s:ConsultarNfseEnvio/s:Prestador/t:InscricaoMunicipal", Ns).InnerText)
        Assert.Equal("2024-03-01", Documento.SelectSingleNode("/s:ConsultarNfseEnvio/s:PeriodoEmissao/s:DataInicial", Ns).InnerText)
        Assert.Equal("2024-03-31", Documento.SelectSingleNode("/s:ConsultarNfseEnvio/s:PeriodoEmissao/s:DataFinal", Ns).InnerText)
    End Sub

    <Fact>
    Public Sub NFSE_GinfesRespostaComErroOuComNotas()
        Dim Tipo As Type = GetType(RaldaTor.frmNFSE)
        Assert.Equal("ERRO: sem rede", CStr(Chama(Tipo, "ErroRespostaGinfes", "<retRFDMonitor xmlns=""http://www.portalfiscal.inf.br/nfe""><cStat>-01</cStat><xMotivo>ERRO: sem rede</xMotivo></retRFDMonitor>")))
        Assert.Equal("E160 - Nenhuma NFS-e encontrada", CStr(Chama(Tipo, "ErroRespostaGinfes",
            "<ConsultarNfseResposta xmlns=""http://www.ginfes.com.br/servico_consultar_nfse_resposta_v03.xsd"" xmlns:t=""http://www.ginfes.com.br/tipos_v03.xsd""><ListaMensagemRetorno><t:MensagemRetorno><t:Codigo>E160</t:Codigo><t:Mensagem>Nenhuma NFS-e encontrada</t:Mensagem></t:MensagemRetorno></ListaMensagemRetorno></ConsultarNfseResposta>")))
        Assert.Equal("", CStr(Chama(Tipo, "ErroRespostaGinfes", "<ConsultarNfseResposta><ListaNfse><CompNfse><Nfse><InfNfse><Numero>7</Numero></InfNfse></Nfse></CompNfse></ListaNfse></ConsultarNfseResposta>")))
    End Sub

End Class
