''' <summary>
''' Reads an Excel workbook (.xlsx) through the Open XML SDK, without the OLE DB provider: the
''' screens fall back to it when the provider cannot open the sheet (more than 255 columns,
''' data on a tab that is not Plan1).
''' </summary>
Public Class ExportarExcelUsingOpenXml

    ''' <summary>
    ''' Loads the first worksheet of the workbook into dt: the first row gives the column names
    ''' (an empty heading becomes F1, F2, ... as the OLE DB provider names them), every further
    ''' row becomes a row of text values. Barra (a ProgressBar or ToolStripProgressBar) and Rotulo
    ''' (a Label or status label), when given, show the progress.
    ''' </summary>
    Public Sub ImportExcel(ByVal dt As DataTable, ByVal PathArquivo As String, Optional ByVal Barra As Object = Nothing, Optional ByVal Rotulo As Object = Nothing)

        Using Documento As DocumentFormat.OpenXml.Packaging.SpreadsheetDocument = DocumentFormat.OpenXml.Packaging.SpreadsheetDocument.Open(PathArquivo, False)

            Dim Workbook As DocumentFormat.OpenXml.Packaging.WorkbookPart = Documento.WorkbookPart
            Dim Primeira As DocumentFormat.OpenXml.Spreadsheet.Sheet = Workbook.Workbook.Descendants(Of DocumentFormat.OpenXml.Spreadsheet.Sheet)().FirstOrDefault()
            If Primeira Is Nothing Then
                Throw New Exception("A planilha " & PathArquivo & " não possui abas.")
            End If

            Dim Planilha As DocumentFormat.OpenXml.Packaging.WorksheetPart = CType(Workbook.GetPartById(Primeira.Id.Value), DocumentFormat.OpenXml.Packaging.WorksheetPart)
            Dim Textos As DocumentFormat.OpenXml.Spreadsheet.SharedStringTable = Nothing
            If Workbook.SharedStringTablePart IsNot Nothing Then
                Textos = Workbook.SharedStringTablePart.SharedStringTable
            End If

            Dim Linhas As List(Of DocumentFormat.OpenXml.Spreadsheet.Row) = Planilha.Worksheet.Descendants(Of DocumentFormat.OpenXml.Spreadsheet.Row)().ToList()
            If Linhas.Count = 0 Then Exit Sub

            ' cabecalho
            Dim Cabecalho As Dictionary(Of Integer, String) = LerLinha(Linhas(0), Textos)
            Dim QtdeColunas As Integer = 0
            If Cabecalho.Count > 0 Then QtdeColunas = Cabecalho.Keys.Max() + 1

            For Coluna As Integer = 0 To QtdeColunas - 1
                Dim Nome As String = ""
                If Cabecalho.ContainsKey(Coluna) Then Nome = Cabecalho(Coluna).Trim
                If Nome = "" Then Nome = "F" & (Coluna + 1).ToString
                Dim NomeUnico As String = Nome
                Dim Repeticao As Integer = 1
                While dt.Columns.Contains(NomeUnico)
                    NomeUnico = Nome & Repeticao.ToString
                    Repeticao += 1
                End While
                dt.Columns.Add(NomeUnico, GetType(String))
            Next

            If Barra IsNot Nothing Then
                Barra.Minimum = 0
                Barra.Maximum = Math.Max(Linhas.Count - 1, 0)
                Barra.Value = 0
            End If

            For i As Integer = 1 To Linhas.Count - 1
                Dim Valores As Dictionary(Of Integer, String) = LerLinha(Linhas(i), Textos)
                Dim Linha As DataRow = dt.NewRow
                Dim Vazia As Boolean = True
                For Each Item As KeyValuePair(Of Integer, String) In Valores
                    If Item.Key < QtdeColunas Then
                        Linha(Item.Key) = Item.Value
                        If Item.Value <> "" Then Vazia = False
                    End If
                Next
                If Not Vazia Then dt.Rows.Add(Linha)

                If Barra IsNot Nothing Then Barra.Value = i
                If Rotulo IsNot Nothing Then Rotulo.Text = i.ToString
                If Barra IsNot Nothing Or Rotulo IsNot Nothing Then Application.DoEvents()
            Next

        End Using

    End Sub

    ''' <summary>The values of one row by column index (0 = A).</summary>
    Private Function LerLinha(ByVal Linha As DocumentFormat.OpenXml.Spreadsheet.Row, ByVal Textos As DocumentFormat.OpenXml.Spreadsheet.SharedStringTable) As Dictionary(Of Integer, String)
        Dim Valores As New Dictionary(Of Integer, String)
        Dim Proxima As Integer = 0
        For Each Celula As DocumentFormat.OpenXml.Spreadsheet.Cell In Linha.Elements(Of DocumentFormat.OpenXml.Spreadsheet.Cell)()
            Dim Coluna As Integer = Proxima
            If Celula.CellReference IsNot Nothing AndAlso Celula.CellReference.HasValue Then
                Coluna = IndiceColuna(Celula.CellReference.Value)
            End If
            Valores(Coluna) = ValorCelula(Celula, Textos)
            Proxima = Coluna + 1
        Next
        Return Valores
    End Function

    ''' <summary>Column index of a reference such as "AB12" (A = 0).</summary>
    Private Function IndiceColuna(ByVal Referencia As String) As Integer
        Dim Indice As Integer = 0
        For Each Letra As Char In Referencia.ToUpperInvariant
            If Letra < "A"c OrElse Letra > "Z"c Then Exit For
            Indice = Indice * 26 + (AscW(Letra) - AscW("A"c) + 1)
        Next
        Return Indice - 1
    End Function

    Private Function ValorCelula(ByVal Celula As DocumentFormat.OpenXml.Spreadsheet.Cell, ByVal Textos As DocumentFormat.OpenXml.Spreadsheet.SharedStringTable) As String
        If Celula.DataType IsNot Nothing AndAlso Celula.DataType.HasValue Then
            Dim Tipo As DocumentFormat.OpenXml.Spreadsheet.CellValues = Celula.DataType.Value
            If Tipo = DocumentFormat.OpenXml.Spreadsheet.CellValues.SharedString Then
                If Celula.CellValue Is Nothing OrElse Textos Is Nothing Then Return ""
                Return Textos.ElementAt(Integer.Parse(Celula.CellValue.Text)).InnerText
            ElseIf Tipo = DocumentFormat.OpenXml.Spreadsheet.CellValues.InlineString Then
                If Celula.InlineString Is Nothing Then Return ""
                Return Celula.InlineString.InnerText
            ElseIf Tipo = DocumentFormat.OpenXml.Spreadsheet.CellValues.Boolean Then
                If Celula.CellValue Is Nothing Then Return ""
                Return If(Celula.CellValue.Text = "1", "True", "False")
            ElseIf Tipo <> DocumentFormat.OpenXml.Spreadsheet.CellValues.Number Then
                If Celula.CellValue Is Nothing Then Return ""
                Return Celula.CellValue.Text
            End If
        End If

        ' numeros: gravados com ponto decimal, devolvidos no formato da maquina como o provedor OLE DB
        If Celula.CellValue Is Nothing Then Return ""
        Dim Numero As Double
        If Double.TryParse(Celula.CellValue.Text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Numero) Then
            Return Numero.ToString(Globalization.CultureInfo.CurrentCulture)
        End If
        Return Celula.CellValue.Text
    End Function

End Class
