''' <summary>
''' What the R-2010, R-4010 and R-4020 helpers share besides ReinfComum: the rows of a screen's
''' grid kept in an event's sub-table (each row under its keys), the lookups of those rows, the
''' dates and periods of the layout and the printed list of the month's events.
''' </summary>
Friend Module ReinfGrade

    ''' <summary>Text of a grid cell ("" when the column is missing or the cell is empty).</summary>
    Friend Function Celula(ByVal Linha As DataGridViewRow, ByVal Coluna As String) As String
        If Not Linha.DataGridView.Columns.Contains(Coluna) Then Return ""
        Dim Valor As Object = Linha.Cells(Coluna).Value
        If Valor Is Nothing OrElse IsDBNull(Valor) Then Return ""
        Return Valor.ToString.Trim
    End Function

    Private Function Condicao(ByVal Chaves() As String) As String
        Dim Texto As String = "ID = ?"
        For Each c As String In Chaves
            Texto &= " AND " & c & " = ?"
        Next
        Return Texto
    End Function

    ''' <summary>
    ''' Keeps every row of the grid in Tabela under the event ID and the row's keys: the row kept
    ''' under the same keys is replaced. Returns the INSERT run (for the REINF log).
    ''' </summary>
    Friend Function SalvaGrid(ByVal ConnectionString As String, ByVal Tabela As String, ByVal ID As String, ByVal Grid As DataGridView,
                              ByVal Chaves() As String, ByVal Colunas() As String, ByVal Usuario As String) As String
        Dim Nomes As New List(Of String) From {"ID"}
        Nomes.AddRange(Chaves)
        Nomes.AddRange(Colunas)
        Nomes.Add("Usuario")
        Nomes.Add("DataHora")
        Dim SQL As String = "INSERT INTO " & Tabela & " (" & String.Join(", ", Nomes) & ") VALUES (" & String.Join(", ", Nomes.Select(Function(n) "?")) & ")"
        For Each Linha As DataGridViewRow In Grid.Rows
            If Linha.IsNewRow Then Continue For
            Dim ValoresChave As List(Of Object) = Chaves.Select(Function(c) CObj(Celula(Linha, c))).ToList
            Dim Apagar As New List(Of Object) From {ID.Trim}
            Apagar.AddRange(ValoresChave)
            ReinfComum.Executar(ConnectionString, "DELETE FROM " & Tabela & " WHERE " & Condicao(Chaves), Apagar.ToArray)
            Dim Valores As New List(Of Object) From {ID.Trim}
            Valores.AddRange(ValoresChave)
            Valores.AddRange(Colunas.Select(Function(c) CObj(Celula(Linha, c))))
            Valores.Add(Usuario)
            Valores.Add(Now)
            ReinfComum.Executar(ConnectionString, SQL, Valores.ToArray)
        Next
        Return SQL
    End Function

    ''' <summary>Keeps one row given by its values (Colunas and Valores in the same order) under the keys.</summary>
    Friend Function SalvaLinha(ByVal ConnectionString As String, ByVal Tabela As String, ByVal ID As String, ByVal Chaves() As String, ByVal ValoresChave() As Object,
                               ByVal Colunas() As String, ByVal Valores() As Object, ByVal Usuario As String) As String
        Exclui(ConnectionString, Tabela, ID, Chaves, ValoresChave)
        Dim Nomes As New List(Of String) From {"ID"}
        Nomes.AddRange(Chaves)
        Nomes.AddRange(Colunas)
        Nomes.Add("Usuario")
        Nomes.Add("DataHora")
        Dim Todos As New List(Of Object) From {ID.Trim}
        Todos.AddRange(ValoresChave)
        Todos.AddRange(Valores)
        Todos.Add(Usuario)
        Todos.Add(Now)
        Dim SQL As String = "INSERT INTO " & Tabela & " (" & String.Join(", ", Nomes.Select(Function(n) "[" & n & "]")) & ") VALUES (" & String.Join(", ", Nomes.Select(Function(n) "?")) & ")"
        ReinfComum.Executar(ConnectionString, SQL, Todos.ToArray)
        Return SQL
    End Function

    ''' <summary>Deletes the rows of Tabela under the event ID and the given keys. Returns the DELETE run.</summary>
    Friend Function Exclui(ByVal ConnectionString As String, ByVal Tabela As String, ByVal ID As String, ByVal Chaves() As String, ByVal Valores() As Object) As String
        Dim Todos As New List(Of Object) From {ID.Trim}
        Todos.AddRange(Valores)
        Dim SQL As String = "DELETE FROM " & Tabela & " WHERE " & Condicao(Chaves)
        ReinfComum.Executar(ConnectionString, SQL, Todos.ToArray)
        Return SQL
    End Function

    ''' <summary>The rows of Tabela under the event ID and the given keys, as Tables(0) of a DataSet.</summary>
    Friend Function Busca(ByVal ConnectionString As String, ByVal Tabela As String, ByVal ID As String, ByVal Chaves() As String, ByVal Valores() As Object) As DataSet
        Dim Todos As New List(Of Object) From {ID.Trim}
        Todos.AddRange(Valores)
        Dim Tabelas As New DataSet
        Tabelas.Tables.Add(ReinfComum.Consultar(ConnectionString, "SELECT * FROM " & Tabela & " WHERE " & Condicao(Chaves) & " ORDER BY Sequencial", Todos.ToArray))
        Return Tabelas
    End Function

    ''' <summary>The rows of Tables(0) of the DataSet whose columns hold the given values (all rows when none).</summary>
    Friend Function Filhas(ByVal Tabelas As DataSet, ByVal Colunas() As String, ByVal Valores() As String) As IEnumerable(Of DataRow)
        If Tabelas Is Nothing OrElse Tabelas.Tables.Count = 0 Then Return Enumerable.Empty(Of DataRow)()
        Return Tabelas.Tables(0).Rows.Cast(Of DataRow).Where(
            Function(r) Enumerable.Range(0, Colunas.Length).All(Function(i) ReinfComum.Campo(r, Colunas(i)) = Valores(i)))
    End Function

    ''' <summary>A date of a row as the layout's "yyyy-MM-dd" (a Date value or a typed text).</summary>
    Friend Function Data(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Linha.Table.Columns.Contains(Coluna) AndAlso TypeOf Linha(Coluna) Is Date Then Return Format(CDate(Linha(Coluna)), "yyyy-MM-dd")
        Return ReinfComum.DataLayout(ReinfComum.Campo(Linha, Coluna))
    End Function

    ''' <summary>A month of a row as the layout's "yyyy-MM" (a Date value, "MM/yyyy" or "dd/MM/yyyy").</summary>
    Friend Function Mes(ByVal Linha As DataRow, ByVal Coluna As String) As String
        If Linha.Table.Columns.Contains(Coluna) AndAlso TypeOf Linha(Coluna) Is Date Then Return Format(CDate(Linha(Coluna)), "yyyy-MM")
        Return Periodo(ReinfComum.Campo(Linha, Coluna))
    End Function

    ''' <summary>
    ''' The period of apuração as the layout's "yyyy-MM". The screens give it as "01/M/yyyy"
    ''' (month not padded), "MM/yyyy" or "yyyy-MM".
    ''' </summary>
    Friend Function Periodo(ByVal Texto As String) As String
        If Texto Is Nothing OrElse Texto.Trim = "" Then Return ""
        Dim Partes() As String = Texto.Trim.Split(" "c)(0).Split("/"c)
        If Partes.Length = 3 Then Return Partes(2).Trim & "-" & Partes(1).Trim.PadLeft(2, "0"c)
        Return ReinfComum.PeriodoLayout(Texto)
    End Function

    ''' <summary>A value for the layout ("1234,50"), or Nothing when empty or zero (optional values).</summary>
    Friend Function ValorOpc(ByVal Nome As XName, ByVal Valor As Object) As XElement
        Dim Texto As String = ReinfComum.ValorLayout(Valor)
        If Texto = "" OrElse Texto = "0,00" Then Return Nothing
        Return New XElement(Nome, Texto)
    End Function

    ''' <summary>A value the layout requires ("0,00" when empty).</summary>
    Friend Function ValorObr(ByVal Nome As XName, ByVal Valor As Object) As XElement
        Dim Texto As String = ReinfComum.ValorLayout(Valor)
        Return New XElement(Nome, If(Texto = "", "0,00", Texto))
    End Function

    ''' <summary>
    ''' Prints a list (Titulo, then one line per row with the given columns) through the print
    ''' preview, page after page.
    ''' </summary>
    Friend Sub ImprimeLista(ByVal Titulo As String, ByVal Linhas As DataTable, ByVal Colunas() As String)
        Dim Proxima As Integer = 0
        Dim Documento As New Drawing.Printing.PrintDocument
        Documento.DocumentName = Titulo
        AddHandler Documento.BeginPrint, Sub(s, e) Proxima = 0
        AddHandler Documento.PrintPage,
            Sub(s As Object, e As Drawing.Printing.PrintPageEventArgs)
                Using Fonte As New Drawing.Font("Courier New", 8), Negrito As New Drawing.Font("Arial", 10, Drawing.FontStyle.Bold)
                    Dim y As Single = e.MarginBounds.Top
                    e.Graphics.DrawString(Titulo, Negrito, Drawing.Brushes.Black, e.MarginBounds.Left, y)
                    y += Negrito.GetHeight(e.Graphics) * 2
                    e.Graphics.DrawString(String.Join(" | ", Colunas), Fonte, Drawing.Brushes.Black, e.MarginBounds.Left, y)
                    y += Fonte.GetHeight(e.Graphics) * 1.5F
                    While Proxima < Linhas.Rows.Count AndAlso y + Fonte.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                        Dim Linha As DataRow = Linhas.Rows(Proxima)
                        e.Graphics.DrawString(String.Join(" | ", Colunas.Select(Function(c) ReinfComum.Campo(Linha, c))), Fonte, Drawing.Brushes.Black, e.MarginBounds.Left, y)
                        y += Fonte.GetHeight(e.Graphics)
                        Proxima += 1
                    End While
                    e.HasMorePages = Proxima < Linhas.Rows.Count
                End Using
            End Sub
        Using Visualizar As New PrintPreviewDialog
            Visualizar.Document = Documento
            Visualizar.WindowState = FormWindowState.Maximized
            Visualizar.ShowDialog()
        End Using
    End Sub

End Module
