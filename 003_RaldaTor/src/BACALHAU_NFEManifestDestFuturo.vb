Imports System.Data.OleDb
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates

Public Class BACALHAU_NFEManifestDestFuturo
    ''' <summary>
    ''' Supplies most helpers used here: the SQL value formatters aspas, SQLDate and SQLDecimal, the
    ''' run log writer GravaLogOperacao, certificate retrieval, UF code conversion, the unzip
    ''' routine and mail sending. The text these helpers return is placed into statements and files
    ''' as given.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Single connection for the instance. It receives its connection string in the constructor and
    ''' is opened lazily by each database method, and each of them closes it again in Finally. A
    ''' database method called from inside another one while that caller still has a reader open on
    ''' DB would therefore close the connection under it.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' Shared command bound to DB in the constructor. Every query overwrites its CommandText. The
    ''' CommandTimeout of 0 set by the grid methods stays on it, so it also applies to every later
    ''' statement run by the same instance.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter
    ''' <summary>
    ''' Shared reader field. Each method that fills it closes it before its Finally closes the
    ''' connection. UmDosParticipantesSaoCliente also stores here the reader it opens on its second
    ''' connection.
    ''' </summary>
    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Shared statement buffer. Each method starts a statement with a plain assignment and then
    ''' appends to it, so a statement never carries text left over from an earlier one.
    ''' </summary>
    Dim SQL As String = ""
    ''' <summary>
    ''' Last ultNSU of a fully handled page. Both consultation methods clear it on entry and set it
    ''' right after each page's "A" log. It stays empty when a run throws, or stops on the
    ''' maintenance flag, before its first page completes, so a caller can tell whether any page
    ''' finished.
    ''' </summary>
    Public UltNSURecRetornoProcessado As String = ""
    ''' <summary>
    ''' Passed through unchanged to certificate retrieval and to the event query of NFEEVE.
    ''' </summary>
    Dim Centralizador As String = ""
    ''' <summary>
    ''' Inbox identifier. Every distribution request sends it as the CNPJ element, the rows this
    ''' class writes carry it in CaixaEntrada, and its first eight characters select the certificate
    ''' on the server.
    ''' </summary>
    Dim CaixaEntrada As String = ""
    ''' <summary>
    ''' UF text, turned into cUFAutor by Funcoes.CodigoUFCodigo for each request and handed on to
    ''' event transmission and XML processing.
    ''' </summary>
    Dim vUF As String = ""
    ''' <summary>
    ''' Passed unchanged to NovaConsultarEventosXML whenever an event document is recorded.
    ''' </summary>
    Dim TSPED As String = ""

    ''' <summary>
    ''' Connection string of the second database. UmDosParticipantesSaoCliente, certificate
    ''' retrieval, NFEEVE and the XML processing use it.
    ''' </summary>
    Dim MySettingsConnectionStringDB2 As String = ""
    ''' <summary>
    ''' Connection string of the main database, the one DB connects to.
    ''' </summary>
    Dim MySettingsConnectionStringDB As String = ""
    ''' <summary>
    ''' Login written as UsuarioDownloadNFE by GravaLogDownloadXML and passed to event transmission.
    ''' </summary>
    Dim MySettingsUsuarioLogin As String = ""
    Dim MySettingsPathNFeWSDL As String = ""
    ''' <summary>
    ''' Folder that receives the request and response files, the tmp- temporaries and, in
    ''' NovaBaixaChavesNFEs, the transient &lt;key&gt;-nfe.XML files.
    ''' </summary>
    Dim MySettingsPathNFeXML As String = ""
    Dim MySettingsCertificadoSerial As String = ""

    ''' <summary>
    ''' Only stores its arguments and binds DB to cmd. Nothing is opened or validated here, so a
    ''' wrong connection string or path only shows up in the first method that uses it.
    ''' ConsultarBaixaChavesNFEs builds a second instance with the same settings and an empty
    ''' certificate serial to run per-key downloads.
    ''' </summary>
    Public Sub New(ByVal _Centralizador As String, _
                   ByVal _CaixaEntrada As String, _
                   ByVal _vUF As String, _
                   ByVal _MySettingsConnectionStringDB2 As String, _
                   ByVal _MySettingsConnectionStringDB As String, _
                   ByVal _MySettingsUsuarioLogin As String, _
                   ByVal _MySettingsPathNFeWSDL As String, _
                   ByVal _MySettingsPathNFeXML As String, _
                   ByVal _MySettingsCertificadoSerial As String, _
                   ByVal _TSPED As String)

        'Carregas as Principais Proprieddades
        Me.Centralizador = _Centralizador
        Me.CaixaEntrada = _CaixaEntrada
        Me.vUF = _vUF
        Me.MySettingsConnectionStringDB2 = _MySettingsConnectionStringDB2
        Me.MySettingsConnectionStringDB = _MySettingsConnectionStringDB
        Me.MySettingsUsuarioLogin = _MySettingsUsuarioLogin
        Me.MySettingsPathNFeWSDL = _MySettingsPathNFeWSDL
        Me.MySettingsPathNFeXML = _MySettingsPathNFeXML
        Me.MySettingsCertificadoSerial = _MySettingsCertificadoSerial
        Me.TSPED = _TSPED

        'Connection ao Banco de Dasos
        DB.ConnectionString = MySettingsConnectionStringDB

        'Commando Principal
        cmd.Connection = DB

    End Sub

    'Inclusão de Método para Visualizar Chaves Retornadas na ConsultarBaixaChavesNFEs
    Public Sub VisualizarChavesRetornadosConsulta(ByRef ConteudoFinal As String, _
                                                  ByVal DataHoraConsulta As String)

        ' Cleared before the Try, so the caller gets an empty string both when no rows match and
        ' when the query throws.
        ConteudoFinal = ""

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            Dim Conteudo As String = ""

            ' One row per NSU history entry of this inbox and consultation. Each event column
            ' holds the entry's own LocalNSU only when it equals the NSU stored for that event on
            ' the key's RFDNFEConsultaDest row, and 0 otherwise. Example: ConfirmacaoNSU 40 and
            ' history entries 21 and 40 give Confirmacao 0 for 21 and 40 for 40, so only entry 40
            ' gets an X. Novo is 'S' for the NSU that first inserted the key.
            SQL = "select l.ChaveAcessoNFE, l.LocalNSU, l.LocalSchema, l.TipoConteudo,"
            SQL += " Confirmacao     = case when l.LocalNSU     = d.ConfirmacaoNSU      then l.LocalNSU else 0 end, "
            SQL += " Desconhecimento = case when l.LocalNSU     = d.DesconhecimentoNSU  then l.LocalNSU else 0 end, "
            SQL += " NaoRealizadaNSU = case when l.LocalNSU     = d.NaoRealizadaNSU     then l.LocalNSU else 0 end, "
            SQL += " CienciaNSU      = case when l.LocalNSU     = d.CienciaNSU          then l.LocalNSU else 0 end, "
            SQL += " CancelamentoNSU = case when l.LocalNSU     = d.CancelamentoNSU     then l.LocalNSU else 0 end,  "
            SQL += " Novo            = case when l.LocalNSU     = d.NSU                 then 'S'    else 'N' end"
            SQL += " from RFDNFEConsultaDestNSU l with (NOLOCK)"
            SQL += " LEFT JOIN RFDNFEConsultaDest d with (NOLOCK)"
            SQL += " ON ( d.CaixaEntrada = l.CaixaEntrada AND d.ChaveAcessoNFE = l.ChaveAcessoNFE )"
            SQL += " where l.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Reformatted to the "yyyy/MM/dd HH:mm:ss" text that GravarConsultaDestNFE wrote into
            ' the history rows, so equality matches to the second. DataHoraConsulta must be text
            ' that CDate accepts, or the method fails before querying.
            SQL += " and  l.DataHoraConsulta = " & Funcoes.aspas(Format(CDate(DataHoraConsulta), "yyyy/MM/dd HH:mm:ss"))
            SQL += " order by l.LocalNSU"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Each row becomes one text line. Its fields are padded to the widths of the header
            ' written further down and separated by "|".
            Do While RS.Read
                Conteudo += RS("ChaveAcessoNFE")
                Conteudo += Space(1) & "|"

                ' Val reads the number before formatting, so "21" and "000000000000021" both print
                ' as "000000000000021". With the space on each side this fills the 17-character
                ' NSU column of the header.
                Conteudo += Space(1) & Format(Val(RS("LocalNSU").ToString.Trim), "000000000000000")
                Conteudo += Space(1) & "|"

                ' Five spaces, the flag and four spaces give the ten characters under "Inclusao",
                ' keeping the flag aligned with its header.
                Conteudo += Space(5) & RS("Novo").ToString.Trim
                Conteudo += Space(4) & "|"

                ' A non-zero NSU from the query prints as "X". Zero prints as a blank of the same
                ' width, so the columns stay aligned.
                Conteudo += Space(5) & IIf(Val(RS("Confirmacao").ToString.Trim) <> 0, "X", Space(1))
                Conteudo += Space(4) & "|"

                Conteudo += Space(5) & IIf(Val(RS("Desconhecimento").ToString.Trim) <> 0, "X", Space(1))
                Conteudo += Space(4) & "|"

                Conteudo += Space(5) & IIf(Val(RS("NaoRealizadaNSU").ToString.Trim) <> 0, "X", Space(1))
                Conteudo += Space(4) & "|"

                ' The Ciencia column of the header is one character narrower, which is why this
                ' field starts with four spaces instead of five.
                Conteudo += Space(4) & IIf(Val(RS("CienciaNSU").ToString.Trim) <> 0, "X", Space(1))
                Conteudo += Space(4) & "|"

                Conteudo += Space(4) & IIf(Val(RS("CancelamentoNSU").ToString.Trim) <> 0, "X", Space(1))
                Conteudo += Space(5) & "|"

                ' LocalSchema follows the last separator directly and ends the line.
                Conteudo &= RS("LocalSchema").ToString.Trim
                Conteudo += vbNewLine

            Loop
            ' Closing the reader here releases it before Finally closes DB.
            RS.Close()

            ' The three header lines are added only when at least one row came back, so an empty
            ' result leaves ConteudoFinal empty.
            If Not Conteudo.Trim.Length = 0 Then
                ConteudoFinal &= "=============================================+=================+==========+==========+==========+==========+=========+=========+============" & vbNewLine
                ConteudoFinal &= "Chave Acesso NFE                             +      NSU        + Inclusao + Confirm. + Desconh. + N.Realiz + Ciencia + Cancel. + LocalSchema" & vbNewLine
                ConteudoFinal &= "=============================================+=================+==========+==========+==========+==========+=========+=========+============" & vbNewLine
                ConteudoFinal &= Conteudo
            End If

        Catch ex As Exception
            ' Any failure, including a DataHoraConsulta that CDate rejects, reaches the caller as
            ' a plain Exception carrying this prefix and the original message.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Acao selects the work: "I" inserts the start row, "A" completes it and may move the inbox
    ''' pointer, and "T" does both in one call. Any other value only opens and closes DB. The "I"
    ''' row and its "A" update meet on CaixaEntrada, DataHoraConsulta and ultNSUEnv, so a caller
    ''' must pass identical values for those two arguments to both calls.
    ''' </summary>
    Public Sub GravarNFEConsultaDestLOG(ByVal Acao As String, _
                                  ByVal ultNSUEnv As String, _
                                  ByVal DataHoraConsulta As String, _
                                  ByVal AmbienteSubmetido As String, _
                                  ByVal VersaoAplicProcessamento As String, _
                                  ByVal versao As String, _
                                  ByVal CodigoResposta As String, _
                                  ByVal MensagemResposta As String, _
                                  ByVal DataHoraResposta As String, _
                                  ByVal UltNSURec As String, _
                                  ByVal maxNSU As String, _
                                  ByVal QtdeRet As String, _
                                  ByVal UsuarioProcessamento As String)
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            'Apenas no Inicio da Rotina de Download é Inserido o Registro de Log
            If Acao = "I" Or Acao = "T" Then

                SQL = "insert RFDNFEConsultaDestLOG ("
                SQL += "CaixaEntrada,"
                SQL += "ultNSUEnv,"
                SQL += "DataHoraConsulta,"
                SQL += "AmbienteSubmetido,"
                SQL += "UsuarioProcessamento"
                SQL += ") values ("
                SQL += Funcoes.aspas(CaixaEntrada) & ","
                ' Val turns the padded NSU text into a plain number for the numeric column, e.g.
                ' "000000000000021" gives 21. Empty text gives 0.
                SQL += CStr(Val(ultNSUEnv)) & ","
                ' Stored to the second in the "yyyy/MM/dd HH:mm:ss" form, the same form the "A"
                ' update uses in its WHERE clause, so the two match exactly.
                SQL += Funcoes.aspas(Format(CDate(DataHoraConsulta), "yyyy/MM/dd HH:mm:ss")) & ","
                SQL += Funcoes.aspas(AmbienteSubmetido) & ","
                SQL += Funcoes.aspas(UsuarioProcessamento) & ")"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            End If

            'No Inicio e no Fim Processamento deve Fazer Update para Atualizar o Log Mesmo que no Fim Não Tenha Descarregado Nenhum XML de Processamento
            If Acao = "A" Or Acao = "T" Then

                SQL = "update RFDNFEConsultaDestLOG set "
                ' An empty QtdeRet, as on an "-01" answer, is written as 0.
                SQL &= "QtdeRet = " & CStr(Val(QtdeRet)) & ","
                SQL &= "VersaoAplicProcessamento = " & Funcoes.aspas(VersaoAplicProcessamento) & ","
                SQL &= "versao = " & Funcoes.aspas(versao) & ","
                SQL &= "CodigoResposta = " & Funcoes.aspas(CodigoResposta) & ","
                SQL &= "MensagemResposta = " & Funcoes.aspas(MensagemResposta) & ","
                ' CDate runs on DataHoraResposta for every "A" or "T" call. An empty or
                ' unparseable response time throws here, and the whole update fails with the
                ' database prefix.
                SQL &= "DataHoraResposta = " & Funcoes.aspas(Format(CDate(DataHoraResposta), "yyyy/MM/dd HH:mm:ss")) & ","
                SQL &= "UltNSURec = " & CStr(Val(UltNSURec)) & ","
                SQL &= "maxNSU = " & CStr(Val(maxNSU))
                ' The row is found by inbox, start time and requested NSU. When no "I" row exists
                ' for that triple, the update changes nothing and raises no error.
                SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL &= " and DataHoraConsulta = " & Funcoes.aspas(Format(CDate(DataHoraConsulta), "yyyy/MM/dd HH:mm:ss"))
                SQL &= " and ultNSUEnv = " & CStr(Val(ultNSUEnv))

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

                ' The inbox pointer moves only when a non-zero ultNSU came back. On an "-01"
                ' answer UltNSURec is empty, Val gives 0 and the pointer keeps its value, so the
                ' next run asks again from the same NSU.
                If Not Val(UltNSURec) = 0 Then
                    SQL = "update RFDCaixaEntrada set "
                    SQL &= "UltNSURec = " & CStr(Val(UltNSURec))
                    ' RFDCaixaEntrada is matched on its Identificacao column, which holds the same
                    ' value as CaixaEntrada.
                    SQL &= " where Identificacao = " & Funcoes.aspas(CaixaEntrada)
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                End If

            End If

        Catch ex As Exception
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    'Grava Dados Retornados pela Consulta de Manifestação SEFAZ
    'Metodos Utilizados Pela Baixa Automatica de XML com Base nas Consuta de CNPJ
    Private Sub GravarConsultaDestNFE(ByVal LocalSchema As String, _
                                      ByVal TipoConteudo As String, _
                                      ByVal ChaveAcessoNFE As String, _
                                      ByVal LocalNSU As String, _
                                      ByVal CNPJCPFEmitente As String, _
                                      ByVal RazaoSocialEmitente As String, _
                                      ByVal IEEmitente As String, _
                                      ByVal DataEmissao As String, _
                                      ByVal tpNF As String, _
                                      ByVal ValorTotal As String, _
                                      ByVal OrigemExecucao As String, _
                                      ByVal dhRecbto As String, _
                                      ByVal cSitNFe As String, _
                                      ByVal DataHoraConsulta As String, _
                                      ByVal ArquivoLogOperacao As String, _
                                      ByVal tpEvento As String, _
                                      ByVal dhEvento As String, _
                                      ByVal nSeqEvento As String, _
                                      ByVal verEvento As String, _
                                      ByVal CNPJCPFAutorEvento As String, _
                                      ByVal descEvento As String, _
                                      ByVal xCorrecao As String, _
                                      ByVal xJust As String, _
                                      ByVal AmbienteSubmetido As String, _
                                      ByVal VersaoAplicProcessamento As String, _
                                      ByVal CodigoResposta As String, _
                                      ByVal MensagemResposta As String, _
                                      ByVal CNPJCPFDest As String, _
                                      ByVal EmailDest As String, _
                                      ByVal DataHoraRecibo As String, _
                                      ByVal ProtocoloSefaz As String, _
                                      ByVal procEventoNFeConteudoXML As String)
        ' Runs once for each document a consultation page accepts. It reads the key's destination
        ' row, inserts it with status '1' when missing, merges summary fields without overwriting
        ' stored ones, applies the event's NSU and status, adds one history row and, for an event
        ' document, hands a procEventoNFe to NFEEVE. The statements run on DB one after another
        ' without a transaction, so a failure midway leaves the earlier ones applied.
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            '*****************************************
            'Implementação para Atualizar Objeto NFE
            'Foi Quebrado um Galho Para Garantir a Persistencia de Dados da Nota
            Dim NotaNaoInserida As Boolean = False

            ' Filled from RFDNFE when the key already has a stored XML there. Otherwise they stay
            ' empty and are then left out of the update or passed on empty.
            Dim DataHoraGravacaoXMLGDFE As String = ""
            Dim StatusXMLGDFE As String = ""
            Dim Serie As String = ""
            Dim Numero As String = ""

            '*****************************************
            'Implementação para Atualizar Objeto NFE
            'Foi Quebrado um Galho Para Garantir a Persistencia de Dados da Nota - Baixa NFE Automatica
            SQL = "select d.NSU, e.CNPJCPFEmitente, e.Serie, e.Numero, e.Status, e.DataEmissao, e.DataHoraGravacao,"
            SQL += " e.RazaoSocialEmitente, e.IEEmitente, e.ValorTotal"
            SQL += " from RFDNFEConsultaDest d with (nolock)"
            SQL += " LEFT JOIN RFDNFE e with (NOLOCK)"
            SQL += " ON (" & vbTab & "e.CaixaEntrada" & vbTab & vbTab & "= d.CaixaEntrada"
            SQL += " and" & vbTab & "e.ChaveAcessoNFE" & vbTab & "= d.ChaveAcessoNFE )"
            SQL += " where d.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and   d.ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcessoNFE)


            ' Reads the destination row for this inbox and key, joined with the RFDNFE row of the
            ' same pair. Only the first returned row is read.
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then

                ' When the destination row exists but RFDNFE has no row for the key, the LEFT JOIN
                ' yields nulls and the received values of these fields are kept. The
                ' fill-only-if-empty update below then keeps whatever is already stored.
                If Not RS("CNPJCPFEmitente").ToString.Trim.Length = 0 Then CNPJCPFEmitente = RS("CNPJCPFEmitente").ToString.Trim
                ' Status, Serie and Numero come only from RFDNFE and feed StatusXMLGDFE and the
                ' event query below.
                StatusXMLGDFE = RS("Status").ToString.Trim
                Serie = RS("Serie").ToString.Trim
                Numero = RS("Numero").ToString.Trim
                If Not RS("ValorTotal").ToString.Trim.Length = 0 Then ValorTotal = RS("ValorTotal").ToString.Trim
                If Not RS("RazaoSocialEmitente").ToString.Trim.Length = 0 Then RazaoSocialEmitente = RS("RazaoSocialEmitente").ToString.Trim
                If Not RS("IEEmitente").ToString.Trim.Length = 0 Then IEEmitente = RS("IEEmitente").ToString.Trim

                ' The stored recording time is normalised to "yyyy/MM/dd HH:mm:ss" text so that
                ' the IsDate test in the update accepts it.
                If Not RS("DataHoraGravacao").ToString.Trim.Length = 0 Then DataHoraGravacaoXMLGDFE = Format(CDate(RS("DataHoraGravacao").ToString.Trim), "yyyy/MM/dd HH:mm:ss")

                ' A stored emission date replaces the one parsed from the document, cut to
                ' "yyyy/MM/dd". The update below still keeps a DataEmissao that the row already
                ' has.
                If Not RS("DataEmissao").ToString.Trim.Length = 0 Then DataEmissao = Format(CDate(RS("DataEmissao").ToString.Trim), "yyyy/MM/dd")

                NotaNaoInserida = True

            End If

            RS.Close()

            ' A new key gets its row first, so the single UPDATE below treats new and existing
            ' keys the same way.
            If Not NotaNaoInserida Then

                SQL = "insert RFDNFEConsultaDest ("
                SQL += "CaixaEntrada,"
                SQL += "ChaveAcessoNFE,"
                SQL += "NSU,"
                SQL += "digVal,"
                SQL += "Status"
                SQL += ") values ("
                SQL += Funcoes.aspas(CaixaEntrada) & ","
                SQL += Funcoes.aspas(ChaveAcessoNFE) & ","
                ' NSU keeps the number of the document that first brought the key. Later documents
                ' for the same key leave it unchanged, and the report method compares against it
                ' to mark "Novo".
                SQL += CStr(Val(LocalNSU)) & ","
                ' OrigemExecucao is stored in the digVal column.
                SQL += Funcoes.aspas(OrigemExecucao) & ","

                'Chave Ainda não Existe na Caixa de Entrada
                SQL += Funcoes.aspas("1") & ")"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()

            End If

            ' One UPDATE carries every change. Each optional fragment ends with a comma and
            ' DataHoraConsulta always comes last without one, so the statement stays valid
            ' whichever fragments are added.
            SQL = "update RFDNFEConsultaDest set "

            'Ajusta Dados Resumidos da Nota
            SQL &= "CNPJCPFEmitente        = case when isnull(rtrim(CNPJCPFEmitente),'') <> '' then CNPJCPFEmitente else " & Funcoes.aspas(CNPJCPFEmitente) & " end" & ","
            SQL &= "RazaoSocialEmitente    = case when isnull(rtrim(RazaoSocialEmitente),'') <> '' then RazaoSocialEmitente else " & Funcoes.aspas(RazaoSocialEmitente) & " end" & ","
            SQL &= "IEEmitente             = case when isnull(rtrim(IEEmitente),'') <> '' then IEEmitente else " & Funcoes.aspas(IEEmitente) & " end" & ","
            ' Added only when the date parses. A blank or malformed emission date leaves the
            ' column as it is.
            If IsDate(DataEmissao) Then SQL &= "DataEmissao        = case when DataEmissao is not null then DataEmissao else " & Funcoes.aspas(Format(CDate(DataEmissao), "yyyy/MM/dd HH:mm:ss")) & " end" & ","
            SQL &= "tpNF                   = case when isnull(tpNF,'') <> '' then tpNF else " & Funcoes.aspas(tpNF) & " end" & ","
            ' A stored zero counts as empty and is replaced. SQLDecimal turns the received text
            ' into the literal.
            SQL &= "ValorTotal             = case when isnull(ValorTotal,0) <> 0 then ValorTotal else " & Funcoes.SQLDecimal(ValorTotal) & " end" & ","
            If IsDate(dhRecbto) Then SQL &= "dhRecbto           = case when dhRecbto is not null then dhRecbto else " & Funcoes.aspas(Format(CDate(dhRecbto), "yyyy/MM/dd HH:mm:ss")) & " end" & ","
            SQL &= "cSitNFe                = case when isnull(cSitNFe,'') <> '' then cSitNFe else " & Funcoes.aspas(cSitNFe) & " end" & ","

            ' In an UPDATE every right-hand side reads the row as it was before the statement, so
            ' StatusAnt receives the status the row had before the event fragment below changes
            ' it.
            SQL &= "StatusAnt              = Status ,"

            ' Written only when RFDNFE had a row for the key. Otherwise the stored value stays.
            If Not StatusXMLGDFE.Trim.Length = 0 Then SQL &= "StatusXMLGDFE          = " & Funcoes.aspas(StatusXMLGDFE) & ","
            If IsDate(DataHoraGravacaoXMLGDFE) Then SQL &= "DataHoraGravacaoXMLGDFE = " & Funcoes.aspas(DataHoraGravacaoXMLGDFE) & ","

            'Tipo de Evento 
            If tpEvento = "210200" Then

                '210200-Confirmação da Operação
                SQL &= "ConfirmacaoNSU = " & CStr(Val(LocalNSU)) & ","
                ' The event type sets the status code: Confirmação 210200 gives '5', Ciência
                ' 210210 '2', Desconhecimento 210220 '3' and Não Realizada 210240 '4'. The last
                ' processed event wins, so a Ciência recorded after a Confirmação moves the status
                ' from '5' back to '2'. Cancelamento 110111 records only its NSU and keeps the
                ' status, and other types change only the common columns.
                SQL &= "Status = '5',"
                ' A later event of the same type overwrites this time.
                SQL &= "DataHoraConfirmacao = " & Funcoes.SQLDate(dhEvento.Trim, "S", "DATETIME") & ","
                ' A user already stored in the column is kept. Otherwise the marker
                ' '<manifestacao_externa>' is stored, which the external-manifestation filter of
                ' PopulaGridNotas looks for.
                SQL &= "UsuarioConfirmacao = case when isnull(UsuarioConfirmacao,'') = '' then '<manifestacao_externa>' else UsuarioConfirmacao end,"

                'Ciencia
            ElseIf tpEvento = "210210" Then

                '210210-Ciência da Operação
                SQL &= "CienciaNSU = " & CStr(Val(LocalNSU)) & ","
                SQL &= "Status = '2',"
                SQL &= "DataHoraCiencia = " & Funcoes.SQLDate(dhEvento.Trim, "S", "DATETIME") & ","
                SQL &= "UsuarioCiencia = case when isnull(UsuarioCiencia,'') = '' then '<manifestacao_externa>' else UsuarioCiencia end,"

                'Desconhecimento
            ElseIf tpEvento = "210220" Then

                '210220-Desconhecimento da Operação
                SQL &= "DesconhecimentoNSU = " & CStr(Val(LocalNSU)) & ","
                SQL &= "Status = '3',"
                SQL &= "DataHoraDesconhecimento = " & Funcoes.SQLDate(dhEvento.Trim, "S", "DATETIME") & ","
                SQL &= "UsuarioDesconhecimento = case when isnull(UsuarioDesconhecimento,'') = '' then '<manifestacao_externa>' else UsuarioDesconhecimento end,"

                'Operação Não Realizada
            ElseIf tpEvento = "210240" Then

                '210240-Operação Não Realizada
                SQL &= "NaoRealizadaNSU = " & CStr(Val(LocalNSU)) & ","
                SQL &= "Status = '4',"
                SQL &= "DataHoraNaoRealizada = " & Funcoes.SQLDate(dhEvento.Trim, "S", "DATETIME") & ","
                SQL &= "UsuarioNaoRealizada = case when isnull(UsuarioNaoRealizada,'') = '' then '<manifestacao_externa>' else UsuarioNaoRealizada end,"

                'Cancelamento
            ElseIf tpEvento = "110111" Then

                '110111-Cancelamento
                SQL &= "CancelamentoNSU = " & CStr(Val(LocalNSU)) & ","

            End If

            ' The consultation time moves to the current page for every document, including keys
            ' seen on earlier runs.
            SQL &= "DataHoraConsulta = " & Funcoes.aspas(Format(CDate(DataHoraConsulta), "yyyy/MM/dd HH:mm:ss"))
            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcessoNFE)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            'Alimenta a Tabela de Histórico de Downloads dos NSUs
            SQL = "insert RFDNFEConsultaDestNSU ("
            ' One history row per processed document. An NSU processed again in a later
            ' consultation gets another row, told apart by its DataHoraConsulta.
            SQL += "CaixaEntrada,"
            SQL += "ChaveAcessoNFE,"
            SQL += "DataHoraConsulta,"
            SQL += "LocalNSU,"
            SQL += "LocalSchema,"
            SQL += "TipoConteudo"
            SQL += ") values ("
            SQL += Funcoes.aspas(CaixaEntrada) & ","
            SQL += Funcoes.aspas(ChaveAcessoNFE) & ","
            SQL += Funcoes.aspas(Format(CDate(DataHoraConsulta), "yyyy/MM/dd HH:mm:ss")) & ","
            SQL += CStr(Val(LocalNSU)) & ","
            SQL += Funcoes.aspas(LocalSchema) & ","
            ' TipoConteudo receives the node name chosen by the caller, such as resNFe, infProt,
            ' emit, ide, resEvento or the event node's name.
            SQL += Funcoes.aspas(TipoConteudo) & ")"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Event handling runs only for documents that yielded a tpEvento, that is resEvento
            ' summaries and procEventoNFe documents.
            If Not tpEvento.Trim.Length = 0 Then

                '***********************
                'Registra Evento na tabela Evento

                'Este Método Não Consegue Ser Utilizado Pela Versão Light, Portanto Foram Afastados os Itens
                'A) Transmissões de Evento para Centalizador
                'B) Recuperação Automatica do Certificado via AD
                'C) Download Automatico do XML
                Dim RFD_NFEEVE As New TORROREXFuncoes.NFEEVE(MySettingsConnectionStringDB2, _
                                                         MySettingsConnectionStringDB, _
                                                         "S", _
                                                         CaixaEntrada)

                'Tabela com Eventos
                Dim novoEVENTO As DataRow = RFD_NFEEVE.WServ.TabelaEventos.NewRow
                ' A fresh NFEEVE is built for each event with the "S" flag and this inbox, and its
                ' event table receives exactly one row here.
                novoEVENTO("ChaveAcessoDOC") = ChaveAcessoNFE '49
                novoEVENTO("tpEvento") = tpEvento       '6
                novoEVENTO("nSeqEvento") = nSeqEvento 'Sequencial do Evento
                novoEVENTO("CNPJCPFAutorEvento") = CNPJCPFAutorEvento
                novoEVENTO("verEvento") = verEvento      '4
                novoEVENTO("descEvento") = descEvento     '60
                novoEVENTO("xCorrecao") = xCorrecao      '255
                novoEVENTO("xJust") = xJust           '255
                ' CDate needs a parseable dhEvento. The cleaned "yyyy-MM-dd HH:mm:ss" text the
                ' callers build is accepted, while an empty one throws and aborts the consultation
                ' through the handler below.
                novoEVENTO("DataEvento") = Format(CDate(dhEvento), "yyyy/MM/dd")
                novoEVENTO("AmbienteSubmetido") = AmbienteSubmetido 'Numérico 3
                novoEVENTO("DataHoraEnvio") = dhEvento
                novoEVENTO("VersaoAplicProcesamento") = VersaoAplicProcessamento '20
                novoEVENTO("CodigoResposta") = CodigoResposta     'Numérico 3
                ' Code and reason are joined, e.g. code "135" with reason "Texto" gives
                ' "135-Texto".
                novoEVENTO("MensagemResposta") = CodigoResposta & "-" & MensagemResposta   '255
                novoEVENTO("CNPJCPFDest") = CNPJCPFDest  '14
                novoEVENTO("EmailDest") = EmailDest   '60
                novoEVENTO("DataHoraRecibo") = DataHoraRecibo
                novoEVENTO("ProtocoloSefaz") = ProtocoloSefaz

                'Cria o Conteúdo XML do Evento
                Dim procEventoNFeXML As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>"
                ' Wraps the caller's procEventoNFe inner XML in a root carrying the event version
                ' and the portal namespace. For a resEvento summary the inner text is empty, so
                ' the root element is empty.
                procEventoNFeXML += "<procEventoNFe versao=" & Chr(34) & verEvento & Chr(34) & " xmlns=" & Chr(34) & "http://www.portalfiscal.inf.br/nfe" & Chr(34) & ">"
                procEventoNFeXML += procEventoNFeConteudoXML
                procEventoNFeXML += "</procEventoNFe>"

                novoEVENTO("EventoXML") = procEventoNFeXML

                'Deve Estar Dentro do Try Catch de Transaction
                RFD_NFEEVE.WServ.TabelaEventos.Rows.Add(novoEVENTO)


                ' A cancellation also sets this flag on the service object before the query.
                If tpEvento.Trim = "110111" Then
                    RFD_NFEEVE.WServ.HouveRespostaEventoDeCancelamento = True
                End If

                ' Serie, Numero and StatusXMLGDFE are the RFDNFE values read at the start, and
                ' they are empty for keys without a stored XML.
                RFD_NFEEVE.NovaConsultarEventosXML(Nothing, _
                  "N", CNPJCPFEmitente, Serie, Numero, ChaveAcessoNFE, StatusXMLGDFE, "", "", "", _
                  MySettingsConnectionStringDB2, Centralizador, Me.TSPED)

                '***********************

            End If

        Catch ex As Exception
            ' The database prefix is added even when the failure came from NFEEVE or from CDate.
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Sends one manifestation event per selected grid row, reusing one certificate and one set of
    ''' service parameters. Rows are handled in SelectedRows order. The first row that throws stops
    ''' the loop, and events of the rows before it have already been sent.
    ''' </summary>
    Public Sub TransmitirEventoManifestacaoEmLote(ByVal GCD As String, _
                                                  ByRef DataGridView1 As DataGridView, _
                                                  ByVal tpEvento As String, _
                                                  ByVal descEvento As String, _
                                                  ByVal TextoEvento As String)

        'Configuração do Webservices para Manifestação na Versão 1.00
        Dim RFD_NFEEVE As New TORROREXFuncoes.NFEEVE(MySettingsConnectionStringDB2, _
                                           MySettingsConnectionStringDB, _
                                           "S", _
                                           CaixaEntrada)
        ' These four values are handed to DefineParametrosVersaoWebServiceManifestacao and then
        ' used unchanged for every transmission below.
        Dim WS_Versao_Evento As String = ""
        Dim WS_Versao_Servidor As String = ""
        Dim WS_URL_Servidor As String = ""
        Dim WS_Namespace_Servidor As String = ""

        'Altera o Namespace para Utilizar Manifestação Versão 1.00
        RFD_NFEEVE.DefineParametrosVersaoWebServiceManifestacao(WS_Versao_Evento, _
                                                                WS_Versao_Servidor, _
                                                                WS_URL_Servidor, _
                                                                WS_Namespace_Servidor)

        'Certificado do Signatario
        Dim oCertificado As New X509Certificate2

        'Utilizado Apenas para o Download do Certificado do Mesmo
        Dim Parte1CPFCNPJ As String = Mid(CaixaEntrada, 1, 8)

        ' The certificate is looked up by the first eight characters of CaixaEntrada, e.g.
        ' "12345678000199" gives "12345678". A failure ends the method before any row is sent.
        Try
            Call Funcoes.RecuperaCertificadoProprioNoServidor(GCD, _
                                                   oCertificado, _
                                                   Centralizador, _
                                                   Parte1CPFCNPJ, _
                                                   "", _
                                                   MySettingsConnectionStringDB2, _
                                                   CaixaEntrada)
        Catch ex As Exception
            Throw New Exception("Erro Certificado Digital: " & ex.Message)
        End Try

        'Garante Select Manual no Datagrid de Chaves a Serem Transmitidos os Eventos
        Dim ChaveAcessoNFE As String = ""
        Dim NSU As String = ""
        Dim A1CPF As String = ""

        Try

            Dim indexLinha As Integer

            ' The grid must have columns named ChaveAcessoNFE and NSU, as the lists from
            ' PopulaGridNotas do. An empty selection sends nothing.
            For indexLinha = 0 To DataGridView1.SelectedRows.Count - 1

                'Pega Chave e NSU da Seleção Manual Via Tela
                ChaveAcessoNFE = DataGridView1.SelectedRows.Item(indexLinha).Cells("ChaveAcessoNFE").Value.ToString.Trim
                ' Nine characters from position 26 of the key, the same slice PopulaGridNotas
                ' shows as NumeroNFE, are passed on as A1CPF.
                A1CPF = Mid(DataGridView1.SelectedRows.Item(indexLinha).Cells("ChaveAcessoNFE").Value.ToString.Trim, 26, 9)
                NSU = DataGridView1.SelectedRows.Item(indexLinha).Cells("NSU").Value.ToString.Trim

                'Transmite o Evento de Manifestação na Versão 1.00
                If Not ChaveAcessoNFE.Trim.Length = 0 Then
                    ' Blank keys are skipped. Every row gets the same fixed arguments, including
                    ' "1" after tpEvento, "ValidacaoLote" and "ZALSALIX", plus the caller's
                    ' tpEvento, descEvento and text.
                    RFD_NFEEVE.TransmitirEvento(CaixaEntrada, _
                                                "", _
                                                WS_Versao_Evento, _
                                                vUF, _
                                                A1CPF, _
                                                ChaveAcessoNFE, _
                                                0, _
                                                "", _
                                                0, _
                                                "", _
                                                tpEvento, _
                                                "1", _
                                                descEvento, _
                                                TextoEvento, _
                                                MySettingsPathNFeWSDL, _
                                                MySettingsPathNFeXML, _
                                                WS_URL_Servidor, _
                                                WS_Versao_Servidor, _
                                                WS_Namespace_Servidor, _
                                                "", _
                                                "", _
                                                "", _
                                                "", _
                                                "", _
                                                "", _
                                                "", _
                                                "", _
                                                oCertificado, _
                                                MySettingsUsuarioLogin, _
                                                "ValidacaoLote", _
                                                "", _
                                                "", _
                                                "ZALSALIX", _
                                                "", _
                                                "", _
                                                "", _
                                                "")
                End If

            Next

        Catch ex As Exception
            ' Failures from any row are reported with this prefix. The loop does not go on to the
            ' remaining rows.
            Throw New Exception("Problemas Durante a Transmissão do Evento: " & ex.Message)

        End Try

    End Sub

    'Metodo Utilizado Na Baixa Automatica de XML com Base nas Consulta de CNPJ
    Public Sub DownloadSefazXMLNFE(ByVal GCD As String, _
                                   ByRef oCertificado As X509Certificate2, _
                                   ByRef CodigoResposta As String, _
                                   ByRef MensagemResposta As String, _
                                   ByRef DataHoraResposta As String, _
                                   ByRef lblStatusDownload As Label, _
                                   ByVal ChaveAcessoNFE As String, _
                                   ByVal PathCaixaEntradaXML As String, _
                                   ByVal ServidorTelveza As String, _
                                   ByVal RodandoLocalmenteTelveza As String)

        'Rotina de Download das NFE de Terceiro e Transmissão para o Centralizador
        'Quando for para Inserir um Certificado Próprio Informar o Certificado

        Dim pathFileXMLRequest As String
        Dim pathFileXMLResponse As String

        ' Fetches one key through a consChNFe request, saves the returned nfeProc as <key>-nfe.XML
        ' in PathCaixaEntradaXML and runs it through BACALHAU_ProcessarXML. cStat, xMotivo and
        ' dhResp come back through the ByRef outputs. They are reset first, so they are empty when
        ' the method throws before reading a response.
        CodigoResposta = ""
        MensagemResposta = ""
        DataHoraResposta = ""

        ' Fixed file names in PathNFeXML. Each call overwrites the previous request and response,
        ' so two downloads must not run at once on the same folder.
        pathFileXMLRequest = MySettingsPathNFeXML & "\DownloadNFE-ped.XML"
        pathFileXMLResponse = MySettingsPathNFeXML & "\DownloadNFE-rec.XML"
        Dim versaoXML As String = "1.01"
        ' Fixed to "1". That value selects the production URL below and is also written into the
        ' request, while "2" would switch both.
        Dim tpAmb As String = "1" '1-Prod/2-Homolo
        Dim cUFAutor As String = Funcoes.CodigoUFCodigo(vUF)
        Dim urlWS As String = ""

        If tpAmb = "1" Then
            urlWS = "https://www1.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx"

        Else
            urlWS = "https://hom.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx"

        End If

        ' The certificate is looked up only when the caller passes Nothing. Because the parameter
        ' is ByRef, the found certificate goes back to the caller, who can reuse it for the next
        ' key.
        If oCertificado Is Nothing Then

            'Certificado do Signatario
            Dim CPFCNPJ As String = Mid(CaixaEntrada, 1, 8)

            'Quando a aplicação pertencer à VPN, deverá verificar no Server a existencia do
            'Certificado Digitsal no Centro de Distribuição Autorizado pela Portaria CAT-60/2012
            Try
                Call Funcoes.RecuperaCertificadoProprioNoServidor(GCD, _
                                                               oCertificado, _
                                                               Centralizador, _
                                                               CPFCNPJ, _
                                                               "", _
                                                               MySettingsConnectionStringDB2, _
                                                               CaixaEntrada)

                ' When the server supplied none, NFEAssinaturaDigitalXML with CriterioB picks one,
                ' and its oCertificado property replaces the variable.
                If oCertificado Is Nothing Then
                    Dim pCertificado As New TORROREXFuncoes.NFEAssinaturaDigitalXML( _
                                                                 "", _
                                                                 TORROREXFuncoes.NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioB, _
                                                                 True, _
                                                                 oCertificado)

                    oCertificado = pCertificado.oCertificado

                End If
            Catch ex As Exception
                Throw New Exception("Erro Certificado Digital: " & ex.Message)
            End Try

        End If

        ' This fixed file receives a line for each key whose download passed the success check.
        Dim ArquivoLogOperacao As String = System.AppDomain.CurrentDomain.BaseDirectory + "LogOperacao\LOG_AdHoc_BACALAHAU.TXT"
        Dim DataHoraConsulta As String = Format(Now, "dd/MM/yyyy HH:mm:ss")

        Try

            '0 - Prepara XML de Saida - Download
            '=============================================================================================================================================================
            'Define o Encoder para o Texto em UTF-8, Para forçar a Gravação do XML no Formato UTF-8.
            'O Formato da Solicitação Aceita Apenas UTF-8. Portanto, Dados Acentuados ou Caracteres Estrangeiros Deverão Ser Interpretados Por UTF-8
            Dim XMLEncode As System.Text.Encoding = System.Text.Encoding.UTF8
            ' XmlTextWriter with UTF-8 creates or overwrites the request file. WriteStartDocument
            ' writes the declaration, and Formatting.None keeps the request on one line.
            Dim Writer As New XmlTextWriter(pathFileXMLRequest, XMLEncode)
            Writer.WriteStartDocument()
            Writer.Formatting = Formatting.None

            'Grava Versao
            Writer.WriteStartElement("distDFeInt")
            ' Writing xmlns as a plain attribute declares the default namespace in the output
            ' text, so the children written below appear in the portal namespace.
            Writer.WriteAttributeString("xmlns", "http://www.portalfiscal.inf.br/nfe")

            'Grava a Versao do XML
            Writer.WriteAttributeString("versao", versaoXML)
            Writer.WriteElementString("tpAmb", tpAmb)
            Writer.WriteElementString("cUFAutor", cUFAutor)
            ' The whole inbox identifier goes into the CNPJ element.
            Writer.WriteElementString("CNPJ", CaixaEntrada)

            'consChNFe
            Writer.WriteStartElement("consChNFe")

            Writer.WriteElementString("chNFe", ChaveAcessoNFE)

            'Fecha consChNFe
            Writer.WriteEndElement()

            'Fecha o distDFeInt
            Writer.WriteEndElement()
            ' Close flushes the file and releases it before RalvaNia reads it.
            Writer.Close()

            '1 - Consome o Web Services para Download
            '=============================================================================================================================================================
            Try

                'Cria a Instância do Servidor Web e Faz a Chamada Passando
                'Enviando o NFeDownload-ped
                'Recebendo o NFeDownload-ret
                Dim RFD_WS As New RalvaNia.RalvaNia

                '------------------------------------------------------------------------------------------------------------------
                'CHAMADA DO WEBSERVICES
                RFD_WS.ConsomeWebServicesNFE(oCertificado, _
                                              urlWS, _
                                              RalvaNia.RalvaNia.UrlWSDL.NFeDistribuicaoDFe, _
                                              pathFileXMLRequest, _
                                              pathFileXMLResponse, _
                                              cUFAutor, _
                                              versaoXML)

            Catch ex As Exception
                ' This throw sits inside the outer Try, so the handler at the end catches it and
                ' wraps it again, and the caller sees both prefixes.
                Throw New Exception("Problemas ao Acessar o WebServices da SEFAZ: " & ex.Message)

            End Try

            '2 - Carrega o XML de Resposta
            '=============================================================================================================================================================
            Dim nodeXMLResponse As XmlNodeList
            Dim VersaoXMLResposta As String = ""
            Dim TAGretornadaSEFAZRecepcao As String = ""

            Dim xmlDocumento As New XmlDocument
            ' The response is read from the file RalvaNia left. A missing or malformed file makes
            ' Load throw, and the outer handler wraps that error.
            xmlDocumento.Load(pathFileXMLResponse)
            Dim i As Integer

            'A) Parametro de Retorno XML
            '================================================================================================================
            '<retRFDMonitor>
            '   <cStat />
            '   <xMotivo />
            '</retRFDMonitor>
            '================================================================================================================

            'Caso o WebServices Nao Tenha Funcionado
            nodeXMLResponse = xmlDocumento.GetElementsByTagName("retRFDMonitor")
            '--------------------------------------------------------------------
            If nodeXMLResponse.Count <> 0 Then
                '--------------------------------------------------------------------
                For i = 0 To nodeXMLResponse.Item(0).ChildNodes.Count - 1
                    '--------------------------------------------------------------------
                    If nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "cStat".ToUpper Then
                        '--------------------------------------------------------------------
                        CodigoResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "xMotivo".ToUpper Then
                        '--------------------------------------------------------------------
                        MensagemResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    End If
                Next

            End If

            ' "-01" in retRFDMonitor marks a failed call. Exit Try leaves the outer Try at once,
            ' so the method returns normally with that code, its message and the current time in
            ' DataHoraResposta.
            If CodigoResposta = "-01" Then
                DataHoraResposta = Format(Now, "dd/MM/yyyy HH:mm:ss")
                Exit Try
            End If

            'B) Parametro de Retorno XML
            '================================================================================================================
            '<retDistDFeInt versao="1.01">
            '   <tpAmb>2</tpAmb>
            '   <verAplic>ML_ND_NFE_1.0.4</verAplic>
            '   <cStat>138</cStat>
            '   <xMotivo>Documento(s) localizado(s)</xMotivo>
            '   <dhResp>2014-07-09T12:50:27-03:00</dhResp>
            '   <ultNSU>000000000000021</ultNSU>
            '   <maxNSU>000000000000021</maxNSU>
            '   <loteDistDFeInt>
            '       <docZip NSU="000000000000021" schema="resNFe_v1.01.xsd">(conteudo GZip em Base64)</docZip>
            '   </loteDistDFeInt>
            '</retDistDFeInt>
            '================================================================================================================

            nodeXMLResponse = xmlDocumento.GetElementsByTagName("retDistDFeInt")
            ' Item(0) is the first retDistDFeInt. A response with neither that element nor an
            ' "-01" code fails here and is reported through the outer handler.
            For i = 0 To nodeXMLResponse.Item(0).ChildNodes.Count - 1

                If nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "tpAmb".ToUpper Then

                ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "verAplic".ToUpper Then
                    VersaoXMLResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "cStat".ToUpper Then
                    CodigoResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "xMotivo".ToUpper Then
                    MensagemResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    'Data e Hora da Resposta sem o Fuso Horario
                ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "dhResp".ToUpper Then
                    ' dhResp is cut at "T" and the offset is dropped: "2014-07-09T12:50:27-03:00"
                    ' gives "2014-07-09" and "12:50:27-03:00", then "2014-07-09 12:50:27". A value
                    ' without "T" makes index 1 fail. The consultation methods keep the offset
                    ' instead.
                    Dim DataResposta As String = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim.Split("T")(0)
                    Dim HoraResposta As String = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim.Split("T")(1)

                    DataHoraResposta = DataResposta & " " & HoraResposta.Split("-")(0)

                End If

            Next

            ' Only cStat 138 comes with documents to process. Any other code goes back to the
            ' caller exactly as received.
            If CodigoResposta = "138" Then
                'docZip
                '-----------------------------------------------------------------------------------------------------------------------------------------------
                nodeXMLResponse = xmlDocumento.GetElementsByTagName("docZip")
                Dim schemaXML As String
                Dim NSU As String
                Dim Conteudo As String
                Dim ZIPConvertido As String
                Dim bytesConvertido As Byte()
                Dim pathFileGZIP As String

                For i = 0 To nodeXMLResponse.Count - 1

                    ' Each docZip must carry schema and NSU attributes. When one is missing, the
                    ' lookup returns Nothing and reading it throws.
                    schemaXML = nodeXMLResponse(i).Attributes("schema").InnerText
                    NSU = nodeXMLResponse(i).Attributes("NSU").InnerText
                    Conteudo = nodeXMLResponse(i).InnerText

                    '******************************************************************
                    'TempFile Para Inclusão Nas Rotinas de XML
                    pathFileGZIP = MySettingsPathNFeXML & "\" & "tmp-" & NSU & ".ZIP"

                    ' The temporary name includes the NSU, e.g. "tmp-000000000000021.ZIP". The
                    ' file is removed before writing and again after unzipping.
                    If System.IO.File.Exists(pathFileGZIP) Then System.IO.File.Delete(pathFileGZIP)

                    ''Cria o Arquivo ZIP Temporariamente
                    bytesConvertido = System.Convert.FromBase64String(Conteudo)
                    ' Invalid Base64 throws here and ends the method through the outer handler.
                    System.IO.File.WriteAllBytes(pathFileGZIP, bytesConvertido)

                    'Descompactando o Conteudo do Arquivo
                    ZIPConvertido = ""
                    ' Called in mode "D". The text read from ZIPConvertido afterwards is whatever
                    ' ZipUnzip left there.
                    Funcoes.ZipUnzip("D", pathFileGZIP, ZIPConvertido)

                    'Exclui o Arquivo TMP
                    If System.IO.File.Exists(pathFileGZIP) Then System.IO.File.Delete(pathFileGZIP)

                    'Strip dos Caracteres Validos que Impedem o LeitorTexto de Transformar o Conteudo em XML
                    ZIPConvertido = ZIPConvertido.Replace(vbLf, "").Replace(vbCr, "")
                    ' Line breaks are removed before parsing. When the text has no XML
                    ' declaration, one naming ISO-8859-1 is put in front.
                    If Not ZIPConvertido.Contains("<?xml version") Then ZIPConvertido = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "ISO-8859-1" & Chr(34) & "?>" & ZIPConvertido

                    'Load do Resultado Zipado (Que Já Vem Descomprimido) em XML
                    Dim xmlZipped = New XmlDocument
                    Try
                        xmlZipped.LoadXml(ZIPConvertido)
                    Catch ex As Exception
                        ' With a status label, as from the screen, a parse error is raised. With
                        ' Nothing, as from ConsultarBaixaChavesNFEs, the document is skipped
                        ' silently.
                        If Not lblStatusDownload Is Nothing Then Throw New Exception(ex.Message) 'Qdo Chamado da Consulta NFE de Terceiro
                        GoTo PulaNSU
                    End Try

                    'Pega a Informação da Chave
                    Dim nodeproc As XmlNodeList = xmlZipped.GetElementsByTagName("nfeProc")

                    'A) Rejeição
                    'Código Motivo Breve: 633
                    'Texto Breve de Correção: Rejeição: NF-e indisponível para download devido a ausência de Manifestação do Destinatário
                    'Tentativa de Consulta de Download de NF-e quando o destinatário ainda não manifestou ciência da operação
                    If nodeproc.Count = 0 Then
                        ' No nfeProc means the full XML did not come back. The outputs are
                        ' overwritten with 633 and a fixed reason, and the loop goes on, so a
                        ' later docZip can overwrite them again.
                        CodigoResposta = "633"
                        MensagemResposta = "Rejeicao: NF-e indisponivel para download devido a ausencia de Manifestacao do Destinatario"

                    Else

                        'O Nome do Arquivo XML sera a Chave de Acesso do Documento
                        Dim pathCaixaEntradaXMLChaveAcessoNFE As String = PathCaixaEntradaXML & "\" & ChaveAcessoNFE & "-nfe.XML"
                        ' The file is named after the requested key, not after a key read from the
                        ' document.
                        xmlZipped.Save(pathCaixaEntradaXMLChaveAcessoNFE)
                        xmlZipped = Nothing

                        If Not lblStatusDownload Is Nothing Then
                            ' DoEvents lets the label repaint before the long processing call.
                            lblStatusDownload.Text = "Inserindo o XML no ZALSALIX..."
                            Application.DoEvents()
                        End If

                        'Parametros de Retorno do Processamento do XML
                        Dim RetornoProc06 As String = ""
                        Dim RetornoProc08 As String = ""
                        Dim RetornoProc09 As String = ""
                        Dim RetornoProc10 As String = ""
                        Dim RetornoProc11 As String = ""
                        Dim RetornoProc12 As String = ""
                        Dim RetornoProc13 As String = ""
                        Dim RetornoProc15 As String = ""
                        Dim RetornoProc19 As String = ""
                        Dim RetornoProc20 As String = ""
                        Dim RetornoProc21 As String = ""
                        Dim RetornoProc22 As String = ""
                        Dim RetornoProc23 As String = ""
                        Dim RetornoProc24 As String = ""
                        Dim RetornoProc25 As String = ""
                        Dim RetornoProc26 As String = ""
                        Dim RetornoProc27 As String = ""
                        Dim RetornoProc28 As String = ""
                        Dim RetornoProc30 As String = ""
                        Dim RetornoProc31 As String = ""
                        Dim RetornoProc32 As String = ""
                        Dim RetornoProc33 As String = ""
                        Dim RetornoProc34 As String = ""
                        Dim RetornoProc35 As String = ""
                        Dim RetornoProc36 As String = ""
                        Dim RetornoProc37 As String = ""
                        Dim RetornoProc38 As Boolean = False
                        Dim RetornoProc39 As Boolean = False
                        Dim RetornoProc41 As Integer = 0

                        ' The processing writes to the day's ad hoc log, which the success check
                        ' below reads. It is emptied first, so only this key's lines count.
                        Dim ArquivoLogOperacaoAdHoc As String = System.AppDomain.CurrentDomain.BaseDirectory + "LogOperacao\" & Format(Now, "ddMMyyyy") & "LOG_AdHoc.TXT"
                        If System.IO.File.Exists(ArquivoLogOperacaoAdHoc) Then System.IO.File.Delete(ArquivoLogOperacaoAdHoc)

                        'Insere o XML no ZALSALIX
                        Dim ProcessarXML As New BACALHAU_ProcessarXML
                        ' Receives the saved file, both connection strings, vUF and the Telveza
                        ' settings. The RetornoProc locals fill its remaining positional
                        ' arguments.
                        ProcessarXML.ProcessaXMLNFe(pathCaixaEntradaXMLChaveAcessoNFE, "", False, "", "", RetornoProc06, RodandoLocalmenteTelveza, _
                                                    RetornoProc08, RetornoProc09, RetornoProc10, RetornoProc11, RetornoProc12, RetornoProc13, _
                                                    ServidorTelveza, RetornoProc15, MySettingsConnectionStringDB, MySettingsConnectionStringDB2, "", _
                                                    RetornoProc19, RetornoProc20, RetornoProc21, RetornoProc22, RetornoProc23, RetornoProc24, _
                                                    RetornoProc25, RetornoProc26, RetornoProc27, RetornoProc28, vUF, RetornoProc30, RetornoProc31, _
                                                    RetornoProc32, RetornoProc33, RetornoProc34, RetornoProc35, RetornoProc36, RetornoProc37, _
                                                    RetornoProc38, RetornoProc39, False, RetornoProc41, "N")

                        ' When the central base reports maintenance, the method returns at once
                        ' without the log check. The outputs still hold the web service answer,
                        ' e.g. 138.
                        If ProcessarXML.BaseCentralizadorEmManutencao Then
                            Exit Sub
                        End If

                        'Verifica no Log se a Transmissão Foi Feita com Sucesso
                        If System.IO.File.Exists(ArquivoLogOperacaoAdHoc) Then
                            Dim ComErro As Boolean = True
                            Dim LeitorLog As New System.IO.StreamReader(ArquivoLogOperacaoAdHoc, True)
                            Do While Not LeitorLog.EndOfStream
                                Dim LinhaLog As String = LeitorLog.ReadLine
                                If LinhaLog.ToUpper.IndexOf("Com Sucesso".ToUpper) >= 0 Then
                                    ComErro = False
                                    Exit Do
                                End If
                            Loop
                            LeitorLog.Close()

                            If ComErro Then
                                If Not lblStatusDownload Is Nothing Then
                                    ' Only screen calls get the dialog. Automatic calls pass
                                    ' Nothing, and for them the error is not reported here.
                                    If MsgBox("Houve Erro(s) Na Transmissão do XML para o Centralizador e Log Abaixo Produzido pelo Robo pode ser visualizado" & vbNewLine & vbNewLine & ArquivoLogOperacaoAdHoc & vbNewLine & vbNewLine & "Deseja Visualizar Agora o Conteúdo?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
                                        Try
                                            ' Shell waits until Notepad closes, so the download
                                            ' blocks on the user.
                                            Shell("notepad " & ArquivoLogOperacaoAdHoc, AppWinStyle.MaximizedFocus, True)
                                        Catch ex As Exception
                                            MsgBox("Erro Na Visualização do LOG: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                                        End Try
                                    End If
                                End If
                            Else
                                Funcoes.GravaLogOperacao(ArquivoLogOperacao, CaixaEntrada, "Download da Chave de Acesso: " & ChaveAcessoNFE & "Feita com Sucesso!", "LOG_AdHoc_BACALAHAU.TXT")
                            End If
                        End If

                    End If
                    '##################################################################################################################
PulaNSU:
                Next
                '-----------------------------------------------------------------------------------------------------------------------------------------------

            End If

        Catch ex As System.Data.OleDb.OleDbException
            ' Database errors are caught first so their message carries the database prefix. Both
            ' handlers point the user to the fixed operation log.
            Dim ErroDB As String = ex.Message & vbNewLine & vbNewLine & "Verifique Tambem se Existem Erros em " & ArquivoLogOperacao

            Throw New Exception("Aviso do Banco de Dados: (VERIFIQUE TAMBEM OBSERVACAO ABAIXO) - " & ErroDB)

        Catch ex As Exception

            Dim Mensagem As String = ex.Message & vbNewLine & vbNewLine & "Verifique Tambem se Existem Erros em " & ArquivoLogOperacao

            Throw New Exception("Problemas Durante o Processamento: (VERIFIQUE TAMBEM OBSERVACAO ABAIXO) - " & Mensagem)

        End Try

    End Sub

    ' Essa sub consulta as NFE destinadas a um CNPJ
    ' A cada consulta anota na RFDLog os arquivos trazidos e seus NSUs
    ' Se vier alguma nova NFE, iniciar o gravamento do XML
    Public Sub ConsultarBaixaChavesNFEs( _
        ByVal GCD As String, _
        ByVal UltNSURec As String, _
        ByVal ArquivoLogOperacao As String, _
        ByVal OrigemExecucao As String, _
        ByVal DataInicioEnvioXML As String, _
        ByVal UsuarioProcessamento As String)

        ' Walks the distribution service in distNSU mode, layout 1.00, starting from UltNSURec.
        ' Each page is logged, its documents parsed and stored, and the full XML of each NF-e key
        ' fetched through DownloadSefazXMLNFE, until a page has no documents or ultNSU reaches
        ' maxNSU. The request and response file names are the same ones NovaBaixaChavesNFEs uses,
        ' so the two must not run at once on one folder.
        Dim pathFileXMLRequest As String = MySettingsPathNFeXML & "\NfeConsultaDest-ped.XML"
        Dim pathFileXMLResponse As String = MySettingsPathNFeXML & "\NfeConsultaDest-rec.XML"
        Dim oCertificado As X509Certificate2
        Dim Parte1CPFCNPJ As String
        Dim DataHoraConsulta As String
        Dim primeiraConsulta As Boolean
        Dim numeroNotasIgnoradas As Integer
        '------------------------------------------------------------------------------------------
        ' Documentação
        ' Manual de Integração do Fisco versão 4.2 (no Site da NF-e)
        ' Informe Técnico 001/2014
        '------------------------------------------------------------------------------------------

        'Versão 1.00
        Dim versaoXML As String = "1.00"
        Dim tpAmb As String = "1" '1-Prod/2-Homolo
        Dim cUFAutor As String = Funcoes.CodigoUFCodigo(vUF)

        '##################################################################################
        'Lista e Apaga todos os XMLs TMP Remanescentes de Outro Processamento
        Try
            ' Leftover tmp-*.XML files from an earlier run are removed first. The .ZIP temporaries
            ' do not match this pattern. A failure here is only logged.
            Dim DeletadosTMP As String() = System.IO.Directory.GetFiles(MySettingsPathNFeXML.Trim, "tmp-*.XML")
            Dim iDeletadosTMP As Integer

            For iDeletadosTMP = 0 To DeletadosTMP.Length - 1
                System.IO.File.Delete(DeletadosTMP(iDeletadosTMP))
            Next
        Catch ex As Exception
            Funcoes.GravaLogOperacao("", CaixaEntrada, "Erro ao Exclulir Preventivamente os Arquivos tmp-*.XML da pasta MySettingsPathNFeXML - " & ex.Message, ArquivoLogOperacao)
        End Try

        'Limpa o UltNSURecRetornoProcessado
        UltNSURecRetornoProcessado = ""

        'Url de Conexão WebServices
        Dim urlWS As String = ""
        If tpAmb = "1" Then
            urlWS = "https://www1.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx"
        Else
            urlWS = "https://hom.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx"
        End If

        'Certificado do Signatario
        oCertificado = New X509Certificate2

        'Quando a aplicação pertencer à VPN, deverá verificar no Server a existencia do
        'Certificado Digitsal no Centro de Distribuição Autorizado pela Portaria CAT-60/2012

        Parte1CPFCNPJ = Mid(CaixaEntrada, 1, 8)

        Try
            ' GCD "S" takes the certificate from the server by the first eight characters of
            ' CaixaEntrada. Any other value picks a local certificate through
            ' NFEAssinaturaDigitalXML with CriterioB.
            If GCD = "S" Then
                Funcoes.GravaLogOperacao("", CaixaEntrada, "Recuperando Certificado do Servidor GCD = " & GCD, ArquivoLogOperacao)
                Call Funcoes.RecuperaCertificadoProprioNoServidor(GCD, _
                                                                   oCertificado, _
                                                                   Centralizador, _
                                                                   Parte1CPFCNPJ, _
                                                                   "", _
                                                                   MySettingsConnectionStringDB2, _
                                                                   CaixaEntrada)

            Else
                Funcoes.GravaLogOperacao("", CaixaEntrada, "Recuperando Certificado Localmente da Mquinaa porque GCD = " & GCD, ArquivoLogOperacao)

                ' Set to Nothing before it is handed to the constructor. The certificate used
                ' afterwards is the object's oCertificado property.
                oCertificado = Nothing
                'Em caso de certificados A3, certificar que o Cartão de Certificado Corresponde ao CNPJ Nominal ou a Raiz CNPJ
                Dim pCertificado As New TORROREXFuncoes.NFEAssinaturaDigitalXML( _
                                                             "", _
                                                             TORROREXFuncoes.NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioB, _
                                                             True, _
                                                             oCertificado)

                oCertificado = pCertificado.oCertificado

            End If

        Catch ex As Exception
            Throw New Exception("Erro na Inicialização do Certificado Digital da Caixa de Entrada: " & CaixaEntrada & " - Erro: " & ex.Message.Trim)
        End Try

        ' A missing certificate is only logged. The consultation goes on, and the web call
        ' receives Nothing.
        If Not oCertificado Is Nothing Then
            Funcoes.GravaLogOperacao("", CaixaEntrada, "Utilizando Certificado: " & oCertificado.Subject.Trim, ArquivoLogOperacao)
        Else
            Funcoes.GravaLogOperacao("", CaixaEntrada, "Sem certificado Selecionado", ArquivoLogOperacao)
        End If

        '------------------------------------------------------------------------------------------
        primeiraConsulta = False

        'Inicialização das Notas Ignoradas Por Data Emissão do XML Inferior o Contratado
        numeroNotasIgnoradas = 0

        'Garante que a Primeira Consulta da Caixa de Entrada Seja Identificada
        If Val(UltNSURec) = 0 Then primeiraConsulta = True

        '------------------------------------------------------------------------------------------
        'Executando a Consulta a Partir do Último NSU
        '------------------------------------------------------------------------------------------
datalimite:
        'Define a Ação de Consulta
        DataHoraConsulta = Format(Now, "dd/MM/yyyy HH:mm:ss")
        ' Snapshot of the NSU this page asks from, and it identifies the page's log row in both
        ' the "I" and the "A" call. Each further page jumps back to the datalimite label above
        ' with UltNSURec moved to the previous page's ultNSU and a new DataHoraConsulta.
        Dim ultNSUEnv As String = UltNSURec

        Try
            ' The start row is written before the request, so a failed call still leaves a log row
            ' holding only the request data.
            Call GravarNFEConsultaDestLOG("I", ultNSUEnv, DataHoraConsulta, tpAmb, "", "", "", "", "", "", "", "", UsuarioProcessamento)

            '0 - Prepara XML de Saida
            '=============================================================================================================================================================
            'Define o Encoder para o Texto em UTF-8, Para forçar a Gravação do XML no Formato UTF-8.
            'O Formato da Solicitação Aceita Apenas UTF-8. Portanto, Dados Acentuados ou Caracteres Estrangeiros Deverão Ser Interpretados Por UTF-8
            Dim XMLEncode As System.Text.Encoding = System.Text.Encoding.UTF8
            Dim Writer As New XmlTextWriter(pathFileXMLRequest, XMLEncode)
            Writer.WriteStartDocument()
            Writer.Formatting = Formatting.None

            'Inclusão Layout 002
            Writer.WriteStartElement("distDFeInt")
            Writer.WriteAttributeString("xmlns", "http://www.portalfiscal.inf.br/nfe")
            Writer.WriteAttributeString("versao", versaoXML)

            Writer.WriteElementString("tpAmb", tpAmb)
            Writer.WriteElementString("cUFAutor", cUFAutor)
            Writer.WriteElementString("CNPJ", CaixaEntrada)

            Writer.WriteStartElement("distNSU")

            ' Padded to 15 digits, e.g. "21" gives "000000000000021". Empty or zero text asks from
            ' the beginning with fifteen zeros.
            Writer.WriteElementString("ultNSU", Format(Val(ultNSUEnv), "000000000000000"))

            'Fecha o distNSU
            Writer.WriteEndElement()

            'Fecha o distDFeInt
            Writer.WriteEndElement()
            Writer.Close()

            '1 - Consome o Web Services para Consulta de Movimento Destinado
            '=============================================================================================================================================================
            Try
                'Cria a Instância do Servidor Web e Faz a Chamada Passando
                'Enviando o XMLRequest
                'Recebendo o XMLResponse
                Dim RFD_WS As New RalvaNia.RalvaNia

                '------------------------------------------------------------------------------------------------------------------
                'CHAMADA DO WEBSERVICES
                'Apenas Produção:                 1
                'Apenas Homologação:              2
                RFD_WS.ConsomeWebServicesNFE( _
                      oCertificado, _
                      urlWS, _
                      RalvaNia.RalvaNia.UrlWSDL.NFeDistribuicaoDFe, _
                      pathFileXMLRequest, _
                      pathFileXMLResponse, _
                      Funcoes.CodigoUFCodigo(vUF), _
                      versaoXML)

            Catch ex As Exception
                ' Logged to the run log and rethrown. The outer handler wraps it again, and the
                ' page's "A" log is not written.
                Funcoes.GravaLogOperacao("", CaixaEntrada, "Erro no Consumo do Web Service: " & ex.Message.Trim, ArquivoLogOperacao)
                Throw New Exception("Problemas ao Acessar o WebServices da SEFAZ: " & ex.Message)

            End Try

            '2 - Carrega o XML de Resposta
            '=============================================================================================================================================================
            Dim VersaoXMLResposta As String = ""
            Dim versaoResposta As String = ""
            Dim CodigoResposta As String = ""
            Dim MensagemResposta As String = ""
            Dim DataHoraResposta As String = ""
            'Último NSU Retornado no XML de Resposta
            Dim UltNSURecRetorno As String = ""
            Dim maxNSU As String = ""
            Dim QtdeRet As String = ""

            Dim nodeXMLResponse As XmlNodeList

            Dim xmlDocumento As New XmlDocument
            xmlDocumento.Load(pathFileXMLResponse)
            Dim i As Integer

            'A) Parametro de Retorno XML
            '================================================================================================================
            '<retRFDMonitor>
            '   <cStat />
            '   <xMotivo />
            '</retRFDMonitor>
            '================================================================================================================

            'Caso o WebServices Nao Tenha Funcionado
            nodeXMLResponse = xmlDocumento.GetElementsByTagName("retRFDMonitor")
            '--------------------------------------------------------------------
            If nodeXMLResponse.Count <> 0 Then
                '--------------------------------------------------------------------
                For i = 0 To nodeXMLResponse.Item(0).ChildNodes.Count - 1
                    '--------------------------------------------------------------------
                    If nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "cStat".ToUpper Then
                        '--------------------------------------------------------------------
                        CodigoResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "xMotivo".ToUpper Then
                        '--------------------------------------------------------------------
                        MensagemResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    End If
                Next

            End If

            ' "-01" is the code RalvaNia places in retRFDMonitor when the call fails.
            ' Parsing of retDistDFeInt is skipped. The "A" log still records -01, and because
            ' UltNSURecRetorno stays empty, the inbox pointer is not moved.
            If CodigoResposta = "-01" Then
                DataHoraResposta = Format(Now, "dd/MM/yyyy HH:mm:ss")

            Else

                'B) Parametro de Retorno XML
                '================================================================================================================
                '<retDistDFeInt versao="1.01">
                '   <tpAmb>2</tpAmb>
                '   <verAplic>ML_ND_NFE_1.0.4</verAplic>
                '   <cStat>138</cStat>
                '   <xMotivo>Documento(s) localizado(s)</xMotivo>
                '   <ultNSU>000000000000021</ultNSU>
                '   <maxNSU>000000000000021</maxNSU>
                '   <loteDistDFeInt>
                '       <docZip NSU="000000000000021" schema="resNFe_v1.01.xsd">(conteudo GZip em Base64)</docZip>
                '   </loteDistDFeInt>
                '</retDistDFeInt>
                '================================================================================================================

                nodeXMLResponse = xmlDocumento.GetElementsByTagName("retDistDFeInt")
                ' First counts every child of retDistDFeInt. The loop then replaces it with the
                ' number of docZip children when loteDistDFeInt is present, and code 137 forces 0.
                ' Example: a lote of 3 docZip under 8 header children gives "3".
                QtdeRet = nodeXMLResponse.Item(0).ChildNodes.Count

                For i = 0 To nodeXMLResponse.Item(0).ChildNodes.Count - 1

                    If nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "tpAmb".ToUpper Then

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "verAplic".ToUpper Then
                        VersaoXMLResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "cStat".ToUpper Then
                        CodigoResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "xMotivo".ToUpper Then
                        MensagemResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "dhResp".ToUpper Then
                        ' Only "T" is replaced, so the offset stays: "2014-07-09T12:50:27-03:00"
                        ' becomes "2014-07-09 12:50:27-03:00", the text the log update later hands
                        ' to CDate.
                        DataHoraResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim.Replace("T", " ")

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "ultNSU".ToUpper Then
                        ' Kept as padded text. GravarNFEConsultaDestLOG converts it with Val when
                        ' it writes the log and the pointer.
                        UltNSURecRetorno = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "maxNSU".ToUpper Then
                        maxNSU = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "loteDistDFeInt".ToUpper Then
                        QtdeRet = nodeXMLResponse.Item(0).ChildNodes.Item(i).ChildNodes.Count

                    End If

                Next

                'Mensagem [137 - Consulta DFe: Nenhum documento localizado]
                If CodigoResposta = "137" Then QtdeRet = 0

                Funcoes.GravaLogOperacao("", CaixaEntrada, "Atualizando a RFDNFEConsultaDestLOG - CaixaEntrada: " & CaixaEntrada & " - DataHoraConsulta: " & DataHoraConsulta & " - ultNSUEnv: " & ultNSUEnv & " - informando um UltNSURecRetorno: " & UltNSURecRetorno, ArquivoLogOperacao)

            End If

            ' The answer of this page is kept here. The log row and the inbox pointer
            ' RFDCaixaEntrada.UltNSURec are updated only after every docZip of this page has been
            ' processed, so a page that fails is requested again from the stored pointer.
            Dim CodigoRespostaPagina As String = CodigoResposta
            ' The copies are needed because CodigoResposta, MensagemResposta and DataHoraResposta
            ' are passed ByRef to DownloadSefazXMLNFE for each key and come back holding that
            ' download's answer instead of the page's.
            Dim MensagemRespostaPagina As String = MensagemResposta
            Dim DataHoraRespostaPagina As String = DataHoraResposta

            '3 - Gravando na NFECONSULTADESTNSU as NFeS Localizadas para Processamento por Outros Programas
            'Baixa os XMLs Originais, Indicando Situação da Nota Recebida
            '=============================================================================================================================================================

            Dim LocalSchema As String
            Dim Conteudo As String
            Dim ZIPConvertido As String
            Dim bytesConvertido() As Byte
            Dim pathFileGZIP As String
            Dim ChaveAcessoNFE As String
            Dim CNPJCPFEmitente As String
            Dim CNPJCPFDestinatario As String
            Dim RazaoSocialEmitente As String
            Dim IEEmitente As String
            Dim dhEmi As String
            Dim tpNF As String
            Dim ValorTotal As String
            Dim dhRecbto As String
            Dim cSitNFe As String
            Dim tpEvento As String
            Dim dhEvento As String

            'docZip
            '-----------------------------------------------------------------------------------------------------------------------------------------------
            nodeXMLResponse = xmlDocumento.GetElementsByTagName("docZip")

            Dim NSU As String

            ' Each docZip is unzipped, parsed, mined for fields, possibly downloaded or forwarded,
            ' and then written. A GoTo PulaNSU skips the rest of the work for that document only.
            For i = 0 To nodeXMLResponse.Count - 1
                LocalSchema = nodeXMLResponse(i).Attributes("schema").InnerText
                NSU = nodeXMLResponse(i).Attributes("NSU").InnerText
                Conteudo = nodeXMLResponse(i).InnerText

                'Obtem o Conteudo de Cada Tag <docZip> Dentro do XML de Resposta
                '------------------------------------------------------------------------------------------
                'Limpa o Conteúdo das Variáveis
                CNPJCPFDestinatario = ""
                ' Cleared for each document, so values from the previous document never leak into
                ' this one.
                ChaveAcessoNFE = ""
                CNPJCPFEmitente = ""
                RazaoSocialEmitente = ""
                IEEmitente = ""
                dhEmi = ""
                tpNF = ""
                ValorTotal = ""
                dhRecbto = ""
                cSitNFe = ""
                tpEvento = ""
                dhEvento = ""

                ' Same temporary naming as in DownloadSefazXMLNFE. The file is removed before
                ' writing and after unzipping.
                pathFileGZIP = MySettingsPathNFeXML & "\" & "tmp-" & NSU & ".ZIP"

                If System.IO.File.Exists(pathFileGZIP) Then System.IO.File.Delete(pathFileGZIP)

                ''Cria o Arquivo ZIP Temporariamente
                bytesConvertido = System.Convert.FromBase64String(Conteudo)
                System.IO.File.WriteAllBytes(pathFileGZIP, bytesConvertido)

                'Descompactando o Conteudo do Arquivo
                ZIPConvertido = ""
                Funcoes.ZipUnzip("D", pathFileGZIP, ZIPConvertido)

                'Exclui o Arquivo TMP
                If System.IO.File.Exists(pathFileGZIP) Then System.IO.File.Delete(pathFileGZIP)

                'Load do Resultado Zipado (Que Já Vem Descomprimido) em XML
                Dim xmlZipped = New XmlDocument
                Try
                    ' A document that does not parse is skipped and written to the run log. It
                    ' gets no history row.
                    xmlZipped.LoadXml(ZIPConvertido)
                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", CaixaEntrada, "Documento do NSU " & NSU & " nao pode ser lido como XML - " & ex.Message, ArquivoLogOperacao)
                    GoTo PulaNSU
                End Try

                Dim NFeNode As XmlNode
                Dim sNodeNFe As String = ""

                ' resNFe is the summary form, and infProt appears inside a full nfeProc. When
                ' neither is present, NFeNode stays Nothing and the document is treated only as an
                ' event further down.
                NFeNode = xmlZipped.GetElementsByTagName("resNFe")(0)
                If NFeNode Is Nothing Then
                    NFeNode = xmlZipped.GetElementsByTagName("infProt")(0)
                End If
                '####################################################################################################################################################
                If Not NFeNode Is Nothing Then
                    '####################################################################################################################################################
                    sNodeNFe = NFeNode.Name

                    ' Only direct children of the chosen node are read. When they leave tpNF, the
                    ' issuer or the emission date empty, the fallbacks below take those values
                    ' from dest, emit and ide.
                    For iNodes As Integer = 0 To NFeNode.ChildNodes.Count - 1
                        '###########################################################################################################################################
                        If NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "chNFe".ToUpper Then
                            'AqUI DEVE SER PROCNFE COMPLETO
                            ChaveAcessoNFE = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "CNPJ".ToUpper Or NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "CPF".ToUpper Then
                            'CNPJCPFEmitente
                            CNPJCPFEmitente = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "xNome".ToUpper Then
                            'RazaoSocialEmitente
                            RazaoSocialEmitente = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "IE".ToUpper Then
                            'IEEmitente
                            IEEmitente = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dhEmi".ToUpper Then
                            'DataHoraEmissao se vier do XML ProcNFe
                            '2011-05-30T14:04:32-03:00
                            'dhEmi confere com o Destaque da Nota
                            dhEmi = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")
                            ' Trace: "2011-05-30T14:04:32-03:00" becomes "2011-05-30
                            ' 14:04:32-03:00", then date "2011-05-30" plus time "14:04:32" cut at
                            ' its first "-". A value without a time part makes index 1 throw and
                            ' ends the consultation.
                            dhEmi = dhEmi.Split(" ")(0) & " " & dhEmi.Split(" ")(1).Split("-")(0)

                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "tpNF".ToUpper Then
                            'TipoNotaFiscal

                            'Entrada = 0
                            'Saida   = 1
                            tpNF = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "vNF".ToUpper Then
                            'ValorTotal
                            ValorTotal = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dhRecbto".ToUpper Then
                            'dhRecbto
                            'Data e Hora da Resposta da SEFAZ: Não Confere
                            '2012-05-22T17:16:28
                            dhRecbto = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")
                            ' Same cut as for dhEmi. A time without offset, like
                            ' "2012-05-22T17:16:28", comes out as "2012-05-22 17:16:28".
                            dhRecbto = dhRecbto.Split(" ")(0) & " " & dhRecbto.Split(" ")(1).Split("-")(0)

                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "cSitNFe".ToUpper Then
                            'Situação da NFE na SEFAZ 
                            cSitNFe = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        End If
                        '###########################################################################################################################################
                    Next

                    'Terminou de Validar os Elementos

                    'NfeProc Não Traz Número e Serie do CNPJ/CPF Recebedor
                    '*******************************************************************************************************
                    If tpNF.Trim.Length = 0 Or CNPJCPFEmitente.Trim.Length = 0 Or dhEmi.Trim.Length = 0 Then

                        '****************************************************************************************
                        'Carrega o DEST para Obter CNPJ ou CPF
                        If Not xmlZipped.GetElementsByTagName("dest")(0) Is Nothing Then
                            ' The destination document number is read only on this path, from the
                            ' first dest element, and it decides the forwarding below.
                            If Not xmlZipped.GetElementsByTagName("dest")(0)("CNPJ") Is Nothing Then
                                CNPJCPFDestinatario = xmlZipped.GetElementsByTagName("dest")(0)("CNPJ").InnerXml

                            ElseIf Not xmlZipped.GetElementsByTagName("dest")(0)("CPF") Is Nothing Then
                                CNPJCPFDestinatario = xmlZipped.GetElementsByTagName("dest")(0)("CPF").InnerXml

                            End If
                        End If

                        'Procura a Composição de Dados do Documento Buscando o que Falta
                        NFeNode = xmlZipped.GetElementsByTagName("emit")(0)

                        ' emit overwrites issuer CNPJ or CPF, name and IE, even when the first
                        ' pass had already filled some of them.
                        If Not NFeNode Is Nothing Then

                            sNodeNFe = NFeNode.Name

                            For iNodes As Integer = 0 To NFeNode.ChildNodes.Count - 1

                                If NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "CNPJ".ToUpper Or NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "CPF".ToUpper Then
                                    'CNPJCPFEmitente
                                    CNPJCPFEmitente = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                                ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "xNome".ToUpper Then
                                    'RazaoSocialEmitente
                                    RazaoSocialEmitente = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                                ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "IE".ToUpper Then
                                    'IEEmitente
                                    IEEmitente = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                                End If

                            Next

                            'Como o procNFe Alimentou o Objeto NOTA a RFD Vai Procurar Apenas o Objeto NFE
                            '*****************************************************************************
                            If tpNF.Trim.Length = 0 Or dhEmi.Trim.Length = 0 Then

                                '***********************************************************************************************************************
                                'Carrega Objeto IDE do XML ProcNFE
                                NFeNode = xmlZipped.GetElementsByTagName("ide")(0)

                                ' ide is searched only while type or emission date are still
                                ' missing. dEmi, the date-only form, is kept as is, e.g.
                                ' "2010-05-30".
                                If Not NFeNode Is Nothing Then

                                    sNodeNFe = NFeNode.Name

                                    For iNodes As Integer = 0 To NFeNode.ChildNodes.Count - 1

                                        If NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dhEmi".ToUpper Then
                                            dhEmi = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")
                                            dhEmi = dhEmi.Split(" ")(0) & " " & dhEmi.Split(" ")(1).Split("-")(0)

                                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dEmi".ToUpper Then
                                            dhEmi = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")

                                        ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "tpNF".ToUpper Then
                                            tpNF = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                                        End If

                                    Next

                                End If
                                '***********************************************************************************************************************

                            End If
                        End If

                    End If

                    'Grava XML da Primeira Variante de ChaveNFe ProcNFE e Resumo NFE
                    Dim ArquivoNaPasta As String = MySettingsPathNFeXML & "\tmp-" & NSU & ChaveAcessoNFE & ".XML"

                    ' Saved under PathNFeXML as "tmp-" plus NSU plus key. The tmp-*.XML cleanup at
                    ' the start of the next run removes it.
                    xmlZipped.Save(ArquivoNaPasta)

                    '#######################################################################################################################################
                    'Faz o Download do XML da Chave
                    Dim RFDNFM As New BACALHAU_NFEManifestDestFuturo(Me.Centralizador, Me.CaixaEntrada, Me.vUF, _
                                   MySettingsConnectionStringDB2, _
                                   MySettingsConnectionStringDB, _
                                   MySettingsUsuarioLogin, _
                                   MySettingsPathNFeWSDL, _
                                   MySettingsPathNFeXML, _
                                   "", TSPED)
                    ' A second instance with the same settings downloads the full XML of this key,
                    ' reusing this run's certificate and using the XML folder as inbox folder. The
                    ' label is Nothing, so unparseable results are skipped without dialogs. This
                    ' runs for every resNFe or infProt document, before the first-run date filter
                    ' below.
                    Try
                        RFDNFM.DownloadSefazXMLNFE(GCD, oCertificado, CodigoResposta, MensagemResposta, DataHoraResposta, _
                                                   Nothing, _
                                                   ChaveAcessoNFE, _
                                                   MySettingsPathNFeXML, "", "")

                    Catch ex As Exception
                        ' A failing download aborts the whole consultation before the "A" log. The
                        ' stored pointer stays where it was, so the page is requested again on the
                        ' next run.
                        Throw New Exception(ex.Message)
                    End Try
                    '#######################################################################################################################################

                    'Transmissão do XML de ProcNFe Para Terceiros Via Baixa Automatica
                    '--------------------------------------------------------------------------------------------------------------------------------
                    If LocalSchema.Contains("procNFe") Then

                        ' Only full procNFe documents in which this inbox is neither destination
                        ' nor issuer are candidates for forwarding.
                        If Not CaixaEntrada = CNPJCPFDestinatario And _
                           Not CaixaEntrada = CNPJCPFEmitente Then

                            'CNPJCPFDestinatario estará Preenchido no WHERE do Servidor
                            If UmDosParticipantesSaoCliente(CNPJCPFDestinatario, CNPJCPFEmitente) Then

                                ' When the issuer or the destination is an active inbox, the XML
                                ' is mailed and the document is not stored: GoTo PulaNSU skips the
                                ' database write for it.
                                Dim Titulo As String = "Recebido por Referenciamento na Consulta de Chaves pela Caixa de Entrada: " & Me.CaixaEntrada & " do Emitente:  " & CNPJCPFEmitente & " para Destinatario: " & CNPJCPFDestinatario

                                Try
                                    ' Separate temporary name for the attachment, "tmp-" plus NSU,
                                    ' which the next run's cleanup also matches.
                                    Dim PathXMLTemporario As String = MySettingsPathNFeXML & "\" & "tmp-" & NSU & ".XML"
                                    xmlZipped.Save(PathXMLTemporario)

                                    ' Mail errors are only logged, and the document is skipped
                                    ' either way.
                                    Call Funcoes.EnviaEmail("", 0, "", "", True, PathXMLTemporario, "monitor@remetente.example", "saida@destino.example", _
                                                    "", "", "XML de Terceiro Recebido por Referenciamento", Titulo, CaixaEntrada, "", False)
                                Catch ex As Exception
                                    Funcoes.GravaLogOperacao("", CaixaEntrada, "Erro no : " & Titulo & " Erro - " & ex.Message, ArquivoLogOperacao)
                                End Try

                                GoTo PulaNSU

                            End If

                        End If

                    End If
                    '--------------------------------------------------------------------------------------------------------------------------------

                End If

                'PROCEVENTO
                Dim Nodesprocevento As XmlNodeList = xmlZipped.GetElementsByTagName("procEventoNFe")

                ' Declared inside the loop with initializers, so each document starts with these
                ' event fields empty.
                Dim nSeqEvento As String = ""
                Dim CNPJCPFAutorEvento As String = ""
                Dim verEvento As String = ""
                Dim descEvento As String = ""
                Dim xCorrecao As String = ""
                Dim xJust As String = ""
                Dim AmbienteSubmetido As String = ""
                Dim VersaoAplicProcessamento As String = ""
                Dim CodigoRespostaEvento As String = ""
                Dim CNPJCPFDest As String = ""
                Dim MensagemRespostaEvento As String = ""
                Dim EmailDest As String = ""
                Dim DataHoraRecibo As String = ""
                Dim ProtocoloSefaz As String = ""
                Dim stdProcXMLWeb As String = ""

                '-----------------------------------------------------------------------------------------------------------------
                'Lê o conteúdo retornado na função Webservices
                If Nodesprocevento.Count = 0 Then

                    'Trata o conteúdo retornado de Declaração de Eventos Realizados para NFE (Destinatário)
                    NFeNode = xmlZipped.GetElementsByTagName("resEvento")(0)
                    ' A resEvento summary yields only key, type, sequence and event time. The
                    ' other event fields stay empty.
                    If Not NFeNode Is Nothing Then

                        sNodeNFe = NFeNode.Name

                        For iNodes As Integer = 0 To NFeNode.ChildNodes.Count - 1

                            'A) Vê qual é o XML que Está Vindo
                            If NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "chNFe".ToUpper Then
                                ChaveAcessoNFE = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                            ElseIf NFeNode.ChildNodes.Item(iNodes).Name.ToUpper = "tpEvento".ToUpper Then
                                tpEvento = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                            ElseIf NFeNode.ChildNodes.Item(iNodes).Name.ToUpper = "nSeqEvento".ToUpper Then
                                nSeqEvento = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                            ElseIf NFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dhEvento".ToUpper Then
                                dhEvento = NFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")
                                dhEvento = dhEvento.Split(" ")(0) & " " & dhEvento.Split(" ")(1).Split("-")(0)

                            End If

                        Next

                    End If
                    'Fim Trata o conteúdo retornado de Declaração de Eventos Realizados para NFE (Destinatário)

                Else

                    ' In each procEventoNFe the first child is read as the event and the second as
                    ' its return. Each pass overwrites the fields, so when there are several
                    ' events the last one supplies them.
                    For iEvento As Integer = 0 To Nodesprocevento.Count - 1

                        Dim NodePrincipalProcEventoNFSe As XmlNode = Nodesprocevento.Item(iEvento).ChildNodes.Item(0)

                        sNodeNFe = NodePrincipalProcEventoNFSe.Name

                        For iNodes As Integer = 0 To NodePrincipalProcEventoNFSe.ChildNodes.Count - 1

                            ' infEvento has to be the first child of the event node, otherwise
                            ' none of its fields are read.
                            If NodePrincipalProcEventoNFSe.ChildNodes.Item(0).Name.ToUpper = "infEvento".ToUpper Then
                                Dim infEvento As XmlNode = NodePrincipalProcEventoNFSe.ChildNodes.Item(0)

                                For iiinfEvento As Integer = 0 To infEvento.ChildNodes.Count - 1

                                    If infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "chNFe".ToUpper Then
                                        ChaveAcessoNFE = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "tpEvento".ToUpper Then
                                        tpEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "nSeqEvento".ToUpper Then
                                        nSeqEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "CNPJ".ToUpper Or infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "CPF".ToUpper Then
                                        CNPJCPFAutorEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "verEvento".ToUpper Then
                                        verEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "detEvento".ToUpper Then
                                        'Somente Informações Trazidas Pelos Documentos Com o ProcNFE 

                                        'Carta de Correção
                                        If tpEvento = "110110" Then
                                            ' For a correction letter, 110110, the first two
                                            ' children of detEvento give description and
                                            ' correction text. Other types take only the first
                                            ' child, as description.
                                            descEvento = infEvento.ChildNodes.Item(iiinfEvento).ChildNodes.Item(0).InnerText
                                            xCorrecao = infEvento.ChildNodes.Item(iiinfEvento).ChildNodes.Item(1).InnerText

                                        Else
                                            descEvento = infEvento.ChildNodes.Item(iiinfEvento).ChildNodes.Item(0).InnerText

                                        End If


                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "xJust".ToUpper Then
                                        xJust = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "dhEvento".ToUpper Then
                                        ' Same date cut as for dhEmi, dropping the offset after
                                        ' the time.
                                        dhEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim.Replace("T", " ")
                                        dhEvento = dhEvento.Split(" ")(0) & " " & dhEvento.Split(" ")(1).Split("-")(0)

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "tpAmb".ToUpper Then
                                        AmbienteSubmetido = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    End If

                                Next

                            End If

                        Next


                        Dim NodeRetornoAutorizacao As XmlNode = Nodesprocevento.Item(iEvento).ChildNodes.Item(1)

                        For iNodes As Integer = 0 To NodeRetornoAutorizacao.ChildNodes.Count - 1

                            If NodeRetornoAutorizacao.ChildNodes.Item(0).Name.ToUpper = "infEvento".ToUpper Then

                                Dim infEvento As XmlNode = NodeRetornoAutorizacao.ChildNodes.Item(0)

                                For iiinfEvento As Integer = 0 To infEvento.ChildNodes.Count - 1

                                    If infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "verAplic".ToUpper Then
                                        VersaoAplicProcessamento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "cStat".ToUpper Then
                                        CodigoRespostaEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "CNPJDest".ToUpper Then
                                        CNPJCPFDest = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "xMotivo".ToUpper Then
                                        MensagemRespostaEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "emailDest".ToUpper Then
                                        EmailDest = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                        'dhRegEvento
                                        '2014-06-10T14:37:24
                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "dhRegEvento".ToUpper Then
                                        ' Only "T" is replaced, so an offset, when present, stays
                                        ' in DataHoraRecibo.
                                        DataHoraRecibo = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim.Replace("T", " ")

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "nProt".ToUpper Then
                                        ProtocoloSefaz = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    End If

                                Next

                            End If

                        Next

                    Next

                End If

                ' The XmlNodeList indexer returns Nothing for index 0 of an empty list, so
                ' non-event documents leave stdProcXMLWeb empty. The event XML is the last
                ' procEventoNFe, the one that supplied the event fields above.
                If Not Nodesprocevento(0) Is Nothing Then
                    stdProcXMLWeb = Nodesprocevento(Nodesprocevento.Count - 1).InnerXml.Trim
                End If

                'Grava Informações na tabela NFeConsultaDestNSU
                '==============================================================================================================================================
                'Na Primeira Consulta Ignora as Notas com Data de Emissão Anterior a Data de Contratação
                If primeiraConsulta Then
                    ' The first-run filter applies only when the run started from NSU 0. Dates are
                    ' compared as yyyyMMdd text: an emission on "2014-07-01 10:00:00" gives
                    ' "20140701", below a start date that reads as 1 August 2014, "20140801". The
                    ' document is then counted and skipped when its key has 44 characters. Skipped
                    ' documents get no rows, yet the pointer still moves past them.
                    If IsDate(dhEmi) Then
                        If Not DataInicioEnvioXML.Trim.Length = 0 Then
                            If Format(CDate(dhEmi), "yyyyMMdd") < Format(CDate(DataInicioEnvioXML), "yyyyMMdd") Then
                                If ChaveAcessoNFE.Trim.Length = 44 Then
                                    numeroNotasIgnoradas += 1

                                    GoTo PulaNSU

                                End If

                            End If

                        End If
                    End If
                End If

                ' sNodeNFe holds the name of the last node read, such as resNFe, infProt, emit,
                ' ide, resEvento or the event node, and is stored as TipoConteudo. A document that
                ' matches none of the known nodes still arrives here with an empty key.
                GravarConsultaDestNFE(LocalSchema, sNodeNFe, ChaveAcessoNFE, NSU, CNPJCPFEmitente, RazaoSocialEmitente, _
                                      IEEmitente, dhEmi, tpNF, ValorTotal, OrigemExecucao, dhRecbto, cSitNFe, _
                                      DataHoraConsulta, ArquivoLogOperacao, tpEvento, dhEvento, nSeqEvento, _
                                      verEvento, CNPJCPFAutorEvento, descEvento, xCorrecao, xJust, AmbienteSubmetido, VersaoAplicProcessamento, CodigoRespostaEvento, MensagemRespostaEvento, CNPJCPFDest, _
                                      EmailDest, DataHoraRecibo, ProtocoloSefaz, stdProcXMLWeb)

' Target of every skip. The loop continues with the next docZip.
PulaNSU:

            Next
            'docZip
            '-----------------------------------------------------------------------------------------------------------------------------------------------

            '================================================================================================================================
            Call GravarNFEConsultaDestLOG("A", ultNSUEnv, DataHoraConsulta, tpAmb, VersaoXMLResposta, versaoResposta, CodigoRespostaPagina, MensagemRespostaPagina, DataHoraRespostaPagina, UltNSURecRetorno, maxNSU, QtdeRet, UsuarioProcessamento)

            ' The "A" call just above has already completed the log row and, for a non-zero
            ' ultNSU, moved RFDCaixaEntrada.UltNSURec. This exposes the same value to the caller.
            UltNSURecRetornoProcessado = UltNSURecRetorno

            'Enquanto Houver NSU Maior que o Ultimo Retornado Consulta Novamente a Partir do Ultimo NSU Retornado
            If nodeXMLResponse.Count <> 0 And Val(maxNSU) > Val(UltNSURecRetorno) Then
                ' Another page is requested while this one had docZip items and maxNSU is above
                ' ultNSU: ultNSU 50 with maxNSU 120 asks again from 50. Equal values, or a page
                ' without documents, end the loop.
                UltNSURec = UltNSURecRetorno
                GoTo datalimite

            ElseIf primeiraConsulta And Not Val(numeroNotasIgnoradas) = 0 Then
                ' The summary row uses a new DataHoraConsulta. Waiting one second keeps that time
                ' from equalling the last page's time to the second, so the "T" call writes its
                ' own row instead of also updating the page row.
                System.Threading.Thread.Sleep(1000)

                'Implementação na Tabela de LOG

                DataHoraConsulta = Format(Now, "dd/MM/yyyy HH:mm:ss")

                MensagemResposta = "Houveram " & numeroNotasIgnoradas & " Ignoradas com Data Emissão Inferior a Data Contratação XML"
                ' "T" inserts and completes the summary row with code -01 and the count message.
                ' The pointer is written again with the same ultNSU.
                Call GravarNFEConsultaDestLOG("T", ultNSUEnv, DataHoraConsulta, tpAmb, VersaoXMLResposta, versaoResposta, "-01", MensagemResposta, DataHoraResposta, UltNSURecRetorno, maxNSU, QtdeRet, UsuarioProcessamento)

            End If
            '================================================================================================================================

        Catch ex As Exception
            Throw New Exception("Problemas Durante a Consulta: " & ex.Message)

        End Try

    End Sub

    Public Sub PopulaGridNotas(ByRef DataGridView1 As DataGridView, _
                               ByVal Status As String, _
                               ByVal ManifestacaoExterna As Boolean, _
                               ByVal FiltroXMLGFE As String, _
                               ByVal DataInicio As String, _
                               ByVal DataFinal As String, _
                               ByVal IgnorarDatas As Boolean, _
                               ByRef TabelaChaves As DataTable, _
                               ByVal FiltroNSU As String, _
                               ByVal FiltroChave As String, _
                               ByVal FiltroChaveTodas As String, _
                               ByVal FiltroNFE As String, _
                               ByVal DataInicioEnvioXML As String)

        Dim DataSet As DataSet
        Dim dtAdapter As OleDbDataAdapter

        Try

            ' The grid is emptied before the query, so a failure leaves it blank.
            If Not DataGridView1 Is Nothing Then
                DataGridView1.DataSource = Nothing
                DataGridView1.Rows.Clear()
                DataGridView1.Columns.Clear()
            End If

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The log view filters DataHoraConsulta from the start of DataInicio to 23:59:59 of
            ' DataFinal. Both must be text CDate accepts.
            If Status = "<log da consulta>" Then

                SQL = "select ultNSUEnv,"
                SQL += "DataHoraConsulta,"
                ' Any value other than '1' is shown as homologation.
                SQL += "AmbienteSubmetido = case when AmbienteSubmetido = '1' then '1-Produção' else '2-Homolog.' end,"
                SQL += "QtdeRet,"
                SQL += "VersaoAplicProcessamento,"
                SQL += "versao,"
                SQL += "CodigoResposta,"
                SQL += "MensagemResposta,"
                SQL += "DataHoraResposta,"
                SQL += "UltNSURec,"
                SQL += "maxNSU,"
                SQL += "UsuarioProcessamento"
                SQL += " from RFDNFEConsultaDestLOG with (nolock)"

                SQL += " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                SQL += " and DataHoraConsulta >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                SQL += " and DataHoraConsulta <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")
                SQL += " order by DataHoraConsulta"
            Else
                SQL = "select "

                ' The inbox column is added only for multi-inbox searches through
                ' FiltroChaveTodas, which also lifts the inbox filter below.
                If Not FiltroChaveTodas.Trim.Length = 0 Then SQL += "d.CaixaEntrada,"

                SQL += "d.CNPJCPFEmitente,"
                SQL += "d.RazaoSocialEmitente,"
                ' Characters 26 to 34 of the key read as a number, e.g. a slice "000012345" shows
                ' 12345.
                SQL += "NumeroNFE = convert(int, substring(d.ChaveAcessoNFE,26,9)),"

                ' Tipo reads the entry and exit flags of the RFDNota1 row matched through RFDNFE.
                ' Keys with neither flag show '?'.
                SQL += "Tipo = case "
                SQL += " when isnull(n.TipoEntrada,'') = 'X' then 'E'"
                SQL += " when isnull(n.TipoSaida,'') = 'X' then 'S'"
                SQL += " else '?'"
                SQL += " end,"

                SQL += "d.ChaveAcessoNFE,"
                SQL += "d.NSU,"
                SQL += "d.DataHoraConsulta,"

                'Exibição Normal de Status

                SQL += "Status = d.status + case"
                ' This CASE has no ELSE, so codes not listed yield NULL, and with SQL Server's
                ' default null concatenation the whole Status text becomes NULL. StatusAnt below
                ' has ELSE '' and keeps the bare code.
                SQL += " when d.status = '1' then '-Não Manifestado'"
                SQL += " when d.status = '2' then '-Ciência da Operação'"
                SQL += " when d.status = '3' then '-Desconhecimento da Operação'"
                SQL += " when d.status = '4' then '-Operação Não Realizada'"
                SQL += " when d.status = '5' then '-Conf. Operação/Validação'"
                SQL += " when d.status = '6' then '-Ciência Rejeitada'"
                SQL += " when d.status = '7' then '-Destinatario Divergente'"
                SQL += " when d.status = '8' then '-Ciência Duplicada'"
                SQL += " end,"

                SQL += "StatusAnt = d.StatusAnt + case"
                SQL += " when d.StatusAnt = '1' then '-Não Manifestado'"
                SQL += " when d.StatusAnt = '2' then '-Ciência da Operação'"
                SQL += " when d.StatusAnt = '3' then '-Desconhecimento da Operação'"
                SQL += " when d.StatusAnt = '4' then '-Operação Não Realizada'"
                SQL += " when d.StatusAnt = '5' then '-Conf. Operação/Validação'"
                SQL += " when d.StatusAnt = '6' then '-Ciência Rejeitada'"
                SQL += " when d.StatusAnt = '7' then '-Destinatario Divergente'"
                SQL += " when d.statusAnt = '8' then '-Ciência Duplicada'"
                SQL += " else ''"
                SQL += " end,"

                SQL += "d.IEEmitente,"
                SQL += "d.DataEmissao,"
                SQL += "tpNF = case when d.tpNF = '0' then '0-Entrada' else '1-Saida' end,"
                SQL += "d.ValorTotal,"

                ' Also without ELSE: an RFDNFE status not listed, including the empty one used
                ' when RFDNFE has no row, makes the column NULL.
                SQL += "StatusXMLGDFE = isnull(e.Status,'') + case"
                SQL += " when isnull(e.Status,'') = '4' then '-Processadas pela SEFAZ'"
                SQL += " when isnull(e.Status,'') = '7' then '-Canceladas'"
                SQL += " when isnull(e.Status,'') = 'X' then '-Impedidas para o SPED'"
                SQL += " when isnull(e.Status,'') = 'C' then '-Canceladas ainda sem XML'"
                SQL += " when isnull(e.Status,'') = 'E' then '-Canceladas via Evento'"
                SQL += " end,"

                SQL += "DataHoraGravacaoXMLGDFE = e.DataHoraGravacao,"

                SQL += "d.digVal,"
                SQL += "d.dhRecbto,"

                SQL += "ConfirmacaoNSU = isnull(ConfirmacaoNSU,0),"
                SQL += "d.ProtocoloSefazConfirmacao,"
                SQL += "DataHoraConfirmacao,"
                SQL += "UsuarioConfirmacao,"
                SQL += "IdentificaoUsuarioConfirmacao=u.nome,"

                SQL += "DesconhecimentoNSU = isnull(DesconhecimentoNSU,0),"
                SQL += "d.ProtocoloSefazDesconhecimento,"
                SQL += "d.DataHoraDesconhecimento,"
                SQL += "d.UsuarioDesconhecimento,"
                SQL += "IdentificaoUsuarioDesconhecimento=u2.nome,"

                SQL += "NaoRealizadaNSU = isnull(NaoRealizadaNSU,0),"
                SQL += "d.ProtocoloSefazNaoRealizada,"
                SQL += "d.DataHoraNaoRealizada,"
                SQL += "d.UsuarioNaoRealizada,"
                SQL += "IdentificacaoUsuarioNaoRealizada=u3.nome,"

                SQL += "CienciaNSU = isnull(CienciaNSU,0),"
                SQL += "d.ProtocoloSefazCiencia,"
                SQL += "d.MotivoRejeicaoCiencia,"
                SQL += "d.DataHoraCiencia,"
                SQL += "d.UsuarioCiencia,"
                SQL += "IdentificaoUsuarioCiencia=u4.nome,"

                SQL += "CancelamentoNSU = isnull(CancelamentoNSU,0),"

                SQL += "d.DataHoraDownloadNFE,"
                SQL += "d.CodigoRespostaDownloadNFE,"
                SQL += "d.MensagemRespostaDownloadNFE,"
                SQL += "d.UsuarioDownloadNFE,"
                SQL += "IdentificaoUsuarioDownloadNFE=u5.nome,"

                SQL += "Captcha = d.CaptchaTexto"

                SQL += " from RFDNFEConsultaDest d with (nolock)"
                SQL += " LEFT JOIN RFDNFE e with (NOLOCK)"
                SQL += " ON (" & vbTab & "e.CaixaEntrada" & vbTab & vbTab & "= d.CaixaEntrada"
                SQL += " and" & vbTab & "e.ChaveAcessoNFE" & vbTab & "= d.ChaveAcessoNFE )"

                SQL += " LEFT JOIN RFDNota1 n with (NOLOCK)"
                SQL += " ON (" & vbTab & "e.CaixaEntrada" & vbTab & vbTab & "= n.CaixaEntrada"
                SQL += " and" & vbTab & "e.CNPJCPFEmitente" & vbTab & "= n.CNPJCPFEmitente  "
                SQL += " and" & vbTab & "e.Serie" & vbTab & "= n.Serie  "
                SQL += " and" & vbTab & "e.Numero" & vbTab & "= n.Numero )"

                'Identificação do Usuário que Atribuiu um Registro de Manifestação Via Manifestação Externa
                SQL += " left join Usuario u with (NOLOCK) on (u.cpf=d.UsuarioConfirmacao) and len(rtrim(u.cpf))>0"
                ' Names come from Usuario rows whose cpf equals the stored user. Blank cpfs are
                ' excluded, so a blank user column never matches, and the marker
                ' '<manifestacao_externa>' finds no name.
                SQL += " left join Usuario u2 with (NOLOCK) on (u2.cpf=d.UsuarioDesconhecimento) and len(rtrim(u2.cpf))>0"
                SQL += " left join Usuario u3 with (NOLOCK) on (u3.cpf=d.UsuarioNaoRealizada) and len(rtrim(u3.cpf))>0"
                SQL += " left join Usuario u4 with (NOLOCK) on (u4.cpf=d.UsuarioCiencia) and len(rtrim(u4.cpf))>0"
                SQL += " left join Usuario u5 with (NOLOCK) on (u5.cpf=d.UsuarioDownloadNFE) and len(rtrim(u5.cpf))>0"

                ' Always true, so every filter after it can begin with " and".
                SQL += " where d.CaixaEntrada = d.CaixaEntrada"

                'Auxiliar de Georeferenciamento, Não Limita Box com Filtro Por CNPJ
                If FiltroChaveTodas.Trim.Length = 0 Then
                    SQL += " and d.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                End If

                ' Applies to every mode of this branch, in addition to the mode's own filters.
                If Not DataInicioEnvioXML.Trim.Length = 0 Then
                    SQL += " and d.DataEmissao >= " & Funcoes.aspas(Format(CDate(DataInicioEnvioXML), "yyyy/MM/dd"))
                End If

                ' With IgnorarDatas False the range is on the emission date, from the start of
                ' DataInicio to 23:59:59 of DataFinal.
                If Status = "<todos>" Then

                    If Not IgnorarDatas Then
                        SQL += " and d.DataEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                        SQL += " and d.DataEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                    End If

                ElseIf Status = "<elegivel para download>" Then
                    ' Eligible keys are manifested, with status neither '1' nor '6', and either
                    ' never downloaded, answered 137 or 999 within three days of the Ciência,
                    ' answered 138 while no RFDNFE row exists for the key in any inbox, or with a
                    ' message containing ERRO. No date range applies here.
                    SQL += " and d.Status not in ('1','6')"
                    SQL += " and ("
                    SQL += " isnull(d.CodigoRespostaDownloadNFE,'') = ''"

                    SQL += " OR ("
                    SQL += "       datediff(day, d.DataHoraCiencia, GETDATE()) <= 3"
                    SQL += "       and  d.CodigoRespostaDownloadNFE = '137'"
                    SQL += "     )"
                    SQL += " OR ("
                    SQL += "       d.CodigoRespostaDownloadNFE = '138'"
                    SQL += " and not exists (select 1 from  RFDNFE x with (NOLOCK) where d.ChaveAcessoNFE = x.ChaveAcessoNFE)"
                    SQL += "     )"
                    SQL += " OR ("
                    SQL += "       datediff(day, d.DataHoraCiencia, GETDATE()) <= 3"
                    SQL += "       and  d.CodigoRespostaDownloadNFE = '999'"
                    SQL += "     )"
                    SQL += " OR d.MensagemRespostaDownloadNFE like '%ERRO%'"

                    SQL += " )"

                ElseIf Status = "<download processado>" Then
                    ' When dates are used, the range is on the download time and messages
                    ' containing ERRO are excluded. With IgnorarDatas those rows stay in.
                    SQL += " and isnull(d.CodigoRespostaDownloadNFE,'') <> ''"

                    If Not IgnorarDatas Then
                        SQL += " and d.DataHoraDownloadNFE >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                        SQL += " and d.DataHoraDownloadNFE <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                        SQL += " and d.MensagemRespostaDownloadNFE not like '%ERRO%'"

                    End If

                Else
                    ' The first character is the code, e.g. "2-Ciência da Operação" filters status
                    ' '2'. Codes 2, 5, 6 and 7 take the range on DataHoraCiencia, 3 and 4 on their
                    ' own times, and other codes get no date range.
                    SQL += " and d.Status = " & Funcoes.aspas(Mid(Status, 1, 1))

                    If Not IgnorarDatas Then

                        If Mid(Status, 1, 1) = "2" Then
                            SQL += " and d.DataHoraCiencia >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                            SQL += " and d.DataHoraCiencia <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                        ElseIf Mid(Status, 1, 1) = "3" Then
                            SQL += " and d.DataHoraDesconhecimento >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                            SQL += " and d.DataHoraDesconhecimento <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                        ElseIf Mid(Status, 1, 1) = "4" Then
                            SQL += " and d.DataHoraNaoRealizada >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                            SQL += " and d.DataHoraNaoRealizada <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                        ElseIf Mid(Status, 1, 1) = "5" Then
                            SQL += " and d.DataHoraCiencia >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                            SQL += " and d.DataHoraCiencia <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                            'Alterações Para Rejeição Duplicidade de Evento
                        ElseIf Mid(Status, 1, 1) = "6" Or Mid(Status, 1, 1) = "7" Then
                            SQL += " and d.DataHoraCiencia >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                            SQL += " and d.DataHoraCiencia <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                        ElseIf Status = "<download processado>" Then
                            SQL += " and d.DataHoraDownloadNFE >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                            SQL += " and d.DataHoraDownloadNFE <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                        End If

                    End If

                End If

                'Apenas Eventos de Manifestação Externa
                If ManifestacaoExterna Then

                    If Status = "<todos>" Or Status = "<elegivel para download>" Then
                        SQL += " and (     d.UsuarioCiencia = '<manifestacao_externa>'"
                        SQL += "       OR  d.UsuarioDesconhecimento = '<manifestacao_externa>'"
                        SQL += "       OR  d.UsuarioNaoRealizada = '<manifestacao_externa>'"
                        SQL += "       OR  d.UsuarioConfirmacao = '<manifestacao_externa>'"
                        SQL += "     )"

                    ElseIf Mid(Status, 1, 1) = "2" Then
                        SQL += " and d.UsuarioCiencia = '<manifestacao_externa>'"

                    ElseIf Mid(Status, 1, 1) = "3" Then
                        SQL += " and d.UsuarioDesconhecimento = '<manifestacao_externa>'"

                    ElseIf Mid(Status, 1, 1) = "4" Then
                        SQL += " and d.UsuarioNaoRealizada = '<manifestacao_externa>'"

                    ElseIf Mid(Status, 1, 1) = "5" Then
                        SQL += " and d.UsuarioConfirmacao = '<manifestacao_externa>'"

                    End If

                End If

                ' "COM" keeps keys with a recorded XML in RFDNFE and "SEM" those without. Any
                ' other text adds nothing.
                If Not FiltroXMLGFE.Trim = "" Then
                    If FiltroXMLGFE = "COM" Then
                        SQL += " and e.DataHoraGravacao is not null"
                    ElseIf FiltroXMLGFE = "SEM" Then
                        SQL += " and e.DataHoraGravacao is null"
                    End If
                End If

                If Not FiltroNSU.Trim.Length = 0 Then
                    Dim sFiltroNSU As String = ""
                    ' The list is split on commas, blank entries dropped and the rest turned into
                    ' plain numbers: "21, 035,," becomes "21,35". A list with no non-blank entry
                    ' leaves an empty string, and Mid with length -1 then throws.
                    Dim aFiltroNSU As String() = FiltroNSU.Split(",")
                    Dim iFiltroNSU As Integer
                    For iFiltroNSU = 0 To aFiltroNSU.Length - 1
                        If Not aFiltroNSU(iFiltroNSU).Trim.Length = 0 Then sFiltroNSU &= Format(Val(aFiltroNSU(iFiltroNSU).Trim), "0") & ","
                    Next
                    sFiltroNSU = Mid(sFiltroNSU, 1, sFiltroNSU.Length - 1)

                    SQL += " and exists (select 1 from RFDNFEConsultaDestNSU l"
                    SQL += " where l.CaixaEntrada = d.CaixaEntrada"
                    SQL += " and l.ChaveAcessoNFE = d.ChaveAcessoNFE"
                    SQL += " and l.LocalNsu in (" & sFiltroNSU & ")"
                    SQL += ")"
                End If

                'Quando For Vazio Deve Filtrar a Partir da Lista Completa de Chaves da Tela
                If Not FiltroChave.Trim.Length = 0 Or Not FiltroChaveTodas.Length = 0 Then
                    Dim sChave As String = FiltroChave.Trim
                    If sChave.Trim.Length = 0 Then sChave = FiltroChaveTodas.Trim()
                    Dim sFiltroChave As String = ""
                    Dim aFiltroChave As String() = sChave.Split(",")
                    Dim iFiltroChave As Integer
                    For iFiltroChave = 0 To aFiltroChave.Length - 1
                        If Not aFiltroChave(iFiltroChave).Trim.Length = 0 Then sFiltroChave += Funcoes.aspas(aFiltroChave(iFiltroChave).Trim) & ","
                    Next
                    sFiltroChave = Mid(sFiltroChave, 1, sFiltroChave.Length - 1)

                    SQL += " and d.ChaveAcessoNFE in (" & sFiltroChave & ")"
                End If

                If Not FiltroNFE.Trim.Length = 0 Then
                    Dim sFiltroNFE As String = ""
                    Dim aFiltroNFE As String() = FiltroNFE.Split(",")
                    Dim iFiltroNFE As Integer
                    For iFiltroNFE = 0 To aFiltroNFE.Length - 1
                        If Not aFiltroNFE(iFiltroNFE).Trim.Length = 0 Then sFiltroNFE &= Format(Val(aFiltroNFE(iFiltroNFE).Trim), "0") & ","
                    Next
                    sFiltroNFE = Mid(sFiltroNFE, 1, sFiltroNFE.Length - 1)

                    ' Compares against the same key slice as NumeroNFE, so "12345" finds the key
                    ' whose slice is "000012345".
                    SQL += " and convert(int, substring(d.ChaveAcessoNFE,26,9)) in (" & sFiltroNFE & ")"
                End If

                'Busca Duplicados de forma a Ignorar Duplicidade na Exibição de Notas na Grid de Monitoramento de NFE
                If Mid(Status, 1, 1) = "8" Then
                    ' For status '8', keys also present in RFDNFE under another inbox are hidden.
                    SQL += " and not exists (select 1 from  RFDNFE x with (NOLOCK)"
                    SQL += " where x.CaixaEntrada" & vbTab & "<> d.CaixaEntrada"
                    SQL += " and" & vbTab & "x.ChaveAcessoNFE = d.ChaveAcessoNFE )"
                End If

                SQL += " order by d.RazaoSocialEmitente"

            End If

            'Incluido para Garantir Performance Adequada
            cmd.CommandTimeout = 0

            ' The CommandTimeout of 0 set above removes the time limit and stays on cmd for later
            ' queries of this instance.
            cmd.CommandText = SQL
            DataSet = New DataSet()
            dtAdapter = New OleDbDataAdapter
            dtAdapter.SelectCommand = cmd
            ' Fill leaves DB open because it found it open, and Finally closes it.
            dtAdapter.Fill(DataSet, "TabelaChaves")
            ' A grid takes priority. Without one, the result is copied into TabelaChaves only when
            ' the caller passed an existing table, and it is discarded when both are Nothing.
            If Not DataGridView1 Is Nothing Then
                DataGridView1.DataSource = DataSet
                DataGridView1.DataMember = "TabelaChaves"
            ElseIf Not TabelaChaves Is Nothing Then
                TabelaChaves = DataSet.Tables("TabelaChaves").Copy
            End If

        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Narrower list for one inbox. Rows without DataEmissao are left out, and the Manifestacao
    ''' flag adds the Ciência and download columns. There is no external-manifestation filter, no
    ''' cross-inbox key list and no status-8 rule.
    ''' </summary>
    Public Sub PopulaGridNotasZALSALIXLight(ByRef DataGridView1 As DataGridView, _
                                        ByVal Status As String, _
                                        ByVal FiltroXMLGFE As String, _
                                        ByVal DataInicio As String, _
                                        ByVal DataFinal As String, _
                                        ByVal IgnorarDatas As Boolean, _
                                        ByRef TabelaChaves As DataTable, _
                                        ByVal FiltroNSU As String, _
                                        ByVal FiltroChave As String, _
                                        ByVal FiltroNFE As String, _
                                        ByVal Manifestacao As Boolean, _
                                        ByVal DataInicioEnvioXML As String)
        Dim DataSet As DataSet
        Dim dtAdapter As OleDbDataAdapter

        Try

            If Not DataGridView1 Is Nothing Then
                DataGridView1.DataSource = Nothing
                DataGridView1.Rows.Clear()
                DataGridView1.Columns.Clear()
            End If

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select "

            SQL += "d.CNPJCPFEmitente,"
            SQL += "d.RazaoSocialEmitente,"
            SQL += "NumeroNFE = convert(int, substring(d.ChaveAcessoNFE,26,9)),"
            SQL += "DataEmissao = ISNULL(d.DataEmissao,''),"
            SQL += "d.ChaveAcessoNFE,"
            SQL += "d.NSU,"
            SQL += "d.DataHoraConsulta,"

            'Exibição Normal de Status

            SQL += "Status = d.status + case"
            SQL += " when d.status = '1' then '-Não Manifestado'"
            SQL += " when d.status = '2' then '-Ciência da Operação'"
            SQL += " when d.status = '3' then '-Desconhecimento da Operação'"
            SQL += " when d.status = '4' then '-Operação Não Realizada'"
            SQL += " when d.status = '5' then '-Conf. Operação/Validação'"

            '2019-02-22
            SQL += " when d.status = '6' then '-Ciência Rejeitada'"
            SQL += " when d.status = '7' then '-Destinatario Divergente'"
            SQL += " when d.status = '8' then '-Ciência Duplicada'"
            SQL += " end,"

            SQL += "d.IEEmitente,"
            SQL += "tpNF = case when d.tpNF = '0' then '0-Entrada' else '1-Saida' end,"
            SQL += "d.ValorTotal"

            If Manifestacao Then
                SQL += ", StatusXMLGDFE = isnull(e.Status,'') + case"
                SQL += " when isnull(e.Status,'') = '4' then '-Processadas pela SEFAZ'"
                SQL += " when isnull(e.Status,'') = '7' then '-Canceladas'"
                SQL += " when isnull(e.Status,'') = 'X' then '-Impedidas para o SPED'"
                SQL += " when isnull(e.Status,'') = 'C' then '-Canceladas ainda sem XML'"
                SQL += " when isnull(e.Status,'') = 'E' then '-Canceladas via Evento'"
                SQL += " end"

                SQL += ", DataHoraGravacaoXMLGDFE = e.DataHoraGravacao"

                SQL += ", CienciaNSU = isnull(CienciaNSU,0)"
                SQL += ", d.ProtocoloSefazCiencia"
                SQL += ", d.MotivoRejeicaoCiencia"
                SQL += ", d.DataHoraCiencia"
                SQL += ", d.UsuarioCiencia"
                SQL += ", IdentificaoUsuarioCiencia=u4.nome"

                SQL += ", d.DataHoraDownloadNFE"
                SQL += ", d.CodigoRespostaDownloadNFE"
                SQL += ", d.MensagemRespostaDownloadNFE"
                SQL += ", d.UsuarioDownloadNFE"
                SQL += ", IdentificaoUsuarioDownloadNFE=u5.nome"

                SQL += ", Captcha = d.CaptchaTexto"

            End If

            SQL += " from RFDNFEConsultaDest d with (nolock)"
            SQL += " LEFT JOIN RFDNFE e with (NOLOCK)"
            SQL += " ON (" & vbTab & "e.CaixaEntrada" & vbTab & vbTab & "= d.CaixaEntrada"
            SQL += " and" & vbTab & "e.ChaveAcessoNFE" & vbTab & "= d.ChaveAcessoNFE )"

            SQL += " LEFT JOIN RFDNota1 n with (NOLOCK)"
            SQL += " ON (" & vbTab & "e.CaixaEntrada" & vbTab & vbTab & "= n.CaixaEntrada"
            SQL += " and" & vbTab & "e.CNPJCPFEmitente" & vbTab & "= n.CNPJCPFEmitente  "
            SQL += " and" & vbTab & "e.Serie" & vbTab & "= n.Serie  "
            SQL += " and" & vbTab & "e.Numero" & vbTab & "= n.Numero )"

            SQL += " left join Usuario u4 with (NOLOCK) on (u4.cpf=d.UsuarioCiencia) and len(rtrim(u4.cpf))>0"
            SQL += " left join Usuario u5 with (NOLOCK) on (u5.cpf=d.UsuarioDownloadNFE) and len(rtrim(u5.cpf))>0"

            SQL += " where d.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)

            ' Keys that still lack an emission date never appear in this list.
            SQL += " and d.DataEmissao is not null "

            If Not DataInicioEnvioXML.Trim.Length = 0 Then
                SQL += " and d.DataEmissao >= " & Funcoes.aspas(Format(CDate(DataInicioEnvioXML), "yyyy/MM/dd"))
            End If

            If Status = "<todos>" Then
                If Not IgnorarDatas Then

                    SQL += " and d.DataEmissao >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                    SQL += " and d.DataEmissao <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                End If

            ElseIf Status = "<elegivel para download>" Then
                ' Eligibility is simpler here than in PopulaGridNotas: manifested and not yet
                ' downloaded, with no retry window for earlier answers.
                SQL += " and isnull(d.CodigoRespostaDownloadNFE,'') = ''"
                SQL += " and d.Status not in ('1','6')"

            ElseIf Status = "<download processado>" Then
                SQL += " and isnull(d.CodigoRespostaDownloadNFE,'') <> ''"

                If Not IgnorarDatas Then
                    SQL += " and d.DataHoraDownloadNFE >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                    SQL += " and d.DataHoraDownloadNFE <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                End If

            Else
                ' Only codes 6 and 7 get a date range, on DataHoraCiencia. Other codes list every
                ' date.
                SQL += " and d.Status = " & Funcoes.aspas(Mid(Status, 1, 1))

                If Not IgnorarDatas Then

                    If Mid(Status, 1, 1) = "6" Or _
                       Mid(Status, 1, 1) = "7" Then

                        SQL += " and d.DataHoraCiencia >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                        SQL += " and d.DataHoraCiencia <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                    ElseIf Status = "<download processado>" Then
                        SQL += " and d.DataHoraDownloadNFE >= " & Funcoes.aspas(Format(CDate(DataInicio), "yyyy/MM/dd"))
                        SQL += " and d.DataHoraDownloadNFE <= " & Funcoes.aspas(Format(CDate(DataFinal), "yyyy/MM/dd") & " 23:59:59")

                    End If

                End If

            End If

            If Not FiltroXMLGFE.Trim = "" Then
                If FiltroXMLGFE = "COM" Then
                    SQL += " and e.DataHoraGravacao is not null"
                ElseIf FiltroXMLGFE = "SEM" Then
                    SQL += " and e.DataHoraGravacao is null"
                End If
            End If

            If Not FiltroNSU.Trim.Length = 0 Then
                Dim sFiltroNSU As String = ""
                Dim aFiltroNSU As String() = FiltroNSU.Split(",")
                Dim iFiltroNSU As Integer
                For iFiltroNSU = 0 To aFiltroNSU.Length - 1
                    If Not aFiltroNSU(iFiltroNSU).Trim.Length = 0 Then sFiltroNSU &= Format(Val(aFiltroNSU(iFiltroNSU).Trim), "0") & ","
                Next
                sFiltroNSU = Mid(sFiltroNSU, 1, sFiltroNSU.Length - 1)

                SQL += " and exists (select 1 from RFDNFEConsultaDestNSU l"
                SQL += " where l.CaixaEntrada = d.CaixaEntrada"
                SQL += " and l.ChaveAcessoNFE = d.ChaveAcessoNFE"
                SQL += " and l.LocalNsu in (" & sFiltroNSU & ")"
                SQL += ")"
            End If

            ' Only the explicit key list is used here.
            If Not FiltroChave.Trim.Length = 0 Then
                Dim sChave As String = FiltroChave.Trim
                Dim sFiltroChave As String = ""
                Dim aFiltroChave As String() = sChave.Split(",")
                Dim iFiltroChave As Integer
                For iFiltroChave = 0 To aFiltroChave.Length - 1
                    If Not aFiltroChave(iFiltroChave).Trim.Length = 0 Then sFiltroChave += Funcoes.aspas(aFiltroChave(iFiltroChave).Trim) & ","
                Next
                sFiltroChave = Mid(sFiltroChave, 1, sFiltroChave.Length - 1)

                SQL += " and d.ChaveAcessoNFE in (" & sFiltroChave & ")"
            End If

            If Not FiltroNFE.Trim.Length = 0 Then
                Dim sFiltroNFE As String = ""
                Dim aFiltroNFE As String() = FiltroNFE.Split(",")
                Dim iFiltroNFE As Integer
                For iFiltroNFE = 0 To aFiltroNFE.Length - 1
                    If Not aFiltroNFE(iFiltroNFE).Trim.Length = 0 Then sFiltroNFE &= Format(Val(aFiltroNFE(iFiltroNFE).Trim), "0") & ","
                Next
                sFiltroNFE = Mid(sFiltroNFE, 1, sFiltroNFE.Length - 1)

                SQL += " and convert(int, substring(d.ChaveAcessoNFE,26,9)) in (" & sFiltroNFE & ")"
            End If

            SQL += " order by d.RazaoSocialEmitente"

            'Incluido para Garantir Performance Adequada
            cmd.CommandTimeout = 0

            cmd.CommandText = SQL
            DataSet = New DataSet()
            dtAdapter = New OleDbDataAdapter
            dtAdapter.SelectCommand = cmd
            dtAdapter.Fill(DataSet, "TabelaChaves")
            If Not DataGridView1 Is Nothing Then
                DataGridView1.DataSource = DataSet
                DataGridView1.DataMember = "TabelaChaves"
            ElseIf Not TabelaChaves Is Nothing Then
                ' As in PopulaGridNotas, the copy is made only when no grid was passed and
                ' TabelaChaves already exists.
                TabelaChaves = DataSet.Tables("TabelaChaves").Copy
            End If

        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Returns the trimmed status code of the key's destination row in this inbox, or an empty
    ''' string when there is no such row.
    ''' </summary>
    Public Function RecuperaStatusManifestacao(ByVal ChaveAcessoNFE As String) As String

        Dim StatusManifestacao As String = ""

        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select Status from RFDNFEConsultaDest d with (nolock)"
            SQL += " where d.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and d.ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcessoNFE)
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                StatusManifestacao = RS("Status").ToString.Trim
            End If
            RS.Close()

        Catch ex As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Catch ex As Exception
            Throw New Exception("Mensagem do Processamento: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

        Return StatusManifestacao

    End Function

    ''' <summary>
    ''' Stores a download answer on the key's destination row, overwriting earlier attempts. The
    ''' user is the login given to the constructor. An update that matches no row changes nothing.
    ''' </summary>
    Public Sub GravaLogDownloadXML(ByVal CodigoResposta As String, _
                                     ByVal MensagemResposta As String, _
                                     ByVal DataHoraResposta As String, _
                                     ByVal ChaveAcessoNFE As String)
        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            'Registra o Resultado do Download do XML da Chave
            SQL = "update RFDNFEConsultaDest set "
            SQL &= "CodigoRespostaDownloadNFE = " & Funcoes.aspas(CodigoResposta) & ","
            SQL &= "MensagemRespostaDownloadNFE = " & Funcoes.aspas(MensagemResposta) & ","
            ' SQLDate receives the answer time as the caller passes it, e.g. the dhResp text with
            ' "T" replaced that NovaBaixaChavesNFEs carries.
            SQL &= "DataHoraDownloadNFE = " & Funcoes.SQLDate(DataHoraResposta.Trim, "S", "DATETIME") & ","
            SQL &= "UsuarioDownloadNFE = " & Funcoes.aspas(Me.MySettingsUsuarioLogin)

            SQL &= " where CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL &= " and ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcessoNFE)

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    '2014-05-20-Modificação Para Baixa AutomATica Consulta CNPJ
    Private Function UmDosParticipantesSaoCliente(ByVal DestinatarioEfetivoNFE As String, _
                                                  ByVal CNPJCPFEmitente As String) As Boolean

        ' Checks on the second database whether the issuer, or the destination when known, is an
        ' inbox with status 'A' or 'B'. Any matching row makes the result True.
        Dim Resultado As Boolean = False

        ' A separate connection with a 60-second timeout, so the shared DB is not touched. Only
        ' this connection is closed in Finally.
        Dim DBWS As New OleDbConnection
        Dim CmdWS As New OleDbCommand
        DBWS.ConnectionString = MySettingsConnectionStringDB2
        CmdWS.Connection = DBWS
        CmdWS.CommandTimeout = 60

        Try

            If DBWS.State = ConnectionState.Closed Then DBWS.Open()

            SQL = "select Identificacao from RFDCaixaEntrada e with (NOLOCK)"
            SQL += " where Status in ('A','B')"
            SQL += " and Identificacao IN (" & Funcoes.aspas(CNPJCPFEmitente)
            ' An empty destination is left out of the IN list, so only the issuer is checked.
            If Not DestinatarioEfetivoNFE.Trim.Length = 0 Then
                SQL += "," & Funcoes.aspas(DestinatarioEfetivoNFE)
            End If
            SQL += ")"

            CmdWS.CommandText = SQL
            RS = CmdWS.ExecuteReader
            If RS.Read Then
                Resultado = True
            End If

        Catch ex As Exception
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Finally
            If DBWS.State = ConnectionState.Open Then DBWS.Close()

        End Try

        Return Resultado

    End Function

    '#####################################################################################################################################################################################################
    Public Sub NovaBaixaChavesNFEs(ByVal GCD As String, _
                                  ByVal UltNSURec As String, _
                                  ByVal ArquivoLogOperacao As String, _
                                  ByVal OrigemExecucao As String, _
                                  ByVal DataInicioEnvioXML As String, _
                                  ByVal UsuarioProcessamento As String, _
                                  ByRef lblStatusDownload As ToolStripStatusLabel, _
                                  ByVal RodandoLocalmenteTelveza As String)

        ' Layout 1.01 variant of ConsultarBaixaChavesNFEs that shows progress on
        ' lblStatusDownload. Instead of a per-key download, it processes the full procNFe
        ' documents of the page directly, once per key not yet in RFDNFE, and records the download
        ' result for them. It does not forward third-party XML by mail.
        Dim pathFileXMLRequest As String = MySettingsPathNFeXML & "\NfeConsultaDest-ped.XML"
        Dim pathFileXMLResponse As String = MySettingsPathNFeXML & "\NfeConsultaDest-rec.XML"
        Dim oCertificado As X509Certificate2
        Dim Parte1CPFCNPJ As String
        Dim DataHoraConsulta As String
        Dim primeiraConsulta As Boolean
        Dim numeroNotasIgnoradas As Integer
        '------------------------------------------------------------------------------------------
        ' Documentação
        ' Manual de Integração do Fisco versão 4.2 (no Site da NF-e)
        ' Informe Técnico 001/2014
        '------------------------------------------------------------------------------------------

        '2014-12-20:Alterações Layout 1.01
        '-----------------------------------

        'Versão 1.01
        Dim versaoXML As String = "1.01"
        Dim tpAmb As String = "1" '1-Prod/2-Homolo
        Dim cUFAutor As String = Funcoes.CodigoUFCodigo(vUF)

        '##################################################################################
        'Lista e Apaga todos os XMLs TMP Remanescentes de Outro Processamento
        Try
            Dim DeletadosTMP As String() = System.IO.Directory.GetFiles(MySettingsPathNFeXML.Trim, "tmp-*.XML")
            Dim iDeletadosTMP As Integer

            For iDeletadosTMP = 0 To DeletadosTMP.Length - 1
                System.IO.File.Delete(DeletadosTMP(iDeletadosTMP))
            Next
        Catch ex As Exception
            Funcoes.GravaLogOperacao("", CaixaEntrada, "Erro ao Excluir Preventivamente os Arquivos tmp-*.XML da pasta MySettingsPathNFeXML - " & ex.Message, ArquivoLogOperacao)
        End Try

        'Limpa o UltNSURecRetornoProcessado
        UltNSURecRetornoProcessado = ""

        'Url de Conexão WebServices
        Dim urlWS As String = ""
        If tpAmb = "1" Then
            urlWS = "https://www1.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx"
        Else
            urlWS = "https://hom.nfe.fazenda.gov.br/NFeDistribuicaoDFe/NFeDistribuicaoDFe.asmx"
        End If

        'Certificado do Signatario
        oCertificado = New X509Certificate2

        'Quando a aplicação pertencer à VPN, deverá verificar no Server a existencia do
        'Certificado Digitsal no Centro de Distribuição Autorizado pela Portaria CAT-60/2012

        Parte1CPFCNPJ = Mid(CaixaEntrada, 1, 8)

        Try
            If GCD = "S" Then
                Funcoes.GravaLogOperacao("", CaixaEntrada, "Recuperando Certificado do Servidor GCD = " & GCD, ArquivoLogOperacao)
                Call Funcoes.RecuperaCertificadoProprioNoServidor(GCD, _
                                                                   oCertificado, _
                                                                   Centralizador, _
                                                                   Parte1CPFCNPJ, _
                                                                   "", _
                                                                   MySettingsConnectionStringDB2, _
                                                                   CaixaEntrada)

            Else
                Funcoes.GravaLogOperacao("", CaixaEntrada, "Recuperando Certificado Localmente da Mquinaa porque GCD = " & GCD, ArquivoLogOperacao)

                oCertificado = Nothing
                'Em caso de certificados A3, certificar que o Cartão de Certificado Corresponde ao CNPJ Nominal ou a Raiz CNPJ
                Dim pCertificado As New TORROREXFuncoes.NFEAssinaturaDigitalXML( _
                                                             "", _
                                                             TORROREXFuncoes.NFEAssinaturaDigitalXML.CertificadoCriterio.CriterioB, _
                                                             True, _
                                                             oCertificado)

                oCertificado = pCertificado.oCertificado

            End If

        Catch ex As Exception
            Throw New Exception("Erro na Inicialização do Certificado Digital da Caixa de Entrada: " & CaixaEntrada & " - Erro: " & ex.Message.Trim)
        End Try

        If Not oCertificado Is Nothing Then
            Funcoes.GravaLogOperacao("", CaixaEntrada, "Utilizando Certificado: " & oCertificado.Subject.Trim, ArquivoLogOperacao)
        Else
            Funcoes.GravaLogOperacao("", CaixaEntrada, "Sem certificado Selecionado", ArquivoLogOperacao)
        End If

        '------------------------------------------------------------------------------------------
        primeiraConsulta = False

        'Inicialização das Notas Ignoradas Por Data Emissão do XML Inferior o Contratado
        numeroNotasIgnoradas = 0

        'Garante que a Primeira Consulta da Caixa de Entrada Seja Identificada
        If Val(UltNSURec) = 0 Then primeiraConsulta = True

        '------------------------------------------------------------------------------------------
        'Executando a Consulta a Partir do Último NSU
        '------------------------------------------------------------------------------------------
