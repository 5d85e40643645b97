Public Class NFELidaTests

    Private Const Chave As String = "35240112345678000195550010000012341000012345"

    ''' <summary>An authorised NF-e (nfeProc) as SEFAZ returns it, with one item.</summary>
    Private Shared Function NFeAutorizada(Optional ByVal ComProtocolo As Boolean = True) As String
        Dim Protocolo As String = ""
        If ComProtocolo Then
            Protocolo = "<protNFe versao=""4.00""><infProt><tpAmb>1</tpAmb><chNFe>" & Chave & "</chNFe>" &
                        "<dhRecbto>2024-01-15T10:00:00-03:00</dhRecbto><nProt>135240000000001</nProt><cStat>100</cStat>" &
                        "<xMotivo>Autorizado o uso da NF-e</xMotivo></infProt></protNFe>"
        End If
        Return "<?xml version=""1.0"" encoding=""UTF-8""?>" &
               "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe"" versao=""4.00""><NFe><infNFe Id=""NFe" & Chave & """ versao=""4.00"">" &
               "<ide><cUF>35</cUF><natOp>VENDA</natOp><mod>55</mod><serie>1</serie><nNF>1234</nNF>" &
               "<dhEmi>2024-01-15T09:30:00-03:00</dhEmi><tpNF>1</tpNF><tpAmb>1</tpAmb></ide>" &
               "<emit><CNPJ>12345678000195</CNPJ><xNome>EMITENTE LTDA</xNome><IE>111111111111</IE></emit>" &
               "<dest><CPF>12345678909</CPF><xNome>CONSUMIDOR</xNome></dest>" &
               "<det nItem=""1""><prod><cProd>A1</cProd><cEAN>SEM GTIN</cEAN><xProd>PRODUTO</xProd><NCM>22021000</NCM>" &
               "<CFOP>5102</CFOP><uCom>UN</uCom><qCom>2.0000</qCom><vUnCom>5.00</vUnCom><vProd>10.00</vProd></prod>" &
               "<imposto><ICMS><ICMS00><orig>0</orig><CST>00</CST><vBC>10.00</vBC><pICMS>18.00</pICMS><vICMS>1.80</vICMS></ICMS00></ICMS>" &
               "<PIS><PISAliq><CST>01</CST><vPIS>0.17</vPIS></PISAliq></PIS><COFINS><COFINSAliq><CST>01</CST><vCOFINS>0.76</vCOFINS></COFINSAliq></COFINS></imposto></det>" &
               "</infNFe></NFe>" & Protocolo & "</nfeProc>"
    End Function

    <Fact>
    Public Sub LeituraXML_LeCabecalhoProtocoloEItensDaNFe()
        Dim Nota As New TORROREXFuncoes.NFELida
        Nota.LeituraXML("", NFeAutorizada())

        Assert.Equal(Chave, Nota.nfeHeader.ChaveAcessoNFE)
        Assert.Equal(Chave, Nota.nfeHeader.ChaveAcessoNFEContraProva)
        Assert.Equal("55", Nota.nfeHeader.ModeloDocumento)
        Assert.Equal("1", Nota.nfeHeader.Serie)
        Assert.Equal("1234", Nota.nfeHeader.NumeroNFE)
        Assert.Equal("2024-01-15", Nota.nfeHeader.DataEmissao)
        Assert.True(Nota.nfeHeader.TipoSaida)
        Assert.False(Nota.nfeHeader.TipoEntrada)
        Assert.Equal("1", Nota.nfeHeader.AmbienteSubmetido)
        Assert.Equal("12345678000195", Nota.nfeHeader.CNPJCPFEmitente)
        Assert.Equal("EMITENTE LTDA", Nota.nfeHeader.RazaoSocialEmitente)
        Assert.Equal("12345678909", Nota.nfeHeader.CnpjCpf)
        Assert.Equal("135240000000001", Nota.nfeHeader.ProtocoloSefaz)
        Assert.Equal("100", Nota.nfeHeader.CodigoResposta)

        Assert.Equal(1, Nota.tabItens.Rows.Count)
        Dim Item As DataRow = Nota.tabItens.Rows(0)
        Assert.Equal("A1", Item("cProd"))
        Assert.Equal("5102", Item("CFOP"))
        Assert.Equal("00", Item("CST"))
        Assert.Equal("1.80", Item("vICMS"))
        Assert.Equal("01", Item("CST_PIS"))
        Assert.Equal("0.76", Item("vCOFINS"))
    End Sub

    <Fact>
    Public Sub LeituraXML_SemProtocolo_DeixaAChaveDoProtocoloVazia()
        ' The monitor refuses such a note: "Chave de Acesso da NFE não Localizada ... Possivelmente Sem Protocolo".
        Dim Nota As New TORROREXFuncoes.NFELida
        Nota.LeituraXML("", NFeAutorizada(False))
        Assert.Equal("", Nota.nfeHeader.ChaveAcessoNFE)
        Assert.Equal(Chave, Nota.nfeHeader.ChaveAcessoNFEContraProva)
        Assert.Equal("", Nota.nfeHeader.CodigoResposta)
    End Sub

    <Fact>
    Public Sub LeituraXML_DeOutroDocumento_Falha()
        Dim Nota As New TORROREXFuncoes.NFELida
        Assert.ThrowsAny(Of Exception)(Sub() Nota.LeituraXML("", "<cteProc xmlns=""http://www.portalfiscal.inf.br/cte""/>"))
    End Sub

    <Fact>
    Public Sub LeituraXML_LeDoArquivoQuandoOCaminhoEDado()
        Dim Arquivo As String = IO.Path.GetTempFileName
        Try
            IO.File.WriteAllText(Arquivo, NFeAutorizada())
            Dim Nota As New TORROREXFuncoes.NFELida
            Nota.LeituraXML(Arquivo, "")
            Assert.Equal("1234", Nota.nfeHeader.NumeroNFE)
            Assert.Contains("<nfeProc", Nota.ConteudoXML)
        Finally
            IO.File.Delete(Arquivo)
        End Try
    End Sub

End Class
