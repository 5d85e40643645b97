' Part of the Crystal Reports stand-in (not the real renderer): turns a report's data into plain lines
' and those lines into a small PDF (Courier, A4 pages), which ExportToDisk writes.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Friend Module Renderizacao

        Private Const LinhasPorPagina As Integer = 75
        Private Const ColunasPorLinha As Integer = 105

        ' Header row and data rows of one table, fields separated by ";".
        Function LinhasTabela(ByVal tabela As DataTable) As List(Of String)
            Dim saida As New List(Of String)
            saida.Add(tabela.TableName)
            Dim campos As New List(Of String)
            For Each coluna As DataColumn In tabela.Columns
                campos.Add(coluna.ColumnName)
            Next
            saida.Add(String.Join(";", campos))
            For Each linha As DataRow In tabela.Rows
                If linha.RowState = DataRowState.Deleted Then Continue For
                campos.Clear()
                For Each valor As Object In linha.ItemArray
                    campos.Add(Convert.ToString(valor))
                Next
                saida.Add(String.Join(";", campos))
            Next
            Return saida
        End Function

        ' A formula holding a string literal ('x' or "x") shows as its value; any other text as written.
        Function ValorFormula(ByVal texto As String) As String
            If texto Is Nothing Then Return ""
            If texto.Length >= 2 AndAlso (texto(0) = "'"c OrElse texto(0) = """"c) AndAlso texto(texto.Length - 1) = texto(0) Then
                Return texto.Substring(1, texto.Length - 2)
            End If
            Return texto
        End Function

        Function Pdf(ByVal linhas As List(Of String)) As Byte()
            ' Long lines wrap; the lines then fill pages of LinhasPorPagina.
            Dim quebradas As New List(Of String)
            For Each linha As String In linhas
                Dim resto As String = If(linha, "")
                Do
                    quebradas.Add(resto.Substring(0, Math.Min(resto.Length, ColunasPorLinha)))
                    resto = resto.Substring(Math.Min(resto.Length, ColunasPorLinha))
                Loop While resto.Length > 0
            Next
            Dim paginas As New List(Of List(Of String))
            For i As Integer = 0 To Math.Max(quebradas.Count - 1, 0) Step LinhasPorPagina
                paginas.Add(quebradas.GetRange(i, Math.Min(LinhasPorPagina, quebradas.Count - i)))
            Next

            ' Objects: 1 catalog, 2 page tree, 3 font, then page and content of each page.
            Dim objetos As New List(Of String)
            Dim filhos As New List(Of String)
            For p As Integer = 0 To paginas.Count - 1
                filhos.Add((4 + 2 * p).ToString() & " 0 R")
            Next
            objetos.Add("<< /Type /Catalog /Pages 2 0 R >>")
            objetos.Add("<< /Type /Pages /Kids [" & String.Join(" ", filhos) & "] /Count " & paginas.Count.ToString() & " >>")
            objetos.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            For p As Integer = 0 To paginas.Count - 1
                Dim conteudo As New System.Text.StringBuilder("BT /F1 8 Tf 10 TL 36 806 Td" & vbLf)
                For Each linha As String In paginas(p)
                    conteudo.Append("(").Append(linha.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") Tj T*").Append(vbLf)
                Next
                conteudo.Append("ET")
                objetos.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * p).ToString() & " 0 R >>")
                objetos.Add("<< /Length " & Latin1.GetByteCount(conteudo.ToString()).ToString() & " >>" & vbLf & "stream" & vbLf & conteudo.ToString() & vbLf & "endstream")
            Next

            Dim arquivo As New System.Text.StringBuilder("%PDF-1.4" & vbLf)
            Dim posicoes As New List(Of Integer)
            For n As Integer = 0 To objetos.Count - 1
                posicoes.Add(Latin1.GetByteCount(arquivo.ToString()))
                arquivo.Append((n + 1).ToString() & " 0 obj" & vbLf & objetos(n) & vbLf & "endobj" & vbLf)
            Next
            Dim inicioXref As Integer = Latin1.GetByteCount(arquivo.ToString())
            arquivo.Append("xref" & vbLf & "0 " & (objetos.Count + 1).ToString() & vbLf & "0000000000 65535 f " & vbLf)
            For Each posicao As Integer In posicoes
                arquivo.Append(posicao.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            arquivo.Append("trailer" & vbLf & "<< /Size " & (objetos.Count + 1).ToString() & " /Root 1 0 R >>" & vbLf)
            arquivo.Append("startxref" & vbLf & inicioXref.ToString() & vbLf & "%%EOF" & vbLf)
            Return Latin1.GetBytes(arquivo.ToString())
        End Function

        ' WinAnsiEncoding of the PDF font is code page 1252.
        Private ReadOnly Property Latin1 As System.Text.Encoding
            Get
                Return System.Text.Encoding.GetEncoding(1252)
            End Get
        End Property

    End Module

End Namespace
