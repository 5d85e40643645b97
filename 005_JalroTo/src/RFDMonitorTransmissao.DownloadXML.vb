' Extracts stored NF-e XMLs for every inbox a processing user may access and delivers each one to
' a folder or by email, optionally passing it to an external importer first.
' ProcessarDownloadExtracaoXML checks the user and prepares the target folders. For each permitted
' inbox it points one shared OleDb connection at that inbox's centralizer and queries the notes
' the download settings select. It then fetches each note's XML from the archive and writes it
' under a month-year ENTRADA or SAIDA folder. When the importer is enabled, an XML rebuilt by
' NFE.MontarXMLCompleto is dropped into the importer's folder and run through Shell before that
' copy is written. Each delivered note gets DataHoraExtracaoXML stamped in RFDNFE and is counted,
' and all progress and errors go to the log file passed in.
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.Xml
Imports System.Windows.Forms
Imports TORROREXFuncoes

Partial Public Class RFDMonitorTransmissao

#Region "DOWNLOAD XML"

    ''' <summary>
    ''' Runs one extraction pass for DownloadUsuario. DataHoraExtracaoXML must parse with CDate,
    ''' because it is used both in the email body and as the value stamped on every note delivered
    ''' in this pass. Fatal setup or folder errors jump to FimProcessamento and end the whole pass.
    ''' Errors on a single note are logged, and the loop moves on to the next note.
    ''' </summary>
    Private Sub ProcessarDownloadExtracaoXML(ByVal ArquivoLogOperacaoDownloadXML As String, _
                                             ByVal DataHoraExtracaoXML As String)

        ' Iniciando Processamento
        ''''''''''''''''''''''''''''
        Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoXML)======================================================================================================", ArquivoLogOperacaoDownloadXML)
        ' The destination logged here is the folder when DownloadDestino is "PASTA" and the email
        ' address otherwise. The actual branching below depends on whether DownloadPath and
        ' DownloadEmail are empty.
        Funcoes.GravaLogOperacao("", "", "Executando para o Destino: " & IIf(DownloadDestino = "PASTA", DownloadPath, DownloadEmail), ArquivoLogOperacaoDownloadXML)

        ' Passando Data de Extração do XML
        Funcoes.GravaLogOperacao("", "", "Fixando a Data de Processamento da Extração dos XMLs em: " & (Date.Now).ToString("dd/MM/yyyy HH:mm:ss"), ArquivoLogOperacaoDownloadXML)

        ' Pesquisando Caixas de Entrada do Usuario de Processamento
        Funcoes.GravaLogOperacao("", "", "Selecionando Caixas de Entrada do Usuario: " & DownloadUsuario, ArquivoLogOperacaoDownloadXML)
        ' Montando String de Conexao
        Dim stringLogonAtual As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorCelera, "Robo DownloadXML", LogadoAmbienteHomologacao)
        ' The user's permissions are loaded first, because the inbox list below needs the user's
        ' profile.
        Dim SegurancaUsuarios As New Seguranca("")
        ' A user who no longer exists, or whose Status is anything other than "A", stops the pass
        ' before any folder or database work is done.
        If SegurancaUsuarios.TrazerPermissoesDefault(stringLogonAtual, DownloadUsuario, Nothing) = False Then
            Funcoes.GravaLogOperacao("", "", "Usuario Não Mais Existente: " & DownloadUsuario, ArquivoLogOperacaoDownloadXML)
            GoTo FimProcessamento
        ElseIf SegurancaUsuarios.Status <> "A" Then
            Funcoes.GravaLogOperacao("", "", "Status do Usuario Não Está Ativo: " & DownloadUsuario, ArquivoLogOperacaoDownloadXML)
            GoTo FimProcessamento
        End If
        ' The list of permitted inboxes drives the main loop. Each entry carries its own
        ' centralizer, base type and server, so every inbox may live in a different database.
        Dim caixasPermitidas As New UniversoCaixasEntradasPermitidas(stringLogonAtual, "GFE", DownloadUsuario, SegurancaUsuarios.PerfilUsuario)
        Funcoes.GravaLogOperacao("", "", "Qtde de Caixas Permitias ao Usuario a serem Processadas: " & caixasPermitidas.ListaCaixaEntradaPermitidas.Count, ArquivoLogOperacaoDownloadXML)

        ' Variaveis do Processamento 
        Dim OledbConnection1 As New System.Data.OleDb.OleDbConnection
        ' The two commands share one connection, so both follow it as it is pointed at each
        ' inbox's centralizer in turn. oleDbCommand1 runs the selection query, and cmd4 is used
        ' for the archive lookup and the stamp update. A CommandTimeout of 0 lets the OleDb
        ' commands wait without a time limit.
        Dim oleDbCommand1 As New System.Data.OleDb.OleDbCommand
        Dim CommandTextAux As String = ""
        Dim cmd4 As New OleDbCommand
        oleDbCommand1.Connection = OledbConnection1
        oleDbCommand1.CommandTimeout = 0
        cmd4.Connection = OledbConnection1
        cmd4.CommandTimeout = 0

        ' Iniciando Variaveis de Trabalho
        Dim PathDownload As String = ""
        Dim SubPasta As String = ""
        Dim TipoEntrada As String = ""
        Dim CaixaEntrada As String = ""
        Dim CNPJCPFEmitente As String = ""
        Dim Serie As String = ""
        Dim Numero As String = ""
        Dim Status As String = ""
        Dim StatusConsultaNFe As String = ""
        Dim ChaveAcessoNFE As String = ""
        Dim arquivoXMLBaixado As Boolean = False
        Dim XMLnteiro As String = ""
        Dim VersaoAtual As String = ""
        ' This is the email body text. It is built once, so every mailed note in the pass carries
        ' the same extraction time.
        Dim DataEmissaoTexto As String = "Segue Anexo referente ao Processamento Ocorrido em:  ATE " & Format(CDate(DataHoraExtracaoXML), "dd/MM/yyyy HH:mm")
        Dim XMLsBaixados As Integer = 0
        Dim DadosNota As String = ""
        Dim NomeRegraConversaoICMS As String = ""
        Dim NomeRegraConversaoIPI As String = ""
        Dim NomeRegraConversaoPISCOFINS As String = ""
        Dim DefaulUsoNFEntrada As String = ""
        Dim DiretorioBuddyWin As String = ""
        Dim DiretorioBuddyWinErros As String = ""
        Dim NomeArquivoXMLNFE As String = ""

        Dim Pasta As String
        Dim dataEmissaoAuxiliar As String
        Dim VersaoXMLOriginal As String

        ' Limpando PastaRascunho
        ''''''''''''''''''''''''
        Dim ArquivosRascunho() As String
        Dim iRascunho As Integer

        ' BuddyWin
        Dim ArquivosRemessaBuddyWin As String()
        Dim i_BuddyWin As Integer
        Dim path_Buddywin As String
        Dim server_Buddywin As String
        Dim porta_Buddywin As String
        Dim usuario_Buddywin As String
        Dim senha_Buddywin As String
        Dim bancodados_Buddywin As String
        Dim automatica_Buddywin As String
        Dim NomeArquivoBuddyWin As String
        Dim CommandLinePatch_Buddywin As String

        ' Gerando XMLs
        Dim StreamWriterArquivoXMLBackup As System.IO.StreamWriter

        ' Criando Diretorio de Download
        If DownloadPath.Trim.Length <> 0 Then
            Try
                If System.IO.Directory.Exists(DownloadPath) = False Then
                    System.IO.Directory.CreateDirectory(DownloadPath)
                End If
            Catch ex As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Criar o Diretorio: " & DownloadPath & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadXML)
                ' A root folder that cannot be created ends the pass, because every later write
                ' depends on it.
                GoTo FimProcessamento
            End Try
        Else
            ' Criar Pasta Rascunho
            Try
                ' Criando Rascunho
                PathDownload = "C:\Temp"
                If System.IO.Directory.Exists(PathDownload) = False Then
                    System.IO.Directory.CreateDirectory(PathDownload)
                End If
                ' The scratch folder is emptied of .xml files on each pass, so attachments from an
                ' earlier pass are not mixed with new ones.
                PathDownload = "C:\Temp" & "\" & "RascunhoXML"
                If System.IO.Directory.Exists(PathDownload) = False Then
                    System.IO.Directory.CreateDirectory(PathDownload)
                End If
                ' Limpando PastaRascunho
                ArquivosRascunho = System.IO.Directory.GetFiles(PathDownload, "*.xml", System.IO.SearchOption.AllDirectories)
                ' This deletes the .xml files left by the previous run. The importer folder is
                ' included, since the search covers all subfolders, except the copies kept in
                ' BuddyWinNFE\ERROS.
                For iRascunho = 0 To ArquivosRascunho.Length - 1
                    If Not ArquivosRascunho(iRascunho).StartsWith(PathDownload & "\BuddyWinNFE\ERROS\", StringComparison.OrdinalIgnoreCase) Then
                        System.IO.File.Delete(ArquivosRascunho(iRascunho).Trim)
                    End If
                Next
                ' In scratch mode the importer's drop folder and its ERROS folder sit directly
                ' under the scratch folder. In folder mode they are created per inbox inside the
                ' inbox loop instead.
                If ExecutarBuddyWin = "S" Then
                    DiretorioBuddyWin = PathDownload & "\" & "BuddyWinNFE"
                    DiretorioBuddyWin.Replace("\\", "\").Replace("\\", "\")
                    If System.IO.Directory.Exists(DiretorioBuddyWin) = False Then
                        System.IO.Directory.CreateDirectory(DiretorioBuddyWin)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & DiretorioBuddyWin, ArquivoLogOperacaoDownloadXML)
                    End If
                    DiretorioBuddyWinErros = DiretorioBuddyWin & "\" & "ERROS"
                    If System.IO.Directory.Exists(DiretorioBuddyWinErros) = False Then
                        System.IO.Directory.CreateDirectory(DiretorioBuddyWinErros)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & DiretorioBuddyWinErros, ArquivoLogOperacaoDownloadXML)
                    End If
                End If
            Catch ex As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Criar ou Limpar o Diretorio de Rascunho: " & PathDownload & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadXML)
                GoTo FimProcessamento
            End Try
        End If

        ' Loop nas Caixas de Entrada de Acordo com o DBID do Usuario Logado
        For Each CE As UniversoCaixasEntradasPermitidas.CaixaEntradaDadosBasicos In caixasPermitidas.ListaCaixaEntradaPermitidas

            ' Determinando String de Conexao do Centralizador
            Dim ConnectionStringAtual As String = Funcoes.RetornaProviderDatabaseCentralizador(CE.Centralizador, CE.TipoBase, CE.ServidorLocalRemoto, "", DownloadUsuario, "", "")

            ' Iniciando Processamento
            '''''''''''''''''''''''''
            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento  do Centralizador: " & CE.Centralizador & " - CaixaEntrada: " & CE.CaixaEntrada & " - " & CE.NomeCaixaEntrada, ArquivoLogOperacaoDownloadXML)
            If DownloadPath.Trim.Length <> 0 Then
                ' In folder mode each inbox writes under DownloadPath\<CaixaEntrada>. In scratch
                ' mode PathDownload keeps the single scratch folder for all inboxes.
                PathDownload = DownloadPath & "\" & CE.CaixaEntrada
                Try
                    If System.IO.Directory.Exists(PathDownload) = False Then
                        System.IO.Directory.CreateDirectory(PathDownload)
                    End If
                    ' Pasta BuddyWin
                    If ExecutarBuddyWin = "S" Then
                        DiretorioBuddyWin = PathDownload & "\" & "BuddyWinNFE"
                        DiretorioBuddyWin.Replace("\\", "\").Replace("\\", "\")
                        If System.IO.Directory.Exists(DiretorioBuddyWin) = False Then
                            System.IO.Directory.CreateDirectory(DiretorioBuddyWin)
                            Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & DiretorioBuddyWin, ArquivoLogOperacaoDownloadXML)
                        End If
                        DiretorioBuddyWinErros = DiretorioBuddyWin & "\" & "ERROS"
                        If System.IO.Directory.Exists(DiretorioBuddyWinErros) = False Then
                            System.IO.Directory.CreateDirectory(DiretorioBuddyWinErros)
                            Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & DiretorioBuddyWinErros, ArquivoLogOperacaoDownloadXML)
                        End If
                    End If
                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathDownload & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                    Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadXML)
                    ' A failure to create an inbox's folder ends the whole pass, not only this
                    ' inbox. Later inboxes are therefore not processed.
                    GoTo FimProcessamento
                End Try
            End If
            Try
                ' The connection string is reassigned for every inbox. This works because the
                ' Finally at the end of the previous iteration closed the connection, and OleDb
                ' accepts a new ConnectionString only while closed.
                OledbConnection1.ConnectionString = ConnectionStringAtual
                If OledbConnection1.State = System.Data.ConnectionState.Closed Then
                    OledbConnection1.Open()
                End If
                ' The counter is reset per inbox, so the FIM log line reports the XMLs stamped for
                ' this inbox alone.
                XMLsBaixados = 0
                Pasta = ""
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Pesquisando os Documentos a serem Processados na Caixa de Entrada
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                CommandTextAux = "select n.CaixaEntrada, n.CNPJCPFEmitente, n.ChaveAcessoNFE, n.DataEmissao, n.TipoEntrada, n.Serie, n.Numero, e.Status, e.StatusConsultaNFe,"
                CommandTextAux = CommandTextAux + " NomeRegraConversaoICMS = isnull(NomeRegraConversaoICMS,''),"
                CommandTextAux = CommandTextAux + " NomeRegraConversaoIPI = isnull(NomeRegraConversaoIPI,''),"
                CommandTextAux = CommandTextAux + " NomeRegraConversaoPISCOFINS = isnull(NomeRegraConversaoPISCOFINS,''),"
                CommandTextAux = CommandTextAux + " DefaulUsoNFEntrada = isnull(DefaulUsoNFEntrada,'')"
                CommandTextAux = CommandTextAux + " from RFDNFE e with (NOLOCK), RFDNota1 n (NOLOCK), RFDCaixaEntrada x (NOLOCK)"
                CommandTextAux = CommandTextAux + " where e.CaixaEntrada = " & Funcoes.aspas(CE.CaixaEntrada)
                ' Without the importer, the settings pick one of three filters. "Only validated"
                ' takes incoming notes (TipoEntrada 'X') with StatusConsultaNFe 'V' that were
                ' consulted since DataHoraImplantacaoDownloadXML. "Only non-validated" takes notes
                ' not marked 'V' that were recorded since that time. The default takes every note
                ' recorded since that time.
                If ExecutarBuddyWin <> "S" Then
                    If DownloadNFeSomenteValidadas = "S" Then
                        CommandTextAux = CommandTextAux + " and ISNULL(e.StatusConsultaNFe,'') = 'V'"
                        CommandTextAux = CommandTextAux + " and ISNULL(n.TipoEntrada,'') = 'X'"
                        CommandTextAux = CommandTextAux + " and e.DataHoraConsultaNFe >= " & Funcoes.aspas(Format(CDate(DataHoraImplantacaoDownloadXML), "yyyy/MM/dd HH:mm"))
                    ElseIf DownloadNFeSomenteNaoValidadas = "S" Then
                        CommandTextAux = CommandTextAux + " and ISNULL(e.StatusConsultaNFe,'') <> 'V'"
                        CommandTextAux = CommandTextAux + " and e.DataHoraGravacao >= " & Funcoes.aspas(Format(CDate(DataHoraImplantacaoDownloadXML), "yyyy/MM/dd HH:mm"))
                    Else
                        CommandTextAux = CommandTextAux + " and e.DataHoraGravacao >= " & Funcoes.aspas(Format(CDate(DataHoraImplantacaoDownloadXML), "yyyy/MM/dd HH:mm"))
                    End If
                Else
                    ' With the importer enabled, two kinds of note qualify. The first is a note
                    ' whose apuração date (or, if null, its recording date) is on or after the
                    ' cutoff and whose emitter shares the inbox's first eight characters, which is
                    ' the company root of a CNPJ. The second is any note consulted on or after the
                    ' cutoff.
                    CommandTextAux = CommandTextAux + " and (" ' para e-Malote
                    CommandTextAux = CommandTextAux + " ( ISNULL(n.DataEntradaSaidaApuracao, e.DataHoraGravacao) >= " & Funcoes.aspas(Format(CDate(DataHoraImplantacaoDownloadXML), "yyyy/MM/dd HH:mm")) ' para e-Malote
                    CommandTextAux = CommandTextAux + " and Left(e.CaixaEntrada, 8) = Left(e.CNPJCPFEmitente, 8)" ' para e-Malote
                    CommandTextAux = CommandTextAux + ")" ' para e-Malote
                    CommandTextAux = CommandTextAux + " or e.DataHoraConsultaNFe >= " & Funcoes.aspas(Format(CDate(DataHoraImplantacaoDownloadXML), "yyyy/MM/dd HH:mm")) ' para e-Malote
                    CommandTextAux = CommandTextAux + ")" ' para e-Malote
                End If
                CommandTextAux = CommandTextAux + " and n.CaixaEntrada = e.CaixaEntrada"
                CommandTextAux = CommandTextAux + " and n.ChaveAcessoNFE = e.ChaveAcessoNFE"
                CommandTextAux = CommandTextAux + " and x.Identificacao = e.CaixaEntrada"
                ' Ordering by inbox and access key keeps the processing and the log in a stable,
                ' repeatable sequence.
                CommandTextAux = CommandTextAux + " order by   n.CaixaEntrada, n.ChaveAcessoNFE"
                oleDbCommand1.CommandText = CommandTextAux
                Dim NotasRFD1 As OleDbDataReader = oleDbCommand1.ExecuteReader
                While NotasRFD1.Read = True
                    CaixaEntrada = NotasRFD1("CaixaEntrada").ToString.Trim
                    CNPJCPFEmitente = NotasRFD1("CNPJCPFEmitente").ToString.Trim
                    Serie = NotasRFD1("Serie").ToString.Trim
                    Numero = NotasRFD1("Numero").ToString.Trim
                    Status = NotasRFD1("Status").ToString.Trim
                    StatusConsultaNFe = NotasRFD1("StatusConsultaNFe").ToString.Trim
                    ChaveAcessoNFE = NotasRFD1("ChaveAcessoNFE").ToString.Trim
                    ' SubPasta names the month-year folder for the backup copy.
                    ' dataEmissaoAuxiliar below derives the same month-year text for the importer
                    ' path.
                    SubPasta = Format((NotasRFD1("DataEmissao")), "MM-yyyy")
                    TipoEntrada = NotasRFD1("TipoEntrada").ToString.Trim
                    NomeRegraConversaoICMS = NotasRFD1("NomeRegraConversaoICMS").ToString.Trim
                    NomeRegraConversaoIPI = NotasRFD1("NomeRegraConversaoIPI").ToString.Trim
                    NomeRegraConversaoPISCOFINS = NotasRFD1("NomeRegraConversaoPISCOFINS").ToString.Trim
                    DefaulUsoNFEntrada = NotasRFD1("DefaulUsoNFEntrada").ToString.Trim
                    ' The flag is reset for each note, so only a note that is actually saved or
                    ' mailed in this iteration gets stamped and counted.
                    arquivoXMLBaixado = False
                    ' A null or unparsable DataEmissao makes CDate throw here. The catch around
                    ' the inbox then ends this inbox's loop and moves on to the next inbox.
                    dataEmissaoAuxiliar = Format(CDate(NotasRFD1("DataEmissao").ToString.Trim), "MM-yyyy")
                    ' Recuperando o XML Original
                    Try
                        ' The note's stored XML and its current version are read from the archive
                        ' through cmd4. A failure clears XMLnteiro, so the check below treats the
                        ' note as not found.
                        Funcoes.ARCHIVE_XMLNFE(cmd4, ChaveAcessoNFE, XMLnteiro, VersaoAtual)
                    Catch ex As Exception
                        XMLnteiro = ""
                        Funcoes.GravaLogOperacao("", "", "Erro ao Recuperar o XML. Chave Acesso NFE: " & ChaveAcessoNFE & " - Erro: " & " XML Não Localizado", ArquivoLogOperacaoDownloadXML)
                    End Try
                    ' When the XML has no "versao" text, 1.10 is assumed. Otherwise the four
                    ' characters right after the first versao=" are taken. If "versao" starts at
                    ' zero-based index 10, Mid starts at position 19 (one-based), which is
                    ' zero-based index 18. That is just past the eight characters of versao=", and
                    ' a value such as 4.00 is read.
                    VersaoXMLOriginal = "1.10"
                    If XMLnteiro.IndexOf("versao") >= 0 Then
                        VersaoXMLOriginal = Mid(XMLnteiro, XMLnteiro.IndexOf("versao") + 9, 4)
                    End If
                    ' An empty XML is only logged. arquivoXMLBaixado stays False, so the note is
                    ' neither saved nor stamped.
                    If XMLnteiro.Trim.Length = 0 Then
                        Funcoes.GravaLogOperacao("", "", "Erro ao Buscar o XML no Archive da CaixaEntrada: " & CE.CaixaEntrada & " - Chave Acesso NFE: " & ChaveAcessoNFE & " - Erro: " & " XML Não Localizado", ArquivoLogOperacaoDownloadXML)
                    Else
                        If ExecutarBuddyWin = "S" Then
                            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            ' Documentos de Outros Emitentes Somente Validados para o BuddyWin
                            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Left(CE.CaixaEntrada, 8) <> Left(CNPJCPFEmitente, 8) Then
                                If StatusConsultaNFe <> "V" Then
                                    Funcoes.GravaLogOperacao("", "", "Documento Não Integrado ao Buddy Win por Não estar Validado, Caixa Entrada: " & CaixaEntrada & " Número: " & Numero & " Série: " & Serie & "Chave Acesso: " & ChaveAcessoNFE, ArquivoLogOperacaoDownloadXML)
                                    GoTo FimBuddyWin
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            'Gerando XML Invertido
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            Dim objeto As New ArquivoNF1
                            Dim dc As New DataGridView
                            Dim PathArquivoNF1 As String = ConnectionStringAtual
                            Dim Connectionstringatual1 As String = PathArquivoNF1
                            ' The note list is loaded for this inbox, series and number before the
                            ' note object is filled with the full note data.
                            objeto.PopulaGridNotas(dc, Nothing, False, "S", CaixaEntrada, Serie, Numero, True, "", "", PathArquivoNF1, "E")
                            Dim Modelo As String = "2"
                            Dim TipoMovimento As String = "1"
                            Dim PathGerarXML As String = ""
                            ' The importer's copy goes to <root>\<MM-yyyy>\ENTRADA for incoming
                            ' notes (TipoEntrada "X") and to SAIDA for all others, named
                            ' <key>-nfe.XML. The folder is created when missing.
                            If dataEmissaoAuxiliar.Length > 0 Then
                                If TipoEntrada = "X" Then
                                    If System.IO.Directory.Exists(PathDownload & "\" & dataEmissaoAuxiliar & "\ENTRADA\") = False Then
                                        System.IO.Directory.CreateDirectory(PathDownload & "\" & dataEmissaoAuxiliar & "\ENTRADA\")
                                    End If
                                    PathGerarXML = PathDownload & "\" & dataEmissaoAuxiliar & "\ENTRADA\" & ChaveAcessoNFE & "-nfe.XML"
                                Else
                                    If System.IO.Directory.Exists(PathDownload & "\" & dataEmissaoAuxiliar & "\SAIDA\") = False Then
                                        System.IO.Directory.CreateDirectory(PathDownload & "\" & dataEmissaoAuxiliar & "\SAIDA\")
                                    End If
                                    PathGerarXML = PathDownload & "\" & dataEmissaoAuxiliar & "\SAIDA\" & ChaveAcessoNFE & "-nfe.XML"
                                End If
                            Else
                                If TipoEntrada = "X" Then
                                    PathGerarXML = PathDownload & "\ENTRADA\" & ChaveAcessoNFE & "-nfe.XML"
                                Else
                                    PathGerarXML = PathDownload & "\SAIDA\" & ChaveAcessoNFE & "-nfe.XML"
                                End If
                            End If
                            Try
                                ' Popular com Dados da Nota Fiscal Passado como Parametro
                                Dim dsProdutos As New DataSet
                                Dim ListaReferecRem As New DataGridView
                                Dim ListaReferecRec As New DataGridView
                                Dim dsNota As New DataSet
                                ' Series, number, emitter and key are set on the object before
                                ' PopulaDadosGeralNF, which loads the note's data together with
                                ' the three conversion rules and the default use read from the
                                ' query.
                                objeto.DB.ConnectionString = Connectionstringatual1
                                objeto.Serie = Serie
                                objeto.Numero = Numero
                                objeto.CNPJCPFEmitente = CNPJCPFEmitente
                                objeto.ChaveAcessoNFE = ChaveAcessoNFE
                                objeto.PopulaDadosGeralNF(dsNota, dsProdutos, ListaReferecRem, ListaReferecRec, False, True, "S", CaixaEntrada, NomeRegraConversaoICMS, NomeRegraConversaoIPI, _
                                                          NomeRegraConversaoPISCOFINS, DefaulUsoNFEntrada, "N")
                                ' Only incoming notes have their products inverted against the
                                ' original XML. Outgoing notes are passed on as loaded.
                                If TipoEntrada = "X" Then
                                    ' Invertendo Documento Original
                                    objeto.InverteProdutosOriginalMaisPLU(dsProdutos, CaixaEntrada, XMLnteiro)
                                End If
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro na Inversão do XML: " & DadosNota & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                                arquivoXMLBaixado = False
                                ' A failure while loading or inverting skips the rest of this
                                ' note. That includes the backup copy and the stamp, so the note
                                ' is not counted.
                                Continue While
                            End Try
                            ' Gerando Versão do XML Final
                            Dim DadosNotaNFEXMLFinal As New NFE
                            Try
                                ' A False result skips the rest of this note only: no file, no
                                ' import and no stamp. The remaining notes are still read.
                                If DadosNotaNFEXMLFinal.MontarXMLCompleto(PathGerarXML, XMLnteiro, _
                                                                          VersaoAtual, _
                                                                          VersaoXMLOriginal, _
                                                                          VersaoXMLOriginal, _
                                                                          "", "") = False Then
                                    Continue While
                                End If
                                ' The current XMLnteiro is dropped into the importer's folder as
                                ' <key>.XML. The loop below picks it up from there.
                                System.IO.File.WriteAllText(DiretorioBuddyWin & "\" & ChaveAcessoNFE & ".XML", XMLnteiro)
                                Funcoes.GravaLogOperacao("", "", "BuddyWin Copiou o Documento: " & ChaveAcessoNFE & ".XML Para a Pasta do BuddyWin", ArquivoLogOperacaoDownloadXML)
                                ' Buscando Notas para Processamento BuddyWin
                                If PathDownload.Trim.Length <> 0 And ExecutarBuddyWin = "S" Then
                                    ' Every .XML file in the importer's top folder is processed,
                                    ' not only the one just written. Each file is deleted in the
                                    ' Finally, so the folder normally holds just the current note
                                    ' when this listing runs.
                                    ArquivosRemessaBuddyWin = System.IO.Directory.GetFiles(DiretorioBuddyWin.Trim, "*.XML", System.IO.SearchOption.TopDirectoryOnly)
                                    Funcoes.GravaLogOperacao("", "", "INICIO do Processamento BuddyWin no Centralizador: " & CE.Centralizador & " - CaixaEntrada: " & CE.CaixaEntrada & " - " & CE.NomeCaixaEntrada, ArquivoLogOperacaoDownloadXML)
                                    ' Pegando variaveis para execucao do Buddywin
                                    path_Buddywin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Caminho", "Z:\Buddywin\Aplicativos\Importacao.UI.Windows.exe"))
                                    server_Buddywin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Server", "192.168.16.3"))
                                    porta_Buddywin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Porta", "5432"))
                                    usuario_Buddywin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Usuario", "postgres"))
                                    senha_Buddywin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Senha", ""))
                                    bancodados_Buddywin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "BancoDados", "bellano"))
                                    automatica_Buddywin = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Automatica", "true"))
                                    ' Comando Shell passagem dos parametros obtidos do Buddywin
                                    For i_BuddyWin = 0 To ArquivosRemessaBuddyWin.Length - 1
                                        Funcoes.GravaLogOperacao("", "", "BuddyWin Producessando o Documento : " & PathGerarXML, ArquivoLogOperacaoDownloadXML)
                                        ' The command line is the executable path followed by
                                        ' three quoted arguments. The first holds
                                        ' |tipoimportacao=1. The second holds server, porta,
                                        ' usuario, senha and bancodados joined by pipes. The third
                                        ' holds automatica and the file to import.
                                        CommandLinePatch_Buddywin = ""
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + path_Buddywin & " "
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + """|tipoimportacao=1"" "
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + """|server=" & server_Buddywin
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + "|porta=" & porta_Buddywin
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + "|usuario=" & usuario_Buddywin
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + "|senha=" & senha_Buddywin
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + "|bancodados=" & bancodados_Buddywin & """ "
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + """|automatica=" & automatica_Buddywin
                                        CommandLinePatch_Buddywin = CommandLinePatch_Buddywin + "|arquivo=" & ArquivosRemessaBuddyWin(i_BuddyWin) & """"
                                        Try
                                            ' Shell is called with Wait set to True, so the
                                            ' importer must exit before the next file or note is
                                            ' handled. The catch runs only when Shell itself
                                            ' throws.
                                            Shell(CommandLinePatch_Buddywin, AppWinStyle.NormalFocus, True)
                                        Catch exX As Exception
                                            ' Em caso de erro copia o documento para a pasta de erros
                                            NomeArquivoBuddyWin = ArquivosRemessaBuddyWin(i_BuddyWin).Split("\")(ArquivosRemessaBuddyWin(i_BuddyWin).Split("\").Length - 1)
                                            ' The copy replaces any file with this name already in
                                            ' ERROS, and the Finally then deletes the source.
                                            System.IO.File.Copy(ArquivosRemessaBuddyWin(i_BuddyWin), DiretorioBuddyWinErros & "\" & NomeArquivoBuddyWin, True)
                                            Funcoes.GravaLogOperacao("", "", "BuddyWin ERRO no Documento: " & PathGerarXML, ArquivoLogOperacaoDownloadXML)
                                        Finally
                                            ' The Finally removes the file from the drop folder
                                            ' whether or not Shell succeeded, so the same file is
                                            ' not run again on the next note.
                                            System.IO.File.Delete(ArquivosRemessaBuddyWin(i_BuddyWin))
                                            Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizou o Documento: " & PathGerarXML, ArquivoLogOperacaoDownloadXML)
                                        End Try
                                    Next
                                    Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizado: " & PathGerarXML, ArquivoLogOperacaoDownloadXML)
                                End If
                            Catch ex As Exception
                                ' A failure here is only logged. Execution falls through to
                                ' FimBuddyWin, so the backup copy is still written and can be
                                ' stamped.
                                Funcoes.GravaLogOperacao("", "", "Erro na Montagem Final do XML Invertido: " & DadosNota & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                            End Try
                        End If
FimBuddyWin:
                        Try
                            ' The backup copy goes to <PathDownload>\<SubPasta>\ENTRADA or \SAIDA,
                            ' following the same incoming/outgoing rule as the importer's path.
                            Pasta = PathDownload & "\" & SubPasta
                            Try
                                If System.IO.Directory.Exists(Pasta) = False Then
                                    System.IO.Directory.CreateDirectory(Pasta)
                                End If
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & Pasta & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadXML)
                                ' A backup folder that cannot be created ends the whole pass, not
                                ' only this note. Leaving the Try blocks this way still runs the
                                ' Finally below, which closes the connection.
                                GoTo FimProcessamento
                            End Try
                            If TipoEntrada = "X" Then
                                Pasta = Pasta & "\ENTRADA"
                            Else
                                Pasta = Pasta & "\SAIDA"
                            End If
                            Try
                                If System.IO.Directory.Exists(Pasta) = False Then
                                    System.IO.Directory.CreateDirectory(Pasta)
                                End If
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & Pasta & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadXML)
                                GoTo FimProcessamento
                            End Try
                            ' Registrando XML na Pasta
                            Pasta = Pasta & "\" & ChaveAcessoNFE & "-nfe.XML"

                            ' CreateText overwrites any existing file of the same name. A note
                            ' that is extracted again replaces its earlier copy, and the Finally
                            ' closes the writer even if the write fails.
                            StreamWriterArquivoXMLBackup = System.IO.File.CreateText(Pasta)
                            Try
                                StreamWriterArquivoXMLBackup.Write(XMLnteiro)
                                StreamWriterArquivoXMLBackup.Flush()
                            Finally
                                StreamWriterArquivoXMLBackup.Close()
                            End Try

                            ' In folder mode, writing the file counts as delivery. In email mode
                            ' the file is sent as an attachment, and it counts only if the send
                            ' does not throw. With neither a path nor an address set, the file is
                            ' written but never counts as delivered.
                            If DownloadPath.Trim.Length <> 0 Then
                                Funcoes.GravaLogOperacao("", "", "CaixaEntrada: " & CE.CaixaEntrada & " - Arquivo Salvo: " & Pasta, ArquivoLogOperacaoDownloadXML)
                                arquivoXMLBaixado = True
                            ElseIf DownloadEmail.Trim.Length <> 0 Then
                                Try
                                    Funcoes.EnviaEmail(DownloadEmailSMTP, _
                                                DownloadEmailPorta, _
                                                DownloadEmailUsuario, _
                                                DownloadEmailSenha, _
                                                DownloadEmailAutenticacao, _
                                                Pasta, _
                                                "rfdmonitor@prilavo.example", _
                                                DownloadEmail, "", "", _
                                                "XML Baixado da Base do e-Malote da IT Works", _
                                                DataEmissaoTexto, _
                                                "", "", False)
                                    Funcoes.GravaLogOperacao("", "", "Email Enviado com Sucesso com o XML da CaixaEntrada: " & CE.CaixaEntrada & " - Arquivo: " & Pasta & " - Email: " & DownloadEmail, ArquivoLogOperacaoDownloadXML)
                                    arquivoXMLBaixado = True
                                Catch ex As Exception
                                    Funcoes.GravaLogOperacao("", "", "Erro ao Enviar o Email com o XML da CaixaEntrada: " & CE.CaixaEntrada & " - Arquivo: " & Pasta & " - Email: " & DownloadEmail & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                                    ' After an email failure the flag stays False, so this note is
                                    ' not stamped and not counted.
                                    Exit Try
                                End Try
                            End If
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o XML da CaixaEntrada: " & CE.CaixaEntrada & " - Arquivo: " & Pasta & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                        End Try
                    End If

                    ' Atualizando DataHoraExtracaoXML na RFDNFE
                    If arquivoXMLBaixado = True Then
                        Try
                            Funcoes.GravaLogOperacao("", "", "Atualizando DataHoraExtracaoXML na tabela RFDNFE : " & CE.CaixaEntrada & " - Arquivo: " & Pasta & " - Email: " & DownloadEmail, ArquivoLogOperacaoDownloadXML)
                            CommandTextAux = "update RFDNFE SET "
                            CommandTextAux = CommandTextAux + " DataHoraExtracaoXML = " & Funcoes.aspas(Format(CDate(DataHoraExtracaoXML), "yyyy/MM/dd HH:mm"))
                            CommandTextAux = CommandTextAux + " where CaixaEntrada = " & Funcoes.aspas(CE.CaixaEntrada)
                            CommandTextAux = CommandTextAux + " and ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcessoNFE)
                            cmd4.CommandText = CommandTextAux
                            cmd4.ExecuteNonQuery()
                            ' The counter rises only after the update succeeds. A note that was
                            ' delivered but failed to stamp is logged and left out of the total.
                            XMLsBaixados = XMLsBaixados + 1
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao Atualizar DataHoraExtracaoXML na tabela RFDNFE CaixaEntrada: " & CE.CaixaEntrada & " - Arquivo: " & Pasta & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadXML)
                        End Try
                    End If
                End While
                ' The reader is closed before the FIM line is logged. The connection itself is
                ' closed in the Finally, so the next inbox can set its own connection string.
                NotasRFD1.Close()
                Funcoes.GravaLogOperacao("", "", "FIM do Processamento do Centralizador: " & CE.Centralizador & " - CaixaEntrada: " & CE.CaixaEntrada & " - " & CE.NomeCaixaEntrada & " - Qtde de XMLs Extraidos: " & XMLsBaixados.ToString.Trim, ArquivoLogOperacaoDownloadXML)
            Catch ex As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Processar Centralizador: " & CE.Centralizador & " - CaixaEntrada: " & CE.CaixaEntrada & " - Erro: " & ex.Message.Trim, ArquivoLogOperacaoDownloadXML)
            Finally
                ' Closing here is what allows the next iteration to assign a new ConnectionString.
                ' It also runs when an earlier step has jumped to FimProcessamento.
                If OledbConnection1.State = ConnectionState.Open Then
                    OledbConnection1.Close()
                End If
            End Try
        Next
' This label is reached both after the last inbox and from every fatal setup or folder error, so
' the closing log line is written in all of those cases.
FimProcessamento:
        Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoXML)======================================================================================================", ArquivoLogOperacaoDownloadXML)
    End Sub

#End Region

End Class
