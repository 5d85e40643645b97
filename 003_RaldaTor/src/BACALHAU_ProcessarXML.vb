' Processes fiscal XML files from an upload inbox. ProcessaXMLNFe loads each file and classifies
' it as NF-e, NF-e number voiding, CT-e or SAT CFe; it splits multi-CFe batches into separate
' files, and for NF-e it checks the access key and SEFAZ protocol before trying first the
' recipient and then the issuer as a registered inbox. Storage goes either through the RFDWS
' service, using a request built by MontarParametroEntradaXML, or through EnviaSQLNFeXML_ARC,
' which writes the XML under three database transactions and reports transient failures through a
' ByRef flag. Each file's outcome is held in Transmitir: kept in the inbox (C), copied to an error
' folder and deleted (E), or optionally backed up and deleted (S), with protocol rejections also
' recorded by GravarLOGFaltandoProtocolo. When batches were split, the whole routine restarts so
' the new files are handled in the same call.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Net
Imports System.IO
Imports System.Threading
Imports System.Text
Imports System.Linq
Imports System.Xml
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports TORROREXFuncoes.RFDMonitorValidaCaixaEntrada


''' <summary>
''' Holds one shared helper instance and a maintenance flag; each call of ProcessaXMLNFe handles
''' either a whole inbox folder or a single file from start to end.
''' </summary>
Public Class BACALHAU_ProcessarXML

    ''' <summary>
    ''' Helper object used for all logging, extension checks, SQL value formatting and the NFC-e
    ''' storage path; the same instance serves every method of this class.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Passed as the first argument to each ValidaCaixaEntrada call and read right after it; when
    ''' True, the current file is kept in the inbox with outcome C rather than being rejected or
    ''' sent.
    ''' </summary>
    Public BaseCentralizadorEmManutencao As Boolean = False
    '_______________________________
    '       NFe Nova
    '________________________________
    Public Sub ProcessaXMLNFe(ByVal PathCaixaEntradaUpload As String, ByVal ExecucaoAdHoc As String, Crawler As Boolean, IDServidorAPP As String, ByRef ArquivoLogOperacao As String, ByRef QtdeLimiteArquivosXMLSubir As String, ByRef RodandoLocalmenteTelveza As String, ByRef PathErros As String, ByRef SubPastaErros As String, ByRef PathBackupEnviados As String, ByRef SubPastaBackupEnviados As String, ByRef EmailGerenciamentoDestinatario As String, ByRef VersaoExecutavel As String, ByRef ServidorTelveza As String, ByRef Microcomputador As String, ByVal ConnectionStringDBCentralizador As String, ByVal ConnectionStringLANROBEX As String, ByRef ConnectionStringArcXML As String, ByRef IDCentralizador As String, ByRef TSPED As String, ByRef EmailDoCentralizador As String, ByRef NomeCentralizador As String, ByRef ServidorLocalCentralizador As String, ByRef PortaIP As String, ByRef NotificacaoEmail As String, ByRef EmailDoCliente As String, ByRef NomeDoCliente As String, ByRef TipoArmazenagemECF As String, ByRef UF As String, ByRef DataInicioEnvioXML As String, ByRef DataInicioEnvioECF As String, ByRef DataInicioEnvioNFCSAT As String, ByRef SistemaFiscalUsado As String, ByRef UsuarioSefaz As String, ByRef SenhaSefaz As String, ByRef CategoriaUsuarioSefaz As String, ByRef SubirSefaz As String, ByRef ChaveApocrifa As Boolean, ByRef AssinanteTrial As Boolean, ByVal Multiplos As Boolean, ByRef Numero As Integer, ByVal SubirViaRFDWS As String, Optional ByVal GuardarXmlRepositorioSomente As Boolean = False, Optional ByRef NotaExiste As Boolean = False)
