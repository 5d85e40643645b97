Public Class DFeLidosTests

    <Fact>
    Public Sub NFComLida_LeDadosEChaveDoProtocolo()
        Dim Xml As String = "<nfcomProc xmlns=""http://www.portalfiscal.inf.br/nfcom""><NFCom><infNFCom Id=""NFCom35240112345678000195620010000000011000000010"">" &
                            "<ide><tpAmb>1</tpAmb><mod>62</mod><serie>1</serie><nNF>1</nNF></ide>" &
                            "<emit><CNPJ>12345678000195</CNPJ></emit><dest><CNPJ>98765432000198</CNPJ></dest></infNFCom></NFCom>" &
                            "<protNFCom><infProt><chNFCom>35240112345678000195620010000000011000000099</chNFCom></infProt></protNFCom></nfcomProc>"
        Dim Nota As New TORROREXFuncoes.NFComLida
        Nota.LeituraXML("", Xml)
        Assert.Equal("62", Nota.DadosNFComLida.ModeloDocumento)
        Assert.Equal("1", Nota.DadosNFComLida.AmbienteSubmetido)
        Assert.Equal("12345678000195", Nota.DadosNFComLida.CNPJCPFEmitente)
        Assert.Equal("98765432000198", Nota.DadosNFComLida.CNPJCPFDestinatario)
        Assert.Equal("1", Nota.DadosNFComLida.NumeroNFCom)
        Assert.Equal("1", Nota.DadosNFComLida.Serie)
        Assert.Equal("35240112345678000195620010000000011000000099", Nota.DadosNFComLida.ChaveAcessoNFCom)
    End Sub

    <Fact>
    Public Sub NF3eLida_SemProtocolo_TomaAChaveDoId()
        Dim Xml As String = "<NF3e xmlns=""http://www.portalfiscal.inf.br/nf3e""><infNF3e Id=""NF3e35240112345678000195660010000000071000000070"">" &
                            "<ide><tpAmb>2</tpAmb><mod>66</mod><serie>1</serie><nNF>7</nNF></ide>" &
                            "<emit><CNPJ>12345678000195</CNPJ></emit><dest><CPF>12345678909</CPF></dest></infNF3e></NF3e>"
        Dim Nota As New TORROREXFuncoes.NF3eLida
        Nota.LeituraXML("", Xml)
        Assert.Equal("66", Nota.Dados.ModeloDocumento)
        Assert.Equal("2", Nota.Dados.AmbienteSubmetido)
        Assert.Equal("12345678909", Nota.Dados.CNPJCPFDestinatario)
        Assert.Equal("7", Nota.Dados.NumeroNF3e)
        Assert.Equal("35240112345678000195660010000000071000000070", Nota.Dados.ChaveAcessoNF3e)
    End Sub

End Class
