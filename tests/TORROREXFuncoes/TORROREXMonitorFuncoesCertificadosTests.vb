''' <summary>
''' The ICP-Brasil holder read from a certificate, and the checks SalvarCertificado makes on the
''' file before it writes to the base.
''' </summary>
Public Class TORROREXMonitorFuncoesCertificadosTests

    ' Self-signed test certificates (1024-bit RSA, valid until 2125), made with openssl for these
    ' tests only; the PFX files are protected by the password "senha".
    Private Const CertificadoECNPJ As String =
        "MIICrDCCAhWgAwIBAgIUDpxJpeIhiem+RSePl5a3cr5lxckwDQYJKoZIhvcNAQELBQAwZzELMAkGA1UEBhMCQlIxEzARBgNVBAoM" &
        "CklDUC1CcmFzaWwxFjAUBgNVBAsMDVJGQiBlLUNOUEogQTExKzApBgNVBAMMIkVNUFJFU0EgTU9ERUxPIExUREE6MTEyMjIzMzMw" &
        "MDAxODEwIBcNMjYxMjE0MjAxNzM1WhgPMjEyNjExMjAyMDE3MzVaMGcxCzAJBgNVBAYTAkJSMRMwEQYDVQQKDApJQ1AtQnJhc2ls" &
        "MRYwFAYDVQQLDA1SRkIgZS1DTlBKIEExMSswKQYDVQQDDCJFTVBSRVNBIE1PREVMTyBMVERBOjExMjIyMzMzMDAwMTgxMIGfMA0G" &
        "CSqGSIb3DQEBAQUAA4GNADCBiQKBgQDnd+vbd/UQ2PWukHYK/gtsoSGKPnmot7xz3W40eGfnfni3SXZ7hdVPVX2n+y5SlIdv+Sbh" &
        "ofRAkzsJ0xgXEK5C51X4mwYUVEdOxDwwCMyu0/tGE84lQs6BIPSWFeuQNFtVJx+l+NuH6TBEzy5Fr4svIqayL7C6Nqz1/BvoKlu9" &
        "JwIDAQABo1MwUTAdBgNVHQ4EFgQUFFGJs5hvTnc/VZh7oq/4VvDGGekwHwYDVR0jBBgwFoAUFFGJs5hvTnc/VZh7oq/4VvDGGekw" &
        "DwYDVR0TAQH/BAUwAwEB/zANBgkqhkiG9w0BAQsFAAOBgQAd++uYHWT7YV5u6ED6gLQqTdCu6h4fd1Lfym/EHVTdKzHMDpnx7AHj" &
        "DNEM5B/GZ2nuIeY585/rxcnXmrtRH/NMQNmurbbEyhyUT1zXlaSgxxDicTtl5eBNafb3bYRrDEOdW4Igl1g/R8lg4V5Uiwe1Xczr" &
        "ciYJWyBeNbw7esEJrg=="

    Private Const CertificadoECPF As String =
        "MIICajCCAdOgAwIBAgIUYMnYziK0mg+hRoE/HGD9g2RnQFkwDQYJKoZIhvcNAQELBQAwRjELMAkGA1UEBhMCQlIxEzARBgNVBAoM" &
        "CklDUC1CcmFzaWwxIjAgBgNVBAMMGUpPU0UgREEgU0lMVkE6NTI5OTgyMjQ3MjUwIBcNMjYxMjE0MjAxNzM1WhgPMjEyNjExMjAy" &
        "MDE3MzVaMEYxCzAJBgNVBAYTAkJSMRMwEQYDVQQKDApJQ1AtQnJhc2lsMSIwIAYDVQQDDBlKT1NFIERBIFNJTFZBOjUyOTk4MjI0" &
        "NzI1MIGfMA0GCSqGSIb3DQEBAQUAA4GNADCBiQKBgQDZ1oTq77MDYzxVwt7T6scFnT2XS3w/nLkVX9TRO+dYdF0T3IHxwTgHfIOE" &
        "GXJGQpq+7rUOEXJIrPomg+SNagAqaQ1z/oqBsrb588sCJITK8mQp4TUrfIPzsBHHhVr59rUkljk7JOZtRhh+CO/7NkwaqT5E0kFj" &
        "Q/IexszVbwKAxQIDAQABo1MwUTAdBgNVHQ4EFgQUd8Ss6/FFrqMyrgFX6L6OYSLz8LAwHwYDVR0jBBgwFoAUd8Ss6/FFrqMyrgFX" &
        "6L6OYSLz8LAwDwYDVR0TAQH/BAUwAwEB/zANBgkqhkiG9w0BAQsFAAOBgQAyq2Voygja+bru5x3yZBrDbEu0FjoLdDSmQcYfFXLa" &
        "HQh7oS/dwoWd2q5z/N2Z3ei/tciLYAgANcL/dEfbEyU97NkV2Cm02BAteqxX5uRPcPx/56yc/LY+S2EqpKt7OqMkeUlMtEHVDjR5" &
        "5jET/3Ntmuzt+Sav9K8nFcQH1aOdrw=="

    Private Const CertificadoSemNumero As String =
        "MIICODCCAaGgAwIBAgIUGKP7IUW7uUFLOsNRCslul7g+OYYwDQYJKoZIhvcNAQELBQAwLTEQMA4GA1UECgwHRW1wcmVzYTEZMBcG" &
        "A1UEAwwQU2Vydmlkb3IgSW50ZXJubzAgFw0yNjEyMTQyMDE3MzVaGA8yMTI2MTEyMDIwMTczNVowLTEQMA4GA1UECgwHRW1wcmVz" &
        "YTEZMBcGA1UEAwwQU2Vydmlkb3IgSW50ZXJubzCBnzANBgkqhkiG9w0BAQEFAAOBjQAwgYkCgYEA0aElqchjG7Ss9yfEOQfi4qZs" &
        "xGujIkYnV4CjS8Dum0sNnHlpHEaUmIN/CaNHi32wMwZut6Dgw33e5k+3bfEnQ3uws/e0yPfSDINmnjhu17cPf164ZiqlAH6m2Ubq" &
        "wZ/HXGvr352lDQaeow8r63/jrSxal+1eJyTV91awf0PwcqECAwEAAaNTMFEwHQYDVR0OBBYEFH9UIcQCOEMaI+t334X7Jz4tOXgn" &
        "MB8GA1UdIwQYMBaAFH9UIcQCOEMaI+t334X7Jz4tOXgnMA8GA1UdEwEB/wQFMAMBAf8wDQYJKoZIhvcNAQELBQADgYEAFrRWKEXp" &
        "WEtwwhyI1xg9SX2suCOMelFj5Ek/aLpEoHJv11y88uHeCKBdE0yWETP6/T1tL8NCfcxmuQ6SSnUKOBVgbj8XbPOiGBpvUKwFr009" &
        "dIPQ1zz0bjdTDjoCmp/dP61pGDy4URwKYYBADEkuEo33gjSH4c/EMab+JRqFGW4="

    Private Const PfxComChave As String =
        "MIIGqQIBAzCCBm8GCSqGSIb3DQEHAaCCBmAEggZcMIIGWDCCA1cGCSqGSIb3DQEHBqCCA0gwggNEAgEAMIIDPQYJKoZIhvcNAQcB" &
        "MBwGCiqGSIb3DQEMAQMwDgQIDTk2UJ/z9mUCAggAgIIDEIY0Q6WTCWecVFInl4Egt/8tkBHmom5r9HwoNt02cVtrG1DihNhY6ZNO" &
        "7nbEtndbORKijFtcluAInLjsDrj9ypyM65MPtsU2yQgbI7iUUAAQkbdTNjd2l5CnGxX/Dq8PaxI8LtxsFauTqOgLjaPJLvCj+o00" &
        "PGSwraT1Bs87u6KpXvU71S3/r7J4VuqUb0ZeN5sO7W+8h58v1JGUDEg7iHqiwjDKC8/XJrwI0gC0KUDEuLmYJyO8MpYLCqT921ya" &
        "nvwSYwlhDxC8A6gOIzPRQvbYs5RBcVpnu5wBDxYgf0Dmxfs1tzGP25vTVVEo5eFrhju9PmLZiU4hb4gUl0KvT/Zdz86vOMD6K1AF" &
        "1HVi6npSxjEflux+6eXiIcf7AiXt2RcmqfT6GGv4PrivOJKa8uFD7nGRi3xkYrQQ9dWgI7MwmLStRJprrXS/t2OQsHzkee4t/aFf" &
        "JxZpCLHhiO0HDHN7KZ0zGSvOaaDs4nQrfM00peeLUPyr1TrNxtO5NzuQIEDHjEDt+0WepdNx0HnhoT1YzwcY2y2gCjuo4avhzM8y" &
        "VAenBST7aEnYsbK5Nn9mZSvkR8+r3Lam3B9y0MgSQRNW67TpD58T49vUfyesn39yG+le0OoqINbsKzZk0JPHEmWEM1SfHDe4rswh" &
        "KK8Naa/e1iOx476GMP/w+4GL4x5YOc0yAB/HgKI/o3MkkVDCS2c3mesrYJAH7Hs8Tijy6bLXCe53LRJJiX6usvZwyQaJLyle/AlA" &
        "4w812/ZOnceUPKf5M/hSdp410s+FnmilaklLK2EjkLySDpdsGgnWz0OSszHgDW3RQGvj7TXyvUmCU0yIQJMvHRTG+SKQuDQKjUZl" &
        "ca/4BllN2WHT4QNKHbGGbWVh3xjs8cxaFY4LmTm3a0A6lqnckdiWMOWXnuqcniP+9+loSKqoePZnlTpdgUMAkMieqXwMkZ642B6N" &
        "szqbndSUl2+ZIIRduljqv/HtVd8K8agk8DKwGV+hNbW4mVUOGle1occeszcPkP7ts1I96mnWcpWVm0UtfuykneCG35MwggL5Bgkq" &
        "hkiG9w0BBwGgggLqBIIC5jCCAuIwggLeBgsqhkiG9w0BDAoBAqCCAqYwggKiMBwGCiqGSIb3DQEMAQMwDgQIwWjF+m/0irQCAggA" &
        "BIICgIdtvd0wccUWJCpWGM6rhmyKTUrl9V0RSGoFVa14Pq5830XbcprkO7Nkq2vPDy86QUlDtN7zPRqWxeiJudOcETyHsve9E0uj" &
        "Yc/ZaZSpR1WvSiEkv9FLPUXIJZTtbN91zpYoYAyDyL9ZTcANfuKhI16D8qOV05qWg0fRYrP/ogT2OUGu1eKyd43rTrGHLJYKtGA+" &
        "q36GfgKxltxDEU865z8hJbKySi+54LoFm0X0EY8OLu5l/rmwm+VA1cHKPRP/VedWLMN44a5AkftX+M+HcI3cc3VFHkWOLpRf9D5T" &
        "QY8Gz+VGM1NloflV4/aYRqr1+BcwHQ8Yr3dWHJLd0HyRcMNZxnEUlPT1XSQI6qrj2X+iUUrS8Cb9SNTrnubrwGpET1eWZ3OPgRhw" &
        "8h8hbraNyooCL56aKWBaT7oCWZWScjX6Lnyg/hxy2QkCyw5+JPvV0/f53FKJ3cZt1nRxUXh6Hs8uEqqMKn9M2XOorLAM3wCrm7qX" &
        "wfEjs5hnOtx7at8sl86sUGAxe/xKPCpxm+3JmGJJlw3cIs0xqvK40PKeGH+LdfUGnKDM5xy/4RXzSLYyvBbkNdolLTkbHitFiO2+" &
        "N6F9LW5C2koe+xMYDM53Y422oVVEtZOdBj1Kv2HQO3N70PgCekN6eiQsfRewSeda62iIr7BBZLeN6HEM/bVm8mYkDvqri95WOAOy" &
        "PCta+FLhIDpPqk4aBISWMYayJGxDUG4nnFoFkGrt+MtLR1aaJL1wPG7X6rNOOP8hx0xY9rHEQ91WZW77shPzFG1d46XboYhxVTWF" &
        "Dkt5tHS2M8dK70PBRUjDy06BvWaexIAyLhxRHQudhq4jfcUtBvAgfFYTZpwxJTAjBgkqhkiG9w0BCRUxFgQUOjW9gS3pBxamRl6K" &
        "O0AZzfLGU5MwMTAhMAkGBSsOAwIaBQAEFA6G/MURiwSZL9araUuA+W+DUmdZBAjBZB6EWzAdPwICCAA="

    Private Const PfxSemChave As String =
        "MIIDhAIBAzCCA0oGCSqGSIb3DQEHAaCCAzsEggM3MIIDMzCCAy8GCSqGSIb3DQEHBqCCAyAwggMcAgEAMIIDFQYJKoZIhvcNAQcB" &
        "MBwGCiqGSIb3DQEMAQMwDgQIbIKQJUI+VSQCAggAgIIC6JsWr4rJN6igSlHDPPfNR7RxFbMczeLCjAVhVJZCJ7r6AfFqkUwALiQV" &
        "2RvxAf7/e1th1vS+4RKsf2LhSOpbrGKiBgm/hcdL49VqFvM4gA5nRZhYihqobBCZm/OZ88iKyv3lk5rMSlNnl1+sS3lxzEBd+9G6" &
        "ZDzBmJ9maw0QUM6WfyXd6j31ww39SVJUgHTni2oEl1XhWqyD6qp1CynLRx+YcEIE3nfluGjXgX6jDnzdeRUHoLTf5P+zvXKzg1HT" &
        "HtZ81wkNP/Dy0yBdnI9bnNui21KrIMgY0lU5i2J7GNNirJAELghg51zDAVXt0RmggL2ZxCFPL5k/I2zBgPhr91FEQDYihZqPSksS" &
        "vme6R7BW2YR07rqGAVRP/u/MONVgMIEFXIXxQDJnC3poKx5bt8mVYC80ZB77kd3SmyzI+f9sm9MMwrrpFWs8cyiFNiW+pWux/u8e" &
        "R/+yXWMlrX9UiNRr/ajYaLGcgoh2yWX1rp9oOVhlO/ZuqK1SEdJ6Juvh75rIol6YbzhM+skeLQLSdDOsb52Wx0Zr0nBMBKyhCplL" &
        "LXcBis4ntMHy0pwe82V0F02lOx3b2VmgMc9Kuez4ncTcQJxkS+EaHIbpg1w5zjCpcVAIuiDOCO2X8BNrSp87agwAtIerPBxJfThZ" &
        "OZGBGWDZOGrSkGZQGD7686WtJQTGaljAUfrkbAgK8qomjqqkptznlFuGjN5cpXavpA+QR0dCC7o0JsjvKDmRByF48EVQFTCFRaan" &
        "e/rNJZjH0zqBavrWUzZbPS99LxLfQ/eysELk9Q5g2P6AlOld10oXabdu1InR/szu8VaV29XM7yriAWs4lwlIZRzteXYYZMWk4kks" &
        "lDXpL4Aa1jWCBD29hOtLXkpN6Ulv6ezuD51A9kx+GZbQcp6B7Z76yK/QvOuAX59pZTRltcG+hE/RlMh/j6uNGaha5KbyEJ0KiUb5" &
        "yXaDn6f4nONwyxqiNtctIZZh2FJgLoNpHHwnOzAxMCEwCQYFKw4DAhoFAAQUT5EIvEdthoB1A0K0JNaszsKBIp0ECOcfm151AEmK" &
        "AgIIAA=="

    Private Shared Function Certificado(ByVal Base64 As String) As X509Certificate2
        Return New X509Certificate2(Convert.FromBase64String(Base64))
    End Function

    <Fact>
    Public Sub RecuperaCNPJeNome_LeONomeEOCNPJDoNomeComumICPBrasil()
        Dim CNPJ As String = "", Nome As String = ""
        Assert.True(TORROREXMonitorFuncoes.RecuperaCNPJeNomeCertificadoDigital(Certificado(CertificadoECNPJ), CNPJ, Nome))
        Assert.Equal("11222333000181", CNPJ)
        Assert.Equal("EMPRESA MODELO LTDA", Nome)

        Assert.True(TORROREXMonitorFuncoes.RecuperaCNPJeNomeCertificadoDigital(Certificado(CertificadoECPF), CNPJ, Nome))
        Assert.Equal("52998224725", CNPJ)
        Assert.Equal("JOSE DA SILVA", Nome)

        Assert.False(TORROREXMonitorFuncoes.RecuperaCNPJeNomeCertificadoDigital(Certificado(CertificadoSemNumero), CNPJ, Nome))
        Assert.Equal("", CNPJ)
        Assert.Equal("Servidor Interno", Nome)
    End Sub

    <Fact>
    Public Sub SalvarCertificado_RecusaSenhaErradaECertificadoSemChaveAntesDaBase()
        Dim Mensagem As String = ""
        Assert.False(TORROREXMonitorFuncoes.SalvarCertificado(Mensagem, "", "", "A1", "", "", "", "", "outra", Convert.FromBase64String(PfxComChave),
                                                             "0001", "11222333000181", "", "11222333000181", "ESTACAO", "usuario"))
        Assert.NotEqual("", Mensagem)

        Assert.False(TORROREXMonitorFuncoes.SalvarCertificado(Mensagem, "", "", "A1", "", "", "", "", "senha", Convert.FromBase64String(PfxSemChave),
                                                             "0001", "11222333000181", "", "11222333000181", "ESTACAO", "usuario"))
        Assert.Equal("Certificado Não Possui a Chave Privada.", Mensagem)
    End Sub

End Class
