' Extracts CTE XML documents for every inbox the configured user may access and delivers each one
' to a folder or by e-mail, optionally passing it to an external import executable first. The
' method checks that the user exists and is active, then prepares the output folder, or cleans a
' local draft folder when no path is configured. For each permitted inbox it opens that inbox's
' database, reads the CTE rows from a cutoff onward, fetches each XML and writes it under a
' month-year folder split into ENTRADA or SAIDA. One OleDbConnection is shared by both commands
' and re-pointed per inbox, so it has to be closed between inboxes. The labels FimProcessar,
' FimBuddyWin and FimCTE steer the early exits.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class RFDMonitorTransmissao

    ''' <summary>
    ''' Writes all progress and errors to ArquivoLogOperacaoDownloadCTE. DataHoraExtracaoCTE is used
    ''' only in the log and in the e-mail body text.
    ''' </summary>
    Private Sub ProcessarDownloadExtracaoCTE(ByVal ArquivoLogOperacaoDownloadCTE As String, ByVal DataHoraExtracaoCTE As String)

        Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoCTE)======================================================================================================", ArquivoLogOperacaoDownloadCTE)
        ' The destination logged is the folder when DownloadDestinoCTE is "PASTA", otherwise the
        ' e-mail address. The actual branching further down depends only on whether
        ' DownloadPathCTE and DownloadEmailCTE are blank.
        Funcoes.GravaLogOperacao("", "", "Executando para o Destino: " & IIf(DownloadDestinoCTE = "PASTA", DownloadPathCTE, DownloadEmailCTE), ArquivoLogOperacaoDownloadCTE)
        Funcoes.GravaLogOperacao("", "", "Fixando a Data de Processamento da Extração dos CTEs em: " & DataHoraExtracaoCTE, ArquivoLogOperacaoDownloadCTE)
        Funcoes.GravaLogOperacao("", "", "Selecionando Caixas de Entrada do Usuario: " & DownloadUsuarioCTE, ArquivoLogOperacaoDownloadCTE)

        Dim ProviderMYGASGER As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorCelera, "Robo DownloadCTE", LogadoAmbienteHomologacao)

        Dim SegurancaUsuario As New TORROREXFuncoes.Seguranca("")
        ' When the user's permissions cannot be loaded, the run jumps straight to FimProcessar, so
        ' no inbox is touched and only the end marker is logged.
        If Not SegurancaUsuario.TrazerPermissoesDefault(ProviderMYGASGER, DownloadUsuarioCTE, Nothing) Then
            Funcoes.GravaLogOperacao("", "", "Usuario Não Mais Existente: " & DownloadUsuarioCTE, ArquivoLogOperacaoDownloadCTE)
            GoTo FimProcessar
        End If
        ' Only status "A" may proceed; any other value, including an empty one, ends the run.
        If SegurancaUsuario.Status <> "A" Then
            Funcoes.GravaLogOperacao("", "", "Status do Usuario Não Está Ativo: " & DownloadUsuarioCTE, ArquivoLogOperacaoDownloadCTE)
            GoTo FimProcessar
        End If

        ' The permitted inboxes are resolved for the "GFE" scope and the user's profile. Their
        ' list drives the main loop, so an empty list means nothing is extracted.
        Dim UniversoCaixasEntradasPermitidas As New TORROREXFuncoes.UniversoCaixasEntradasPermitidas(ProviderMYGASGER, "GFE", DownloadUsuarioCTE, SegurancaUsuario.PerfilUsuario)

        Funcoes.GravaLogOperacao("", "", "Qtde de Caixas Permitias ao Usuario a serem Processadas: " & UniversoCaixasEntradasPermitidas.ListaCaixaEntradaPermitidas.Count, ArquivoLogOperacaoDownloadCTE)

        ' One connection serves both the query command and the XML export command. Its connection
        ' string is replaced for each inbox.
        Dim ConnectionBASE As New OleDbConnection
        Dim CommandCTE As New OleDbCommand
        Dim SQLCTE As String = ""
        Dim CommandExportarNOTA As New OleDbCommand
        CommandCTE.Connection = ConnectionBASE
        ' A CommandTimeout of 0 lets the queries and exports wait with no time limit.
        CommandCTE.CommandTimeout = 0
        CommandExportarNOTA.Connection = ConnectionBASE
        CommandExportarNOTA.CommandTimeout = 0
        Dim PathDownload As String = ""
        Dim DiretorioMesAnoEntradaSaida As String = ""
        Dim TipoNota As String = ""
        Dim CaixaEntrada As String = ""
        Dim CnpjEmitente As String = ""
        Dim Serie As String = ""
        Dim NumeroNFE As String = ""
        Dim StatusNFE As String = ""
        Dim ChaveAcessoNFE As String = ""
        Dim CaixaEntradaNFEExtraido As Boolean = False
        Dim ConteudoNFE As String = ""
        Dim MensagemRetorno As String = ""
        Dim Versao As String
        Dim ArquivoZip As String
        Dim CTEsExtraidosIguais As String

        ' CDate throws if DataHoraExtracaoCTE is not a parseable date, and that happens before any
        ' Try, so the error leaves the method.
        Dim Mensagem As String = "Segue Anexo referente ao Processamento Ocorrido em:  ATE " & Format(CDate(DataHoraExtracaoCTE), "dd/MM/yyyy HH:mm")
        Dim QtdeCTEsExtraidos As Integer = 0
        Dim RegraICMS As String = ""
        Dim RegraIPI As String = ""
        Dim RegraPISCOFINS As String = ""
        Dim UsoNotaEntrada As String = ""
        Dim DiretorioCTE As String = ""
        Dim DiretorioNFTransportes As String = ""

        ' A non-blank DownloadPathCTE selects folder mode, with one subfolder per inbox. A blank
        ' one selects draft mode, where every inbox shares C:\BuddyWin\RascunhoCTE and the files
        ' are meant to be e-mailed.
        If DownloadPathCTE.Trim.Length <> 0 Then
            Try
                If Not Directory.Exists(DownloadPathCTE) Then
                    Directory.CreateDirectory(DownloadPathCTE)
                End If
            Catch ex As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Criar o Diretorio: " & DownloadPathCTE & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadCTE)
                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCTE)
                GoTo FimProcessar
            End Try
        Else
            Try
                PathDownload = "C:\BuddyWin"
                If Not Directory.Exists(PathDownload) Then
                    Directory.CreateDirectory(PathDownload)
                End If
                PathDownload = "C:\BuddyWin\RascunhoCTE"
                If Not Directory.Exists(PathDownload) Then
                    Directory.CreateDirectory(PathDownload)
                End If
                ' Every XML under the draft folder, subfolders included, is deleted before the
                ' run, except the copies kept in BuddyWinCTE\ERROS. Only files extracted now
                ' are left there to be e-mailed.
                Dim listaArquivos() As String = Directory.GetFiles(PathDownload, "*.xml", SearchOption.AllDirectories)
                Dim Indice As Integer
                For Indice = 0 To listaArquivos.Length - 1
                    If Not listaArquivos(Indice).StartsWith(PathDownload & "\BuddyWinCTE\ERROS\", StringComparison.OrdinalIgnoreCase) Then
                        File.Delete(listaArquivos(Indice).Trim)
                    End If
                Next
                ' With ExecutarBuddyWin = "S", the importer's drop folder BuddyWinCTE and its
                ' ERROS subfolder are created inside the draft folder, so both exist before any
                ' document is copied.
                If ExecutarBuddyWin = "S" Then
                    DiretorioCTE = PathDownload & "\BuddyWinCTE"
                    DiretorioCTE.Replace("\\", "\").Replace("\\", "\")
                    If Not Directory.Exists(DiretorioCTE) Then
                        Directory.CreateDirectory(DiretorioCTE)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & DiretorioCTE, ArquivoLogOperacaoDownloadCTE)
                    End If
                    DiretorioNFTransportes = DiretorioCTE & "\ERROS"
                    If Not Directory.Exists(DiretorioNFTransportes) Then
                        Directory.CreateDirectory(DiretorioNFTransportes)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & DiretorioNFTransportes, ArquivoLogOperacaoDownloadCTE)
                    End If
                End If
            Catch ex As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Criar ou Limpar o Diretorio de Rascunho: " & PathDownload & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadCTE)
                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCTE)
                GoTo FimProcessar
            End Try
        End If

        'Efetuar o Download do XML da NFE de Todas as Caixas de Entrada Permitidas ao Usuario para Estas Caixas de Entrada
        For Each CaixaEntradaDadosBasicos As TORROREXFuncoes.UniversoCaixasEntradasPermitidas.CaixaEntradaDadosBasicos In UniversoCaixasEntradasPermitidas.ListaCaixaEntradaPermitidas
            ' Each inbox can live in a different database, so the provider string is built from
            ' that inbox's Centralizador, TipoBase and server settings.
            Dim ConectionDatabaseCentralizador As String = Funcoes.RetornaProviderDatabaseCentralizador(CaixaEntradaDadosBasicos.Centralizador, CaixaEntradaDadosBasicos.TipoBase, CaixaEntradaDadosBasicos.ServidorLocalRemoto, "", DownloadUsuarioCTE, "", "")
            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento  do Centralizador: " & CaixaEntradaDadosBasicos.Centralizador & " - CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - " & CaixaEntradaDadosBasicos.NomeCaixaEntrada, ArquivoLogOperacaoDownloadCTE)
            ' In folder mode, PathDownload is repointed to DownloadPathCTE\<inbox>. In draft mode
            ' it keeps the draft folder set above.
            If DownloadPathCTE.Trim.Length <> 0 Then
                'Criando a Pasta A Ser Utilizada para Deixar as Notas Baixadas do Caixa Entrada Referente
                PathDownload = DownloadPathCTE & "\" & CaixaEntradaDadosBasicos.CaixaEntrada
                Try
                    If Not Directory.Exists(PathDownload) Then
                        Directory.CreateDirectory(PathDownload)
                    End If
                    If ExecutarBuddyWin = "S" Then
                        DiretorioCTE = PathDownload & "\BuddyWinCTE"
                        DiretorioCTE.Replace("\\", "\").Replace("\\", "\")
                        If Not Directory.Exists(DiretorioCTE) Then
                            Directory.CreateDirectory(DiretorioCTE)
                            Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & DiretorioCTE, ArquivoLogOperacaoDownloadCTE)
                        End If
                        DiretorioNFTransportes = DiretorioCTE & "\ERROS"
                        If Not Directory.Exists(DiretorioNFTransportes) Then
                            Directory.CreateDirectory(DiretorioNFTransportes)
                            Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & DiretorioNFTransportes, ArquivoLogOperacaoDownloadCTE)
                        End If
                    End If
                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathDownload & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadCTE)
                    Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCTE)
                    ' A folder failure here abandons all remaining inboxes, not just this one.
                    GoTo FimProcessar
                End Try
            End If
            Try
                'Buscando o XML da NFE para ser Baixado para a Pasta Referente
                ConnectionBASE.ConnectionString = ConectionDatabaseCentralizador
                If ConnectionBASE.State = ConnectionState.Closed Then
                    ConnectionBASE.Open()
                End If
                ' The counter and ArquivoZip are reset per inbox, so the FIM log line reports this
                ' inbox's count only.
                QtdeCTEsExtraidos = 0
                ArquivoZip = ""
                ' Joins the CTE table to RFDNota1 on the access key and to RFDCaixaEntrada on the
                ' inbox. A CTE row without a matching note or inbox row is therefore not returned.
                ' The isnull wrappers turn missing rule names into empty strings, so ToString.Trim
                ' never sees DBNull.
                SQLCTE = "select n.CaixaEntrada, n.CNPJCPFEmitente, n.ChaveAcessoNFE, n.DataEmissao, n.TipoEntrada, n.Serie, n.Numero, e.StatusConsultaNFe,"
                SQLCTE += " NomeRegraConversaoICMS = isnull(NomeRegraConversaoICMS,''),"
                SQLCTE += " NomeRegraConversaoIPI = isnull(NomeRegraConversaoIPI,''),"
                SQLCTE += " NomeRegraConversaoPISCOFINS = isnull(NomeRegraConversaoPISCOFINS,''),"
                SQLCTE += " DefaulUsoNFEntrada = isnull(DefaulUsoNFEntrada,'')"
                SQLCTE += " from RFDCTE e with (NOLOCK), RFDNota1 n (NOLOCK), RFDCaixaEntrada x (NOLOCK)"
                SQLCTE += " where e.CaixaEntrada = ?"
                SQLCTE += " and e.DataEntradaSaidaApuracao >= ?"
                SQLCTE += " and n.CaixaEntrada = e.CaixaEntrada"
                SQLCTE += " and n.ChaveAcessoNFE = e.ChaveAcessoCTE"
                SQLCTE += " and x.Identificacao = e.CaixaEntrada"
                SQLCTE += " order by   n.CaixaEntrada, n.ChaveAcessoNFE"
                CommandCTE.CommandText = SQLCTE
                ' OleDb binds parameters by position, not by name, so these two must stay in the
                ' same order as the two ? marks: inbox first, then the date cutoff.
                CommandCTE.Parameters.Clear()
                CommandCTE.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaDadosBasicos.CaixaEntrada)
                ' The cutoff comes from DataHoraUltimoDownloadCancCTE and is sent as text
                ' formatted yyyy/MM/dd HH:mm.
                CommandCTE.Parameters.AddWithValue("@DataEntradaSaidaApuracao", Format(CDate(DataHoraUltimoDownloadCancCTE), "yyyy/MM/dd HH:mm"))
                Dim drNota As OleDbDataReader = CommandCTE.ExecuteReader
                Do While drNota.Read
                    CaixaEntrada = drNota.Item("CaixaEntrada").ToString.Trim
                    CnpjEmitente = drNota.Item("CNPJCPFEmitente").ToString.Trim
                    Serie = drNota.Item("Serie").ToString.Trim
                    NumeroNFE = drNota.Item("Numero").ToString.Trim
                    StatusNFE = drNota.Item("StatusConsultaNFe").ToString.Trim
                    ChaveAcessoNFE = drNota.Item("ChaveAcessoNFE").ToString.Trim
                    ' Formatting the issue date with "MM-yyyy" gives the month folder name; for
                    ' example, a date in month 3 yields "03-" followed by the four-digit year.
                    DiretorioMesAnoEntradaSaida = Format(drNota.Item("DataEmissao"), "MM-yyyy")
                    TipoNota = drNota.Item("TipoEntrada").ToString.Trim
                    RegraICMS = drNota.Item("NomeRegraConversaoICMS").ToString.Trim
                    RegraIPI = drNota.Item("NomeRegraConversaoIPI").ToString.Trim
                    RegraPISCOFINS = drNota.Item("NomeRegraConversaoPISCOFINS").ToString.Trim
                    UsoNotaEntrada = drNota.Item("DefaulUsoNFEntrada").ToString.Trim

                    CaixaEntradaNFEExtraido = False
                    CTEsExtraidosIguais = Format(CDate(drNota.Item("DataEmissao").ToString.Trim), "MM-yyyy")
                    ' The content is cleared before each lookup. If the export fails or finds
                    ' nothing, the row then falls into the "not found" branch rather than reusing
                    ' the previous row's XML.
                    ConteudoNFE = ""
                    Try
                        ' An exception here is logged and swallowed, and the empty ConteudoNFE is
                        ' caught by the length check below.
                        Funcoes.ARCHIVE_XMLNFE(CommandExportarNOTA, ChaveAcessoNFE, ConteudoNFE, MensagemRetorno)
                    Catch ex As Exception
                        Funcoes.GravaLogOperacao("", "", "Erro ao Recuperar o XML. Chave Acesso NFE: " & ChaveAcessoNFE & " - Erro:  XML Não Localizado", ArquivoLogOperacaoDownloadCTE)
                    End Try
                    Versao = "1.10"
                    ' IndexOf is 0-based and Mid is 1-based, so IndexOf + 9 points just past the 8
                    ' characters of versao=" and takes the next 4. For example, versao="3.00"
                    ' yields "3.00". Without that attribute the value stays "1.10".
                    If ConteudoNFE.IndexOf("versao") >= 0 Then
                        Versao = Mid(ConteudoNFE, ConteudoNFE.IndexOf("versao") + 9, 4)
                    End If
                    ' A blank XML is logged and the row is skipped; no file is written and it is
                    ' not counted.
                    If ConteudoNFE.Trim.Length = 0 Then
                        Funcoes.GravaLogOperacao("", "", "Erro ao Buscar o CTE no Archive da CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - Chave Acesso CTE: " & ChaveAcessoNFE & " - Erro:  CTE Não Localizado", ArquivoLogOperacaoDownloadCTE)
                    Else
                        If ExecutarBuddyWin = "S" Then
                            ' When the first 8 characters of the inbox and of the issuer's
                            ' CNPJ/CPF differ, only documents with status V go on to BuddyWin.
                            ' The others jump to FimBuddyWin, so they are not imported but
                            ' are still saved or e-mailed.
                            If Not Left(CaixaEntradaDadosBasicos.CaixaEntrada, 8) = Left(CnpjEmitente, 8) Then
                                If StatusNFE <> "V" Then
                                    Funcoes.GravaLogOperacao("", "", "Documento Não Integrado ao Buddy Win por Não estar Validado, Caixa Entrada: " & CaixaEntrada & " Número: " & NumeroNFE & " Série: " & Serie & "Chave Acesso: " & ChaveAcessoNFE, ArquivoLogOperacaoDownloadCTE)
                                    GoTo FimBuddyWin
                                End If
                            End If
                            Dim COD_ROTINA As String = "2"
                            Dim COD_VERSAO As String = "1"
                            ' COD_NOT_SERV is the path the document will later get at FimBuddyWin.
                            ' Here it is used only in the importer log lines, and building it also
                            ' creates the month ENTRADA or SAIDA folder ahead of time.
                            Dim COD_NOT_SERV As String = ""
                            If CTEsExtraidosIguais.Length > 0 Then
                                If TipoNota = "X" Then
                                    If Not Directory.Exists(PathDownload & "\" & CTEsExtraidosIguais & "\ENTRADA\") Then
                                        Directory.CreateDirectory(PathDownload & "\" & CTEsExtraidosIguais & "\ENTRADA\")
                                    End If
                                    COD_NOT_SERV = PathDownload & "\" & CTEsExtraidosIguais & "\ENTRADA\" & ChaveAcessoNFE & "-cte.XML"
                                Else
                                    If Not Directory.Exists(PathDownload & "\" & CTEsExtraidosIguais & "\SAIDA\") Then
                                        Directory.CreateDirectory(PathDownload & "\" & CTEsExtraidosIguais & "\SAIDA\")
                                    End If
                                    COD_NOT_SERV = PathDownload & "\" & CTEsExtraidosIguais & "\SAIDA\" & ChaveAcessoNFE & "-cte.XML"
                                End If
                            Else
                                If TipoNota = "X" Then
                                    COD_NOT_SERV = PathDownload & "\ENTRADA\" & ChaveAcessoNFE & "-cte.XML"
                                Else
                                    COD_NOT_SERV = PathDownload & "\SAIDA\" & ChaveAcessoNFE & "-cte.XML"
                                End If
                            End If
                            ' The XML is dropped into the importer folder as <key>.XML, which is
                            ' the file the loop below hands to the executable.
                            File.WriteAllText(DiretorioCTE & "\" & ChaveAcessoNFE & ".XML", ConteudoNFE)
                            Funcoes.GravaLogOperacao("", "", "BuddyWin Copiou o Documento: " & ChaveAcessoNFE & ".XML Para a Pasta do BuddyWin", ArquivoLogOperacaoDownloadCTE)
                            If PathDownload.Trim.Length <> 0 And ExecutarBuddyWin = "S" Then
                                ' TopDirectoryOnly keeps the ERROS subfolder's copies out of the
                                ' list. Each listed file is deleted after its run, so normally
                                ' only the current document is found.
                                Dim ListaXML() As String = Directory.GetFiles(DiretorioCTE.Trim, "*.XML", SearchOption.TopDirectoryOnly)
                                Funcoes.GravaLogOperacao("", "", "INICIO do Processamento BuddyWin no Centralizador: " & CaixaEntradaDadosBasicos.Centralizador & " - CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - " & CaixaEntradaDadosBasicos.NomeCaixaEntrada, ArquivoLogOperacaoDownloadCTE)
                                ' The executable path and the connection settings come from the
                                ' BUDDYWIN section of IniFile, falling back to the literal
                                ' defaults when a key is absent.
                                Dim BuddyWinPath As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Caminho", "Z:\Buddywin\Aplicativos\Importacao.UI.Windows.exe"))
                                Dim BuddyWinServer As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Server", "192.168.16.3"))
                                Dim BuddyWinPorta As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Porta", "5432"))
                                Dim BuddyWinUsuario As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Usuario", "postgres"))
                                Dim BuddyWinSenha As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Senha", ""))
                                Dim BuddyWinBanqoDados As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "BancoDados", "bellano"))
                                Dim BuddyWinAutomatica As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Automatica", "true"))
                                For IndiceArquivo As Integer = 0 To ListaXML.Length - 1
                                    Funcoes.GravaLogOperacao("", "", "BuddyWin Producessando o Documento : " & COD_NOT_SERV, ArquivoLogOperacaoDownloadCTE)
                                    Dim NomeArquivoBuddyWin As String = ""
                                    ' The command line is the executable followed by three quoted,
                                    ' pipe-prefixed arguments: "|tipoimportacao=1", then
                                    ' "|server=…|porta=…|usuario=…|senha=…|bancodados=…", then
                                    ' "|automatica=…|arquivo=<full xml path>".
                                    NomeArquivoBuddyWin += BuddyWinPath & " "
                                    NomeArquivoBuddyWin += """|tipoimportacao=1"" "
                                    NomeArquivoBuddyWin += """|server=" & BuddyWinServer
                                    NomeArquivoBuddyWin += "|porta=" & BuddyWinPorta
                                    NomeArquivoBuddyWin += "|usuario=" & BuddyWinUsuario
                                    NomeArquivoBuddyWin += "|senha=" & BuddyWinSenha
                                    NomeArquivoBuddyWin += "|bancodados=" & BuddyWinBanqoDados & """ "
                                    NomeArquivoBuddyWin += """|automatica=" & BuddyWinAutomatica
                                    NomeArquivoBuddyWin += "|arquivo=" & ListaXML(IndiceArquivo) & """"
                                    Try
                                        ' Wait = True blocks until the importer process exits, so
                                        ' documents are imported one at a time and the file is not
                                        ' deleted while the importer still uses it.
                                        Shell(NomeArquivoBuddyWin, AppWinStyle.NormalFocus, True)
                                    Catch ex As Exception
                                        ' The file name is the last segment after splitting the
                                        ' full path on backslashes.
                                        Dim NomeArquivoExcecao As String = ListaXML(IndiceArquivo).Split("\"c)(ListaXML(IndiceArquivo).Split("\"c).Length - 1)
                                        ' File.Copy overwrites a file of that name already held
                                        ' in ERROS, so the copy is kept before the Finally
                                        ' deletes the source.
                                        File.Copy(ListaXML(IndiceArquivo), DiretorioNFTransportes & "\" & NomeArquivoExcecao, True)
                                        Funcoes.GravaLogOperacao("", "", "BuddyWin ERRO no Documento: " & COD_NOT_SERV, ArquivoLogOperacaoDownloadCTE)
                                    Finally
                                        ' The drop-folder file is deleted whether or not the
                                        ' importer started, so it cannot be processed twice on the
                                        ' next row.
                                        File.Delete(ListaXML(IndiceArquivo))
                                        Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizou o Documento: " & COD_NOT_SERV, ArquivoLogOperacaoDownloadCTE)
                                    End Try
                                Next
                                Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizado: " & COD_NOT_SERV, ArquivoLogOperacaoDownloadCTE)
                            End If
                        End If
' Reached after the importer step, directly when ExecutarBuddyWin is not "S", or by the jump for
' unvalidated documents. Every document with content gets saved here.
FimBuddyWin:
                        Try
                            ' ArquivoZip is built up step by step: first PathDownload\MM-yyyy,
                            ' then ENTRADA or SAIDA, then the file name.
                            ArquivoZip = PathDownload & "\" & DiretorioMesAnoEntradaSaida
                            Try
                                If Not Directory.Exists(ArquivoZip) Then
                                    Directory.CreateDirectory(ArquivoZip)
                                End If
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & ArquivoZip & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadCTE)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCTE)
                                ' Leaving from here still runs the inbox Try's Finally, which
                                ' closes the connection, but every remaining row and inbox is
                                ' abandoned.
                                GoTo FimProcessar
                            End Try
                            ' TipoEntrada "X" goes to ENTRADA; every other value, blank included,
                            ' goes to SAIDA.
                            If TipoNota = "X" Then
                                ArquivoZip &= "\ENTRADA"
                            Else
                                ArquivoZip &= "\SAIDA"
                            End If
                            Try
                                If Not Directory.Exists(ArquivoZip) Then
                                    Directory.CreateDirectory(ArquivoZip)
                                End If
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & ArquivoZip & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadCTE)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCTE)
                                GoTo FimProcessar
                            End Try
                            ArquivoZip &= "\" & ChaveAcessoNFE & "-cte.XML"
                            ' File.CreateText replaces any file already at that path, so
                            ' re-running over the same period overwrites earlier extractions.
                            Dim objWriter As StreamWriter = File.CreateText(ArquivoZip)
                            Try
                                objWriter.Write(ConteudoNFE)
                                objWriter.Flush()
                            Finally
                                objWriter.Close()
                            End Try

                            ' In folder mode the written file is the delivery itself, so it is
                            ' counted. If both the path and the e-mail are blank, the file stays
                            ' in the draft folder and is not counted.
                            If DownloadPathCTE.Trim.Length <> 0 Then
                                Funcoes.GravaLogOperacao("", "", "CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - Arquivo Salvo: " & ArquivoZip, ArquivoLogOperacaoDownloadCTE)
                                CaixaEntradaNFEExtraido = True
                                QtdeCTEsExtraidos += 1

                            ElseIf DownloadEmailCTE.Trim.Length <> 0 Then
                                Try
                                    ' Each CTE is sent as its own message, with the single XML
                                    ' file as the attachment.
                                    Funcoes.EnviaEmail(DownloadEmailSMTP, DownloadEmailPorta, DownloadEmailUsuario, DownloadEmailSenha, DownloadEmailAutenticacao, ArquivoZip, "rfdmonitor@remetente.example", DownloadEmailCTE, "", "", "XML Baixado da Base do e-Malote do Fornecedor", Mensagem, "", "", False)
                                    Funcoes.GravaLogOperacao("", "", "Email Enviado com Sucesso com o CTE da CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - Arquivo: " & ArquivoZip & " - Email: " & DownloadEmailCTE, ArquivoLogOperacaoDownloadCTE)
                                    CaixaEntradaNFEExtraido = True
                                    QtdeCTEsExtraidos += 1
                                Catch ex As Exception
                                    Funcoes.GravaLogOperacao("", "", "Erro ao Enviar o Email com o CTE da CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - Arquivo: " & ArquivoZip & " - Email: " & DownloadEmailCTE & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadCTE)
                                    ' A failed send is not counted; control moves on to the next
                                    ' row.
                                    GoTo FimCTE
                                End Try
                            End If
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o CTE da CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - Arquivo: " & ArquivoZip & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadCTE)
                        End Try
                    End If
FimCTE:
                Loop
                ' The reader is closed before the summary line so that the connection can be
                ' closed in the Finally.
                drNota.Close()
                Funcoes.GravaLogOperacao("", "", "FIM do Processamento do Centralizador: " & CaixaEntradaDadosBasicos.Centralizador & " - CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - " & CaixaEntradaDadosBasicos.NomeCaixaEntrada & " - Qtde de CTEs Extraidos: " & QtdeCTEsExtraidos.ToString.Trim, ArquivoLogOperacaoDownloadCTE)
            Catch ex As Exception
                ' A connection or query failure ends only this inbox; the For Each moves on to the
                ' next one.
                Funcoes.GravaLogOperacao("", "", "Erro ao Processar Centralizador: " & CaixaEntradaDadosBasicos.Centralizador & " - CaixaEntrada: " & CaixaEntradaDadosBasicos.CaixaEntrada & " - Erro: " & ex.Message.Trim, ArquivoLogOperacaoDownloadCTE)
            Finally
                If ConnectionBASE.State = ConnectionState.Open Then
                    ConnectionBASE.Close()
                End If
            End Try
        Next

' Every exit path, early jumps included, ends here, so the end marker is always written.
FimProcessar:
        Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoCTE)======================================================================================================", ArquivoLogOperacaoDownloadCTE)

    End Sub

End Class
