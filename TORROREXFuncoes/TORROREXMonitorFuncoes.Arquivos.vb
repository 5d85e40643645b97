
''' <summary>
''' INI files, the operation logs and the files the robots read and write (ECF and XML inboxes,
''' CSV exports, the setup package of the installation).
''' </summary>
Partial Public Class TORROREXMonitorFuncoes

    Private Shared ReadOnly TravaArquivosINI As New Object
    Private Shared ReadOnly TravaArquivosLog As New Object

#Region "INI"

    ''' <summary>
    ''' The value of Chave in [Secao] of the INI file, trimmed and without surrounding quotes, as
    ''' the Windows profile functions read it. Section and key are found whatever their case; a
    ''' missing file, section or key gives Padrao.
    ''' </summary>
    Public Shared Function INIRead(ByVal ArquivoINI As String, ByVal Secao As String, ByVal Chave As String, Optional ByVal Padrao As String = "") As String
        Dim Valor As String = Nothing
        SyncLock TravaArquivosINI
            Dim Codificacao As Encoding = Nothing
            Dim Linhas As List(Of String) = LinhasDoINI(ArquivoINI, Codificacao)
            Dim Indice As Integer = IndiceChaveINI(Linhas, Secao, Chave)
            If Indice >= 0 Then
                Dim Linha As String = Linhas(Indice)
                Valor = Linha.Substring(Linha.IndexOf("="c) + 1).Trim
                If Valor.Length >= 2 AndAlso Valor.StartsWith("""") AndAlso Valor.EndsWith("""") Then Valor = Valor.Substring(1, Valor.Length - 2)
            End If
        End SyncLock
        If Valor Is Nothing Then Return If(Padrao, "")
        Return Valor
    End Function

    ''' <summary>
    ''' Writes Chave=Valor in [Secao] of the INI file: the key's line is replaced where it stands,
    ''' a missing key goes at the end of its section, a missing section or file is created. The
    ''' other lines and the file's encoding stay as they were.
    ''' </summary>
    Public Shared Sub INIWrite(ByVal ArquivoINI As String, ByVal Secao As String, ByVal Chave As String, ByVal Valor As String)
        SyncLock TravaArquivosINI
            Dim Codificacao As Encoding = Nothing
            Dim Linhas As List(Of String) = LinhasDoINI(ArquivoINI, Codificacao)
            Dim NovaLinha As String = Chave & "=" & If(Valor, "")
            Dim Indice As Integer = IndiceChaveINI(Linhas, Secao, Chave)
            If Indice >= 0 Then
                Linhas(Indice) = NovaLinha
            Else
                Dim InicioSecao As Integer = IndiceSecaoINI(Linhas, Secao)
                If InicioSecao < 0 Then
                    If Linhas.Count > 0 AndAlso Linhas(Linhas.Count - 1).Trim.Length <> 0 Then Linhas.Add("")
                    Linhas.Add("[" & Secao & "]")
                    Linhas.Add(NovaLinha)
                Else
                    ' After the last non-blank line of the section, so a blank separator line stays
                    ' before the next section.
                    Dim Posicao As Integer = InicioSecao + 1
                    Dim I As Integer = InicioSecao + 1
                    While I < Linhas.Count AndAlso Not EhCabecalhoSecaoINI(Linhas(I))
                        If Linhas(I).Trim.Length <> 0 Then Posicao = I + 1
                        I += 1
                    End While
                    Linhas.Insert(Posicao, NovaLinha)
                End If
            End If
            Dim Pasta As String = Path.GetDirectoryName(Path.GetFullPath(ArquivoINI))
            If Pasta.Length <> 0 AndAlso Not Directory.Exists(Pasta) Then Directory.CreateDirectory(Pasta)
            File.WriteAllText(ArquivoINI, String.Join(vbCrLf, Linhas) & vbCrLf, Codificacao)
        End SyncLock
    End Sub

    ''' <summary>
    ''' The lines of the INI file and its encoding: UTF-8 when the file has a UTF-8 mark or is
    ''' valid UTF-8, otherwise the Windows ANSI code page (1252) the profile functions write. A
    ''' missing file gives no lines and ANSI.
    ''' </summary>
    Private Shared Function LinhasDoINI(ByVal ArquivoINI As String, ByRef Codificacao As Encoding) As List(Of String)
        Dim Ansi As Encoding = Encoding.GetEncoding(1252)
        Codificacao = Ansi
        If String.IsNullOrEmpty(ArquivoINI) OrElse Not File.Exists(ArquivoINI) Then Return New List(Of String)
        Dim Bytes As Byte() = File.ReadAllBytes(ArquivoINI)
        Dim Texto As String
        If Bytes.Length >= 3 AndAlso Bytes(0) = &HEF AndAlso Bytes(1) = &HBB AndAlso Bytes(2) = &HBF Then
            Codificacao = New UTF8Encoding(True)
            Texto = Encoding.UTF8.GetString(Bytes, 3, Bytes.Length - 3)
        Else
            Try
                Texto = New UTF8Encoding(False, True).GetString(Bytes)
                If Texto.Any(Function(C) AscW(C) > 127) Then Codificacao = New UTF8Encoding(False)
            Catch ex As DecoderFallbackException
                Texto = Ansi.GetString(Bytes)
            End Try
        End If
        Dim Linhas As New List(Of String)(Texto.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf)))
        If Linhas.Count > 0 AndAlso Linhas(Linhas.Count - 1).Length = 0 Then Linhas.RemoveAt(Linhas.Count - 1)
        Return Linhas
    End Function

    Private Shared Function EhCabecalhoSecaoINI(ByVal Linha As String) As Boolean
        Dim L As String = Linha.Trim
        Return L.StartsWith("[") AndAlso L.EndsWith("]")
    End Function

    Private Shared Function IndiceSecaoINI(ByVal Linhas As List(Of String), ByVal Secao As String) As Integer
        For I As Integer = 0 To Linhas.Count - 1
            If EhCabecalhoSecaoINI(Linhas(I)) AndAlso String.Equals(Linhas(I).Trim.Trim("["c, "]"c).Trim, If(Secao, "").Trim, StringComparison.OrdinalIgnoreCase) Then Return I
        Next
        Return -1
    End Function

    Private Shared Function IndiceChaveINI(ByVal Linhas As List(Of String), ByVal Secao As String, ByVal Chave As String) As Integer
        Dim Inicio As Integer = IndiceSecaoINI(Linhas, Secao)
        If Inicio < 0 Then Return -1
        For I As Integer = Inicio + 1 To Linhas.Count - 1
            If EhCabecalhoSecaoINI(Linhas(I)) Then Exit For
            Dim L As String = Linhas(I).Trim
            If L.StartsWith(";") OrElse L.IndexOf("="c) < 0 Then Continue For
            If String.Equals(L.Substring(0, L.IndexOf("="c)).Trim, If(Chave, "").Trim, StringComparison.OrdinalIgnoreCase) Then Return I
        Next
        Return -1
    End Function

#End Region

#Region "Logs"

    ''' <summary>
    ''' Appends one line to the log the caller names: "dd/MM/yyyy HH:mm:ss - Campo1 - Campo2 -
    ''' Mensagem" (empty fields left out). A bare name goes into the LogOperacao folder of the
    ''' program's directory (the callers open BaseDirectory\LogOperacao\&lt;name&gt;); a full path is
    ''' used as it is; an empty name gives the day's LogOperacao_yyyyMMdd.txt. Logging never
    ''' raises: it is called from the error handlers of the robots.
    ''' </summary>
    Public Shared Sub GravaLogOperacao(ByVal Campo1 As String, ByVal Campo2 As String, ByVal Mensagem As String, ByVal ArquivoLog As String)
        Dim Partes As New List(Of String)
        Partes.Add(Format(Now, "dd/MM/yyyy HH:mm:ss"))
        If Not String.IsNullOrEmpty(Campo1) AndAlso Campo1.Trim.Length <> 0 Then Partes.Add(Campo1.Trim)
        If Not String.IsNullOrEmpty(Campo2) AndAlso Campo2.Trim.Length <> 0 Then Partes.Add(Campo2.Trim)
        Partes.Add(If(Mensagem, ""))
        EscreveLinhaLog(CaminhoArquivoLog(ArquivoLog), String.Join(" - ", Partes))
    End Sub

    ''' <summary>
    ''' The services' log: the line (fields, process name and message, as GravaLogOperacao writes
    ''' them) goes to the day's LogOperacao_yyyyMMdd.txt in the LogOperacao folder.
    ''' </summary>
    Public Shared Sub NovaGravaLogOperacao(ByVal Campo1 As String, ByVal Campo2 As String, ByVal Processo As String, ByVal Mensagem As String)
        Dim Texto As String = If(Mensagem, "")
        If Not String.IsNullOrEmpty(Processo) AndAlso Processo.Trim.Length <> 0 Then Texto = "[" & Processo.Trim & "] " & Texto
        GravaLogOperacao(Campo1, Campo2, Texto, "")
    End Sub

    ''' <summary>Where a log named by a caller is written (see GravaLogOperacao).</summary>
    Friend Shared Function CaminhoArquivoLog(ByVal ArquivoLog As String) As String
        Dim Nome As String = If(ArquivoLog, "").Trim
        If Nome.Length = 0 Then Nome = "LogOperacao_" & Format(Now, "yyyyMMdd") & ".txt"
        If CaminhoCompleto(Nome) Then Return Nome
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LogOperacao", Nome.Replace("\"c, Path.DirectorySeparatorChar))
    End Function

    Private Shared Function CaminhoCompleto(ByVal Caminho As String) As Boolean
        If Path.IsPathRooted(Caminho) Then Return True
        Return Caminho.Length >= 3 AndAlso Char.IsLetter(Caminho(0)) AndAlso Caminho(1) = ":"c AndAlso (Caminho(2) = "\"c OrElse Caminho(2) = "/"c)
    End Function

    Private Shared Sub EscreveLinhaLog(ByVal Arquivo As String, ByVal Linha As String)
        SyncLock TravaArquivosLog
            Try
                Dim Pasta As String = Path.GetDirectoryName(Arquivo)
                If Not String.IsNullOrEmpty(Pasta) AndAlso Not Directory.Exists(Pasta) Then Directory.CreateDirectory(Pasta)
                File.AppendAllText(Arquivo, Linha & vbCrLf, New UTF8Encoding(False))
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            Catch ex As NotSupportedException
            Catch ex As ArgumentException
            End Try
        End SyncLock
    End Sub

#End Region

#Region "Arquivos"

    ''' <summary>
    ''' Writes every table of the DataSet to the file named (the callers give the full name and
    ''' attach that same path to their mail), one header line of column names per table, the
    ''' fields separated by Separador and quoted where they hold it, a quote or a line break.
    ''' </summary>
    Public Shared Sub DatatableToCSV(ByVal Dados As DataSet, ByVal Arquivo As String, Optional ByVal Separador As String = ";")
        Dim Sep As String = If(String.IsNullOrEmpty(Separador), ";", Separador)
        Dim Saida As New StringBuilder
        For Each Tabela As DataTable In Dados.Tables
            Saida.AppendLine(String.Join(Sep, Tabela.Columns.Cast(Of DataColumn).Select(Function(C) CampoDoArquivoCSV(C.ColumnName, Sep))))
            For Each Linha As DataRow In Tabela.Rows
                Saida.AppendLine(String.Join(Sep, Linha.ItemArray.Select(Function(V) CampoDoArquivoCSV(ValorComoTexto(V), Sep))))
            Next
        Next
        Dim Pasta As String = Path.GetDirectoryName(Path.GetFullPath(Arquivo))
        If Pasta.Length <> 0 AndAlso Not Directory.Exists(Pasta) Then Directory.CreateDirectory(Pasta)
        File.WriteAllText(Arquivo, Saida.ToString, Encoding.UTF8)
    End Sub

    Private Shared Function CampoDoArquivoCSV(ByVal Valor As String, ByVal Separador As String) As String
        If Valor.Contains(Separador) OrElse Valor.Contains("""") OrElse Valor.Contains(vbCr) OrElse Valor.Contains(vbLf) Then
            Return """" & Valor.Replace("""", """""") & """"
        End If
        Return Valor
    End Function

    ''' <summary>
    ''' Whether a file name of the inbox matches the SEFAZ name pattern configured for the
    ''' installation: RFD.INI of the program's folder, [RFDMONITORSERVICES] searchPatterPadrao,
    ''' where the configuration screen keeps it (default *.*). Several patterns may be given,
    ''' separated by ";" "," or "|"; * and ? are wildcards and case does not matter.
    ''' </summary>
    Public Shared Function ArquivoPassouNoFiltro(ByVal NomeArquivo As String) As Boolean
        Dim Padroes As String = INIRead(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RFD.INI"), "RFDMONITORSERVICES", "searchPatterPadrao", "*.*")
        Return NomeAtendePadroes(NomeArquivo, Padroes)
    End Function

    Friend Shared Function NomeAtendePadroes(ByVal NomeArquivo As String, ByVal Padroes As String) As Boolean
        Dim Nome As String = Path.GetFileName(If(NomeArquivo, "").Replace("\"c, "/"c)).ToUpper
        If Nome.Length = 0 Then Return False
        Dim Lista As String() = If(Padroes, "").Split(New Char() {";"c, ","c, "|"c}, StringSplitOptions.RemoveEmptyEntries)
        If Lista.Length = 0 Then Return True
        For Each Padrao As String In Lista
            Dim P As String = Padrao.Trim.ToUpper
            If P.Length = 0 Then Continue For
            ' As in a Windows folder listing, *.* takes every file, with or without a dot.
            If P = "*" OrElse P = "*.*" Then Return True
            If Nome Like P.Replace("[", "[[]").Replace("#", "[#]") Then Return True
        Next
        Return False
    End Function

    ''' <summary>Whether a file of the XML robot's inbox is an XML file (extension .XML, any case).</summary>
    Public Shared Function ExtensaoValidaRoboXML(ByVal NomeArquivo As String) As Boolean
        Return String.Equals(Path.GetExtension(If(NomeArquivo, "").Trim), ".XML", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Date and time of the last setup package applied to this installation: the newest write
    ''' time among the program files (.exe, .dll) of the program's folder, as dd/MM/yyyy HH:mm.
    ''' </summary>
    Public Shared Function DataHoraUltimoPacoteSetupAtualizacao() As String
        Dim Pasta As String = AppDomain.CurrentDomain.BaseDirectory
        Dim Ultima As Date = Date.MinValue
        For Each Padrao As String In {"*.exe", "*.dll"}
            For Each Arquivo As String In Directory.GetFiles(Pasta, Padrao)
                Dim Data As Date = File.GetLastWriteTime(Arquivo)
                If Data > Ultima Then Ultima = Data
            Next
        Next
        If Ultima = Date.MinValue Then Return ""
        Return Format(Ultima, "dd/MM/yyyy HH:mm")
    End Function

    ''' <summary>
    ''' Before a setup package is installed every program of the suite must be closed: True when
    ''' no other process of the suite is running; otherwise the user is told which ones to close
    ''' and False is returned.
    ''' </summary>
    Public Shared Function ProcessosRFDMonitorFechados() As Boolean
        Dim Abertos As String = ProgramasDaSuiteAbertos()
        If Abertos.Length = 0 Then Return True
        MsgBox("Feche os Programas Abaixo Antes de Continuar:" & vbCrLf & vbCrLf & Abertos, MsgBoxStyle.Exclamation, "MENSAGEM")
        Return False
    End Function

    Friend Shared ReadOnly ProgramasDaSuite As String() = {"VALDANO", "TORRENO", "RALDATOR", "TALVEZO", "JALROTO", "TELRILOR", "RFDROBO", "MELRAVIO"}

    Private Shared Function ProgramasDaSuiteAbertos() As String
        Dim Atual As Integer = Process.GetCurrentProcess().Id
        Dim Abertos As New List(Of String)
        For Each Processo As Process In Process.GetProcesses()
            Try
                If Processo.Id = Atual Then Continue For
                Dim Nome As String = Processo.ProcessName.ToUpper
                If ProgramasDaSuite.Contains(Nome) AndAlso Not Abertos.Contains(Nome) Then Abertos.Add(Nome)
            Catch ex As InvalidOperationException
            End Try
        Next
        Return String.Join(vbCrLf, Abertos)
    End Function

#End Region

#Region "Arquivo ECF (Ato COTEPE/ICMS 17/04)"

    ''' <summary>
    ''' Checks one record of an ECF file and marks its type among the records the transmission
    ''' needs (E01, E02, E12 ... E21). The length of each record type is taken from its first
    ''' record in the file, and every later record of that type must have the same length: a
    ''' different one means a file made by another version of the ECF library. TamanhoRegistroECF
    ''' starts with the length of the E01 record (so Val of it tells that the layout is known) and
    ''' keeps the length of each type found, as "166;E12=101;...". A record that does not start
    ''' with E and two digits is refused.
    ''' </summary>
    Public Shared Function TamanhoRegistroOK(ByVal Linha As String, ByRef TamanhoRegistroECF As String,
                                             ByRef E01 As Boolean, ByRef E02 As Boolean, ByRef E12 As Boolean, ByRef E13 As Boolean,
                                             ByRef E14 As Boolean, ByRef E15 As Boolean, ByRef E16 As Boolean, ByRef E17 As Boolean,
                                             ByRef E18 As Boolean, ByRef E21 As Boolean) As Boolean
        Dim Registro As String = If(Linha, "").TrimEnd(ChrW(13), ChrW(10))
        If Registro.Length < 3 OrElse Registro(0) <> "E"c OrElse Not Char.IsDigit(Registro(1)) OrElse Not Char.IsDigit(Registro(2)) Then Return False
        Dim Tipo As String = Registro.Substring(0, 3)
        Select Case Tipo
            Case "E01" : E01 = True
            Case "E02" : E02 = True
            Case "E12" : E12 = True
            Case "E13" : E13 = True
            Case "E14" : E14 = True
            Case "E15" : E15 = True
            Case "E16" : E16 = True
            Case "E17" : E17 = True
            Case "E18" : E18 = True
            Case "E21" : E21 = True
        End Select

        Dim Tamanhos As Dictionary(Of String, Integer) = LeTamanhosECF(TamanhoRegistroECF)
        If Tamanhos.ContainsKey(Tipo) Then Return Tamanhos(Tipo) = Registro.Length
        Tamanhos(Tipo) = Registro.Length
        TamanhoRegistroECF = EscreveTamanhosECF(Tamanhos)
        Return True
    End Function

    Private Shared Function LeTamanhosECF(ByVal Texto As String) As Dictionary(Of String, Integer)
        Dim Tamanhos As New Dictionary(Of String, Integer)
        Dim Partes As String() = If(Texto, "").Split(";"c)
        If Partes.Length > 0 AndAlso Val(Partes(0)) <> 0 Then Tamanhos("E01") = CInt(Val(Partes(0)))
        For I As Integer = 1 To Partes.Length - 1
            Dim Par As String() = Partes(I).Split("="c)
            If Par.Length = 2 Then Tamanhos(Par(0)) = CInt(Val(Par(1)))
        Next
        Return Tamanhos
    End Function

    Private Shared Function EscreveTamanhosECF(ByVal Tamanhos As Dictionary(Of String, Integer)) As String
        Dim Saida As String = If(Tamanhos.ContainsKey("E01"), Tamanhos("E01").ToString, "0")
        For Each Par In Tamanhos.Where(Function(T) T.Key <> "E01").OrderBy(Function(T) T.Key)
            Saida &= ";" & Par.Key & "=" & Par.Value
        Next
        Return Saida
    End Function

    ''' <summary>
    ''' Whether an ECF record goes into the file sent on: the identification, Z reduction, coupon,
    ''' item, other documents and payment records (E01, E02, E12, E13, E14, E15, E16, E21) always
    ''' do; the other record types only when a fiscal (accounting) system is configured for the
    ''' inbox, which receives the whole file.
    ''' </summary>
    Public Shared Function RegistroPertenceNFP(ByVal Linha As String, ByVal SistemaFiscalUsado As String) As Boolean
        Dim Registro As String = If(Linha, "")
        If Registro.Length < 3 Then Return False
        Select Case Registro.Substring(0, 3).ToUpper
            Case "E01", "E02", "E12", "E13", "E14", "E15", "E16", "E21"
                Return True
        End Select
        Return If(SistemaFiscalUsado, "").Trim.Length <> 0
    End Function

#End Region

#Region "XML"

    ''' <summary>
    ''' The XML recorded as the answer of a validation done under the user's responsibility
    ''' (instead of a SEFAZ query): the alert the user accepted, the login and the time, and the
    ''' answer text of the screen. The text is escaped, so any message gives a well-formed document.
    ''' </summary>
    Public Shared Function MontaXMLValidacaoResponsabilidade(ByVal MensagemAlerta As String, ByVal Usuario As String, ByVal MensagemResposta As String) As String
        Dim Configuracao As New XmlWriterSettings With {.OmitXmlDeclaration = True, .Indent = False}
        Dim Saida As New StringBuilder
        Using Escritor As XmlWriter = XmlWriter.Create(Saida, Configuracao)
            Escritor.WriteStartElement("retConsSitNFe")
            Escritor.WriteStartElement("validacaoResponsabilidade")
            Escritor.WriteElementString("xMotivo", If(MensagemAlerta, ""))
            Escritor.WriteElementString("usuario", If(Usuario, ""))
            Escritor.WriteElementString("dhValidacao", Format(Now, "yyyy-MM-ddTHH:mm:ss"))
            Escritor.WriteElementString("mensagemResposta", If(MensagemResposta, ""))
            Escritor.WriteEndElement()
            Escritor.WriteEndElement()
        End Using
        Return Saida.ToString
    End Function

#End Region

End Class
