Imports System.IO
Imports TORROREXFuncoes
Imports TORROREXFuncoes.Diversos

Partial Public Class RFDMonitorTransmissao

    ''' <summary>
    ''' Works through the files of PathCaixaEntradaUpload one at a time and logs every step to
    ''' ArquivoLogOperacao through Funcoes.GravaLogOperacao. Problems inside a file become an
    ''' outcome code for that file, while an exception that escapes to the outer Catch ends the
    ''' whole run and leaves the remaining files in place.
    ''' </summary>
    Private Sub Processamento(ByVal PathCaixaEntradaUpload As String, _
                              ByVal ArquivoLogOperacao As String)

        ' These strings are declared once for the whole run; most of the per-file ones are cleared
        ' by hand at the top of each iteration rather than by being declared again.
        Dim FimProcessamento, String_Separador(), ArquivoEntrada, Linha, RetornoSefaz, Txt, ArquivoTemporarioProcessamento, _
            TamanhoRegistroECF, DataMovto, DataInicio, DataFim, LinhaRecepcao, DataHoraRecepcaoSefaz, LogOperacaoSefaz, _
            PathBase, TipoArq, NroFabricacao As String

        ' NFiscal and CNPJ live outside the loop so that the outer Catch and the Finally banner
        ' can still log the values of the last file touched.
        Dim NFiscal As String = ""
        Dim CNPJ As String = ""
        Dim MensagemErroLogOperacao As String = ""

        ' FlagProcessado is passed to the validation and centralizer calls and read at
        ' Fim_de_Processamento; when it is True there, the outcome becomes "C" and the file stays
        ' in the inbox.
        Dim FlagProcessado As Boolean = False

        ' PrimeiroRegistroLido records that the file type has been decided and
        ' CaixaEntradaValidada that the inbox check has run; both are reset per file, so each step
        ' happens once per file.
        Dim RetificacaoAtiva, SomenteBase, PrimeiroRegistroLido, CaixaEntradaValidada, SubiuComSucessoNoSefaz As Boolean

        Dim I As Long

        Dim QtdeLinhasArquivo As Long

        ' Collects the accepted lines, each followed by CR LF; this text is what gets uploaded to
        ' the Sefaz and what is tested for emptiness.
        Dim BuffProcessamento As String

        Dim fs As System.IO.StreamReader

        Dim Encoding As System.Text.Encoding

        ' At most one of these becomes True, once the first non-E00 record is classified; a file
        ' with neither goes to the trash.
        Dim ArquivoECF, ArquivoNF1 As Boolean

        'Registro NF1
        Dim LeMov, LeIte As Boolean

        'Registros do ECF
        Dim E01, E02, E12, E13, E14, E15, E16, E17, E18, E21 As Boolean

        'Apagar arquivos
        Dim FileList As String() = Directory.GetFiles(PathCaixaEntradaUpload, "*.ZIP")

        ' UBound of an empty array is -1, so the loop body does not run when there are no
        ' archives; every .ZIP and .RAR in the top inbox folder is deleted before any file is
        ' read.
        For Index_File As Integer = 0 To UBound(FileList)

            File.Delete(FileList(Index_File))

        Next

        FileList = Directory.GetFiles(PathCaixaEntradaUpload, "*.RAR")

        For Index_File As Integer = 0 To UBound(FileList)

            File.Delete(FileList(Index_File))

        Next

        ' Code page 1252 (Windows Western European) decodes every input file, one byte per
        ' character.
        Encoding = System.Text.Encoding.GetEncoding(1252)

        ' The mode comes from the inbox path itself: a path containing "\RETIFICACAO" (matched
        ' case-sensitively) turns on rectification, and that flag is later passed to the Sefaz
        ' upload.
        RetificacaoAtiva = False

        'aqui vem os arquivos que estao retificados PathCaixaEntradaUpload
        If PathCaixaEntradaUpload.IndexOf("\RETIFICACAO") >= 0 Then
            RetificacaoAtiva = True
        End If

        'aqui vem os arquivos que estao para transmitir somente os registros da base
        SomenteBase = False
        ' A "\SOMENTEBASE" path makes every file database-only: SubirSefaz is forced to "N" after
        ' validation, so nothing is transmitted. The centralizer record is still written when
        ' OperacaoDestaInstalacao is "S".
        If PathCaixaEntradaUpload.IndexOf("\SOMENTEBASE") >= 0 Then
            SomenteBase = True
        End If

        ' Rectification reads only the top folder with no pattern. Otherwise searchPatterPadrao is
        ' applied recursively, and a blank pattern is replaced by "*.*" and kept in the field.
        ' Because the recursive search descends into subfolders, it can find files under a
        ' \SOMENTEBASE subfolder, which the loop then skips.
        If RetificacaoAtiva Then
            FileList = Directory.GetFiles(PathCaixaEntradaUpload)
        Else
            If searchPatterPadrao.Trim().Length = 0 Then
                searchPatterPadrao = "*.*"
                'leio tudo mesmo
            End If
            FileList = Directory.GetFiles(PathCaixaEntradaUpload,
                                          searchPatterPadrao, SearchOption.AllDirectories)
        End If

        Try

            If RetificacaoAtiva Then
                Funcoes.GravaLogOperacao(NFiscal, CNPJ, "===INICIO DE PROCESSAMENTO===(Sub -> Processamento / Retificação)======================================================================================================", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Executando na pasta: " & PathCaixaEntradaUpload & " ignorando searchPatterPadrao: " & searchPatterPadrao, ArquivoLogOperacao)
            ElseIf SomenteBase Then
                Funcoes.GravaLogOperacao(NFiscal, CNPJ, "===INICIO DE PROCESSAMENTO===(Sub -> Processamento / Somente Base)======================================================================================================", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Executando na pasta: " & PathCaixaEntradaUpload & " ignorando searchPatterPadrao: " & searchPatterPadrao, ArquivoLogOperacao)
            Else
                Funcoes.GravaLogOperacao(NFiscal, CNPJ, "===INICIO DE PROCESSAMENTO===(Sub -> Processamento)======================================================================================================", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Executando na pasta: " & PathCaixaEntradaUpload & " com searchPatterPadrao: " & searchPatterPadrao, ArquivoLogOperacao)
            End If

            ' The count is UBound + 1, so an empty folder reports 0 files.
            Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Efetuando a Leitura do Diretorio = " & PathCaixaEntradaUpload & _
                             " e encontrado: " & UBound(FileList) + 1 & " Arquivos.", ArquivoLogOperacao)

            ' QtdeLimiteArquivosECFSubir is logged here as text and only converted with Val at
            ' Fim_do_Programa.
            Funcoes.GravaLogOperacao("", "", "Esta Rodada Estará Limitado a " & QtdeLimiteArquivosECFSubir & " Arquivos de ECFs/NF1 a serem Transmitidos", ArquivoLogOperacao)

            ' Each iteration ends either at Fim_do_Programa, when the file is skipped before
            ' opening or kept, or at Fim_de_Processamento, with the outcome left in
            ' FimProcessamento, reached by a jump or by falling through the checks.
            For I = 0 To UBound(FileList)

                ArquivoEntrada = FileList(I)

                ' NFiscal holds only the last path segment, the bare file name, and is reused as
                ' the destination name in every target folder.
                Dim FileSplit() As String = Split(ArquivoEntrada, "\")

                NFiscal = FileSplit(UBound(FileSplit))

                ' Outside database-only mode, files found under a \SOMENTEBASE subfolder are
                ' skipped without being opened, copied or deleted.
                If SomenteBase = False Then
                    If ArquivoEntrada.IndexOf("\SOMENTEBASE") >= 0 Then
                        GoTo Fim_do_Programa
                    End If
                End If

                ' With AtivarFiltro "S" the decision is left to Funcoes.ArquivoPassouNoFiltro;
                ' otherwise any name containing ".XML", in any letter case, is skipped. Skipped
                ' files still count toward the run limit, because that limit is tested on the loop
                ' index.
                If AtivarFiltro = "S" Then
                    If Funcoes.ArquivoPassouNoFiltro(NFiscal) = False Then
                        GoTo Fim_do_Programa
                    End If
                Else
                    If NFiscal.ToUpper.IndexOf(".XML") >= 0 Then
                        GoTo Fim_do_Programa
                    End If
                End If

                ' From here to the reader is the per-file reset. Class fields such as UF,
                ' CodigoAcesso, SubirSefaz and the connection strings are cleared so a value from
                ' the previous file's validation does not carry over. The Sefaz credentials
                ' restart from the installation values in Usuario, Senha and CategoriaUsuario.
                SubiuComSucessoNoSefaz = False

                LinhaRecepcao = ""
                DataHoraRecepcaoSefaz = ""
                LogOperacaoSefaz = ""

                UF = ""

                UsuarioSefaz = Usuario
                SenhaSefaz = Senha
                CategoriaUsuarioSefaz = CategoriaUsuario

                BuffProcessamento = ""

                ' SubirSefaz starts as "N", so no upload is attempted unless the validation step
                ' leaves it as "S".
                SubirSefaz = "N"

                ChaveApocrifa = False

                AssinanteTrial = False

                CodigoAcesso = ""

                CNPJ = ""

                DataInicioEnvioXML = ""
                DataInicioEnvioECF = ""
                DataInicioEnvioNFCSAT = ""

                SistemaFiscalUsado = ""

                NroFabricacao = ""
                DataInicio = ""
                DataFim = ""

                NotificacaoEmail = ""

                EmailDoCliente = ""

                NomeDoCliente = ""

                TipoArmazenagemECF = ""

                IDCentralizador = ""
                TSPED = ""
                ConnectionStringDBCentralizador = ""
                ConnectionStringArcXML = ""
                ConnectionStringMYGASGER = ""
                EmailDoCentralizador = ""
                NomeCentralizador = ""

                FimProcessamento = ""

                PrimeiroRegistroLido = False

                CaixaEntradaValidada = False

                ' DataHoraRecepcao is the local time at which this file's processing started, as
                ' yyyy/MM/dd HH:mm:ss, and is later handed to Funcoes.EnviaSQLECF.
                DataHoraRecepcao = Format(Now, "yyyy/MM/dd HH:mm:ss")

                ArquivoECF = False
                ArquivoNF1 = False

                'Flags utilizadas no ProcessamentoNF1
                LeIte = False
                LeMov = False

                ' TamanhoRegistroECF and these presence flags are assigned in this method only by
                ' this reset; afterwards they change only through Funcoes.TamanhoRegistroOK, which
                ' receives them for each ECF line.
                E01 = False
                E02 = False
                E12 = False
                E13 = False
                E14 = False
                E15 = False
                E16 = False
                E17 = False
                E18 = False
                E21 = False

                TamanhoRegistroECF = ""

                ' The reader stays open until Fim_de_Processamento, or until the Finally block if
                ' an exception escapes.
                fs = New StreamReader(ArquivoEntrada, Encoding)

                QtdeLinhasArquivo = 0

                ' The first line is read before the loop, and each pass reads the next line at its
                ' end. When EndOfStream turns True, the final line is still in Linha, unprocessed,
                ' and is handled after the loop. A one-line file therefore never enters the loop
                ' and ends as "E" because DataInicio stays empty.
                Linha = fs.ReadLine()

                QtdeLinhasArquivo += 1

                While fs.EndOfStream = False

                    'validar se o arquivo é ECF ou NF1
                    If PrimeiroRegistroLido = False Then
                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Validando Arquivo: " & NFiscal, ArquivoLogOperacao)
                        ' A leading E00 record is neither classified nor buffered;
                        ' PrimeiroRegistroLido stays False, so the next line is classified
                        ' instead.
                        If Left(Linha, 3) = "E00" Then
                            GoTo Proximo_Registro
                        End If
                        If Left(Linha, 3) = "E01" Then
                            ArquivoECF = True
                        ElseIf Left(Linha, 2) = "10" Then
                            'NF1
                            String_Separador = Linha.Split("|"c)
                            ' An NF1 header must split into exactly five pipe fields (UBound 4).
                            ' Field 2 becomes both CNPJ and NroFabricacao, and fields 3 and 4 are
                            ' the period dates, rewritten as yyyy/MM/dd. A "10" line with any
                            ' other field count leaves both type flags False, and the file goes to
                            ' the trash.
                            If UBound(String_Separador) = 4 Then
                                CNPJ = Trim(String_Separador(2))
                                NroFabricacao = Trim(String_Separador(2))
                                DataInicio = String_Separador(3)
                                DataFim = String_Separador(4)
                                If IsDate(DataInicio) = False Or IsDate(DataFim) = False Then
                                    MensagemErroLogOperacao = "Erro - Data do Movimento (incial ou final) Inválida"
                                    Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                                    FimProcessamento = "E"
                                    GoTo Fim_de_Processamento
                                Else
                                    DataInicio = Format(CDate(DataInicio), "yyyy/MM/dd")
                                    DataFim = Format(CDate(DataFim), "yyyy/MM/dd")
                                End If
                                ArquivoNF1 = True
                            End If

                        End If
                        ' A file of unknown layout goes to the trash ("L"), not to the error
                        ' folder.
                        If ArquivoECF = False And ArquivoNF1 = False Then
                            FimProcessamento = "L"
                            GoTo Fim_de_Processamento
                        End If

                        'validar instalacao, se esta configurada para NF1
                        Dim DoNotUploadFile = False
                        ' flagECF, flagNF1 and flagNFVC are installation settings. An ECF file is
                        ' refused when flagECF is "N", an NF1 file only when both NF1 flags are
                        ' "N", and a refused file goes to the trash.
                        If ArquivoECF = True Then
                            If flagECF = "N" Then
                                DoNotUploadFile = True
                            End If
                        ElseIf ArquivoNF1 Then
                            If flagNF1 = "N" And flagNFVC = "N" Then
                                DoNotUploadFile = True
                            End If
                        End If
                        If DoNotUploadFile = True Then
                            MensagemErroLogOperacao = "Erro - Instalação Não Configurada para Transmissão deste Arquivo de Tipo " & _
                                                      IIf(ArquivoECF, "ECF", IIf(ArquivoNF1, "NF1", "<nao identificado>"))
                            Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                            FimProcessamento = "L"
                            GoTo Fim_de_Processamento
                        End If

                        PrimeiroRegistroLido = True
                    End If

                    ' Funcoes.TamanhoRegistroOK checks the length of each ECF line and receives
                    ' TamanhoRegistroECF and the E01..E21 flags used later to list absent records.
                    ' After the inbox is validated, lines that Funcoes.RegistroPertenceNFP rejects
                    ' for SistemaFiscalUsado are left out of the buffer; before that, no line is
                    ' filtered.
                    If ArquivoECF Then
                        'validar tamanhos de registros
                        If Funcoes.TamanhoRegistroOK(Linha, TamanhoRegistroECF, E01, E02, E12, E13, E14, E15, E16, E17, E18, E21) = False Then
                            MensagemErroLogOperacao = "Erro - Registro com Tamanho Fora do permitido na Linha: " & QtdeLinhasArquivo & " ! Possivelmente Gerado com Versão Errada da DLL da ECF: " & Linha
                            Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                            FimProcessamento = "E"
                            GoTo Fim_de_Processamento
                        Else
                            If CaixaEntradaValidada Then
                                If Funcoes.RegistroPertenceNFP(Linha, SistemaFiscalUsado) = False Then
                                    GoTo Proximo_Registro
                                End If
                            End If
                        End If

                        If Left(Linha, 3) = "E01" Then
                            ' E01 fields are fixed-width, with 1-based Mid positions: 14
                            ' characters from position 99 for the CNPJ, 20 from position 4 for the
                            ' serial, and 8 from position 128 for the movement date. That date
                            ' arrives as YYYYMMDD, is rearranged to DD/MM/YYYY for IsDate and
                            ' CDate, and is stored as yyyy/MM/dd in both DataInicio and DataFim.
                            CNPJ = Mid(Linha, 99, 14)
                            NroFabricacao = Trim(Mid(Linha, 4, 20))
                            DataInicio = Mid(Linha, 128, 8)
                            DataInicio = Right(DataInicio, 2) & "/" & _
                                         Mid(DataInicio, 5, 2) & "/" & _
                                         Left(DataInicio, 4)
                            DataFim = DataInicio
                            If IsDate(DataInicio) = False Then
                                MensagemErroLogOperacao = "Erro - Data do Movimento no E01 Inválida"
                                Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                                FimProcessamento = "E"
                                GoTo Fim_de_Processamento
                            End If
                            If IsDate(DataInicio) Then
                                DataInicio = Format(CDate(DataInicio), "yyyy/MM/dd")
                                DataFim = DataInicio
                            End If
                        End If

                        If Left(Linha, 3) = "E12" Then
                            ' The E12 date sits at position 65 and gets the same YYYYMMDD
                            ' rearrangement. When it differs from the E01 date, the E12 date
                            ' replaces both DataInicio and DataFim, and the difference is only
                            ' logged; the outcome is unaffected.
                            DataMovto = Mid(Linha, 65, 8)
                            DataMovto = Right(DataMovto, 2) & "/" & _
                                        Mid(DataMovto, 5, 2) & "/" & _
                                        Left(DataMovto, 4)
                            If IsDate(DataMovto) = False Then
                                MensagemErroLogOperacao = "Erro - Data do Movimento no E12 (leitura Z) Inválida"
                                Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                                FimProcessamento = "E"
                                GoTo Fim_de_Processamento
                            End If
                            DataMovto = Format(CDate(DataMovto), "yyyy/MM/dd")
                            If DataMovto <> DataInicio Then
                                MensagemErroLogOperacao = "Erro - Data do E12 (leitura Z): " & DataMovto & "  foi assumida ao inves da Data do E01 (" & DataInicio & ")"
                                Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                                DataInicio = DataMovto
                                DataFim = DataInicio
                            End If
                        End If
                    End If

                    ' In NF1 files the last "21" or "30" record seen sets the flags. Ending on a
                    ' 21 block sets LeMov, which later sends the file to the trash instead of
                    ' uploading it (outside mode "M"). Ending on a 30 block sets LeIte, which is
                    ' what makes TipoArq "NF1".
                    If ArquivoNF1 Then
                        If Left(Linha, 2) = "21" Then
                            LeMov = True
                            LeIte = False
                        ElseIf Left(Linha, 2) = "30" Then
                            LeMov = False
                            LeIte = True
                        End If
                    End If

                    ' The inbox check runs once per file, on the first line that reaches this
                    ' point, which for ECF is the E01 record. So CNPJ, NroFabricacao and DataFim
                    ' come from the header at that moment, and a later E12 date change happens
                    ' after this call.
                    If CaixaEntradaValidada = False Then
                        'direciona conexao
                        Try

                            FlagProcessado = False

                            ' The class fields cleared at the top of the loop are passed here and
                            ' read afterwards with no other assignment in this method, so their
                            ' per-file values come from this call. These include SubirSefaz,
                            ' SistemaFiscalUsado, DataInicioEnvioECF, TipoArmazenagemECF, the
                            ' credentials and the connection strings.
                            If RFDMonitorValidaCaixaEntrada.ValidaCaixaEntrada(BaseCentralizadorEmManutencao, _
                                                                               ArquivoECF, _
                                                                               False, _
                                                                               False, _
                                                                               DataFim, _
                                                                               NFiscal, _
                                                                               CNPJ, _
                                                                               NroFabricacao, _
                                                                               False, _
                                                                               False, _
                                                                               IDServidorAPP, _
                                                                               FlagProcessado, _
                                                                               ArquivoLogOperacao, _
                                                                               VersaoExecutavel(), _
                                                                               ServidorTelveza, _
                                                                               Microcomputador, _
                                                                               ConnectionStringDBCentralizador, _
                                                                               ConnectionStringArcXML, _
                                                                               ConnectionStringMYGASGER, _
                                                                               IDCentralizador, _
                                                                               TSPED, _
                                                                               EmailDoCentralizador, _
                                                                               NomeCentralizador, _
                                                                               ServidorLocalCentralizador, _
                                                                               PortaIP, _
                                                                               EmailGerenciamentoDestinatario, _
                                                                               NotificacaoEmail, _
                                                                               EmailDoCliente, _
                                                                               NomeDoCliente, _
                                                                               TipoArmazenagemECF, _
                                                                               UF, _
                                                                               DataInicioEnvioXML, _
                                                                               DataInicioEnvioECF, _
                                                                               DataInicioEnvioNFCSAT, _
                                                                               SistemaFiscalUsado, _
                                                                               CodigoAcesso, _
                                                                               UsuarioSefaz, _
                                                                               SenhaSefaz, _
                                                                               CategoriaUsuarioSefaz, _
                                                                               SubirSefaz, _
                                                                               AssinanteTrial, _
                                                                               "", _
                                                                               RodandoLocalmenteTelveza) = False Then
                                ' A failed check marks ChaveApocrifa and sends the file to the
                                ' error folder, unless BaseCentralizadorEmManutencao is True. In
                                ' that case, and also after a successful check during maintenance,
                                ' the file stays in the inbox ("C") for a later run.
                                If BaseCentralizadorEmManutencao Then
                                    FimProcessamento = "C"
                                    GoTo Fim_de_Processamento
                                Else
                                    ChaveApocrifa = True
                                    FimProcessamento = "E"
                                    GoTo Fim_de_Processamento
                                End If
                            Else
                                If BaseCentralizadorEmManutencao Then
                                    FimProcessamento = "C"
                                    GoTo Fim_de_Processamento
                                Else
                                    'arquivo vindo da pasta SOMENTEBASE não é subido para o Sefaz
                                    If SomenteBase Then
                                        SubirSefaz = "N"
                                    End If
                                End If
                            End If
                        Catch exx As Exception
                            ' An exception from the check is caught here and becomes an "E"
                            ' outcome for this file only, not for the run.
                            Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Erro - Validação Caixa de Entrada: " & exx.Message, ArquivoLogOperacao)
                            FimProcessamento = "E"
                            GoTo Fim_de_Processamento
                        End Try
                        ' Set only after the check has passed, so the RegistroPertenceNFP filter
                        ' above applies from the next line on.
                        CaixaEntradaValidada = True
                    End If

                    ' Lines that reach Proximo_Registro by a jump, such as E00 headers and
                    ' filtered ECF lines, skip this append.
                    BuffProcessamento += Linha & Chr(13) & Chr(10)

Proximo_Registro:

                    ' ReadLine returns Nothing at end of stream, but the loop test stops first, so
                    ' Linha keeps the last real line.
                    Linha = fs.ReadLine()

                    QtdeLinhasArquivo += 1

                End While
                '-------------- ÚLTIMA LINHA
                If Linha IsNot Nothing Then
                    If Linha.Trim.Length <> 0 Then
                        If Funcoes.RegistroPertenceNFP(Linha, SistemaFiscalUsado) = True Then
                            BuffProcessamento += Linha & Chr(13) & Chr(10)
                        End If
                    End If
                End If
                'final da rotina de processamento------------------------

                If Not IsDate(DataInicio) Then
                    ' First link of a chain checked in order: an unparsable date, a date before
                    ' DataInicioEnvioECF, or a record already audited as OK in the centralizer
                    ' each end as "E". Only when none applies do the upload and storage steps run.
                    MensagemErroLogOperacao = "Erro - Data do Movimento no E01 ou E12 Inválida"
                    Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                    FimProcessamento = "E"
                ElseIf Format(CDate(DataInicio), "yyyyMMdd") < Format(CDate(DataInicioEnvioECF), "yyyyMMdd") Then
                    ' The dates are compared as yyyyMMdd strings, which order the same way as the
                    ' dates because both are eight fixed-width digits.
                    MensagemErroLogOperacao = "Erro - Data do Movimento Inválida porque Esta Fora dos Parametros Contratuais da Caixa de Entrada (Data Inicio Envio: " & Format(CDate(DataInicioEnvioECF), "dd/MM/yyyy") & " - Data Movimento: " & Format(CDate(DataInicio), "dd/MM/yyyy") & ")"
                    Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                    FimProcessamento = "E"
                ElseIf Funcoes.ArquivoECFJaOKnaBase(ConnectionStringDBCentralizador, CNPJ, NFiscal, NroFabricacao, DataInicio, ArquivoLogOperacao) Then
                    MensagemErroLogOperacao = "Erro - ECF com o Conteudo NroFabricacao: " & NroFabricacao & " - Data: " & DataInicio & " Ja Possui um Sequencial Auditado e OK na Base de Dados."
                    Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                    FimProcessamento = "E"
                Else

                    If SubirSefaz = "S" Then
                        ' DateDiff in months counts the calendar-month boundaries crossed, not
                        ' elapsed days. A movement on the last day of a month, checked on the
                        ' first day three months later, gives 3 and is rejected. The test applies
                        ' only when an upload is planned.
                        If DateDiff(DateInterval.Month, CDate(DataInicio), Now) >= 3 Then
                            MensagemErroLogOperacao = "Erro - Data do Movimento Ultrapassa o Prazo da Sefaz (Artigo 10 CAT 85/2007) para recebimento do Arquivo"
                            Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                            FimProcessamento = "E"
                            GoTo Fim_de_Processamento
                        End If
                    End If

                    ' A missing CNPJ or a buffer holding only whitespace sends the file to the
                    ' trash as empty.
                    If CNPJ.Trim.Length = 0 Or BuffProcessamento.Trim.Length = 0 Then
                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Erro - Validação Caixa de Entrada: Arquivo Vazio", ArquivoLogOperacao)
                        FimProcessamento = "L"
                    Else
                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Arquivo Validado com a Qtde. de: " & QtdeLinhasArquivo & " Linhas.", ArquivoLogOperacao)
                        ' Mode "M" only forwards the file to PathEntrega, with no upload or
                        ' centralizer write. Mode "S" marks the file for backup. Any other value
                        ' leaves FimProcessamento empty, which ends as success and deletion with
                        ' no backup, unless LeMov or a failure sets another code.
                        If OperacaoDestaInstalacao = "M" Then
                            FimProcessamento = "M"
                        Else
                            If OperacaoDestaInstalacao = "S" Then
                                FimProcessamento = "S"
                            End If
                            If LeMov Then
                                FimProcessamento = "L"
                            Else
                                TipoArq = ""
                                If ArquivoECF = True Then
                                    TipoArq = "ECF"
                                ElseIf LeIte = True Then
                                    TipoArq = "NF1"
                                End If
                                If SubirSefaz <> "S" Then
                                    If SomenteBase = False Then
                                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Arquivo Não Enviado para a SEFAZ porque o Parametro SubirSefaz (RFDWeb) na Caixa de Entrada (Tela 02) não estava como SIM neste momento.", ArquivoLogOperacao)
                                    Else
                                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Arquivo Não Enviado para a SEFAZ porque veio da pasta ...\SOMENTEBASE.", ArquivoLogOperacao)
                                    End If
                                Else
                                    If TipoArq.Trim.Length = 0 Then
                                        FimProcessamento = "E"
                                        MensagemErroLogOperacao = "Não Detectado se Arquivo é do Laytou modelo ECF ou NF1"
                                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                                        GoTo Fim_de_Processamento
                                    Else
                                        ' cont is declared before the Sub_Rotina_1 label so a
                                        ' retry jump keeps the count; a new service object is
                                        ' created for each attempt.
                                        Dim cont As Integer = 0
Sub_Rotina_1:
                                        cont = cont + 1
                                        Dim ws As New RalvaNia.RalvaNia
                                        ' The buffered content goes out with the credentials,
                                        ' TipoArq, RetificacaoAtiva and UF; the reply is a
                                        ' pipe-separated string parsed below.
                                        RetornoSefaz = ws.SubirParaSefaz(CNPJ, UsuarioSefaz, SenhaSefaz, CategoriaUsuarioSefaz, NFiscal, BuffProcessamento, TipoArq, RetificacaoAtiva, UF)

                                        MensagemErroLogOperacao = "Retorno Subida da SEFAZ: " & RetornoSefaz
                                        If UsuarioSefaz.Trim.Length = 0 Or SenhaSefaz.Trim.Length = 0 Or CategoriaUsuarioSefaz.Trim.Length = 0 Then
                                            MensagemErroLogOperacao &= " -> Dados de Login para a Sefaz (Usuario/Senha/Categoria do Usuario) Não Identificado na Instalação ou no Cadastro da Caixa de Entrada no Centralizador"
                                        End If
                                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)

                                        String_Separador = Split(RetornoSefaz, "|")

                                        ' Fewer than four pipe-separated fields is treated as
                                        ' a failure. On success, field 0 is the reception date
                                        ' and time, field 1 the reception number, and fields 2
                                        ' and 3 the status code and text.
                                        If UBound(String_Separador) <= 2 Then
Retorno_Erro_Sefaz:
                                            ' Replies containing "TIME" or "LIMITE" are retried
                                            ' while cont <= QtdeTentativaReenvio. With a setting
                                            ' of 2, attempts 1 and 2 jump back and attempt 3 gives
                                            ' up, so the service is called three times before the
                                            ' file is kept in the inbox ("C"). A first field of
                                            ' "-001" also keeps the file; any other failure sends
                                            ' it to the error folder.
                                            If (InStr(RetornoSefaz.ToUpper, "TIME") <> 0 Or InStr(RetornoSefaz.ToUpper, "LIMITE") <> 0) Then
                                                If cont <= QtdeTentativaReenvio Then
                                                    Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Retransmitir a Tentativa Nro: " & Format(cont, "00"), ArquivoLogOperacao)
                                                    GoTo Sub_Rotina_1
                                                Else
                                                    FimProcessamento = "C"
                                                End If
                                            ElseIf String_Separador(0) = "-001" Then
                                                FimProcessamento = "C"
                                            Else
                                                FimProcessamento = "E"
                                            End If
                                            GoTo Fim_de_Processamento
                                        Else
                                            LinhaRecepcao = Trim(String_Separador(1))
                                            DataHoraRecepcaoSefaz = Format(CDate(String_Separador(0)), "yyyy/MM/dd HH:mm:ss")
                                            ' LogOperacaoSefaz holds "code-text", for example
                                            ' "103-Lote recebido com sucesso." after the remap
                                            ' below.
                                            LogOperacaoSefaz = Trim(String_Separador(2)) & "-" & Trim(String_Separador(3))
                                            If String_Separador(2) = "104" Then
                                                'esta situacao so eh para os clientes nas formas AV
                                                String_Separador(2) = "103"
                                                String_Separador(3) = "Lote recebido com sucesso."
                                                LogOperacaoSefaz = Trim(String_Separador(2)) & "-" & Trim(String_Separador(3))
                                            End If

                                            ' A reception number that Val reads as zero or less,
                                            ' including non-numeric text, counts as a failure.
                                            ' Control jumps back into the error branch, where the
                                            ' whole reply is checked for TIME or LIMITE; field 0
                                            ' is then the date, so it cannot match "-001".
                                            If Val(LinhaRecepcao) <= 0 Then
                                                GoTo Retorno_Erro_Sefaz
                                            Else
                                                SubiuComSucessoNoSefaz = True
                                            End If

                                        End If

                                    End If 'Final do IF Do Subir para Sefaz
                                End If

                                ' The centralizer record is written in mode "S", or for
                                ' TipoArmazenagemECF "3" only after a successful upload; the
                                ' reader is closed first.
                                If OperacaoDestaInstalacao = "S" Or (TipoArmazenagemECF = "3" And SubiuComSucessoNoSefaz) Then
                                    fs.Close()
                                    Try
                                        FlagProcessado = False
                                        'mapear registros ausentes
                                        Dim RegAusentes As String = ""
                                        If E01 = False Then
                                            RegAusentes &= "E01;"
                                        End If
                                        If E02 = False Then
                                            RegAusentes &= "E02;"
                                        End If
                                        If E12 = False Then
                                            RegAusentes &= "E12;"
                                        End If
                                        If E13 = False Then
                                            RegAusentes &= "E13;"
                                        End If
                                        ' E14 and E15 are required only when E12 exists and
                                        ' TamanhoRegistroECF is nonzero, or when one of the pair
                                        ' is present without the other. Example: E12 present, a
                                        ' nonzero size, and neither E14 nor E15 gives "E14;E15;".
                                        ' For an NF1 file every flag is False, so E01, E02, E12
                                        ' and E13 are listed.
                                        If E14 = False And Val(TamanhoRegistroECF) <> 0 And E12 Then
                                            RegAusentes &= "E14;"
                                        End If
                                        If E15 = False And Val(TamanhoRegistroECF) <> 0 And E12 Then
                                            RegAusentes &= "E15;"
                                        End If
                                        If E14 = True And E15 = False Then
                                            RegAusentes &= "E15;"
                                        End If
                                        If E14 = False And E15 = True Then
                                            RegAusentes &= "E14;"
                                        End If
                                        If RegAusentes.Trim.Length <> 0 Then
                                            ' Mid with length Length - 1 drops the trailing
                                            ' semicolon, so "E14;E15;" becomes "E14;E15".
                                            RegAusentes = Mid(RegAusentes, 1, RegAusentes.Length - 1)
                                            RegAusentes = "Registros Ausentes: " & RegAusentes
                                        End If
                                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Resultado para do parametro LogSubida Antes do SQL: " & IIf(RegAusentes.Trim.Length = 0, "<nenhuma ocorrencia>", RegAusentes), ArquivoLogOperacao)
                                        ' The Sefaz reception fields stay empty when nothing was
                                        ' uploaded; FlagProcessado is passed along, and if it is
                                        ' True at Fim_de_Processamento the file is kept in the
                                        ' inbox.
                                        Funcoes.EnviaSQLECF(ConnectionStringDBCentralizador, NFiscal, IDCentralizador, CNPJ, TipoArq, NroFabricacao, DataInicio, DataFim, _
                                                            LinhaRecepcao, DataHoraRecepcaoSefaz, LogOperacaoSefaz, SubiuComSucessoNoSefaz, ArquivoEntrada, FlagProcessado, RegAusentes, Microcomputador, DataHoraRecepcao, _
                                                            CodigoAcesso, SistemaFiscalUsado, ArquivoLogOperacao, TSPED)

                                    Catch ex As Exception
                                        ' A centralizer failure sends the file to the error folder
                                        ' even when the Sefaz has already accepted it.
                                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Erro - Envio Registros ao Centralizador: " & ex.Message, ArquivoLogOperacao)
                                        FimProcessamento = "E"
                                        GoTo Fim_de_Processamento
                                    End Try

                                End If
                            End If
                        End If

                    End If
                End If

' Every decided file arrives here with FimProcessamento as "M" (deliver), "C" (keep), "L" (trash),
' "E" (errors), or "S" or empty (success); a True FlagProcessado overrides any of them with "C".
Fim_de_Processamento:
                fs.Close()
                If FlagProcessado Then
                    FimProcessamento = "C"
                End If

                If FimProcessamento = "M" Then
                    ' With PathEntrega "FTP", the file is uploaded under a temporary name and then
                    ' renamed to NFiscal, so the final name only appears once the upload has
                    ' finished. An FTP failure turns the outcome into "E" and re-enters this
                    ' block, so the file then goes to the error folder.
                    If PathEntrega = "FTP" Then
                        Dim obj As New FTPclient
                        Try
                            obj = New FTPclient("ftp://ftp.transmissao.example", "usuario_ftp", "<SENHA_FTP>", False)
                            Txt = "/Temp2"
                            ArquivoTemporarioProcessamento = NFiscal & "_" & CNPJ & "_nao_subir_arquivo_ainda"
                            Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Movendo de: " & ArquivoEntrada & " para " & PathEntrega & "\" & NFiscal, ArquivoLogOperacao)
                            obj.Upload(ArquivoEntrada, Txt & "/" & ArquivoTemporarioProcessamento)
                            obj.FtpRename(Txt & "/" & ArquivoTemporarioProcessamento, Txt & "/" & NFiscal, True)
                            Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Arquivo Transmitido para: " & PathEntrega, ArquivoLogOperacao)
                        Catch ex As Exception
                            MensagemErroLogOperacao = "Erro ao Executar o FTP para o Arquivo:" & NFiscal
                            MensagemErroLogOperacao &= " - " & ex.Message
                            Funcoes.GravaLogOperacao(NFiscal, CNPJ, MensagemErroLogOperacao, ArquivoLogOperacao)
                            FimProcessamento = "E"
                            GoTo Fim_de_Processamento
                        End Try
                    Else
                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Movendo de: " & ArquivoEntrada & " para " & PathEntrega & "\" & NFiscal, ArquivoLogOperacao)
                        ' Copies overwrite any file of the same name in the target folder; the
                        ' source is removed later by File.Delete, so the copy plus the delete act
                        ' as a move.
                        File.Copy(ArquivoEntrada, PathEntrega & "\" & NFiscal, True)
                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Arquivo Transmitido para: " & PathEntrega, ArquivoLogOperacao)
                    End If

                ElseIf FimProcessamento = "C" Then
                    Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Mantendo o  Arquivo na Caixa de Entrada: " & PathCaixaEntradaUpload, ArquivoLogOperacao)
                    ' Kept files skip the deletion below and are found again on the next run.
                    GoTo Fim_do_Programa
                Else
                    If FimProcessamento = "L" Then
                        File.Copy(ArquivoEntrada, PathLixeira & "\" & NFiscal, True)
                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Movendo Arquivo para Lixeira: " & PathLixeira, ArquivoLogOperacao)
                    ElseIf FimProcessamento = "E" Then
                        PathBase = PathErros
                        ' With SubPastaErros "S" and a known CNPJ, error files are grouped in a
                        ' per-CNPJ subfolder created when needed; without a CNPJ they go to the
                        ' root of PathErros.
                        If SubPastaErros = "S" And Not CNPJ.Trim.Length = 0 Then
                            PathBase &= "\" & CNPJ
                            If Not Directory.Exists(PathBase) Then
                                Directory.CreateDirectory(PathBase)
                            End If
                        End If
                        File.Copy(ArquivoEntrada, PathBase & "\" & NFiscal, True)
                        Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Movendo Arquivo para ERROS: " & PathBase, ArquivoLogOperacao)
                    End If
                End If

                If FimProcessamento = "E" Or FimProcessamento = "L" Then
                    Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Arquivo Não Processado", ArquivoLogOperacao)
                Else
                    If FimProcessamento = "S" Then
                        ' Backup runs only for outcome "S" and only when PathBackupEnviados is
                        ' set, with the same optional per-CNPJ subfolder rule as errors.
                        If PathBackupEnviados.Trim.Length <> 0 Then
                            PathBase = PathBackupEnviados
                            If SubPastaBackupEnviados = "S" And Not CNPJ.Trim.Length = 0 Then
                                PathBase &= "\" & CNPJ
                                If Not Directory.Exists(PathBase) Then
                                    Directory.CreateDirectory(PathBase)
                                End If
                            End If
                            File.Copy(ArquivoEntrada, PathBase & "\" & NFiscal, True)
                            Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Backup Efetuado para: " & PathBase, ArquivoLogOperacao)
                        End If
                    End If
                    Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Arquivo Processado Com Sucesso", ArquivoLogOperacao)
                End If
                ' Reached for every outcome except "C". If any copy above throws, this delete is
                ' skipped and the outer Catch ends the run with the file still in the inbox.
                File.Delete(ArquivoEntrada)
Fim_do_Programa:
                'Finaliza após atingir a qtde de arquivos a processar
                If I + 1 >= Val(QtdeLimiteArquivosECFSubir) Then
                    Funcoes.GravaLogOperacao("", "", "Atingido o Limite de " & QtdeLimiteArquivosECFSubir & " Arquivos ECFs/NF1 a serem Transmitidos Nesta Rodada.", ArquivoLogOperacao)
                    Exit For
                End If
            Next I

        Catch Ex As Exception

            ' Any exception not handled inside the loop, such as a failing copy, read or date
            ' conversion, stops the whole run here; NFiscal and CNPJ still hold the last file's
            ' values for the log.
            Funcoes.GravaLogOperacao(NFiscal, CNPJ, "Erro no Procesamento: " & Ex.Message, ArquivoLogOperacao)

        Finally

            ' Closes the reader of the file in progress when the run is aborted mid-file; fs is
            ' Nothing only if no file was ever opened.
            If fs IsNot Nothing Then fs.Close()

            ' A database-only run writes the plain closing banner; only rectification has its own.
            If RetificacaoAtiva = False Then
                Funcoes.GravaLogOperacao(NFiscal, CNPJ, "===FIM DE PROCESSAMENTO===(Sub -> Processamento)======================================================================================================", ArquivoLogOperacao)
            Else
                Funcoes.GravaLogOperacao(NFiscal, CNPJ, "===FIM DE PROCESSAMENTO===(Sub -> Processamento / Retificação)======================================================================================================", ArquivoLogOperacao)
            End If

        End Try

    End Sub

End Class
