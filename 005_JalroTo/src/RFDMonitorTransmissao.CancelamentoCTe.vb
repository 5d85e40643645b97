' Exports the event XML of RFDCTEEVE rows with tpEvento '110111' to files, one mailbox at a time.
' It starts with a user check, then clears and prepares a draft folder tree, then walks the
' mailboxes the user may see. For each mailbox it opens the shared OleDb connection, reads the
' unextracted rows and handles each row in turn: it writes a draft copy, optionally runs an
' external import executable on it, saves the final file, sends it by email when the destination
' is not a folder, and stamps the row as extracted. Settings such as destination, paths, user and
' the importer switch come from class-level fields. Every early stop jumps to one closing log
' label.
Imports System.IO
Imports System.Data.OleDb
Imports System.Xml

Imports System.Data.SqlClient
Imports Ionic.Utils.Zip

Partial Public Class RFDMonitorTransmissao

#Region "Processar Extração Evento Cancelamento CTE"
    Private Sub ProcessarExtracaoEventoCancelamentoCTE(ByVal ArquivoLogOperacaoDownloadEveCancCTE As String, ByVal DataHoraExtracaoEveCancCTE As String)

        Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Sub -> ProcessarExtracaoEventoCancancelamentoCTE)======================================================================================================", ArquivoLogOperacaoDownloadEveCancCTE)

        Funcoes.GravaLogOperacao("", "", "Executando para o Destino: " & IIf(DownloadDestinoEveCancCTE = "PASTA", DownloadPathEveCancCTE, DownloadEmailEveCancCTE), ArquivoLogOperacaoDownloadEveCancCTE)
        Funcoes.GravaLogOperacao("", "", "Fixando a Data de Processamento da Extração Evento Cancelamento CTE em: " & DataHoraExtracaoEveCancCTE, ArquivoLogOperacaoDownloadEveCancCTE)

        Funcoes.GravaLogOperacao("", "", "Selecionando Caixas de Entrada do Usuario: " & DownloadUsuarioEveCancCTE, ArquivoLogOperacaoDownloadEveCancCTE)

        ' The provider string built here is used only for the user and mailbox lookups. Each
        ' mailbox later gets its own centralizer provider inside the loop.
        Dim ProviderDatabaseMYGASGER As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorCelera, "Robo Download Evento Cancelamento CTE", LogadoAmbienteHomologacao)
        Dim Seguranca As New TORROREXFuncoes.Seguranca("")

        'Checar Status do Usuario.
        If Seguranca.TrazerPermissoesDefault(ProviderDatabaseMYGASGER, DownloadUsuarioEveCancCTE, Nothing) = False Then
            Funcoes.GravaLogOperacao("", "", "Usuario Não Mais Existente: " & DownloadUsuarioEveCancCTE, ArquivoLogOperacaoDownloadEveCancCTE)
            GoTo FimProcessamento
        End If
        If Seguranca.Status <> "A" Then
            Funcoes.GravaLogOperacao("", "", "Status do Usuario Não Está Ativo: " & DownloadUsuarioEveCancCTE, ArquivoLogOperacaoDownloadEveCancCTE)
            GoTo FimProcessamento
        End If

        ' Lists the mailboxes under "GFE" that the user's profile allows. An empty list means the
        ' loop below never runs, but the draft cleanup still happens.
        Dim UniversoCaixasEntradasPermitidas As TORROREXFuncoes.UniversoCaixasEntradasPermitidas = New TORROREXFuncoes.UniversoCaixasEntradasPermitidas(ProviderDatabaseMYGASGER, "GFE", DownloadUsuarioEveCancCTE, Seguranca.PerfilUsuario)
        Funcoes.GravaLogOperacao("", "", "Qtde de Caixas Permitias ao Usuario a serem Processadas: " & UniversoCaixasEntradasPermitidas.ListaCaixaEntradaPermitidas.Count, ArquivoLogOperacaoDownloadEveCancCTE)

        ' One connection and one command are shared by the SELECT and every UPDATE of all
        ' mailboxes. The connection is re-pointed per mailbox, which works only because the
        ' Finally at the end of each mailbox closes it. A CommandTimeout of 0 lets a slow query
        ' wait with no time limit.
        Dim cn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection
        Dim cm As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        Dim sSQL_CTE_MONITOR As String = ""
        Dim cm_CTE_MONITOR As System.Data.OleDb.OleDbCommand = New System.Data.OleDb.OleDbCommand
        cm.Connection = cn
        cm.CommandTimeout = 0
        cm_CTE_MONITOR.Connection = cn
        cm_CTE_MONITOR.CommandTimeout = 0
        Dim PathFinal As String = ""
        Dim PathRasc As String = ""
        Dim PathRascBW As String = ""
        Dim PathRascBWErros As String = ""
        Dim PathFinalBw As String = ""
        Dim ANOMES As String = ""
        Dim Emitente As String = ""
        Dim CxEntradaChegada As String = ""
        Dim CNPJEmp As String = ""
        Dim UFEmpresa As String = ""
        Dim Empresa As String = ""
        Dim ChaveAcesso As String = ""
        Dim CTEXML As String = ""
        Dim Entrada As String = ""
        Dim Tipo As String = ""
        Dim PathSalvarXML As String = ""
        Dim EnviarEmailDownload As Boolean = False
        Dim MSG_Email As String = ""
        Dim StatusNFE As String = ""
        Dim Emails As String = ""
        Dim SerieDoc As String = ""
        Dim NumeroDoc As String = ""
        Dim NumeroProt As String = ""
        Dim DataProc As String = ""
        Dim AnexoEmail As String = ""
        ' Corpo is built once and reused as the email body for every file sent in this run.
        Dim Corpo As String = "Segue Anexo referente ao Processamento Ocorrido em:  ATE " & Format(CDate(DataHoraExtracaoEveCancCTE), "dd/MM/yyyy HH:mm")
        Dim Contador As Integer = 0
        Dim CodEmpresa As String = ""
        Dim CodFilial As String = ""
        Dim PastaSerie As String = ""
        Dim PathBuddyWinEveCancCTE As String = ""
        Dim PathBuddyWinErrosEveCancCTE As String = ""
        Dim TipoBase As String = ""
        Dim ListaArquivosLimparRascunho() As String

        Try

            'Limpando Pasta Rascunho
            If DownloadPathEveCancCTE.Length > 0 Then
                PathRasc = DownloadPathEveCancCTE
            Else
                PathRasc = "C:\BuddyWin"
            End If

            If System.IO.Directory.Exists(PathRasc) = False Then
                System.IO.Directory.CreateDirectory(PathRasc)
            End If

            PathRasc = PathRasc & "\" & "RascunhoEveCancCTE"
            If System.IO.Directory.Exists(PathRasc) = False Then
                System.IO.Directory.CreateDirectory(PathRasc)
            End If

            ' This also deletes the month, ENTRADA and SAIDA files that earlier runs left for
            ' e-mail, because those are written under this same root (PathRascInicial). The copies
            ' kept in the ERROS folders stay.
            ListaArquivosLimparRascunho = System.IO.Directory.GetFiles(PathRasc, "*.xml", System.IO.SearchOption.AllDirectories)
            For iw = 0 To ListaArquivosLimparRascunho.Length - 1
                ' The case-insensitive test for "\ERROS\" keeps every file whose path has an ERROS
                ' folder anywhere in it, including the per-mailbox ERROS folders.
                If ListaArquivosLimparRascunho(iw).IndexOf("\ERROS\", StringComparison.OrdinalIgnoreCase) < 0 Then
                    System.IO.File.Delete(ListaArquivosLimparRascunho(iw).Trim)
                End If
            Next

            PathRascBW = PathRasc & "\" & "BuddyWinEveCancCTE"
            PathRascBW.Replace("\\", "\").Replace("\\", "\")
            If System.IO.Directory.Exists(PathRascBW) = False Then
                System.IO.Directory.CreateDirectory(PathRascBW)
                Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & PathRascBW, ArquivoLogOperacaoDownloadEveCancCTE)
            End If

            PathRascBWErros = PathRascBW & "\" & "ERROS"
            If System.IO.Directory.Exists(PathRascBWErros) = False Then
                System.IO.Directory.CreateDirectory(PathRascBWErros)
                Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & PathRascBWErros, ArquivoLogOperacaoDownloadEveCancCTE)
            End If
        Catch ex As Exception
            Funcoes.GravaLogOperacao("", "", "Erro ao Criar ou Limpar o Diretorio de Rascunho: " & PathRasc & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancCTE)
            Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancCTE)
            GoTo FimProcessamento
        End Try
        ' The draft root is kept here because PathRasc is overwritten per mailbox. Without this
        ' copy, each mailbox folder would nest inside the previous one.
        Dim PathRascInicial = PathRasc

        For Each CaixaEntradaPermitida As TORROREXFuncoes.UniversoCaixasEntradasPermitidas.CaixaEntradaDadosBasicos In UniversoCaixasEntradasPermitidas.ListaCaixaEntradaPermitidas

            Dim ProviderDatabaseCentralizador As String = Funcoes.RetornaProviderDatabaseCentralizador(CaixaEntradaPermitida.Centralizador, CaixaEntradaPermitida.TipoBase, CaixaEntradaPermitida.ServidorLocalRemoto, "", DownloadUsuarioEveCancNFE, "", "")
            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento  do Centralizador: " & CaixaEntradaPermitida.Centralizador & " - CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - " & CaixaEntradaPermitida.NomeCaixaEntrada, ArquivoLogOperacaoDownloadEveCancCTE)

            If PathRasc.Trim.Length <> 0 Then
                ' Each mailbox gets its own draft folder named by its mailbox code, for example
                ' <root>\RascunhoEveCancCTE\<CaixaEntrada>, with its own importer and ERROS
                ' subfolders.
                PathRasc = PathRascInicial & "\" & CaixaEntradaPermitida.CaixaEntrada
                Try
                    If System.IO.Directory.Exists(PathRasc) = False Then
                        System.IO.Directory.CreateDirectory(PathRasc)
                    End If

                    PathRascBW = PathRasc & "\" & "BuddyWinEveCancCTE"
                    PathRascBW.Replace("\\", "\").Replace("\\", "\")
                    If System.IO.Directory.Exists(PathRascBW) = False Then
                        System.IO.Directory.CreateDirectory(PathRascBW)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & PathRascBW, ArquivoLogOperacaoDownloadEveCancCTE)
                    End If

                    PathRascBWErros = PathRascBW & "\" & "ERROS"
                    If System.IO.Directory.Exists(PathRascBWErros) = False Then
                        System.IO.Directory.CreateDirectory(PathRascBWErros)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & PathRascBWErros, ArquivoLogOperacaoDownloadEveCancCTE)
                    End If

                Catch ex As Exception
                    ' A folder failure for one mailbox stops the whole run, not just this mailbox.
                    Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathRasc & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancCTE)
                    Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancCTE)
                    GoTo FimProcessamento
                End Try
            End If

            Try
                ' OleDbConnection refuses a new ConnectionString while it is open. The Finally
                ' block that closes the connection after each mailbox is what allows this
                ' assignment on the next pass.
                cn.ConnectionString = ProviderDatabaseCentralizador
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' Contador is reset per mailbox and later set to the number of rows fetched. The
                ' "extracted" total logged at the end counts fetched rows, even if some of them
                ' failed later.
                Contador = 0

                PathFinal = ""
                sSQL_CTE_MONITOR = "select distinct * "
                sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " FROM RFDCTEEVE WITH (NOLOCK)"
                sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " WHERE CaixaEntrada = ?"
                sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " and LEN(isnull(EventoXML, '')) > 0 "
                sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " and tpEvento = '110111' "

                ' With a last-download time, only unextracted events on or after it are taken.
                ' Without one but with an implantation time, unextracted events dated from
                ' implantation up to now are taken. With neither, only unextracted
                ' rows are taken.
                If DataHoraUltimoDownloadEveCancCTE.Length <> 0 Then
                    sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " and DataHoraExtracaoXML IS NULL "
                    ' The cut-off is formatted to the minute, so seconds are dropped from the
                    ' comparison. Because the DataHoraExtracaoXML IS NULL test is always present,
                    ' rows already stamped are never fetched again.
                    sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " and DataEvento >= " & Funcoes.aspas(Format(CDate(DataHoraUltimoDownloadEveCancCTE), "yyyy/MM/dd HH:mm"))
                Else
                    If DataHoraImplantacaoDownloadEveCancCTE.Length <> 0 Then
                        sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " and DataHoraExtracaoXML IS NULL "
                        sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " and DataEvento between " & Funcoes.aspas(Format(CDate(DataHoraImplantacaoDownloadEveCancCTE), "yyyy/MM/dd HH:mm"))
                        sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " and " & Funcoes.aspas(Format(Now, "yyyy/MM/dd HH:mm"))
                    Else
                        sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " and DataHoraExtracaoXML IS NULL "
                    End If
                End If

                ' Rows are processed in this order. An Exit For therefore leaves every row that
                ' sorts after the failing one for a later run.
                sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " order by CaixaEntrada, ChaveAcessoCTE"

                cm.CommandText = sSQL_CTE_MONITOR
                cm.Parameters.Clear()
                cm.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaPermitida.CaixaEntrada)

                Dim dsTabelaCTE_MONITOR As DataSet
                Dim daTabelaCTE_MONITOR As System.Data.OleDb.OleDbDataAdapter
                dsTabelaCTE_MONITOR = New DataSet
                daTabelaCTE_MONITOR = New OleDb.OleDbDataAdapter
                daTabelaCTE_MONITOR.SelectCommand = cm
                ' All rows of the mailbox are loaded into memory at once. That frees the shared
                ' command to be reused for the per-row UPDATEs while the row loop is still
                ' running.
                daTabelaCTE_MONITOR.Fill(dsTabelaCTE_MONITOR, "Tabela")

                If dsTabelaCTE_MONITOR.Tables("Tabela").Rows.Count = 0 Then
                    Funcoes.GravaLogOperacao("", "", "Não Existem Eventos de Cancelamento CTE a Serem Emportados.", ArquivoLogOperacaoDownloadEveCancCTE)
                Else
                    Contador = dsTabelaCTE_MONITOR.Tables("Tabela").Rows.Count
                    Funcoes.GravaLogOperacao("", "", Contador & " Eventos a Serem Exportados.", ArquivoLogOperacaoDownloadEveCancCTE)

                    For i = 0 To dsTabelaCTE_MONITOR.Tables("Tabela").Rows.Count - 1

                        ' ANOMES takes the MM-yyyy form of DataEvento and names the month folder.
                        ' A DataEvento that CDate cannot parse throws outside the inner Try, which
                        ' ends this mailbox at the catch near its end and moves on to the next
                        ' mailbox.
                        ANOMES = Format(CDate(dsTabelaCTE_MONITOR.Tables("Tabela").Rows(i).Item("DataEvento").ToString.Trim), "MM-yyyy")
                        ChaveAcesso = dsTabelaCTE_MONITOR.Tables("Tabela").Rows(i).Item("ChaveAcessoNFE").ToString.Trim

                        CTEXML = dsTabelaCTE_MONITOR.Tables("Tabela").Rows(i).Item("EventoXML").ToString.Trim
                        EnviarEmailDownload = False
                        Dim Versao As String = "1.10"

                        If CTEXML.IndexOf("versao") >= 0 Then
                            Versao = Mid(CTEXML, CTEXML.IndexOf("versao") + 9, 4)
                        End If

                        ' An empty XML stops the remaining rows of this mailbox, not just this
                        ' one. That row is not stamped, so it stays pending.
                        If CTEXML.Trim.Length = 0 Then
                            Funcoes.GravaLogOperacao("", "", "Erro ao Buscar os Evento Cancelamento CTE no Archive da CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Chave Acesso : " & ChaveAcesso & " - Erro: " & "XML do Evento Cancelamento CTE Não Localizado", ArquivoLogOperacaoDownloadEveCancCTE)
                            Exit For
                        End If

                        AnexoEmail = "2"
                        PathSalvarXML = "1"
                        PathFinalBw = ""

                        If ANOMES.Length > 0 Then
                            If Tipo = "X" Then
                                If System.IO.Directory.Exists(PathRasc & "\" & ANOMES & "\ENTRADA\") = False Then
                                    System.IO.Directory.CreateDirectory(PathRasc & "\" & ANOMES & "\ENTRADA\")
                                End If
                                PathFinalBw = PathRasc & "\" & ANOMES & "\ENTRADA\" & ChaveAcesso & "-CTe.XML"
                            Else
                                If System.IO.Directory.Exists(PathRasc & "\" & ANOMES & "\SAIDA\") = False Then
                                    System.IO.Directory.CreateDirectory(PathRasc & "\" & ANOMES & "\SAIDA\")
                                End If
                                PathFinalBw = PathRasc & "\" & ANOMES & "\SAIDA\" & ChaveAcesso & "-CTe.XML"
                            End If
                        Else
                            If Tipo = "X" Then
                                PathFinalBw = PathRasc & "\" & "ENTRADA" & "\" & ChaveAcesso & "-CTe.XML"
                            Else
                                PathFinalBw = PathRasc & "\" & "SAIDA" & "\" & ChaveAcesso & "-CTe.XML"
                            End If
                        End If

                        ' The draft copy is named after the key and overwrites any same-named
                        ' file. When the importer is not run, these drafts stay until the start-up
                        ' cleanup of the next run.
                        System.IO.File.WriteAllText(PathRascBW & "\" & ChaveAcesso & ".XML", CTEXML)
                        Funcoes.GravaLogOperacao("", "", "BuddyWin Copiou o Documento: " & ChaveAcesso & ".XML" & " Para a Pasta do BuddyWin", ArquivoLogOperacaoDownloadEveCancCTE)

                        If PathRasc.Trim.Length <> 0 And ExecutarBuddyWin = "S" Then
                            Dim ListaArquivosXML() As String
                            ' The folder is listed fresh for each row. It normally holds only the
                            ' file just written, because each processed file is deleted at the end
                            ' of its pass. Files left by an earlier, interrupted row are picked up
                            ' here too.
                            ListaArquivosXML = System.IO.Directory.GetFiles(PathRascBW.Trim, "*.XML", System.IO.SearchOption.TopDirectoryOnly)

                            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento BuddyWin no Centralizador: " & CaixaEntradaPermitida.Centralizador & " - CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - " & CaixaEntradaPermitida.NomeCaixaEntrada, ArquivoLogOperacaoDownloadEveCancCTE)

                            'BuddyWin
                            Dim PathBuddyWin As String
                            Dim ServerBuddyWin As String
                            Dim PortaBuddyWin As String
                            Dim UsuarioBuddyWin As String
                            Dim SenhaBuddyWin As String
                            Dim BancoDadosBuddyWin As String
                            Dim AutomaticaBuddyWin As String
                            ' The importer settings are read from the INI file on every row, each
                            ' with a fallback used when the key is absent. A change to the file
                            ' can therefore affect later rows within the same run.
                            PathBuddyWin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Caminho", "Z:\Buddywin\Aplicativos\Importacao.UI.Windows.exe"))
                            ServerBuddyWin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Server", "192.168.16.3"))
                            PortaBuddyWin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Porta", "5432"))
                            UsuarioBuddyWin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Usuario", "postgres"))
                            SenhaBuddyWin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Senha", ""))
                            BancoDadosBuddyWin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "BancoDados", "bancodados_exemplo"))
                            AutomaticaBuddyWin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Automatica", "true"))

                            For k = 0 To ListaArquivosXML.Length - 1

                                Funcoes.GravaLogOperacao("", "", "BuddyWin Producessando o Documento : " & PathFinalBw, ArquivoLogOperacaoDownloadEveCancCTE)

                                Dim ExecBuddyWin As String = ""

                                ' The command line is built as the executable path followed by
                                ' three quoted arguments. The first is "|tipoimportacao=1". The
                                ' second is the server, port, user, password and database joined
                                ' by '|'. The third is the automatic flag and the file path, for
                                ' example "|automatica=true|arquivo=<folder>\<key>.XML".
                                ExecBuddyWin &= PathBuddyWin & " "
                                ExecBuddyWin = ExecBuddyWin & Chr(34) & "|tipoimportacao=1" & Chr(34) & " "
                                ExecBuddyWin = ExecBuddyWin & Chr(34) & "|server=" & ServerBuddyWin
                                ExecBuddyWin = ExecBuddyWin & "|porta=" & PortaBuddyWin
                                ExecBuddyWin = ExecBuddyWin & "|usuario=" & UsuarioBuddyWin
                                ExecBuddyWin = ExecBuddyWin & "|senha=" & SenhaBuddyWin
                                ExecBuddyWin = ExecBuddyWin & "|bancodados=" & BancoDadosBuddyWin & Chr(34) & " "
                                ExecBuddyWin = ExecBuddyWin & Chr(34) & "|automatica=" & AutomaticaBuddyWin
                                ExecBuddyWin = ExecBuddyWin & "|arquivo=" & ListaArquivosXML(k) & Chr(34)

                                Try
                                    ' Wait set to True blocks until the importer process exits. An
                                    ' exception here comes only from failing to start the process,
                                    ' not from the importer's own result.
                                    Shell(ExecBuddyWin, AppWinStyle.NormalFocus, True)

                                Catch ex As Exception
                                    ' The file name is the last segment after splitting on "\".
                                    ' The failed file is copied under that name into the mailbox's
                                    ' ERROS folder, so the start-up cleanup will not delete it.
                                    Dim NomeArquivo As String = ListaArquivosXML(k).Split("\")(ListaArquivosXML(k).Split("\").Length - 1)
                                    ' File.Copy overwrites a same-named file already in ERROS.
                                    System.IO.File.Copy(ListaArquivosXML(k), PathRascBWErros & "\" & NomeArquivo, True)
                                    Funcoes.GravaLogOperacao("", "", "BuddyWin ERRO no Documento: " & PathFinalBw, ArquivoLogOperacaoDownloadEveCancCTE)

                                Finally
                                    ' The draft is deleted whether the launch worked or failed.
                                    ' After a failure, the copy in ERROS is the only remaining
                                    ' trace of the file.
                                    System.IO.File.Delete(ListaArquivosXML(k))
                                    Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizou o Documento: " & PathFinalBw, ArquivoLogOperacaoDownloadEveCancCTE)
                                End Try

                            Next

                            Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizado: " & PathFinalBw, ArquivoLogOperacaoDownloadEveCancCTE)
                        End If

                        Try
                            ' Final files go under the shared root, not the per-mailbox folder.
                            ' Mailboxes therefore share month folders, and the same key from two
                            ' mailboxes overwrites. With the folder destination the root is the
                            ' download folder itself, outside the draft root that the start-up
                            ' cleanup empties.
                            PathFinal = IIf(DownloadDestinoEveCancCTE = "PASTA", PathRascInicial.Substring(0, PathRascInicial.LastIndexOf("\")), PathRascInicial) & "\" & ANOMES

                            Try
                                If System.IO.Directory.Exists(PathFinal) = False Then
                                    System.IO.Directory.CreateDirectory(PathFinal)
                                End If
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathFinal & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancCTE)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancCTE)
                                ' Leaving through GoTo still runs the Finally of the mailbox Try,
                                ' so the connection is closed before the closing log is written.
                                GoTo FimProcessamento
                            End Try

                            If Tipo = "X" Then
                                PathFinal = PathFinal & "\" & "ENTRADA"
                            Else
                                PathFinal = PathFinal & "\" & "SAIDA"
                            End If

                            Try
                                If System.IO.Directory.Exists(PathFinal) = False Then
                                    System.IO.Directory.CreateDirectory(PathFinal)
                                End If
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathFinal & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancCTE)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancCTE)
                                GoTo FimProcessamento
                            End Try

                            ' File.CreateText writes UTF-8 and replaces any existing file at this
                            ' path. The Try/Finally closes the writer even when Write fails; that
                            ' failure then reaches the catch near the end of the row loop.
                            PathFinal = PathFinal & "\" & ChaveAcesso & "-CTe.XML"
                            Dim eve As System.IO.StreamWriter
                            eve = System.IO.File.CreateText(PathFinal)
                            Try
                                eve.Write(CTEXML)
                                eve.Flush()
                            Finally
                                eve.Close()
                            End Try

                            ' With the folder destination, saving the file is the whole delivery.
                            ' Otherwise the file is emailed only when an address is configured.
                            ' With neither, the file is saved but not sent, and the row is still
                            ' stamped below.
                            If DownloadDestinoEveCancCTE = "PASTA" Then
                                Funcoes.GravaLogOperacao("", "", "CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Arquivo Salvo: " & PathFinal, ArquivoLogOperacaoDownloadEveCancCTE)
                                EnviarEmailDownload = True

                            ElseIf DownloadEmailEveCancCTE.Trim.Length <> 0 Then

                                Try
                                    ' The saved file path is passed along with the SMTP settings
                                    ' and Corpo. Each event goes out as its own email.
                                    Funcoes.EnviaEmail(DownloadEmailSMTP, DownloadEmailPorta, DownloadEmailUsuario, DownloadEmailSenha, DownloadEmailAutenticacao, PathFinal,
                                        "rfdmonitor@empresa.example", DownloadEmailEveCancCTE, _
                                        "", "", "XML Baixado da Base do e-Malote da Empresa Exemplo", Corpo, "", "", False)

                                    Funcoes.GravaLogOperacao("", "", "Email Enviado com Sucesso com o Evento Cancelamento CTE da CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Arquivo: " & PathFinal & " - Email: " & DownloadEmailEveCancCTE, ArquivoLogOperacaoDownloadEveCancCTE)
                                    EnviarEmailDownload = True
                                Catch ex As Exception
                                    Funcoes.GravaLogOperacao("", "", "Erro ao Enviar o Email com o Evento Cancelamento NFE da CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Arquivo: " & PathFinal & " - Email: " & DownloadEmailEveCancCTE & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancCTE)
                                    ' An email failure stops the remaining rows of this mailbox
                                    ' before the stamp, so this event stays unextracted and is
                                    ' fetched again on a later run.
                                    Exit For

                                End Try
                            End If

                            Try
                                ' The 110111 rows with this mailbox and key are stamped with the database
                                ' server's time, not DataHoraExtracaoXML from the caller. This
                                ' runs whether the file went to a folder or by email, and also
                                ' when neither applies.
                                sSQL_CTE_MONITOR = "UPDATE RFDCTEEVE SET DataHoraExtracaoXML = GETDATE()"
                                sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " WHERE CaixaEntrada = ?"
                                sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " AND ChaveAcessoNFE = ?"
                                sSQL_CTE_MONITOR = sSQL_CTE_MONITOR & " AND tpEvento = '110111'"
                                ' The same shared command and connection used by the SELECT are
                                ' reused here. Parameters are cleared first so that the two
                                ' positional values line up with the two "?" markers.
                                cm.CommandText = sSQL_CTE_MONITOR
                                cm.Parameters.Clear()
                                cm.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaPermitida.CaixaEntrada)
                                cm.Parameters.AddWithValue("@ChaveAcessoNFE", ChaveAcesso)

                                cm.ExecuteNonQuery()
                                Funcoes.GravaLogOperacao("", "", "Chave Acesso" & ChaveAcesso & "Atualizada Com Sucesso.", ArquivoLogOperacaoDownloadEveCancCTE)

                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Documento como Extraido: " & PathFinal & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancCTE)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancCTE)
                                ' A failed stamp ends the entire run, so the mailboxes still
                                ' waiting in the outer loop are not processed. The file already
                                ' written stays on disk while the row remains unstamped.
                                GoTo FimProcessamento
                            End Try

                        Catch ex As Exception
                            ' Any other failure while saving or sending one row is logged and the
                            ' loop moves on to the next row. That row remains unstamped and will
                            ' be fetched again as long as it still passes the date filter.
                            Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Evento Cancelamento NFE da CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Arquivo: " & PathFinal & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancCTE)
                            Continue For
                        End Try

                    Next
                End If

                Funcoes.GravaLogOperacao("", "", "FIM do Processamento do Centralizador: " & CaixaEntradaPermitida.Centralizador & " - CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - " & CaixaEntradaPermitida.NomeCaixaEntrada & " - Qtde de NFEs Extraidos: " & Contador.ToString.Trim, ArquivoLogOperacaoDownloadEveCancCTE)

            Catch ex As Exception
                ' Errors at the mailbox level, such as opening the connection, running the query
                ' or parsing a date, skip only this mailbox. The Finally still closes the
                ' connection.
                Funcoes.GravaLogOperacao("", "", "Erro ao Processar Centralizador: " & CaixaEntradaPermitida.Centralizador & " - CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Erro: " & ex.Message.Trim, ArquivoLogOperacaoDownloadEveCancCTE)
                Continue For

            Finally
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End Try

        Next

' All exits land here: the end of the normal loop, the user check, folder failures and a failed
' stamp. Each one writes the same closing marker to the log.
FimProcessamento:
        Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Sub -> ProcessarExtracaoEventoCancancelamentoNFE)======================================================================================================", ArquivoLogOperacaoDownloadEveCancCTE)

    End Sub
#End Region

End Class
