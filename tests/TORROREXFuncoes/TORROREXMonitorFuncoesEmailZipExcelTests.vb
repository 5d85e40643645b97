''' <summary>
''' Spreadsheets written from grids, the OLE DB strings that read them, compressed files and
''' the checks EnviaEmail makes before it reaches the mail server.
''' </summary>
Public Class TORROREXMonitorFuncoesEmailZipExcelTests
    Implements IDisposable

    Private ReadOnly Pasta As String = Path.Combine(Path.GetTempPath(), "TORROREXFuncoesTestes_" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(Pasta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Pasta, True)
    End Sub

    Private Shared Function GridExemplo() As DataGridView
        Dim Grid As New DataGridView With {.AllowUserToAddRows = True}
        Grid.Columns.Add("CFOP", "CFOP")
        Grid.Columns.Add("Valor", "Valor Contábil")
        Grid.Columns.Add("Oculta", "Oculta")
        Grid.Columns("Valor").DefaultCellStyle.Format = "N2"
        Grid.Columns("Valor").DefaultCellStyle.FormatProvider = New Globalization.CultureInfo("pt-BR")
        Grid.Columns("Oculta").Visible = False
        Grid.Rows.Add("5102", 1234.5D, "x")
        Grid.Rows.Add("6102", 10D, "y")
        Return Grid
    End Function

    ' The rows of a sheet as text, cell by cell (inline strings and numbers).
    Private Shared Function LePlanilha(ByVal Arquivo As String, ByVal Nome As String) As List(Of String())
        Dim Linhas As New List(Of String())
        Using Documento As SpreadsheetDocument = SpreadsheetDocument.Open(Arquivo, False)
            Dim Folha As OX.Sheet = Documento.WorkbookPart.Workbook.Descendants(Of OX.Sheet).First(Function(s) s.Name.Value = Nome)
            Dim Parte As WorksheetPart = DirectCast(Documento.WorkbookPart.GetPartById(Folha.Id.Value), WorksheetPart)
            For Each Linha As OX.Row In Parte.Worksheet.Descendants(Of OX.Row)
                Linhas.Add(Linha.Elements(Of OX.Cell).Select(Function(c) If(c.CellValue IsNot Nothing, c.CellValue.Text, c.InnerText)).ToArray)
            Next
        End Using
        Return Linhas
    End Function

    <Fact>
    Public Sub ExportToExcel_GravaAsColunasVisiveisNaPlan1ComValoresOuComoExibido()
        Dim Arquivo As String = Path.Combine(Pasta, "cfop.xls")
        Assert.True(TORROREXMonitorFuncoes.ExportToExcel(GridExemplo(), Arquivo, False, False))
        Dim Linhas As List(Of String()) = LePlanilha(Arquivo, "Plan1")
        Assert.Equal(3, Linhas.Count)
        Assert.Equal(New String() {"CFOP", "Valor Contábil"}, Linhas(0))
        Assert.Equal(New String() {"5102", "1234.5"}, Linhas(1))

        TORROREXMonitorFuncoes.ExportToExcel(GridExemplo(), Arquivo, True, False)
        Assert.Equal(New String() {"5102", "1.234,50"}, LePlanilha(Arquivo, "Plan1")(1))
    End Sub

    <Fact>
    Public Sub ExportToExcel_NomeCSVGravaTextoSeparadoPorPontoEVirgula()
        Dim Arquivo As String = Path.Combine(Pasta, "cfop.csv")
        TORROREXMonitorFuncoes.ExportToExcel(GridExemplo(), Arquivo, False, False)
        Assert.Equal(New String() {"CFOP;Valor Contábil", "5102;1234,5", "6102;10"}, File.ReadAllLines(Arquivo))
    End Sub

    <Fact>
    Public Sub ExportToExcel2Grids_DuasPlanilhasOuASegundaAbaixoDaPrimeira()
        Dim Arquivo As String = Path.Combine(Pasta, "apuracao.xlsx")
        TORROREXMonitorFuncoes.ExportToExcel2Grids(GridExemplo(), GridExemplo(), Arquivo, False, True)
        Assert.Equal(3, LePlanilha(Arquivo, "Plan1").Count)
        Assert.Equal(3, LePlanilha(Arquivo, "Plan2").Count)

        TORROREXMonitorFuncoes.ExportToExcel2Grids(GridExemplo(), GridExemplo(), Arquivo, False, False)
        Dim Linhas As List(Of String()) = LePlanilha(Arquivo, "Plan1")
        Assert.Equal(6, Linhas.Count)
        Assert.Equal("CFOP", Linhas(3)(0))
    End Sub

    <Theory>
    <InlineData("C:\dados\plan.xls", "Microsoft.Jet.OLEDB.4.0", "Excel 8.0")>
    <InlineData("C:\dados\plan.XLSX", "Microsoft.ACE.OLEDB.12.0", "Excel 12.0 Xml")>
    <InlineData("C:\dados\plan.xlsm", "Microsoft.ACE.OLEDB.12.0", "Excel 12.0 Macro")>
    Public Sub RetornaProviderExcel_EscolheOProvedorPelaExtensao(ByVal Arquivo As String, ByVal Provedor As String, ByVal Formato As String)
        Dim Conexao As String = TORROREXMonitorFuncoes.RetornaProviderExcel(Arquivo)
        Assert.Contains("Provider=" & Provedor & ";", Conexao)
        Assert.Contains("Data Source=" & Arquivo & ";", Conexao)
        Assert.Contains("Extended Properties=""" & Formato & ";HDR=YES;IMEX=1""", Conexao)
    End Sub

    <Fact>
    Public Sub ZipUnzip_CompactaEDescompactaGZipELeZipEArquivoSimples()
        Dim Xml As String = "<?xml version=""1.0""?><resNFe><xNome>Ação Ltda</xNome></resNFe>"
        Dim GZip As String = Path.Combine(Pasta, "tmp-1.ZIP")
        Assert.True(TORROREXMonitorFuncoes.ZipUnzip("C", GZip, Xml))
        Dim Lido As String = ""
        Assert.True(TORROREXMonitorFuncoes.ZipUnzip("D", GZip, Lido))
        Assert.Equal(Xml, Lido)

        Dim Zip As String = Path.Combine(Pasta, "pacote.zip")
        Using Pacote = IO.Compression.ZipFile.Open(Zip, IO.Compression.ZipArchiveMode.Create)
            Using Escritor As New StreamWriter(Pacote.CreateEntry("nota.xml").Open())
                Escritor.Write(Xml)
            End Using
        End Using
        TORROREXMonitorFuncoes.ZipUnzip("D", Zip, Lido)
        Assert.Equal(Xml, Lido)

        Dim Simples As String = Path.Combine(Pasta, "simples.xml")
        File.WriteAllText(Simples, Xml)
        TORROREXMonitorFuncoes.ZipUnzip("D", Simples, Lido)
        Assert.Equal(Xml, Lido)
        Assert.False(TORROREXMonitorFuncoes.ZipUnzip("X", Simples, Lido))
    End Sub

    <Fact>
    Public Sub EnviaEmail_AnexoInexistenteOuSemDestinatarioParaAntesDoServidor()
        Dim Anexo As String = Path.Combine(Pasta, "nao-existe.xml")
        Dim Erro = Assert.Throws(Of FileNotFoundException)(Function() TORROREXMonitorFuncoes.EnviaEmail("smtp.invalid", 25, "", "", False, Anexo, "robo@empresa.example", "fiscal@empresa.example", "", "", "Assunto", "Corpo", "", "", False))
        Assert.Contains("nao-existe.xml", Erro.Message)
        Assert.Throws(Of ArgumentException)(Function() TORROREXMonitorFuncoes.EnviaEmail("smtp.invalid", 25, "", "", False, "", "robo@empresa.example", " ; ", "", "", "Assunto", "Corpo", "", "", False))
    End Sub

End Class
