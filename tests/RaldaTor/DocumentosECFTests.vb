''' <summary>
''' The ECF file reader (LerArquivoECF) that the ECF validation screen of 003 (frmValida) runs on
''' each selected file: Ato COTEPE/ICMS 17/04 fixed-width records, one table per record type.
''' </summary>
Public Class DocumentosECFTests

    Private Const Fabricacao As String = "BE091010100011223344"

    ''' <summary>Fixed-width text: each pair is (value, width), padded right.</summary>
    Private Shared Function Registro(ParamArray Campos() As Object) As String
        Dim S As String = ""
        For I As Integer = 0 To Campos.Length - 1 Step 2
            S &= CStr(Campos(I)).PadRight(CInt(Campos(I + 1))).Substring(0, CInt(Campos(I + 1)))
        Next
        Return S
    End Function

    Private Shared Function E01() As String
        Return Registro("E01", 3, Fabricacao, 20, "", 1, "ECF-IF", 7, "MARCA", 20, "MODELO X", 20, "01.00.00", 10,
                        "20230115", 8, "143005", 6, "001", 3, "12345678000195", 14, "PAF", 3, "000010", 6, "000012", 6,
                        "20240301", 8, "20240302", 8, "01.00.00", 8, "01.00.01", 15)
    End Function

    Private Shared Function E15(ByVal Coo As String, ByVal Item As String, ByVal Valor As String, ByVal Cancelado As String) As String
        Return Registro("E15", 3, Fabricacao, 20, "", 1, "MODELO X", 20, "01", 2, Coo, 6, "000100", 6, Item, 3,
                        "7891000100103", 14, "PRODUTO ÁGUA", 100, "0001000", 7, "UN", 3, "00000150", 8, "0", 8, "0", 8,
                        Valor, 14, "01T1800", 7, Cancelado, 1, "0", 7, "0", 13, "0", 13, "A", 1, "T", 1, "3", 1, "2", 1)
    End Function

    Private Shared Function Ler(ByVal Linhas() As String, ByRef StringDados As String) As RaldaTor.LerArquivoECF
        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "ecf_" & Guid.NewGuid.ToString("N") & ".txt")
        IO.File.WriteAllLines(Arquivo, Linhas, Text.Encoding.GetEncoding(1252))
        Try
            StringDados = ""
            Return New RaldaTor.LerArquivoECF("", "", "", "", "", "", Arquivo, StringDados, False)
        Finally
            IO.File.Delete(Arquivo)
        End Try
    End Function

    <Fact>
    Public Sub LerArquivoECF_MontaTabelasPorTipoComCamposDoLeiaute()
        Dim StringDados As String = ""
        Dim Leitura = Ler({E01(), E15("000321", "001", "00000000000300", "N"), E15("000321", "002", "00000000000150", "S")}, StringDados)

        Assert.Equal("", StringDados)
        Dim TE01 As DataTable = Leitura.DataSet.Tables("E01")
        Assert.Equal(1, TE01.Rows.Count)
        Assert.Equal(Fabricacao, TE01.Rows(0)("c2"))
        Assert.Equal("15/01/2023", TE01.Rows(0)("c8"))
        Assert.Equal("14:30:05", TE01.Rows(0)("c9"))
        Assert.Equal("12345678000195", TE01.Rows(0)("c11"))
        Assert.Equal("01/03/2024", TE01.Rows(0)("c15"))
        Assert.Equal("01.00.01", TE01.Rows(0)("c18"))
        Assert.Equal("1", TE01.Rows(0)("SeqRegistro"))

        Dim TE15 As DataTable = Leitura.DataSet.Tables("E15")
        Assert.Equal(2, TE15.Rows.Count)
        Assert.Equal("000321", TE15.Rows(0)("c6"))
        Assert.Equal("7891000100103", TE15.Rows(0)("c9"))
        Assert.Equal("PRODUTO ÁGUA", TE15.Rows(0)("c10"))
        Assert.Equal("00000000000300", TE15.Rows(0)("c16"))
        Assert.Equal("01T1800", TE15.Rows(0)("c17"))
        Assert.Equal("S", TE15.Rows(1)("c18"))
        Assert.Equal("3", TE15.Rows(1)("SeqRegistro"))

        ' Every table frmValida reads is there even when the file has none of its records.
        For Each Tipo As String In {"E02", "E12", "E13", "E14"}
            Assert.Equal(0, Leitura.DataSet.Tables(Tipo).Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub LerArquivoECF_ErrosDeEstruturaVoltamEmStringDados()
        Dim StringDados As String = ""
        Dim Leitura = Ler({E01(), "X99 LIXO", "E14" & Fabricacao, "E00" & Fabricacao, "EAD0123"}, StringDados)

        Dim Erros() As String = StringDados.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, Erros.Length)
        Assert.Contains("Linha 2", Erros(0))
        Assert.Contains("X99", Erros(0))
        Assert.Contains("Linha 3", Erros(1))
        Assert.Contains("E14", Erros(1))
        ' The short E14 is reported, not loaded; E00 and EAD are known types the screen does not read.
        Assert.Equal(0, Leitura.DataSet.Tables("E14").Rows.Count)
        Assert.Equal(1, Leitura.DataSet.Tables("E01").Rows.Count)
    End Sub

    <Fact>
    Public Sub Validar_DiaSemVendaComGTNaoApontaE12SemCupons()
        ' A day with no sales: E12's gross sales are zero while E02 carries the grand total, and no E14/E15.
        Dim E02 As String = Registro("E02", 3, Fabricacao, 20, "", 1, "MODELO X", 20, "12345678000195", 14, "123456789", 14, "LOJA", 40, "RUA A", 120,
                                     "20230115", 8, "143005", 6, "000010", 6, "000000000012345000", 18, "00", 2)
        Dim E12 As String = Registro("E12", 3, Fabricacao, 20, "", 1, "MODELO X", 20, "01", 2, "000012", 6, "000100", 6, "000010", 6,
                                     "20240301", 8, "20240302", 8, "080000", 6, "00000000000000", 14, "N", 1)
        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "ecf_" & Guid.NewGuid.ToString("N") & ".txt")
        IO.File.WriteAllLines(Arquivo, {E01(), E02, E12}, Text.Encoding.GetEncoding(1252))
        Dim Achados As DataTable = Nothing
        Try
            Using Tela As New RaldaTor.frmValida, Relogio As New Timer With {.Interval = 100}
                Tela.Identificacao = "12345678000195"
                Tela.ListaArquivos = Arquivo
                CType(Tela.GetType().GetProperty("ListView2", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(Tela), ListView).Items.Add(Arquivo)
                ' The findings go to the report viewer, which is closed once read.
                AddHandler Relogio.Tick, Sub()
                                             For Each Visor In Application.OpenForms.OfType(Of TorreNo.rptViewer)().ToArray()
                                                 Achados = CType(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("Tabelas", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Visor.rptDocument), List(Of DataTable))(0)
                                                 Visor.DialogResult = DialogResult.OK
                                             Next
                                         End Sub
                Relogio.Start()
                Tela.GetType().GetMethod("btnValidar_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, New Object() {Nothing, EventArgs.Empty})
            End Using
        Finally
            IO.File.Delete(Arquivo)
        End Try
        Assert.NotNull(Achados)
        Assert.DoesNotContain("E12 com Valor Venda Bruta sem E14 e/ou E15", Achados.Rows.Cast(Of DataRow).Select(Function(Linha) Linha("obs2").ToString))
    End Sub

    <Fact>
    Public Sub LerArquivoECF_ArquivoVazioNaoTemRegistro()
        Dim StringDados As String = ""
        Dim Leitura = Ler(New String() {}, StringDados)
        Assert.Contains("Não existe nenhum registro", StringDados)
        Assert.Equal(0, Leitura.DataSet.Tables("E01").Rows.Count)
    End Sub

End Class
