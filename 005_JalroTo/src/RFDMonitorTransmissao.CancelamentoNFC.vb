' Extracts cancellation events (tpEvento 110111) for one configured user and delivers each one's
' XML to a folder or by email. The user must exist and have status "A". Scratch folders are then
' prepared, and the user's permitted inboxes are walked one at a time. For each inbox, one reused
' OLE DB connection and command select the events not yet stamped. Each event's XML is written to
' a per-inbox importer folder, where an external executable may be run on it through Shell. A copy
' is then saved under a month folder and kept there or emailed. Last, the row is stamped with the
' server time, so later runs skip it. Exits use GoTo labels: TerminoEveCancNFC ends one inbox, and
' FimEveCancNFC ends the whole run.
Imports System.IO
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class RFDMonitorTransmissao

#Region "INICIO PROCESSO DE EXTRAÇÃO EVENTO CANCELAMENTO NFC e DOWNLOAD"

    ''' <summary>
    ''' Reads class-level settings: the destination ("PASTA" or email), the download path, the email
    ''' address, the user and the last-download and go-live times. The two parameters are the log
    ''' file that every step writes to and the extraction time shown in the email text.
    ''' </summary>
    Private Sub ProcessarExtracaoEventoCancelamentoNFC(ByVal ArquivoLogOperacaoDownloadEveCancNFC As String, ByVal DataHoraExtracaoEveCancNFC As String)

        ''***********************************************************************************************************************************************************************************
        ''********** INICIO DO PROCESSO DE EXTRAÇÃO DE EVENTO CANCELAMENTO NFC POR CENTRALIZADOR(S)/CAIXA(S) DE ENTRADA(S) ***********************************************************
        ''***********************************************************************************************************************************************************************************

        Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Sub -> ProcessarExtracaoEventoCancancelamentoNFC)======================================================================================================", ArquivoLogOperacaoDownloadEveCancNFC)

        ' The log shows the folder path when the destination is "PASTA". Any other value is
        ' treated as an email destination, so the address is logged instead.
        Funcoes.GravaLogOperacao("", "", "Executando para o Destino: " & IIf(DownloadDestinoEveCancNFC = "PASTA", DownloadPathEveCancNFC, DownloadEmailEveCancNFC), ArquivoLogOperacaoDownloadEveCancNFC)

        ' The extraction time is only logged and used in the email body. The query below filters
        ' rows by its own date settings, not by this value.
        Funcoes.GravaLogOperacao("", "", "Fixando a Data de Processamento da Extração Evento Cancelamento NFC em: " & DataHoraExtracaoEveCancNFC, ArquivoLogOperacaoDownloadEveCancNFC)

        Funcoes.GravaLogOperacao("", "", "Selecionando Caixas de Entrada do Usuario: " & DownloadUsuarioEveCancNFC, ArquivoLogOperacaoDownloadEveCancNFC)

        ''***********************************************************************************************************************************************************************************
        ''*** CRITICA USUARIO A SER DOWNLOADADO OS XML / CONTINUA OU NÃO CONTINUA ***********************************************************************************************************
        ''***********************************************************************************************************************************************************************************

        'VERIFICA DADOS DO USUARIO LOGADO
        Dim Provider As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorCelera, "Robo Download Evento Cancelamento NFC", LogadoAmbienteHomologacao)

        Dim Seguranca As New TORROREXFuncoes.Seguranca("")

        ' A False result from the permission lookup is logged as a missing user, and the whole run
        ' ends at FimEveCancNFC without touching any folder or inbox.
        If Seguranca.TrazerPermissoesDefault(Provider, DownloadUsuarioEveCancNFC, Nothing) = False Then
            Funcoes.GravaLogOperacao("", "", "Usuario Não Mais Existente: " & DownloadUsuarioEveCancNFC, ArquivoLogOperacaoDownloadEveCancNFC)
            GoTo FimEveCancNFC
        End If

        ' Only status "A" lets the run go on. Any other status ends it the same way as a missing
        ' user.
        If Seguranca.Status <> "A" Then
            Funcoes.GravaLogOperacao("", "", "Status do Usuario Não Está Ativo: " & DownloadUsuarioEveCancNFC, ArquivoLogOperacaoDownloadEveCancNFC)
            GoTo FimEveCancNFC
        End If

        ''***********************************************************************************************************************************************************************************
        ''*** BUSCA complemento objetos RECEBEDORES a serem processados*****************************************************************************************************************************
        ''***********************************************************************************************************************************************************************************

        'var "centralizador" no Nivel "1" (Matriz)
        'var "CaixaEntrada" conteudo de caixas de entradas que estão contidas dentro do centralizador

        Dim UniversoCaixas As New TORROREXFuncoes.UniversoCaixasEntradasPermitidas(Provider, "GFE", DownloadUsuarioEveCancNFC, Seguranca.PerfilUsuario)

        ' ListaCaixaEntradaPermitidas drives the main loop below. Each entry gives the inbox code,
        ' its centralizer, base type and server, which are used to build that inbox's connection
        ' string.
        Funcoes.GravaLogOperacao("", "", "Qtde de Caixas Permitias ao Usuario a serem Processadas: " & UniversoCaixas.ListaCaixaEntradaPermitidas.Count, ArquivoLogOperacaoDownloadEveCancNFC)

        ''***********************************************************************************************************************************************************************************
        ''*** BUSCA STRINGCONNECTIONS DE TRABALHO ESTÁTICO ********************************************************************************************************************************************
        ''***********************************************************************************************************************************************************************************

        Dim ConexaoArchive As New OleDbConnection
        ' One connection and one command serve every inbox, for both the SELECT and the stamping
        ' UPDATE. The command text and parameters are replaced before each use.
        Dim ComandoArchive As New OleDbCommand()
        Dim UpdateComandoArchive As String = ""

        Dim ComandoArchiveUpdate As New OleDbCommand()

        ComandoArchive.Connection = ConexaoArchive
        ' A CommandTimeout of 0 lets a long select or update on a large archive wait without a
        ' time limit instead of failing.
        ComandoArchive.CommandTimeout = 0

        ComandoArchiveUpdate.Connection = ConexaoArchive
        ComandoArchiveUpdate.CommandTimeout = 0

        Dim Sql_Archive As String = ""

        ''***********************************************************************************************************************************************************************************
        ''*** PROCESSAR A BASE DO USUÁRIO PARA OBTER VARIAVEIS GLOBAL DE TRABALHO **********************************************************************************************************
        ''***********************************************************************************************************************************************************************************

        Dim caminho_arquivo As String = ""
        Dim caminho_arquivoCSV As String = ""
        Dim caminho_Arquivo_Rascunho As String = ""
        Dim arquivo_ok As Boolean = False
        Dim strHistorico As String = ""

        Dim ChaveAcessoNF As String = ""
        Dim ChaveAcessoNFEProtocoloStatus As String = ""
        Dim ChaveAcessoNFEProtocoloStatusNumber As String = ""

        Dim DefLocalRet As String = ""
        Dim DefTipoConteudo As String = ""
        Dim DefTipoNota As String = ""
        Dim AnoName As String = ""
        Dim MesName As String = ""

        ' CDate must be able to parse DataHoraExtracaoEveCancNFC. This line is outside any Try, so
        ' a value that is not a date raises out of the method before the folders are prepared.
        Dim Mensagem As String = "Segue Anexo referente ao Processamento Ocorrido em:  ATE " & Format(CDate(DataHoraExtracaoEveCancNFC), "dd/MM/yyyy HH:mm")

        Dim ItemConfir As String = ""
        Dim MdDCTe As String = ""
        Dim XML As String = ""
        Dim ChaveAcesso As String = ""
        Dim Protocolo As String = ""
        Dim ProtocoloAutorizacao As String = ""
        Dim Status As String = ""
        Dim XMotivo As String = ""

        Dim DataHoraUltimaTransmissao As String = ""
        Dim ArquivoSalvo As Boolean = False
        Dim ErroMsg As String = ""
        Dim Item As Int32 = 0

        Dim JobCaixaEntrada As String = ""
        Dim DownPath As String = ""
        Dim DownPathERRO As String = ""

        Dim DowPathBuddyWin As String = ""

        Dim DowPathBuddyWinEveCanc As String = ""
        Dim DowPathBuddyWinInputEveCanc As String = ""
        Dim DowPathBuddyWinOutputEveCanc As String = ""
        Dim DowPathBuddyWinErroEveCanc As String = ""

        Dim TpNFe As String = ""

        Dim ChaveFileBuddyWin As String = ""
        Dim DirRascunho As String

        Try

            ' An empty download path falls back to a fixed local root, so the scratch tree always
            ' has a base to hang from.
            If DownloadPathEveCancNFC.Length > 0 Then
                DownPath = DownloadPathEveCancNFC
            Else
                DownPath = "C:\BuddyWin"
            End If

            ''***********************************************************************************************************************************************************************************
            ''*** VERIFICAR E CRIAR DIRETÓRIOS/PASTAS DE TRABALHO de EVENTOS CANCELAMENTO NFC ************************************************************************************************
            ''***********************************************************************************************************************************************************************************

            'Cria a Pasta de Rascunho

            If Not Directory.Exists(DownPath) Then
                Directory.CreateDirectory(DownPath)
            End If

            ' The scratch root is a RascunhoEveCancNFC folder under the base. The inbox folders,
            ' the importer folders and, for the email destination, the month folders all sit under
            ' it.
            DownPath = DownPath & "\RascunhoEveCancNFC"
            If Not Directory.Exists(DownPath) Then
                Directory.CreateDirectory(DownPath)
            End If

            'Limpa a Pasta Rascunho de CTe

            ' The copies kept in the ERROS folders stay.
            Dim Arquivos() As String = Directory.GetFiles(DownPath, "*.xml", SearchOption.AllDirectories)
            ' GetFiles searches all subfolders, so leftovers from earlier runs in every inbox and
            ' month folder are removed before new files are written. The ERROS test ignores case.
            For Each sFile As String In Arquivos
                If sFile.IndexOf("\ERROS\", StringComparison.OrdinalIgnoreCase) < 0 Then
                    File.Delete(sFile.Trim)
                End If
            Next
            ' Root-level importer and ERROS folders are created once here. Inside the loop, each
            ' inbox gets its own pair under its inbox folder.
            DowPathBuddyWinEveCanc = DownPath & "\BuddyWinEveCancNFE"
            DowPathBuddyWinEveCanc.Replace("\\", "\").Replace("\\", "\")

            If Not Directory.Exists(DowPathBuddyWinEveCanc) Then
                Directory.CreateDirectory(DowPathBuddyWinEveCanc)
                Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & DowPathBuddyWinEveCanc, ArquivoLogOperacaoDownloadEveCancNFC)
            End If

            DowPathBuddyWinErroEveCanc = DowPathBuddyWinEveCanc & "\ERROS"
            If Not Directory.Exists(DowPathBuddyWinErroEveCanc) Then
                Directory.CreateDirectory(DowPathBuddyWinErroEveCanc)
                Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & DowPathBuddyWinErroEveCanc, ArquivoLogOperacaoDownloadEveCancNFC)
            End If


        Catch ex As Exception
            ' A failure to create or clean the scratch tree stops the whole run, since every later
            ' write depends on these folders.
            Funcoes.GravaLogOperacao("", "", "Erro ao Criar ou Limpar o Diretorio de Rascunho: " & DownPath & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFC)
            Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFC)
            GoTo FimEveCancNFC
        End Try

        ' DirRascunho keeps the scratch root fixed. DownPath is rebuilt from it for each inbox, so
        ' inbox folders sit side by side, as root\<inbox>, rather than nesting inside one another.
        DirRascunho = DownPath

        ' Each permitted inbox is processed in turn with its own connection string. A failure
        ' inside one inbox's outer Try is logged, and the loop moves on to the next inbox.
        For Each LinhaCaixa As TORROREXFuncoes.UniversoCaixasEntradasPermitidas.CaixaEntradaDadosBasicos In UniversoCaixas.ListaCaixaEntradaPermitidas

            ''***********************************************************************************************************************************************************************************
            ''*** BUSCAR stringconnections de trabalho FINAL *******************************************************************************************************************************************
            ''***********************************************************************************************************************************************************************************
            Dim cnx As String = Funcoes.RetornaProviderDatabaseCentralizador(LinhaCaixa.Centralizador, LinhaCaixa.TipoBase, LinhaCaixa.ServidorLocalRemoto, "", DownloadUsuarioEveCancNFC, "", "")

            ''***********************************************************************************************************************************************************************************
            ''*** FORMAÇÃO DO ARCHIVE ******************************************************************************************************************************************************************
            ''***********************************************************************************************************************************************************************************

            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento  do Centralizador: " & LinhaCaixa.Centralizador & " - CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - " & LinhaCaixa.NomeCaixaEntrada, ArquivoLogOperacaoDownloadEveCancNFC)

            'verifica diretorios estaticos

            If DownPath.Trim.Length <> 0 Then

                ' The path is rebuilt from the fixed root on every pass. Without that, the second
                ' inbox would land inside the first inbox's folder.
                DownPath = DirRascunho & "\" & LinhaCaixa.CaixaEntrada
                Try
                    If Not Directory.Exists(DownPath) Then
                        Directory.CreateDirectory(DownPath)
                    End If

                    ' Each inbox's event files are written to this folder before the importer
                    ' runs. Its ERROS subfolder keeps copies of the files whose importer call
                    ' failed.
                    DowPathBuddyWinEveCanc = DownPath & "\BuddyWinEveCancNFC"
                    DowPathBuddyWinEveCanc.Replace("\\", "\").Replace("\\", "\")

                    If Not Directory.Exists(DowPathBuddyWinEveCanc) Then
                        Directory.CreateDirectory(DowPathBuddyWinEveCanc)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & DowPathBuddyWinEveCanc, ArquivoLogOperacaoDownloadEveCancNFC)
                    End If

                    DowPathBuddyWinErroEveCanc = DowPathBuddyWinEveCanc & "\ERROS"
                    If Not Directory.Exists(DowPathBuddyWinErroEveCanc) Then
                        Directory.CreateDirectory(DowPathBuddyWinErroEveCanc)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & DowPathBuddyWinErroEveCanc, ArquivoLogOperacaoDownloadEveCancNFC)
                    End If

                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & DownPath & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFC)
                    Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFC)
                    ' This jump lies outside the Try that closes the connection, but the
                    ' connection has not been opened for this inbox at this point.
                    GoTo FimEveCancNFC
                End Try

            End If

            Try

                ' The connection string can only be changed while the connection is closed. The
                ' Finally at the end of each pass closes it, so every inbox starts from a closed
                ' connection.
                ConexaoArchive.ConnectionString = cnx
                If ConexaoArchive.State = ConnectionState.Closed Then
                    ConexaoArchive.Open()
                End If

                ' Item is reset so the end-of-inbox log never shows the previous inbox's count.
                Item = 0
                JobCaixaEntrada = ""

                ''******************************************************************************************************************************************************************************************
                ''*** BUSCAR TODOS OS DOCUMENTOS NFE DO PERIODO ********************************************************************************************************************************************
                ''******************************************************************************************************************************************************************************************
                ComandoArchive.Parameters.Clear()
                Sql_Archive = "select distinct * "
                Sql_Archive &= " FROM RFDNFCEVE WITH (NOLOCK)"
                Sql_Archive &= " WHERE CaixaEntrada = ?"
                ' OLE DB binds "?" markers by position, not by name. Each AddWithValue must follow
                ' the order in which its "?" appears in the SQL text, and the names only serve as
                ' labels. A Nothing inbox code is sent as an empty string.
                ComandoArchive.Parameters.AddWithValue("CaixaEntrada", If(LinhaCaixa.CaixaEntrada, ""))
                ' Rows with no event XML are excluded here, and only cancellation events (tpEvento
                ' 110111) are selected.
                Sql_Archive &= " and LEN(isnull(EventoXML, '')) > 0 "
                Sql_Archive &= " and tpEvento = '110111' "
                ' There are three selection modes. With a last-download time, the query takes
                ' unstamped events dated at or after it. Without one but with a go-live time, it
                ' takes unstamped events dated between that time and now. Otherwise it
                ' takes all unstamped events. Dates are sent as "yyyy/MM/dd HH:mm" strings.
                If DataHoraUltimoDownloadEveCancNFC.Length <> 0 Then
                    Sql_Archive &= " and DataHoraExtracaoXML IS NULL "
                    Sql_Archive &= " and DataEvento >= ?"
                    ' With a last-download time set, the go-live time is ignored.
                    ComandoArchive.Parameters.AddWithValue("DataEvento", Format(CDate(DataHoraUltimoDownloadEveCancNFC), "yyyy/MM/dd HH:mm"))
                Else
                    If DataHoraImplantacaoDownloadEveCancNFC.Length <> 0 Then
                        Sql_Archive &= " and DataHoraExtracaoXML IS NULL "
                        Sql_Archive &= " and DataEvento between ?"
                        ComandoArchive.Parameters.AddWithValue("DataInicio", Format(CDate(DataHoraImplantacaoDownloadEveCancNFC), "yyyy/MM/dd HH:mm"))
                        Sql_Archive &= " and ?"
                        ' The upper bound is the local machine's clock at query time. The stamp
                        ' written after extraction uses the database server's clock.
                        ComandoArchive.Parameters.AddWithValue("DataFim", Format(Now, "yyyy/MM/dd HH:mm"))
                    Else
                        Sql_Archive &= " and DataHoraExtracaoXML IS NULL "
                    End If
                End If

                ' Rows come back grouped by access key, so several events for one key arrive one
                ' after another.
                Sql_Archive &= " order by CaixaEntrada, ChaveAcessoNFC"

                ComandoArchive.CommandText = Sql_Archive
                Dim Tabela As New DataSet()
                Dim Adaptadorex As New OleDbDataAdapter()
                Adaptadorex.SelectCommand = ComandoArchive
                ' The whole result is loaded into memory before any file is written. This lets the
                ' same command be reused later for the UPDATE while the rows are still being
                ' walked.
                Adaptadorex.Fill(Tabela, "Tabela")

                If Tabela.Tables("Tabela").Rows.Count = 0 Then
                    Funcoes.GravaLogOperacao("", "", "Não Existem Eventos de Cancelamento NFC a Serem Emportados.", ArquivoLogOperacaoDownloadEveCancNFC)
                    ' An inbox with no pending events skips straight to its end log, where the
                    ' count reads 0.
                    GoTo TerminoEveCancNFC
                Else

                    ' Item is the number of rows selected, not the number written. The
                    ' end-of-inbox log reports this count even if some rows later fail.
                    Item = Tabela.Tables("Tabela").Rows.Count
                    Funcoes.GravaLogOperacao("", "", Item & " Eventos a Serem Exportados.", ArquivoLogOperacaoDownloadEveCancNFC)

                    ''*************************************************************************************************************************************
                    ''*** PROCESSAR Montar NFE referente aos documentos selecionados na filiais ***********************************************************
                    ''*************************************************************************************************************************************

                    For iItem As Integer = 0 To Tabela.Tables("Tabela").Rows.Count - 1

                        ' MesName is the event's month as "MM-yyyy", so an event dated in month 3
                        ' goes to a folder named "03-" followed by the year. CDate raises on a
                        ' date it cannot parse, and the outer Catch then ends this inbox.
                        MesName = Format(CDate(Tabela.Tables("Tabela").Rows(iItem)("DataEvento").ToString.Trim), "MM-yyyy")

                        ChaveAcessoNF = Tabela.Tables("Tabela").Rows(iItem)("ChaveAcessoNFC").ToString.Trim
                        XML = Tabela.Tables("Tabela").Rows(iItem)("EventoXML").ToString.Trim
                        arquivo_ok = False

                        Dim VersaoEvento As String = "1.10"

                        If XML.IndexOf("versao") >= 0 Then
                            VersaoEvento = Mid(XML, XML.IndexOf("versao") + 9, 4)
                        End If

                        ''*************************************************************************************************************************
                        ''*** GRAVA a NFE/Xml  para o processador do buddywin *****************************************************************
                        ''*************************************************************************************************************************

                        If XML.Trim.Length = 0 Then
                            Funcoes.GravaLogOperacao("", "", "Erro ao Buscar os Evento Cancelamento NFC no Archive da CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - Chave Acesso : " & ChaveAcessoNF & " - Erro: XML do Evento Cancelamento NFE Não Localizado", ArquivoLogOperacaoDownloadEveCancNFC)
                            GoTo TerminoEveCancNFC
                        End If

                        DefLocalRet = "2"
                        DefTipoNota = "1"
                        DefTipoConteudo = ""

                        ' The path built in this block is used only to label the importer's log
                        ' entries further down. Files are written under JobCaixaEntrada.
                        If MesName.Length > 0 Then
                            ''Então Dir é o mes a Ser Salvo
                            If TpNFe = "X" Then
                                'Nota de Entrada ON
                                '*** CRITICA/CRIAR PASTAS MES + MODALIDADE DO DOCUMENTO **************************************************************************************************
                                If Not Directory.Exists(DownPath & "\" & MesName & "\ENTRADA\") Then
                                    Directory.CreateDirectory(DownPath & "\" & MesName & "\ENTRADA\")
                                End If
                                DefTipoConteudo = DownPath & "\" & MesName & "\ENTRADA\" & ChaveAcessoNF & "-CTe.XML"
                            Else
                                '*** CRITICA/CRIAR PASTAS MES + MODALIDADE DO DOCUMENTO **************************************************************************************************
                                If Not Directory.Exists(DownPath & "\" & MesName & "\SAIDA\") Then
                                    Directory.CreateDirectory(DownPath & "\" & MesName & "\SAIDA\")
                                End If
                                DefTipoConteudo = DownPath & "\" & MesName & "\SAIDA\" & ChaveAcessoNF & "-CTe.XML"
                            End If

                        Else

                            'Dir é o AnoMes
                            If TpNFe = "X" Then
                                DefTipoConteudo = DownPath & "\ENTRADA\" & ChaveAcessoNF & "-CTe.XML"
                            Else
                                DefTipoConteudo = DownPath & "\SAIDA\" & ChaveAcessoNF & "-CTe.XML"
                            End If

                        End If

                        ' The file name is the access key plus ".XML". An earlier file with the
                        ' same key in this folder is overwritten.
                        File.WriteAllText(DowPathBuddyWinEveCanc & "\" & ChaveAcessoNF & ".XML", XML)
                        Funcoes.GravaLogOperacao("", "", "BuddyWin Copiou o Documento: " & ChaveAcessoNF & ".XML" & " Para a Pasta do BuddyWin", ArquivoLogOperacaoDownloadEveCancNFC)

                        ''*************************************************************************************************************************
                        ''*** DISPARA O PROCESSADOR DO BUDDYWIN **********************************************************************************
                        ''*************************************************************************************************************************

                        If DownPath.Trim.Length <> 0 And ExecutarBuddyWin = "S" Then

                            ' The folder is listed after the write, so the list holds every .XML
                            ' file present in it, not only the one just written.
                            Dim files As String() = Directory.GetFiles(DowPathBuddyWinEveCanc.Trim, "*.XML", SearchOption.TopDirectoryOnly)

                            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento BuddyWin no Centralizador: " & LinhaCaixa.Centralizador & " - CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - " & LinhaCaixa.NomeCaixaEntrada, ArquivoLogOperacaoDownloadEveCancNFC)
                            ' Each importer setting is read from the ini file with a built-in
                            ' fallback. The settings are read again for every row.
                            Dim BuddyWinCaminho As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Caminho", "Z:\Buddywin\Aplicativos\Importacao.UI.Windows.exe"))
                            Dim BuddyWinServer As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Server", "192.168.16.3"))
                            Dim BuddyWinPorta As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Porta", "5432"))
                            Dim BuddyWinUsuario As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Usuario", "postgres"))
                            Dim BuddyWinSenha As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Senha", ""))
                            Dim BuddyWinBancoDados As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "BancoDados", "empresa"))
                            Dim BuddyWinAutomatica As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Automatica", "true"))

                            For FilesItem As Integer = 0 To files.Length - 1

                                Funcoes.GravaLogOperacao("", "", "BuddyWin Producessando o Documento : " & DefTipoConteudo, ArquivoLogOperacaoDownloadEveCancNFC)

                                Dim BuddyWinModo As String = ""
                                ' The command line is the executable path followed by three quoted
                                ' arguments of pipe-separated key=value pairs. The first sets the
                                ' import type to 1, the second holds the server, port, user,
                                ' password and database, and the third holds the automatic flag
                                ' and the file path.
                                BuddyWinModo &= BuddyWinCaminho & " "
                                BuddyWinModo &= """" & "|tipoimportacao=1"" "
                                BuddyWinModo &= """" & "|server=" & BuddyWinServer
                                BuddyWinModo &= "|porta=" & BuddyWinPorta
                                BuddyWinModo &= "|usuario=" & BuddyWinUsuario
                                BuddyWinModo &= "|senha=" & BuddyWinSenha
                                BuddyWinModo &= "|bancodados=" & BuddyWinBancoDados & """ "
                                BuddyWinModo &= """" & "|automatica=" & BuddyWinAutomatica
                                BuddyWinModo &= "|arquivo=" & files(FilesItem) & """"
                                Try
                                    ' Shell with Wait set to True blocks until the importer
                                    ' process exits. Only an exception, such as a failure to start
                                    ' the process, takes the Catch path. The process's own result
                                    ' is not read here.
                                    Shell(BuddyWinModo, vbNormalFocus, True)
                                Catch ex As Exception
                                    ' The file name is the last segment of the path after
                                    ' splitting on backslashes. The copy in ERROS keeps that same
                                    ' name.
                                    ChaveFileBuddyWin = files(FilesItem).Split("\")(files(FilesItem).Split("\").Length - 1)
                                    ' File.Copy overwrites a file of the same name already in
                                    ' ERROS; Finally then deletes the source file.
                                    File.Copy(files(FilesItem), DowPathBuddyWinErroEveCanc & "\" & ChaveFileBuddyWin, True)
                                    Funcoes.GravaLogOperacao("", "", "BuddyWin ERRO no Documento: " & DefTipoConteudo, ArquivoLogOperacaoDownloadEveCancNFC)
                                Finally
                                    ' The source file is deleted whether the call succeeded or
                                    ' failed, so the next row's listing does not run the importer
                                    ' on it again.
                                    File.Delete(files(FilesItem))
                                    Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizou o Documento: " & DefTipoConteudo, ArquivoLogOperacaoDownloadEveCancNFC)
                                End Try
                            Next

                            Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizado: " & DefTipoConteudo, ArquivoLogOperacaoDownloadEveCancNFC)

                        End If

                        Try

                            ''********************************************************************************************************
                            ''*** EXTRAIR/CRIAR XML EVENTO CANCELAMENTO NFC
                            ''********************************************************************************************************

                            ' With the folder destination the event is kept in the download folder itself, outside
                            ' the scratch root whose xml files the next run's start-up cleanup deletes.
                            JobCaixaEntrada = IIf(DownloadDestinoEveCancNFC = "PASTA", DirRascunho.Substring(0, DirRascunho.LastIndexOf("\")), DirRascunho) & "\" & MesName
                            ' The month folder is created before the ENTRADA or SAIDA subfolder is
                            ' appended. A failure to create either one ends the whole run, and the
                            ' outer Finally still closes the connection.
                            Try

                                If Not Directory.Exists(JobCaixaEntrada) Then
                                    Directory.CreateDirectory(JobCaixaEntrada)
                                End If

                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & JobCaixaEntrada & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFC)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFC)
                                GoTo FimEveCancNFC
                            End Try

                            'Diretório de Trabalho

                            If TpNFe = "X" Then
                                JobCaixaEntrada = JobCaixaEntrada & "\ENTRADA"
                            Else
                                JobCaixaEntrada = JobCaixaEntrada & "\SAIDA"
                            End If

                            'Cria o Diretorio de Trabalho MES

                            Try
                                If Not Directory.Exists(JobCaixaEntrada) Then
                                    Directory.CreateDirectory(JobCaixaEntrada)
                                End If

                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & JobCaixaEntrada & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFC)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFC)
                                GoTo FimEveCancNFC
                            End Try

                            ' The saved copy is named after the access key plus "-CTe.XML". Events
                            ' that share a key write to the same file, and the last one wins.
                            JobCaixaEntrada = JobCaixaEntrada & "\" & ChaveAcessoNF & "-CTe.XML"

                            ' CreateText replaces any existing file. Close runs in the Finally
                            ' even if the write throws, so the file handle is released before the
                            ' outer Catch logs the error.
                            Dim arquivo As System.IO.StreamWriter = File.CreateText(JobCaixaEntrada)
                            Try
                                arquivo.Write(XML)
                                arquivo.Flush()
                            Finally
                                arquivo.Close()
                            End Try

                            'Grava HISTORICO DA EXTRAÇÃO POR CENTRALIZadOR/CAIXA ENTRADA
                            If DownloadDestinoEveCancNFC = "PASTA" Then
                                Funcoes.GravaLogOperacao("", "", "CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - Arquivo Salvo: " & JobCaixaEntrada, ArquivoLogOperacaoDownloadEveCancNFC)
                                ArquivoSalvo = True
                            Else
                                If DownloadEmailEveCancNFC.Trim.Length <> 0 Then

                                    Try
                                        ' The saved file path is passed as the attachment. The
                                        ' message body is the text built at the start from the
                                        ' extraction time.
                                        Funcoes.EnviaEmail(DownloadEmailSMTP, DownloadEmailPorta, DownloadEmailUsuario, DownloadEmailSenha, DownloadEmailAutenticacao, JobCaixaEntrada, "rfdmonitor@fornecedor.example", DownloadEmailEveCancNFC, "", "", "XML Baixado da Base do e-Malote da Fornecedora", Mensagem, "", "", False)

                                        Funcoes.GravaLogOperacao("", "", "Email Enviado com Sucesso com o Evento Cancelamento NFC da CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - Arquivo: " & JobCaixaEntrada & " - Email: " & DownloadEmailEveCancNFC, ArquivoLogOperacaoDownloadEveCancNFC)

                                        ArquivoSalvo = True

                                    Catch ex As Exception
                                        Funcoes.GravaLogOperacao("", "", "Erro ao Enviar o Email com o Evento Cancelamento NFC da CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - Arquivo: " & JobCaixaEntrada & " - Email: " & DownloadEmailEveCancNFC & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFC)
                                        ' A failed send skips the stamp, so the row is selected
                                        ' again on the next run. The jump also ends every
                                        ' remaining row of this inbox.
                                        GoTo TerminoEveCancNFC

                                    End Try

                                End If
                            End If

                            ' The stamp is the database server's GETDATE(), not the local clock.
                            ' Once stamped, a row is excluded by the "IS NULL" filters above. The
                            ' UPDATE is keyed by inbox, access key and event type, so the 110111
                            ' rows sharing that pair are stamped together.
                            Try
                                ' The same command that ran the SELECT is reused. Its parameters
                                ' are cleared so that the two new ones match the two "?" markers,
                                ' in order.
                                ComandoArchive.Parameters.Clear()
                                UpdateComandoArchive = "UPDATE RFDNFCEVE SET DataHoraExtracaoXML = GETDATE()"
                                UpdateComandoArchive &= " WHERE CaixaEntrada = ?"
                                ComandoArchive.Parameters.AddWithValue("CaixaEntrada", If(LinhaCaixa.CaixaEntrada, ""))
                                UpdateComandoArchive &= " AND ChaveAcessoNFC = ?"
                                ComandoArchive.Parameters.AddWithValue("ChaveAcessoNFC", ChaveAcessoNF)
                                UpdateComandoArchive &= " AND tpEvento = '110111'"

                                ComandoArchive.CommandText = UpdateComandoArchive
                                ComandoArchive.ExecuteNonQuery()

                                Funcoes.GravaLogOperacao("", "", "Chave Acesso" & ChaveAcessoNF & "Atualizada Com Sucesso.", ArquivoLogOperacaoDownloadEveCancNFC)
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Documento como Extraido: " & JobCaixaEntrada & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFC)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFC)
                                ' Failing to stamp ends the whole run, because unstamped rows
                                ' would be delivered again on the next run. Leaving through GoTo
                                ' still runs the outer Finally, which closes the connection.
                                GoTo FimEveCancNFC
                            End Try

                        Catch ex As Exception
                            ' Any other failure for this row, such as the file write, is logged,
                            ' and the loop goes on to the next row. The row stays unstamped and is
                            ' retried on the next run.
                            Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Evento Cancelamento NFC da CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - Arquivo: " & JobCaixaEntrada & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFC)
                        End Try

                    Next

                End If

' Reached after the last row, when an inbox has no pending events, on blank XML, or after a failed
' email send. In every case this inbox's work ends here.
TerminoEveCancNFC:

                Funcoes.GravaLogOperacao("", "", "FIM do Processamento do Centralizador: " & LinhaCaixa.Centralizador & " - CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - " & LinhaCaixa.NomeCaixaEntrada & _
                                         " - Qtde de NFCs Extraidos: " & Item.ToString.Trim, ArquivoLogOperacaoDownloadEveCancNFC)

            Catch ex As Exception
                ' Failures in connecting, querying or reading a row's date end only this inbox.
                ' The loop then continues with the next permitted inbox.
                Funcoes.GravaLogOperacao("", "", "Erro ao Processar Centralizador: " & LinhaCaixa.Centralizador & " - CaixaEntrada: " & LinhaCaixa.CaixaEntrada & " - Erro: " & ex.Message.Trim, ArquivoLogOperacaoDownloadEveCancNFC)

            Finally
                If ConexaoArchive.State = ConnectionState.Open Then
                    ' The connection is closed on every path out of an inbox, including the GoTo
                    ' jumps, so the next inbox can set a new connection string.
                    ConexaoArchive.Close()
                End If
            End Try

        Next

' Target of the exits that stop the whole run: a missing or inactive user, a folder failure or a
' failed stamp. Processing also comes here after the last inbox.
FimEveCancNFC:

        ''***********************************************************************************************************************************************************************************
        ''********** FIM DO PROCESSO DE EXTRAÇÃO DE EVENTO CANCELAMENTO NFC POR CENTRALIZADOR(S)/CAIXA(S) DE ENTRADA(S) ***********************************************************
        ''***********************************************************************************************************************************************************************************

        Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Sub -> ProcessarExtracaoEventoCancancelamentoNFC)======================================================================================================", ArquivoLogOperacaoDownloadEveCancNFC)

    End Sub

#End Region


End Class
