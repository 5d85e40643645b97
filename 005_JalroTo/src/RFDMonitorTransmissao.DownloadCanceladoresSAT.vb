' Exports the XML of SAT coupons that carry a cancelling key (ChaveAcessoNFECanceladora) for every
' inbox the configured user may access. It first checks that user through
' TORROREXFuncoes.Seguranca, lists the allowed inboxes, and prepares either the configured output
' directory or a scratch tree under C:\BuddyWin. For each inbox it opens one OleDb connection,
' selects rows from RFDSAT within a time window taken from JalroTo, and fetches each row's XML
' with Funcoes.ARCHIVE_XMLSAT. Each XML is written into a month folder and then kept there or
' mailed; in scratch mode it is also staged for an external import executable run through Shell.
' Every step is logged to the file named by the first argument, and a setup failure jumps to
' FimProcessamento.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class RFDMonitorTransmissao

    Private Sub ProcessarDownloadExtracaoCanceladoresSAT(ByVal ArquivoLogOperacaoDownloadCancSAT As String, ByVal DataHoraExtracaoCancSAT As String)

        Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoCancSAT)======================================================================================================", ArquivoLogOperacaoDownloadCancSAT)
        Funcoes.GravaLogOperacao("", "", "Executando para o Destino: " & IIf(JalroTo.DownloadDestinoCancSAT = "PASTA", JalroTo.DownloadPathCancSAT, JalroTo.DownloadEmailCancSAT), ArquivoLogOperacaoDownloadCancSAT)
        Funcoes.GravaLogOperacao("", "", "Fixando a Data de Processamento da Extração dos Canceladores SAT em: " & DataHoraExtracaoCancSAT, ArquivoLogOperacaoDownloadCancSAT)
        Funcoes.GravaLogOperacao("", "", "Selecionando Caixas de Entrada do Usuario: " & JalroTo.DownloadUsuarioCancSAT, ArquivoLogOperacaoDownloadCancSAT)

        ' This is the provider used only for the user and permission lookups below. Each inbox
        ' later gets its own connection string from RetornaProviderDatabaseCentralizador.
        Dim ProviderBase As String = Funcoes.RetornaProviderDatabaseMYGASGER(JalroTo.ServidorTelveza, "Robo Download Canceladores SAT", JalroTo.LogadoAmbienteHomologacao)

        Dim RFDSegurancaGeral As New TORROREXFuncoes.Seguranca("")

        ' A False return means the user could not be loaded. The run then goes straight to the
        ' closing log line without touching any inbox.
        If RFDSegurancaGeral.TrazerPermissoesDefault(ProviderBase, JalroTo.DownloadUsuarioCancSAT, Nothing) = False Then
            Funcoes.GravaLogOperacao("", "", "Usuario Não Mais Existente: " & JalroTo.DownloadUsuarioCancSAT, ArquivoLogOperacaoDownloadCancSAT)
            GoTo FimProcessamento
        End If

        ' Only status "A" is allowed through; any other value ends the run the same way as a
        ' missing user.
        If RFDSegurancaGeral.Status <> "A" Then
            Funcoes.GravaLogOperacao("", "", "Status do Usuario Não Está Ativo: " & JalroTo.DownloadUsuarioCancSAT, ArquivoLogOperacaoDownloadCancSAT)
            GoTo FimProcessamento
        End If

        Dim PermissoesUsuario As New TORROREXFuncoes.UniversoCaixasEntradasPermitidas(ProviderBase, "GFE", JalroTo.DownloadUsuarioCancSAT, RFDSegurancaGeral.PerfilUsuario)
        Funcoes.GravaLogOperacao("", "", "Qtde de Caixas Permitias ao Usuario a serem Processadas: " & PermissoesUsuario.ListaCaixaEntradaPermitidas.Count, ArquivoLogOperacaoDownloadCancSAT)

        Dim OleDbConexao As New OleDbConnection
        Dim CmdSQL As New OleDbCommand, StrSQL As String = "", CmdSQLUPD As New OleDbCommand
        CmdSQL.Connection = OleDbConexao
        ' A CommandTimeout of 0 means ADO.NET places no time limit on these commands, so a slow
        ' query waits rather than failing.
        CmdSQL.CommandTimeout = 0
        CmdSQLUPD.Connection = OleDbConexao
        CmdSQLUPD.CommandTimeout = 0

        Dim PathRascunho As String = "", PathRascunhoCentralizador As String = "", DataEmissao As String = "", FlagEntrada As String = ""
        Dim ChaveSAT As String = ""
        Dim ConteudoXMLSAT As String = "", ConteudoXMLCancSAT As String = ""
        ' This text is built once from the extraction time and passed to EnviaEmail for every mail
        ' sent in this run.
        Dim AssuntoSAT As String = "Segue Anexo referente ao Processamento Ocorrido em:  ATE " & Format(CDate(DataHoraExtracaoCancSAT), "dd/MM/yyyy HH:mm")
        Dim QtdeNotasCancSAT As Integer = 0
        Dim PastaRascunho As String = "", PastaRascunhoErros As String = ""

        Dim TabelaLidas As DataSet, AdapterLidas As OleDbDataAdapter
        Dim PathDest As String, PathDestCancSAT As String

        ' With a configured output path, PathRascunho stays empty. Because of that, the per-inbox
        ' scratch folders, the staging copy and the external import are all skipped, and PathDest
        ' is rooted at the configured path.
        If JalroTo.DownloadPathCancSAT.Trim.Length <> 0 Then
            Try
                ' Failing to create the output directory aborts the whole run, not just one inbox.
                If System.IO.Directory.Exists(JalroTo.DownloadPathCancSAT) = False Then System.IO.Directory.CreateDirectory(JalroTo.DownloadPathCancSAT)
            Catch erro As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Criar o Diretorio: " & JalroTo.DownloadPathCancSAT & "  - Erro: " & erro.Message, ArquivoLogOperacaoDownloadCancSAT)
                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCancSAT)
                GoTo FimProcessamento
            End Try
        Else
            'CRIANDO SUB-DIRETORIO DE RASCUNHO
            Try
                ' Directory.CreateDirectory also creates missing parent folders, so the two-step
                ' creation only matters for which folders exist before cleanup.
                PathRascunho = "C:\BuddyWin"
                If System.IO.Directory.Exists(PathRascunho) = False Then System.IO.Directory.CreateDirectory(PathRascunho)

                PathRascunho = "C:\BuddyWin\RascunhoCancSAT"
                If System.IO.Directory.Exists(PathRascunho) = False Then System.IO.Directory.CreateDirectory(PathRascunho)

                ' Leftover XML anywhere under the scratch tree is removed first, because the
                ' import loop takes every XML it finds in an inbox folder. The copies kept in
                ' the ERROS folders stay.
                Dim SubFiles() As String = System.IO.Directory.GetFiles(PathRascunho, "*.xml", SearchOption.AllDirectories)
                For xd1 As Integer = 0 To SubFiles.Length - 1
                    If SubFiles(xd1).IndexOf("\ERROS\", StringComparison.OrdinalIgnoreCase) < 0 Then System.IO.File.Delete(SubFiles(xd1).Trim)
                Next

                PastaRascunho = PathRascunho & "\BuddyWinCancSAT"
                PastaRascunho.Replace("\\", "\").Replace("\\", "\")
                If System.IO.Directory.Exists(PastaRascunho) = False Then
                    System.IO.Directory.CreateDirectory(PastaRascunho)
                    Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & PastaRascunho, ArquivoLogOperacaoDownloadCancSAT)
                End If

                PastaRascunhoErros = PastaRascunho & "\ERROS"
                If System.IO.Directory.Exists(PastaRascunhoErros) = False Then
                    System.IO.Directory.CreateDirectory(PastaRascunhoErros)
                    Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & PastaRascunhoErros, ArquivoLogOperacaoDownloadCancSAT)
                End If

            Catch erro As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Criar ou Limpar o Diretorio de Rascunho: " & PathRascunho & "  - Erro: " & erro.Message, ArquivoLogOperacaoDownloadCancSAT)
                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCancSAT)
                GoTo FimProcessamento
            End Try
        End If

        ' PathRascunhoCentralizador keeps the scratch root (or an empty string in directory mode),
        ' so each inbox can rebuild PathRascunho from it instead of nesting under the previous
        ' inbox's folder.
        PathRascunhoCentralizador = PathRascunho

        For Each CaixaEntradaPermitida As TORROREXFuncoes.UniversoCaixasEntradasPermitidas.CaixaEntradaDadosBasicos In PermissoesUsuario.ListaCaixaEntradaPermitidas

            Dim Servidor As String = Funcoes.RetornaProviderDatabaseCentralizador(CaixaEntradaPermitida.Centralizador, CaixaEntradaPermitida.TipoBase, CaixaEntradaPermitida.ServidorLocalRemoto, "", JalroTo.DownloadUsuarioCancSAT, "", "")

            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento  do Centralizador: " & CaixaEntradaPermitida.Centralizador & " - CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - " & CaixaEntradaPermitida.NomeCaixaEntrada, ArquivoLogOperacaoDownloadCancSAT)

            ' This is true only in scratch mode. For inbox code X the staging folder becomes
            ' root\X\BuddyWinCancSAT, with an ERROS subfolder beside the staged files.
            If PathRascunho.Trim.Length <> 0 Then
                PathRascunho = PathRascunhoCentralizador & "\" & CaixaEntradaPermitida.CaixaEntrada
                Try
                    If System.IO.Directory.Exists(PathRascunho) = False Then System.IO.Directory.CreateDirectory(PathRascunho)
                    PastaRascunho = PathRascunho & "\BuddyWinCancSAT"
                    PastaRascunho.Replace("\\", "\").Replace("\\", "\")
                    If System.IO.Directory.Exists(PastaRascunho) = False Then
                        System.IO.Directory.CreateDirectory(PastaRascunho)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & PastaRascunho, ArquivoLogOperacaoDownloadCancSAT)
                    End If
                    PastaRascunhoErros = PastaRascunho & "\ERROS"
                    If System.IO.Directory.Exists(PastaRascunhoErros) = False Then
                        System.IO.Directory.CreateDirectory(PastaRascunhoErros)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & PastaRascunhoErros, ArquivoLogOperacaoDownloadCancSAT)
                    End If
                Catch erro As Exception
                    Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathRascunho & "  - Erro: " & erro.Message, ArquivoLogOperacaoDownloadCancSAT)
                    Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCancSAT)
                    GoTo FimProcessamento
                End Try
            End If

            Try
                OleDbConexao.ConnectionString = Servidor
                If OleDbConexao.State = ConnectionState.Closed Then OleDbConexao.Open()
                QtdeNotasCancSAT = 0

                PathDest = ""

                'IDENTIFICAO DE DOCUMENTOS FISCAIS PARA EXPORTACAO
                StrSQL = "select distinct CaixaEntrada as [CaixaEntrada], NumeroNFE, convert(NVARCHAR, DataEmissao, 103) as DataEmissao, ChaveAcessoNFE as ChaveAcessoNFE, ValorTotal "
                StrSQL &= " from RFDSAT with (NOLOCK)"
                StrSQL += " where CaixaEntrada = ?"
                StrSQL += " and LEN(isnull(ChaveAcessoNFECanceladora, '')) > 0 "

                ' The time window is chosen in order. If a last-download time is set, rows
                ' recorded from then on are taken. Otherwise, if an implantation time is set, rows
                ' between that time and now are taken. If neither is set, only rows whose
                ' DataHoraGravacao is NULL are taken.
                If JalroTo.DataHoraUltimoDownloadCancSAT.Length > 0 Then
                    StrSQL &= " and DataHoraGravacao >= " & Funcoes.aspas(Format(CDate(JalroTo.DataHoraUltimoDownloadCancSAT), "yyyy/MM/dd HH:mm"))
                Else
                    If JalroTo.DataHoraImplantacaoDownloadCancSAT.Length > 0 Then
                        StrSQL &= " and DataHoraGravacao between " & Funcoes.aspas(Format(CDate(JalroTo.DataHoraImplantacaoDownloadCancSAT), "yyyy/MM/dd HH:mm"))
                        StrSQL &= " and " & Funcoes.aspas(Format(Now, "yyyy/MM/dd HH:mm"))
                    Else
                        StrSQL &= " and DataHoraGravacao IS NULL"
                    End If
                End If

                StrSQL &= " order by CaixaEntrada, ChaveAcessoNFE"
                CmdSQL.CommandText = StrSQL
                ' CmdSQL is reused for every inbox; without the Clear, each pass would add another
                ' parameter to the previous ones.
                CmdSQL.Parameters.Clear()
                CmdSQL.Parameters.AddWithValue("@CaixaEntrada", CaixaEntradaPermitida.CaixaEntrada)

                TabelaLidas = New DataSet
                AdapterLidas = New OleDbDataAdapter
                AdapterLidas.SelectCommand = CmdSQL
                AdapterLidas.Fill(TabelaLidas, "Tabela")

                If TabelaLidas.Tables("Tabela").Rows.Count = 0 Then
                    Funcoes.GravaLogOperacao("", "", "Não Existem Canceladores SATs a Serem Emportados.", ArquivoLogOperacaoDownloadCancSAT)
                Else

                    QtdeNotasCancSAT = TabelaLidas.Tables("Tabela").Rows.Count
                    Funcoes.GravaLogOperacao("", "", QtdeNotasCancSAT & " Cupons a Serem Exportados.", ArquivoLogOperacaoDownloadCancSAT)

                    'NAVEGANDO NO RESULTADO DAS NOTAS ENCONTRADAS
                    For XCont1 As Integer = 0 To TabelaLidas.Tables("Tabela").Rows.Count - 1

                        DataEmissao = Format(CDate(TabelaLidas.Tables("Tabela").Rows(XCont1).Item("DataEmissao").ToString.Trim), "MM-yyyy")
                        ChaveSAT = TabelaLidas.Tables("Tabela").Rows(XCont1).Item("ChaveAcessoNFE").ToString.Trim
                        ' The row is skipped when ConteudoXMLSAT is blank after this call. The
                        ' call receives CmdSQLUPD, which runs on the connection opened for this
                        ' inbox.
                        Funcoes.ARCHIVE_XMLSAT(CmdSQLUPD, ChaveSAT, ConteudoXMLSAT, ConteudoXMLCancSAT, "")

                        ' A missing XML for one key skips only that key; the remaining rows
                        ' of this inbox still run.
                        If ConteudoXMLSAT.Trim.Length = 0 Then
                            Funcoes.GravaLogOperacao("", "", "Erro ao Buscar os Canceladores SAT no Archive da CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Chave Acesso SAT: " & ChaveSAT & " - Erro:  Cancelador SAT Não Localizado", ArquivoLogOperacaoDownloadCancSAT)
                            Continue For
                        End If

                        ' PathDestCancSAT feeds only the log messages of the import step below.
                        ' The files handed to the importer are the ones found in PastaRascunho.
                        PathDestCancSAT = ""

                        If DataEmissao.Length > 0 Then
                            If FlagEntrada = "X" Then
                                If System.IO.Directory.Exists(PathRascunho & "\" & DataEmissao & "\ENTRADA\") = False Then System.IO.Directory.CreateDirectory(PathRascunho & "\" & DataEmissao & "\ENTRADA\")
                                PathDestCancSAT = PathRascunho & "\" & DataEmissao & "\ENTRADA\" & ChaveSAT & "-CTe.XML"
                            Else
                                If System.IO.Directory.Exists(PathRascunho & "\" & DataEmissao & "\SAIDA\") = False Then System.IO.Directory.CreateDirectory(PathRascunho & "\" & DataEmissao & "\SAIDA\")
                                PathDestCancSAT = PathRascunho & "\" & DataEmissao & "\SAIDA\" & ChaveSAT & "-CTe.XML"
                            End If
                        Else
                            If FlagEntrada = "X" Then
                                PathDestCancSAT = PathRascunho & "\ENTRADA\" & ChaveSAT & "-CTe.XML"
                            Else
                                PathDestCancSAT = PathRascunho & "\SAIDA\" & ChaveSAT & "-CTe.XML"
                            End If
                        End If

                        ' PastaRascunho is empty in directory mode, so no staging copy is written
                        ' there. WriteAllText replaces any file already staged under the same key.
                        If PastaRascunho.Trim.Length <> 0 Then
                            System.IO.File.WriteAllText(PastaRascunho & "\" & ChaveSAT & ".XML", ConteudoXMLSAT)
                            Funcoes.GravaLogOperacao("", "", "BuddyWin Copiou o Documento: " & ChaveSAT & ".XML Para a Pasta do BuddyWin", ArquivoLogOperacaoDownloadCancSAT)
                        End If

                        'Chamando BuddyWin
                        If Not (PathRascunho.Trim.Length = 0) And JalroTo.ExecutarBuddyWin = "S" Then

                            Dim ArquivosImportBuddy() As String = Directory.GetFiles(PastaRascunho.Trim, "*.XML", SearchOption.TopDirectoryOnly)

                            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento BuddyWin no Centralizador: " & CaixaEntradaPermitida.Centralizador & " - CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - " & CaixaEntradaPermitida.NomeCaixaEntrada, ArquivoLogOperacaoDownloadCancSAT)

                            ' The importer settings are read from IniFile for every row that
                            ' reaches this point.
                            Dim BuddyWinPath As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Caminho", "Z:\Buddywin\Aplicativos\Importacao.UI.Windows.exe"))
                            Dim BuddyWinServer As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Server", "192.168.16.3"))
                            Dim BuddyWinPorta As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Porta", "5432"))
                            Dim BuddyWinUsuario As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Usuario", "postgres"))
                            Dim BuddyWinSenha As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Senha", ""))
                            Dim BuddyWinBanco As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "BancoDados", "bellano"))
                            Dim BuddyWinAutomatica As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Automatica", "true"))

                            ' Each staged file gets its own process run, one after another.
                            For j4 As Integer = 0 To ArquivosImportBuddy.Length - 1

                                Funcoes.GravaLogOperacao("", "", "BuddyWin Producessando o Documento : " & PathDestCancSAT, ArquivoLogOperacaoDownloadCancSAT)

                                ' The command line carries three double-quoted arguments. The
                                ' first is the import type, the second holds the server, port,
                                ' user, password and database fields, and the third holds the
                                ' automatic flag and the file path. Each field is written as
                                ' |name=value.
                                Dim LinhaCmdBuddyWinSAT As String = ""
                                LinhaCmdBuddyWinSAT &= BuddyWinPath & " "
                                LinhaCmdBuddyWinSAT &= """|tipoimportacao=1"" "
                                LinhaCmdBuddyWinSAT &= """|server=" & BuddyWinServer
                                LinhaCmdBuddyWinSAT &= "|porta=" & BuddyWinPorta
                                LinhaCmdBuddyWinSAT &= "|usuario=" & BuddyWinUsuario
                                LinhaCmdBuddyWinSAT &= "|senha=" & BuddyWinSenha
                                LinhaCmdBuddyWinSAT &= "|bancodados=" & BuddyWinBanco & """ "
                                LinhaCmdBuddyWinSAT &= """|automatica=" & BuddyWinAutomatica
                                LinhaCmdBuddyWinSAT &= "|arquivo=" & ArquivosImportBuddy(j4) & """"

                                Try
                                    ' With Wait set to True, Shell blocks until the launched
                                    ' process exits, so files are imported strictly one at a time.
                                    Shell(LinhaCmdBuddyWinSAT, AppWinStyle.NormalFocus, True)
                                Catch ex As Exception
                                    ' This takes the text after the last backslash, i.e. the bare
                                    ' file name, so the ERROS copy keeps the staged name.
                                    Dim NomeArquivoBuddy As String = ArquivosImportBuddy(j4).Split("\"c)(ArquivosImportBuddy(j4).Split("\"c).Length - 1)
                                    ' File.Copy overwrites a file of that name already in ERROS;
                                    ' the Finally then deletes the source.
                                    System.IO.File.Copy(ArquivosImportBuddy(j4), PastaRascunhoErros & "\" & NomeArquivoBuddy, True)
                                    Funcoes.GravaLogOperacao("", "", "BuddyWin ERRO no Documento: " & PathDestCancSAT, ArquivoLogOperacaoDownloadCancSAT)
                                Finally
                                    ' The Finally removes the staged file whether or not the
                                    ' launch succeeded. This keeps it from being picked up again
                                    ' for the next row of the same inbox.
                                    System.IO.File.Delete(ArquivosImportBuddy(j4))
                                    Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizou o Documento: " & PathDestCancSAT, ArquivoLogOperacaoDownloadCancSAT)
                                End Try

                            Next

                            Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizado: " & PathDestCancSAT, ArquivoLogOperacaoDownloadCancSAT)

                        End If

                    'DOWNLOAD PARA EMAIL
                    Try

                        ' This step runs once per row, inside the row loop, so DataEmissao,
                        ' ChaveSAT and ConteudoXMLSAT hold the values of the current row; each
                        ' row's XML is saved or mailed here.
                        PathDest = If(JalroTo.DownloadPathCancSAT.Trim.Length <> 0, JalroTo.DownloadPathCancSAT, PathRascunhoCentralizador) & "\" & DataEmissao
                        Try
                            If System.IO.Directory.Exists(PathDest) = False Then System.IO.Directory.CreateDirectory(PathDest)
                        Catch erro As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathDest & "  - Erro: " & erro.Message, ArquivoLogOperacaoDownloadCancSAT)
                            Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCancSAT)
                            ' Although this sits inside the per-row Try, the GoTo ends the whole
                            ' run. Remaining rows and inboxes are not processed.
                            GoTo FimProcessamento
                        End Try

                        If FlagEntrada = "X" Then
                            PathDest &= "\ENTRADA"
                        Else
                            PathDest &= "\SAIDA"
                        End If

                        Try
                            If System.IO.Directory.Exists(PathDest) = False Then System.IO.Directory.CreateDirectory(PathDest)
                        Catch erro As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathDest & "  - Erro: " & erro.Message, ArquivoLogOperacaoDownloadCancSAT)
                            Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadCancSAT)
                            GoTo FimProcessamento
                        End Try

                        PathDest &= "\" & CStr(ChaveSAT) & "-CTe.XML"

                        ' File.CreateText overwrites an existing file, so a coupon exported again
                        ' replaces its earlier file. The Try/Finally closes the writer even if
                        ' Write fails.
                        Dim ArquivoGerado As StreamWriter = File.CreateText(PathDest)

                        Try
                            ArquivoGerado.Write(ConteudoXMLSAT)
                            ArquivoGerado.Flush()
                        Finally
                            ArquivoGerado.Close()
                        End Try

                        ' The mail branch is reached only when no output path is configured, i.e.
                        ' in scratch mode, and only when DownloadEmail is filled in. In that case
                        ' the file just written under the scratch root is what gets mailed.
                        If JalroTo.DownloadPathCancSAT.Trim.Length <> 0 Then
                            Funcoes.GravaLogOperacao("", "", "CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Arquivo Salvo: " & PathDest, ArquivoLogOperacaoDownloadCancSAT)
                        ElseIf JalroTo.DownloadEmail.Trim.Length <> 0 Then
                            Try
                                Funcoes.EnviaEmail(JalroTo.DownloadEmailSMTP, JalroTo.DownloadEmailPorta, JalroTo.DownloadEmailUsuario, JalroTo.DownloadEmailSenha, JalroTo.DownloadEmailAutenticacao, PathDest, "rfdmonitor@empresa.example", JalroTo.DownloadEmail, "", "", "XML Baixado da Base do e-Malote da Empresa Exemplo", AssuntoSAT, "", "", False)
                                Funcoes.GravaLogOperacao("", "", "Email Enviado com Sucesso com o Canceladores SAT da CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Arquivo: " & PathDest & " - Email: " & JalroTo.DownloadEmail, ArquivoLogOperacaoDownloadCancSAT)
                            Catch erro As Exception
                                ' A mail failure is logged and the loop moves on; the saved file
                                ' remains on disk until the next run's cleanup.
                                Funcoes.GravaLogOperacao("", "", "Erro ao Enviar o Email com o Canceladores SAT da CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Arquivo: " & PathDest & " - Email: " & JalroTo.DownloadEmail & " - Erro: " & erro.Message, ArquivoLogOperacaoDownloadCancSAT)
                            End Try
                        End If

                    Catch erro As Exception
                        ' This Catch covers only the save-and-mail block, so a failure there costs
                        ' one row. Errors earlier in the row, such as the staging write or a bad
                        ' date, reach the outer Catch instead.
                        Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Canceladores SAT da CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Arquivo: " & PathDest & " - Erro: " & erro.Message, ArquivoLogOperacaoDownloadCancSAT)
                    End Try

                    Next

                End If

FimCentralizador:
                Funcoes.GravaLogOperacao("", "", "FIM do Processamento do Centralizador: " & CaixaEntradaPermitida.Centralizador & " - CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - " & CaixaEntradaPermitida.NomeCaixaEntrada & " - Qtde de Canceladores SATs Extraidos: " & QtdeNotasCancSAT.ToString.Trim, ArquivoLogOperacaoDownloadCancSAT)

            Catch erro As Exception
                ' A failure here abandons only the current inbox; the For Each continues with the
                ' next one after the Finally closes the connection.
                Funcoes.GravaLogOperacao("", "", "Erro ao Processar Centralizador: " & CaixaEntradaPermitida.Centralizador & " - CaixaEntrada: " & CaixaEntradaPermitida.CaixaEntrada & " - Erro: " & erro.Message.Trim, ArquivoLogOperacaoDownloadCancSAT)
            Finally
                If OleDbConexao.State = ConnectionState.Open Then OleDbConexao.Close()
            End Try
        Next

FimProcessamento:
        ' This is reached both after the last inbox and from every GoTo, so each run log ends with
        ' this marker.
        Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoCanceladoresSAT)======================================================================================================", ArquivoLogOperacaoDownloadCancSAT)

    End Sub
End Class