' Target of the restart after CFe batches were split; the Dim statements with initializers below
' run again on the jump, so Reprocessar and the other initialized locals start fresh for the
' second pass.
Inicio:

        Dim Arquivo As String

        Dim CaixaEntrada As String = ""
        Dim CNPJCPFEmitente As String = ""
        Dim CNPJEmitente As String

        Dim CNPJDestinatario As String

        ' Transmitir holds the file's outcome: C keeps it, E copies it to the error folder and
        ' then deletes it, S optionally backs it up and then deletes it; any other value falls
        ' through to the delete.
        Dim Transmitir As String = ""
        Dim CodigoAcesso As String = ""
        Dim J As String = ""

        Dim TipoXML As String = ""

        Dim DataHoraAtual As String

        ' Set ByRef by the storage calls; True marks a transient storage failure and forces
        ' outcome C at EncerrandoArquivo, whatever outcome had been chosen before.
        Dim RetornoTelveza As Boolean = False
        Dim PassouCaixaEntradaEmitente As Boolean
        Dim PassouCaixaEntradaDestinatario As Boolean

        Dim FlagOperacao As String = ""
        ' Guards the single text-based UTF-8 rewrite allowed per file, which limits the load loop
        ' to two passes.
        Dim OBJConversaoXMLToUTF8Tentada As Boolean

        Dim ArquivosZIP As String()
        Dim NumeroArquivoZIP As Long

        Dim Reprocessar As Boolean = False

        ' Default daily log name; single-file mode replaces it below with a separate ad-hoc log
        ' name.
        ArquivoLogOperacao = "LogOperacao_" & Format(Now, "yyyyMMdd") & ".txt"

        ' NumeroECF is S only when ExecucaoAdHoc is exactly S after trimming; with S, the
        ' key-versus-protocol and key-versus-number checks and the environment, protocol and cStat
        ' checks below are all bypassed.
        Dim NumeroECF As String = "N"
        If ExecucaoAdHoc.Trim = "S" Then
            NumeroECF = "S"
        End If

        ' Any nonblank ExecucaoAdHoc treats PathCaixaEntradaUpload as one file: the list holds
        ' just that path, and logging goes to a per-day ad-hoc file in the executable's folder.
        If ExecucaoAdHoc.Trim.Length <> 0 Then
            ReDim ArquivosZIP(0)
            ArquivosZIP(0) = PathCaixaEntradaUpload
            ArquivoLogOperacao = Format(Now, "ddMMyyyy") & "LOG_AdHoc.TXT"
            ' And binds tighter than Or, so the ad-hoc log is deleted when the call is not part of
            ' a series, or on the first call of a series (Numero 0); later calls of the same
            ' series append to it.
            If Multiplos = False Or Multiplos = True And Numero = 0 Then
                If File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & ArquivoLogOperacao) Then File.Delete(System.AppDomain.CurrentDomain.BaseDirectory & ArquivoLogOperacao)
            End If
        Else
            ' A path that is not an existing directory is handled exactly like ad-hoc mode, as a
            ' single file with the ad-hoc log.
            If Directory.Exists(PathCaixaEntradaUpload) = False Then
                ReDim ArquivosZIP(0)
                ArquivosZIP(0) = PathCaixaEntradaUpload
                ArquivoLogOperacao = Format(Now, "ddMMyyyy") & "LOG_AdHoc.TXT"
                If Multiplos = False Or Multiplos = True And Numero = 0 Then
                    If File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & ArquivoLogOperacao) Then File.Delete(System.AppDomain.CurrentDomain.BaseDirectory & ArquivoLogOperacao)
                End If
            Else
                'Limpando qq arquivo ZIP ou RAR na pasta
                ArquivosZIP = Directory.GetFiles(PathCaixaEntradaUpload, "*.ZIP")
                ' Archives in the top folder are deleted outright, never unpacked; for an empty
                ' listing UBound is -1, so the loop body does not run.
                For NumeroArquivoZIP = 0 To UBound(ArquivosZIP)
                    File.Delete(ArquivosZIP(NumeroArquivoZIP))
                Next
                ArquivosZIP = Directory.GetFiles(PathCaixaEntradaUpload, "*.RAR")
                For NumeroArquivoZIP = 0 To UBound(ArquivosZIP)
                    File.Delete(ArquivosZIP(NumeroArquivoZIP))
                Next

                ' Lists every remaining file, subfolders included; files under a ZIPADOS folder
                ' and files with rejected extensions are filtered later, so the logged count
                ' includes them.
                ArquivosZIP = Directory.GetFiles(PathCaixaEntradaUpload, "*.*", SearchOption.AllDirectories)

                Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "===INICIO DE PROCESSAMENTO===(Sub - ProcessaXMLNFe)======================================================================================================", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Efetuando a Leitura do Diretorio = " & PathCaixaEntradaUpload & " e encontrado: " & UBound(ArquivosZIP) + 1 & " Arquivos com extensão XML", ArquivoLogOperacao)
                Funcoes.GravaLogOperacao("", "", "Esta Rodada Estará Limitado a " & QtdeLimiteArquivosXMLSubir & " Arquivos XML (NFE/CTE) a serem Transmitidos", ArquivoLogOperacao)
            End If
        End If

        ' Covers the whole file loop: an exception not caught inside, such as a failed copy or
        ' delete, ends processing of every remaining file for this call, and those files are left
        ' where they are.
        Try


            ' NumeroArquivoZIP is the file's position in the listing; it also numbers the log
            ' lines and the fallback names of split CFe files.
            For NumeroArquivoZIP = 0 To UBound(ArquivosZIP)
                ' Case-sensitive match on the path segment; such files are neither processed nor
                ' deleted.
                If ArquivosZIP(NumeroArquivoZIP).Trim.IndexOf("\ZIPADOS\") >= 0 Then Continue For

                Arquivo = ArquivosZIP(NumeroArquivoZIP)
                ' CaixaEntrada here is the file name (the last backslash segment), not a CNPJ; it
                ' is the log key and the name used for the error and backup copies.
                Dim DescriminadorBarra() As String = Split(Arquivo, "\")
                CaixaEntrada = DescriminadorBarra(UBound(DescriminadorBarra))
                ' Files whose extension Funcoes.ExtensaoValidaRoboXML rejects jump straight to
                ' deletion, with no error copy and no log of a reason.
                Dim Valido As Boolean = Funcoes.ExtensaoValidaRoboXML(CaixaEntrada)
                If Valido = False Then
                    GoTo ApagarArquivo
                End If

                ' Str puts a leading space before a positive number, so the third file is logged
                ' as " 3o. Arquivo".
                J = " ---------> Iniciando o processamento do " & Str(NumeroArquivoZIP + 1) & "o. Arquivo: " & Arquivo
                Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)

                '____________________________________________________________________________________
                '    Fazendo Limpeza de Variaveis do IDECF
                '____________________________________________________________________________________
                IDCentralizador = ""
                ' These ByRef values and locals are cleared so every file starts with empty inbox
                ' and connection data instead of the previous file's values.
                TSPED = ""
                ConnectionStringDBCentralizador = ""
                ConnectionStringLANROBEX = ""
                ConnectionStringArcXML = ""
                EmailDoCentralizador = ""
                NomeCentralizador = ""
                CNPJCPFEmitente = ""
                CodigoAcesso = ""
                DataInicioEnvioXML = ""
                DataInicioEnvioNFCSAT = ""
                Transmitir = ""
                FlagOperacao = ""
                J = ""
                TipoXML = ""
                ChaveApocrifa = False
                '____________________________________________________________________________________
                '    Mapeando o XML
                '____________________________________________________________________________________

                DataHoraAtual = Format(Now(), "yyyy/MM/dd HH:mm:ss")

                'Laco Controlador para Fazer LOAD em XML
                OBJConversaoXMLToUTF8Tentada = False
                Dim ObjXMLmapper As XmlDocument
                ' The loop runs at most twice: a first Load from disk and, if that fails, one
                ' text-based reload that rewrites the file as UTF-8 before Load is tried again.
                Do
                    ' A fresh document on each pass, so nothing from a failed load remains in it.
                    ObjXMLmapper = New XmlDocument
                    ' Classification counts tags by qualified name: exactly one nfeProc or
                    ' nm:nfeProc means NF-e, one procInutNFe or retInutNFe means voided numbering,
                    ' one cteProc, procCTe or cteOSProc means CT-e, and one or more CFe or CFeCanc
                    ' means SAT. Any other document throws into the catch below and ends as a
                    ' structural error after the reload attempt.
                    Try
                        '*****************************
                        'Tentando carrega o XML ORIGINAL
                        '*****************************
                        ObjXMLmapper.Load(Arquivo)

                        'Carrega XML pra tentar detectar o tipo e ler as Chaves 
                        If ObjXMLmapper.GetElementsByTagName("nfeProc").Count = 1 Or ObjXMLmapper.GetElementsByTagName("nm:nfeProc").Count = 1 Then
                            TipoXML = "NFE"
                        ElseIf ObjXMLmapper.GetElementsByTagName("procInutNFe").Count = 1 Or ObjXMLmapper.GetElementsByTagName("retInutNFe").Count = 1 Then
                            TipoXML = "INUTNFE"
                        ElseIf ObjXMLmapper.GetElementsByTagName("cteProc").Count = 1 Or ObjXMLmapper.GetElementsByTagName("procCTe").Count = 1 Then
                            TipoXML = "CTE"
                        ElseIf ObjXMLmapper.GetElementsByTagName("cteOSProc").Count = 1 Then
                            TipoXML = "CTE"
                        ElseIf ObjXMLmapper.GetElementsByTagName("CFe").Count >= 1 Or ObjXMLmapper.GetElementsByTagName("CFeCanc").Count >= 1 Then
                            ' More than one CFe or CFeCanc means a batch: each element is written
                            ' to its own file in the upload folder, and the batch file itself ends
                            ' as a structural error.
                            If ObjXMLmapper.GetElementsByTagName("CFe").Count > 1 Or ObjXMLmapper.GetElementsByTagName("CFeCanc").Count > 1 Then 'Montar XML Lote e desmembrando ele em multiplos arquivos
                                '**************
                                '**** TENTATIVA DE DESMEMBRAR LOTE DE CFE SAT
                                '**************
                                Dim NomeTagLote As String = ""
                                Dim ArquivoXML As String = ""
                                Dim InnerXML As String = ""
                                Dim PathArquivoTemp As String = ""
                                Dim ObjXMLCFe As XmlNodeList
                                ' NomeTagLote names the element to extract: CFe when a LoteCFe
                                ' wrapper exists, CFeCanc when a LoteCFeCanc wrapper exists.
                                If ObjXMLmapper.GetElementsByTagName("LoteCFe").Count >= 1 Then
                                    NomeTagLote = "CFe"
                                ElseIf ObjXMLmapper.GetElementsByTagName("LoteCFeCanc").Count >= 1 Then
                                    NomeTagLote = "CFeCanc"
                                End If
                                Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Detectado que Arquivo é Lote de SAT do Tipo: " & NomeTagLote & " com a seguinte Qtde de XMLs dentro: " & ObjXMLmapper.GetElementsByTagName("CFe").Count, ArquivoLogOperacao)
                                ObjXMLCFe = ObjXMLmapper.GetElementsByTagName(NomeTagLote)
                                ' Each piece becomes a new document with a UTF-8 declaration and
                                ' the element's inner XML wrapped in a CFe root, whatever the
                                ' original element's name.
                                For NumeroCFe As Integer = 0 To ObjXMLCFe.Count - 1
                                    ArquivoXML = "<?xml version=""1.0"" encoding=""UTF-8""?>"
                                    ArquivoXML = ArquivoXML & "<CFe>" & ObjXMLCFe.Item(NumeroCFe).InnerXml & "</CFe>"
                                    InnerXML = ""
                                    '_____________________________________________________________
                                    '  Tentando Pegar a Chave do XML de SAT
                                    '_____________________________________________________________
                                    Try
                                        ' The piece is named after the Id attribute of the
                                        ' element's first child; any failure, including a missing
                                        ' attribute or characters not allowed in a file name,
                                        ' falls back to the CF_ name in the catch.
                                        InnerXML = ObjXMLCFe.Item(NumeroCFe).ChildNodes(0).Attributes("Id").InnerText
                                        If InnerXML.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
                                            Throw New Exception("Id do CFe não pode ser usado como nome de arquivo: " & InnerXML)
                                        End If
                                        ' Pieces are written into PathCaixaEntradaUpload itself,
                                        ' so the restart lists them as new inbox files; an
                                        ' existing file with the same name is overwritten.
                                        PathArquivoTemp = PathCaixaEntradaUpload & "\" & InnerXML & ".xml"
                                    Catch ex As Exception
                                        ' "+" binds tighter than "&", so the positions are added
                                        ' before the string is built: the first piece of the third
                                        ' file in the list (index 2) gives CF_3_1.xml.
                                        PathArquivoTemp = PathCaixaEntradaUpload & "\CF_" & NumeroArquivoZIP + 1 & "_" & NumeroCFe + 1 & ".xml"
                                    End Try
                                    Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Desmembrado Lote para Arquivo: " & PathArquivoTemp, ArquivoLogOperacao)
                                    Try
                                        File.WriteAllText(PathArquivoTemp, ArquivoXML)
                                        ' Set only after a successful write, so a batch whose
                                        ' pieces all fail to write causes no restart.
                                        Reprocessar = True
                                    Catch ex As Exception
                                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Erro ao desmembrar Arquivo: " & ex.Message, ArquivoLogOperacao)
                                    End Try
                                Next

                                'Matando Arquivo Original com Multiplas CFE de SAT e removendo da iteração no loop
                                Transmitir = "E"
                                ' The batch file is marked as a structural error, so it is copied
                                ' under ESTRUTURA and deleted; Exit Do skips the single-document
                                ' handling.
                                FlagOperacao = "E"
                                Exit Do
                            Else
                                '****************************************************************************
                                'Desgracaframente tem que quebrar TAG LOTE em VB.NET pois MAPPER não aceita
                                '****************************************************************************
                                If ObjXMLmapper.GetElementsByTagName("LoteCFe").Count >= 1 Then
                                    Dim ObjXML As XmlNodeList
                                    ObjXML = ObjXMLmapper.GetElementsByTagName("LoteCFe")
                                    ' LoadXml needs that inner XML to form one root element;
                                    ' otherwise it throws and the file goes through the catch path
                                    ' below.
                                    ObjXMLmapper.LoadXml(ObjXML.Item(0).InnerXml)
                                ElseIf ObjXMLmapper.GetElementsByTagName("LoteCFeCanc").Count >= 1 Then
                                    Dim ObjXML As XmlNodeList
                                    ObjXML = ObjXMLmapper.GetElementsByTagName("LoteCFeCanc")
                                    ObjXMLmapper.LoadXml(ObjXML.Item(0).InnerXml)
                                End If
                                ' SAT documents are recognized here but only kept in the inbox
                                ' later, with outcome C.
                                TipoXML = "SAT"
                            End If
                        Else
                            ' Unrecognized root tags throw into the catch, so they also get one
                            ' text reload before ending as structural errors on the second pass.
                            Throw New Exception("XML Lido Não Possui os namespaces da NF-e, CT-e (www.portalfiscal.inf.br) ou CFe (SAT)")
                        End If

                        '*****************************
                        'Fim do Carregamento ORIGINAL
                        '*****************************

                        Exit Do
                    Catch ex As Exception
                        ' On the first failure the file's content is read as text and parsed in
                        ' memory. Only if that parse succeeds is it written back as UTF-8, and the
                        ' loop repeats to Load it from disk.
                        J = "Erro - XML tem problemas na estrutura e será tentado fazer a leitura como arquivo Texto."
                        J = J & " - " & ex.Message
                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                        Try
                            ' A second failure in the same file stops here, so the loop ends after
                            ' at most two Load attempts.
                            If OBJConversaoXMLToUTF8Tentada Then Throw New Exception("Sem possibilidade de Conversão pra UTF-8")
                            '*****************************
                            'Tentando carrega o XML convertendo para UTF-8
                            '*****************************
                            Dim xmlConteudo As String = File.ReadAllText(Arquivo)
                            ObjXMLmapper.LoadXml(xmlConteudo)
                            ' Rewrites the inbox file in place, so later error or backup copies
                            ' carry the UTF-8 version.
                            File.WriteAllText(Arquivo, xmlConteudo, Encoding.UTF8)
                            OBJConversaoXMLToUTF8Tentada = True
                            '*****************************
                            'Fim do Carregamento CONVERTENDO PARA UTF-8
                            '*****************************
                        Catch z As Exception
                            J = "Erro - XML tem problemas na estrutura e não foi possivel ler seu conteudo."
                            J = J & " - " & z.Message
                            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)

                            ' Unreadable content ends as a structural error; TipoXML stays blank,
                            ' so both type branches are skipped and control reaches
                            ' EncerrandoArquivo.
                            Transmitir = "E"
                            FlagOperacao = "E"
                            Exit Do
                        End Try
                    End Try
                Loop

                ' Only NF-e files go through the inbox and storage logic; NFELida.LeituraXML
                ' parses the mapped document's trimmed XML text.
                If TipoXML = "NFE" Then

                    Dim objLeituraXML As New TORROREXFuncoes.NFELida
                    Try
                        ' Parse failures end the file as a structural error (Transmitir E,
                        ' FlagOperacao E), placing its copy under ESTRUTURA.
                        Call objLeituraXML.LeituraXML("", ObjXMLmapper.InnerXml.Trim)
                    Catch ex As Exception
                        J = "Erro - XML tem problemas na estrutura e foi movido para a Pasta de Erro no Servidor (" & PathErros & ")"
                        J = J & " - " & ex.Message
                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                        Transmitir = "E"
                        FlagOperacao = "E"
                        GoTo EncerrandoArquivo
                    End Try

                    ' These checks run in order and stop at the first failure, each ending as E
                    ' with flag E: missing issuer, missing key, key length other than 44, key
                    ' differing from the protocol's copy, and key number differing from NumeroNFE.
                    If objLeituraXML.nfeHeader.CNPJCPFEmitente.Trim.Length = 0 Then
                        J = "Erro - XML não é um Arquivo Válido de NFE e não Identificado as Tags do Emitente"
                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                        Transmitir = "E"
                        FlagOperacao = "E"
                    ElseIf objLeituraXML.nfeHeader.ChaveAcessoNFE.Trim.Length = 0 Then
                        J = "Erro - Chave de Acesso da NFE não Localizada Dentro do XML. Possivelmente Sem Protocolo. Emitente:" & objLeituraXML.nfeHeader.CNPJCPFEmitente & " - Destinatario: " & objLeituraXML.nfeHeader.CnpjCpf
                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                        Transmitir = "E"
                        FlagOperacao = "E"
                    ElseIf objLeituraXML.nfeHeader.ChaveAcessoNFE.Trim.Length <> 44 Then
                        J = "Erro - Chave de Acesso da NFE Possui Tamanho Inválido - Emitente: " & objLeituraXML.nfeHeader.CNPJCPFEmitente & " - Destinatario: " & objLeituraXML.nfeHeader.CnpjCpf
                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                        Transmitir = "E"
                        FlagOperacao = "E"
                    ElseIf (objLeituraXML.nfeHeader.ChaveAcessoNFE.Trim <> objLeituraXML.nfeHeader.ChaveAcessoNFEContraProva.Trim) And NumeroECF = "N" Then
                        J = "Erro - Chave de Acesso do Protocolo Inválido."
                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                        Transmitir = "E"
                        FlagOperacao = "E"
                    ElseIf (Val(Mid(objLeituraXML.nfeHeader.ChaveAcessoNFE.Trim, 26, 9)) <> Val(objLeituraXML.nfeHeader.NumeroNFE) Or Val(Mid(objLeituraXML.nfeHeader.ChaveAcessoNFEContraProva.Trim, 26, 9)) <> Val(objLeituraXML.nfeHeader.NumeroNFE)) And NumeroECF = "N" Then
                        J = "Erro - Numero da NFE incompativel com Chaves."
                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                        Transmitir = "E"
                        FlagOperacao = "E"
                    Else

                        'Identificando se é NFE ou NFC-e para Abrir Pela Estrutura de Tickets
                        'Par ao Ticket não fazemos mais update de campo varchar, já que é importante haver a informação de 
                        'Quando o documento(s) fiscal(is) entraram na base, então, sempre abrimos Ticket em Produção como Novo e Vinculamos a 
                        'Chave de Acesso que ficou na Matriz de Ticket (Tabela TicketItens)
                        Dim TipoDFe_ParaPassarNaABERTURADETICKET As String = ""
                        ' The header's document model decides the ticket type passed to
                        ' ValidaCaixaEntrada: 55 gives NFE, 65 gives NFC, and any other model
                        ' leaves it blank.
                        If objLeituraXML.nfeHeader.ModeloDocumento = "55" Then
                            TipoDFe_ParaPassarNaABERTURADETICKET = "NFE"
                        ElseIf objLeituraXML.nfeHeader.ModeloDocumento = "65" Then
                            TipoDFe_ParaPassarNaABERTURADETICKET = "NFC"
                        End If
                        'Variaveis para Processamento
                        PassouCaixaEntradaEmitente = False
                        CNPJEmitente = objLeituraXML.nfeHeader.CNPJCPFEmitente
                        PassouCaixaEntradaDestinatario = False
                        CNPJDestinatario = objLeituraXML.nfeHeader.CnpjCpf
                        RetornoTelveza = False
                        ' S is the default outcome from here on; later steps replace it with C or
                        ' E, and it stays S when none of them does.
                        Transmitir = "S"
                        ' Numero starts equal to NumeroNFE; EnviaSQLNFeXML_ARC also sets it back
                        ' to NumeroNFE on its primary-key retry.
                        objLeituraXML.nfeHeader.Numero = objLeituraXML.nfeHeader.NumeroNFE
                        ' The original direction flags are saved because the recipient path flips
                        ' an outgoing note to incoming; they are restored before the issuer path
                        ' stores it.
                        Dim TipoSaida As Boolean = objLeituraXML.nfeHeader.TipoSaida
                        Dim TipoEntrada As Boolean = objLeituraXML.nfeHeader.TipoEntrada

                        ' A note addressed to its own issuer skips the recipient step and is
                        ' stored only once, under the issuer.
                        If CNPJDestinatario = CNPJEmitente Then
                            GoTo PULANDO_EMITENTE
                        Else
                            ' CNPJCPFEmitente now holds the recipient's identifier and serves as
                            ' the inbox key for the recipient attempt, for the logs and for error
                            ' subfolders until PULANDO_EMITENTE resets it.
                            CNPJCPFEmitente = CNPJDestinatario
                            Dim TamanhoCaixaEntrada As Integer = CNPJCPFEmitente.Trim.Length

                            ' Only 14-character identifiers, the CNPJ length, are tried as
                            ' recipient inboxes; an 11-digit CPF goes straight to the issuer step.
                            If TamanhoCaixaEntrada <> 14 Then
                                'Ignorar validação de CAIXA ENTRADA Destinatario quando o Destinatario não tiver 14 Caracteres
                                GoTo PULANDO_EMITENTE
                            End If

                            ' With RFDWS, the inbox lookup and the maintenance and protocol checks
                            ' are all skipped, and the file is sent directly.
                            If SubirViaRFDWS = "S" Then
                                Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "SubirViaRFDWS = S, Ignorando Etapa de Identificando Centralizador da Caixa de Entrada como Destinatario/Remetente da NFE", ArquivoLogOperacao)
                            Else
                                Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Identificando Centralizador da Caixa de Entrada como Destinatario/Remetente da NFE", ArquivoLogOperacao)
                                ' A False result during maintenance keeps the file; otherwise the
                                ' recipient side is abandoned with no storage, and control
                                ' continues at the issuer step.
                                If ValidaCaixaEntrada(BaseCentralizadorEmManutencao, False, True, False, objLeituraXML.nfeHeader.DataEmissao, CaixaEntrada, CNPJCPFEmitente, "", False, ExecucaoAdHoc, IDServidorAPP, RetornoTelveza, ArquivoLogOperacao, VersaoExecutavel, ServidorTelveza, Microcomputador, ConnectionStringDBCentralizador, ConnectionStringArcXML, ConnectionStringLANROBEX, IDCentralizador, TSPED, EmailDoCentralizador, NomeCentralizador, ServidorLocalCentralizador, PortaIP, EmailGerenciamentoDestinatario, NotificacaoEmail, EmailDoCliente, NomeDoCliente, TipoArmazenagemECF, UF, DataInicioEnvioXML, DataInicioEnvioECF, DataInicioEnvioNFCSAT, SistemaFiscalUsado, CodigoAcesso, UsuarioSefaz, SenhaSefaz, CategoriaUsuarioSefaz, SubirSefaz, AssinanteTrial, TipoDFe_ParaPassarNaABERTURADETICKET, RodandoLocalmenteTelveza) = False Then
                                    If BaseCentralizadorEmManutencao = True Then
                                        Transmitir = "C"
                                        GoTo EncerrandoArquivo
                                    Else
                                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "ALERTA - O erro acima se refere a tentativa de validação do CNPJ do Destinatario/Remetente. Será tentado a validação do CNPJ do emitente..." & J, ArquivoLogOperacao)
                                        GoTo PULANDO_DESTINATARIO_EMITENTE
                                    End If
                                End If

                                ' Maintenance can also be reported alongside a True result, so it
                                ' is checked again after a successful lookup.
                                If BaseCentralizadorEmManutencao = True Then
                                    Transmitir = "C"
                                    GoTo EncerrandoArquivo
                                End If

                                ' Recipient-side protocol gates: the environment must be 1
                                ' (production) with a protocol number, and cStat must be one of
                                ' the listed values. Either failure records a row in
                                ' RFDXMLRejeitados and ends the file as E with flag P, which still
                                ' goes to ESTRUTURA.
                                If (objLeituraXML.nfeHeader.AmbienteSubmetido.Trim <> "1" Or objLeituraXML.nfeHeader.ProtocoloSefaz.Trim.Length = 0) And NumeroECF = "N" Then
                                    J = "Erro - XML da NFE não possui as Tags de Protocolo da SEFAZ OU AMBIENTE AUTORIZADOR NÃO FOI DE PRODUÇÃO - Emitente: " & CNPJEmitente & " - Destinatario: " & CNPJDestinatario
                                    Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)

                                    ' The inbox identifier fills the CaixaEntrada column and the
                                    ' file name goes in as NomeArquivo; a failed insert is only
                                    ' logged and does not change the outcome.
                                    If Not GravarLOGFaltandoProtocolo(ConnectionStringDBCentralizador, CNPJCPFEmitente, objLeituraXML.nfeHeader.CNPJCPFEmitente.Trim, objLeituraXML.nfeHeader.RazaoSocialEmitente, objLeituraXML.nfeHeader.NumeroNFE, objLeituraXML.nfeHeader.DataEmissao, objLeituraXML.nfeHeader.ChaveAcessoNFE, TipoXML, J, CaixaEntrada, ArquivoLogOperacao) Then
                                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Não Foi Possivel Gravar Tabela [RFDXMLRejeitados] no Centalizador, ArquivoLogOperacao", ArquivoLogOperacao)
                                    End If

                                    Transmitir = "E"
                                    FlagOperacao = "P"
                                    GoTo EncerrandoArquivo
                                ElseIf objLeituraXML.nfeHeader.CodigoResposta.Trim <> "100" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "150" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "101" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "151" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "110" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "301" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "302" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "303" And NumeroECF = "N" Then
                                    J = "Erro - XML não Não Possui Status da SEFAZ Válido no Protocolo Válido (valor lido na tag cStat=" & objLeituraXML.nfeHeader.CodigoResposta.Trim & ") - Emitente: " & CNPJEmitente & " - Destinatario: " & CNPJDestinatario
                                    Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)

                                    If Not GravarLOGFaltandoProtocolo(ConnectionStringDBCentralizador, CNPJCPFEmitente, objLeituraXML.nfeHeader.CNPJCPFEmitente.Trim, objLeituraXML.nfeHeader.RazaoSocialEmitente, objLeituraXML.nfeHeader.NumeroNFE, objLeituraXML.nfeHeader.DataEmissao, objLeituraXML.nfeHeader.ChaveAcessoNFE, TipoXML, J, CaixaEntrada, ArquivoLogOperacao) Then
                                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Não Foi Possivel Gravar Tabela [RFDXMLRejeitados] no Centalizador, ArquivoLogOperacao", ArquivoLogOperacao)
                                    End If

                                    Transmitir = "E"
                                    FlagOperacao = "P"
                                    GoTo EncerrandoArquivo
                                End If
                            End If

                            ' Set before sending, so the date skip and the RFDWS credential skip
                            ' below still count this side as recognized if the issuer step then
                            ' fails.
                            PassouCaixaEntradaDestinatario = True

                            ' Seen from the recipient, an outgoing note is stored as incoming.
                            If objLeituraXML.nfeHeader.TipoSaida = True Then
                                objLeituraXML.nfeHeader.TipoSaida = False
                                objLeituraXML.nfeHeader.TipoEntrada = True
                            End If

                            Try
                                'Limpando OBJ de conexao com Centralizador, pois peculiaridade da Varivel OUT não atualizar entre chamadas
                                RetornoTelveza = False
                                ' RFDWS path: the request carries the centralizer, the inbox, a
                                ' fixed access code and the access key. A False return or a
                                ' nonblank mensagemErro in the reply counts as an error.
                                If SubirViaRFDWS = "S" Then
                                    Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Subindo Arquivo Via RFDWS", ArquivoLogOperacao)
                                    Dim XML As String = objLeituraXML.ConteudoXML
                                    Dim mensagemSaidaXML As String = ""
                                    Dim mensagemSaidaTXT As String = ""
                                    Dim RFDWSXMLParameter As String
                                    ' The access code sent is this literal constant, replacing
                                    ' whatever CodigoAcesso held.
                                    CodigoAcesso = "CODIGO_DE_ACESSO"
                                    ' Here ValidaCaixaEntrada has not run for this file, so
                                    ' IDCentralizador is still the blank value set at the start of
                                    ' the file.
                                    RFDWSXMLParameter = MontarParametroEntradaXML(IDCentralizador, CNPJCPFEmitente, CodigoAcesso, CaixaEntrada, objLeituraXML.nfeHeader.ChaveAcessoNFE)

                                    Dim rfdws_ = New RalvaNia.RFDWS.RFDWS
                                    If rfdws_.Executar(RFDWSXMLParameter, XML, mensagemSaidaXML, mensagemSaidaTXT) = False Then
                                        Throw New Exception("Erro na Comunicação com o RFDWS: Retornado valor FALSE")
                                    End If
                                    Dim xmlR = New XmlDocument
                                    xmlR.LoadXml(mensagemSaidaXML)
                                    ' Takes the first mensagemErro element; a reply without one
                                    ' makes this line throw, which the catch turns into outcome C.
                                    Dim mensagem = xmlR.GetElementsByTagName("mensagemErro")(0).InnerText.Trim
                                    If mensagem.Trim.Length <> 0 Then
                                        ' A credential complaint from the service moves on to the
                                        ' issuer instead of failing the file; the match ignores
                                        ' case.
                                        If mensagem.ToUpper.IndexOf("credencial".ToUpper) >= 0 Then
                                            GoTo PULANDO_EMITENTE
                                        Else
                                            Throw New Exception(mensagem)
                                        End If
                                    End If
                                Else

                                    ' Both dates become eight-digit yyyyMMdd strings, whose text
                                    ' order equals date order. A note issued before
                                    ' DataInicioEnvioXML is not stored for the recipient, and
                                    ' control moves to the issuer. CDate throws on a blank or
                                    ' unreadable value, which ends the file as C.
                                    If Format(CDate(objLeituraXML.nfeHeader.DataEmissao), "yyyyMMdd") < Format(CDate(DataInicioEnvioXML), "yyyyMMdd") Then
                                        J = "Erro - Data Emissao XML (NFE) Inferior ao Limite Inicial da Data de Contratação dos Serviços que é: " & Format(CDate(DataInicioEnvioXML), "dd/MM/yyyy") & " - CaixaEntrada = " & CNPJCPFEmitente & "-" & NomeDoCliente
                                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                                        GoTo PULANDO_EMITENTE
                                    Else
                                        ' Model 55 is stored by EnviaSQLNFeXML_ARC in this class
                                        ' and model 65 by Funcoes.EnviaSQLNFCeXML; other models
                                        ' store nothing here. RetornoTelveza is passed ByRef and
                                        ' checked at EncerrandoArquivo.
                                        If objLeituraXML.nfeHeader.ModeloDocumento = "55" Then
                                            EnviaSQLNFeXML_ARC(Crawler, ConnectionStringDBCentralizador, ConnectionStringLANROBEX, ConnectionStringArcXML, ArquivoLogOperacao, CaixaEntrada, CNPJCPFEmitente, objLeituraXML.nfeHeader, objLeituraXML.tabItens, objLeituraXML.ConteudoXML, objLeituraXML.ProtocoloXMLCancel, RetornoTelveza, ExecucaoAdHoc, IDCentralizador, TSPED, False)
                                        ElseIf objLeituraXML.nfeHeader.ModeloDocumento = "65" Then
                                            Funcoes.EnviaSQLNFCeXML(ConnectionStringDBCentralizador, ConnectionStringLANROBEX, ConnectionStringArcXML, ArquivoLogOperacao, CaixaEntrada, CNPJCPFEmitente, objLeituraXML.nfeHeader, objLeituraXML.tabItens, objLeituraXML.ConteudoXML, RetornoTelveza, ExecucaoAdHoc, IDCentralizador, TSPED, False, False)
                                        End If
                                    End If
                                End If

                            Catch ex As Exception
                                ' Any send error keeps the file in the inbox; FlagOperacao is
                                ' cleared and no error copy is made.
                                Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Erro - Envio Registros do Destinatario/Remetente ao Centralizador: " & ex.Message, ArquivoLogOperacao)
                                Transmitir = "C"
                                FlagOperacao = ""
                                GoTo EncerrandoArquivo
                            End Try
