' Exports NF-e cancellation events (tpEvento 110111) as XML files, one inbox at a time, for the
' inboxes the configured user may access. It first checks the user and prepares a scratch folder
' tree. Then, for each inbox, it reads the rows not yet marked as extracted from RFDNFEEVE. For
' each row it writes a working copy, can pass the working folder's files to an external importer
' through Shell, and saves a final "-canc.XML" file. Depending on the destination it can also
' e-mail that file, and it then stamps DataHoraExtracaoXML so the row is not selected again. Every
' stage writes to the given operation log, and the GoTo labels ProximaCaixaEntrada and
' FimProcessamento are the shared exits.
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb
Imports TORROREXFuncoes

Partial Public Class RFDMonitorTransmissao


    Private Sub ProcessarExtracaoEventoCancelamentoNFE(ByVal ArquivoLogOperacaoDownloadEveCancNFE As String, ByVal DataHoraExtracaoEveCancNFE As String)

        Funcoes.GravaLogOperacao("", "", "===INICIO DE PROCESSAMENTO===(Sub -> ProcessarExtracaoEventoCancancelamentoNFE)======================================================================================================", ArquivoLogOperacaoDownloadEveCancNFE)

        Funcoes.GravaLogOperacao("", "", "Executando para o Destino: " & IIf(DownloadDestinoEveCancNFE = "PASTA", DownloadPathEveCancNFE, DownloadEmailEveCancNFE), ArquivoLogOperacaoDownloadEveCancNFE)

        Funcoes.GravaLogOperacao("", "", "Fixando a Data de Processamento da Extração Evento Cancelamento NFE em: " & DataHoraExtracaoEveCancNFE, ArquivoLogOperacaoDownloadEveCancNFE)

        ''Listar as Caixas Permitidas do Usuario para Processamento de Download de Xml
        Funcoes.GravaLogOperacao("", "", "Selecionando Caixas de Entrada do Usuario: " & DownloadUsuarioEveCancNFE, ArquivoLogOperacaoDownloadEveCancNFE)

        ''Montar a Connection  
        Dim Conectar As String = Funcoes.RetornaProviderDatabaseMYGASGER(ServidorCelera, "Robo Download Evento Cancelamento NFE", LogadoAmbienteHomologacao)

        ''Objeto de Seguranca
        Dim SegurancaUsuario As New TORROREXFuncoes.Seguranca("")
        ' A failed permission lookup or a status other than "A" ends the run before any folder or
        ' database work, jumping straight to the closing log line.
        If SegurancaUsuario.TrazerPermissoesDefault(Conectar, DownloadUsuarioEveCancNFE, Nothing) = False Then
            Funcoes.GravaLogOperacao("", "", "Usuario Não Mais Existente: " & DownloadUsuarioEveCancNFE, ArquivoLogOperacaoDownloadEveCancNFE)
            GoTo FimProcessamento
        End If
        If SegurancaUsuario.Status <> "A" Then
            Funcoes.GravaLogOperacao("", "", "Status do Usuario Não Está Ativo: " & DownloadUsuarioEveCancNFE, ArquivoLogOperacaoDownloadEveCancNFE)
            GoTo FimProcessamento
        End If

        ''Trazer as Caixas de Entrada Permitidas da Usuário
        Dim ucx As New TORROREXFuncoes.UniversoCaixasEntradasPermitidas(Conectar, "GFE", DownloadUsuarioEveCancNFE, SegurancaUsuario.PerfilUsuario)


        ' The inbox list is fixed here; each entry carries its own centralizer and server, so
        ' every pass of the loop below builds a new connection string.
        Funcoes.GravaLogOperacao("", "", "Qtde de Caixas Permitias ao Usuario a serem Processadas: " & ucx.ListaCaixaEntradaPermitidas.Count, ArquivoLogOperacaoDownloadEveCancNFE)

        ' One connection and one command are reused for every inbox and every query. The
        ' connection must be closed before its ConnectionString is replaced, which the Finally at
        ' the end of each inbox pass does. A CommandTimeout of 0 means no time limit.
        Dim Conn As New System.Data.OleDb.OleDbConnection
        Dim Cmm As New System.Data.OleDb.OleDbCommand
        Dim Sql As String = ""
        Dim CmmUpd As New System.Data.OleDb.OleDbCommand
        Cmm.Connection = Conn
        Cmm.CommandTimeout = 0
        CmmUpd.Connection = Conn
        CmmUpd.CommandTimeout = 0

        Dim PathRascunho As String = ""
        Dim PathRascunhoRaiz As String = ""
        Dim PathExtracao As String = ""
        Dim DataEvento As String = ""
        Dim ChaveAcessoDocumento As String = ""
        Dim Tipo As String = ""
        Dim DescricaoRegistro As String = ""
        Dim Conteudo As String = ""
        Dim TipoDocumento As String = ""
        Dim TipoExtracao As String = ""
        Dim ConteudoEstaCorrompido As Boolean = False
        Dim Dados As String = ""
        Dim Session As String = ""
        ' DataHoraExtracaoEveCancNFE must parse as a date. Otherwise CDate throws here, before any
        ' folder is created, and the exception leaves the Sub.
        Dim AssuntoEmail As String = "Segue Anexo referente ao Processamento Ocorrido em: " & _
                                     " ATE " & Format(CDate(DataHoraExtracaoEveCancNFE), "dd/MM/yyyy HH:mm")
        Dim QtdeLidos As Integer = 0

        Dim DiaEmissaoNotaFiscal As String = ""
        Dim MesEmissaoNotaFiscal As String = ""
        Dim AnoEmissaoNotaFiscal As String = ""
        Dim DataEmissaoNotaFiscal As String = ""
        Dim PathBuddyWin As String = ""
        Dim PathBuddyWinErros As String = ""
        Dim pastaObrigatoria As String = ""

        ''Criação do Path Raiz para todos os documentos
        Try

            ''Validacao se existe o Path
            If DownloadPathEveCancNFE.Length > 0 Then
                ' With an empty download path the scratch tree falls back to the fixed drive
                ' folder, so the root becomes "C:\BuddyWin\RascunhoEveCancNFE".
                PathRascunho = DownloadPathEveCancNFE
            Else
                PathRascunho = "C:\BuddyWin"
            End If

            ''Criar Pasta de Cliente se nao existir
            If Directory.Exists(PathRascunho) = False Then Directory.CreateDirectory(PathRascunho)
            PathRascunho += "\RascunhoEveCancNFE"
            If Directory.Exists(PathRascunho) = False Then Directory.CreateDirectory(PathRascunho)

            ''Limpar o Diretório de Trabalho
            ' The copies kept in the ERROS folders stay.
            Dim lstArquivosDeTrabalho As String() = Directory.GetFiles(PathRascunho, "*.xml", SearchOption.AllDirectories)
            ' The search covers every subfolder, including the inbox and month folders left by
            ' earlier runs. The "\ERROS\" test ignores case, so only files under an ERROS folder
            ' are kept.
            For f As Integer = 0 To lstArquivosDeTrabalho.Length - 1
                If lstArquivosDeTrabalho(f).IndexOf("\ERROS\", StringComparison.OrdinalIgnoreCase) < 0 Then File.Delete(lstArquivosDeTrabalho(f).Trim())
            Next

            ''Criando Pasta Para BuddyWin na Área de Trabalho
            PathBuddyWin = PathRascunho & "\BuddyWinEveCancNFE"
            PathBuddyWin.Replace("\\", "\").Replace("\\", "\")
            If Directory.Exists(PathBuddyWin) = False Then
                Directory.CreateDirectory(PathBuddyWin)
                Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & PathBuddyWin, ArquivoLogOperacaoDownloadEveCancNFE)
            End If
            ' pastaObrigatoria is reassigned for each inbox further down. This root-level ERROS
            ' folder only matters until the first inbox is reached.
            pastaObrigatoria = PathBuddyWin & "\ERROS"
            If Directory.Exists(pastaObrigatoria) = False Then
                Directory.CreateDirectory(pastaObrigatoria)
                Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & pastaObrigatoria, ArquivoLogOperacaoDownloadEveCancNFE)
            End If

        Catch ex As Exception
            Funcoes.GravaLogOperacao("", "", "Erro ao Criar ou Limpar o Diretorio de Rascunho: " & PathRascunho & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFE)
            Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFE)
            ' Any failure while creating or cleaning the scratch tree stops the whole run, because
            ' no inbox can be processed without it.
            GoTo FimProcessamento
        End Try

        ' The root is saved because PathRascunho is overwritten per inbox. Without the saved root,
        ' each inbox folder would nest inside the previous one.
        PathRascunhoRaiz = PathRascunho

        ''Exportar o XML do Archive
        For Each CxEn As TORROREXFuncoes.UniversoCaixasEntradasPermitidas.CaixaEntradaDadosBasicos In ucx.ListaCaixaEntradaPermitidas

            Conectar = Funcoes.RetornaProviderDatabaseCentralizador(CxEn.Centralizador, CxEn.TipoBase, CxEn.ServidorLocalRemoto, "", DownloadUsuarioEveCancNFE, "", "")
            Funcoes.GravaLogOperacao("", "", "INICIO do Processamento  do Centralizador: " & CxEn.Centralizador & " - CaixaEntrada: " & CxEn.CaixaEntrada & " - " & CxEn.NomeCaixaEntrada, ArquivoLogOperacaoDownloadEveCancNFE)

            ''Criar as Pastas por Caixa de Entrada
            If PathRascunho.Trim.Length <> 0 Then
                ' Each inbox gets its own folder under the root, with its own BuddyWinEveCancNFE
                ' and ERROS subfolders. From here on, PathBuddyWin and pastaObrigatoria point at
                ' the current inbox.
                PathRascunho = PathRascunhoRaiz & "\" & CxEn.CaixaEntrada
                Try
                    ''Criar Pasta de Cliente se nao existir
                    If Directory.Exists(PathRascunho) = False Then Directory.CreateDirectory(PathRascunho)
                    ''Criando Pasta Para BuddyWin na Área de Trabalho
                    PathBuddyWin = PathRascunho & "\BuddyWinEveCancNFE"
                    PathBuddyWin.Replace("\\", "\").Replace("\\", "\")
                    If Directory.Exists(PathBuddyWin) = False Then
                        Directory.CreateDirectory(PathBuddyWin)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin : " & PathBuddyWin, ArquivoLogOperacaoDownloadEveCancNFE)
                    End If
                    pastaObrigatoria = PathBuddyWin & "\ERROS"
                    If Directory.Exists(pastaObrigatoria) = False Then
                        Directory.CreateDirectory(pastaObrigatoria)
                        Funcoes.GravaLogOperacao("", "", "Criado Diretório BuddyWin Erros: " & pastaObrigatoria, ArquivoLogOperacaoDownloadEveCancNFE)
                    End If
                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathRascunho & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFE)
                    Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFE)
                    GoTo FimProcessamento
                End Try
            End If

            Try

                ''Fixar a ConnectionString
                Conn.ConnectionString = Conectar
                ' Open is called only when the connection is closed. The Finally of the previous
                ' pass guarantees that state, so the new connection string takes effect.
                If Conn.State = ConnectionState.Closed Then Conn.Open()
                QtdeLidos = 0
                PathExtracao = ""
                Cmm.Parameters.Clear()
                ' OleDb parameters are positional. Each "?" is filled by the parameters in the
                ' order they are added, and their names are ignored, so every AddWithValue must
                ' follow the order of the placeholders in the SQL text.
                Sql = "select distinct * "
                Sql &= " FROM RFDNFEEVE WITH (NOLOCK)"
                Sql &= " WHERE CaixaEntrada = ?"
                Cmm.Parameters.AddWithValue("@CaixaEntrada", CxEn.CaixaEntrada)
                Sql &= " and LEN(isnull(EventoXML, '')) > 0 "
                Sql &= " and tpEvento = '110111' "
                ' There are three selection modes, all limited to rows not yet marked. With a
                ' last-download time, rows with DataEvento at or after it are taken. With only an
                ' implantation time, rows from implantation to now are taken. With neither, every
                ' unmarked row is taken. Dates are passed as "yyyy/MM/dd HH:mm" strings.
                If DataHoraUltimoDownloadEveCancNFE.Length <> 0 Then
                    Sql &= " and DataHoraExtracaoXML IS NULL "
                    Sql &= " and DataEvento >= ?"
                    Cmm.Parameters.AddWithValue("@DataEvento", Format(CDate(DataHoraUltimoDownloadEveCancNFE), "yyyy/MM/dd HH:mm"))
                ElseIf DataHoraImplantacaoDownloadEveCancNFE.Length <> 0 Then
                    ' With no last-download time but an implantation time, this selects
                    ' unmarked rows dated from implantation up to now.
                    Sql &= " and DataHoraExtracaoXML IS NULL "
                    Sql &= " and DataEvento between ?"
                    Cmm.Parameters.AddWithValue("@DataInicio", Format(CDate(DataHoraImplantacaoDownloadEveCancNFE), "yyyy/MM/dd HH:mm"))
                    Sql &= " and ?"
                    ' The upper bound is fixed when the query is built; events dated later
                    ' are outside it.
                    Cmm.Parameters.AddWithValue("@DataFim", Format(Now(), "yyyy/MM/dd HH:mm"))
                Else
                    Sql &= " and DataHoraExtracaoXML IS NULL "
                End If
                Sql &= " order by CaixaEntrada, ChaveAcessoNFE"
                Cmm.CommandText = Sql

                Dim Ds = New DataSet
                Dim Da = New OleDb.OleDbDataAdapter()
                Da.SelectCommand = Cmm
                Da.Fill(Ds, "Tabela")

                ' With no rows, control jumps to the end-of-inbox log line, which then reports a
                ' count of 0, and the Finally still closes the connection.
                If Ds.Tables("Tabela").Rows.Count = 0 Then
                    Funcoes.GravaLogOperacao("", "", "Não Existem Eventos de Cancelamento NFE a Serem Emportados.", ArquivoLogOperacaoDownloadEveCancNFE)
                    GoTo ProximaCaixaEntrada
                End If

                ' QtdeLidos counts rows read, not files written. This value is what the
                ' end-of-inbox log reports.
                QtdeLidos = Ds.Tables("Tabela").Rows.Count
                Funcoes.GravaLogOperacao("", "", QtdeLidos & " Eventos a Serem Exportados.", ArquivoLogOperacaoDownloadEveCancNFE)

                ''Lendo Cada Registro
                For Lidos As Integer = 0 To Ds.Tables("Tabela").Rows.Count - 1
                    ''Fixar as Variaveis de Trabalho
                    AnoEmissaoNotaFiscal = Format(CDate(Ds.Tables("Tabela").Rows(Lidos)("DataEvento").ToString.Trim()), "MM-yyyy")
                    ChaveAcessoDocumento = Ds.Tables("Tabela").Rows(Lidos)("ChaveAcessoNFE").ToString.Trim()
                    Conteudo = Ds.Tables("Tabela").Rows(Lidos)("EventoXML").ToString.Trim()
                    ConteudoEstaCorrompido = False

                    Dim versao As String = "1.10"
                    ' IndexOf is zero-based and Mid is one-based, so the +9 start skips the 8
                    ' characters of versao=" and takes the next four. For versao="1.00" this gives
                    ' 1.00; without the attribute the default "1.10" stays.
                    If Conteudo.IndexOf("versao") >= 0 Then versao = Mid(Conteudo, Conteudo.IndexOf("versao") + 9, 4)

                    If Conteudo.Trim.Length = 0 Then
                        Funcoes.GravaLogOperacao("", "", "Erro ao Buscar os Evento Cancelamento NFE no Archive da CaixaEntrada: " & CxEn.CaixaEntrada & " - Chave Acesso : " & ChaveAcessoDocumento & " - Erro: XML do Evento Cancelamento NFE Não Localizado", ArquivoLogOperacaoDownloadEveCancNFE)
                        ' Content that is only whitespace stops the loop for this inbox. Later
                        ' rows are not read, and this row stays unmarked.
                        Exit For
                    End If

                    ''Aplicar os Filtros nos Dados Provenientes do Archive
                    TipoDocumento = "2"
                    TipoExtracao = "1"

                    ''Para Identificação do Arquivo Ter o Direcionamento Entrada/Saida
                    PathExtracao = ""
                    ' With TipoDocumento set to "2", the path is built under the inbox folder as
                    ' <inbox>\<MM-yyyy>\SAIDA\<key>-canc.XML. This value is replaced before the
                    ' final file is written.
                    If AnoEmissaoNotaFiscal.Length > 0 Then
                        If TipoDocumento = "X" Then
                            If Directory.Exists(PathRascunho & "\" & AnoEmissaoNotaFiscal & "\ENTRADA\") = False Then Directory.CreateDirectory(PathRascunho & "\" & AnoEmissaoNotaFiscal & "\ENTRADA\")
                            PathExtracao = PathRascunho & "\" & AnoEmissaoNotaFiscal & "\ENTRADA\" & ChaveAcessoDocumento & "-canc.XML"
                        Else
                            If Directory.Exists(PathRascunho & "\" & AnoEmissaoNotaFiscal & "\SAIDA\") = False Then Directory.CreateDirectory(PathRascunho & "\" & AnoEmissaoNotaFiscal & "\SAIDA\")
                            PathExtracao = PathRascunho & "\" & AnoEmissaoNotaFiscal & "\SAIDA\" & ChaveAcessoDocumento & "-canc.XML"
                        End If
                    Else
                        If TipoDocumento = "X" Then
                            PathExtracao = PathRascunho & "\ENTRADA\" & ChaveAcessoDocumento & "-canc.XML"
                        Else
                            PathExtracao = PathRascunho & "\SAIDA\" & ChaveAcessoDocumento & "-canc.XML"
                        End If
                    End If

                    ''Cada XML será Salvao na Pasta do BuddyWin (Independente de Conteudo)
                    ''Vamos Salvar o XML Diretamentre Na Pasta de Trabalho do BuddyWin
                    File.WriteAllText(PathBuddyWin & "\" & ChaveAcessoDocumento & ".XML", Conteudo)
                    Funcoes.GravaLogOperacao("", "", "BuddyWin Copiou o Documento: " & ChaveAcessoDocumento & ".XML Para a Pasta do BuddyWin", ArquivoLogOperacaoDownloadEveCancNFE)

                    ''Se Exportacao para o BuddyWin esta Habilitado Eu irei Capturar o Path da NFE para que seja Processado pelo BuddyWin
                    If PathRascunho.Trim.Length <> 0 And ExecutarBuddyWin = "S" Then

                        ''Trazer todos os Arquivos XML para o Buddywin
                        Dim lstArquivos As String() = Directory.GetFiles(PathBuddyWin.Trim(), "*.XML", SearchOption.TopDirectoryOnly)

                        Funcoes.GravaLogOperacao("", "", "INICIO do Processamento BuddyWin no Centralizador: " & CxEn.Centralizador & " - CaixaEntrada: " & CxEn.CaixaEntrada & " - " & CxEn.NomeCaixaEntrada, ArquivoLogOperacaoDownloadEveCancNFE)

                        ''Os Dados Abaixo são Comuns a todas as Máquinas
                        Dim caminho As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Caminho", "Z:\Buddywin\Aplicativos\Importacao.UI.Windows.exe"))
                        Dim ip As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Server", "192.168.16.3"))
                        Dim porta As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Porta", "5432"))
                        Dim usuario As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Usuario", "postgres"))
                        Dim senha As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Senha", ""))
                        Dim banco As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "BancoDados", "clientemodelo"))

                        Dim automatica As String = Trim(Funcoes.INIRead(IniFile, "BUDDYWIN", "Automatica", "true"))

                        ''Chamar o Processo de Inclusão dos Arquivos no Buddywin caso Geracao seja Ativo.
                        For i = 0 To lstArquivos.Length - 1

                            Funcoes.GravaLogOperacao("", "", "BuddyWin Producessando o Documento : " & PathExtracao, ArquivoLogOperacaoDownloadEveCancNFE)

                            'tipoimportacao
                            'server
                            'porta
                            'usuario
                            'senha
                            'bancodados
                            'automatica --> true -> processa sozinho, deixar um pouco em aberto para conferencia manual.
                            'arquivo  

                            Dim parametro As String = ""
                            parametro &= caminho & " "
                            parametro &= """|tipoimportacao=1"" "
                            parametro &= """|server=" & ip
                            parametro &= "|porta=" & porta
                            parametro &= "|usuario=" & usuario
                            parametro &= "|senha=" & senha
                            parametro &= "|bancodados=" & banco & """ "
                            parametro &= """|automatica=" & automatica
                            parametro &= "|arquivo=" & lstArquivos(i) & """"

                            Try
                                ' Passing True for Wait blocks until the external process ends, so
                                ' each file is imported before the next one starts. The Catch only
                                ' sees exceptions raised while starting the process.
                                Shell(parametro, Microsoft.VisualBasic.AppWinStyle.NormalFocus, True)

                            Catch ex As Exception
                                ''Mover o Arquivo para Pasta BuddWinEvents\ERROS ==> o Arquivo que Foi Para o BuddyWin ainda com erro
                                Dim nomeArquivo = lstArquivos(i).Split("\")(lstArquivos(i).Split("\").Length - 1)
                                ' File.Copy overwrites a file of the same name already in
                                ' ERROS; Finally then deletes the working file.
                                File.Copy(lstArquivos(i), pastaObrigatoria & "\" & nomeArquivo, True)
                                Funcoes.GravaLogOperacao("", "", "BuddyWin ERRO no Documento: " & PathExtracao, ArquivoLogOperacaoDownloadEveCancNFE)
                            Finally
                                ''Excluir o Arquivo de Trabalho
                                File.Delete(lstArquivos(i))
                                Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizou o Documento: " & PathExtracao, ArquivoLogOperacaoDownloadEveCancNFE)
                            End Try

                        Next

                        Funcoes.GravaLogOperacao("", "", "BuddyWin Finalizado: " & PathExtracao, ArquivoLogOperacaoDownloadEveCancNFE)

                    End If

                    ''Savar o Arquivo na Pasta de Extração
                    Try
                        ' The final copy goes under the root, not the mailbox folder, so all
                        ' mailboxes share one month folder. A repeated key overwrites the
                        ' earlier file because CreateText truncates it. With the folder
                        ' destination the root is the download folder itself, outside the
                        ' scratch root whose xml files the next run's start-up cleanup deletes.
                        PathExtracao = IIf(DownloadDestinoEveCancNFE = "PASTA", PathRascunhoRaiz.Substring(0, PathRascunhoRaiz.LastIndexOf("\")), PathRascunhoRaiz) & "\" & AnoEmissaoNotaFiscal
                        '' Criando a Pasta Ano Caseela Não Exista
                        Try
                            If Directory.Exists(PathExtracao) = False Then Directory.CreateDirectory(PathExtracao)
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathExtracao & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFE)
                            Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFE)
                            ' A GoTo out of these nested Try blocks still runs the Finally of the
                            ' inbox pass, so the connection is closed before the run ends.
                            GoTo FimProcessamento
                        End Try

                        ''Criar a Pasta de Entrada ou Saida, caso nao exista
                        If TipoDocumento = "X" Then
                            PathExtracao += "\ENTRADA"
                        Else
                            PathExtracao += "\SAIDA"
                        End If
                        Try
                            If Directory.Exists(PathExtracao) = False Then Directory.CreateDirectory(PathExtracao)
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao Criar a Pasta para a Caixa de Entrada: " & PathExtracao & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFE)
                            Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFE)
                            GoTo FimProcessamento
                        End Try

                        ''Salvar o arquivo na Pasta 
                        PathExtracao = PathExtracao & "\" & ChaveAcessoDocumento & "-canc.XML"
                        ' The writer is closed in Finally so the file handle is released even if
                        ' Write throws. The e-mail step below attaches this same file.
                        Dim AquivoXML As StreamWriter = File.CreateText(PathExtracao)
                        Try
                            AquivoXML.Write(Conteudo)
                            AquivoXML.Flush()
                        Finally
                            AquivoXML.Close()
                        End Try

                        ' When the destination is PASTA, no e-mail is sent even if
                        ' DownloadEmailEveCancNFE is filled in. The file is only logged and the row is
                        ' marked.
                        If DownloadDestinoEveCancNFE = "PASTA" Then
                            Funcoes.GravaLogOperacao("", "", "CaixaEntrada: " & CxEn.CaixaEntrada & " - Arquivo Salvo: " & PathExtracao, ArquivoLogOperacaoDownloadEveCancNFE)
                            ConteudoEstaCorrompido = True
                        ElseIf DownloadEmailEveCancNFE.Trim.Length <> 0 Then
                            Try
                                ' The saved file is the attachment. The sender, subject text and
                                ' body built earlier are the same for every message of the run.
                                Funcoes.EnviaEmail(DownloadEmailSMTP, DownloadEmailPorta, DownloadEmailUsuario, DownloadEmailSenha, DownloadEmailAutenticacao, _
                                                   PathExtracao, "rfdmonitor@empresamodelo.example", DownloadEmailEveCancNFE, _
                                                   "", "", "XML Baixado da Base do e-Malote da Empresa Modelo", AssuntoEmail, "", "", False)
                                Funcoes.GravaLogOperacao("", "", "Email Enviado com Sucesso com o Evento Cancelamento NFE da CaixaEntrada: " & CxEn.CaixaEntrada & " - Arquivo: " & PathExtracao & " - Email: " & DownloadEmailEveCancNFE, ArquivoLogOperacaoDownloadEveCancNFE)

                                ConteudoEstaCorrompido = True

                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", "", "Erro ao Enviar o Email com o Evento Cancelamento NFE da CaixaEntrada: " & CxEn.CaixaEntrada & " - Arquivo: " & PathExtracao & " - Email: " & DownloadEmailEveCancNFE & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFE)
                                ' A send failure skips the remaining rows of this inbox. The row
                                ' is not marked, so the next run selects it again.
                                GoTo ProximaCaixaEntrada
                            End Try
                        End If

                        ''Marcar o Evento como Extraido
                        Try
                            ' The same command that ran the SELECT is reused. Its parameters are
                            ' cleared so the two "?" below receive only the inbox and the access
                            ' key, in that order.
                            Cmm.Parameters.Clear()
                            Sql = "UPDATE RFDNFEEVE SET DataHoraExtracaoXML = GETDATE()"
                            Sql &= " WHERE CaixaEntrada = ?"
                            Cmm.Parameters.AddWithValue("@CaixaEntrada", CxEn.CaixaEntrada)
                            Sql &= " AND ChaveAcessoNFE = ?"
                            Cmm.Parameters.AddWithValue("@ChaveAcessoNFE", ChaveAcessoDocumento)
                            Sql &= " AND tpEvento = '110111'"
                            Cmm.CommandText = Sql
                            ' This UPDATE matches on mailbox, access key and event type, so
                            ' only the 110111 rows with that key in the mailbox are marked.
                            Cmm.ExecuteNonQuery()
                            Funcoes.GravaLogOperacao("", "", "Chave Acesso" & ChaveAcessoDocumento & "Atualizada Com Sucesso.", ArquivoLogOperacaoDownloadEveCancNFE)
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Documento como Extraido: " & PathExtracao & "  - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFE)
                            Funcoes.GravaLogOperacao("", "", "Processamento Interrompido.", ArquivoLogOperacaoDownloadEveCancNFE)
                            ' A failure to mark a row ends the whole run rather than just the
                            ' inbox, because continuing would leave saved files whose rows are
                            ' still selectable.
                            GoTo FimProcessamento
                        End Try

                    Catch ex As Exception
                        ' Any other error while saving this row is logged and the loop moves on to
                        ' the next row. The row stays unmarked for a later run.
                        Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Evento Cancelamento NFE da CaixaEntrada: " & CxEn.CaixaEntrada & " - Arquivo: " & PathExtracao & " - Erro: " & ex.Message, ArquivoLogOperacaoDownloadEveCancNFE)
                    End Try


                Next Lidos


' Three paths reach this label: the end of the row loop, an empty result, and a failed e-mail. All
' three log the inbox end with QtdeLidos.
ProximaCaixaEntrada:
                Funcoes.GravaLogOperacao("", "", "FIM do Processamento do Centralizador: " & CxEn.Centralizador & " - CaixaEntrada: " & CxEn.CaixaEntrada & " - " & CxEn.NomeCaixaEntrada & " - Qtde de NFEs Extraidos: " & QtdeLidos.ToString.Trim(), ArquivoLogOperacaoDownloadEveCancNFE)

            Catch ex As Exception
                ' A query, connection or date-conversion error ends only the current inbox. The
                ' For Each continues with the next inbox and its own connection string.
                Funcoes.GravaLogOperacao("", "", "Erro ao Processar Centralizador: " & CxEn.Centralizador & " - CaixaEntrada: " & CxEn.CaixaEntrada & " - Erro: " & ex.Message.Trim(), ArquivoLogOperacaoDownloadEveCancNFE)
            Finally
                If Conn.State = ConnectionState.Open Then Conn.Close()
            End Try

        Next

' Every early exit lands here, and so does the normal end after the last inbox, so the closing
' marker is always written to the operation log.
FimProcessamento:
        Funcoes.GravaLogOperacao("", "", "===FIM DE PROCESSAMENTO===(Sub -> ProcessarExtracaoEventoCancancelamentoNFE)======================================================================================================", ArquivoLogOperacaoDownloadEveCancNFE)
    End Sub

End Class
