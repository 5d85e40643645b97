Imports System.Data.OleDb

''' <summary>
''' Pulls changed rows of manual expense notes from an external view and rebuilds them, one note at
''' a time, in the SPED database of each row's caixa de entrada. Rows are grouped into notes,
''' checked, saved, and a ticket is opened for each save. The errors gathered along the way can be
''' e-mailed as an attachment at the end.
''' </summary>
Public Class DORMENIA_SincNotasManuaisExterno

    ''' <summary>
    ''' Shared helper used for every log line, the e-mail, the invoice grid and the UF combo.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' SPED connection. It is only closed in the final cleanup. Each caixa's SPED database is
    ''' reached through the NF0 objects built from ConnectionStringSPED.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' Connection to the external source. It is opened only while the view is read into memory.
    ''' </summary>
    Dim DBExterno As New OleDb.OleDbConnection
    Dim cmdExterno As New System.Data.OleDb.OleDbCommand
    Dim AdapterExterno As OleDbDataAdapter
    ''' <summary>
    ''' Connection for the control database. The caixa lookup, the e-mail lookup and
    ''' GerarTicketTSPED all share it, so each of them closes and reopens it as it needs.
    ''' </summary>
    Dim DB2 As New OleDb.OleDbConnection
    Dim cmd2 As New System.Data.OleDb.OleDbCommand
    Dim RS2 As OleDb.OleDbDataReader
    Dim Reader2 As OleDb.OleDbDataReader
    Dim cmd3 As New System.Data.OleDb.OleDbCommand
    Dim TabelaBasesSPED As System.Data.DataTable
    ''' <summary>
    ''' Holds the last statement built. It is a field so the catch blocks can log the statement that
    ''' was running when the failure came.
    ''' </summary>
    Dim SQL As String = ""
    Dim BaseSPEDComandando As String = ""
    Dim CaixaEntradaBaseRelacionaProduto As String = ""
    ''' <summary>
    ''' Starts as the constructor's value. The loop replaces it for every new caixa found, and the
    ''' new value stays in effect for later rows and later calls.
    ''' </summary>
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringExterna As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Lower bound for DTA_ALTERACAO. The caller must set it before SpedSincNF0Externo, in the form
    ''' the TO_DATE mask 'DD/MM/YYYY HH24:mi:ss' accepts.
    ''' </summary>
    Public DataHoraUltimaConsulta As String = ""
    ''' <summary>
    ''' Set from SEQUENCIANF at the top of every loop pass, skipped rows included. After a run it
    ''' holds the value of the last row the loop reached.
    ''' </summary>
    Public UltimoSequencialNFNF0Externa As String = ""
    ''' <summary>
    ''' Recipients of the error e-mail. If it is empty, no e-mail is sent. It is also passed to
    ''' SalvarNotaGeral.
    ''' </summary>
    Public strMailTo As String = ""
    ''' <summary>
    ''' Default UF of the commanding caixa. Each successful caixa lookup overwrites it, and the CFOP
    ''' check compares the participant's UF against it.
    ''' </summary>
    Dim UF As String = "SP"

    ''' <summary>
    ''' Keeps the three connection strings and binds DB and DB2 to them. The base name is wrapped in
    ''' brackets, so "Base1" is stored as "[Base1]".
    ''' </summary>
    Public Sub New(ByVal vConnectionStringExterna As String, ByVal vConnectionStringSPED As String, ByVal vConnectionStringMYGASGER As String, ByVal vTabelaBasesSPED As DataTable, ByVal vBaseSPEDComandando As String, ByVal vCaixaEntradaBaseRelacionaProduto As String)
        ConnectionStringSPED = vConnectionStringSPED
        ConnectionStringExterna = vConnectionStringExterna
        ConnectionStringMYGASGER = vConnectionStringMYGASGER
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        DB2.ConnectionString = ConnectionStringMYGASGER
        cmd2.Connection = DB2
        TabelaBasesSPED = vTabelaBasesSPED
        BaseSPEDComandando = "[" + vBaseSPEDComandando + "]"
        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto
    End Sub

    ''' <summary>
    ''' Returns True only when the whole run ends without an uncaught error. It returns False when
    ''' the outer handler catches a failure or when sending the e-mail throws. A problem with a
    ''' single note is recorded in the error text and the loop goes on to the next row.
    ''' </summary>
    Public Function SpedSincNF0Externo(ByVal ArquivoLogOperacao As String) As Boolean

        ' The detail log name starts with today's date as yyyyMMdd, so each day writes to its own
        ' file.
        Dim LogDetalheSincNotaManualExterno As String = Format(Now, "yyyyMMdd") + "_LogOperacaoMelraVio_Detalhe_DORMENIA_SincNotasManuaisExterno.txt"
        Dim ConsisteSincNotasManuaisExterno As String = ""

        Dim TabelaNF0 As System.Data.DataSet
        Dim OK As Boolean = False

        cmd.Connection = DB
        ' A timeout of zero lets the command wait with no limit, because the view query can be
        ' slow.
        cmd.CommandTimeout = 0
        cmdExterno.Connection = DBExterno
        cmdExterno.CommandTimeout = 0
        cmd2.Connection = DB2

        cmd2.CommandText = 0
        TabelaNF0 = New System.Data.DataSet

        Try
            Try
                Funcoes.GravaLogOperacao("", "", "Pesquisando Informações Externas de Notas Manuais", LogDetalheSincNotaManualExterno)

                AdapterExterno = New System.Data.OleDb.OleDbDataAdapter
                DBExterno.ConnectionString = ConnectionStringExterna
                ' The connection field lives as long as the object, so it is opened only when it
                ' is not already open.
                If DBExterno.State = ConnectionState.Closed Then
                    DBExterno.Open()
                End If

                Funcoes.GravaLogOperacao("", "", "Gravando Log da Execução de Busca na View " + SQL, LogDetalheSincNotaManualExterno)

                SQL = "SELECT *"
                SQL += " FROM consinco.NAGV_NFDESPESASITWORKS"

                ' Only rows changed at or after DataHoraUltimaConsulta are fetched. The value is
                ' passed through Funcoes.aspas and parsed on the source side with the TO_DATE
                ' mask.
                SQL = SQL + " WHERE DTA_ALTERACAO >= TO_DATE(" & Funcoes.aspas(DataHoraUltimaConsulta) & ",'DD/MM/YYYY HH24:mi:ss')"
                ' Ordering by CAIXAENTRADA and NUMERO puts the rows of one note next to each
                ' other. The grouping and look-ahead logic in the loop depends on this order.
                SQL = SQL + " ORDER BY CAIXAENTRADA, NUMERO, SEQUENCIAL, SEQUENCIANF"

                Funcoes.GravaLogOperacao("", "", "Gravando Log da Execução de Busca na View " + SQL, LogDetalheSincNotaManualExterno)

                cmdExterno.CommandText = SQL

                AdapterExterno.SelectCommand = cmdExterno
                ' The rows land in the DataSet table "NF0". Every later step reads from this
                ' in-memory copy.
                AdapterExterno.Fill(TabelaNF0, "NF0")
                Volumetria.PegaRowCount(cmdExterno, 2)

                Funcoes.GravaLogOperacao("", "", "NAGV_NFDESPESASITWORKS Retornados da Pesquisa: " & TabelaNF0.Tables("NF0").Rows.Count, LogDetalheSincNotaManualExterno)

                ' Writes one detail line per row before anything is processed, so the log shows
                ' exactly what the view returned.
                For i As Integer = 0 To TabelaNF0.Tables("NF0").Rows.Count - 1
                    Dim InfoRegistro As String
                    InfoRegistro = " NUMERO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("NUMERO").ToString
                    InfoRegistro = InfoRegistro + " SEQUENCIANF : " + TabelaNF0.Tables("NF0").Rows.Item(i)("SEQUENCIANF").ToString
                    InfoRegistro = InfoRegistro + " CAIXAENTRADA : " + TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString
                    InfoRegistro = InfoRegistro + " CNPJCPFEMITENTE : " + TabelaNF0.Tables("NF0").Rows.Item(i)("CNPJCPFEMITENTE").ToString
                    InfoRegistro = InfoRegistro + " SERIE : " + TabelaNF0.Tables("NF0").Rows.Item(i)("SERIE").ToString
                    InfoRegistro = InfoRegistro + " MODELO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("MODELONF").ToString
                    InfoRegistro = InfoRegistro + " TIPO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("TIPO").ToString
                    InfoRegistro = InfoRegistro + " VLRLIQUIDO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("VLRLIQUIDO").ToString
                    InfoRegistro = InfoRegistro + " DTAPROGRAMADA : " + TabelaNF0.Tables("NF0").Rows.Item(i)("DTAPROGRAMADA").ToString
                    InfoRegistro = InfoRegistro + " DTA_EMISSAO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("DTA_EMISSAO").ToString
                    InfoRegistro = InfoRegistro + " DTA_LANCAMENTO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("DTA_LANCAMENTO").ToString
                    InfoRegistro = InfoRegistro + " DTA_ALTERACAO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("DTA_ALTERACAO").ToString
                    InfoRegistro = InfoRegistro + " DESCRICAO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("DESCRICAO").ToString
                    InfoRegistro = InfoRegistro + " UNIDADE : " + TabelaNF0.Tables("NF0").Rows.Item(i)("UNIDADE").ToString
                    InfoRegistro = InfoRegistro + " QTDE : " + TabelaNF0.Tables("NF0").Rows.Item(i)("QTDE").ToString
                    InfoRegistro = InfoRegistro + " VALUNI : " + TabelaNF0.Tables("NF0").Rows.Item(i)("VALUNI").ToString
                    InfoRegistro = InfoRegistro + " VALTOT : " + TabelaNF0.Tables("NF0").Rows.Item(i)("VALTOT").ToString
                    InfoRegistro = InfoRegistro + " CFOPITEM : " + TabelaNF0.Tables("NF0").Rows.Item(i)("CFOPITEM").ToString
                    InfoRegistro = InfoRegistro + " CODIGOPRODUTO : " + TabelaNF0.Tables("NF0").Rows.Item(i)("CODIGOPRODUTO").ToString

                    Funcoes.GravaLogOperacao("", "", "Gravando Log das Notas Fiscais da View " + InfoRegistro.Trim, LogDetalheSincNotaManualExterno)

                Next

                ' Once the rows are in memory the external connection is closed. Nothing later
                ' reads from it.
                If DBExterno.State = ConnectionState.Open Then
                    DBExterno.Close()
                End If

                Funcoes.GravaLogOperacao("", "", "Fim da Consulta Externa", LogDetalheSincNotaManualExterno)

                Dim After As Date = Now

                ' With zero rows nothing is processed and no e-mail is sent, but OK still becomes
                ' True.
                If TabelaNF0.Tables("NF0").Rows.Count = 0 Then
                    Funcoes.GravaLogOperacao("", "", "Não existem registros para serem sincronizados desde a última sincronização efetuada!", LogDetalheSincNotaManualExterno)
                Else
                    Funcoes.GravaLogOperacao("", "", "Executando comando 'INSERT/UPDATE NF0' nos Databases Destinos referente a " & TabelaNF0.Tables("NF0").Rows.Count & " registros captados.", LogDetalheSincNotaManualExterno)

                    Dim MotivoRejeicao As String = ""
                    Dim MotivoInutilizacao As String = ""
                    Dim ComandoNFP As String
                    Dim Razao As String
                    Dim CxEntrada As String
                    Dim CxEntradaAnterior As String
                    Dim CaixaEntradaUF As String
                    Dim NumeroAnterior As String
                    Dim DtaEntradaIncorporada As String

                    DB2.ConnectionString = ConnectionStringMYGASGER
                    If DB2.State = ConnectionState.Closed Then
                        DB2.Open()
                    End If

                    Dim IpServidorSPED As String
                    Dim NomeDatabaseSPED As String
                    ' "I" is the command passed to SalvarNotaGeral for every note.
                    ComandoNFP = "I"
                    IpServidorSPED = ""
                    NomeDatabaseSPED = ""
                    ' CxEntrada caches the caixa whose SPED connection string is in effect.
                    ' CxEntradaAnterior is the caixa of the last saved note and decides when the
                    ' error text gets a new CNPJ/Razão header.
                    CxEntradaAnterior = ""
                    Razao = ""
                    CaixaEntradaUF = ""
                    CxEntrada = ""
                    NumeroAnterior = ""
                    DtaEntradaIncorporada = ""

                    ' A DataGridView with no form around it serves as the item table that the NF0
                    ' check and save methods take. Its columns match the indexes of vetor.
                    Dim GridItens As DataGridView = New DataGridView
                    CriaColunasDataGridItens(GridItens)

                    Dim GridFatura As DataGridView = New DataGridView
                    ' The invoice grid gets its columns from the shared helper. Later it is turned
                    ' into the NF0.Faturas string.
                    Funcoes.FaturaFormataDataGridFaturas(GridFatura, "")

                    GridItens.Rows.Clear()
                    GridFatura.Rows.Clear()

                    ' Running totals of the current note, kept as strings. Each row adds its
                    ' share, and the totals are cleared when a new note begins.
                    Dim BaseICMS As String = ""
                    Dim BaseICMSSubs As String = ""
                    Dim ValorICMS As String = ""
                    Dim ValorICMSSubs As String = ""
                    Dim ValorTotalManual As String = ""
                    Dim TotalIPI As String = ""
                    Dim ValorRetidoPIS As String = ""
                    Dim ValorRetidoCofins As String = ""
                    Dim TotalServicos As String = ""
                    Dim ValorISS As String = ""
                    Dim TotalPIS As String = ""
                    Dim TotalCOFINS As String = ""
                    Dim ValorTotal As String = ""
                    Dim ValorLiquido As String = ""

                    ' Each note is accumulated across its rows. It is checked and saved only on
                    ' its last row, found by looking ahead at the next row.
                    For i As Integer = 0 To TabelaNF0.Tables("NF0").Rows.Count - 1
                        UltimoSequencialNFNF0Externa = TabelaNF0.Tables("NF0").Rows.Item(i)("SEQUENCIANF").ToString.Trim

                        ' A new note starts with empty grids and totals, also after a note that was
                        ' rejected or not saved.
                        If i > 0 AndAlso (TabelaNF0.Tables("NF0").Rows.Item(i - 1)("NUMERO").ToString.Trim <> TabelaNF0.Tables("NF0").Rows.Item(i)("NUMERO").ToString.Trim Or TabelaNF0.Tables("NF0").Rows.Item(i - 1)("CAIXAENTRADA").ToString.Trim <> TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim) Then
                            GridItens.Rows.Clear()
                            GridFatura.Rows.Clear()
                            BaseICMS = ""
                            BaseICMSSubs = ""
                            ValorICMS = ""
                            ValorICMSSubs = ""
                            ValorTotalManual = ""
                            TotalIPI = ""
                            ValorRetidoPIS = ""
                            ValorRetidoCofins = ""
                            TotalServicos = ""
                            ValorISS = ""
                            TotalPIS = ""
                            TotalCOFINS = ""
                            ValorTotal = ""
                            ValorLiquido = ""
                        End If

                        ' Both take ConnectionStringSPED as it stands here, before the caixa
                        ' lookup below may replace it.
                        Dim Participante As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringSPED, ConnectionStringSPED)
                        Dim Produtos As New TORROREXFuncoes.Produtos(ConnectionStringMYGASGER, ConnectionStringSPED, ConnectionStringSPED)
                        ' 42 slots, indexes 0 to 41, one per item grid column in the order
                        ' CriaColunasDataGridItens creates them.
                        Dim vetor(41) As String
                        Dim CodigoProduto As String

                        ' The caixa is looked up only when it differs from the cached one.
                        ' Consecutive rows of the same caixa reuse IP, database, UF and name. An
                        ' empty caixa keeps the previous connection string.
                        If CxEntrada <> TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim Then
                            If TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Length <> 0 Then
                                If DB2.State = ConnectionState.Open Then
                                    DB2.Close()
                                End If

                                DB2.ConnectionString = ConnectionStringMYGASGER
                                If DB2.State = ConnectionState.Closed Then
                                    DB2.Open()
                                End If

                                ' Only building the command is guarded here. A failure in
                                ' ExecuteReader below reaches the outer handler and ends the whole
                                ' run.
                                Try
                                    ' Only caixas with STATUS 'A' match. When several rows come
                                    ' back, the values of the last one read are kept.
                                    SQL = "SELECT IPSERVIDORSPED, NomeDatabaseSPED, UF, Nome FROM RFDCAIXAENTRADA (nolock) WHERE IDENTIFICACAO = ? AND STATUS = 'A'"
                                    cmd2.CommandText = SQL
                                    cmd2.Parameters.Clear()
                                    cmd2.Parameters.AddWithValue("@IDENTIFICACAO", TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim)
                                Catch ex As Exception
                                    Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro Banco de Dados: " + ex.Message + "  -  SQL: " + SQL, LogDetalheSincNotaManualExterno)
                                    Funcoes.GravaLogOperacao("", "", "Erro na SincNotasManuaisExterno - Verifique no LOG de Detalhe nesta Hora/Minuto: " + ex.Message, ArquivoLogOperacao)
                                    Continue For
                                End Try

                                Dim CaixaEncontrada As Boolean = False
                                Reader2 = cmd2.ExecuteReader()
                                While Reader2.Read
                                    CaixaEncontrada = True
                                    IpServidorSPED = Reader2.Item("IPSERVIDORSPED").ToString.Trim
                                    NomeDatabaseSPED = Reader2.Item("NomeDatabaseSPED").ToString.Trim
                                    UF = Reader2.Item("UF").ToString.Trim
                                    Razao = Reader2.Item("Nome").ToString.Trim
                                End While
                                Reader2.Close()

                                ' When no active caixa is found the row is skipped. CxEntrada
                                ' stays unchanged, so the next row of that caixa tries the lookup
                                ' again.
                                If Not CaixaEncontrada Then
                                    Funcoes.GravaLogOperacao("", TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim, "Caixa de Entrada não encontrada ou inativa: " + TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim, LogDetalheSincNotaManualExterno)
                                    Continue For
                                End If

                                ' Builds an SQL Server OLE DB connection string to the caixa's own
                                ' server and database. The NF0 object below uses it to save there.
                                ConnectionStringSPED = "Provider=SQLOLEDB.1;" +
                                                        "Data Source=" + IpServidorSPED + ";" +
                                                        "Initial Catalog=" + NomeDatabaseSPED + ";" +
                                                        "User ID=taldato;password=" + TORROREXFuncoes.Diversos.taldatoSenha + ";" +
                                                        "LANGUAGE=us_english;" +
                                                        "Use Procedure for Prepare=1;" +
                                                        "Connection Lifetime=0;" +
                                                        "Max Pool Size=100;" +
                                                        "Pooling=True"

                                ' The cache is updated only after a successful lookup.
                                CxEntrada = TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim

                                If DB2.State = ConnectionState.Open Then
                                    DB2.Close()
                                End If

                            End If
                        End If

                        ' A new NF0 is built for every row. The save uses the object built on the
                        ' note's last row, so header fields such as dates, address and CFOP come
                        ' from that row.
                        Dim NF0 As New TorreNo.NF1Entrada(ConnectionStringSPED, TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim, "MELRAVIO")

                        ' Remembers the note number so the look-ahead can compare it with the next
                        ' row.
                        NumeroAnterior = TabelaNF0.Tables("NF0").Rows.Item(i)("NUMERO").ToString.Trim
                        NF0.CaixaEntrada = TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim
                        NF0.CNPJCPFEmitente = TabelaNF0.Tables("NF0").Rows.Item(i)("CNPJCPFEMITENTE").ToString.Trim
                        NF0.Serie = TabelaNF0.Tables("NF0").Rows.Item(i)("SERIE").ToString.Trim
                        NF0.Numero = TabelaNF0.Tables("NF0").Rows.Item(i)("NUMERO").ToString.Trim
                        NF0.DataEmissao = TabelaNF0.Tables("NF0").Rows.Item(i)("DTA_EMISSAO").ToString.Trim
                        NF0.DataEntradaSaida = TabelaNF0.Tables("NF0").Rows.Item(i)("DTA_LANCAMENTO").ToString.Trim
                        NF0.DataEntradaSaidaApuracao = TabelaNF0.Tables("NF0").Rows.Item(i)("DTA_LANCAMENTO").ToString.Trim
                        ' The entry date is also kept apart, for the product lookup and the save.
                        DtaEntradaIncorporada = TabelaNF0.Tables("NF0").Rows.Item(i)("DTA_LANCAMENTO").ToString.Trim
                        NF0.Bairro = TabelaNF0.Tables("NF0").Rows.Item(i)("BAIRRO").ToString.Trim
                        NF0.Complemento = TabelaNF0.Tables("NF0").Rows.Item(i)("COMPLEMENTO").ToString.Trim
                        NF0.Telefone = TabelaNF0.Tables("NF0").Rows.Item(i)("TELEFONE").ToString.Trim
                        NF0.Pais = TabelaNF0.Tables("NF0").Rows.Item(i)("PAIS").ToString.Trim
                        NF0.CEP = TabelaNF0.Tables("NF0").Rows.Item(i)("CEP").ToString.Trim
                        NF0.Nro = TabelaNF0.Tables("NF0").Rows.Item(i)("NROLOGRADOURO").ToString.Trim
                        NF0.Endereco = TabelaNF0.Tables("NF0").Rows.Item(i)("RUA").ToString.Trim
                        NF0.CGCTransp = ""
                        NF0.Cidade = TabelaNF0.Tables("NF0").Rows.Item(i)("CIDADE").ToString.Trim
                        NF0.CidadeTransp = ""
                        ' The participant lookup and the UF check use the emitter's CNPJ/CPF.
                        NF0.CnpjCpf = NF0.CNPJCPFEmitente
                        NF0.CFOP = TabelaNF0.Tables("NF0").Rows.Item(i)("CFOPITEM").ToString.Trim
                        ' The model is taken only when it reads as non-zero. "55" is kept, while
                        ' "" or text that Val reads as 0 leaves the object's own value.
                        If Val(TabelaNF0.Tables("NF0").Rows.Item(i)("MODELONF").ToString.Trim) <> 0 Then
                            NF0.ModeloDocumento = TabelaNF0.Tables("NF0").Rows.Item(i)("MODELONF").ToString.Trim
                        End If
                        NF0.ComandoNFP = "I"
                        ' Only the exact text "ENTRADA" marks an entry. Any other TIPO, empty
                        ' included, is treated as an outgoing note.
                        If TabelaNF0.Tables("NF0").Rows.Item(i)("TIPO").ToString.Trim = "ENTRADA" Then
                            NF0.TipoEntrada = True
                            NF0.TipoSaida = False
                        Else
                            NF0.TipoEntrada = False
                            NF0.TipoSaida = True
                        End If
                        NF0.CondicaoPagto = ""
                        NF0.IndicadorPagto = "1"
                        NF0.EmitenteTransp = TabelaNF0.Tables("NF0").Rows.Item(i)("CIFFOB").ToString.Trim
                        NF0.EnderecoTransp = ""
                        NF0.EspecieVolume = ""
                        ' Fills IE, Suframa, name, city, country and UF from the participant
                        ' registry. Trim is called on Suframa and RazaoSocial, so both must come
                        ' back non-null.
                        Participante.PesquisaDadosParticipante(NF0.CnpjCpf)
                        NF0.IE = Participante.IE
                        NF0.Suframa = Participante.Suframa.Trim
                        NF0.RazaoSocial = Participante.RazaoSocial.Trim
                        NF0.CodigoCidade = Participante.CodigoCidade
                        NF0.CodigoPais = Participante.CodigoPais
                        NF0.IESubst = ""
                        NF0.IETransp = ""
                        NF0.ISS = ""
                        NF0.MarcaVolume = ""
                        NF0.MotivoCancelamento = ""
                        NF0.NaturezaOperacao = "OUTRAS REMESSAS"
                        NF0.NumeroVolume = ""
                        NF0.ObsContribuinte = ""
                        NF0.ObsFisco = ""
                        NF0.CodObsFisco = ""
                        NF0.PesoBruto = ""
                        NF0.PesoLiquido = ""
                        NF0.PlacaTransp = ""
                        NF0.ANTTPlaca = ""
                        NF0.QtdeVolume = ""
                        NF0.Transportador = ""
                        NF0.UF = Participante.UF
                        NF0.UFPlaca = ""
                        NF0.UFTransp = ""
                        ' Amounts with no source in the view are fixed at zero, written with a dot
                        ' as the decimal separator.
                        NF0.Desconto = "0.00"
                        NF0.ValorFrete = "0.00"
                        NF0.ValorSeguro = "0.00"
                        NF0.ValorOutras = "0.00"
                        NF0.BaseIRRF = "0.00"
                        NF0.ValorRetidoIRRF = "0.00"
                        NF0.ValorRetidoPIS = "0.00"
                        NF0.ValorRetidoCOFINS = "0.00"
                        NF0.ValorRetidoCSLL = "0.00"
                        NF0.BaseRetidoPrev = "0.00"
                        NF0.ValorRetidoPrev = "0.00"

                        ' Checks the first CFOP digit against the UF. Rows that fail add nothing
                        ' to the totals or grids. For example, a caixa in "SP" with a participant
                        ' in "RJ" and CFOP "5102" fails, while "6102" passes.
                        If Mid(NF0.CFOP, 1, 1) = "5" And NF0.UF <> UF Then

                            ConsisteSincNotasManuaisExterno = ConsisteSincNotasManuaisExterno + "Erro na nota " + NF0.Numero + ": CFOP " + NF0.CFOP + " Incoerente Com o UF do Emitente: " + NF0.UF
                            Funcoes.GravaLogOperacao("", TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim, "Erro na nota " + NF0.Numero + ": CFOP " + NF0.CFOP + " Incoerente Com o UF do Emitente: " + NF0.UF, LogDetalheSincNotaManualExterno)

                        ElseIf Mid(NF0.CFOP, 1, 1) = "6" And NF0.UF = UF Then

                            ' A first digit of 6 with the participant in the same UF as the caixa
                            ' is flagged the same way.
                            ConsisteSincNotasManuaisExterno = ConsisteSincNotasManuaisExterno + "Erro na nota " + NF0.Numero + ": CFOP " + NF0.CFOP + " Incoerente Com o UF do Emitente: " + NF0.UF
                            Funcoes.GravaLogOperacao("", TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim, "Erro na nota " + NF0.Numero + ": CFOP " + NF0.CFOP + " Incoerente Com o UF do Emitente: " + NF0.UF, LogDetalheSincNotaManualExterno)

                        ElseIf Mid(NF0.CFOP, 1, 1) <> "5" And Mid(NF0.CFOP, 1, 1) <> "6" And Mid(NF0.CFOP, 1, 1) <> "7" Then

                            ' Any first digit other than 5, 6 or 7 is rejected, for example CFOP
                            ' "1102".
                            ConsisteSincNotasManuaisExterno = ConsisteSincNotasManuaisExterno + "Erro na nota " + NF0.Numero + ": CFOP [" + NF0.CFOP + "] Incoerente com a Operação."
                            Funcoes.GravaLogOperacao("", TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim, "Erro na nota " + NF0.Numero + ": CFOP [" + NF0.CFOP + "] Incoerente com a Operação.", LogDetalheSincNotaManualExterno)

                        Else
                            ' Val reads only a dot as the decimal point. Replacing "," with "."
                            ' lets both the view values and the running totals, which go back to
                            ' String in the current culture, parse correctly. For example, "" plus
                            ' "10,50" gives 10.5.
                            BaseICMSSubs = Val((BaseICMSSubs).Trim.Replace(",", ".")) + Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALORBASEICMSSUBS").ToString.Trim.Replace(",", "."))
                            ValorICMSSubs = Val(ValorICMSSubs.Trim.Replace(",", ".")) + Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALORICMSSUBS").ToString.Trim.Replace(",", "."))
                            ValorTotalManual = Val(ValorTotalManual.Trim.Replace(",", ".")) + Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALTOT").ToString.Trim.Replace(",", "."))
                            TotalIPI = Val(TotalIPI.Trim.Replace(",", ".")) + Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALORIPI").ToString.Trim.Replace(",", "."))
                            ValorRetidoPIS = Val(ValorRetidoPIS.Trim.Replace(",", ".")) + Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALORPIS").ToString.Trim.Replace(",", "."))
                            ValorRetidoCofins = Val(ValorRetidoCofins.Trim.Replace(",", ".")) + Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALORCOFINS").ToString.Trim.Replace(",", "."))
                            ' Service totals and PIS/COFINS on services are always zero for these
                            ' notes.
                            TotalServicos = "0"
                            ValorISS = Val(ValorISS.Trim.Replace(",", ".")) + Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALORISS").ToString.Trim.Replace(",", "."))
                            TotalPIS = "0"
                            TotalCOFINS = "0"
                            ValorTotal = Val(ValorTotal.Trim.Replace(",", ".")) + Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALTOT").ToString.Trim.Replace(",", "."))
                            ' The net value always mirrors the running gross total.
                            ValorLiquido = ValorTotal

                            ' Each item row adds one installment line, with note number,
                            ' duplicate, name, due date and net value.
                            GridFatura.Rows.Add(NF0.Numero, TabelaNF0.Tables("NF0").Rows.Item(i)("DUPLICATA").ToString.Trim, NF0.RazaoSocial.ToString.Trim, TabelaNF0.Tables("NF0").Rows.Item(i)("DTAPROGRAMADA").ToString.Trim, TabelaNF0.Tables("NF0").Rows.Item(i)("VLRLIQUIDO").ToString.Trim)

                            ' Product codes are left-padded with zeros to six characters, so "123"
                            ' becomes "000123". Longer codes are not changed.
                            CodigoProduto = TabelaNF0.Tables("NF0").Rows.Item(i)("CODIGOPRODUTO").ToString.Trim.PadLeft(6, "0")

                            ' Loads the NCM for this product and participant. vetor(4) takes it,
                            ' and the product-view lookup below may replace it.
                            Produtos.SelectProdutoNCMUsoItem(CodigoProduto, NF0.CnpjCpf)

                            vetor(1) = CodigoProduto

                            ' Models 06, 28 and 29 also need a consumption class, read from the
                            ' PLU-by-class table of the note's caixa.
                            If NF0.ModeloDocumento = "06" Or NF0.ModeloDocumento = "28" Or NF0.ModeloDocumento = "29" Then
                                NF0.C500_COD_CONS = ""
                                Dim C500_PLUxClasseConsumo As New TORROREXFuncoes.PLUxClasseConsumo(ConnectionStringSPED, NF0.CaixaEntrada)
                                C500_PLUxClasseConsumo.Produto = CodigoProduto
                                C500_PLUxClasseConsumo.SelectRegistro()
                                NF0.C500_COD_CONS = C500_PLUxClasseConsumo.ClasseConsumo
                            End If

                            ' The values from the view fill the item slots first. A successful
                            ' product-view lookup below overwrites some of them.
                            vetor(2) = TabelaNF0.Tables("NF0").Rows.Item(i)("DESCRICAO").ToString.Trim
                            vetor(3) = TabelaNF0.Tables("NF0").Rows.Item(i)("TIPOITEM").ToString.Trim
                            vetor(4) = Produtos.NCM
                            vetor(5) = TabelaNF0.Tables("NF0").Rows.Item(i)("UNIDADE").ToString.Trim
                            vetor(6) = TabelaNF0.Tables("NF0").Rows.Item(i)("QTDE").ToString.Trim
                            vetor(7) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALUNI").ToString.Trim
                            vetor(8) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALTOT").ToString.Trim
                            vetor(9) = TabelaNF0.Tables("NF0").Rows.Item(i)("CFOPITEM").ToString.Trim
                            vetor(10) = "0"
                            vetor(11) = TabelaNF0.Tables("NF0").Rows.Item(i)("TRIBUTCAO").ToString.Trim
                            vetor(12) = TabelaNF0.Tables("NF0").Rows.Item(i)("ICMS").ToString.Trim
                            ' Fixed defaults here use a comma as the decimal separator, unlike the
                            ' dot-based header zeros.
                            vetor(13) = "0,00"
                            ' The item's ICMS base starts as its full total and may be reduced
                            ' below.
                            vetor(14) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALTOT").ToString.Trim
                            vetor(15) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORICMS").ToString.Trim
                            vetor(16) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORBASEICMSSUBS").ToString.Trim
                            vetor(17) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORICMSSUBS").ToString.Trim
                            vetor(18) = TabelaNF0.Tables("NF0").Rows.Item(i)("TRIBUTACAOIPI").ToString.Trim
                            vetor(19) = TabelaNF0.Tables("NF0").Rows.Item(i)("IPI").ToString.Trim
                            vetor(20) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORIPI").ToString.Trim
                            vetor(21) = TabelaNF0.Tables("NF0").Rows.Item(i)("ISS").ToString.Trim
                            vetor(22) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORISS").ToString.Trim
                            vetor(23) = ""
                            vetor(24) = TabelaNF0.Tables("NF0").Rows.Item(i)("CODIGOSERVICOISS").ToString.Trim
                            vetor(25) = "0,00"
                            vetor(26) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORFRETEITEM").ToString.Trim
                            vetor(27) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORSEGUROITEM").ToString.Trim
                            vetor(28) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALOROUTRASITEM").ToString.Trim
                            vetor(29) = TabelaNF0.Tables("NF0").Rows.Item(i)("DESCONTOITEM").ToString.Trim
                            vetor(30) = TabelaNF0.Tables("NF0").Rows.Item(i)("TRIBUTACAOPIS").ToString.Trim
                            vetor(31) = TabelaNF0.Tables("NF0").Rows.Item(i)("PIS").ToString.Trim
                            vetor(32) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORPIS").ToString.Trim
                            vetor(33) = TabelaNF0.Tables("NF0").Rows.Item(i)("TRIBUTACAOCOFINS").ToString.Trim
                            vetor(34) = TabelaNF0.Tables("NF0").Rows.Item(i)("COFINS").ToString.Trim
                            vetor(35) = TabelaNF0.Tables("NF0").Rows.Item(i)("VALORCOFINS").ToString.Trim
                            vetor(36) = ""
                            vetor(37) = ""
                            vetor(38) = ""
                            vetor(39) = ""
                            vetor(40) = ""
                            vetor(41) = ""

                            Dim UsoNFEntrada As String
                            ' The returned usage code goes to both the product-view lookup and the
                            ' item consistency check.
                            UsoNFEntrada = NF0.SelectCaixaEntradaUF(CaixaEntradaUF)

                            ' When the product is found in the view, its registry data replaces
                            ' description, item type, NCM, tax rates and CSTs. ICMS, PIS and
                            ' COFINS are then recomputed from the item total.
                            If NF0.BuscaDadosProdutosVIEW(vetor(1), "", "S", UsoNFEntrada, CaixaEntradaUF, DtaEntradaIncorporada) = True Then

                                vetor(2) = NF0.Descricao.Trim
                                vetor(0) = NF0.TipoItem

                                vetor(4) = NF0.NCM
                                ' The view's CST is kept when the registry has none.
                                If NF0.Tributacao.Trim.Length <> 0 Then
                                    vetor(11) = NF0.Tributacao
                                End If

                                ' Item1 becomes the ICMS base, reduced and possibly zeroed. Item2
                                ' keeps the full total for PIS and COFINS.
                                Dim vValorTotalItem1 As String = vetor(14)
                                Dim vValorTotalItem2 As String = vetor(14)

                                Dim percreducopeintApresentar As String = NF0.ICMSReducOpeInt ' Percentual de Redução Operação Interna do Item
                                ' An empty reduction becomes 0 so CDbl below does not fail on an
                                ' empty string.
                                If percreducopeintApresentar.Length = 0 Then percreducopeintApresentar = 0
                                vetor(12) = NF0.ICMS
                                ' Applies the internal-operation reduction. For example, a total
                                ' of 100 with a 20 percent reduction gives a base of 80.00.
                                vValorTotalItem1 = Format(CDbl(vValorTotalItem1) - (CDbl(vValorTotalItem1) * CDbl(percreducopeintApresentar) / 100), "#0.00")

                                ' CSTs 40, 41, 50, 51, 60 and 90 carry no ICMS, so both base and
                                ' rate are set to zero.
                                If NF0.Tributacao = "40" Then
                                    vValorTotalItem1 = "0"
                                    vetor(12) = "0"
                                ElseIf NF0.Tributacao = "41" Then
                                    vValorTotalItem1 = "0"
                                    vetor(12) = "0"
                                ElseIf NF0.Tributacao = "50" Then
                                    vValorTotalItem1 = "0"
                                    vetor(12) = "0"
                                ElseIf NF0.Tributacao = "51" Then
                                    vValorTotalItem1 = "0"
                                    vetor(12) = "0"
                                ElseIf NF0.Tributacao = "60" Then
                                    vValorTotalItem1 = "0"
                                    vetor(12) = "0"
                                ElseIf NF0.Tributacao = "90" Then
                                    vValorTotalItem1 = "0"
                                    vetor(12) = "0"
                                End If

                                vetor(14) = vValorTotalItem1

                                If NF0.ICMS.Length = 0 Then
                                    vetor(15) = CDbl(vValorTotalItem1) * 0.01
                                Else
                                    ' The ICMS value is the base times the rate as a percentage.
                                    ' For example, a base of 80 at 18 gives 14.4.
                                    vetor(15) = CDbl(vValorTotalItem1) * (CDbl(NF0.ICMS) / 100)
                                End If

                                ' The IPI CST is always "53" for items found in the product view.
                                vetor(18) = "53"

                                vetor(31) = NF0.PIS
                                vetor(34) = NF0.COFINS
                                vetor(30) = NF0.CSTPis
                                vetor(33) = NF0.CSTCofins

                                ' The ICMS totals grow only for items found in the product view.
                                ' Items not found add nothing to the base or to the ICMS value.
                                BaseICMS = Val(BaseICMS.Trim.Replace(",", ".")) + Val(vValorTotalItem1.Trim.Replace(",", "."))
                                ValorICMS = Val(ValorICMS.Trim.Replace(",", ".")) + Val(vetor(15).Trim.Replace(",", "."))

                                ' PIS and COFINS are computed on the unreduced total. For example,
                                ' 100 at 1.65 gives 1.65.
                                If NF0.PIS.Trim.Length = 0 Then
                                    vetor(32) = "0"
                                Else
                                    vetor(32) = CDbl(vValorTotalItem2) * (CDbl(NF0.PIS) / 100)
                                End If
                                If NF0.COFINS.Trim.Length = 0 Then
                                    vetor(35) = "0"
                                Else
                                    vetor(35) = CDbl(vValorTotalItem2) * (CDbl(NF0.COFINS) / 100)
                                End If

                                ' Swaps the view's PIS, added earlier for this row, for the
                                ' recomputed one. With a running 2.00 that came from a view value
                                ' of 2.00 and a new 1.65, the result is 2.00 - 2.00 + 1.65 = 1.65.
                                ' COFINS works the same way.
                                ValorRetidoPIS = Val(ValorRetidoPIS.Trim.Replace(",", ".")) - Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALORPIS").ToString.Trim.Replace(",", ".")) + Val(vetor(32).Trim.Replace(",", "."))
                                ValorRetidoCofins = Val(ValorRetidoCofins.Trim.Replace(",", ".")) - Val(TabelaNF0.Tables("NF0").Rows.Item(i)("VALORCOFINS").ToString.Trim.Replace(",", ".")) + Val(vetor(35).Trim.Replace(",", "."))

                            End If

                            ' Places each vetor entry in the grid column of the same index.
                            GridItens.Rows.Add(vetor)

                            ' If the next row has the same number and caixa, the note is not
                            ' finished yet. The loop goes on accumulating and does not save.
                            ' Column lookup on a DataRow ignores case, so "Numero" finds NUMERO.
                            If TabelaNF0.Tables("NF0").Rows.Count - 1 >= i + 1 Then
                                If NumeroAnterior = TabelaNF0.Tables("NF0").Rows.Item(i + 1)("Numero").ToString.Trim And CxEntrada = TabelaNF0.Tables("NF0").Rows.Item(i + 1)("CAIXAENTRADA").ToString.Trim Then
                                    Continue For
                                End If
                            End If

                            ' Reached only on a note's last row. The totals gathered over all its
                            ' rows are moved onto the NF0 built for this row.
                            Try
                                NF0.BaseICMS = BaseICMS
                                NF0.BaseICMSSubs = BaseICMSSubs
                                NF0.ValorICMS = ValorICMS
                                NF0.ValorICMSSubs = ValorICMSSubs
                                NF0.TotalProduto = ValorTotalManual
                                NF0.TotalIPI = TotalIPI
                                ' The product PIS/COFINS totals take the adjusted running sums, so
                                ' they include the recomputed values of items found in the product
                                ' view.
                                NF0.TotalPIS = ValorRetidoPIS
                                NF0.TotalCOFINS = ValorRetidoCofins
                                NF0.TotalServicos = TotalServicos
                                NF0.ValorISS = ValorISS
                                NF0.TotalPISServicos = TotalPIS
                                NF0.TotalCOFINSServicos = TotalCOFINS
                                NF0.ValorTotal = ValorTotal
                                NF0.ValorTotalManual = ValorLiquido
                                ' Turns the accumulated installment lines into the invoice string
                                ' that NF0 expects.
                                NF0.Faturas = Funcoes.FaturaAjustaParaStringPodendoTrocaNumeroFaturaNFE(GridFatura, "", "")

                                ' The header check takes a UF combo, so a form-less one is filled
                                ' with the UF list just for the call.
                                Dim CmbUF As New ComboBox
                                Funcoes.CriaComboUF(CmbUF, False)

                                Dim Mensagem As String = ""
                                ' Each check returns its messages joined with "|" and ending in
                                ' one. An empty result means the note passed.
                                Mensagem += NF0.ConsistenciasHeaderGeral(CmbUF)
                                Mensagem += NF0.ConsistenciasItensGeral(GridItens, UsoNFEntrada, "1")

                                If Mensagem.Trim.Length <> 0 Then
                                    ' Drops the trailing separator before splitting, so "A|B|"
                                    ' becomes "A|B", which is then logged as two lines.
                                    Mensagem = Mensagem.Substring(0, Mensagem.Length - 1)
                                    Dim Erros As String = ""

                                    Dim vetorerros As String() = Mensagem.Split("|")

                                    For i1 As Integer = 0 To UBound(vetorerros)
                                        Erros = Erros + vetorerros(i1) + vbNewLine
                                    Next

                                    ' The CNPJ/Razão header is added only when the caixa differs
                                    ' from the last saved note's caixa. Several failing notes of
                                    ' one caixa in a row each repeat the header until a save
                                    ' succeeds.
                                    If CxEntradaAnterior <> TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim Then
                                        ConsisteSincNotasManuaisExterno = ConsisteSincNotasManuaisExterno + "CNPJ: " + TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim + vbNewLine +
                                                                                                            " Razão Social: " + Razao + vbNewLine
                                    End If

                                    ConsisteSincNotasManuaisExterno = ConsisteSincNotasManuaisExterno + "Inconsistência na nota " + NF0.Numero + ": " + Mensagem

                                    Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Inconsistências na nota " + NumeroAnterior + " - CX " + NF0.CaixaEntrada + " : " + Erros, LogDetalheSincNotaManualExterno)

                                    ' A rejected note is not saved and gets no ticket. The loop
                                    ' start clears its grids and totals when the next note begins.
                                    Continue For
                                End If

                                ' Saves the note with its item grid into the caixa's SPED
                                ' database. The reconstruction call runs right after it, on the
                                ' same object.
                                NF0.SalvarNotaGeral(ComandoNFP, GridItens, False, "1", strMailTo, DtaEntradaIncorporada)
                                NF0.ReconstituiNF_SpedSincNF0Externo()

                                ' Clears the grids so the next note starts empty even when the
                                ' number-change check at the loop start does not fire.
                                GridItens.Rows.Clear()
                                GridFatura.Rows.Clear()

                                ' Updated only after a successful save, which is what the header
                                ' check for the error text relies on.
                                CxEntradaAnterior = TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim

                                Funcoes.GravaLogOperacao("", TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim, "Nota Manual Salva com Sucesso! ", LogDetalheSincNotaManualExterno)
                                ' The ticket is requested after the note is already saved. A
                                ' ticket failure is therefore reported as an error for a note that
                                ' is stored.
                                GerarTicketTSPED(NomeDatabaseSPED, NF0.CaixaEntrada, "A", NF0.ModeloDocumento, NF0.DataEntradaSaida, NF0.CNPJCPFEmitente, NF0.Serie, NF0.Numero)
                                Funcoes.GravaLogOperacao("", TabelaNF0.Tables("NF0").Rows.Item(i)("CAIXAENTRADA").ToString.Trim, "Ticket aberto para Nota Manual! ", LogDetalheSincNotaManualExterno)

                            Catch ex As Exception
                                ' Any failure while setting totals, checking, saving or opening
                                ' the ticket is added to the error text and logged. The loop then
                                ' goes on with the next row.
                                ConsisteSincNotasManuaisExterno = ConsisteSincNotasManuaisExterno + ex.Message
                                Funcoes.GravaLogOperacao("", NF0.CaixaEntrada, "Erro : " + ex.Message, LogDetalheSincNotaManualExterno)
                                Funcoes.GravaLogOperacao("", "", "Erro na SincNotasManuaisExterno - Verifique no LOG de Detalhe nesta Hora/Minuto: " + ex.Message, ArquivoLogOperacao)
                            End Try

                            GridItens.DataSource = Nothing
                            ' Cleared after the note is handled. The next row sets it again before
                            ' the look-ahead uses it.
                            NumeroAnterior = ""
                        End If
                    Next

                    '*********************************************************************
                    '*                                                                   *
                    '*                      ENVIO DE E-MAIL DE AVISO                     *
                    '*                                                                   *
                    '*********************************************************************

                    If strMailTo.Length <> 0 And ConsisteSincNotasManuaisExterno.Length <> 0 Then

                        ' The e-mail is built only when there are recipients and at least one
                        ' error was gathered.
                        Dim SincArquivo As String = ""

                        ' The attachment file in the application folder is deleted and then
                        ' rewritten, so it holds only this run's errors. It is read back to decide
                        ' what the body says.
                        If System.IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory + "LogErrosImportacaoConsinco.txt") Then
                            System.IO.File.Delete(System.AppDomain.CurrentDomain.BaseDirectory + "LogErrosImportacaoConsinco.txt")
                        End If
                        System.IO.File.WriteAllText(System.AppDomain.CurrentDomain.BaseDirectory + "LogErrosImportacaoConsinco.txt", ConsisteSincNotasManuaisExterno)
                        SincArquivo = System.IO.File.ReadAllText(System.AppDomain.CurrentDomain.BaseDirectory + "LogErrosImportacaoConsinco.txt")

                        Dim Corpo As String = ""
                        Dim Assunto As String = ""

                        'DEFINE O ASSUNTO DO EMAIL QUE ESTÁ INCLUINDO A DATA

                        Assunto = "Execução robô VIEW Produtos (" & Date.Now.Date & ")."
                        ' The subject and body carry the current date. The body text is written
                        ' for the recipient in their own language.
                        Corpo = Corpo & vbNewLine & "Prezado Cliente,"
                        Corpo = Corpo & vbNewLine
                        Corpo = Corpo & vbNewLine
                        Corpo = Corpo & vbNewLine & "O robô SpedSinc foi executado na data de hoje (" & Date.Now.Date & ")."

                        ' With errors in the file, the body adds the CNPJ and name of the
                        ' commanding caixa, looked up among the active caixas in the control
                        ' database.
                        If SincArquivo.Length <> 0 Then

                            Corpo = Corpo & vbNewLine & "Foram encontrados erros durante a integração de produtos na VIEW."
                            Corpo = Corpo & vbNewLine & "Eles estão descritos em anexo, com seus respectivos números de nota."

                            Try
                                If DB2.State = ConnectionState.Closed Then
                                    DB2.Open()
                                End If
                                ' A failed lookup is only logged. The e-mail is still sent without
                                ' the caixa lines.
                                SQL = "SELECT Identificacao, Nome FROM RFDCAIXAENTRADA (nolock) WHERE IDENTIFICACAO = ? AND STATUS = 'A'"
                                cmd2.CommandText = SQL
                                cmd2.Parameters.Clear()
                                cmd2.Parameters.AddWithValue("@IDENTIFICACAO", CaixaEntradaBaseRelacionaProduto)
                                Reader2 = cmd2.ExecuteReader()
                                While Reader2.Read
                                    Corpo = Corpo & vbNewLine & "CNPJ : " + Reader2.Item("Identificacao").ToString.Trim
                                    Corpo = Corpo & vbNewLine & "Nome : " + Reader2.Item("Nome").ToString.Trim
                                End While
                                Reader2.Close()
                            Catch ex As Exception
                                Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro Banco de Dados: " + ex.Message + "  -  SQL: " + SQL, LogDetalheSincNotaManualExterno)
                                Funcoes.GravaLogOperacao("", "", "Erro na SincNotasManuaisExterno - Verifique no LOG de Detalhe nesta Hora/Minuto: " + ex.Message, ArquivoLogOperacao)
                            Finally
                                If DB2.State = ConnectionState.Open Then
                                    DB2.Close()
                                End If
                            End Try
                        Else
                            Corpo = Corpo & vbNewLine & "Não houveram erros e os produtos foram integrados corretamente."
                        End If

                        Corpo = Corpo & vbNewLine
                        Corpo = Corpo & vbNewLine
                        Corpo = Corpo & vbNewLine & "Mensagem enviada automaticamente pelo sistema. Não responder diretamente a este e-mail."

                        Try
                            ' The error file goes as an attachment. Nothing is sent when the file
                            ' came back empty.
                            If SincArquivo.Length <> 0 Then
                                Funcoes.EnviaEmail("", 0, "", "", True, System.AppDomain.CurrentDomain.BaseDirectory + "LogErrosImportacaoConsinco.txt", "monitor@notificacoes.example", strMailTo, "", "", Assunto, Corpo, "", "", False)
                            End If
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro ao enviar e-mail: " + ex.Message, LogDetalheSincNotaManualExterno)
                            Funcoes.GravaLogOperacao("", "", "Erro na SincNotasManuaisExterno - Verifique no LOG de Detalhe nesta Hora/Minuto: " + ex.Message, ArquivoLogOperacao)
                            ' A send failure ends the method with False right away. The final
                            ' closing in Finally still runs.
                            Return OK
                        End Try
                    End If

                    ' The closing log line is written only on the path where notes were processed.
                    Funcoes.GravaLogOperacao("", "", "========= Fim do Processamento do Registro r1400 ============", LogDetalheSincNotaManualExterno)
                End If

                ' Reached only when nothing escaped to the handler below. A run that finds no rows
                ' also returns True.
                OK = True

            Catch ex As Exception
                ' Any failure not handled inside the loop ends the run here. OK stays False, and
                ' the statement held in SQL is logged with the error.
                Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro Banco de Dados: " + ex.Message + "  -  SQL: " + SQL, LogDetalheSincNotaManualExterno)
                Funcoes.GravaLogOperacao("", "", "Erro na SincNotasManuaisExterno - Verifique no LOG de Detalhe nesta Hora/Minuto: " + ex.Message, ArquivoLogOperacao)
            End Try

        Finally
            ' Closes every connection still open, whichever path the method took.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If DBExterno.State = ConnectionState.Open Then
                DBExterno.Close()
            End If
            If DB2.State = ConnectionState.Open Then
                DB2.Close()
            End If
        End Try

        Return OK
    End Function

    ''' <summary>
    ''' Opens a SPED ticket for a saved note through a stored procedure in the control database.
    ''' Nothing happens unless the ticket status check reports "A". Errors are rethrown, so the
    ''' caller's save handler records them. The caller passes the caixa's SPED database name as the
    ''' centralizer.
    ''' </summary>
    Private Sub GerarTicketTSPED(ByVal MySettingsIDCentralizador As String,
                                 ByVal CaixaEntrada As String,
                                 ByVal FuncaoTicket As String,
                                 ByVal ModeloDocumento As String,
                                 ByVal Data_Entrada As String,
                                 ByVal CNPJCPFEmitente As String,
                                 ByVal Serie As String,
                                 ByVal Numero As String)

        Dim TSPEDFuncoes As New TORROREXFuncoes.TSPED
        Dim TSPEDStatusGeral As String = ""
        Dim TSPEDSituacao As String = ""
        Dim TSPEDGrupo As String = ""

        With TSPEDFuncoes
            ' Fills the general status, situation and group for this centralizer and caixa. Only
            ' the general status is used below.
            .StatusTicketTSPEDAberturaTicket(ConnectionStringMYGASGER, MySettingsIDCentralizador, CaixaEntrada, TSPEDStatusGeral, TSPEDSituacao, TSPEDGrupo)
        End With

        If TSPEDStatusGeral <> "A" Then
            Exit Sub
        End If

        ' DB2 is shared with the loop, so it is closed and rebound to the control database before
        ' use.
        If DB2.State = ConnectionState.Open Then
            DB2.Close()
        End If
        DB2.ConnectionString = ConnectionStringMYGASGER
        cmd2.Connection = DB2

        Try
            If DB2.State = ConnectionState.Closed Then
                DB2.Open()
            End If

            ' The statement is built as literal text with each value passed through Funcoes.aspas.
            ' The parameter list is cleared so no leftover parameter from the caixa lookup reaches
            ' it.
            SQL = "EXEC PrRFDTurboSpedTicket "
            SQL = SQL + " @Funcao = '" & FuncaoTicket & "',"                                                       ' CHAR(1),          -- New ou Alter
            SQL += " @IND_OPER = " & Funcoes.aspas("0") & ","                                                      ' CHAR(1),          -- 0-Entradas, 1-Saida/Fatura
            SQL += " @TipoArquivo = " & Funcoes.aspas("NF1") & ","                                                 ' CHAR(3),          
            SQL += " @COD_MOD = " & Funcoes.aspas(ModeloDocumento) & ","                                           ' NUMBER(2)
            SQL += " @Centralizador = " & Funcoes.aspas(MySettingsIDCentralizador) & ","                           ' CHAR(20),
            SQL += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","                                         ' CHAR(14),
            ' The entry date is parsed with CDate in the current culture and sent as yyyy/MM/dd.
            ' Text CDate cannot parse throws, and the error is rethrown below.
            SQL += " @DataMovimento = " & Funcoes.aspas(Format(CDate(Data_Entrada), "yyyy/MM/dd")) & ","           ' smalldatetime,
            SQL += " @NroFabricacao = NULL,"                                                                       ' VARCHAR(50),
            SQL += " @SeqRecepcao = NULL,"                                                                         ' UniqueIdentifier,
            SQL += " @CNPJCPFEmitente = " & Funcoes.aspas(CNPJCPFEmitente) & ","                                   ' VARCHAR(18),
            SQL += " @Serie = " & Funcoes.aspas(Serie) & ","                                                       ' VARCHAR(3)
            SQL += " @Numero = " & Funcoes.aspas(Numero) & ","                                                     ' VARCHAR(9)
            SQL += " @ChaveAcessoDOC = " & Funcoes.aspas("")                                                       ' VARCHAR(44)

            cmd2.Parameters.Clear()
            cmd2.CommandText = SQL
            cmd2.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd2, 1)
        Catch ex As Exception
            ' Rethrows only the message, which the caller's handler adds to the error text.
            Throw New Exception(ex.Message)
        Finally
            If DB2.State = ConnectionState.Open Then
                DB2.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the item grid's columns from scratch. The caller fills each row from a 42-slot
    ''' array, so positions must stay in this order. For example, index 14 is ValorBaseICMS and 15
    ''' is ValorICMS.
    ''' </summary>
    Private Sub CriaColunasDataGridItens(ByRef DataGridItens As DataGridView)

        DataGridItens.DataSource = Nothing

        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()

        ' Each column's DataPropertyName equals its name, so the grid can also be bound to a table
        ' with matching column names.
        DataGridItens.Columns.Add("TipoItem", "TipoItem")
        DataGridItens.Columns("TipoItem").DataPropertyName = "TipoItem"
        DataGridItens.Columns.Add("CodigoProduto", "Codigo")
        DataGridItens.Columns("CodigoProduto").DataPropertyName = "CodigoProduto"
        DataGridItens.Columns.Add("Descricao", "(*) Descrição do Item")
        DataGridItens.Columns("Descricao").DataPropertyName = "Descricao"
        DataGridItens.Columns.Add("UsoNFEntrada", "(*) Uso 1/2/3/4/5/6/7)")
        DataGridItens.Columns("UsoNFEntrada").DataPropertyName = "UsoNFEntrada"
        DataGridItens.Columns.Add("NCM", "NCM")
        DataGridItens.Columns("NCM").DataPropertyName = "NCM"
        DataGridItens.Columns.Add("Unidade", "(*) Unidade")
        DataGridItens.Columns("Unidade").DataPropertyName = "Unidade"
        DataGridItens.Columns.Add("Qtde", "(*) Qtde")
        DataGridItens.Columns("Qtde").DataPropertyName = "Qtde"
        DataGridItens.Columns.Add("ValUni", "(*) Valor Unit.")
        DataGridItens.Columns("ValUni").DataPropertyName = "ValUni"
        DataGridItens.Columns.Add("ValTot", "Valor Total")
        DataGridItens.Columns("ValTot").DataPropertyName = "ValTot"
        DataGridItens.Columns.Add("CFOPItem", "CFOP")
        DataGridItens.Columns("CFOPItem").DataPropertyName = "CFOPItem"
        DataGridItens.Columns.Add("OrigemMercadoria", "OrigemMercadoria")
        DataGridItens.Columns("OrigemMercadoria").DataPropertyName = "OrigemMercadoria"
        DataGridItens.Columns.Add("Tributacao", "Tributacao")
        DataGridItens.Columns("Tributacao").DataPropertyName = "Tributacao"
        DataGridItens.Columns.Add("ICMS", "(*) % ICMS")
        DataGridItens.Columns("ICMS").DataPropertyName = "ICMS"
        DataGridItens.Columns.Add("ICMSSubs", "% ICMS Subst")
        DataGridItens.Columns("ICMSSubs").DataPropertyName = "ICMSSubs"
        DataGridItens.Columns.Add("ValorBaseICMS", "Valor Base ICMS")
        DataGridItens.Columns("ValorBaseICMS").DataPropertyName = "ValorBaseICMS"
        DataGridItens.Columns.Add("ValorICMS", "Valor ICMS")
        DataGridItens.Columns("ValorICMS").DataPropertyName = "ValorICMS"
        DataGridItens.Columns.Add("ValorBaseICMSSubs", "Valor Base ICMS Subst")
        DataGridItens.Columns("ValorBaseICMSSubs").DataPropertyName = "ValorBaseICMSSubs"
        DataGridItens.Columns.Add("ValorICMSSubs", "Valor ICMS Subst")
        DataGridItens.Columns("ValorICMSSubs").DataPropertyName = "ValorICMSSubs"
        DataGridItens.Columns.Add("TributacaoIPI", "TributacaoIPI")
        DataGridItens.Columns("TributacaoIPI").DataPropertyName = "TributacaoIPI"
        DataGridItens.Columns.Add("IPI", "% IPI")
        DataGridItens.Columns("IPI").DataPropertyName = "IPI"
        DataGridItens.Columns.Add("ValorIPI", "Valor do IPI")
        DataGridItens.Columns("ValorIPI").DataPropertyName = "ValorIPI"
        DataGridItens.Columns.Add("ISS", "% ISS")
        DataGridItens.Columns("ISS").DataPropertyName = "ISS"
        DataGridItens.Columns.Add("ValorISS", "Valor ISS")
        DataGridItens.Columns("ValorISS").DataPropertyName = "ValorISS"
        DataGridItens.Columns.Add("SitTribISSQN", "Sit. Trib. ISS (N/R/S/I)")
        DataGridItens.Columns("SitTribISSQN").DataPropertyName = "SitTribISSQN"
        DataGridItens.Columns.Add("CodigoServicoISS", "Codigo Serviço")
        DataGridItens.Columns("CodigoServicoISS").DataPropertyName = "CodigoServicoISS"
        DataGridItens.Columns.Add("RateioOutras", "Rateio (Fr+Sg+OD-Ds)")
        DataGridItens.Columns("RateioOutras").DataPropertyName = "RateioOutras"
        DataGridItens.Columns.Add("ValorFreteItem", "Valor Rateio Frete")
        DataGridItens.Columns("ValorFreteItem").DataPropertyName = "ValorFreteItem"
        DataGridItens.Columns.Add("ValorSeguroItem", "Valor Rateio Seguro")
        DataGridItens.Columns("ValorSeguroItem").DataPropertyName = "ValorSeguroItem"
        DataGridItens.Columns.Add("ValorOutrasItem", "Valor Rateio Outras")
        DataGridItens.Columns("ValorOutrasItem").DataPropertyName = "ValorOutrasItem"
        DataGridItens.Columns.Add("DescontoItem", "Desconto Item Rateado")
        DataGridItens.Columns("DescontoItem").DataPropertyName = "DescontoItem"
        DataGridItens.Columns.Add("TributacaoPIS", "TributacaoPIS")
        DataGridItens.Columns("TributacaoPIS").DataPropertyName = "TributacaoPIS"
        DataGridItens.Columns.Add("PIS", "% PIS")
        DataGridItens.Columns("PIS").DataPropertyName = "PIS"
        DataGridItens.Columns.Add("ValorPIS", "Valor do PIS")
        DataGridItens.Columns("ValorPIS").DataPropertyName = "ValorPIS"
        DataGridItens.Columns.Add("TributacaoCOFINS", "TributacaoCOFINS")
        DataGridItens.Columns("TributacaoCOFINS").DataPropertyName = "TributacaoCOFINS"
        DataGridItens.Columns.Add("COFINS", "% COFINS")
        DataGridItens.Columns("COFINS").DataPropertyName = "COFINS"
        DataGridItens.Columns.Add("ValorCOFINS", "Valor do COFINS")
        DataGridItens.Columns("ValorCOFINS").DataPropertyName = "ValorCOFINS"
        DataGridItens.Columns.Add("Tanques", "Tanques")
        DataGridItens.Columns("Tanques").DataPropertyName = "Tanques"
        DataGridItens.Columns.Add("veicProd_tpOp", "Tp. Oper.")
        DataGridItens.Columns("veicProd_tpOp").DataPropertyName = "veicProd_tpOp"
        DataGridItens.Columns.Add("veicProd_UF", "UF (C175)")
        DataGridItens.Columns("veicProd_UF").DataPropertyName = "veicProd_UF"
        DataGridItens.Columns.Add("veicProd_CNPJ", "CNPJ (C175)")
        DataGridItens.Columns("veicProd_CNPJ").DataPropertyName = "veicProd_CNPJ"
        DataGridItens.Columns.Add("veicProd_chassi", "Chassis")
        DataGridItens.Columns("veicProd_chassi").DataPropertyName = "veicProd_chassi"

        ' The last column, index 41, matches the last slot of vetor.
        DataGridItens.Columns.Add("LiminarEnergia", "LiminarEnergia")
        DataGridItens.Columns("LiminarEnergia").DataPropertyName = "LiminarEnergia"

    End Sub


End Class
