''' <summary>As telas de mensagem, download e visualização de XML do TORROREXFuncoes (abertas sob Xvfb).</summary>
<Xunit.Collection("Telas sob Xvfb")>
Public Class TelasMensagemTests

    Private Shared Function Controle(Of T As Control)(ByVal Tela As Form, ByVal Nome As String) As T
        Return DirectCast(Tela.Controls.Find(Nome, True)(0), T)
    End Function

    <Xunit.Fact>
    Public Sub frmMsg_MostraOTextoDadoLinhaALinhaComOTitulo()
        Using Tela As New TORROREXFuncoes.frmMsg
            Tela.TituloTela = "QUEBRAS DE SEQUENCIAL ENCONTRADAS"
            Tela.Texto = "Nota 1" & vbLf & "Nota 2"
            Tela.Show()
            Application.DoEvents()
            Xunit.Assert.Equal("QUEBRAS DE SEQUENCIAL ENCONTRADAS", Tela.Text)
            Xunit.Assert.Equal(New String() {"Nota 1", "Nota 2"}, Controle(Of TextBox)(Tela, "txtTexto").Lines)
            Tela.Close()
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub DisplayDownload_BaixaOArquivoDaURLParaODestinoEFecha()
        Dim Origem As String = IO.Path.GetTempFileName()
        Dim Destino As String = IO.Path.Combine(IO.Path.GetTempPath(), "h7_download_" & Guid.NewGuid.ToString("N"), "Setup.exe")
        IO.File.WriteAllBytes(Origem, Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 256)).ToArray())
        Try
            Using Tela As New TORROREXFuncoes.DisplayDownload
                Tela.URLArquivoDownload = New Uri(Origem).AbsoluteUri
                Tela.PathArquivoDestino = Destino
                Tela.TituloTela = "AGUARDE! Baixando Arquivo de Atualização: Setup.exe"
                Tela.PodeInterromperComESC = False
                Tela.MostrarMensagemNoErro = False
                Tela.ShowDialog()
                Xunit.Assert.True(Tela.DownloadOK, Tela.MensagemErro)
                Xunit.Assert.Equal("", Tela.MensagemErro)
            End Using
            Xunit.Assert.Equal(IO.File.ReadAllBytes(Origem), IO.File.ReadAllBytes(Destino))
        Finally
            IO.File.Delete(Origem)
            If IO.File.Exists(Destino) Then IO.File.Delete(Destino)
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub DisplayDownload_FalhaDaOrigemDeixaDownloadOKFalsoComAMensagemESemArquivo()
        Dim Origem As String = IO.Path.Combine(IO.Path.GetTempPath(), "h7_nao_existe_" & Guid.NewGuid.ToString("N") & ".exe")
        Dim Destino As String = IO.Path.Combine(IO.Path.GetTempPath(), "h7_destino_" & Guid.NewGuid.ToString("N") & ".exe")
        Using Tela As New TORROREXFuncoes.DisplayDownload
            Tela.URLArquivoDownload = New Uri(Origem).AbsoluteUri
            Tela.PathArquivoDestino = Destino
            Tela.PodeInterromperComESC = False
            Tela.MostrarMensagemNoErro = False
            Tela.ShowDialog()
            Xunit.Assert.False(Tela.DownloadOK)
            Xunit.Assert.NotEqual("", Tela.MensagemErro)
        End Using
        Xunit.Assert.False(IO.File.Exists(Destino))
    End Sub

    <Xunit.Fact>
    Public Sub frmTORROREXBrowseIE_GravaOConteudoEmTmpDocEMostraOXMLIndentado()
        Using Tela As New TORROREXFuncoes.frmTORROREXBrowseIE
            Tela.ConteudoPaginaXML = "<evento><infEvento Id=""ID1""><cOrgao>35</cOrgao></infEvento></evento>"
            Tela.Show()
            Application.DoEvents()
            Xunit.Assert.Equal(Tela.ConteudoPaginaXML, IO.File.ReadAllText(TORROREXFuncoes.frmTORROREXBrowseIE.ArquivoTemporario))
            Xunit.Assert.Equal(New String() {"<evento>", "  <infEvento Id=""ID1"">", "    <cOrgao>35</cOrgao>", "  </infEvento>", "</evento>"},
                         Controle(Of TextBox)(Tela, "txtConteudo").Lines)
            Tela.Close()
        End Using
        IO.File.Delete(TORROREXFuncoes.frmTORROREXBrowseIE.ArquivoTemporario)
    End Sub

    <Xunit.Fact>
    Public Sub FormatarXML_MantemADeclaracaoEDevolveTextoQueNaoEXMLSemMudanca()
        Xunit.Assert.Equal("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & "<a>" & vbCrLf & "  <b />" & vbCrLf & "</a>",
                     TORROREXFuncoes.frmTORROREXBrowseIE.FormatarXML("<?xml version=""1.0"" encoding=""UTF-8""?><a><b/></a>"))
        Xunit.Assert.Equal("Arquivo de retorno vazio <", TORROREXFuncoes.frmTORROREXBrowseIE.FormatarXML("Arquivo de retorno vazio <"))
    End Sub

End Class
