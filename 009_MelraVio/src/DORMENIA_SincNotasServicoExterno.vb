' Pulls service-invoice rows from an external database view and hands them, one inbox at a time,
' to an import form, for every SPED database listed in a table given at construction. The
' constructor only stores connection strings and settings. The caller then sets
' DataHoraUltimaConsulta and calls SpedSincNotasServicoExterno, which opens the external
' connection once, walks each SPED base and each of its inboxes, queries the view for rows changed
' since that timestamp, logs every row and passes the table to the form. After all bases it can
' e-mail a summary with the import error log attached, and it always closes both shared
' connections when it exits.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Windows.Forms
Imports System.Web.Services
Imports System.IO
Imports Taldato.Boleto
Imports TORROREXFuncoes
Imports Newtonsoft.Json
Imports RestSharp
Imports ININ

Public Class DORMENIA_SincNotasServicoExterno

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Declaração de variaveis  
    '
    Private Funcoes As New TORROREXMonitorFuncoes

    'Conexão com o Banco de Dados
    Private DB As New OleDbConnection
    ''' <summary>
    ''' Reused for every SPED base: its CommandText is replaced for the inbox query, and its
    ''' Connection points at DB, whose connection string changes per base.
    ''' </summary>
    Private cmd As New OleDbCommand
    ''' <summary>
    ''' Recreated for each base just before the inbox list is filled.
    ''' </summary>
    Private Adapter As OleDbDataAdapter

    Private DBExterno As New OleDbConnection
    ''' <summary>
    ''' Shared by every inbox query; its positional parameters are cleared and re-added on each use,
    ''' so earlier values never stay bound.
    ''' </summary>
    Private cmdExterno As New OleDbCommand
    Private AdapterExterno As OleDbDataAdapter

    'Declara tabela com a lista das Bases SPED
    Private TabelaBasesSPED As DataTable
    Private SQL As String = ""
    Private BaseSPEDComandando As String = ""
    Private CaixaEntradaBaseRelacionaProduto As String = ""
    ''' <summary>
    ''' Starts as the value passed to the constructor, but the sync overwrites it with a string
    ''' built for each SPED base, so after a run it holds the last base's string.
    ''' </summary>
    Private ConnectionStringSPED As String = ""
    Private ConnectionStringExterna As String = ""
    Private ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' When this is empty, no summary e-mail is sent at the end of a sync.
    ''' </summary>
    Private EmailNotaServicoExterno As String = ""
    ''' <summary>
    ''' Lower bound for DTAALTERACAO in the external query. It must be set before the sync is
    ''' called, as text in day/month/year and 24-hour hours:minutes:seconds form, because the query
    ''' converts it with TO_DATE using that mask. This class reads it but never changes it.
    ''' </summary>
    Public DataHoraUltimaConsulta As String = ""

    ''' <summary>
    ''' Only stores values and opens no connection, so a bad connection string shows up on the first
    ''' sync call, not here.
    ''' </summary>
    Public Sub New(ByVal vConnectionStringExterna As String, ByVal vConnectionStringSPED As String, vConnectionStringMYGASGER As String, ByVal vTabelaBasesSPED As DataTable, ByVal vBaseSPEDComandando As String, ByVal vCaixaEntradaBaseRelacionaProduto As String, ByVal vEmailNotaServicoExterno As String)

        ' Armazena informações enviadas do FormulárioPrincipal para o Formulário Filho
        'Conexão com o Banco de Dados
        ConnectionStringSPED = vConnectionStringSPED
        ConnectionStringExterna = vConnectionStringExterna
        ConnectionStringMYGASGER = vConnectionStringMYGASGER

        ' DB starts on the constructor's SPED string, but the sync replaces that string for each
        ' base before opening.
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB

        'Declara tabela com a lista das Bases SPED
        TabelaBasesSPED = vTabelaBasesSPED
        ' Brackets are added around the given name, e.g. "BASE01" is stored as "[BASE01]".
        BaseSPEDComandando = "[" + vBaseSPEDComandando + "]"
        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto
        EmailNotaServicoExterno = vEmailNotaServicoExterno
    End Sub

    'FUNÇÃO QUE SINCRONIZA AS NOTAS DE SERVIÇO DIRETAMENTE COM A BASE
    Public Function SpedSincNotasServicoExterno(ByVal ArquivoLogOperacao As String) As Boolean
        ' The detail log name below gets a yyyyMMdd prefix, so every run on the same day appends
        ' to one file while the caller's ArquivoLogOperacao only gets a short pointer line on
        ' failure.
        Dim ArquivoLogErroServicoExterno As String
        Dim DtsNotasServico As DataSet
        Dim Resultado As Boolean = False
        Dim i As Integer
        Dim j As Integer
        Dim DataHoraInicio As DateTime
        ' A new instance is created for each inbox that has notes; none is kept between inboxes.
        Dim ForNotasServico As TorreNo.frmNFServico
        Dim PathLogErrosImportacao As String
        Dim MensagemLog As String
        Dim k As Integer

        'DECLARA NOME DO ARQUIVO BACKUP DE LOG DETALHADO
        ArquivoLogErroServicoExterno = Format(Now(), "yyyyMMdd") + "_LogOperacaoMelraVio_Detalhe_DORMENIA_SincNotasServicoExterno.txt"

        cmd.Connection = DB
        ' A zero timeout makes each command wait without limit, so a slow SPED server stalls the
        ' run instead of raising a timeout.
        cmd.CommandTimeout = 0

        cmdExterno.Connection = DBExterno
        ' Same unlimited wait for the external view query, which can scan many rows when the
        ' timestamp is old.
        cmdExterno.CommandTimeout = 0

        'LIMPA DATASET
        DtsNotasServico = New DataSet

        ' One handler covers everything, including the error-log delete. The first failure on any
        ' base or inbox stops all remaining work, and the method returns False without rethrowing.
        Try

            Funcoes.GravaLogOperacao("", "", "Pesquisando Informações Externas", ArquivoLogErroServicoExterno)

            'GUARDA A DATA/HORA DE INICIO DO PROCESSO DE EXPORTACAO
            DataHoraInicio = Now()

            'PREPARA VARIAVEL DE CONTROLE DE MENSAGENS DE ERRO DO PROCESSO
            PathLogErrosImportacao = System.AppDomain.CurrentDomain.BaseDirectory & "LogErrosImportacaoConsinco.txt"
            ' Deleting the error log first makes its presence at the end reflect only this run.
            ' File.Delete does not fail when the file is absent, so only a locked or protected
            ' file stops the sync here.
            Try
                File.Delete(PathLogErrosImportacao)
            Catch ex As Exception
                ' Raised as a new exception so the outer handler writes this path and hint to both
                ' logs, and the method returns False before any base is touched.
                Throw New Exception("Não é possivel excluir o arquivo de Log de Erros: " + PathLogErrosImportacao + vbCrLf + "Verifique se o mesmo não se encontra aberto - Erro: " + ex.Message.Trim)
            End Try

            DBExterno.ConnectionString = ConnectionStringExterna
            ' The external connection is opened once for all bases and is closed only in the
            ' Finally block.
            If DBExterno.State = ConnectionState.Closed Then DBExterno.Open()

            ' Each row of TabelaBasesSPED must have IPServidorSPED and NomeDatabaseSPED columns.
            ' An empty table skips straight to the e-mail step.
            For j = 0 To TabelaBasesSPED.Rows.Count - 1

                Funcoes.GravaLogOperacao("", "", "Executando o Database " + TabelaBasesSPED.Rows(j).Item("NomeDatabaseSPED").ToString + "." _
                                         , ArquivoLogErroServicoExterno)

                ' Brackets are stripped from the database name, so "[FILIAL01]" becomes Initial
                ' Catalog=FILIAL01. The result also overwrites the ConnectionStringSPED field,
                ' which is later handed to the import form.
                ConnectionStringSPED = "Provider=SQLOLEDB.1;Data Source=" + TabelaBasesSPED.Rows(j).Item("IPServidorSPED").ToString.Trim +
                    ";Initial Catalog=" + TabelaBasesSPED.Rows(j).Item("NomeDatabaseSPED").ToString.Trim.Replace("[", "").Replace("]", "") +
                    ";User ID=taldato;password=" + Diversos.taldatoSenha + ";LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True"

                DB.ConnectionString = ConnectionStringSPED

                ' The Closed check matters because DB was closed at the end of the previous base
                ' and is reopened here with the new connection string.
                If DB.State = ConnectionState.Closed Then DB.Open()


                'FILTRA CAIXAS DE ENTRADA DO DB
                Dim CaixaEntrada As DataSet
                CaixaEntrada = New DataSet
                Adapter = New OleDbDataAdapter

                'CONSULTA CAIXAS DE ENTRADA QUE SERÃO PROCESSADAS
                cmd.CommandText = "SELECT DISTINCT Identificacao, Nome from RFDCaixaEntrada"
                Adapter.SelectCommand = cmd
                ' DISTINCT makes an inbox listed more than once with the same name appear only
                ' once, so it is not imported twice.
                Adapter.Fill(CaixaEntrada, "CaixaEntrada")
                Volumetria.PegaRowCount(cmd, 1)

                ' The SPED connection is closed before any notes are processed; the import form
                ' receives the connection string, not this open connection.
                If DB.State = ConnectionState.Open Then DB.Close()

                ' A base whose inbox list is empty simply moves on to the next base.
                For k = 0 To CaixaEntrada.Tables("CaixaEntrada").Rows.Count - 1

                    Funcoes.GravaLogOperacao("", "", "Executando a Caixa de Entrada " + CaixaEntrada.Tables("CaixaEntrada").Rows(k).Item("Identificacao").ToString.Trim + "." _
                                            , ArquivoLogErroServicoExterno)

                    'LIMPA DATASET
                    DtsNotasServico.Clear()


                    'MONTA SQL BASE
                    SQL = "SELECT "
                    SQL = SQL + "*"
                    SQL = SQL + " FROM consinco.NAGV_NFSERVICOITWORKS"
                    ' The first ? is the last-query timestamp and the second is the inbox code.
                    ' OleDb binds ? markers by position, not by name, so the AddWithValue calls
                    ' below must stay in this order.
                    SQL = SQL + " WHERE DTAALTERACAO >= TO_DATE(?,'DD/MM/YYYY HH24:mi:ss')"
                    SQL = SQL + " AND CAIXAENTRADA = ?"

                    'GUARDA LOG
                    Funcoes.GravaLogOperacao("", "", "Gravando Log da Execução de Busca na View " + SQL, ArquivoLogErroServicoExterno)

                    'CONSULTA NOTAS QUE SERÃO PROCESSADAS
                    AdapterExterno = New OleDbDataAdapter
                    cmdExterno.CommandText = SQL
                    ' Needed because cmdExterno is reused for every inbox; without it the previous
                    ' pair would stay first in the collection and be bound to the markers.
                    cmdExterno.Parameters.Clear()
                    cmdExterno.Parameters.AddWithValue("DataHoraUltimaConsulta", DataHoraUltimaConsulta)
                    ' The identifier is trimmed before binding, so trailing spaces stored in
                    ' RFDCaixaEntrada do not break the equality test in the view query.
                    cmdExterno.Parameters.AddWithValue("CaixaEntrada", CaixaEntrada.Tables("CaixaEntrada").Rows(k).Item("Identificacao").ToString.Trim)
                    AdapterExterno.SelectCommand = cmdExterno
                    ' Fill appends to the existing "Notas" table. The DataSet Clear above removes
                    ' its rows but keeps its columns, so each inbox sees only its own notes.
                    AdapterExterno.Fill(DtsNotasServico, "Notas")
                    Volumetria.PegaRowCount(cmdExterno, 2)

                    Funcoes.GravaLogOperacao("", "", "NAGV_NFSERVICOITWORKS Retornados da Pesquisa: " & DtsNotasServico.Tables("Notas").Rows.Count, ArquivoLogErroServicoExterno)

                    ' An inbox with no changed notes skips the row logging and the import form.
                    If DtsNotasServico.Tables("Notas").Rows.Count <> 0 Then

                        ' COD_CCUS is added with the same type as the CaixaEntrada column when the
                        ' view lacks it. The DataSet keeps its columns across Clear, so the
                        ' Contains check prevents a second add for later inboxes and bases, which
                        ' would throw.
                        If Not DtsNotasServico.Tables("Notas").Columns.Contains("COD_CCUS") Then DtsNotasServico.Tables("Notas").Columns.Add("COD_CCUS", DtsNotasServico.Tables("Notas").Columns("CaixaEntrada").DataType)

                        ' Writes one detail-log line per row covering every expected column. A
                        ' column missing from the view makes Item throw and aborts the whole sync,
                        ' and DBNull values print as empty text.
                        For i = 0 To DtsNotasServico.Tables("Notas").Rows.Count - 1
                            MensagemLog = " ANO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("ANO").ToString
                            MensagemLog = MensagemLog + " MES : " + DtsNotasServico.Tables("Notas").Rows(i).Item("MES").ToString
                            MensagemLog = MensagemLog + " CAIXAENTRADA : " + DtsNotasServico.Tables("Notas").Rows(i).Item("CAIXAENTRADA").ToString
                            MensagemLog = MensagemLog + " IND_OPER : " + DtsNotasServico.Tables("Notas").Rows(i).Item("IND_OPER").ToString
                            MensagemLog = MensagemLog + " COD_PART : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_PART").ToString
                            MensagemLog = MensagemLog + " COD_SIT : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_SIT").ToString
                            MensagemLog = MensagemLog + " SER : " + DtsNotasServico.Tables("Notas").Rows(i).Item("SER").ToString
                            MensagemLog = MensagemLog + " SUB : " + DtsNotasServico.Tables("Notas").Rows(i).Item("SUB").ToString
                            MensagemLog = MensagemLog + " NUM_DOC : " + DtsNotasServico.Tables("Notas").Rows(i).Item("NUM_DOC").ToString
                            MensagemLog = MensagemLog + " CHV_NFSE : " + DtsNotasServico.Tables("Notas").Rows(i).Item("CHV_NFSE").ToString
                            MensagemLog = MensagemLog + " DT_LANC : " + DtsNotasServico.Tables("Notas").Rows(i).Item("DT_LANC").ToString
                            MensagemLog = MensagemLog + " DT_EMIT : " + DtsNotasServico.Tables("Notas").Rows(i).Item("DT_EMIT").ToString
                            MensagemLog = MensagemLog + " VL_DOC : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_DOC").ToString
                            MensagemLog = MensagemLog + " IND_PGTO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("IND_PGTO").ToString
                            MensagemLog = MensagemLog + " DATA_PAGTO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("DATA_PAGTO").ToString
                            MensagemLog = MensagemLog + " VL_PIS_RET : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_PIS_RET").ToString
                            MensagemLog = MensagemLog + " VL_COFINS_RET : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_COFINS_RET").ToString
                            MensagemLog = MensagemLog + " VL_ISS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_ISS").ToString
                            MensagemLog = MensagemLog + " COD_ATIV_ECON : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_ATIV_ECON").ToString
                            MensagemLog = MensagemLog + " ORIGEMINFORMACAO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("ORIGEMINFORMACAO").ToString
                            MensagemLog = MensagemLog + " VL_IRRF_RET : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_IRRF_RET").ToString
                            MensagemLog = MensagemLog + " VL_INSS_RET : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_INSS_RET").ToString
                            MensagemLog = MensagemLog + " VL_CSLL_RET : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_CSLL_RET").ToString
                            MensagemLog = MensagemLog + " COD_SERVICO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_SERVICO").ToString
                            MensagemLog = MensagemLog + " ALIQ_ISS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("ALIQ_ISS").ToString
                            MensagemLog = MensagemLog + " OBS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("OBS").ToString
                            MensagemLog = MensagemLog + " DESC_COMPL : " + DtsNotasServico.Tables("Notas").Rows(i).Item("DESC_COMPL").ToString
                            MensagemLog = MensagemLog + " VL_ITEM : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_ITEM").ToString
                            MensagemLog = MensagemLog + " VL_DESC : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_DESC").ToString
                            MensagemLog = MensagemLog + " NAT_BC_CRED : " + DtsNotasServico.Tables("Notas").Rows(i).Item("NAT_BC_CRED").ToString
                            MensagemLog = MensagemLog + " IND_ORIG_CRED : " + DtsNotasServico.Tables("Notas").Rows(i).Item("IND_ORIG_CRED").ToString
                            MensagemLog = MensagemLog + " CST_PIS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("CST_PIS").ToString
                            MensagemLog = MensagemLog + " VL_BC_PIS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_BC_PIS").ToString
                            MensagemLog = MensagemLog + " ALIQ_PIS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("ALIQ_PIS").ToString
                            MensagemLog = MensagemLog + " VL_PIS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_PIS").ToString
                            MensagemLog = MensagemLog + " CST_COFINS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("CST_COFINS").ToString
                            MensagemLog = MensagemLog + " VL_BC_COFINS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VL_BC_COFINS").ToString
                            MensagemLog = MensagemLog + " ALIQ_COFINS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("ALIQ_COFINS").ToString
                            MensagemLog = MensagemLog + " COD_CTA : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_CTA").ToString
                            MensagemLog = MensagemLog + " CODCONTRIBUICAO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("CODCONTRIBUICAO").ToString
                            MensagemLog = MensagemLog + " NATRECPIS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("NATRECPIS").ToString
                            MensagemLog = MensagemLog + " NATRECCOFINS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("NATRECCOFINS").ToString
                            MensagemLog = MensagemLog + " CODCRED : " + DtsNotasServico.Tables("Notas").Rows(i).Item("CODCRED").ToString
                            MensagemLog = MensagemLog + " IND_NAT_RET_F600 : " + DtsNotasServico.Tables("Notas").Rows(i).Item("IND_NAT_RET_F600").ToString
                            MensagemLog = MensagemLog + " DT_RET_F600 : " + DtsNotasServico.Tables("Notas").Rows(i).Item("DT_RET_F600").ToString
                            MensagemLog = MensagemLog + " COD_REC_F600 : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_REC_F600").ToString
                            MensagemLog = MensagemLog + " IND_NAT_REC_F600 : " + DtsNotasServico.Tables("Notas").Rows(i).Item("IND_NAT_REC_F600").ToString
                            MensagemLog = MensagemLog + " CNPJ_F600 : " + DtsNotasServico.Tables("Notas").Rows(i).Item("CNPJ_F600").ToString
                            MensagemLog = MensagemLog + " IND_REC_F600 : " + DtsNotasServico.Tables("Notas").Rows(i).Item("IND_REC_F600").ToString
                            MensagemLog = MensagemLog + " CODCRED_F600 : " + DtsNotasServico.Tables("Notas").Rows(i).Item("CODCRED_F600").ToString
                            MensagemLog = MensagemLog + " VLRADICIONAL: " + DtsNotasServico.Tables("Notas").Rows(i).Item("VLRADICIONAL").ToString
                            MensagemLog = MensagemLog + " VLRNRETADIC : " + DtsNotasServico.Tables("Notas").Rows(i).Item("VLRNRETADIC").ToString
                            MensagemLog = MensagemLog + " DTAINCLUSAO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("DTAINCLUSAO").ToString
                            MensagemLog = MensagemLog + " DTAALTERACAO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("DTAALTERACAO").ToString
                            MensagemLog = MensagemLog + " COD_PGTO_PIS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_PGTO_PIS").ToString
                            MensagemLog = MensagemLog + " COD_PGTO_COFINS : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_PGTO_COFINS").ToString
                            MensagemLog = MensagemLog + " COD_PGTO_CSLL : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_PGTO_CSLL").ToString
                            MensagemLog = MensagemLog + " COD_PGTO_IRPJ : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_PGTO_IRPJ").ToString
                            MensagemLog = MensagemLog + " COD_PGTO_IRPF : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_PGTO_IRPF").ToString
                            MensagemLog = MensagemLog + " COD_PRODUTO : " + DtsNotasServico.Tables("Notas").Rows(i).Item("COD_PRODUTO").ToString
                            ' Trim removes only the leading space before the first " ANO : "
                            ' label, plus any trailing space after the last value.
                            Funcoes.GravaLogOperacao("", "", "Gravando Log das Notas de Servico da View " + MensagemLog.Trim, ArquivoLogErroServicoExterno)
                        Next

                        Funcoes.GravaLogOperacao("", "", "Encontrado " & DtsNotasServico.Tables("Notas").Rows.Count & " registros.", ArquivoLogErroServicoExterno)
                        ' Logging the count and inbox before the import means a failure inside the
                        ' form can be placed in the detail log by the last "Executando" line.
                        Funcoes.GravaLogOperacao("", "", "Executando 'INSERT/UPDATE' na Caixa de Entrada " + CaixaEntrada.Tables("CaixaEntrada").Rows(k).Item("Identificacao").ToString.Trim, ArquivoLogErroServicoExterno)

                        ' A fresh form for each inbox means flags and grid data from a previous
                        ' inbox or base never carry over.
                        ForNotasServico = New TorreNo.frmNFServico
                        ForNotasServico.CaixaEntrada = CaixaEntrada.Tables("CaixaEntrada").Rows(k).Item("Identificacao").ToString.Trim
                        ForNotasServico.BaseSPED = False
                        ForNotasServico.ConnectionStringSPED = ConnectionStringSPED
                        ForNotasServico.MySettingsConnectionStringMYGASGER = ConnectionStringMYGASGER
                        ' The SPED and centralizer settings both get the current base's string,
                        ' built in the base loop above.
                        ForNotasServico.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringSPED
                        ForNotasServico.MySettingsPermNotaServico = "S"
                        ForNotasServico.TSPED = "S"
                        ForNotasServico.NomeCaixaEntrada = CaixaEntrada.Tables("CaixaEntrada").Rows(k).Item("Nome").ToString.Trim
                        ' The form is given the notes through its grid's DataSource, so this
                        ' assignment must come before ImportaViewConsinco is called.
                        ForNotasServico.DataGridView1.DataSource = DtsNotasServico.Tables("Notas")
                        ForNotasServico.ImportaViewConsinco()

                        Funcoes.GravaLogOperacao("", "", "Fim do 'INSERT/UPDATE' na Caixa de Entrada " + CaixaEntrada.Tables("CaixaEntrada").Rows(k).Item("Identificacao").ToString.Trim, ArquivoLogErroServicoExterno)

                    End If

                Next

            Next

            ' The e-mail step runs only after every base finished without an exception, since any
            ' earlier failure jumps to the Catch.
            If EmailNotaServicoExterno.Length <> 0 Then

                Dim Mensagem As String = ""
                Dim Assunto As String = ""
                Dim Anexo As String = ""
                ' Any content found here comes from this run, because the file was deleted at the
                ' start.
                If File.Exists(PathLogErrosImportacao) Then
                    ' The text is read only to test whether it has content; the mail attaches the
                    ' file by its path.
                    Anexo = File.ReadAllText(PathLogErrosImportacao)
                End If
                ' Date.Now.Date is concatenated as text, so the subject carries the current date
                ' in the machine's culture format.
                Assunto = "Execução robô NFS (" + Date.Now.Date + ")."
                Mensagem = Mensagem + vbCrLf + "Prezado Cliente,"
                Mensagem = Mensagem + vbCrLf
                Mensagem = Mensagem + vbCrLf

                Mensagem = Mensagem + vbCrLf + "O robô SpedSinc foi executado na data de hoje (" + Date.Now.Date + ")."

                ' A file that exists but is empty counts as no errors, and no attachment is sent.
                If Anexo.Length <> 0 Then
                    Mensagem = Mensagem + vbCrLf + "Foram encontrados erros durante a importação das notas pela VIEW."
                    Mensagem = Mensagem + vbCrLf + "Eles estão descritos em anexo, com seus respectivos números de nota e empresa."
                Else
                    Mensagem = Mensagem + vbCrLf + "Não houveram erros e as notas foram importadas corretamente."
                End If

                Mensagem = Mensagem + vbCrLf
                Mensagem = Mensagem + vbCrLf

                Mensagem = Mensagem + vbCrLf + "Mensagem enviada automaticamente pelo sistema. Não responder diretamente a este e-mail."


                Try

                    If Anexo.Length <> 0 Then
                        ' The sixth argument is the error-log path and is filled only in this
                        ' branch; the other call passes an empty string there.
                        Funcoes.EnviaEmail("", 0, "", "", True, PathLogErrosImportacao, "robo@notificacoes.example",
                                       EmailNotaServicoExterno, "", "", Assunto, Mensagem, "", "", False)
                    Else
                        Funcoes.EnviaEmail("", 0, "", "", True, "", "robo@notificacoes.example",
                                       EmailNotaServicoExterno, "", "", Assunto, Mensagem, "", "", False)
                    End If

                Catch exx As Exception
                    ' A mail failure is logged to both logs and returns False even though all
                    ' imports finished; the Finally block still closes both connections.
                    Funcoes.GravaLogOperacao("", "", "Erro ao enviar e-mail: " + exx.Message, ArquivoLogErroServicoExterno)
                    Funcoes.GravaLogOperacao("", "", "Erro na SpedSincNotasServicoExterno - Verifique no LOG de Detalhe nesta Hora/Minuto: " + exx.Message, ArquivoLogOperacao)
                    Return Resultado
                End Try

            End If

            ' Reached only when every base, every inbox and the optional e-mail succeeded.
            Resultado = True

        Catch exxx As Exception
            ' SQL holds the text of the last external view query, or its initial value if the
            ' failure happened before any view query, so it may not be the statement that failed.
            Funcoes.GravaLogOperacao("", "", "Erro Banco de Dados: " _
                + exxx.Message + "  -  SQL: " + SQL, ArquivoLogErroServicoExterno)
            Funcoes.GravaLogOperacao("", "", "Erro na SpedSincNotasServicoExterno - Verifique no LOG de Detalhe nesta Hora/Minuto: " +
                                     exxx.Message, ArquivoLogOperacao)
        Finally
            ' Finally runs on success, on failure and on the early return after a mail error, so
            ' neither shared connection is left open whichever way the method exits.
            If DB.State = ConnectionState.Open Then DB.Close()

            If DBExterno.State = ConnectionState.Open Then DBExterno.Close()

        End Try

        ' False unless the Try block reached its last line.
        Return Resultado

    End Function

End Class
