Public Class ExportarExcelUsingOpenXmlTests

    Private Shared Function Celula(ByVal Referencia As String, ByVal Valor As String, ByVal Tipo As DocumentFormat.OpenXml.Spreadsheet.CellValues) As DocumentFormat.OpenXml.Spreadsheet.Cell
        Return New DocumentFormat.OpenXml.Spreadsheet.Cell(New DocumentFormat.OpenXml.Spreadsheet.CellValue(Valor)) With {.CellReference = Referencia, .DataType = New DocumentFormat.OpenXml.EnumValue(Of DocumentFormat.OpenXml.Spreadsheet.CellValues)(Tipo)}
    End Function

    ''' <summary>A workbook of two sheets; the first has a heading row with an empty heading (B1), a shared string, a number and a gap (C2 empty).</summary>
    Private Shared Sub CriarPlanilha(ByVal Arquivo As String)
        Using Documento As DocumentFormat.OpenXml.Packaging.SpreadsheetDocument = DocumentFormat.OpenXml.Packaging.SpreadsheetDocument.Create(Arquivo, DocumentFormat.OpenXml.SpreadsheetDocumentType.Workbook)
            Dim Livro As DocumentFormat.OpenXml.Packaging.WorkbookPart = Documento.AddWorkbookPart
            Livro.Workbook = New DocumentFormat.OpenXml.Spreadsheet.Workbook(New DocumentFormat.OpenXml.Spreadsheet.Sheets)
            Dim Textos As DocumentFormat.OpenXml.Packaging.SharedStringTablePart = Livro.AddNewPart(Of DocumentFormat.OpenXml.Packaging.SharedStringTablePart)()
            Textos.SharedStringTable = New DocumentFormat.OpenXml.Spreadsheet.SharedStringTable(New DocumentFormat.OpenXml.Spreadsheet.SharedStringItem(New DocumentFormat.OpenXml.Spreadsheet.Text("NCM")), New DocumentFormat.OpenXml.Spreadsheet.SharedStringItem(New DocumentFormat.OpenXml.Spreadsheet.Text("cerveja")))

            Dim Folha1 As DocumentFormat.OpenXml.Packaging.WorksheetPart = Livro.AddNewPart(Of DocumentFormat.OpenXml.Packaging.WorksheetPart)()
            Folha1.Worksheet = New DocumentFormat.OpenXml.Spreadsheet.Worksheet(New DocumentFormat.OpenXml.Spreadsheet.SheetData(
                New DocumentFormat.OpenXml.Spreadsheet.Row(Celula("A1", "0", DocumentFormat.OpenXml.Spreadsheet.CellValues.SharedString), Celula("C1", "Aliquota", DocumentFormat.OpenXml.Spreadsheet.CellValues.String)) With {.RowIndex = 1UI},
                New DocumentFormat.OpenXml.Spreadsheet.Row(Celula("A2", "1", DocumentFormat.OpenXml.Spreadsheet.CellValues.SharedString), Celula("B2", "x", DocumentFormat.OpenXml.Spreadsheet.CellValues.String)) With {.RowIndex = 2UI},
                New DocumentFormat.OpenXml.Spreadsheet.Row(Celula("A3", "22030000", DocumentFormat.OpenXml.Spreadsheet.CellValues.Number), Celula("C3", "1.5", DocumentFormat.OpenXml.Spreadsheet.CellValues.Number)) With {.RowIndex = 3UI}))
            Dim Folha2 As DocumentFormat.OpenXml.Packaging.WorksheetPart = Livro.AddNewPart(Of DocumentFormat.OpenXml.Packaging.WorksheetPart)()
            Folha2.Worksheet = New DocumentFormat.OpenXml.Spreadsheet.Worksheet(New DocumentFormat.OpenXml.Spreadsheet.SheetData(New DocumentFormat.OpenXml.Spreadsheet.Row(Celula("A1", "OUTRA", DocumentFormat.OpenXml.Spreadsheet.CellValues.String)) With {.RowIndex = 1UI}))

            Livro.Workbook.Sheets.Append(New DocumentFormat.OpenXml.Spreadsheet.Sheet With {.Id = Livro.GetIdOfPart(Folha1), .SheetId = 1UI, .Name = "Dados"})
            Livro.Workbook.Sheets.Append(New DocumentFormat.OpenXml.Spreadsheet.Sheet With {.Id = Livro.GetIdOfPart(Folha2), .SheetId = 2UI, .Name = "Plan1"})
        End Using
    End Sub

    <Fact>
    Public Sub ImportExcel_LeAPrimeiraAbaComCabecalhoNaPrimeiraLinha()
        Dim Arquivo As String = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString & ".xlsx")
        Try
            CriarPlanilha(Arquivo)
            Dim dt As New DataTable
            Dim Barra As New ProgressBar
            Dim Rotulo As New Label
            Call New TORROREXFuncoes.ExportarExcelUsingOpenXml().ImportExcel(dt, Arquivo, Barra, Rotulo)

            ' The empty heading takes the provider's name F2.
            Assert.Equal({"NCM", "F2", "Aliquota"}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray)
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal("cerveja", dt.Rows(0)("NCM"))
            Assert.Equal("x", dt.Rows(0)("F2"))
            Assert.True(IsDBNull(dt.Rows(0)("Aliquota")))
            Assert.Equal("22030000", dt.Rows(1)("NCM"))
            Assert.Equal((1.5).ToString(Globalization.CultureInfo.CurrentCulture), dt.Rows(1)("Aliquota"))
            Assert.Equal(2, Barra.Value)
            Assert.Equal("2", Rotulo.Text)
        Finally
            IO.File.Delete(Arquivo)
        End Try
    End Sub

End Class
