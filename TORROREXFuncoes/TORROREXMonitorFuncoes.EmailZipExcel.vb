
''' <summary>
''' E-mail (System.Net.Mail), compressed files (GZip/Zip) and spreadsheets: the export of grids
''' and queries to a workbook (Open XML) or delimited text, and the OLE DB connection string that
''' reads a spreadsheet back.
''' </summary>
Partial Public Class TORROREXMonitorFuncoes

#Region "E-mail"

    ''' <summary>
    ''' Sends an e-mail. With an empty SMTP the server, port and credentials come from the
    ''' program's configuration (system.net/mailSettings); otherwise SMTP:Porta (25 when 0), with
    ''' Usuario/Senha when Autenticacao and SSL on the submission ports (465, 587). Para, CC and
    ''' CCO take several addresses separated by ";" or ","; Anexo takes files (or folders, whose
    ''' files all go) separated by ";", and one that does not exist stops the sending.
    ''' NomeRemetente is the name shown with De; ResponderPara, when given, is the reply-to address;
    ''' CorpoHTML sends the body as HTML. Errors go to the caller.
    ''' </summary>
    Public Shared Function EnviaEmail(ByVal SMTP As String, ByVal Porta As Integer, ByVal Usuario As String, ByVal Senha As String, ByVal Autenticacao As Boolean,
                                      ByVal Anexo As String, ByVal De As String, ByVal Para As String, ByVal CC As String, ByVal CCO As String,
                                      ByVal Assunto As String, ByVal Corpo As String, ByVal NomeRemetente As String, ByVal ResponderPara As String,
                                      ByVal CorpoHTML As Boolean) As Boolean
        Using Mensagem As New MailMessage()
            Mensagem.From = If(If(NomeRemetente, "").Trim.Length = 0, New MailAddress(De.Trim), New MailAddress(De.Trim, NomeRemetente.Trim))
            AdicionaEnderecos(Mensagem.To, Para)
            AdicionaEnderecos(Mensagem.CC, CC)
            AdicionaEnderecos(Mensagem.Bcc, CCO)
            AdicionaEnderecos(Mensagem.ReplyToList, ResponderPara)
            If Mensagem.To.Count = 0 Then Throw New ArgumentException("Nenhum destinatário informado para o e-mail.")
            Mensagem.Subject = If(Assunto, "")
            Mensagem.SubjectEncoding = System.Text.Encoding.UTF8
            Mensagem.Body = If(Corpo, "")
            Mensagem.BodyEncoding = System.Text.Encoding.UTF8
            Mensagem.IsBodyHtml = CorpoHTML
            For Each Caminho As String In If(Anexo, "").Split(";"c)
                If Caminho.Trim.Length = 0 Then Continue For
                If Directory.Exists(Caminho.Trim) Then
                    For Each ArquivoPasta As String In Directory.GetFiles(Caminho.Trim)
                        Mensagem.Attachments.Add(New Attachment(ArquivoPasta))
                    Next
                ElseIf File.Exists(Caminho.Trim) Then
                    Mensagem.Attachments.Add(New Attachment(Caminho.Trim))
                Else
                    Throw New FileNotFoundException("Anexo Não Encontrado: " & Caminho.Trim, Caminho.Trim)
                End If
            Next

            Using Cliente As SmtpClient = If(If(SMTP, "").Trim.Length = 0, New SmtpClient(), New SmtpClient(SMTP.Trim, If(Porta = 0, 25, Porta)))
                If If(SMTP, "").Trim.Length <> 0 Then
                    Cliente.EnableSsl = (Porta = 465 OrElse Porta = 587)
                    If Autenticacao AndAlso If(Usuario, "").Trim.Length <> 0 Then
                        Cliente.UseDefaultCredentials = False
                        Cliente.Credentials = New Net.NetworkCredential(Usuario.Trim, Senha)
                    End If
                End If
                Cliente.Send(Mensagem)
            End Using
        End Using
        Return True
    End Function

    Private Shared Sub AdicionaEnderecos(ByVal Lista As MailAddressCollection, ByVal Enderecos As String)
        For Each Endereco As String In If(Enderecos, "").Split(New Char() {";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            If Endereco.Trim.Length <> 0 Then Lista.Add(New MailAddress(Endereco.Trim))
        Next
    End Sub

#End Region

#Region "Arquivos compactados"

    ''' <summary>
    ''' Modo "D" reads the compressed file Arquivo (GZip, as the SEFAZ docZip, or Zip, its first
    ''' entry) and puts its text in Conteudo; a file that is not compressed is read as it is.
    ''' Modo "C" writes Conteudo to Arquivo compressed with GZip. The text is UTF-8 unless it
    ''' starts with another byte order mark.
    ''' </summary>
    Public Shared Function ZipUnzip(ByVal Modo As String, ByVal Arquivo As String, ByRef Conteudo As String) As Boolean
        Select Case If(Modo, "").Trim.ToUpper
            Case "D"
                Dim Bytes As Byte() = File.ReadAllBytes(Arquivo)
                Using Entrada As New MemoryStream(Bytes)
                    If Bytes.Length >= 2 AndAlso Bytes(0) = &H1F AndAlso Bytes(1) = &H8B Then
                        Using Descompacta As New GZipStream(Entrada, CompressionMode.Decompress)
                            Conteudo = LeTexto(Descompacta)
                        End Using
                    ElseIf Bytes.Length >= 4 AndAlso Bytes(0) = &H50 AndAlso Bytes(1) = &H4B AndAlso Bytes(2) = 3 AndAlso Bytes(3) = 4 Then
                        Using Pacote As New ZipArchive(Entrada, ZipArchiveMode.Read)
                            If Pacote.Entries.Count = 0 Then
                                Conteudo = ""
                            Else
                                Using Item As Stream = Pacote.Entries(0).Open()
                                    Conteudo = LeTexto(Item)
                                End Using
                            End If
                        End Using
                    Else
                        Conteudo = LeTexto(Entrada)
                    End If
                End Using
                Return True
            Case "C"
                Using Saida As FileStream = File.Create(Arquivo)
                    Using Compacta As New GZipStream(Saida, CompressionMode.Compress)
                        Dim Bytes As Byte() = New System.Text.UTF8Encoding(False).GetBytes(If(Conteudo, ""))
                        Compacta.Write(Bytes, 0, Bytes.Length)
                    End Using
                End Using
                Return True
        End Select
        Return False
    End Function

    Private Shared Function LeTexto(ByVal Origem As Stream) As String
        Using Leitor As New StreamReader(Origem, System.Text.Encoding.UTF8, True)
            Return Leitor.ReadToEnd()
        End Using
    End Function

#End Region

#Region "Planilhas"

    ''' <summary>
    ''' The OLE DB connection string that reads the spreadsheet (first row as the header, mixed
    ''' columns as text): Jet 4.0 for .xls, ACE 12.0 for the Open XML formats.
    ''' </summary>
    Public Shared Function RetornaProviderExcel(ByVal Arquivo As String) As String
        Dim Caminho As String = If(Arquivo, "").Trim
        Select Case Path.GetExtension(Caminho).ToLower
            Case ".xls"
                Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Caminho & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"""
            Case ".xlsm"
                Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Caminho & ";Extended Properties=""Excel 12.0 Macro;HDR=YES;IMEX=1"""
            Case ".xlsb"
                Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Caminho & ";Extended Properties=""Excel 12.0;HDR=YES;IMEX=1"""
            Case Else
                Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Caminho & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;IMEX=1"""
        End Select
    End Function

    ''' <summary>
    ''' Writes the visible columns of the grid to a workbook (sheet Plan1, the headers in the first
    ''' row). With ComoExibido the cells go as the grid shows them (formatted text); otherwise
    ''' numbers and dates go as values. An empty Arquivo asks for one (cancelling exports nothing).
    ''' A .csv or .txt name gives ";"- or tab-separated text instead. AbrirAoFinal opens the file.
    ''' </summary>
    Public Shared Function ExportToExcel(ByRef Grid As DataGridView, ByVal Arquivo As String, ByVal ComoExibido As Boolean, ByVal AbrirAoFinal As Boolean) As Boolean
        Dim Destino As String = If(Arquivo, "").Trim
        If Destino.Length = 0 Then Destino = PerguntaArquivoPlanilha()
        If Destino.Length = 0 Then Return False
        GeraXLS.Grava(Destino, New List(Of DataTable) From {GeraXLS.TabelaDoGrid(Grid, "Plan1", ComoExibido)})
        If AbrirAoFinal Then Process.Start(Destino)
        Return True
    End Function

    ''' <summary>
    ''' Writes two grids to one workbook: each on its own sheet (Plan1, Plan2) with DuasPlanilhas,
    ''' otherwise the second below the first on Plan1, after an empty row.
    ''' </summary>
    Public Shared Function ExportToExcel2Grids(ByRef Grid1 As DataGridView, ByRef Grid2 As DataGridView, ByVal Arquivo As String, ByVal ComoExibido As Boolean, ByVal DuasPlanilhas As Boolean) As Boolean
        Dim Destino As String = If(Arquivo, "").Trim
        If Destino.Length = 0 Then Destino = PerguntaArquivoPlanilha()
        If Destino.Length = 0 Then Return False
        Dim Primeira As DataTable = GeraXLS.TabelaDoGrid(Grid1, "Plan1", ComoExibido)
        Dim Segunda As DataTable = GeraXLS.TabelaDoGrid(Grid2, "Plan2", ComoExibido)
        If DuasPlanilhas Then
            GeraXLS.Grava(Destino, New List(Of DataTable) From {Primeira, Segunda})
        Else
            GeraXLS.Grava(Destino, New List(Of DataTable) From {Primeira}, Segunda)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the query on DB (or, when DB is Nothing, on a connection to ConnectionString) and
    ''' writes its result to a workbook, as ExportToExcel does; an empty Arquivo asks for one and
    ''' gets the name chosen. AbrirAoFinal opens the file.
    ''' </summary>
    Public Shared Function ExportSQL2XLS(ByRef DB As OleDbConnection, ByVal ConnectionString As String, ByRef Arquivo As String, ByVal SQL As String, ByVal AbrirAoFinal As Boolean) As Boolean
        Dim Destino As String = If(Arquivo, "").Trim
        If Destino.Length = 0 Then Destino = PerguntaArquivoPlanilha()
        If Destino.Length = 0 Then Return False
        Arquivo = Destino

        Dim Tabela As New DataTable("Plan1")
        Dim Conexao As OleDbConnection = If(DB, New OleDbConnection(ConnectionString))
        Dim AbriuAqui As Boolean = Conexao.State = ConnectionState.Closed
        Try
            If AbriuAqui Then Conexao.Open()
            Using Comando As New OleDbCommand(SQL, Conexao)
                Comando.CommandTimeout = 0
                Using Adaptador As New OleDbDataAdapter(Comando)
                    Adaptador.Fill(Tabela)
                End Using
            End Using
        Finally
            If AbriuAqui AndAlso Conexao.State = ConnectionState.Open Then Conexao.Close()
            If DB Is Nothing Then Conexao.Dispose()
        End Try
        GeraXLS.Grava(Destino, New List(Of DataTable) From {Tabela})
        If AbrirAoFinal Then Process.Start(Destino)
        Return True
    End Function

    Private Shared Function PerguntaArquivoPlanilha() As String
        Using Dialogo As New SaveFileDialog
            Dialogo.Filter = "Planilha Excel|*.xlsx|Planilha Excel 97-2003|*.xls|CSV|*.csv|(texto)|*.txt"
            Dialogo.OverwritePrompt = True
            If Dialogo.ShowDialog() = DialogResult.OK Then Return Dialogo.FileName
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' Writes tables to a spreadsheet file: an Open XML workbook, one sheet per table (named as the
    ''' table), the column names in bold in the first row; or, for a .csv or .txt name, the first
    ''' table as ";"- or tab-separated UTF-8 text.
    ''' </summary>
    Public Class GeraXLS

        ''' <summary>The visible columns of the grid (header text) and its rows, as shown or as values.</summary>
        Public Shared Function TabelaDoGrid(ByVal Grid As DataGridView, ByVal NomePlanilha As String, ByVal ComoExibido As Boolean) As DataTable
            Dim Tabela As New DataTable(NomePlanilha)
            Dim Colunas As New List(Of DataGridViewColumn)
            For Each Coluna As DataGridViewColumn In Grid.Columns
                If Not Coluna.Visible Then Continue For
                Colunas.Add(Coluna)
            Next
            Colunas.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))
            For Each Coluna As DataGridViewColumn In Colunas
                Dim Nome As String = If(Coluna.HeaderText <> "", Coluna.HeaderText, Coluna.Name)
                Dim Unico As String = Nome
                Dim n As Integer = 1
                While Tabela.Columns.Contains(Unico)
                    n += 1
                    Unico = Nome & " (" & n & ")"
                End While
                Tabela.Columns.Add(Unico, GetType(Object))
            Next
            For Each Linha As DataGridViewRow In Grid.Rows
                If Linha.IsNewRow Then Continue For
                Dim Valores As New List(Of Object)
                For Each Coluna As DataGridViewColumn In Colunas
                    Dim Celula As DataGridViewCell = Linha.Cells(Coluna.Index)
                    Valores.Add(If(ComoExibido, If(Celula.FormattedValue, ""), If(Celula.Value, DBNull.Value)))
                Next
                Tabela.Rows.Add(Valores.ToArray)
            Next
            Return Tabela
        End Function

        ''' <summary>
        ''' Writes the tables to Arquivo. Abaixo, when given, goes on the first sheet below the first
        ''' table, after an empty row.
        ''' </summary>
        Public Shared Sub Grava(ByVal Arquivo As String, ByVal Tabelas As List(Of DataTable), Optional ByVal Abaixo As DataTable = Nothing)
            Dim Extensao As String = Path.GetExtension(Arquivo).ToLower
            If Extensao = ".csv" OrElse Extensao = ".txt" Then
                GravaTexto(Arquivo, Tabelas(0), Abaixo, If(Extensao = ".csv", ";", vbTab))
                Exit Sub
            End If
            If File.Exists(Arquivo) Then File.Delete(Arquivo)
            Using Documento As SpreadsheetDocument = SpreadsheetDocument.Create(Arquivo, OXML.SpreadsheetDocumentType.Workbook)
                Dim Pasta As WorkbookPart = Documento.AddWorkbookPart()
                Pasta.Workbook = New OX.Workbook()
                Dim Estilos As WorkbookStylesPart = Pasta.AddNewPart(Of WorkbookStylesPart)()
                Estilos.Stylesheet = FolhaDeEstilos()
                Dim Planilhas As OX.Sheets = Pasta.Workbook.AppendChild(New OX.Sheets())
                Dim Numero As UInteger = 1
                For Each Tabela As DataTable In Tabelas
                    Dim Parte As WorksheetPart = Pasta.AddNewPart(Of WorksheetPart)()
                    Dim Dados As New OX.SheetData()
                    Dim LinhaAtual As UInteger = 1
                    EscreveTabela(Dados, Tabela, LinhaAtual)
                    If Numero = 1 AndAlso Abaixo IsNot Nothing Then
                        LinhaAtual += 1UI
                        EscreveTabela(Dados, Abaixo, LinhaAtual)
                    End If
                    Parte.Worksheet = New OX.Worksheet(Dados)
                    Dim Nome As String = If(String.IsNullOrEmpty(Tabela.TableName), "Plan" & Numero, Tabela.TableName)
                    If Nome.Length > 31 Then Nome = Nome.Substring(0, 31)
                    Planilhas.Append(New OX.Sheet() With {.Id = Pasta.GetIdOfPart(Parte), .SheetId = Numero, .Name = Nome})
                    Numero += 1UI
                Next
                Pasta.Workbook.Save()
            End Using
        End Sub

        ' Header row (bold, style 1) and then the rows; LinhaAtual ends on the next free row.
        Private Shared Sub EscreveTabela(ByVal Dados As OX.SheetData, ByVal Tabela As DataTable, ByRef LinhaAtual As UInteger)
            Dim Cabecalho As New OX.Row() With {.RowIndex = LinhaAtual}
            For i As Integer = 0 To Tabela.Columns.Count - 1
                Cabecalho.Append(CelulaTexto(i, LinhaAtual, Tabela.Columns(i).ColumnName, 1UI))
            Next
            Dados.Append(Cabecalho)
            LinhaAtual += 1UI
            For Each Registro As DataRow In Tabela.Rows
                Dim Linha As New OX.Row() With {.RowIndex = LinhaAtual}
                For i As Integer = 0 To Tabela.Columns.Count - 1
                    Linha.Append(CelulaValor(i, LinhaAtual, Registro(i)))
                Next
                Dados.Append(Linha)
                LinhaAtual += 1UI
            Next
        End Sub

        Private Shared Function CelulaValor(ByVal Coluna As Integer, ByVal Linha As UInteger, ByVal Valor As Object) As OX.Cell
            If Valor Is Nothing OrElse TypeOf Valor Is DBNull Then Return CelulaTexto(Coluna, Linha, "", 0UI)
            If TypeOf Valor Is Decimal OrElse TypeOf Valor Is Double OrElse TypeOf Valor Is Single OrElse TypeOf Valor Is Integer OrElse
               TypeOf Valor Is Long OrElse TypeOf Valor Is Short OrElse TypeOf Valor Is Byte Then
                Return New OX.Cell() With {.CellReference = Referencia(Coluna, Linha), .DataType = OX.CellValues.Number,
                                        .CellValue = New OX.CellValue(Convert.ToDecimal(Valor).ToString(CultureInfo.InvariantCulture))}
            End If
            If TypeOf Valor Is Date Then
                Dim Data As Date = CDate(Valor)
                Return CelulaTexto(Coluna, Linha, Data.ToString(If(Data.TimeOfDay.Ticks = 0, "dd/MM/yyyy", "dd/MM/yyyy HH:mm:ss"), CultureInfo.InvariantCulture), 0UI)
            End If
            Return CelulaTexto(Coluna, Linha, Convert.ToString(Valor), 0UI)
        End Function

        Private Shared Function CelulaTexto(ByVal Coluna As Integer, ByVal Linha As UInteger, ByVal Texto As String, ByVal Estilo As UInteger) As OX.Cell
            Return New OX.Cell(New OX.InlineString(New OX.Text(Texto) With {.Space = OXML.SpaceProcessingModeValues.Preserve})) With {
                .CellReference = Referencia(Coluna, Linha), .DataType = OX.CellValues.InlineString, .StyleIndex = Estilo}
        End Function

        ' A1-style reference of a 0-based column.
        Private Shared Function Referencia(ByVal Coluna As Integer, ByVal Linha As UInteger) As String
            Dim Letras As String = ""
            Dim n As Integer = Coluna + 1
            While n > 0
                Dim Resto As Integer = (n - 1) Mod 26
                Letras = ChrW(65 + Resto) & Letras
                n = (n - 1) \ 26
            End While
            Return Letras & Linha
        End Function

        ' Style 0 plain, style 1 bold (the header).
        Private Shared Function FolhaDeEstilos() As OX.Stylesheet
            Return New OX.Stylesheet(
                New OX.Fonts(New OX.Font(), New OX.Font(New OX.Bold())) With {.Count = 2UI},
                New OX.Fills(New OX.Fill(New OX.PatternFill() With {.PatternType = OX.PatternValues.None}),
                          New OX.Fill(New OX.PatternFill() With {.PatternType = OX.PatternValues.Gray125})) With {.Count = 2UI},
                New OX.Borders(New OX.Border()) With {.Count = 1UI},
                New OX.CellFormats(New OX.CellFormat(), New OX.CellFormat() With {.FontId = 1UI, .ApplyFont = True}) With {.Count = 2UI})
        End Function

        Private Shared Sub GravaTexto(ByVal Arquivo As String, ByVal Tabela As DataTable, ByVal Abaixo As DataTable, ByVal Separador As String)
            Using Escritor As New StreamWriter(Arquivo, False, New System.Text.UTF8Encoding(True))
                For Each T As DataTable In {Tabela, Abaixo}
                    If T Is Nothing Then Continue For
                    If T IsNot Tabela Then Escritor.WriteLine()
                    Escritor.WriteLine(String.Join(Separador, T.Columns.Cast(Of DataColumn).Select(Function(c) CampoTexto(c.ColumnName, Separador))))
                    For Each Registro As DataRow In T.Rows
                        Escritor.WriteLine(String.Join(Separador, Registro.ItemArray.Select(Function(v) CampoTexto(TextoCampo(v), Separador))))
                    Next
                Next
            End Using
        End Sub

        Private Shared Function TextoCampo(ByVal Valor As Object) As String
            If Valor Is Nothing OrElse TypeOf Valor Is DBNull Then Return ""
            If TypeOf Valor Is Date Then Return CDate(Valor).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            If TypeOf Valor Is Decimal OrElse TypeOf Valor Is Double OrElse TypeOf Valor Is Single Then Return Convert.ToDecimal(Valor).ToString(New CultureInfo("pt-BR"))
            Return Convert.ToString(Valor)
        End Function

        ' A field holding the separator, a quote or a line break goes between quotes.
        Private Shared Function CampoTexto(ByVal Texto As String, ByVal Separador As String) As String
            If Texto.Contains(Separador) OrElse Texto.Contains("""") OrElse Texto.Contains(vbLf) OrElse Texto.Contains(vbCr) Then
                Return """" & Texto.Replace("""", """""") & """"
            End If
            Return Texto
        End Function

    End Class

    ''' <summary>
    ''' frmNF imports this class with its members; it calls none of them.
    ''' </summary>
    Public Class clsObj
    End Class

#End Region

End Class
