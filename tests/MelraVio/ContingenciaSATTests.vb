''' <summary>
''' 009's SAT contingency step after the database read: the coupons become XML files in the draft
''' folders and the files one zip (TORROREXFuncoes.MelraVioContingenciaSAT, Parte009).
''' </summary>
Public Class ContingenciaSATTests
    Implements IDisposable

    Private ReadOnly Pasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "melravio_sat_" & Guid.NewGuid.ToString("N"))

    Public Sub Dispose() Implements IDisposable.Dispose
        If IO.Directory.Exists(Pasta) Then IO.Directory.Delete(Pasta, True)
    End Sub

    Private Function Cupons() As DataTable
        Dim Tabela As New DataTable
        Tabela.Columns.Add("ChaveAcessoNFE")
        Tabela.Columns.Add("ConteudoXML")
        Tabela.Columns.Add("ConteudoXMLCancel")
        Tabela.Rows.Add("35240111111111111111590000000000011111111111", "<CFe>1</CFe>", "")
        Tabela.Rows.Add("35240122222222222222590000000000022222222222", "<CFe>2</CFe>", "<CFeCanc>2</CFeCanc>")
        Tabela.Rows.Add("", "<CFe>sem chave</CFe>", "")
        Return Tabela
    End Function

    Private Function Entradas(ByVal Zip As String) As List(Of String)
        Using Pacote = IO.Compression.ZipFile.OpenRead(Zip)
            Return Pacote.Entries.Select(Function(E) E.FullName).OrderBy(Function(N) N).ToList()
        End Using
    End Function

    <Fact>
    Public Sub CuponsViramRascunhosEUmPacote()
        Dim Rascunho As String = IO.Path.Combine(Pasta, "Rascunho")
        Dim Canceladas As String = IO.Path.Combine(Pasta, "Canceladas")
        IO.Directory.CreateDirectory(Rascunho)
        IO.Directory.CreateDirectory(Canceladas)

        Dim Arquivos = TORROREXFuncoes.MelraVioContingenciaSAT.GravaRascunhos(Cupons(), Rascunho, Canceladas)
        Dim Zip As String = IO.Path.Combine(Pasta, "pacote.zip")
        TORROREXFuncoes.MelraVioContingenciaSAT.Empacota(Arquivos, Zip, Rascunho, Canceladas)

        ' A row without an access key is skipped; a cancelled coupon gives two files.
        Assert.Equal(3, Arquivos.Count)
        Assert.Equal("<CFeCanc>2</CFeCanc>", IO.File.ReadAllText(IO.Path.Combine(Canceladas, "35240122222222222222590000000000022222222222.xml")))
        Assert.Equal({"Canceladas/35240122222222222222590000000000022222222222.xml",
                      "Rascunho/35240111111111111111590000000000011111111111.xml",
                      "Rascunho/35240122222222222222590000000000022222222222.xml"}, Entradas(Zip))
    End Sub

    <Fact>
    Public Sub UmaSoPastaSeparaCancelamentosPeloNome()
        IO.Directory.CreateDirectory(Pasta)

        Dim Arquivos = TORROREXFuncoes.MelraVioContingenciaSAT.GravaRascunhos(Cupons(), Pasta, Pasta)
        Dim Zip As String = IO.Path.Combine(Pasta, "pacote.zip")
        TORROREXFuncoes.MelraVioContingenciaSAT.Empacota(Arquivos, Zip, Pasta, Pasta)

        Assert.Equal("<CFe>2</CFe>", IO.File.ReadAllText(IO.Path.Combine(Pasta, "35240122222222222222590000000000022222222222.xml")))
        Assert.Contains("Canceladas/35240122222222222222590000000000022222222222_canc.xml", Entradas(Zip))
    End Sub

End Class
