''' <summary>
''' The CT-e and SAT readers that the menu's ad-hoc and multiple XML sends of 003 (frmMenu) run
''' before a document goes to the centralizer.
''' </summary>
Public Class DocumentosLidosTests

    Private Const ChaveCTe As String = "35240112345678000195570010000004561000004567"

    ''' <summary>An authorised CT-e (cteProc); Tomador is the toma3/toma4 group inside ide.</summary>
    Private Shared Function CTeAutorizado(ByVal Tomador As String) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?>" &
               "<cteProc xmlns=""http://www.portalfiscal.inf.br/cte"" versao=""4.00""><CTe><infCte Id=""CTe" & ChaveCTe & """ versao=""4.00"">" &
               "<ide><cUF>35</cUF><mod>57</mod><serie>1</serie><nCT>456</nCT><dhEmi>2024-01-20T08:00:00-03:00</dhEmi><tpAmb>1</tpAmb>" & Tomador & "</ide>" &
               "<emit><CNPJ>12345678000195</CNPJ><xNome>TRANSPORTADORA</xNome></emit>" &
               "<rem><CNPJ>11111111000111</CNPJ></rem><exped><CNPJ>22222222000122</CNPJ></exped>" &
               "<receb><CPF>33333333333</CPF></receb><dest><CNPJ>44444444000144</CNPJ></dest>" &
               "</infCte></CTe><protCTe versao=""4.00""><infProt><tpAmb>1</tpAmb><chCTe>" & ChaveCTe & "</chCTe>" &
               "<nProt>135240000000009</nProt><cStat>100</cStat></infProt></protCTe></cteProc>"
    End Function

    <Fact>
    Public Sub CTELido_LeChaveStatusAmbienteEPartesDoCTe()
        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "cte_" & Guid.NewGuid.ToString("N") & ".xml")
        IO.File.WriteAllText(Arquivo, CTeAutorizado("<toma3><toma>3</toma></toma3>"))
        Try
            Dim CTE As New TORROREXFuncoes.CTELido
            CTE.LeituraXML(Arquivo, "")
            Assert.Equal("57", CTE.cteHeader.ModeloCT)
            Assert.Equal(ChaveCTe, CTE.cteHeader.ChaveAcessoCTE)
            Assert.Equal("100", CTE.cteHeader.CodigoResposta)
            Assert.Equal("1", CTE.cteHeader.AmbienteSubmetido)
            Assert.Equal("12345678000195", CTE.cteHeader.CNPJCPFEmitente)
            Assert.Equal("11111111000111", CTE.cteHeader.CNPJCPFRemetente)
            Assert.Equal("22222222000122", CTE.cteHeader.CNPJCPFExpedidor)
            Assert.Equal("33333333333", CTE.cteHeader.CNPJCPFRecebedor)
            Assert.Equal("44444444000144", CTE.cteHeader.CNPJCPFDestinatario)
            Assert.Equal("3", CTE.cteHeader.PapelTomador)
            Assert.Equal("", CTE.cteHeader.CNPJCPFTomadorOutros)
        Finally
            IO.File.Delete(Arquivo)
        End Try
    End Sub

    <Fact>
    Public Sub CTELido_Toma4DaOPapel4EODocumentoDoTomador()
        Dim CTE As New TORROREXFuncoes.CTELido
        CTE.LeituraXML("", CTeAutorizado("<toma4><toma>4</toma><CNPJ>55555555000155</CNPJ><xNome>OUTRO</xNome></toma4>"))
        Assert.Equal("4", CTE.cteHeader.PapelTomador)
        Assert.Equal("55555555000155", CTE.cteHeader.CNPJCPFTomadorOutros)
    End Sub

    <Fact>
    Public Sub CTELido_XMLQueNaoEhCTeFalha()
        Dim CTE As New TORROREXFuncoes.CTELido
        Assert.ThrowsAny(Of Exception)(Sub() CTE.LeituraXML("", "<nfeProc xmlns=""http://www.portalfiscal.inf.br/nfe""/>"))
    End Sub

    <Fact>
    Public Sub SATLido_LeCaixaEntradaChaveEItensDoCFe()
        Dim CFe As String = "<CFe><infCFe Id=""CFe35240112345678000195590001234560000011234567"" versao=""0.08"">" &
            "<ide><cUF>35</cUF><mod>59</mod><nserieSAT>000123456</nserieSAT><tpAmb>1</tpAmb></ide>" &
            "<emit><CNPJ>12345678000195</CNPJ><xNome>LOJA</xNome></emit><dest/>" &
            "<det nItem=""1""><prod><cProd>P1</cProd><cEAN>7891234567895</cEAN><xProd>REFRIGERANTE</xProd><NCM>22021000</NCM></prod>" &
            "<imposto><ICMS><ICMS00><Orig>0</Orig><CST>00</CST><pICMS>18.00</pICMS></ICMS00></ICMS>" &
            "<PIS><PISAliq><CST>01</CST><pPIS>0.0165</pPIS></PISAliq></PIS><COFINS><COFINSAliq><CST>01</CST><pCOFINS>0.0760</pCOFINS></COFINSAliq></COFINS></imposto></det>" &
            "<det nItem=""2""><prod><cProd>P2</cProd><cEAN>SEM GTIN</cEAN><xProd>PAO</xProd><NCM>19059090</NCM></prod>" &
            "<imposto><ICMS><ICMSSN102><Orig>0</Orig><CSOSN>102</CSOSN></ICMSSN102></ICMS></imposto></det>" &
            "</infCFe></CFe>"
        Dim SAT As New TORROREXFuncoes.SATLido
        SAT.LeituraXML("", CFe)
        Assert.Equal("59", SAT.nfeHeader.ModeloDocumento)
        Assert.Equal("1", SAT.nfeHeader.AmbienteSubmetido)
        Assert.Equal("12345678000195", SAT.nfeHeader.CaixaEntrada)
        Assert.Equal("35240112345678000195590001234560000011234567", SAT.nfeHeader.ChaveAcessoNFE)
        Assert.Equal(2, SAT.tabItens.Rows.Count)
        Assert.Equal("P1", SAT.tabItens.Rows(0)("CodigoProduto"))
        Assert.Equal("00", SAT.tabItens.Rows(0)("Tributacao"))
        Assert.Equal("18.00", SAT.tabItens.Rows(0)("ICMS"))
        Assert.Equal("0.0760", SAT.tabItens.Rows(0)("COFINS"))
        ' Simples Nacional: the CSOSN stands where the CST is missing
        Assert.Equal("102", SAT.tabItens.Rows(1)("Tributacao"))
    End Sub

End Class