datalimite:
        'Define a Ação de Consulta
        DataHoraConsulta = Format(Now, "dd/MM/yyyy HH:mm:ss")

        ' Built per page with the day in the name, e.g. "09072014LOG_AdHoc.TXT". It is deleted at
        ' page start, ignoring errors, so old lines cannot pass the success check for this page.
        Dim ArquivoLogOperacaoAdHoc As String = System.AppDomain.CurrentDomain.BaseDirectory + "LogOperacao\" & Format(Now, "ddMMyyyy") & "LOG_AdHoc.TXT"

        If System.IO.File.Exists(ArquivoLogOperacaoAdHoc) Then
            Try
                System.IO.File.Delete(ArquivoLogOperacaoAdHoc)
            Catch ex As Exception
            End Try
        End If

        Dim ultNSUEnv As String = UltNSURec

        'Indica na Tela Qual é o NSU Sendo Processado
        If Not lblStatusDownload Is Nothing Then
            ' Shows the NSU this page asks from, and DoEvents lets the label repaint.
            lblStatusDownload.Text = "Mensagem: Consultando Sefaz a partir do NSU: " & ultNSUEnv
            Application.DoEvents()
        End If

        Try
            ' Same start row as in ConsultarBaixaChavesNFEs: written before the request and
            ' completed by the "A" call after the documents.
            Call GravarNFEConsultaDestLOG("I", ultNSUEnv, DataHoraConsulta, tpAmb, "", "", "", "", "", "", "", "", UsuarioProcessamento)

            '0 - Prepara XML de Saida
            '=============================================================================================================================================================
            'Define o Encoder para o Texto em UTF-8, Para forçar a Gravação do XML no Formato UTF-8.
            'O Formato da Solicitação Aceita Apenas UTF-8. Portanto, Dados Acentuados ou Caracteres Estrangeiros Deverão Ser Interpretados Por UTF-8
            Dim XMLEncode As System.Text.Encoding = System.Text.Encoding.UTF8
            Dim Writer As New XmlTextWriter(pathFileXMLRequest, XMLEncode)
            Writer.WriteStartDocument()
            Writer.Formatting = Formatting.None

            'Inclusão Layout 002
            Writer.WriteStartElement("distDFeInt")
            Writer.WriteAttributeString("xmlns", "http://www.portalfiscal.inf.br/nfe")
            Writer.WriteAttributeString("versao", versaoXML)

            Writer.WriteElementString("tpAmb", tpAmb)
            Writer.WriteElementString("cUFAutor", cUFAutor)
            Writer.WriteElementString("CNPJ", CaixaEntrada)

            Writer.WriteStartElement("distNSU")

            Writer.WriteElementString("ultNSU", Format(Val(ultNSUEnv), "000000000000000"))

            'Fecha o distNSU
            Writer.WriteEndElement()

            'Fecha o distDFeInt
            Writer.WriteEndElement()
            Writer.Close()

            '1 - Consome o Web Services para Consulta de Movimento Destinado
            '=============================================================================================================================================================
            Try
                'Cria a Instância do Servidor Web e Faz a Chamada Passando
                'Enviando o XMLRequest
                'Recebendo o XMLResponse
                Dim RFD_WS As New RalvaNia.RalvaNia

                '------------------------------------------------------------------------------------------------------------------
                'CHAMADA DO WEBSERVICES
                'Apenas Produção:                 1
                'Apenas Homologação:              2
                RFD_WS.ConsomeWebServicesNFE( _
                      oCertificado, _
                      urlWS, _
                      RalvaNia.RalvaNia.UrlWSDL.NFeDistribuicaoDFe, _
                      pathFileXMLRequest, _
                      pathFileXMLResponse, _
                      Funcoes.CodigoUFCodigo(vUF), _
                      versaoXML)

            Catch ex As Exception
                Funcoes.GravaLogOperacao("", CaixaEntrada, "Erro no Consumo do Web Service: " & ex.Message.Trim, ArquivoLogOperacao)
                Throw New Exception("Problemas ao Acessar o WebServices da SEFAZ: " & ex.Message)

            End Try

            '2 - Carrega o XML de Resposta
            '=============================================================================================================================================================
            Dim VersaoXMLResposta As String = ""
            Dim versaoResposta As String = ""
            Dim CodigoResposta As String = ""
            Dim MensagemResposta As String = ""
            Dim DataHoraResposta As String = ""
            'Último NSU Retornado no XML de Resposta
            Dim UltNSURecRetorno As String = ""
            Dim maxNSU As String = ""
            Dim QtdeRet As String = ""

            Dim nodeXMLResponse As XmlNodeList

            Dim xmlDocumento As New XmlDocument
            xmlDocumento.Load(pathFileXMLResponse)
            Dim i As Integer

            'A) Parametro de Retorno XML
            '================================================================================================================
            '<retRFDMonitor>
            '   <cStat />
            '   <xMotivo />
            '</retRFDMonitor>
            '================================================================================================================

            'Caso o WebServices Nao Tenha Funcionado
            nodeXMLResponse = xmlDocumento.GetElementsByTagName("retRFDMonitor")
            '--------------------------------------------------------------------
            If nodeXMLResponse.Count <> 0 Then
                '--------------------------------------------------------------------
                For i = 0 To nodeXMLResponse.Item(0).ChildNodes.Count - 1
                    '--------------------------------------------------------------------
                    If nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "cStat".ToUpper Then
                        '--------------------------------------------------------------------
                        CodigoResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "xMotivo".ToUpper Then
                        '--------------------------------------------------------------------
                        MensagemResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    End If
                Next

            End If

            If CodigoResposta = "-01" Then
                DataHoraResposta = Format(Now, "dd/MM/yyyy HH:mm:ss")

            Else

                'B) Parametro de Retorno XML
                '================================================================================================================
                '<retDistDFeInt versao="1.01">
                '   <tpAmb>2</tpAmb>
                '   <verAplic>ML_ND_NFE_1.0.4</verAplic>
                '   <cStat>138</cStat>
                '   <xMotivo>Documento(s) localizado(s)</xMotivo>
                '   <ultNSU>000000000000021</ultNSU>
                '   <maxNSU>000000000000021</maxNSU>
                '   <loteDistDFeInt>
                '       <docZip NSU="000000000000021" schema="resNFe_v1.01.xsd">(conteudo GZip em Base64)</docZip>
                '   </loteDistDFeInt>
                '</retDistDFeInt>
                '================================================================================================================

                nodeXMLResponse = xmlDocumento.GetElementsByTagName("retDistDFeInt")
                QtdeRet = nodeXMLResponse.Item(0).ChildNodes.Count

                For i = 0 To nodeXMLResponse.Item(0).ChildNodes.Count - 1

                    If nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "tpAmb".ToUpper Then

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "verAplic".ToUpper Then
                        VersaoXMLResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "cStat".ToUpper Then
                        CodigoResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "xMotivo".ToUpper Then
                        MensagemResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "dhResp".ToUpper Then
                        DataHoraResposta = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim.Replace("T", " ")

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "ultNSU".ToUpper Then
                        UltNSURecRetorno = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "maxNSU".ToUpper Then
                        maxNSU = nodeXMLResponse.Item(0).ChildNodes.Item(i).InnerText.Trim

                    ElseIf nodeXMLResponse.Item(0).ChildNodes.Item(i).Name.ToUpper = "loteDistDFeInt".ToUpper Then
                        QtdeRet = nodeXMLResponse.Item(0).ChildNodes.Item(i).ChildNodes.Count

                    End If

                Next

                'Mensagem [137 - Consulta DFe: Nenhum documento localizado]
                If CodigoResposta = "137" Then QtdeRet = 0

                Funcoes.GravaLogOperacao("", CaixaEntrada, "Atualizando a RFDNFEConsultaDestLOG - CaixaEntrada: " & CaixaEntrada & " - DataHoraConsulta: " & DataHoraConsulta & " - ultNSUEnv: " & ultNSUEnv & " - informando um UltNSURecRetorno: " & UltNSURecRetorno, ArquivoLogOperacao)

            End If

            ' The answer of this page is kept here. The log row and the inbox pointer
            ' RFDCaixaEntrada.UltNSURec are updated only after the docZip items are processed, so
            ' the documents of a page that fails are requested again from the stored pointer.
            Dim CodigoRespostaPagina As String = CodigoResposta
            ' Besides being page values, CodigoResposta and MensagemResposta are reused for each
            ' document's 633 markers below, so the log receives the page answer from these copies.
            Dim MensagemRespostaPagina As String = MensagemResposta
            Dim DataHoraRespostaPagina As String = DataHoraResposta

            '3 - Gravando na NFECONSULTADESTNSU as NFeS Localizadas para Processamento por Outros Programas
            'Baixa os XMLs Originais, Indicando Situação da Nota Recebida
            '=============================================================================================================================================================

            Dim LocalSchema As String
            Dim Conteudo As String
            Dim ZIPConvertido As String
            Dim bytesConvertido() As Byte
            Dim pathFileGZIP As String
            Dim ChaveAcessoNFE As String
            Dim CNPJCPFEmitente As String
            Dim CNPJCPFDestinatario As String
            Dim RazaoSocialEmitente As String
            Dim IEEmitente As String
            Dim dhEmi As String
            Dim tpNF As String
            Dim ValorTotal As String
            Dim dhRecbto As String
            Dim cSitNFe As String
            Dim tpEvento As String
            Dim dhEvento As String

            'docZip
            '-----------------------------------------------------------------------------------------------------------------------------------------------
            nodeXMLResponse = xmlDocumento.GetElementsByTagName("docZip")

            Dim NSU As String

            For i = 0 To nodeXMLResponse.Count - 1
                LocalSchema = nodeXMLResponse(i).Attributes("schema").InnerText
                NSU = nodeXMLResponse(i).Attributes("NSU").InnerText
                Conteudo = nodeXMLResponse(i).InnerText
                ' Becomes True only once this document's procNFe has been handed to
                ' ProcessaXMLNFe. It triggers GravaLogDownloadXML after the database write.
                Dim XMLConsultado As Boolean = False

                '--------------------------------------------------------------------------------------------------------------
                'Mostra para o Usuário o Avanço do Processamento
                If Not lblStatusDownload Is Nothing Then
                    ' Updated for every document. DoEvents keeps the screen responsive during long
                    ' pages.
                    lblStatusDownload.Text = "Mensagem: Processando NSU: " & NSU
                    Application.DoEvents()
                End If
                '--------------------------------------------------------------------------------------------------------------

                'Obtem o Conteudo de Cada Tag <docZip> Dentro do XML de Resposta
                '------------------------------------------------------------------------------------------
                'Limpa o Conteúdo das Variáveis
                CNPJCPFDestinatario = ""
                ChaveAcessoNFE = ""
                CNPJCPFEmitente = ""
                RazaoSocialEmitente = ""
                IEEmitente = ""
                dhEmi = ""
                tpNF = ""
                ValorTotal = ""
                dhRecbto = ""
                cSitNFe = ""
                tpEvento = ""
                dhEvento = ""

                pathFileGZIP = MySettingsPathNFeXML & "\" & "tmp-" & NSU & ".ZIP"

                If System.IO.File.Exists(pathFileGZIP) Then System.IO.File.Delete(pathFileGZIP)

                ''Cria o Arquivo ZIP Temporariamente
                bytesConvertido = System.Convert.FromBase64String(Conteudo)
                System.IO.File.WriteAllBytes(pathFileGZIP, bytesConvertido)

                'Descompactando o Conteudo do Arquivo
                ZIPConvertido = ""
                Funcoes.ZipUnzip("D", pathFileGZIP, ZIPConvertido)

                'Exclui o Arquivo TMP
                If System.IO.File.Exists(pathFileGZIP) Then System.IO.File.Delete(pathFileGZIP)

                'Load do Resultado Zipado (Que Já Vem Descomprimido) em XML
                Dim xmlZipped = New XmlDocument
                Try
                    ' Unparseable content skips the NSU, which is written to the run log.
                    xmlZipped.LoadXml(ZIPConvertido)
                Catch ex As Exception
                    Funcoes.GravaLogOperacao("", CaixaEntrada, "Documento do NSU " & NSU & " nao pode ser lido como XML - " & ex.Message, ArquivoLogOperacao)
                    GoTo PulaNSU
                End Try

                Dim TagNFe As String = ""

                'Carrega a Informação da Chave
                Dim ProcNFeNode As XmlNode
                Dim EventoNode As XmlNode

                ' Same detection order as the 1.00 variant: the summary first, then infProt of a
                ' full nfeProc.
                ProcNFeNode = xmlZipped.GetElementsByTagName("resNFe")(0)
                If ProcNFeNode Is Nothing Then
                    ProcNFeNode = xmlZipped.GetElementsByTagName("infProt")(0)
                End If
                '####################################################################################################################################################
                If Not ProcNFeNode Is Nothing Then
                    '####################################################################################################################################################
                    TagNFe = ProcNFeNode.Name

                    For iNodes As Integer = 0 To ProcNFeNode.ChildNodes.Count - 1
                        '###########################################################################################################################################
                        If ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "chNFe".ToUpper Then
                            'AqUI DEVE SER PROCNFE COMPLETO
                            ChaveAcessoNFE = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "CNPJ".ToUpper Or ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "CPF".ToUpper Then
                            'CNPJCPFEmitente
                            CNPJCPFEmitente = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "xNome".ToUpper Then
                            'RazaoSocialEmitente
                            RazaoSocialEmitente = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "IE".ToUpper Then
                            'IEEmitente
                            IEEmitente = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dhEmi".ToUpper Then
                            'DataHoraEmissao se vier do XML ProcNFe
                            '2011-05-30T14:04:32-03:00
                            'dhEmi confere com o Destaque da Nota
                            dhEmi = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")
                            dhEmi = dhEmi.Split(" ")(0) & " " & dhEmi.Split(" ")(1).Split("-")(0)

                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "tpNF".ToUpper Then
                            'TipoNotaFiscal

                            'Entrada = 0
                            'Saida   = 1
                            tpNF = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "vNF".ToUpper Then
                            'ValorTotal
                            ValorTotal = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dhRecbto".ToUpper Then
                            'dhRecbto
                            'Data e Hora da Resposta da SEFAZ: Não Confere
                            '2012-05-22T17:16:28
                            dhRecbto = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")
                            dhRecbto = dhRecbto.Split(" ")(0) & " " & dhRecbto.Split(" ")(1).Split("-")(0)

                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "cSitNFe".ToUpper Then
                            'Situação da NFE na SEFAZ 
                            cSitNFe = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                        End If
                        '###########################################################################################################################################
                    Next

                    'Terminou de Validar os Elementos

                    'NfeProc Não Traz Número e Serie do CNPJ/CPF Recebedor
                    '*******************************************************************************************************
                    If tpNF.Trim.Length = 0 Or CNPJCPFEmitente.Trim.Length = 0 Or dhEmi.Trim.Length = 0 Then

                        '****************************************************************************************
                        'Carrega o DEST para Obter CNPJ ou CPF
                        If Not xmlZipped.GetElementsByTagName("dest")(0) Is Nothing Then
                            If Not xmlZipped.GetElementsByTagName("dest")(0)("CNPJ") Is Nothing Then
                                CNPJCPFDestinatario = xmlZipped.GetElementsByTagName("dest")(0)("CNPJ").InnerXml

                            ElseIf Not xmlZipped.GetElementsByTagName("dest")(0)("CPF") Is Nothing Then
                                CNPJCPFDestinatario = xmlZipped.GetElementsByTagName("dest")(0)("CPF").InnerXml

                            End If
                        End If

                        'Procura a Composição de Dados do Documento Buscando o que Falta
                        ProcNFeNode = xmlZipped.GetElementsByTagName("emit")(0)

                        If Not ProcNFeNode Is Nothing Then

                            TagNFe = ProcNFeNode.Name

                            For iNodes As Integer = 0 To ProcNFeNode.ChildNodes.Count - 1

                                If ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "CNPJ".ToUpper Or ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "CPF".ToUpper Then
                                    'CNPJCPFEmitente
                                    CNPJCPFEmitente = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                                ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "xNome".ToUpper Then
                                    'RazaoSocialEmitente
                                    RazaoSocialEmitente = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                                ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "IE".ToUpper Then
                                    'IEEmitente
                                    IEEmitente = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                                End If

                            Next

                            'Como o procNFe Alimentou o Objeto NOTA a RFD Vai Procurar Apenas o Objeto NFE
                            '*****************************************************************************
                            If tpNF.Trim.Length = 0 Or dhEmi.Trim.Length = 0 Then

                                '***********************************************************************************************************************
                                'Carrega Objeto IDE do XML ProcNFE
                                ProcNFeNode = xmlZipped.GetElementsByTagName("ide")(0)

                                If Not ProcNFeNode Is Nothing Then

                                    TagNFe = ProcNFeNode.Name

                                    For iNodes As Integer = 0 To ProcNFeNode.ChildNodes.Count - 1

                                        If ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dhEmi".ToUpper Then
                                            dhEmi = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")
                                            dhEmi = dhEmi.Split(" ")(0) & " " & dhEmi.Split(" ")(1).Split("-")(0)

                                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dEmi".ToUpper Then
                                            dhEmi = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")

                                        ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "tpNF".ToUpper Then
                                            tpNF = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                                        End If

                                    Next

                                End If
                                '***********************************************************************************************************************

                            End If
                        End If

                    End If

                    '#################################################################################################################################################################################
                    'Quando o NSU Traz o procNFe Completo Insere o XML Diretamente no ZALSALIX
                    If LocalSchema.ToUpper.Contains("procNFe".ToUpper) Then

                        ' A procNFe schema must contain nfeProc. Without it, the 633 markers are
                        ' set and the document is skipped with no rows written.
                        Dim NodesNfeProc As XmlNodeList = xmlZipped.GetElementsByTagName("nfeProc")

                        If NodesNfeProc.Count = 0 Then
                            CodigoResposta = "633"
                            MensagemResposta = "Rejeicao: NSU com Schema nfeProc sem o node nfeProc"
                            GoTo PulaNSU
                        End If

                        'Pega o Conteúdo da Chave Acesso NFE
                        If Not NodesNfeProc(0)("protNFe")("infProt")("chNFe").InnerText Is Nothing Then
                            ' The key is taken from protNFe, infProt, chNFe of the first nfeProc
                            ' and replaces the one read earlier.
                            ChaveAcessoNFE = NodesNfeProc(0)("protNFe")("infProt")("chNFe").InnerText
                        Else
                            CodigoResposta = "633"
                            MensagemResposta = "Rejeicao: NSU com Schema nfeProc sem o node procNFe"
                            GoTo PulaNSU
                        End If

                        'Caso a Chave Ja Exista no ZALSALIX Não Insere Novamente
                        If Not VerificaExisteChaveNFE(ChaveAcessoNFE) Then

                            'O Nome do Arquivo XML sera a Chave de Acesso do Documento
                            Dim pathFileNFE As String = MySettingsPathNFeXML & "\" & ChaveAcessoNFE & "-nfe.XML"
                            ' Written to PathNFeXML rather than to an inbox folder, and deleted
                            ' after processing.
                            xmlZipped.Save(pathFileNFE)

                            If Not lblStatusDownload Is Nothing Then
                                lblStatusDownload.Text = "Mensagem: Inserindo XML no ZALSALIX..."
                                Application.DoEvents()
                            End If

                            'Parametros de Retorno do Processamento do XML
                            Dim RetornoProc06 As String = "9999"
                            Dim RetornoProc08 As String = ""
                            Dim RetornoProc09 As String = ""
                            Dim RetornoProc10 As String = ""
                            Dim RetornoProc11 As String = ""
                            Dim RetornoProc12 As String = ""
                            Dim RetornoProc13 As String = ""
                            Dim RetornoProc14 As String = ""
                            Dim RetornoProc15 As String = ""
                            Dim RetornoProc16 As String = ""
                            Dim RetornoProc17 As String = ""
                            Dim RetornoProc19 As String = ""
                            Dim RetornoProc20 As String = ""
                            Dim RetornoProc21 As String = ""
                            Dim RetornoProc22 As String = ""
                            Dim RetornoProc23 As String = ""
                            Dim RetornoProc24 As String = ""
                            Dim RetornoProc25 As String = ""
                            Dim RetornoProc26 As String = ""
                            Dim RetornoProc27 As String = ""
                            Dim RetornoProc28 As String = ""
                            ' A copy of DataInicioEnvioXML is handed to the processing, so the
                            ' parameter keeps the date for the first-consultation skip further down.
                            Dim RetornoProc30 As String = DataInicioEnvioXML
                            Dim RetornoProc31 As String = ""
                            Dim RetornoProc32 As String = ""
                            Dim RetornoProc33 As String = ""
                            Dim RetornoProc34 As String = ""
                            Dim RetornoProc35 As String = ""
                            Dim RetornoProc36 As String = ""
                            Dim RetornoProc37 As String = ""
                            Dim RetornoProc38 As Boolean = False
                            Dim RetornoProc39 As Boolean = False
                            Dim RetornoProc41 As Integer = 0

                            XMLConsultado = True

                            'Insere o XML no ZALSALIX
                            Dim ProcessarXML As New BACALHAU_ProcessarXML
                            ProcessarXML.ProcessaXMLNFe(pathFileNFE, "", False, "", "", RetornoProc06, RodandoLocalmenteTelveza, _
                                                        RetornoProc08, RetornoProc09, RetornoProc10, RetornoProc11, RetornoProc12, RetornoProc13, _
                                                        RetornoProc14, RetornoProc15, RetornoProc16, RetornoProc17, "", _
                                                        RetornoProc19, RetornoProc20, RetornoProc21, RetornoProc22, RetornoProc23, RetornoProc24, _
                                                        RetornoProc25, RetornoProc26, RetornoProc27, RetornoProc28, vUF, RetornoProc30, RetornoProc31, _
                                                        RetornoProc32, RetornoProc33, RetornoProc34, RetornoProc35, RetornoProc36, RetornoProc37, _
                                                        RetornoProc38, RetornoProc39, False, RetornoProc41, "N")

                            ' Exit Sub stops the page without an exception. The remaining NSUs are
                            ' not processed, UltNSURecRetornoProcessado is not set, and no further
                            ' page is requested. The inbox pointer is not advanced for this page.
                            If ProcessarXML.BaseCentralizadorEmManutencao Then
                                Exit Sub
                            End If

                            'Verifica no Log se a Transmissão Foi Feita com Sucesso
                            If System.IO.File.Exists(ArquivoLogOperacaoAdHoc) Then
                                Dim ComErro As Boolean = True
                                Dim LeitorLog As New System.IO.StreamReader(ArquivoLogOperacaoAdHoc, True)
                                Do While Not LeitorLog.EndOfStream
                                    Dim LinhaLog As String = LeitorLog.ReadLine
                                    If LinhaLog.ToUpper.IndexOf("Com Sucesso".ToUpper) >= 0 Then
                                        ComErro = False
                                        Exit Do
                                    End If
                                Loop
                                LeitorLog.Close()

                                If ComErro Then
                                    If Not lblStatusDownload Is Nothing Then
                                        If MsgBox("Houve Erro(s) Na Transmissão do XML para o Centralizador e Log Abaixo Produzido pelo Robo pode ser visualizado" & vbNewLine & vbNewLine & ArquivoLogOperacaoAdHoc & vbNewLine & vbNewLine & "Deseja Visualizar Agora o Conteúdo?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
                                            Try
                                                Shell("notepad " & ArquivoLogOperacaoAdHoc, AppWinStyle.MaximizedFocus, True)
                                            Catch ex As Exception
                                                MsgBox("Erro Na Visualização do LOG: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
                                            End Try
                                        End If
                                    Else
                                        Funcoes.GravaLogOperacao("", CaixaEntrada, "Houve Erro(s) Na Transmissão do XML para o Centralizador. Faça a Consulta do NSU " & NSU & " pela Tela para Verificar o Erro", ArquivoLogOperacao)
                                    End If
                                End If

                                Try
                                    If System.IO.File.Exists(ArquivoLogOperacaoAdHoc) Then System.IO.File.Delete(ArquivoLogOperacaoAdHoc)
                                Catch ex As Exception
                                End Try
                            End If

                            'Excluindo o XML Temporário
                            Try
                                ' The processed file is removed, and errors while deleting are
                                ' ignored.
                                If System.IO.File.Exists(pathFileNFE) Then System.IO.File.Delete(pathFileNFE)
                            Catch ex As Exception
                            End Try

                        End If

                    End If
                    '#################################################################################################################################################################################

                End If

                'PROCEVENTO
                Dim Nodesprocevento As XmlNodeList = xmlZipped.GetElementsByTagName("procEventoNFe")

                Dim nSeqEvento As String = ""
                Dim CNPJCPFAutorEvento As String = ""
                Dim verEvento As String = ""
                Dim descEvento As String = ""
                Dim xCorrecao As String = ""
                Dim xJust As String = ""
                Dim AmbienteSubmetido As String = ""
                Dim VersaoAplicProcessamento As String = ""
                Dim CodigoRespostaEvento As String = ""
                Dim CNPJCPFDest As String = ""
                Dim MensagemRespostaEvento As String = ""
                Dim EmailDest As String = ""
                Dim DataHoraRecibo As String = ""
                Dim ProtocoloSefaz As String = ""
                Dim stdProcXMLWeb As String = ""

                '-----------------------------------------------------------------------------------------------------------------
                'Lê o conteúdo retornado na função Webservices
                If Nodesprocevento.Count = 0 Then

                    'Trata o conteúdo retornado de Declaração de Eventos Realizados para NFE (Destinatário)
                    ProcNFeNode = xmlZipped.GetElementsByTagName("resEvento")(0)
                    If Not ProcNFeNode Is Nothing Then

                        TagNFe = ProcNFeNode.Name

                        For iNodes As Integer = 0 To ProcNFeNode.ChildNodes.Count - 1

                            'A) Vê qual é o XML que Está Vindo
                            If ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "chNFe".ToUpper Then
                                ChaveAcessoNFE = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                            ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.ToUpper = "tpEvento".ToUpper Then
                                tpEvento = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                            ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.ToUpper = "nSeqEvento".ToUpper Then
                                nSeqEvento = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim

                            ElseIf ProcNFeNode.ChildNodes.Item(iNodes).Name.Trim.ToUpper = "dhEvento".ToUpper Then
                                dhEvento = ProcNFeNode.ChildNodes.Item(iNodes).InnerText.Trim.Replace("T", " ")
                                dhEvento = dhEvento.Split(" ")(0) & " " & dhEvento.Split(" ")(1).Split("-")(0)

                            End If

                        Next

                    End If
                    'Fim Trata o conteúdo retornado de Declaração de Eventos Realizados para NFE (Destinatário)

                Else
                    ' Same reading as in ConsultarBaixaChavesNFEs: the first child is the event,
                    ' the second its return, and the last event supplies the fields.
                    For iEvento As Integer = 0 To Nodesprocevento.Count - 1

                        EventoNode = Nodesprocevento.Item(iEvento).ChildNodes.Item(0)

                        TagNFe = EventoNode.Name

                        For iNodes As Integer = 0 To EventoNode.ChildNodes.Count - 1

                            If EventoNode.ChildNodes.Item(0).Name.ToUpper = "infEvento".ToUpper Then
                                Dim infEvento As XmlNode = EventoNode.ChildNodes.Item(0)

                                For iiinfEvento As Integer = 0 To infEvento.ChildNodes.Count - 1

                                    If infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "chNFe".ToUpper Then
                                        ChaveAcessoNFE = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "tpEvento".ToUpper Then
                                        tpEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "nSeqEvento".ToUpper Then
                                        nSeqEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "CNPJ".ToUpper Or infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "CPF".ToUpper Then
                                        CNPJCPFAutorEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "verEvento".ToUpper Then
                                        verEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "detEvento".ToUpper Then
                                        'Somente Informações Trazidas Pelos Documentos Com o ProcNFE 

                                        'Carta de Correção
                                        If tpEvento = "110110" Then
                                            descEvento = infEvento.ChildNodes.Item(iiinfEvento).ChildNodes.Item(0).InnerText
                                            xCorrecao = infEvento.ChildNodes.Item(iiinfEvento).ChildNodes.Item(1).InnerText

                                        Else
                                            descEvento = infEvento.ChildNodes.Item(iiinfEvento).ChildNodes.Item(0).InnerText

                                        End If


                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "xJust".ToUpper Then
                                        xJust = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "dhEvento".ToUpper Then
                                        dhEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim.Replace("T", " ")
                                        dhEvento = dhEvento.Split(" ")(0) & " " & dhEvento.Split(" ")(1).Split("-")(0)

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "tpAmb".ToUpper Then
                                        AmbienteSubmetido = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    End If

                                Next

                            End If

                        Next


                        Dim NodeRetornoAutorizacao As XmlNode = Nodesprocevento.Item(iEvento).ChildNodes.Item(1)

                        For iNodes As Integer = 0 To NodeRetornoAutorizacao.ChildNodes.Count - 1

                            If NodeRetornoAutorizacao.ChildNodes.Item(0).Name.ToUpper = "infEvento".ToUpper Then

                                Dim infEvento As XmlNode = NodeRetornoAutorizacao.ChildNodes.Item(0)

                                For iiinfEvento As Integer = 0 To infEvento.ChildNodes.Count - 1

                                    If infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "verAplic".ToUpper Then
                                        VersaoAplicProcessamento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "cStat".ToUpper Then
                                        CodigoRespostaEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "CNPJDest".ToUpper Then
                                        CNPJCPFDest = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "xMotivo".ToUpper Then
                                        MensagemRespostaEvento = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "emailDest".ToUpper Then
                                        EmailDest = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                        'dhRegEvento
                                        '2014-06-10T14:37:24
                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "dhRegEvento".ToUpper Then
                                        DataHoraRecibo = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim.Replace("T", " ")

                                    ElseIf infEvento.ChildNodes.Item(iiinfEvento).Name.ToUpper = "nProt".ToUpper Then
                                        ProtocoloSefaz = infEvento.ChildNodes.Item(iiinfEvento).InnerText.Trim

                                    End If

                                Next

                            End If

                        Next

                    Next

                End If

                ' The last procEventoNFe, the one that supplied the event fields above, is
                ' passed on as the event XML.
                If Not Nodesprocevento(0) Is Nothing Then
                    stdProcXMLWeb = Nodesprocevento(Nodesprocevento.Count - 1).InnerXml.Trim
                End If

                'Grava Informações na tabela NFeConsultaDestNSU
                '==============================================================================================================================================
                'Na Primeira Consulta Ignora as Notas com Data de Emissão Anterior a Data de Contratação
                If primeiraConsulta Then
                    ' This is the same first-run skip as in ConsultarBaixaChavesNFEs.
                    If IsDate(dhEmi) Then
                        If Not DataInicioEnvioXML.Trim.Length = 0 Then
                            If Format(CDate(dhEmi), "yyyyMMdd") < Format(CDate(DataInicioEnvioXML), "yyyyMMdd") Then
                                If ChaveAcessoNFE.Trim.Length = 44 Then
                                    numeroNotasIgnoradas += 1

                                    GoTo PulaNSU

                                End If

                            End If

                        End If
                    End If
                End If

                ' TagNFe plays the role of sNodeNFe in the 1.00 variant: it is the name of the
                ' last node read, stored as TipoConteudo.
                GravarConsultaDestNFE(LocalSchema, TagNFe, ChaveAcessoNFE, NSU, CNPJCPFEmitente, RazaoSocialEmitente, _
                                      IEEmitente, dhEmi, tpNF, ValorTotal, OrigemExecucao, dhRecbto, cSitNFe, _
                                      DataHoraConsulta, ArquivoLogOperacao, tpEvento, dhEvento, nSeqEvento, _
                                      verEvento, CNPJCPFAutorEvento, descEvento, xCorrecao, xJust, AmbienteSubmetido, VersaoAplicProcessamento, CodigoRespostaEvento, MensagemRespostaEvento, CNPJCPFDest, _
                                      EmailDest, DataHoraRecibo, ProtocoloSefaz, stdProcXMLWeb)

                ' Here CodigoResposta, MensagemResposta and DataHoraResposta still hold the page's
                ' cStat, xMotivo and dhResp, because the 633 paths jump past this point. A
                ' processed key therefore gets the page answer, e.g. "138", as its download
                ' result, which the grids' download filters read.
                If XMLConsultado Then
                    'Informar para RFDLogOperacao
                    Call GravaLogDownloadXML(CodigoResposta, MensagemResposta, DataHoraResposta, ChaveAcessoNFE)

                End If

PulaNSU:

            Next
            'docZip
            '-----------------------------------------------------------------------------------------------------------------------------------------------

            '================================================================================================================================
            Call GravarNFEConsultaDestLOG("A", ultNSUEnv, DataHoraConsulta, tpAmb, VersaoXMLResposta, versaoResposta, CodigoRespostaPagina, MensagemRespostaPagina, DataHoraRespostaPagina, UltNSURecRetorno, maxNSU, QtdeRet, UsuarioProcessamento)

            UltNSURecRetornoProcessado = UltNSURecRetorno

            'Enquanto Houver NSU Maior que o Ultimo Retornado Consulta Novamente a Partir do Ultimo NSU Retornado
            If nodeXMLResponse.Count <> 0 And Val(maxNSU) > Val(UltNSURecRetorno) Then
                ' Same paging rule as in ConsultarBaixaChavesNFEs: go on while this page had
                ' documents and maxNSU is above ultNSU.
                UltNSURec = UltNSURecRetorno
                GoTo datalimite

            ElseIf primeiraConsulta And Not Val(numeroNotasIgnoradas) = 0 Then
                System.Threading.Thread.Sleep(1000)

                'Implementação na Tabela de LOG

                DataHoraConsulta = Format(Now, "dd/MM/yyyy HH:mm:ss")

                MensagemResposta = "Houveram " & numeroNotasIgnoradas & " Ignoradas com Data Emissão Inferior a Data Contratação XML"
                Call GravarNFEConsultaDestLOG("T", ultNSUEnv, DataHoraConsulta, tpAmb, VersaoXMLResposta, versaoResposta, "-01", MensagemResposta, DataHoraResposta, UltNSURecRetorno, maxNSU, QtdeRet, UsuarioProcessamento)

            End If
            '================================================================================================================================

        Catch ex As Exception
            Throw New Exception("Problemas Durante a Consulta: " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Tells whether RFDNFE already holds this key for this inbox. It opens the shared DB and
    ''' closes it in Finally. NovaBaixaChavesNFEs calls it between its own statements, when no
    ''' reader of its own is open on DB.
    ''' </summary>
    Private Function VerificaExisteChaveNFE(ByVal ChaveAcessoNFE As String) As Boolean

        Dim Resultado As Boolean = False

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            SQL = "select CaixaEntrada, ChaveAcessoNFE"
            SQL += " from RFDNFE e with (NOLOCK)"
            SQL += " where e.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += " and   e.ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcessoNFE)

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                Resultado = True
            End If
            RS.Close()

        Catch ex As Exception
            Throw New Exception("Aviso do Banco de Dados: " & ex.Message)

        Finally
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

        Return Resultado

    End Function


End Class