' Reached when the recipient inbox check fails outside maintenance; falls through to the issuer
' step.
PULANDO_DESTINATARIO_EMITENTE:
                        End If

PULANDO_EMITENTE:
                        ' From here on the issuer's identifier is the inbox key for logs, the
                        ' issuer check and subfolder names.
                        CNPJCPFEmitente = CNPJEmitente

                        If SubirViaRFDWS = "S" Then
                            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "SubirViaRFDWS = S, Ignorando Etapa de Identificando Centralizador da Caixa de Entrada como Emitente da NFE", ArquivoLogOperacao)
                        Else
                            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Identificando Centralizador da Caixa de Entrada como Emitente da NFE", ArquivoLogOperacao)
                            ' The issuer check repeats the recipient's gates and adds one for
                            ' NFC-e. A False result skips storage and goes to EncerraLeituraXML,
                            ' where the outcome depends on whether the recipient side passed.
                            If ValidaCaixaEntrada(BaseCentralizadorEmManutencao, False, True, False, objLeituraXML.nfeHeader.DataEmissao, CaixaEntrada, CNPJCPFEmitente, "", False, ExecucaoAdHoc, IDServidorAPP, RetornoTelveza, ArquivoLogOperacao, VersaoExecutavel, ServidorTelveza, Microcomputador, ConnectionStringDBCentralizador, ConnectionStringArcXML, ConnectionStringLANROBEX, IDCentralizador, TSPED, EmailDoCentralizador, NomeCentralizador, ServidorLocalCentralizador, PortaIP, EmailGerenciamentoDestinatario, NotificacaoEmail, EmailDoCliente, NomeDoCliente, TipoArmazenagemECF, UF, DataInicioEnvioXML, DataInicioEnvioECF, DataInicioEnvioNFCSAT, SistemaFiscalUsado, CodigoAcesso, UsuarioSefaz, SenhaSefaz, CategoriaUsuarioSefaz, SubirSefaz, AssinanteTrial, TipoDFe_ParaPassarNaABERTURADETICKET, RodandoLocalmenteTelveza) = True Then
                                If BaseCentralizadorEmManutencao = True Then
                                    Transmitir = "C"
                                    GoTo EncerrandoArquivo
                                Else
                                    ' For model 65, the inbox identifier held after the check must
                                    ' still equal the note's issuer; otherwise the file goes to
                                    ' DESCONHECIDOS.
                                    If objLeituraXML.nfeHeader.ModeloDocumento = "65" And CNPJCPFEmitente <> objLeituraXML.nfeHeader.CNPJCPFEmitente Then 'Validar que Caixa Emit é o Emitente
                                        J = "ALERTA - Emitente não é a Caixa de Entrada. Emitente: " & objLeituraXML.nfeHeader.CNPJCPFEmitente
                                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                                        Transmitir = "E"
                                        FlagOperacao = "D"
                                        GoTo EncerrandoArquivo
                                    End If

                                    ' The same protocol and cStat gates as on the recipient side,
                                    ' now applied under the issuer's identifier.
                                    If (objLeituraXML.nfeHeader.AmbienteSubmetido.Trim <> "1" Or objLeituraXML.nfeHeader.ProtocoloSefaz.Trim.Length = 0) And NumeroECF = "N" Then
                                        J = "Erro - XML da NFE não possui as Tags de Protocolo da SEFAZ OU AMBIENTE AUTORIZADOR NÃO FOI DE PRODUÇÃO - Emitente: " & CNPJEmitente & " - Destinatario: " & CNPJDestinatario
                                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)

                                        If Not GravarLOGFaltandoProtocolo(ConnectionStringDBCentralizador, CNPJCPFEmitente, objLeituraXML.nfeHeader.CNPJCPFEmitente.Trim, objLeituraXML.nfeHeader.RazaoSocialEmitente, objLeituraXML.nfeHeader.NumeroNFE, objLeituraXML.nfeHeader.DataEmissao, objLeituraXML.nfeHeader.ChaveAcessoNFE, TipoXML, J, CaixaEntrada, ArquivoLogOperacao) Then
                                            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Não Foi Possivel Gravar Tabela [RFDXMLRejeitados] no Centalizador, ArquivoLogOperacao", ArquivoLogOperacao)
                                        End If

                                        Transmitir = "E"
                                        FlagOperacao = "P"
                                        GoTo EncerrandoArquivo
                                    ElseIf objLeituraXML.nfeHeader.CodigoResposta.Trim <> "100" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "150" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "101" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "151" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "110" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "301" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "302" And objLeituraXML.nfeHeader.CodigoResposta.Trim <> "303" And NumeroECF = "N" Then
                                        J = "Erro - XML não Não Possui Status da SEFAZ Válido no Protocolo Válido (valor lido na tag cStat=" & objLeituraXML.nfeHeader.CodigoResposta.Trim & ") - Emitente: " & CNPJEmitente & " - Destinatario: " & CNPJDestinatario

                                        If Not GravarLOGFaltandoProtocolo(ConnectionStringDBCentralizador, CNPJCPFEmitente, objLeituraXML.nfeHeader.CNPJCPFEmitente.Trim, objLeituraXML.nfeHeader.RazaoSocialEmitente, objLeituraXML.nfeHeader.NumeroNFE, objLeituraXML.nfeHeader.DataEmissao, objLeituraXML.nfeHeader.ChaveAcessoNFE, TipoXML, J, CaixaEntrada, ArquivoLogOperacao) Then
                                            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Não Foi Possivel Gravar Tabela [RFDXMLRejeitados] no Centalizador, ArquivoLogOperacao", ArquivoLogOperacao)
                                        End If
                                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                                        Transmitir = "E"
                                        FlagOperacao = "P"
                                        GoTo EncerrandoArquivo
                                    End If
                                End If
                            Else
                                GoTo EncerraLeituraXML
                            End If
                        End If

                        ' Marked before storage, as on the recipient side.
                        PassouCaixaEntradaEmitente = True
                        'MATANDO VAR SUPORTE A NFE
                        objLeituraXML.nfeHeader.TipoSaida = TipoSaida
                        objLeituraXML.nfeHeader.TipoEntrada = TipoEntrada
                        '____________________________________________________________________________________________
                        '   Envio de DADOS para a BASE TELVEZA somente depois da Identificação do Emitente
                        '____________________________________________________________________________________________

                        Try
                            'Limpando OBJ de conexao com Centralizador, pois peculiaridade da Varivel OUT não atualizar entre chamadas
                            RetornoTelveza = False
                            ' Unlike the recipient path, any RFDWS error here, credential
                            ' complaints included, throws and keeps the file.
                            If SubirViaRFDWS = "S" Then
                                Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Subindo Arquivo Via RFDWS", ArquivoLogOperacao)
                                Dim XML As String = objLeituraXML.ConteudoXML
                                Dim mensagemSaidaXML As String = ""
                                Dim mensagemSaidaTXT As String = ""
                                Dim RFDWSXMLParameter As String
                                CodigoAcesso = "CODIGO_DE_ACESSO"
                                RFDWSXMLParameter = MontarParametroEntradaXML(IDCentralizador, CNPJCPFEmitente, CodigoAcesso, CaixaEntrada, objLeituraXML.nfeHeader.ChaveAcessoNFE)

                                Dim rfdws_ = New RalvaNia.RFDWS.RFDWS
                                If rfdws_.Executar(RFDWSXMLParameter, XML, mensagemSaidaXML, mensagemSaidaTXT) = False Then
                                    Throw New Exception("Erro na Comunicação com o RFDWS: Retornado valor FALSE")
                                End If
                                Dim xmlR = New XmlDocument
                                xmlR.LoadXml(mensagemSaidaXML)
                                Dim mensagem = xmlR.GetElementsByTagName("mensagemErro")(0).InnerText.Trim
                                If mensagem.Trim.Length <> 0 Then
                                    Throw New Exception(mensagem)
                                End If
                            Else
                                ' An issuer-side note older than DataInicioEnvioXML ends as a
                                ' structural error, rather than being skipped as on the recipient
                                ' side.
                                If Format(CDate(objLeituraXML.nfeHeader.DataEmissao), "yyyyMMdd") < Format(CDate(DataInicioEnvioXML), "yyyyMMdd") Then
                                    J = "Erro - Data Emissao XML (NFE) Inferior ao Limite Inicial da Data de Contratação dos Serviços que é: " & Format(CDate(DataInicioEnvioXML), "dd/MM/yyyy") & " - CaixaEntrada = " & CNPJCPFEmitente & "-" & NomeDoCliente
                                    Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, J, ArquivoLogOperacao)
                                    Transmitir = "E"
                                    FlagOperacao = "E"
                                    GoTo EncerrandoArquivo
                                End If
                                If objLeituraXML.nfeHeader.ModeloDocumento = "55" Then
                                    EnviaSQLNFeXML_ARC(Crawler, ConnectionStringDBCentralizador, ConnectionStringLANROBEX, ConnectionStringArcXML, ArquivoLogOperacao, CaixaEntrada, CNPJCPFEmitente, objLeituraXML.nfeHeader, objLeituraXML.tabItens, objLeituraXML.ConteudoXML, objLeituraXML.ProtocoloXMLCancel, RetornoTelveza, ExecucaoAdHoc, IDCentralizador, TSPED, False)
                                ElseIf objLeituraXML.nfeHeader.ModeloDocumento = "65" Then
                                    Funcoes.EnviaSQLNFCeXML(ConnectionStringDBCentralizador, ConnectionStringLANROBEX, ConnectionStringArcXML, ArquivoLogOperacao, CaixaEntrada, CNPJCPFEmitente, objLeituraXML.nfeHeader, objLeituraXML.tabItens, objLeituraXML.ConteudoXML, RetornoTelveza, ExecucaoAdHoc, IDCentralizador, TSPED, False, False)
                                End If
                            End If
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Erro - Envio Registros do Emitente ao Centralizador: " & ex.Message, ArquivoLogOperacao)
                            Transmitir = "C"
                            FlagOperacao = ""
                            GoTo EncerrandoArquivo
                        End Try

                        'Limpando Objs ADO
