''' <summary>The Simples Nacional rate of 2018 on, as the calculation screen works it out for each revenue row.</summary>
Public Class FederalReinfSimplesNacionalTests

    ''' <summary>Annex I, second bracket (180.000,01 to 360.000,00): 7,30 % less 5.940,00, with the share of each tax.</summary>
    Private Shared Function FaixaAnexoI() As DataRow
        Dim Tabela As New DataTable
        For Each Coluna As String In New String() {"Aliquota", "Deducao", "IRPJ", "CSLL", "COFINS", "PIS", "CPP", "ICMS", "IPI", "ISS"}
            Tabela.Columns.Add(Coluna, GetType(Double))
        Next
        Return Tabela.Rows.Add(7.3, 5940, 5.5, 3.5, 12.74, 2.76, 41.5, 34, 0, 0)
    End Function

    <Fact>
    Public Sub CalculaAliquota2018_ReceitaComICMSPorSubstituicao_TiraAParteDoICMSDaAliquotaEfetiva()
        ' (300.000 x 7,30 % - 5.940) / 300.000 = 5,32 %; without ICMS's 34 %: 3,5112 %.
        Dim Aliquota As Double = TorreNo.CalculoSimplesNacional.CalculaAliquota2018(300000, FaixaAnexoI(), New String() {"ICMS"})
        Assert.Equal(3.5112, Aliquota, 6)
    End Sub

    <Fact>
    Public Sub CalculaAliquota2018_SemTributoExcluido_DaAAliquotaEfetivaDaFaixa()
        Assert.Equal(5.32, TorreNo.CalculoSimplesNacional.CalculaAliquota2018(300000, FaixaAnexoI(), New String() {}), 6)
    End Sub

    <Fact>
    Public Sub CalculaAliquota2018_DeducaoMaiorQueOImpostoNominal_NaoFicaNegativa()
        ' A revenue below the bracket (50.000 x 7,30 % = 3.650 < 5.940) gives no negative rate.
        Assert.Equal(0.0, TorreNo.CalculoSimplesNacional.CalculaAliquota2018(50000, FaixaAnexoI(), New String() {"PIS"}))
    End Sub

End Class
