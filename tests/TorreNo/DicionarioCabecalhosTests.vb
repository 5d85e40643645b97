Public Class DicionarioCabecalhosTests

    <Fact>
    Public Sub ColunasNF_DaOCabecalhoDaColunaConhecidaEDevolveADesconhecida()
        Dim dic As New TorreNo.DicionarioCabecalhos()
        Assert.Equal("Numero NFE ", dic.ColunasNF("NumeroNFE"))
        Assert.Equal("ColunaQualquer", dic.ColunasNF("ColunaQualquer"))
    End Sub

End Class