EncerraLeituraXML:
                        ' Reached after storage or when the issuer check returned False; releases
                        ' the parsed note.
                        objLeituraXML = Nothing

                        ' When neither side was accepted, ChaveApocrifa is raised for the caller
                        ' and the file goes to DESCONHECIDOS.
                        If PassouCaixaEntradaEmitente = False And PassouCaixaEntradaDestinatario = False Then
                            ChaveApocrifa = True
                            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "ALERTA - Não Foi Possivel Validar Como Caixa de Entrada o Emitente: " & CNPJEmitente & " e o Destinatario/Remetente: " & CNPJDestinatario, ArquivoLogOperacao)
                            Transmitir = "E"
                            FlagOperacao = "D"
                        Else

                        End If
                    End If
                ElseIf TipoXML.Length <> 0 Then
                    ' CT-e, SAT and NF-e voiding files are recognized but not sent from here. They
                    ' stay in the inbox rather than being deleted unsent.
                    Transmitir = "C"
                End If

                '____________________________________________________________________________________
                '  Tratando e Encerrando Arquivo
                '____________________________________________________________________________________
EncerrandoArquivo:
                ' A storage failure reported through RetornoTelveza overrides any earlier
                ' outcome, including "E" or "S". The file stays in the inbox for the next run.
                If RetornoTelveza = True Then Transmitir = "C"
                ' C leaves the file untouched by jumping past the delete to the next iteration.
                If Transmitir = "C" Then
                    Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Mantendo o  Arquivo na Caixa de Entrada: " & PathCaixaEntradaUpload, ArquivoLogOperacao)
                    GoTo ProximoArquivo
                ElseIf Transmitir = "E" Then
                    ' With PathErros blank no copy is made, but the file is still deleted at
                    ' ApagarArquivo.
                    If PathErros.Trim.Length <> 0 Then
                        Dim DestinoErros As String = PathErros
                        If Directory.Exists(DestinoErros) = False Then
                            Directory.CreateDirectory(DestinoErros)
                        End If
                        ' Flags E and P both map to ESTRUTURA and D maps to DESCONHECIDOS; a blank
                        ' flag leaves the copy at the root of PathErros.
                        If FlagOperacao = "E" Then
                            DestinoErros = DestinoErros & "\" & "ESTRUTURA"
                        ElseIf FlagOperacao = "P" Then
                            DestinoErros = DestinoErros & "\" & "ESTRUTURA"
                        ElseIf FlagOperacao = "D" Then
                            DestinoErros = DestinoErros & "\" & "DESCONHECIDOS"

                        End If

                        If Directory.Exists(DestinoErros) = False Then
                            Directory.CreateDirectory(DestinoErros)
                        End If

                        ' SubPastaErros S groups copies by the identifier last held in
                        ' CNPJCPFEmitente: the issuer once the issuer step ran, or the recipient
                        ' if processing stopped on that side. It is blank for files rejected
                        ' before the NF-e checks.
                        If SubPastaErros = "S" And CNPJCPFEmitente.Trim.Length <> 0 Then
                            DestinoErros = DestinoErros & "\" & CNPJCPFEmitente
                            If Directory.Exists(DestinoErros) = False Then
                                Directory.CreateDirectory(DestinoErros)
                            End If
                        End If

                        ' Copy with overwrite followed by the delete below acts as a move; a
                        ' same-named earlier copy is replaced.
                        File.Copy(Arquivo, DestinoErros & "\" & CaixaEntrada, True)
                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Movendo Arquivo para: " & DestinoErros, ArquivoLogOperacao)
                        ' The not-processed log line is suppressed once any batch has been split
                        ' in this pass.
                        If Reprocessar = False Then Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "----Arquivo Não Processado----", ArquivoLogOperacao)
                    End If
                ElseIf Transmitir = "S" Then
                    ' NotaExiste is only ever set here, never cleared, so it reports whether any
                    ' file in the call reached outcome S.
                    NotaExiste = True
                    If PathBackupEnviados.Trim.Length <> 0 Then
                        Dim DestinoBackup As String = PathBackupEnviados
                        If Directory.Exists(DestinoBackup) = False Then
                            Directory.CreateDirectory(DestinoBackup)
                        End If
                        ' Same optional per-identifier subfolder rule as for error copies.
                        If SubPastaBackupEnviados = "S" And CNPJCPFEmitente.Trim.Length <> 0 Then
                            DestinoBackup = DestinoBackup & "\" & CNPJCPFEmitente
                            If Directory.Exists(DestinoBackup) = False Then
                                Directory.CreateDirectory(DestinoBackup)
                            End If
                        End If
                        File.Copy(Arquivo, DestinoBackup & "\" & CaixaEntrada, True)

                        Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Backup Efetuado para: " & DestinoBackup, ArquivoLogOperacao)
                    End If
                    ' J stays blank on the plain path, so the success line is skipped when a skip
                    ' message, such as the recipient date skip, was written into J.
                    If J.Trim.Length = 0 Then Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "----Arquivo Transmitido ao Centralizador Com Sucesso----", ArquivoLogOperacao)
                End If

                '_______________________________________________________________________________________________________________
                '  Como se rolou Problema Telveza, sabemos que não guardou XML, então, avisemos e não removamos o Arquivo XML
                '_______________________________________________________________________________________________________________

