' Exports SAT fiscal coupons, per user mailbox, from each mailbox's central database, either as
' spreadsheet rows or as XML files in a per-store, per-month folder tree. The run checks the
' configured user against the Mygasger database and gets the mailboxes that user may see. It then
' loops over them on one reused OleDb connection, queries RFDSAT, and writes the output. When
' BuddyWin is enabled it runs an external import program once for each XML in the mailbox's
' INTEGRACAO folders. The shared table ds and the counter QtdeXMLSAT live across all mailboxes, so
' spreadsheet grouping and the final count depend on that order.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.Directory
Imports System.Xml

Partial Public Class RFDMonitorTransmissao

#Region "Sub -> ProcessarDownloadExtracaoSAT"
    ''' <summary>
    ''' Runs one export pass. User validation must pass first, and the root and BuddyWin folders are
    ''' prepared before the mailbox loop. Each mailbox then goes through query, output and optional
    ''' BuddyWin import in that order. Any early exit jumps to FimProcessamento, so the
    ''' end-of-processing log line is always written.
    ''' </summary>
    Private Sub ProcessarDownloadExtracaoSAT(ByVal ArquivoLogOperacaoDownloadSATNFC As String, ByVal datahoraExecucaoSATNFC As String)

        '***************************************************************************************
        Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoSAT)======================================================================================================", ArquivoLogOperacaoDownloadSATNFC)
        '***************************************************************************************

        Funcoes.GravaLogOperacao("", "", "Executando para o Destino: " & IIf(DownloadDestinoSATNFC = "PASTA", DownloadPathSATNFC, DownloadEmailSATNFC), ArquivoLogOperacaoDownloadSATNFC)

        'Buscar as CAIXAS de MENSAGEIRO para PROCESSAR
        Dim DataHoraProcessamentoDownloadSATNFC As String = Format(Now, "dd/MM/yyyy HH:mm")
        Funcoes.GravaLogOperacao("", "", "Fixando a Data de Processamento da Extração dos SATsem: " & DataHoraProcessamentoDownloadSATNFC, ArquivoLogOperacaoDownloadSATNFC)

        'Efetua a BUSCA da Lista de Caixas de Entrada de Mensageiro a seres processadas
        Funcoes.GravaLogOperacao("", "", "Selecionando Caixas de Entrada do Usuario: " & DownloadUsuarioSATNFC, ArquivoLogOperacaoDownloadSATNFC)

        'Faz a Conexcao intermediaria com o banco Mygasger para Buscar a Lista de Caixas de Entrada que serao USADAs
        Dim ConnectionStringMygasger As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorTelveza, "Robo DownloadXML", LogadoAmbienteHomologacao)

        Dim Seguranca As New TORROREXFuncoes.Seguranca("")
        ' A False result is treated as the user no longer existing, and the whole run is skipped.
        If Not Seguranca.TrazerPermissoesDefault(ConnectionStringMygasger, DownloadUsuarioSATNFC, Nothing) Then
            Funcoes.GravaLogOperacao("", "", "Usuario Não Mais Existente: " & DownloadUsuarioSATNFC, ArquivoLogOperacaoDownloadSATNFC)
            GoTo FimProcessamento
        End If

        ' Only status "A" may proceed; any other value ends the run without touching any mailbox.
        If Seguranca.Status <> "A" Then
            Funcoes.GravaLogOperacao("", "", "Status do Usuario Não Está Ativo: " & DownloadUsuarioSATNFC, ArquivoLogOperacaoDownloadSATNFC)
            GoTo FimProcessamento
        End If

        ' The mailbox list is scoped by the "GFE" code, the user and the user's profile; its order
        ' is the processing order of the loop below.
        Dim UniversoCaixasEntradasPermitidas As New TORROREXFuncoes.UniversoCaixasEntradasPermitidas(ConnectionStringMygasger, "GFE", DownloadUsuarioSATNFC, Seguranca.PerfilUsuario)
        Funcoes.GravaLogOperacao("", "", "Qtde de Caixas Permitias ao Usuario a serem Processadas: " & UniversoCaixasEntradasPermitidas.ListaCaixaEntradaPermitidas.Count, ArquivoLogOperacaoDownloadSATNFC)

        ' One connection serves every mailbox; its connection string is replaced inside the loop
        ' before each mailbox is queried.
        Dim ConnectionCentralizador As New OleDbConnection
        Dim CommandCentralizador As New OleDbCommand
        Dim SQLCentralizador As String = ""
        Dim Command As New OleDbCommand

        CommandCentralizador.Connection = ConnectionCentralizador
        ' A timeout of 0 lets OleDb wait without limit, so large RFDSAT queries are not cut off.
        CommandCentralizador.CommandTimeout = 0

        Dim ConnectionString As String
        Funcoes.GravaLogOperacao("", "", "Tentando Abrir a Base de Dados " & ConnectionStringDBCentralizador & ".", ArquivoLogOperacaoDownloadSATNFC)

        ' Command shares ConnectionCentralizador, so the archive lookups made with it read from
        ' whichever mailbox database is open at that moment.
        Command.Connection = ConnectionCentralizador
        Command.CommandTimeout = 0

        ' The connection is actually opened per mailbox inside the loop, not here.
        Funcoes.GravaLogOperacao("", "", "Abertura da Base de Dados " & ConnectionStringDBCentralizador & " Concluído.", ArquivoLogOperacaoDownloadSATNFC)

        ' This text is passed to SalvaExcelSAT as the body for each generated spreadsheet.
        Dim BodyCaixaEntrada As String = "Segue Anexo referente ao Processamento Ocorrido em:  ATE " & Format(CDate(DataHoraProcessamentoDownloadSATNFC), "dd/MM/yyyy HH:mm")
        Dim QtdeXMLSAT As Int32 = 0
        Dim XMLGoodPath As String = ""
        Dim XMLErrorPath As String = ""
        Dim XMLIntegracao As String = ""

        ' With a blank download path no root or BuddyWin folders are created here.
        If DownloadPathSATNFC.Trim.Length <> 0 Then
            Try
                Funcoes.GravaLogOperacao("", "", "Verificando Pastas nos Diretórios " & DownloadPathSATNFC & " .", ArquivoLogOperacaoDownloadSATNFC)
                If Not Exists(DownloadPathSATNFC) Then
                    CreateDirectory(DownloadPathSATNFC)
                    Funcoes.GravaLogOperacao("", "", "Criado Diretório " & DownloadPathSATNFC & " .", ArquivoLogOperacaoDownloadSATNFC)
                End If

                ' With BuddyWin on, a BuddyWinSAT folder and its ERROS subfolder are prepared;
                ' XMLErrorPath keeps pointing at that ERROS folder for the whole run, even after
                ' XMLGoodPath is reused per coupon.
                If ExecutarBuddyWin = "S" Then
                    XMLGoodPath = DownloadPathSATNFC & "\BuddyWinSAT"
                    XMLGoodPath.Replace("\\", "\").Replace("\\", "\")
                    If Not Exists(XMLGoodPath) Then
                        CreateDirectory(XMLGoodPath)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório " & XMLGoodPath & " .", ArquivoLogOperacaoDownloadSATNFC)
                    End If

                    XMLErrorPath = XMLGoodPath & "\ERROS"
                    If Not Exists(XMLErrorPath) Then
                        CreateDirectory(XMLErrorPath)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório " & XMLErrorPath & " .", ArquivoLogOperacaoDownloadSATNFC)
                    End If
                End If
                Funcoes.GravaLogOperacao("", "", "Diretórios " & DownloadPathSATNFC & " Verificados Com Sucesso.", ArquivoLogOperacaoDownloadSATNFC)
            Catch ex As Exception
                Funcoes.GravaLogOperacao("", "", "Erro ao Criar o Diretorio: " & DownloadPathSATNFC & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadSATNFC)
                GoTo FimProcessamento
            End Try
        End If

        ' This table collects rows from the mailboxes and is cleared after each per-mailbox
        ' spreadsheet is written. Its column order
        ' must match the Rows.Add call in the spreadsheet branch. Columns added by name only
        ' are of type String.
        Dim ds As New DataSet
        ds.Tables.Add("Tabela")

        Dim tab As DataTable
        tab = ds.Tables("Tabela")

        ' The mailbox code from the query is stored in this column, since Rows.Add places values
        ' by position.
        tab.Columns.Add("CNPJLoja")
        tab.Columns.Add("NroCupom")
        tab.Columns.Add("Data")
        tab.Columns.Add("Chave")


        tab.Columns.Add("Valor")
        ' Only the local reference is dropped; the table stays in ds for the rest of the run.
        tab = Nothing

        ' The Finally of this block closes the connection, including when a GoTo leaves the loop
        ' early.
        Try
        For Each Caixa As TORROREXFuncoes.UniversoCaixasEntradasPermitidas.CaixaEntradaDadosBasicos In UniversoCaixasEntradasPermitidas.ListaCaixaEntradaPermitidas
            ' Each mailbox names its own centralizer, base type and server, so the connection
            ' string is rebuilt on every pass.
            ConnectionString = Funcoes.RetornaProviderDatabaseCentralizador(Caixa.Centralizador, Caixa.TipoBase, Caixa.ServidorLocalRemoto, "", DownloadUsuarioSATNFC, "", "")
            ' Created fresh for each mailbox, so BuddyWin below scans only folders written for the
            ' current mailbox.
            Dim PastasIntegracao As New List(Of String)

            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento  do Centralizador: " & Caixa.Centralizador & " - CaixaEntrada: " & Caixa.CaixaEntrada & " - " & Caixa.NomeCaixaEntrada, ArquivoLogOperacaoDownloadSATNFC)

            If DownloadPathSATNFC.Trim.Length <> 0 Then
                Try
                    Funcoes.GravaLogOperacao("", "", "Verificando o Diretório " & DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & " .", ArquivoLogOperacaoDownloadSATNFC)

                    ' A failure to create the mailbox folder stops the entire run, skipping all
                    ' remaining mailboxes.
                    If Not Exists(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada) Then
                        CreateDirectory(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório " & DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & " .", ArquivoLogOperacaoDownloadSATNFC)
                    End If
                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                    Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadSATNFC)
                    GoTo FimProcessamento
                End Try
            End If

            Funcoes.GravaLogOperacao("", "", "Abrindo Conexões .", ArquivoLogOperacaoDownloadSATNFC)

            ' OleDb refuses a ConnectionString change on an open connection, so the previous
            ' mailbox's connection is closed first.
            If ConnectionCentralizador.State = ConnectionState.Open Then ConnectionCentralizador.Close()
            ConnectionCentralizador.ConnectionString = ConnectionString
            If ConnectionCentralizador.State = ConnectionState.Closed Then ConnectionCentralizador.Open()

            Funcoes.GravaLogOperacao("", "", "Conexões Abertas.", ArquivoLogOperacaoDownloadSATNFC)

            Funcoes.GravaLogOperacao("", "", "Buscando Dados na Tabela SAT.", ArquivoLogOperacaoDownloadSATNFC)

            '----------------------------------------------------------------------------------------
            '   PARTE 01: Buscando as Notas a Serem Extraidas Para Cada Caixa de Entrada Envolvida
            '----------------------------------------------------------------------------------------
            SQLCentralizador = "select distinct CaixaEntrada as [CaixaEntrada], NumeroNFE, convert(NVARCHAR, DataEmissao, 103) as DataEmissao, ChaveAcessoNFE as ChaveAcessoNFE, ValorTotal "
            ' NOLOCK lets the read proceed without waiting on locks held by writers.
            SQLCentralizador += " from RFDSAT with (NOLOCK)"
            ' The mailbox code is bound through the positional ? placeholder; OleDb matches
            ' parameters by order, not by the "@CaixaEntrada" name.
            SQLCentralizador += " where CaixaEntrada = ?"
            ' isnull maps a NULL cancelling key to an empty string, so only rows with a non-empty
            ' ChaveAcessoNFECanceladora are excluded.
            SQLCentralizador += " and LEN(isnull(ChaveAcessoNFECanceladora, '')) = 0 "
            ' Rows recorded before the implantation stamp are never exported; timestamps are
            ' formatted to the minute.
            SQLCentralizador += " and DataHoraGravacao >= " & Funcoes.aspas(Format(CDate(DataHoraImplantacaoDownloadSATNFC), "yyyy/MM/dd HH:mm"))

            ' When a last-download stamp exists, rows must also fall between it and now; both
            ' bounds are ANDed with the implantation bound, so a last-download stamp earlier than
            ' implantation still cannot pull in older rows.
            If DataHoraUltimoDownloadSATNFC.Length <> 0 Then
                SQLCentralizador += " and DataHoraGravacao between " & Funcoes.aspas(Format(CDate(DataHoraUltimoDownloadSATNFC), "yyyy/MM/dd HH:mm"))
                SQLCentralizador += " and " & Funcoes.aspas(Format(Now, "yyyy/MM/dd HH:mm"))
            End If

            'Monta Ordenação
            SQLCentralizador += " order by CaixaEntrada, ChaveAcessoNFE"

            CommandCentralizador.CommandText = SQLCentralizador
            CommandCentralizador.Parameters.Clear()
            ' A mailbox code of Nothing is sent as an empty string.
            CommandCentralizador.Parameters.AddWithValue("@CaixaEntrada", If(Caixa.CaixaEntrada, ""))

            ' A new DataSet per mailbox keeps one mailbox's rows from mixing into the next query
            ' result.
            Dim DataSetCaixaEntrada As DataSet = New DataSet()
            Dim OleDbDataAdapter As OleDbDataAdapter = New OleDbDataAdapter()

            OleDbDataAdapter.SelectCommand = CommandCentralizador
            OleDbDataAdapter.Fill(DataSetCaixaEntrada, "Tabela")


            '----------------------------------------------------------------------------------------
            '   PARTE 02: Extraindo as Notas de Acordo Com Informações do Ítem 01
            '----------------------------------------------------------------------------------------

            'TRATANDO SE NÃO ENCONTROU NOTAS NESSA LOJA
            If DataSetCaixaEntrada.Tables("Tabela").Rows.Count = 0 Then
                ' Nothing is written for this mailbox and the loop moves to the next one.
                Funcoes.GravaLogOperacao("", "", "Não Existem SATs a Serem Emportados.", ArquivoLogOperacaoDownloadSATNFC)
            Else

                Funcoes.GravaLogOperacao("", "", DataSetCaixaEntrada.Tables("Tabela").Rows.Count & " Cupons a Serem Exportados.", ArquivoLogOperacaoDownloadSATNFC)

                ' Rows are appended to the shared ds table; QtdeXMLSAT counts rows in this branch.
                If TipoExtracaoSATNFC = "PLANILHA" Then
                    For Each Nota As DataRow In DataSetCaixaEntrada.Tables("Tabela").Rows
                        ' The five values map by position to CNPJLoja, NroCupom, Data, Chave and
                        ' Valor.
                        ds.Tables("Tabela").Rows.Add(Nota("CaixaEntrada"), Nota.Item("NumeroNFE"), Nota.Item("DataEmissao"), Nota.Item("ChaveAcessoNFE"), Nota.Item("ValorTotal"))
                        QtdeXMLSAT = QtdeXMLSAT + 1
                    Next

                    ' With "S", the spreadsheet is written after each mailbox that has
                    ' coupons. The shared table is then cleared, so each file holds only
                    ' its own mailbox.
                    If ArquivosCaixaEntrada = "S" Then
                        ' Within each mailbox pass the rows are saved and then cleared, so the
                        ' table never holds more than one mailbox's coupons.
                        Funcoes.GravaLogOperacao("", "", "Salvando no Excel...", ArquivoLogOperacaoDownloadSATNFC)
                        SalvaExcelSAT(ds, ArquivoLogOperacaoDownloadSATNFC, BodyCaixaEntrada, datahoraExecucaoSATNFC)
                        ds.Tables("Tabela").Rows.Clear()
                    End If

                ElseIf TipoExtracaoSATNFC = "XML" Then
                    Dim Mes As String
                    Dim ChaveAcesso As String
                    Dim XML As String
                    Dim XMLCanc As String
                    Dim Cancelada As Boolean
                    Dim MesPasta As String

                    ' Each coupon row is handled on its own; a missing XML or a write failure
                    ' affects only that row.
                    For Qtde As Int32 = 0 To DataSetCaixaEntrada.Tables("Tabela").Rows.Count - 1
                        Mes = ""
                        ' DataEmissao arrives as day/month/year text from style 103 and becomes a
                        ' month folder name; for example, day 31 of month 01 gives "01-" followed
                        ' by the four-digit year.
                        MesPasta = Format(CDate(DataSetCaixaEntrada.Tables("Tabela").Rows(Qtde)("DataEmissao").ToString.Trim), "MM-yyyy")
                        Cancelada = False
                        XML = ""
                        XMLCanc = ""
                        ChaveAcesso = DataSetCaixaEntrada.Tables("Tabela").Rows(Qtde)("ChaveAcessoNFE").ToString.Trim
                        Cancelada = 0
                        ' The code reads XML and XMLCanc right after this call, so that is where
                        ' the authorization and cancellation XML are expected to be filled for the
                        ' key.
                        Funcoes.ARCHIVE_XMLSAT(Command, ChaveAcesso, XML, XMLCanc, "")

                        ' An empty XML is logged and the row is skipped without counting it or
                        ' creating folders.
                        If XML.Trim.Length = 0 Then
                            Funcoes.GravaLogOperacao("", "", "Erro ao Buscar o XML no Archive da CaixaEntrada: " & Caixa.CaixaEntrada & " - Chave Acesso NFE: " & ChaveAcesso & " - Erro:  XML Não Localizado", ArquivoLogOperacaoDownloadSATNFC)
                            Continue For
                        Else
                            Try
                                ' Builds Lojas\<mailbox>\<MM-yyyy>\SAT\INTEGRACAO one level at a
                                ' time before any file is written.
                                If Not Exists(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta) Then
                                    CreateDirectory(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta)
                                End If
                                If Not Exists(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta & "\SAT\") Then
                                    CreateDirectory(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta & "\SAT\")
                                End If
                                If Not Exists(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta & "\SAT\INTEGRACAO\") Then
                                    CreateDirectory(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta & "\SAT\INTEGRACAO\")
                                End If

                                ' The main copy always goes to the SAT folder as <key>-CFe.XML;
                                ' File.WriteAllText replaces an existing file of that name.
                                File.WriteAllText(DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta & "\SAT\" & ChaveAcesso & "-CFe.XML", XML)

                                Funcoes.GravaLogOperacao("", "", "Salvando o XML" & ChaveAcesso & " Na Pasta.", ArquivoLogOperacaoDownloadSATNFC)
                                ' The counter rises only after the main file is written.
                                QtdeXMLSAT = QtdeXMLSAT + 1

                                ' Both paths are recomputed per coupon because the month folder
                                ' can change from row to row; the cancellation block below reuses
                                ' them.
                                XMLGoodPath = DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta & "\SAT\"
                                XMLGoodPath.Replace("\\", "\").Replace("\\", "\")

                                XMLIntegracao = DownloadPathSATNFC & "\Lojas\" & Caixa.CaixaEntrada & "\" & MesPasta & "\SAT\INTEGRACAO\"
                                XMLIntegracao.Replace("\\", "\").Replace("\\", "\")


                                If ExecutarBuddyWin = "S" Then
                                    ' With BuddyWin on, a second copy lands in INTEGRACAO for
                                    ' import. The folder is recorded once, so coupons from two
                                    ' months of one mailbox yield two scan folders.
                                    File.WriteAllText(XMLGoodPath & "\" & ChaveAcesso & "-CFe.XML", XML)
                                    File.WriteAllText(XMLIntegracao & "\" & ChaveAcesso & "-CFe.XML", XML)
                                    If Not PastasIntegracao.Contains(XMLIntegracao) Then PastasIntegracao.Add(XMLIntegracao)
                                End If

                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o XML da Chave" & ChaveAcesso & " da CaixaEntrada: " & Caixa.CaixaEntrada & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                            End Try

                            ' A cancellation XML is saved next to the main file with a "CAN-"
                            ' prefix and counted too, so QtdeXMLSAT counts files, not coupons. For
                            ' example, three coupons with one cancellation give 4.
                            If XMLCanc.Trim.Length <> 0 Then
                                Try
                                    File.WriteAllText(XMLGoodPath & "\CAN-" & ChaveAcesso & "-CFe.XML", XMLCanc)

                                    QtdeXMLSAT = QtdeXMLSAT + 1
                                    If ExecutarBuddyWin = "S" Then
                                        Funcoes.GravaLogOperacao("", "", "Salvando o XML" & ChaveAcesso & " Na Pasta.", ArquivoLogOperacaoDownloadSATNFC)
                                        File.WriteAllText(XMLIntegracao & "\CAN-" & ChaveAcesso & "-CFe.XML", XMLCanc)
                                    End If

                                Catch ex As Exception
                                    Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o XML de Cancelamento da Chave" & ChaveAcesso & " da CaixaEntrada: " & Caixa.CaixaEntrada & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadSATNFC)
                                End Try
                            End If
                        End If
                    Next

                    ' QtdeXMLSAT is never reset between mailboxes, so this shows the running total
                    ' for the run so far.
                    Funcoes.GravaLogOperacao("", "", "Foram Extraidos " & QtdeXMLSAT & " XMLs Na Pasta.", ArquivoLogOperacaoDownloadSATNFC)
                End If

                ' The import step runs per mailbox, right after that mailbox's XMLs are written,
                ' and only in XML mode with a download path and BuddyWin enabled.
                If DownloadPathSATNFC.Trim.Length <> 0 And ExecutarBuddyWin = "S" And TipoExtracaoSATNFC = "XML" Then
                    ' Every INTEGRACAO folder written for this mailbox is scanned.
                    Dim ListaXMLsAReceber As New List(Of String)
                    For Each PastaIntegracao As String In PastasIntegracao
                        ' Picks up every .XML file present in each folder, not only those written
                        ' in this pass.
                        ListaXMLsAReceber.AddRange(Directory.GetFiles(PastaIntegracao.Trim, "*.XML", SearchOption.TopDirectoryOnly))
                    Next
                    Dim XMLsAReceber() As String = ListaXMLsAReceber.ToArray()

                    Funcoes.GravaLogOperacao("", "", "Iniciando BuddyWin.", ArquivoLogOperacaoDownloadSATNFC)

                    ' Connection and behaviour settings for the import program come from the
                    ' BUDDYWIN section of IniFile and are trimmed before use.
                    Dim FullPathImportacaoInt As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Caminho", "Z:\Buddywin\Aplicativos\Importacao.UI.Windows.exe"))

                    Dim BuddyWinServerInt As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Server", "192.168.16.3"))
                    Dim BuddyWinPortaInt As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Porta", "5432"))
                    Dim BuddyWinUsuarioInt As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Usuario", "postgres"))
                    Dim BuddyWinSenhaInt As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Senha", ""))
                    Dim BuddyWinBancoDadosInt As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "BancoDados", "postoexemplo"))
                    Dim BuddyWinAutomaticaInt As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Automatica", "true"))

                    ' Files are imported one at a time in the order collected.
                    For Arquivo As Int32 = 0 To XMLsAReceber.Length - 1
                        Funcoes.GravaLogOperacao("", "", "BuddyWin Producessando o Documento " & XMLsAReceber(Arquivo), ArquivoLogOperacaoDownloadSATNFC)

                        ' The command is the program path followed by three quoted groups: the
                        ' import type, the database settings joined by "|", and the automatic flag
                        ' with the file path.
                        Dim cmdInt As String = ""
                        cmdInt += FullPathImportacaoInt & " "
                        cmdInt += """|tipoimportacao=3"" "
                        cmdInt += """|server=" & BuddyWinServerInt
                        cmdInt += "|porta=" & BuddyWinPortaInt
                        cmdInt += "|usuario=" & BuddyWinUsuarioInt
                        cmdInt += "|senha=" & BuddyWinSenhaInt
                        cmdInt += "|bancodados=" & BuddyWinBancoDadosInt & """ "

                        cmdInt += """|automatica=" & BuddyWinAutomaticaInt
                        cmdInt += "|arquivo=" & XMLsAReceber(Arquivo) & """"

                        Try
                            ' Passing True makes Shell wait until the program exits, so the file
                            ' is not deleted while it is still being imported.
                            Shell(cmdInt, AppWinStyle.NormalFocus, True)
                        Catch ex As Exception
                            ' The bare file name is the last backslash segment; for example
                            ' "...\SAT\INTEGRACAO\ABC-CFe.XML" gives "ABC-CFe.XML".
                            Dim CaminhoCompleto() As String = XMLsAReceber(Arquivo).Split("\"c)
                            Dim ArquivoSoNome As String = CaminhoCompleto(XMLsAReceber(Arquivo).Split("\"c).Length - 1)
                            ' File.Copy overwrites any file of the same name already in
                            ' ERROS.
                            File.Copy(XMLsAReceber(Arquivo), XMLErrorPath & "\" & ArquivoSoNome, True)
                            Funcoes.GravaLogOperacao("", "", "BuddyWin ERRO no Documento " & XMLsAReceber(Arquivo), ArquivoLogOperacaoDownloadSATNFC)
                        Finally
                            ' The INTEGRACAO copy is deleted whether the import ran or failed, so
                            ' each file is offered once; the copy in the SAT folder stays.
                            File.Delete(XMLsAReceber(Arquivo))
                            Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizou o Documento " & XMLsAReceber(Arquivo), ArquivoLogOperacaoDownloadSATNFC)
                        End Try
                    Next

                    Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizado.", ArquivoLogOperacaoDownloadSATNFC)
                End If
            End If

PulaCaixaEntrada:
        Next
        Finally
            ' Closes the last mailbox connection however the loop ended.
            If ConnectionCentralizador.State = ConnectionState.Open Then ConnectionCentralizador.Close()
        End Try

        Try


            ' In spreadsheet mode with per-mailbox files off, the single combined spreadsheet is
            ' written here, after every mailbox has added its rows.
            If TipoExtracaoSATNFC = "PLANILHA" Then

                ' Per-mailbox mode, or an empty table, leads to the no-records log line instead of
                ' a file.
                If ArquivosCaixaEntrada = "N" And ds.Tables("Tabela").Rows.Count > 0 Then
                    Funcoes.GravaLogOperacao("", "", "Salvando no Excel...", ArquivoLogOperacaoDownloadSATNFC)
                    SalvaExcelSAT(ds, ArquivoLogOperacaoDownloadSATNFC, BodyCaixaEntrada, datahoraExecucaoSATNFC)
                Else
                    Funcoes.GravaLogOperacao("", "", "Não há registros para criação do arquivo.", ArquivoLogOperacaoDownloadSATNFC)
                End If

            End If

            ' Logs the run-wide total of rows or XML files counted across all mailboxes.
            Funcoes.GravaLogOperacao("", "", "FIM do Processamento - Qtde de notas Extraidas: " & QtdeXMLSAT.ToString.Trim, ArquivoLogOperacaoDownloadSATNFC)
        Catch ex As Exception
            Funcoes.GravaLogOperacao("", "", "Erro ao Processar Centralizador: " & " - CaixaEntrada: " & " - Erro: " & ex.Message.Trim, ArquivoLogOperacaoDownloadSATNFC)
        Finally
            ' The state check makes this second close harmless when the connection is already
            ' closed.
            If ConnectionCentralizador.State = ConnectionState.Open Then ConnectionCentralizador.Close()
        End Try

' Early exits land here: a missing or inactive user, or a folder that could not be created.
FimProcessamento:
        '***************************************************************************************
        Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Sub -> ProcessarDownloadExtracaoSAT)======================================================================================================", ArquivoLogOperacaoDownloadSATNFC)
        '***************************************************************************************


    End Sub
#End Region

End Class
