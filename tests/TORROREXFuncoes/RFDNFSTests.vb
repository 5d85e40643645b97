Public Class RFDNFSTests

    Private Shared Function Nota(ByVal Numero As String, ByVal Prestador As String, ByVal Tomador As String, Optional ByVal Cancelamento As String = "") As String
        Return "<CompNfse><Nfse><InfNfse><Numero>" & Numero & "</Numero><CodigoVerificacao>AB" & Numero & "</CodigoVerificacao>" &
               "<DataEmissao>2024-03-05T10:20:30</DataEmissao><Servico><Valores><ValorServicos>1000.00</ValorServicos><Aliquota>0.05</Aliquota>" &
               "<ValorIss>50.00</ValorIss></Valores><ItemListaServico>1.07</ItemListaServico><Discriminacao>Suporte</Discriminacao></Servico>" &
               "<PrestadorServico><IdentificacaoPrestador><Cnpj>" & Prestador & "</Cnpj></IdentificacaoPrestador><RazaoSocial>PRESTADOR</RazaoSocial></PrestadorServico>" &
               "<TomadorServico><IdentificacaoTomador><CpfCnpj><Cnpj>" & Tomador & "</Cnpj></CpfCnpj></IdentificacaoTomador><RazaoSocial>TOMADOR</RazaoSocial></TomadorServico>" &
               "</InfNfse></Nfse>" & If(Cancelamento = "", "", "<NfseCancelamento><Confirmacao><DataHora>" & Cancelamento & "</DataHora></Confirmacao></NfseCancelamento>") & "</CompNfse>"
    End Function

    <Fact>
    Public Sub ProcessarArquivosXML_SeparaPrestadoTomadoEIgnoraOsDeOutros()
        Dim Pasta As String = IO.Path.Combine(IO.Path.GetTempPath, "h13nfs" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Pasta)
        IO.File.WriteAllText(IO.Path.Combine(Pasta, "lote.xml"),
            "<ConsultarNfseResposta xmlns=""http://www.ginfes.com.br/servico_consultar_nfse_resposta_v03.xsd""><ListaNfse>" &
            Nota("11", "12345678000195", "99999999000191") & Nota("12", "88888888000188", "12345678000195", "2024-03-06T08:00:00") &
            Nota("13", "88888888000188", "99999999000191") & "</ListaNfse></ConsultarNfseResposta>")
        Dim Importacao As New TORROREXFuncoes.RFDNFS("", "", "", "12345678000195")
        Dim Ignorados As Integer = 0

        Importacao.ProcessarArquivosXML(Pasta, Ignorados)

        Assert.Equal(1, Ignorados)
        Assert.Equal(2, Importacao.TabelaRFDNFS.Rows.Count)
        Dim Prestado As DataRow = Importacao.TabelaRFDNFS.Rows(0)
        Assert.Equal("1", Prestado("TipoOperacao"))
        Assert.Equal("11", Prestado("NumeroNFe"))
        Assert.Equal("1000.00", Prestado("ValorServicos"))
        Assert.Equal("2024-03-05 10:20:30", Prestado("DataEmissao"))
        Assert.Equal("N", Prestado("StatusNFe"))
        Assert.Equal("99999999000191", Prestado("CPFCNPJ"))
        Assert.Equal("TOMADOR", Prestado("RazaoSocial"))
        Dim Tomado As DataRow = Importacao.TabelaRFDNFS.Rows(1)
        Assert.Equal("0", Tomado("TipoOperacao"))
        Assert.Equal("88888888000188", Tomado("CNPJCPFEmitente"))
        Assert.Equal("88888888000188", Tomado("CPFCNPJ"))
        Assert.Equal("C", Tomado("StatusNFe"))
        Assert.Equal("2024-03-06 08:00:00", Tomado("DataCancelamento"))
        IO.Directory.Delete(Pasta, True)
    End Sub

End Class