ApagarArquivo:
                ' Clears read-only and similar attributes so File.Delete does not fail on them;
                ' reached for outcomes E and S and for rejected extensions.
                File.SetAttributes(Arquivo, FileAttributes.Normal)
                File.Delete(Arquivo)
' Kept files (C) resume here, skipping the delete.
ProximoArquivo:
                If TipoXML = "CTE" Or TipoXML = "NFE" Then
                End If

            Next

        Catch ex As Exception
            ' Logs the error that stopped the loop; the end marker is written on every path, and
            ' the restart check follows.
            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "Erro no Processamento: " & ex.Message, ArquivoLogOperacao)
        Finally
            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "===FIM DE PROCESSAMENTO===(Sub - ProcessaXMLNFe)======================================================================================================", ArquivoLogOperacao)
        End Try
        ' True only when a split piece was written; the jump relists the folder, so the pieces are
        ' processed within this same call.
        If Reprocessar Then
            Funcoes.GravaLogOperacao(CaixaEntrada, CNPJCPFEmitente, "===RE-INICIAR PROCESSAMENTO dos Arquivos XMLs de SAT Desmembrados (Sub - ProcessaXMLNFe)======================================================================================================", ArquivoLogOperacao)
            GoTo Inicio
        End If
    End Sub

    ''' <summary>
    ''' Inserts one row into RFDXMLRejeitados on the centralizer database and returns True only when
    ''' the insert ran. Any error, including an unreadable DataEmissao, is logged together with the
    ''' SQL text and returns False.
    ''' </summary>
    Private Function GravarLOGFaltandoProtocolo(ConnectionStringDBCentralizador As String, CaixaEntrada As String, CNPJCPFEmitente As String, RazaoSocialEmitente As String, NumeroE As String, DataEmissao As String, ChaveAcesso As String, TipoXML As String, Mensagem As String, NomeArquivo As String, ArquivoLogOperacao As String) As Boolean
        GravarLOGFaltandoProtocolo = False
        Dim ObjConnectionx As New OleDbConnection
        Dim ObjCommand As New OleDbCommand

        Dim sql As String = ""

        ObjConnectionx.ConnectionString = ConnectionStringDBCentralizador
        ObjCommand.Connection = ObjConnectionx

        Try

            If ObjConnectionx.State = ConnectionState.Closed Then
                ObjConnectionx.Open()
                ObjCommand.CommandTimeout = 60
            End If

            ' OleDb binds ? markers by position, not by name: the six AddWithValue calls below
            ' must stay in the markers' order (CaixaEntrada, CNPJCPFEmitente, RazaoSocialEmitente,
            ' ChaveAcesso, TipoXML, Mensagem).
            sql = "insert into RFDXMLRejeitados ("
            sql = sql & "DataHora,"
            sql = sql & "CaixaEntrada,"
            sql = sql & "CNPJCPFEmitente,"
            sql = sql & "RazaoSocialEmitente,"
            sql = sql & "NumeroE,"
            sql = sql & "DataEmissao,"
            sql = sql & "ChaveAcesso,"
            sql = sql & "TipoXML,"
            sql = sql & "Mensagem,"
            sql = sql & "Visualizado"
            sql = sql & ") values ("
            ' DataHora takes the database server's clock through Getdate().
            sql = sql & "Getdate(),"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            ' NumeroE is inlined as a number through Val: 000123 becomes 123, and text with no
            ' leading digits becomes 0.
            sql = sql & Val(NumeroE) & ","
            ' DataEmissao is reformatted as yyyy/MM/dd and then wrapped by Funcoes.aspas; CDate
            ' throws on a value it cannot read.
            sql = sql & Funcoes.aspas(Format(CDate(DataEmissao), "yyyy/MM/dd")) & ","
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & "?,"
            sql = sql & Funcoes.aspas("N") & ")"
            ObjCommand.CommandText = sql
            ' If() replaces Nothing with an empty string so every parameter has a value.
            ObjCommand.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
            ObjCommand.Parameters.AddWithValue("@CNPJCPFEmitente", If(CNPJCPFEmitente, ""))
            ObjCommand.Parameters.AddWithValue("@RazaoSocialEmitente", If(RazaoSocialEmitente, ""))
            ObjCommand.Parameters.AddWithValue("@ChaveAcesso", If(ChaveAcesso, ""))
            ObjCommand.Parameters.AddWithValue("@TipoXML", If(TipoXML, ""))
            ObjCommand.Parameters.AddWithValue("@Mensagem", If(Mensagem, ""))
            ObjCommand.ExecuteNonQuery()
            Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "Gravado Registro na Tabela [RFDXMLRejeitados]", ArquivoLogOperacao)
            GravarLOGFaltandoProtocolo = True

        Catch ex As Exception
            Dim errorMessage = ex.Message
            Dim erro As String = "Mensagem do Processamento: " & errorMessage & " -> SQL: " & ObjCommand.CommandText.Trim
            Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, erro, ArquivoLogOperacao)
        Finally

            ' The connection is closed on both success and failure.
            If ObjConnectionx.State = ConnectionState.Open Then ObjConnectionx.Close()
        End Try

    End Function

    ''' <summary>
    ''' Builds the RFDWS request: fixed service version and method, a credential block and the file
    ''' parameters. Every value is escaped by SecurityElement.Escape so that characters such as &lt;
    ''' and &amp; cannot break the XML.
    ''' </summary>
    Private Function MontarParametroEntradaXML(Centralizador As String, CaixaEntrada As String, CodigoAcesso As String, NomeArquivo As String, ChaveAcessoNFE As String) As String
        Dim parametroEntrada = ""
        parametroEntrada = "<?xml version=""1.0"" encoding=""utf-8""?>"
        parametroEntrada = parametroEntrada & "<RFDWS>" & vbCrLf
        parametroEntrada = parametroEntrada & "    <Servico>" & vbCrLf
        parametroEntrada = parametroEntrada & "        <Versao>001</Versao>" & vbCrLf
        parametroEntrada = parametroEntrada & "        <Metodo>EnviarArquivoXML</Metodo>" & vbCrLf
        parametroEntrada = parametroEntrada & "    </Servico>" & vbCrLf
        parametroEntrada = parametroEntrada & "    <Credencial>" & vbCrLf
        parametroEntrada = parametroEntrada & "        <Centralizador>" & SecurityElement.Escape(Centralizador) & "</Centralizador>" & vbCrLf
        parametroEntrada = parametroEntrada & "        <CaixaEntrada>" & SecurityElement.Escape(CaixaEntrada) & "</CaixaEntrada>" & vbCrLf
        parametroEntrada = parametroEntrada & "        <CodigoAcesso>" & SecurityElement.Escape(CodigoAcesso) & "</CodigoAcesso>" & vbCrLf
        parametroEntrada = parametroEntrada & "    </Credencial>" & vbCrLf
        parametroEntrada = parametroEntrada & "    <ParametroEntrada>" & vbCrLf
        parametroEntrada = parametroEntrada & "        <NomeArquivoXML>" & SecurityElement.Escape(NomeArquivo) & "</NomeArquivoXML>" & vbCrLf
        ' Modelo is characters 21 and 22 of the access key, for example 55 for an NF-e key; a key
        ' shorter than 21 characters gives an empty value.
        parametroEntrada = parametroEntrada & "        <Modelo>" & SecurityElement.Escape(Mid(ChaveAcessoNFE, 21, 2)) & "</Modelo>" & vbCrLf
        parametroEntrada = parametroEntrada & "        <ChaveAcessoXML>" & SecurityElement.Escape(ChaveAcessoNFE) & "</ChaveAcessoXML>" & vbCrLf
        parametroEntrada = parametroEntrada & "    </ParametroEntrada>" & vbCrLf
        parametroEntrada = parametroEntrada & "</RFDWS>" & vbCrLf
        Return parametroEntrada
    End Function

    ''' <summary>
    ''' Stores an NF-e XML in the ArcXML base through PrRFDNFE, reads it back, then commits the
    ''' three transactions. On failure everything is rolled back and an exception is thrown;
    ''' ProblemaTelveza tells the caller whether the error looked transient.
    ''' </summary>
    Public Sub EnviaSQLNFeXML_ARC(Crawler As Boolean, ConnectionStringDBCentralizador As String, ConnectionStringLANROBEX As String, ConnectionStringArcXML As String, ArquivoLogOperacao As String, NomeArquivo As String, CaixaEntrada As String, ByRef NFE As TORROREXFuncoes.NFELida.NFEEstrutura, ByRef TabItens As DataTable, ConteudoXML As String, ProtocoloXMLCancel As String, ByRef ProblemaTelveza As Boolean, ExecucaoAdHoc As String, Centralizador As String, TSPED As String, SomenteBaseSemXML As Boolean)

        ' A blank key is replaced with the protocol's copy and cStat is forced to 100; Crawler is
        ' ByVal, so changing it has effect only inside this call.
        If NFE.ChaveAcessoNFE.Trim.Length = 0 Then
            NFE.ChaveAcessoNFE = NFE.ChaveAcessoNFEContraProva
            NFE.CodigoResposta = "100"
            Crawler = True
        End If

        Dim IDServidor As String = "<indefinido>"
        Dim objHost As System.Net.IPHostEntry
        ' The local host name is reduced to its first dot-separated label, upper-cased and cut to
        ' 30 characters, so host.example.local gives HOST.
        objHost = Dns.GetHostEntry(Dns.GetHostName)
        IDServidor = objHost.HostName
        Dim HostName() = Split(IDServidor, ".")
        If HostName(0) IsNot Nothing Then IDServidor = Left(UCase(Trim(HostName(0))), 30)
        ' All three connections are opened and given transactions, so each server must be
        ' reachable for the note to be stored.
        Dim ObjConnectionCentralizador As New OleDbConnection
        Dim ObjCommand As New OleDbCommand

        Dim ObjConnectionLANROBEX As New OleDbConnection
        Dim ObjCommandLANROBEX As New OleDbCommand
        Dim ObjConnectionArcXML As New OleDbConnection
        Dim ObjCommandArcXML As New OleDbCommand

        Dim SQL As String = ""
        Dim dr As OleDbDataReader = Nothing
        Dim TratandoPrimaryKeyDuplicada As Boolean = True

' Retry target: every attempt closes any open connections, reopens all three and starts new
' transactions, so nothing from a failed attempt stays pending.
Reiniciar:
        If ObjConnectionCentralizador.State = ConnectionState.Open Then ObjConnectionCentralizador.Close()
        If ObjConnectionLANROBEX.State = ConnectionState.Open Then ObjConnectionLANROBEX.Close()
        If ObjConnectionArcXML.State = ConnectionState.Open Then ObjConnectionArcXML.Close()

        ObjConnectionLANROBEX.ConnectionString = ConnectionStringLANROBEX
        ObjCommandLANROBEX.Connection = ObjConnectionLANROBEX

        ObjConnectionCentralizador.ConnectionString = ConnectionStringDBCentralizador
        ObjCommand.Connection = ObjConnectionCentralizador

        ObjConnectionArcXML.ConnectionString = ConnectionStringArcXML
        ObjCommandArcXML.Connection = ObjConnectionArcXML

        ' Opening and BeginTransaction run before the Try, so a failure there reaches the caller
        ' directly, with no log line, no retry and no ProblemaTelveza update.
        If ObjConnectionCentralizador.State = ConnectionState.Closed Then
            ObjConnectionCentralizador.Open()
            ObjCommand.CommandTimeout = 60
        End If

        If ObjConnectionLANROBEX.State = ConnectionState.Closed Then
            ObjConnectionLANROBEX.Open()
            ObjCommandLANROBEX.CommandTimeout = 60
        End If

        If ObjConnectionArcXML.State = ConnectionState.Closed Then
            ObjConnectionArcXML.Open()
            ObjCommandArcXML.CommandTimeout = 60
        End If

        ' One transaction per connection; no command is executed on the centralizer or LANROBEX
        ' transactions in this method, but they are still committed and rolled back with the
        ' ArcXML one.
        Dim tr As OleDbTransaction
        tr = ObjConnectionCentralizador.BeginTransaction()
        ObjCommand.Transaction = tr

        Dim trArcXML As OleDbTransaction
        trArcXML = ObjConnectionArcXML.BeginTransaction()
        ObjCommandArcXML.Transaction = trArcXML

        Dim trLANROBEX As OleDbTransaction
        trLANROBEX = ObjConnectionLANROBEX.BeginTransaction()
        ObjCommandLANROBEX.Transaction = trLANROBEX

        Try

            If ArquivoLogOperacao.Trim.Length <> 0 Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "XML da NFE Sera Armazenado na base ARCNFE.", ArquivoLogOperacao)

            ' Only model 55 runs the procedure and the read-back; any other model just commits the
            ' three transactions.
            If NFE.ModeloDocumento = "55" Then
                SQL = "exec PrRFDNFE "
                ' Positional ? markers bind in the order the parameters are added below;
                ' DataEmissao is inlined through Funcoes.SQLDate instead of being bound.
                SQL += " @CaixaEntrada	    = ?,"
                SQL += " @ChaveAcessoNFE    = ?,"
                SQL += " @DataEmissao	    = " & Funcoes.SQLDate(NFE.DataEmissao, "S", "date") & ","
                SQL += " @CNPJCPFEmitente   = ?,"
                SQL += " @CnpjCpf           = ?,"
                SQL += " @ConteudoXML	    = ?,"
                SQL += " @ProtocoloXMLCancel = ?"
                ObjCommandArcXML.CommandText = SQL
                ObjCommandArcXML.Parameters.Clear()
                ObjCommandArcXML.Parameters.AddWithValue("@CaixaEntrada", If(CaixaEntrada, ""))
                ObjCommandArcXML.Parameters.AddWithValue("@ChaveAcessoNFE", If(NFE.ChaveAcessoNFE, ""))
                ObjCommandArcXML.Parameters.AddWithValue("@CNPJCPFEmitente", If(NFE.CNPJCPFEmitente, ""))
                ObjCommandArcXML.Parameters.AddWithValue("@CnpjCpf", If(NFE.CnpjCpf, ""))
                ' The XML body is added as LongVarWChar, so the provider sends it as long Unicode
                ' text rather than inferring a type from the string.
                ObjCommandArcXML.Parameters.Add("@ConteudoXML", OleDbType.LongVarWChar).Value = If(ConteudoXML, "")
                ObjCommandArcXML.Parameters.AddWithValue("@ProtocoloXMLCancel", If(ProtocoloXMLCancel, ""))
                ObjCommandArcXML.ExecuteNonQuery()

                'Executando SQL para assegurar que o registro que foi armazenado
                SQL = "select ChaveAcessoNFE from NFEXML with (nolock)"
                SQL = SQL & " where ChaveAcessoNFE = ?"
                ObjCommandArcXML.CommandText = SQL
                ObjCommandArcXML.Parameters.Clear()
                ObjCommandArcXML.Parameters.AddWithValue("@ChaveAcessoNFE", If(NFE.ChaveAcessoNFE, ""))
                dr = ObjCommandArcXML.ExecuteReader

                If dr.Read = False Then
                    Throw New Exception("Erro ao Certificar XML na Base ARCNFE")
                End If
                ' The reader is closed here so that the connection is free for the commits.
                dr.Close()
                If ArquivoLogOperacao.Trim.Length <> 0 Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "XML da NFE Guardado e Certificado com Sucesso!", ArquivoLogOperacao)
            End If

            'GRAVA no Destinatario os DADOS de Notas, Itens e Abertura de Ticket
            tr.Commit()
            If ArquivoLogOperacao.Trim.Length <> 0 And SomenteBaseSemXML = False Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "Commit na conexao DB (Centralizador) com Sucesso!", ArquivoLogOperacao)

            ' Commits run in the order centralizer, LANROBEX, ArcXML; if one fails, the earlier
            ' ones stay committed, because the catch rolls back only transactions that are still
            ' open.
            trLANROBEX.Commit()
            If ArquivoLogOperacao.Trim.Length <> 0 And SomenteBaseSemXML = False Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "Commit na conexao conexao DB2 (Abertura de Ticket) com Sucesso!", ArquivoLogOperacao)

            trArcXML.Commit()
            If ArquivoLogOperacao.Trim.Length <> 0 And SomenteBaseSemXML = False Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "Commit na conexao DBX (Guarda do XML) com Sucesso!", ArquivoLogOperacao)

            If ArquivoLogOperacao.Trim.Length <> 0 And SomenteBaseSemXML = False Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "Commit Total da Transacao da NFE Efetuado com Sucesso!", ArquivoLogOperacao)

            'Fim DB do Destinatario
            If ObjConnectionCentralizador.State = ConnectionState.Open Then ObjConnectionCentralizador.Close()
            If ObjConnectionLANROBEX.State = ConnectionState.Open Then ObjConnectionLANROBEX.Close()
            If ObjConnectionArcXML.State = ConnectionState.Open Then ObjConnectionArcXML.Close()

            ObjCommand = Nothing
            ObjCommandLANROBEX = Nothing
            ObjCommandArcXML = Nothing

            If ArquivoLogOperacao.Trim.Length <> 0 And SomenteBaseSemXML = False Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "Transmissão NFE Concluída", ArquivoLogOperacao)
            ' Reached only after all three commits; tells the caller that no transient problem
            ' occurred.
            ProblemaTelveza = False
        Catch ex As Exception
            Dim errorMessage As String = ex.Message
            Dim erro As String = "Mensagem do Processamento: " & errorMessage & " -> SQL: " & SQL
            If ArquivoLogOperacao.Trim.Length <> 0 Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, erro, ArquivoLogOperacao)

            ' After Commit or Rollback an OleDbTransaction's Connection is Nothing, so these
            ' checks skip transactions that are already finished.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
            If ObjConnectionCentralizador.State = ConnectionState.Open AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
            If ObjConnectionArcXML.State = ConnectionState.Open AndAlso trArcXML.Connection IsNot Nothing Then trArcXML.Rollback()
            If ObjConnectionLANROBEX.State = ConnectionState.Open AndAlso trLANROBEX.Connection IsNot Nothing Then trLANROBEX.Rollback()

            If ObjConnectionCentralizador.State = ConnectionState.Open Then ObjConnectionCentralizador.Close()
            If ObjConnectionLANROBEX.State = ConnectionState.Open Then ObjConnectionLANROBEX.Close()
            If ObjConnectionArcXML.State = ConnectionState.Open Then ObjConnectionArcXML.Close()
            ' A primary key violation on an outgoing note sets Numero to NumeroNFE and starts
            ' over once.
            If errorMessage.ToUpper.IndexOf("PRIMARY KEY") >= 0 Then
                ' The duplicate-key retry applies only to outgoing notes and only if no retry has
                ' happened yet; the flag is shared with the transient-error retry below, so one
                ' call retries at most once.
                If NFE.TipoSaida AndAlso TratandoPrimaryKeyDuplicada Then 'NFE de Saída, não geradas pelo RFDMonitor
                    TratandoPrimaryKeyDuplicada = False
                    If ArquivoLogOperacao.Trim.Length <> 0 Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "Nota de Saída Não Gerada Pelo RFDMonitor. Assumindo o Numero = NumeroNFE.", ArquivoLogOperacao)
                    NFE.Numero = NFE.NumeroNFE
                    GoTo Reiniciar
                End If
            End If

            ' Transient errors are recognized by substrings: the first four tests use the
            ' upper-cased message and the last three use the message as written, so those three
            ' are case-sensitive.
            If Not InStr(errorMessage.ToUpper, "EXCEDIDO") = 0 Or Not InStr(errorMessage.ToUpper, "TEMPO") = 0 Or Not InStr(errorMessage.ToUpper, "TIMEOUT") = 0 Or Not InStr(errorMessage.ToUpper, "DEADLOCK") = 0 Or Not InStr(errorMessage, "BROKEN") = 0 Or Not InStr(errorMessage, "DBNETLIB") = 0 Or Not InStr(errorMessage, "SQLOLEDB") = 0 Then
                ProblemaTelveza = True
                ' TratandoPrimaryKeyDuplicada works here as a one-shot flag: one retry is allowed,
                ' after which the error is rethrown with ProblemaTelveza still True.
                If TratandoPrimaryKeyDuplicada Then
                    TratandoPrimaryKeyDuplicada = False
                    If ArquivoLogOperacao.Trim.Length <> 0 Then Funcoes.GravaLogOperacao(NomeArquivo, CaixaEntrada, "Mensagem do Processamento: Tentar Inserir no Banco de Dados Mais uma Vez.", ArquivoLogOperacao)
                    GoTo Reiniciar
                End If

            Else
                ' Even with ProblemaTelveza False, the exception below makes the caller keep the
                ' file in the inbox.
                ProblemaTelveza = False
            End If

            ' Every failure that is not retried ends here; the thrown text includes the SQL, and
            ' ProcessaXMLNFe catches it and keeps the file in the inbox.
            Throw New Exception(erro)
        End Try


    End Sub

End Class
