''' <summary>
''' The OFX statement reader of 003 (FinancerData.ImportOfx), which turns a statement into XML.
''' </summary>
Public Class ImportOfxTests

    Private Shared Function LerOfx(ByVal Linhas As String()) As XElement
        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "ofx_" & Guid.NewGuid.ToString("N") & ".ofx")
        IO.File.WriteAllLines(Arquivo, Linhas)
        Try
            Return XElement.Parse(New RaldaTor.FinancerData.ImportOfx().toXMLDocument(Arquivo))
        Finally
            IO.File.Delete(Arquivo)
        End Try
    End Function

    <Fact>
    Public Sub ExtratoDeCartao_ContaAntesDeQualquerGrupoEntraNaRaiz()
        Dim Xml As XElement = LerOfx({"<OFX>", "<CREDITCARDMSGSRSV1>", "<CCSTMTRS>", "<CCACCTFROM>",
                                      "<ACCTID>5555666677778888", "</CCACCTFROM>", "<BANKTRANLIST>",
                                      "<STMTTRN>", "<TRNTYPE>DEBIT", "<DTPOSTED>20240115120000[-3:BRT]",
                                      "<TRNAMT>-50.00", "<FITID>0001", "</STMTTRN>", "</BANKTRANLIST>"})
        Assert.Equal("5555666677778888", Xml.Element("ACCTID").Value)
        Assert.Equal("-50.00", Xml.Element("STMTTRN").Element("TRNAMT").Value)
    End Sub

    <Fact>
    Public Sub MemoComColchetes_FicaInteiroEAsDatasPerdemOFuso()
        Dim Xml As XElement = LerOfx({"<OFX>", "<BANKACCTFROM>", "<BANKID>0341", "<ACCTID>12345", "</BANKACCTFROM>",
                                      "<BANKTRANLIST>", "<STMTTRN>", "<TRNTYPE>CREDIT",
                                      "<DTPOSTED>20240115120000[-3:BRT]", "<TRNAMT>100.00",
                                      "<MEMO>PIX [REF 123]", "</STMTTRN>", "</BANKTRANLIST>"})
        Assert.Equal("PIX [REF 123]", Xml.Element("STMTTRN").Element("MEMO").Value)
        Assert.Equal("20240115", Xml.Element("STMTTRN").Element("DTPOSTED").Value)
    End Sub

End Class
