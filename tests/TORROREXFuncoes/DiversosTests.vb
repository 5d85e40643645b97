<Collection("INIs da pasta do programa")>
Public Class DiversosTests

    <Fact>
    Public Sub VersaoExecutavel_EhAVersaoDoProgramaEmExecucao()
        Dim Programa As System.Reflection.Assembly = If(System.Reflection.Assembly.GetEntryAssembly(), GetType(TORROREXFuncoes.Diversos).Assembly)
        Dim V As Version = Programa.GetName().Version
        Assert.Equal(V.Major & "." & V.Minor & "." & Math.Max(V.Build, 0), TORROREXFuncoes.Diversos.VersaoExecutavel())
        Assert.Equal(Math.Max(V.Revision, 0).ToString, TORROREXFuncoes.Diversos.VersaoBuildExecutavel())
    End Sub

    <Fact>
    Public Sub TaldatoSenha_EhLidaDoTORROREXINIDoPrograma()
        Dim Arquivo As String = AppDomain.CurrentDomain.BaseDirectory & "TORROREX.INI"
        Dim Anterior As String = Nothing
        If System.IO.File.Exists(Arquivo) Then Anterior = System.IO.File.ReadAllText(Arquivo)
        Try
            System.IO.File.WriteAllText(Arquivo, "[RFDMONITORSERVICES]" & vbCrLf & "taldatoSenha=errada" & vbCrLf & "[RFDSINC]" & vbCrLf & "TaldatoSenha = s3nh@" & vbCrLf)
            Assert.Equal("s3nh@", TORROREXFuncoes.Diversos.taldatoSenha)
            System.IO.File.WriteAllText(Arquivo, "[RFDSINC]" & vbCrLf & "Outra=1" & vbCrLf)
            Assert.Equal("", TORROREXFuncoes.Diversos.taldatoSenha)
        Finally
            If Anterior Is Nothing Then System.IO.File.Delete(Arquivo) Else System.IO.File.WriteAllText(Arquivo, Anterior)
        End Try
    End Sub

End Class
