Imports System.Data.OleDb
Imports TORROREXFuncoes

Public Class ArquivoNF1

    ''' <summary>
    ''' Helper instance from TORROREXFuncoes. Most string literals in the queries here are built
    ''' through its aspas or SQLDate methods, text read from the database passes through its
    ''' ParseCharXML, and grid contents come from its Formata/Fatura/CriaCombo methods. A change in
    ''' those helpers therefore changes the queries and values produced by every method in this
    ''' class.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes()
    ''' <summary>
    ''' Created with no connection string, so the caller must set DB.ConnectionString before calling
    ''' any method that opens it. Each database method opens it only when its State is Closed and
    ''' closes it in Finally, so the connection does not stay open between calls.
    ''' </summary>
    Public DB As New OleDbConnection
    ''' <summary>
    ''' One command object shared by every query; the constructor binds it to DB. Each method sets
    ''' CommandText and closes the previous reader on RS before the next ExecuteReader, because the
    ''' same connection is used for every step.
    ''' </summary>
    Dim cmd As New OleDbCommand
    ''' <summary>
    ''' Shared reader. Each ExecuteReader replaces it, so a reader left open by one step would be in
    ''' the way of the next query on the same connection.
    ''' </summary>
    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Scratch buffer for query text. Each query starts with a plain assignment (SQL = ...) that
    ''' discards the previous text before the += appends add the rest.
    ''' </summary>
    Dim SQL As String = ""

    Public CaixaEntrada As String
    'Dados da Nota Fiscal XML
    Public Numero As String
    ''' <summary>
    ''' Serie and Numero are the key PopulaDadosGeralNF uses to find one header row and its items.
    ''' Numero is passed through Val in most queries, so leading zeros and trailing non-digits drop
    ''' out: "00123" and "123x" both become 123.
    ''' </summary>
    Public Serie As String
    Public ChaveAcessoNFE As String
    ''' <summary>
    ''' When non-empty, PopulaDadosGeralNF filters the header by it and by ChaveAcessoNFE, and in
    ''' not-NFP mode with the SQL setting "S" it also switches on the detailed mode
    ''' (ModeloDocumentoNFe). The RFDNFE lookup in that mode can overwrite this field before the
    ''' item query filters on it.
    ''' </summary>
    Public CNPJCPFEmitente As String = ""
    Public RazaoSocialEmitente As String = ""
    Public EnderecoEmitente As String = ""
    Public NroEmitente As String = ""
    Public ComplementoEmitente As String = ""
    Public BairroEmitente As String = ""
    Public CodigoCidadeEmitente As String = ""
    Public CidadeEmitente As String = ""
    Public UFEmitente As String = ""
    Public CEPEmitente As String = ""
    Public IEEmitente As String = ""
    ''' <summary>
    ''' After PopulaDadosGeralNF this holds a display label instead of the stored code: empty or
    ''' "N", "I" and "V" become readable labels, and any other code stays as read.
    ''' </summary>
    Public StatusConsultaNFe As String = ""
    Public UsuarioConsultaNFe As String = ""
    Public IdentificacaoUsuarioConsultaNFe As String = ""
    Public UsuarioImpSPED As String = ""
    Public IdentificacaoUsuarioImpSPED As String = ""
    ''' <summary>
    ''' Filled as dd/MM/yyyy HH:mm:ss when the RFDNFE column has a value, otherwise reset to an
    ''' empty string.
    ''' </summary>
    Public DataHoraConsultaNFe As String = ""
    Public Telefone As String = ""
    ''' <summary>
    ''' Faturas and ECFCupons each hold a single string that Funcoes turns into grid rows. Faturas
    ''' is rebuilt from the stored XML only when the header value is empty and the note is in
    ''' detailed mode.
    ''' </summary>
    Public Faturas As String = ""
    Public DuplicataValidada As String = ""
    Public ECFCupons As String = ""
    Public NFEReferenciadas As String = ""
    Public FoiDevolConsumidor As String = ""
    Public Bairro As String = ""
    ''' <summary>
    ''' Amount fields are strings produced by Format with patterns such as ###########0.00, so their
    ''' decimal separator follows the current culture. Each read-back in this class replaces ','
    ''' with '.' before Val, because Val only accepts '.': Val("12,50") gives 12 while Val("12.50")
    ''' gives 12.5.
    ''' </summary>
    Public BaseICMS As String = ""
    Public BaseICMSSubs As String = ""
    Public CEP As String = ""
    Public CFOP As String = ""
    Public CGCTransp As String = ""
    Public Cidade As String = ""
    Public CidadeTransp As String = ""
    Public CnpjCpf As String = ""
    Public ComandoNFP As String = ""
    Public CondicaoPagto As String = ""
    ''' <summary>
    ''' DataEmissao is stored as dd/MM/yyyy; DataEntradaSaida uses the same format or the
    ''' placeholder __/__/____ when there is no date.
    ''' </summary>
    Public DataEmissao As String = ""
    Public DataEntradaSaida As String = ""
    Public Desconto As String = ""
    Public EmitenteTransp As String = ""
    Public DestinatarioTransp As String = ""
    Public TerceirosTransp As String = ""
    Public SemFreteTransp As String = ""
    ''' <summary>
    ''' Running sums of the items' vBCFCP, vBCFCPST, vFCP and vFCPST. PopulaDadosGeralNF adds each
    ''' item's value to the field's current content, where an empty string counts as 0, and formats
    ''' the totals after the item loop. The sums therefore start from whatever a previous call on
    ''' the same instance left.
    ''' </summary>
    Public BaseICMSFCP As String = ""
    Public BaseICMSSubsFCP As String = ""
    Public ValorICMSFCP As String = ""
    Public ValorICMSSubsFCP As String = ""
    Public Endereco As String = ""
    Public EnderecoTransp As String = ""
    Public EspecieVolume As String = ""
    Public IE As String = ""
    Public IESubst As String = ""
    Public IETransp As String = ""
    Public ISS As String = ""
    Public MarcaVolume As String = ""
    Public MotivoCancelamento As String = ""
    Public NaturezaOperacao As String = ""
    Public Nro As String = ""
    Public NumeroVolume As String = ""
    Public ObsContribuinte As String = ""
    Public ObsFisco As String = ""
    Public CodObsFisco As String = ""
    Public PesoBruto As String = ""
    Public PesoLiquido As String = ""
    Public PlacaTransp As String = ""
    Public ANTTPlaca As String = ""
    Public QtdeVolume As String = ""
    Public RazaoSocial As String = ""
    ''' <summary>
    ''' Set from the header's TipoEntrada/TipoSaida columns holding "X". At most one becomes True,
    ''' and TipoEntrada is checked first. TipoEntrada also decides whether conversion-rule columns
    ''' and the CodigoProdutoEfetivado columns exist in the item table.
    ''' </summary>
    Public TipoEntrada As Boolean
    Public TipoSaida As Boolean
    Public TotalIPI As String = ""
    Public TotalProduto As String = ""
    Public TotalServicos As String = ""
    Public Transportador As String = ""
    Public FlagIPInoICMS As String = ""
    Public ConsiderarExcessaoSubstTrib As String = ""
    Public ConsiderarICMSBaseReduzida As String = ""
    Public UF As String = ""
    Public UFPlaca As String = ""
    Public UFTransp As String = ""
    Public ValorFrete As String = ""
    Public ValorICMS As String = ""
    Public ValorICMSSubs As String = ""
    Public vICMSDeson As String = ""
    Public ValorISS As String = ""
    Public ValorOutras As String = ""
    Public ValorOutrasTotal As String = ""
    Public ValorSeguro As String = ""
    Public ValorTotal As String = ""
    Public NumeroNFE As String = ""
    Public CodigoCidade As String = ""
    Public Complemento As String = ""
    Public IndicadorPagto As String = ""
    Public FinalidadeNFE As String = ""
    Public flagIBPT As String = ""
    Public CodigoPais As String = ""
    Public Pais As String = ""
    Public Suframa As String = ""
    Public SuframaICMS As String = ""
    Public SuframaIPI As String = ""
    Public SuframaAliqBonif As String = ""
    Public SuframaAliqDescSefaz As String = ""
    Public SuframaAliqDescPISCofins As String = ""
    Public SuframaValBonif As String = ""
    Public SuframaValDescSefaz As String = ""
    Public SuframaValDescPISCofins As String = ""
    Public RetiradaCNPJ As String = ""
    Public RetiradaEndereco As String = ""
    Public RetiradaNro As String = ""
    Public RetiradaComplemento As String = ""
    Public RetiradaBairro As String = ""
    Public RetiradaCodigoCidade As String = ""
    Public RetiradaCidade As String = ""
    Public RetiradaUF As String = ""
    Public EntregaCNPJ As String = ""
    Public EntregaEndereco As String = ""
    Public EntregaNro As String = ""
    Public EntregaComplemento As String = ""
    Public EntregaBairro As String = ""
    Public EntregaCodigoCidade As String = ""
    Public EntregaCidade As String = ""
    Public EntregaUF As String = ""
    Public ExportaUF As String = ""
    Public ExportaLocal As String = ""
    ''' <summary>
    ''' Sum of the five retained amounts (IRRF, PIS, COFINS, CSLL and Prev), computed right after
    ''' the header row is read.
    ''' </summary>
    Public TotalRetencoes As String = ""
    Public BaseIRRF As String = ""
    Public ValorRetidoIRRF As String = ""
    Public ValorRetidoPIS As String = ""
    Public ValorRetidoCOFINS As String = ""
    Public ValorRetidoCSLL As String = ""
    Public BaseRetidoPrev As String = ""
    Public ValorRetidoPrev As String = ""
    Public TotalPIS As String = ""
    Public TotalPISST As String = ""
    Public TotalCOFINS As String = ""
    Public TotalCOFINSST As String = ""
    Public TotalPISServicos As String = ""
    Public TotalPISServicosST As String = ""
    Public TotalCOFINSServicos As String = ""
    Public TotalCOFINSServicosST As String = ""
    Public vTotTrib As String = ""
    Public TotalValorBaseII As String = ""
    Public TotalValorDespAdu As String = ""
    Public TotalValorII As String = ""
    Public TotalValorIOFII As String = ""

    'Dados dos Itens 
    Public TipoItem As String = ""
    Public EAN As String = ""
    Public NCM As String = ""
    Public CFOPItem As String = ""
    Public ContaDebito As String = ""
    Public Descricao As String = ""
    Public OrigemMercadoria As String = ""
    Public Tributacao As String = ""
    Public ICMS As String = ""
    Public AliqIVA As String = ""
    Public IcmsSubs As String = ""
    Public ReducaoBaseICMS As String = ""
    Public TributacaoIPI As String = ""
    Public IPI As String = ""
    Public TributacaoPIS As String = ""
    Public PIS As String = ""
    Public TributacaoCOFINS As String = ""
    Public COFINS As String = ""
    Public Qtde As String = ""
    Public Sequencial As String = ""
    Public Unidade As String = ""
    Public ValorIPI As String = ""
    Public ValTot As String = ""
    Public ValUni As String = ""
    Public FCI As String = ""

    Public Email As String = ""
    Public CodigoServicoISS As String = ""
    Public SitTribISSQN As String = ""

    ''' <summary>
    ''' The C112 fields are filled only in PopulaDadosGeralNF's detailed mode. The two C112 dates
    ''' and DataEntradaSaidaApuracao are assigned only when their column is not NULL; otherwise they
    ''' keep their previous value.
    ''' </summary>
    Public C112_COD_DA As String = ""
    Public C112_UF As String = ""
    Public C112_NUM_DA As String = ""
    Public C112_DT_VCTO As String = ""
    Public C112_DT_PGTO As String = ""
    Public C112_VL_DA As String = ""
    Public C112_COD_AUT As String = ""
    Public C112_COD_REC As String = ""
    Public C112_VL_TOT_DA As String = ""
    Public C112_VL_MULTA_DA As String = ""
    Public C112_VL_JUROS_DA As String = ""
    Public DataEntradaSaidaApuracao As String = ""

    Public EmitenteSNac As String = ""
    ''' <summary>
    ''' Raw XML text of the note as returned by Funcoes.ARCHIVE_XMLNFE. PopulaDadosGeralNF resets it
    ''' only inside its detailed branch, just before the fetch, but parses it whenever it is
    ''' non-empty.
    ''' </summary>
    Public ConteudoXML As String = ""
    Public ConsultaCadEmitXML As String = ""

    Public cSit As String = ""
    Public ProcEmi As String = ""
    Public indCredNFe As String = ""
    Public IndPres As String = ""
    Public IndFinal As String = ""

    Public cBarra As String = ""
    Public cBarraTrib As String = ""
    Public pFCPDif As String = ""
    Public vFCPDif As String = ""
    Public vFCPEfet As String = ""

    Public indSomaPISST As String = ""
    Public indSomaCOFINSST As String = ""
    Public vICMSSTDeson As String = ""
    Public motDesICMSST As String = ""
    Public tpViaTransp As String = ""

    Public nDraw As String = ""
    Public cAgreg As String = ""

    ''' <summary>
    ''' Binds the shared command to DB once. Later calls reopen the same DB object, so replacing DB
    ''' with a new connection after construction would leave cmd pointing at the old one.
    ''' </summary>
    Sub New()
        cmd.Connection = DB
    End Sub
    ''' <summary>
    ''' Lists notes for a period, or for one serie and number, into DataGridView1 by filling a
    ''' DataSet table named Tabela and binding the grid to it. The query joins header and item rows,
    ''' so a note appears once per item row; ValUni is an item column. Because the grid's columns
    ''' are generated from the result, the visible columns change with NFP, MySettingsNotaFiscalSQL
    ''' and ExecutandoRaldaTor.
    ''' </summary>
    Public Sub PopulaGridNotas(ByRef DataGridView1 As DataGridView, _
                               ByVal Competencia As DateTimePicker, _
                               ByVal NFP As Boolean, _
                               ByVal MySettingsNotaFiscalSQL As String, _
                               ByVal MySettingsCaixaEntradaCorrente As String, _
                               ByVal SerieEspecifico As String, _
                               ByVal NumeroEspecifico As String, _
                               ByVal ExecutandoRaldaTor As Boolean, _
                               ByVal DataInicio As String, _
                               ByVal DataFinal As String, _
                               Optional ByVal TipoMovimento As String = "")
        Try
            ' DataSource is cleared first because DataGridView refuses Rows.Clear on a data-bound
            ' grid. Columns are cleared as well so that the new result set creates its own column
            ' layout.
            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            DataGridView1.Columns.Clear()

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Base column list shared by every mode. The optional block appends more columns, and
            ' i.ValUni and n.ValorTotal always close the list, so each conditional piece must
            ' begin with a comma.
            SQL = "select n.Serie,"
            SQL += "n.Numero,"
            SQL += "n.DataEmissao,"
            SQL += "n.DataEntradaSaida,"
            SQL += "n.CnpjCpf,"
            SQL += "n.RazaoSocial"
            If NFP Then

                ' The extra columns are selected only when NFP is True, the SQL setting is "S" and
                ' ExecutandoRaldaTor is set. They use the aliases i and b, which only the "S" FROM
                ' clause defines through its LEFT JOINs.
                If MySettingsNotaFiscalSQL = "S" Then
                    If ExecutandoRaldaTor Then
                        ' CASE turns each listed two-digit model code into the label written
                        ' beside it; any other code, including NULL, shows as an empty string.
                        SQL += ", Modelo = case n.ModeloDocumento "
                        SQL += " when '01' then '01 - Nota Fiscal'"
                        SQL += " when '06' then '06 - NF/Cta. Energ. Eletr'"
                        SQL += " when '07' then '07 - NF Serv. Transp.'"
                        SQL += " when '08' then '08 - CTRC'"
                        SQL += " when '21' then '21 - NF Serv. Comunic.'"
                        SQL += " when '22' then '22 - NF Serv. Telecom.'"
                        SQL += " when '28' then '28 - NF/Cta. Gás'"
                        SQL += " when '29' then '29 - NF/Cta. Água'"
                        SQL += " else '' end "

                        SQL += ", n.CNPJCPFEmitente"
                        ' isnull turns a missing NumeroNFE into 0 and a missing access key into an
                        ' empty string, so these grid cells never hold DBNull.
                        SQL += ", NumeroNFE = isnull(n.NumeroNFE,0)"
                        SQL += ",i.CodigoProduto "
                        SQL += ",i.Descricao "
                        SQL += ", ChaveAcessoNFE = isnull(n.ChaveAcessoNFE,'')"
                        SQL += ", CFOP = b.C170_CFOP"
                    End If
                End If
            End If
            SQL += ", i.ValUni  "
            SQL += ", n.ValorTotal "

            ' With the SQL setting "S" the query uses nolock hints and explicit LEFT JOINs and
            ' adds Buffer_C100; in any other mode it uses an old-style comma join of header and
            ' items only.
            If MySettingsNotaFiscalSQL = "S" Then
                SQL += " from TORROREXNota1 n (nolock) "
                SQL += " left join TORROREXNota1Item i (nolock) on ( "
                SQL += " n.CaixaEntrada = i.CaixaEntrada"
                SQL += " AND   n.CNPJCPFEmitente = i.CNPJCPFEmitente "
                SQL += " AND   n.Serie			 = i.Serie "
                SQL += " AND   n.Numero			= i.Numero )"
                ' Buffer_C100 rows are matched per item through i.Sequencial = b.C170_NUM_ITEM,
                ' along with CaixaEntrada, number, emitter and serie. If more than one b row
                ' matches an item, that item line repeats in the grid.
                SQL += " LEFT JOIN Buffer_C100 b (nolock) ON (n.CaixaEntrada = b.CaixaEntrada and n.Numero = b.NUM_DOC and n.CNPJCPFEmitente = b.CNPJCPFEmitentePK  and i.Sequencial  = b.C170_NUM_ITEM and i.Serie = SER)"
            Else
                SQL += " from TORROREXNota1 n , TORROREXNota1Item i "
            End If

            ' These key equalities apply in both modes, so the item join behaves as an inner join.
            ' Notes that have no item rows never appear in the list.
            SQL += " where (n.CaixaEntrada   = i.CaixaEntrada)"
            SQL += " AND   n.CNPJCPFEmitente = i.CNPJCPFEmitente"
            SQL += " AND   n.Serie			  = i.Serie"
            SQL += " AND   n.Numero		  = i.Numero"

            ' A specific note overrides every date filter only when both serie and number are
            ' non-blank; if either is blank, the date filters apply instead. Number goes through
            ' Val, so "000045" matches Numero 45.
            If Not SerieEspecifico.Trim.Length = 0 And Not NumeroEspecifico.Trim.Length = 0 Then
                SQL += " and n.Numero  = " & Val(NumeroEspecifico.Trim())
                SQL += " and n.Serie     = " & Funcoes.aspas(SerieEspecifico.Trim())
            Else
                ' Without both range dates, the month and year of the Competencia picker select
                ' notes by emission date. A picker showing any day in March yields
                ' month(n.DataEmissao) = 3 together with that year.
                If DataInicio.Trim.Length = 0 Or DataFinal.Trim.Length = 0 Then
                    SQL += " and year(n.DataEmissao) = " & Competencia.Value.Year
                    SQL += " and month(n.DataEmissao) = " & Competencia.Value.Month
                Else
                    ' TipoMovimento "S" filters by emission date. Any other value, including
                    ' empty, filters by entry/exit date in SQL mode "S", where a NULL
                    ' DataEntradaSaida falls back to DataEmissao; the other SQL mode uses the
                    ' emission date.
                    If TipoMovimento = "S" Then
                        SQL += " and n.DataEmissao >= " & Funcoes.SQLDate(DataInicio, MySettingsNotaFiscalSQL, "date")
                        SQL += " and n.DataEmissao <= " & Funcoes.SQLDate(DataFinal, MySettingsNotaFiscalSQL, "date")
                    Else
                        If MySettingsNotaFiscalSQL = "S" Then
                            SQL += " and isnull(n.DataEntradaSaida, n.DataEmissao) >= " & Funcoes.SQLDate(DataInicio, MySettingsNotaFiscalSQL, "date")
                            SQL += " and isnull(n.DataEntradaSaida, n.DataEmissao) <= " & Funcoes.SQLDate(DataFinal, MySettingsNotaFiscalSQL, "date")
                            ' Extra Buffer_C100 date check. A row with no matching b row yields a
                            ' NULL comparison and is dropped. When b.COD_SIT is 01, 03 or 07, both
                            ' bounds become b.DT_E_S itself, so with DT_E_S set the date is
                            ' compared with itself and passes. For every other situation, DT_E_S
                            ' (or DT_DOC when it is NULL) must fall between DataInicio and
                            ' DataFinal.
                            SQL += " and convert(date, isnull(b.DT_E_S, b.DT_DOC)) >= case when b.COD_SIT in ('01', '03', '07') then convert(date,b.DT_E_S) else " & Funcoes.SQLDate(DataInicio, MySettingsNotaFiscalSQL, "date") & " end "
                            SQL += " and convert(date, isnull(b.DT_E_S, b.DT_DOC)) <= case when b.COD_SIT in ('01', '03', '07') then convert(date,b.DT_E_S) else " & Funcoes.SQLDate(DataFinal, MySettingsNotaFiscalSQL, "date") & " end "
                        Else
                            SQL += " and n.DataEmissao >= " & Funcoes.SQLDate(DataInicio, MySettingsNotaFiscalSQL, "date")
                            SQL += " and n.DataEmissao <= " & Funcoes.SQLDate(DataFinal, MySettingsNotaFiscalSQL, "date")
                        End If
                    End If
                End If
            End If

            ' A blank TipoMovimento adds no direction filter. "S" keeps notes marked TipoSaida =
            ' 'X', and any other non-blank value keeps notes marked TipoEntrada = 'X'.
            If Not TipoMovimento.Trim.Length = 0 Then
                If TipoMovimento = "S" Then
                    SQL += " and n.TipoSaida = 'X'"
                Else
                    SQL += " and n.TipoEntrada = 'X'"
                End If
            End If

            ' Access-key filter by mode. Not NFP and not ExecutandoRaldaTor keeps NULL keys; not
            ' NFP with ExecutandoRaldaTor keeps non-NULL keys; NFP with ExecutandoRaldaTor keeps
            ' NULL or empty keys; NFP without it adds no key filter.
            If Not NFP Then
                If Not ExecutandoRaldaTor Then
                    SQL += " and n.ChaveAcessoNFE is null"
                Else
                    SQL += " and n.ChaveAcessoNFE is not null"
                End If
            Else
                If ExecutandoRaldaTor Then
                    SQL += " and isnull(n.ChaveAcessoNFE,'') = ''"
                End If
            End If
            ' Only SQL mode "S" restricts the list to the current CaixaEntrada; in the other mode
            ' notes of every CaixaEntrada value are returned.
            If MySettingsNotaFiscalSQL = "S" Then
                SQL += " and n.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            End If
            SQL += " order by n.serie, n.numero"

            ' CommandTimeout 0 lets the command run with no time limit. The adapter executes the
            ' shared cmd, so it runs on DB, which is already open at this point.
            cmd.CommandText = SQL
            cmd.CommandTimeout = 0
            Dim DataSet1 As New DataSet
            Dim da As New OleDbDataAdapter()
            da.SelectCommand = cmd
            ' Fill names the result table "Tabela", and DataMember must use the same name for the
            ' grid to show it.
            da.Fill(DataSet1, "Tabela")
            DataGridView1.DataSource = DataSet1
            DataGridView1.DataMember = "Tabela"

        Catch objectError As OleDbException
            ' Both handlers throw a new plain Exception that carries only the original message
            ' behind a prefix. Callers can tell database errors from others only by that text, and
            ' the original exception is not attached as InnerException.
            Throw New Exception("Aviso do Banco de Dados: " & objectError.Message)
        Catch exceptionError As Exception
            Throw New Exception("Mensagem do Processamento: " & exceptionError.Message)
        Finally
            ' Runs after success and failure alike, so every call leaves DB closed.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Loads one note. It reads the header row into the public fields and, in detailed mode, the
    ''' RFDNFE emitter data and the stored XML. It formats the invoice and ECF grids and adds the
    ''' item table TabItens to DataSetItens. For an entry note with conversion rules, it rewrites
    ''' item tax codes and PIS/COFINS values and can add TabTanques to DataSetTanques. Serie and
    ''' Numero must be set first. If no header row matches, no table is added and all fields keep
    ''' their previous values.
    ''' </summary>
    Public Sub PopulaDadosGeralNF(ByRef DataSetTanques As DataSet, _
                                  ByRef DataSetItens As DataSet, _
                                  ByRef DataGridFaturas As DataGridView, _
                                  ByRef DataGridECFCupons As DataGridView, _
                                  ByVal NFP As Boolean, _
                                  ByVal Trocar As Boolean, _
                                  ByVal MySettingsNotaFiscalSQL As String, _
                                  ByVal MySettingsCaixaEntradaCorrente As String, _
                                  ByVal NomeRegraConversaoICMS As String, _
                                  ByVal NomeRegraConversaoIPI As String, _
                                  ByVal NomeRegraConversaoPISCOFINS As String, _
                                  ByVal DefaulUsoNFEntrada As String, _
                                  Optional GGET As String = "N")
        ' Detailed mode requires not NFP, SQL setting "S" and a non-blank CNPJCPFEmitente. It
        ' decides which extra header columns are selected and read, which item columns exist, and
        ' whether RFDNFE and the XML are consulted.
        Dim ModeloDocumentoNFe As Boolean = False
        Dim ComRegrasConversao As Boolean = False

        ' Conversion rules count as active when any of the three rule names is non-blank. Together
        ' with TipoEntrada, this adds the rule joins to the item query and the rule columns to
        ' TabItens.
        If Not NomeRegraConversaoICMS.Trim.Length = 0 Or Not NomeRegraConversaoIPI.Trim.Length = 0 Or Not NomeRegraConversaoPISCOFINS.Trim.Length = 0 Then ComRegrasConversao = True
        ' Set inside the item loop when a detailed-mode item has non-empty Tanques. At the end it
        ' decides whether the C171 tank rows are loaded.
        Dim GridMedicamento As Boolean = False
        Dim dr As DataRow
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Header query. n1.* supplies most columns, the not-NFP branches add the recipient
            ' e-mail from TORROREXDestinatarios, and detailed mode lists the C112 columns and
            ' DataEntradaSaidaApuracao explicitly.
            SQL = "select n1.* "
            If Not NFP Then
                If MySettingsNotaFiscalSQL = "S" Then
                    ' In SQL mode "S" a missing e-mail becomes an empty string through isnull. In
                    ' the other mode it can be NULL, which ToString still reads as an empty
                    ' string. The later read of "Email" also finds the alias EMAIL, because the
                    ' reader's name lookup falls back to a case-insensitive match.
                    SQL += ", email = isnull(( select Email from TORROREXDestinatarios"
                    SQL += " where CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                    SQL += " and CnpjCpf = n1.CnpjCpf ), '')"

                    If Not CNPJCPFEmitente.Trim.Length = 0 Then
                        ModeloDocumentoNFe = True
                        SQL += ",n1.C112_COD_DA"
                        SQL += ",n1.C112_UF"
                        SQL += ",n1.C112_NUM_DA"
                        SQL += ",n1.C112_DT_VCTO"
                        SQL += ",n1.C112_DT_PGTO"
                        SQL += ",n1.C112_VL_DA"
                        SQL += ",n1.C112_VL_TOT_DA"
                        SQL += ",n1.C112_VL_MULTA_DA"
                        SQL += ",n1.C112_VL_JUROS_DA"
                        SQL += ",n1.C112_COD_AUT"
                        SQL += ",n1.C112_COD_REC"
                        SQL += ",n1.DataEntradaSaidaApuracao"
                    End If
                Else
                    SQL += ", (select Email from TORROREXDestinatarios"
                    SQL += " where CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                    SQL += " and CnpjCpf = n1.CnpjCpf ) as EMAIL "
                End If
            End If
            SQL += " from TORROREXNota1 n1"
            ' Numero is matched numerically through Val, while Serie is compared as text.
            SQL += " where n1.Numero  = " & Val(Numero)
            SQL += " and n1.Serie = " & Funcoes.aspas(Serie)
            If MySettingsNotaFiscalSQL = "S" Then
                SQL += " and n1.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
            End If
            ' With an emitter given, both CNPJCPFEmitente and ChaveAcessoNFE must match, and NULL
            ' columns are compared as empty strings.
            If Not CNPJCPFEmitente.Trim.Length = 0 Then
                SQL += " and isnull(n1.CNPJCPFEmitente,'') = " & Funcoes.aspas(CNPJCPFEmitente)
                SQL += " and isnull(n1.ChaveAcessoNFE,'') = " & Funcoes.aspas(ChaveAcessoNFE)
            End If

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            ' Only the first matching row is used. All work up to and including the item table
            ' happens only when a header row was found.
            If RS.Read Then

                ChaveAcessoNFE = RS("ChaveAcessoNFE").ToString.Trim
                ' DataEmissao is formatted dd/MM/yyyy. DataEntradaSaida gets the __/__/____
                ' placeholder both when it is NULL and when it holds 1900-01-01, so a stored
                ' 1900-01-01 is shown as no date.
                DataEmissao = Format(RS("DataEmissao"), "dd/MM/yyyy")

                If Not IsDBNull(RS("DataEntradaSaida")) Then
                    If Format(RS("DataEntradaSaida"), "yyyy/MM/dd") = "1900/01/01" Then
                        DataEntradaSaida = "__/__/____"
                    Else
                        DataEntradaSaida = Format(RS("DataEntradaSaida"), "dd/MM/yyyy")
                    End If
                Else
                    DataEntradaSaida = "__/__/____"
                End If

                TipoEntrada = False
                TipoSaida = False
                ' When both columns hold "X", only TipoEntrada becomes True, because the ElseIf is
                ' not reached.
                If RS("TipoEntrada").ToString.Trim = "X" Then
                    TipoEntrada = True
                ElseIf RS("TipoSaida").ToString.Trim = "X" Then
                    TipoSaida = True
                End If

                ' Text columns go through Funcoes.ParseCharXML with the caller's Trocar flag. CFOP
                ' and NaturezaOperacao are upper-cased before that.
                CFOP = Funcoes.ParseCharXML(RS("CFOP").ToString.Trim.ToUpper, Trocar)
                NaturezaOperacao = Funcoes.ParseCharXML(RS("NaturezaOperacao").ToString.Trim.ToUpper, Trocar)
                EmitenteTransp = RS("EmitenteTransp").ToString.Trim
                ComandoNFP = Funcoes.ParseCharXML(RS("ComandoNFP").ToString.Trim, Trocar)
                MotivoCancelamento = Funcoes.ParseCharXML(RS("MotivoCancelamento").ToString.Trim, Trocar)
                CondicaoPagto = Funcoes.ParseCharXML(RS("CondicaoPagto").ToString.Trim, Trocar)

                CnpjCpf = Funcoes.ParseCharXML(RS("CnpjCpf").ToString.Trim, Trocar)
                RazaoSocial = Funcoes.ParseCharXML(RS("RazaoSocial").ToString.Trim, Trocar)
                Endereco = Funcoes.ParseCharXML(RS("Endereco").ToString.Trim, Trocar)
                Nro = Funcoes.ParseCharXML(RS("Nro").ToString.Trim, Trocar)
                Bairro = Funcoes.ParseCharXML(RS("Bairro").ToString.Trim, Trocar)
                Cidade = Funcoes.ParseCharXML(RS("Cidade").ToString.Trim, Trocar)
                CEP = Funcoes.ParseCharXML(RS("CEP").ToString.Trim, Trocar)
                IE = Funcoes.ParseCharXML(RS("IE").ToString.Trim, Trocar)
                IESubst = Funcoes.ParseCharXML(RS("IESubst").ToString.Trim, Trocar)
                UF = Funcoes.ParseCharXML(RS("UF").ToString.Trim, Trocar)
                ' Format on the raw column value keeps at least one integer digit and two
                ' decimals: 1234.5 becomes 1234.50, with the culture's separator. Among these
                ' direct Format reads, only vICMSDeson is guarded against NULL, which it turns
                ' into 0.00.
                BaseICMS = Format(RS("BaseICMS"), "###########0.00")
                BaseICMSSubs = Format(RS("BaseICMSSubs"), "###########0.00")
                ValorICMS = Format(RS("ValorICMS"), "###########0.00")
                ValorICMSSubs = Format(RS("ValorICMSSubs"), "###########0.00")
                vICMSDeson = Format(IIf(IsDBNull(RS("vICMSDeson")), 0, RS("vICMSDeson")), "###########0.00")
                TotalProduto = Format(RS("TotalProduto"), "###########0.00")
                TotalIPI = Format(RS("TotalIPI"), "###########0.00")
                ValorFrete = Format(RS("ValorFrete"), "###########0.00")
                ValorSeguro = Format(RS("ValorSeguro"), "###########0.00")
                ValorOutras = Format(RS("ValorOutras"), "###########0.00")
                ' Columns read through Val(...ToString) turn NULL into 0.00, because DBNull
                ' converts to an empty string and Val of that is 0. A stored "1,5" becomes "1.5"
                ' and then 1.50.
                ValorOutrasTotal = Format(Val(RS("ValorOutrasTotal").ToString.Replace(",", ".")), "###########0.00")
                Desconto = Format(RS("Desconto"), "###########0.00")

                TotalValorBaseII = Format(Val(RS("TotalValorBaseII").ToString.Replace(",", ".")), "###########0.00")
                TotalValorDespAdu = Format(Val(RS("TotalValorDespAdu").ToString.Replace(",", ".")), "###########0.00")
                TotalValorII = Format(Val(RS("TotalValorII").ToString.Replace(",", ".")), "###########0.00")
                TotalValorIOFII = Format(Val(RS("TotalValorIOFII").ToString.Replace(",", ".")), "###########0.00")

                ValorTotal = Format(RS("ValorTotal"), "###########0.00")
                TotalServicos = Format(Val(RS("TotalServicos").ToString.Replace(",", ".")), "###########0.00")
                ' ISS is a rate and uses #0.00; the amount patterns only add optional leading
                ' digits, so both give two decimals.
                ISS = Format(Val(RS("ISS").ToString.Replace(",", ".")), "#0.00")
                ValorISS = Format(Val(RS("ValorISS").ToString.Replace(",", ".")), "###########0.00")

                FlagIPInoICMS = Funcoes.ParseCharXML(RS("FlagIPInoICMS").ToString.Trim, Trocar)
                ConsiderarExcessaoSubstTrib = Funcoes.ParseCharXML(RS("ConsiderarExcessaoSubstTrib").ToString.Trim, Trocar)
                ConsiderarICMSBaseReduzida = Funcoes.ParseCharXML(RS("ConsiderarICMSBaseReduzida").ToString.Trim, Trocar)

                Suframa = Funcoes.ParseCharXML(RS("Suframa").ToString.Trim, Trocar)
                SuframaICMS = Funcoes.ParseCharXML(RS("SuframaICMS").ToString.Trim, Trocar)
                SuframaIPI = Funcoes.ParseCharXML(RS("SuframaIPI").ToString.Trim, Trocar)
                ' SUFRAMA rates keep two decimals and SUFRAMA amounts use the amount pattern. A
                ' blank column gives 0.00.
                SuframaAliqBonif = Format(Val(RS("SuframaAliqBonif").ToString.Trim.Replace(",", ".")), "#0.00")
                SuframaAliqDescSefaz = Format(Val(RS("SuframaAliqDescSefaz").ToString.Trim.Replace(",", ".")), "#0.00")
                SuframaAliqDescPISCofins = Format(Val(RS("SuframaAliqDescPISCofins").ToString.Trim.Replace(",", ".")), "#0.00")
                SuframaValBonif = Format(Val(RS("SuframaValBonif").ToString.Trim.Replace(",", ".")), "###########0.00")
                SuframaValDescSefaz = Format(Val(RS("SuframaValDescSefaz").ToString.Trim.Replace(",", ".")), "###########0.00")
                SuframaValDescPISCofins = Format(Val(RS("SuframaValDescPISCofins").ToString.Trim.Replace(",", ".")), "###########0.00")

                Transportador = Funcoes.ParseCharXML(RS("Transportador").ToString.Trim, Trocar)
                EnderecoTransp = Funcoes.ParseCharXML(RS("EnderecoTransp").ToString.Trim, Trocar)
                UFTransp = Funcoes.ParseCharXML(RS("UFTransp").ToString.Trim, Trocar)
                PlacaTransp = Funcoes.ParseCharXML(RS("PlacaTransp").ToString.Trim, Trocar)
                ANTTPlaca = Funcoes.ParseCharXML(RS("ANTTPlaca").ToString.Trim, Trocar)
                UFPlaca = Funcoes.ParseCharXML(RS("UFPlaca").ToString.Trim, Trocar)
                CGCTransp = Funcoes.ParseCharXML(RS("CGCTransp").ToString.Trim, Trocar)
                IETransp = Funcoes.ParseCharXML(RS("IETransp").ToString.Trim, Trocar)
                CidadeTransp = Funcoes.ParseCharXML(RS("CidadeTransp").ToString.Trim, Trocar)
                QtdeVolume = Funcoes.ParseCharXML(RS("QtdeVolume").ToString.Trim, Trocar)
                NumeroVolume = Funcoes.ParseCharXML(RS("NumeroVolume").ToString.Trim, Trocar)
                EspecieVolume = Funcoes.ParseCharXML(RS("EspecieVolume").ToString.Trim, Trocar)
                ' Weights keep three decimals: a stored "12,3456" becomes 12.3456 and is shown as
                ' 12.346.
                PesoLiquido = Format(Val(RS("PesoLiquido").ToString.Trim.Replace(",", ".")), "#####0.000")
                PesoBruto = Format(Val(RS("PesoBruto").ToString.Trim.Replace(",", ".")), "#####0.000")
                MarcaVolume = Funcoes.ParseCharXML(RS("MarcaVolume").ToString.Trim, Trocar)
                ObsFisco = Funcoes.ParseCharXML(RS("ObsFisco").ToString.Trim, Trocar)
                CodObsFisco = Funcoes.ParseCharXML(RS("CodObsFisco").ToString.Trim, Trocar)
                ObsContribuinte = Funcoes.ParseCharXML(RS("ObsContribuinte").ToString.Trim, Trocar)
                IndPres = Funcoes.ParseCharXML(RS("IndPres").ToString.Trim, Trocar)
                IndFinal = Funcoes.ParseCharXML(RS("IndFinal").ToString.Trim, Trocar)

                ' These columns are read only when NFP is False; in NFP mode the matching fields
                ' keep their earlier values. Email is read here because the header query selects
                ' it only in not-NFP mode.
                If Not NFP Then
                    NumeroNFE = RS("NumeroNFE").ToString.Trim

                    CodigoCidade = Funcoes.ParseCharXML(RS("CodigoCidade").ToString.Trim, Trocar)
                    Complemento = Funcoes.ParseCharXML(RS("Complemento").ToString.Trim, Trocar)
                    Telefone = Funcoes.ParseCharXML(RS("Telefone").ToString.Trim, Trocar)
                    Faturas = Funcoes.ParseCharXML(RS("Faturas").ToString.Trim, Trocar)
                    NFEReferenciadas = Funcoes.ParseCharXML(RS("NFeReferenciadas").ToString.Trim, Trocar)
                    ECFCupons = Funcoes.ParseCharXML(RS("ECFCupons").ToString.Trim, Trocar)
                    FoiDevolConsumidor = Funcoes.ParseCharXML(RS("FoiDevolConsumidor").ToString.Trim, Trocar)
                    IndicadorPagto = Funcoes.ParseCharXML(RS("IndicadorPagto").ToString.Trim, Trocar)
                    FinalidadeNFE = Funcoes.ParseCharXML(RS("FinalidadeNFE").ToString.Trim, Trocar)
                    ' A blank flagIBPT defaults to "2" before ParseCharXML is applied.
                    flagIBPT = Funcoes.ParseCharXML(IIf(RS("flagIBPT").ToString.Trim.Length = 0, "2", RS("flagIBPT").ToString.Trim), Trocar)
                    CodigoPais = Funcoes.ParseCharXML(RS("CodigoPais").ToString.Trim, Trocar)
                    Pais = Funcoes.ParseCharXML(RS("Pais").ToString.Trim, Trocar)

                    RetiradaCNPJ = Funcoes.ParseCharXML(RS("RetiradaCNPJ").ToString.Trim, Trocar)
                    RetiradaEndereco = Funcoes.ParseCharXML(RS("RetiradaEndereco").ToString.Trim, Trocar)
                    RetiradaNro = Funcoes.ParseCharXML(RS("RetiradaNro").ToString.Trim, Trocar)
                    RetiradaComplemento = Funcoes.ParseCharXML(RS("RetiradaComplemento").ToString.Trim, Trocar)
                    RetiradaBairro = Funcoes.ParseCharXML(RS("RetiradaBairro").ToString.Trim, Trocar)
                    RetiradaCodigoCidade = Funcoes.ParseCharXML(RS("RetiradaCodigoCidade").ToString.Trim, Trocar)
                    RetiradaCidade = Funcoes.ParseCharXML(RS("RetiradaCidade").ToString.Trim, Trocar)
                    RetiradaUF = Funcoes.ParseCharXML(RS("RetiradaUF").ToString.Trim, Trocar)

                    EntregaCNPJ = Funcoes.ParseCharXML(RS("EntregaCNPJ").ToString.Trim, Trocar)
                    EntregaEndereco = Funcoes.ParseCharXML(RS("EntregaEndereco").ToString.Trim, Trocar)
                    EntregaNro = Funcoes.ParseCharXML(RS("EntregaNro").ToString.Trim, Trocar)
                    EntregaComplemento = Funcoes.ParseCharXML(RS("EntregaComplemento").ToString.Trim, Trocar)
                    EntregaBairro = Funcoes.ParseCharXML(RS("EntregaBairro").ToString.Trim, Trocar)
                    EntregaCodigoCidade = Funcoes.ParseCharXML(RS("EntregaCodigoCidade").ToString.Trim, Trocar)
                    EntregaCidade = Funcoes.ParseCharXML(RS("EntregaCidade").ToString.Trim, Trocar)
                    EntregaUF = Funcoes.ParseCharXML(RS("EntregaUF").ToString.Trim, Trocar)

                    ExportaUF = Funcoes.ParseCharXML(RS("ExportaUF").ToString.Trim, Trocar)
                    ExportaLocal = Funcoes.ParseCharXML(RS("ExportaLocal").ToString.Trim, Trocar)

                    Email = RS("Email").ToString.Trim

                    ' The retained amounts read here are the only inputs to TotalRetencoes; in NFP
                    ' mode they are not refreshed.
                    BaseIRRF = Format(Val(RS("BaseIRRF").ToString.Replace(",", ".")), "###########0.00")
                    ValorRetidoIRRF = Format(Val(RS("ValorRetidoIRRF").ToString.Replace(",", ".")), "###########0.00")
                    ValorRetidoPIS = Format(Val(RS("ValorRetidoPIS").ToString.Replace(",", ".")), "###########0.00")
                    ValorRetidoCOFINS = Format(Val(RS("ValorRetidoCOFINS").ToString.Replace(",", ".")), "###########0.00")
                    ValorRetidoCSLL = Format(Val(RS("ValorRetidoCSLL").ToString.Replace(",", ".")), "###########0.00")
                    BaseRetidoPrev = Format(Val(RS("BaseRetidoPrev").ToString.Replace(",", ".")), "###########0.00")
                    ValorRetidoPrev = Format(Val(RS("ValorRetidoPrev").ToString.Replace(",", ".")), "###########0.00")

                    TotalPIS = Format(Val(RS("TotalPIS").ToString.Replace(",", ".")), "###########0.00")
                    TotalPISST = Format(Val(RS("TotalPISST").ToString.Replace(",", ".")), "###########0.00")
                    TotalCOFINS = Format(Val(RS("TotalCOFINS").ToString.Replace(",", ".")), "###########0.00")
                    TotalCOFINSST = Format(Val(RS("TotalCOFINSST").ToString.Replace(",", ".")), "###########0.00")
                    TotalPISServicos = Format(Val(RS("TotalPISServicos").ToString.Replace(",", ".")), "###########0.00")
                    TotalPISServicosST = Format(Val(RS("TotalPISServicosST").ToString.Replace(",", ".")), "###########0.00")
                    TotalCOFINSServicos = Format(Val(RS("TotalCOFINSServicos").ToString.Replace(",", ".")), "###########0.00")
                    TotalCOFINSServicosST = Format(Val(RS("TotalCOFINSServicosST").ToString.Replace(",", ".")), "###########0.00")
                    vTotTrib = Format(Val(RS("vTotTrib").ToString.Replace(",", ".")), "###########0.00")

                    UsuarioImpSPED = RS("UsuarioImpSPED").ToString.Trim
                    ' Fills the ECF coupon grid from the ECFCupons string just read, in not-NFP
                    ' mode only.
                    Funcoes.FormataDataGridECFCupons(DataGridECFCupons, ECFCupons)
                End If

                ' Detailed-mode columns. DuplicataValidada and EmitenteSNac come from n1.*, the
                ' others from the explicit list, and a blank EmitenteSNac becomes "N".
                If ModeloDocumentoNFe Then
                    DuplicataValidada = Funcoes.ParseCharXML(RS("DuplicataValidada").ToString.Trim, Trocar)
                    C112_COD_DA = Funcoes.ParseCharXML(RS("C112_COD_DA").ToString.Trim, Trocar)
                    C112_UF = Funcoes.ParseCharXML(RS("C112_UF").ToString.Trim, Trocar)
                    C112_NUM_DA = RS("C112_NUM_DA").ToString.Trim
                    If Not IsDBNull(RS("C112_DT_VCTO")) Then C112_DT_VCTO = Format(RS("C112_DT_VCTO"), "dd/MM/yyyy")
                    If Not IsDBNull(RS("C112_DT_PGTO")) Then C112_DT_PGTO = Format(RS("C112_DT_PGTO"), "dd/MM/yyyy")
                    C112_VL_DA = Format(Val(RS("C112_VL_DA").ToString.Trim.Replace(",", ".")), "###########0.00")
                    C112_VL_TOT_DA = Format(Val(RS("C112_VL_TOT_DA").ToString.Trim.Replace(",", ".")), "###########0.00")
                    C112_VL_MULTA_DA = Format(Val(RS("C112_VL_MULTA_DA").ToString.Trim.Replace(",", ".")), "###########0.00")
                    C112_VL_JUROS_DA = Format(Val(RS("C112_VL_JUROS_DA").ToString.Trim.Replace(",", ".")), "###########0.00")
                    C112_COD_AUT = RS("C112_COD_AUT").ToString.Trim
                    If Not IsDBNull(RS("DataEntradaSaidaApuracao")) Then DataEntradaSaidaApuracao = Format(RS("DataEntradaSaidaApuracao"), "dd/MM/yyyy")
                    C112_COD_REC = RS("C112_COD_REC").ToString.Trim
                    EmitenteSNac = IIf(RS("EmitenteSNac").ToString.Trim.Length = 0, "N", RS("EmitenteSNac").ToString.Trim)
                End If

                ' The header reader must be closed here, before the RFDNFE and XML steps reuse cmd
                ' on the same connection.
                RS.Close()
                ' Adds the five retained amounts one at a time, storing the running Double back as
                ' text after each step, then formats the result to two decimals. IRRF 15.00, PIS
                ' 6.50, COFINS 30.00, CSLL 10.00 and Prev 0.00 give 61.50. Any empty field counts
                ' as 0.
                TotalRetencoes = ""
                TotalRetencoes = Val(TotalRetencoes.Replace(",", ".")) + Val(ValorRetidoIRRF.Replace(",", "."))
                TotalRetencoes = Val(TotalRetencoes.Replace(",", ".")) + Val(ValorRetidoPIS.Replace(",", "."))
                TotalRetencoes = Val(TotalRetencoes.Replace(",", ".")) + Val(ValorRetidoCOFINS.Replace(",", "."))
                TotalRetencoes = Val(TotalRetencoes.Replace(",", ".")) + Val(ValorRetidoCSLL.Replace(",", "."))
                TotalRetencoes = Val(TotalRetencoes.Replace(",", ".")) + Val(ValorRetidoPrev.Replace(",", "."))
                TotalRetencoes = Format(Val(TotalRetencoes.Replace(",", ".")), "###########0.00")
                ' XmlResolver = Nothing stops LoadXml from resolving external resources referenced
                ' in the stored XML. With no XML the document stays empty, and the IEST lookup
                ' below then finds nothing.
                Dim Documento As New Xml.XmlDocument()
                Documento.XmlResolver = Nothing

                ' RFDNFE emitter data and the stored XML are fetched only in detailed mode, which
                ' already implies not NFP and SQL setting "S".
                If Not NFP And MySettingsNotaFiscalSQL = "S" And ModeloDocumentoNFe Then
                    Dim AchouInformacao As Boolean
                    AchouInformacao = True
                    If AchouInformacao Then

                        ' Emitter query keyed by CaixaEntrada and the access key, restricted to
                        ' AmbienteSubmetido '1' and a fixed list of Status codes. If no row
                        ' matches, the Emitente fields, status and user fields keep their previous
                        ' values.
                        SQL = "select e.CNPJCPFEmitente,"
                        SQL += "e.RazaoSocialEmitente,"
                        SQL += "e.EnderecoEmitente,"
                        SQL += "e.NroEmitente,"
                        SQL += "e.ComplementoEmitente,"
                        SQL += "e.BairroEmitente,"
                        SQL += "e.CodigoCidadeEmitente,"
                        SQL += "e.CidadeEmitente,"
                        SQL += "e.UFEmitente,"
                        SQL += "e.CEPEmitente,"
                        SQL += "e.IEEmitente,"
                        SQL += "e.StatusConsultaNFe,"
                        SQL += "e.UsuarioConsultaNFe,"
                        ' User names come from an admin user table reached through a four-part
                        ' name. IdentificacaoUsuarioConsultaNFe can be NULL and is then read as an
                        ' empty string, while IdentificacaoUsuarioImpSPED falls back to the
                        ' UsuarioImpSPED value read from the header.
                        SQL += "IdentificacaoUsuarioConsultaNFe = (select u.nome from [branco].[mygasger].dbo.TORROREXUsuariosAdmin u with (NOLOCK) where u.cpf=e.UsuarioConsultaNFe and len(rtrim(u.cpf))>0 ),"
                        SQL += "IdentificacaoUsuarioImpSPED = isnull( (select u.nome from [branco].[mygasger].dbo.TORROREXUsuariosAdmin u with (NOLOCK) where u.cpf=" & Funcoes.aspas(UsuarioImpSPED) & ")," & Funcoes.aspas(UsuarioImpSPED) & "),"
                        SQL += "e.DataHoraConsultaNFe,"
                        SQL += "e.ConsultaCadEmitXML,"
                        SQL += "e.cSit,"
                        SQL += "e.ProcEmi,"
                        SQL += "e.indCredNFe"
                        SQL += " from RFDNFE e (nolock)"
                        SQL += " where e.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                        SQL += " and e.ChaveAcessoNFE = " & Funcoes.aspas(ChaveAcessoNFE)
                        SQL += " and e.AmbienteSubmetido = '1'"
                        SQL += " and e.Status IN ('4', '7', 'W', 'X','E')"

                        cmd.CommandText = SQL
                        RS = cmd.ExecuteReader
                        If RS.Read Then

                            ' CNPJCPFEmitente is replaced by the RFDNFE value. The item query
                            ' below filters on the updated value, so this step must stay before
                            ' it.
                            CNPJCPFEmitente = RS("CNPJCPFEmitente").ToString.Trim
                            RazaoSocialEmitente = RS("RazaoSocialEmitente").ToString.Trim
                            EnderecoEmitente = RS("EnderecoEmitente").ToString.Trim
                            CNPJCPFEmitente = RS("CNPJCPFEmitente").ToString.Trim
                            NroEmitente = RS("NroEmitente").ToString.Trim
                            ComplementoEmitente = RS("ComplementoEmitente").ToString.Trim
                            BairroEmitente = RS("BairroEmitente").ToString.Trim
                            CodigoCidadeEmitente = RS("CodigoCidadeEmitente").ToString.Trim
                            CidadeEmitente = RS("CidadeEmitente").ToString.Trim
                            UFEmitente = RS("UFEmitente").ToString.Trim
                            CEPEmitente = RS("CEPEmitente").ToString.Trim
                            IEEmitente = RS("IEEmitente").ToString.Trim

                            StatusConsultaNFe = RS("StatusConsultaNFe").ToString.Trim
                            ' Maps the stored status code to a label: "" or "N", "I" and "V" are
                            ' translated, and other codes pass through unchanged.
                            If StatusConsultaNFe = "" Or StatusConsultaNFe = "N" Then
                                StatusConsultaNFe = "Não Validado"
                            ElseIf StatusConsultaNFe = "I" Then
                                StatusConsultaNFe = "Inválida"
                            ElseIf StatusConsultaNFe = "V" Then
                                StatusConsultaNFe = "Válida"
                            End If

                            UsuarioConsultaNFe = RS("UsuarioConsultaNFe").ToString.Trim
                            IdentificacaoUsuarioConsultaNFe = RS("IdentificacaoUsuarioConsultaNFe").ToString.Trim
                            IdentificacaoUsuarioImpSPED = RS("IdentificacaoUsuarioImpSPED").ToString.Trim
                            If Not IsDBNull(RS("DataHoraConsultaNFe")) Then
                                DataHoraConsultaNFe = Format(RS("DataHoraConsultaNFe"), "dd/MM/yyyy HH:mm:ss")
                            Else
                                DataHoraConsultaNFe = ""
                            End If
                            ConsultaCadEmitXML = RS("ConsultaCadEmitXML").ToString.Trim

                            cSit = RS("cSit").ToString.Trim
                            ProcEmi = RS("ProcEmi").ToString.Trim
                            indCredNFe = RS("indCredNFe").ToString.Trim
                        End If

                        RS.Close()
                    End If

                    Dim MensagemErro As String = ""
                    ConteudoXML = ""
                    ' ARCHIVE_XMLNFE receives the shared cmd and fills ConteudoXML and
                    ' MensagemErro by reference. MensagemErro is not read afterwards; only a
                    ' non-empty ConteudoXML affects the steps that follow.
                    Funcoes.ARCHIVE_XMLNFE(cmd, ChaveAcessoNFE, ConteudoXML, MensagemErro)

                End If

                ' This check sits outside the detailed branch. In other modes ConteudoXML is
                ' whatever the field already held, possibly from an earlier call on the same
                ' instance.
                If Not ConteudoXML.Trim.Length = 0 Then
                    Documento.LoadXml(ConteudoXML)
                End If

                ' When the header has no IESubst, the first IEST element anywhere in the XML
                ' supplies it. With no XML or no such element, the field stays empty.
                If IESubst.Trim.Length = 0 Then
                    Dim nodes As Xml.XmlNodeList = Documento.GetElementsByTagName("IEST")
                    If nodes.Count >= 1 Then
                        IESubst = nodes(0).InnerText
                    End If
                End If

                ' Invoices are taken from the XML only in detailed mode and only when the stored
                ' Faturas string is empty. The grid is then formatted from whichever string
                ' results, even an empty one.
                If ModeloDocumentoNFe And Not ConteudoXML.Trim.Length = 0 And Faturas.Trim.Length = 0 Then
                    Faturas = Funcoes.FaturaExtrairDoXMLMontarString(ConteudoXML)
                End If

                Funcoes.FaturaFormataDataGridFaturas(DataGridFaturas, Faturas)
                DataGridFaturas.Refresh()

                ' TabItens columns are added under the same conditions (NFP, ModeloDocumentoNFe,
                ' TipoEntrada, ComRegrasConversao) that later guard each dr(...) write. Writing to
                ' a column that was not added throws, so a new column must be added and filled
                ' under the same condition. The grid built by CriaColunasDataGridItens binds to
                ' these names.
                Dim TabelaItens As New DataTable("TabItens")
                If Not NFP Then
                    TabelaItens.Columns.Add("TipoItem")
                    TabelaItens.Columns.Add("CodigoProduto")
                    TabelaItens.Columns.Add("EAN")
                    TabelaItens.Columns.Add("EANTrib")
                    TabelaItens.Columns.Add("NCM")
                End If
                TabelaItens.Columns.Add("Descricao")
                TabelaItens.Columns.Add("Unidade")
                TabelaItens.Columns.Add("Qtde")
                TabelaItens.Columns.Add("ValUni")
                TabelaItens.Columns.Add("ValTot")
                TabelaItens.Columns.Add("CFOPItem")
                TabelaItens.Columns.Add("OrigemMercadoria")
                TabelaItens.Columns.Add("Tributacao")
                If ModeloDocumentoNFe Then
                    TabelaItens.Columns.Add("Descricao2")
                End If
                If Not NFP Then
                    TabelaItens.Columns.Add("BaseCalculoICMS")
                End If
                TabelaItens.Columns.Add("ICMS")

                If Not NFP Then
                    TabelaItens.Columns.Add("CEST")
                    TabelaItens.Columns.Add("AliqIVA")
                    TabelaItens.Columns.Add("ICMSSubs")
                    TabelaItens.Columns.Add("ReducaoBaseICMS")
                    TabelaItens.Columns.Add("ReducaoBaseICMSSubs")

                    TabelaItens.Columns.Add("ValorBaseICMS")
                    TabelaItens.Columns.Add("ValorICMS")
                    TabelaItens.Columns.Add("ValorBaseICMSSubs")
                    TabelaItens.Columns.Add("vICMSDeson")
                    TabelaItens.Columns.Add("motDesICMS")
                    TabelaItens.Columns.Add("ValorICMSSubs")
                    TabelaItens.Columns.Add("AliqCredICMSSimplesNac")
                    TabelaItens.Columns.Add("ValorCredICMSSimplesNac")
                    TabelaItens.Columns.Add("vBCUFDest")
                    TabelaItens.Columns.Add("pFCPUFDest")
                    TabelaItens.Columns.Add("pICMSUFDest")
                    TabelaItens.Columns.Add("pICMSInter")
                    TabelaItens.Columns.Add("pICMSInterPart")
                    TabelaItens.Columns.Add("vFCPUFDest")
                    TabelaItens.Columns.Add("vICMSUFDest")
                    TabelaItens.Columns.Add("vICMSUFRemet")
                    TabelaItens.Columns.Add("pRedBCEfet")
                    TabelaItens.Columns.Add("vBCEfet")
                    TabelaItens.Columns.Add("pICMSEfet")
                    TabelaItens.Columns.Add("vICMSEfet")
                    TabelaItens.Columns.Add("vBCSTRet")
                    TabelaItens.Columns.Add("vICMSSTRet")
                    TabelaItens.Columns.Add("vICMSSubstituto")


                    TabelaItens.Columns.Add("vBCFCP")
                    TabelaItens.Columns.Add("vBCFCPST")
                    TabelaItens.Columns.Add("pFCP")
                    TabelaItens.Columns.Add("pFCPST")
                    TabelaItens.Columns.Add("vFCP")
                    TabelaItens.Columns.Add("vFCPST")
                    TabelaItens.Columns.Add("vBCFCPSTRet")
                    TabelaItens.Columns.Add("pFCPSTRet")
                    TabelaItens.Columns.Add("vFCPSTRet")

                    TabelaItens.Columns.Add("TributacaoIPI")

                    TabelaItens.Columns.Add("cBarra")
                    TabelaItens.Columns.Add("cBarraTrib")
                    TabelaItens.Columns.Add("pFCPDif")
                    TabelaItens.Columns.Add("vFCPDif")
                    TabelaItens.Columns.Add("vFCPEfet")

                    TabelaItens.Columns.Add("indSomaPISST")
                    TabelaItens.Columns.Add("indSomaCOFINSST")
                    TabelaItens.Columns.Add("vICMSSTDeson")
                    TabelaItens.Columns.Add("motDesICMSST")
                    TabelaItens.Columns.Add("tpViaTransp")

                    TabelaItens.Columns.Add("nDraw")
                    TabelaItens.Columns.Add("cAgreg")
                End If
                TabelaItens.Columns.Add("IPI")
                TabelaItens.Columns.Add("ValorIPI")
                TabelaItens.Columns.Add("pDevolIPI")
                TabelaItens.Columns.Add("vIPIDevol")

                ' uTrib through vICMSSTDest exist in every mode. They receive raw text after the
                ' not-NFP block inside the loop.
                TabelaItens.Columns.Add("uTrib")
                TabelaItens.Columns.Add("qTrib")
                TabelaItens.Columns.Add("vUnTrib")
                TabelaItens.Columns.Add("IndTot")
                TabelaItens.Columns.Add("ModBCST")
                TabelaItens.Columns.Add("pDirf")
                TabelaItens.Columns.Add("ICMSPart")
                TabelaItens.Columns.Add("vBCSTDest")
                TabelaItens.Columns.Add("vICMSSTDest")

                If Not NFP Then
                    TabelaItens.Columns.Add("TributacaoPIS")
                    TabelaItens.Columns.Add("PIS")
                    TabelaItens.Columns.Add("vBCPis")
                    TabelaItens.Columns.Add("ValorPIS")
                    TabelaItens.Columns.Add("TributacaoCOFINS")
                    TabelaItens.Columns.Add("COFINS")
                    TabelaItens.Columns.Add("vBCCofins")
                    TabelaItens.Columns.Add("ValorCOFINS")
                    TabelaItens.Columns.Add("ISS")
                    TabelaItens.Columns.Add("ValorISS")
                    TabelaItens.Columns.Add("SitTribISSQN")
                    TabelaItens.Columns.Add("CodigoServicoISS")
                    TabelaItens.Columns.Add("RateioOutras")
                    TabelaItens.Columns.Add("ValorBaseII")
                    TabelaItens.Columns.Add("ValorDespAdu")
                    TabelaItens.Columns.Add("ValorII")
                    TabelaItens.Columns.Add("ValorIOFII")
                    TabelaItens.Columns.Add("infAdProd")
                    TabelaItens.Columns.Add("ValorFreteItem")
                    TabelaItens.Columns.Add("ValorSeguroItem")
                    TabelaItens.Columns.Add("ValorOutrasItem")
                    TabelaItens.Columns.Add("DescontoItem")
                    TabelaItens.Columns.Add("DadosDI")
                    TabelaItens.Columns.Add("xPed")
                    TabelaItens.Columns.Add("nItemPed")
                    TabelaItens.Columns.Add("FCI")
                    If ModeloDocumentoNFe Then
                        TabelaItens.Columns.Add("DadosMedicamento")
                        TabelaItens.Columns.Add("indTot")
                        TabelaItens.Columns.Add("vTotTrib")
                        TabelaItens.Columns.Add("Tanques")
                        TabelaItens.Columns.Add("Sequencial")
                        TabelaItens.Columns.Add("UsoItem")
                    End If

                    If TipoEntrada And ModeloDocumentoNFe Then
                        TabelaItens.Columns.Add("CodigoProdutoEfetivado")
                        TabelaItens.Columns.Add("FatorConvEstoque")
                    End If
                End If
                ' The *Original columns keep the item's codes as stored, before the rule targets
                ' overwrite CFOPItem and the CST columns. BaseCalculoPisCofins holds the
                ' recomputed base.
                If ComRegrasConversao And TipoEntrada Then
                    TabelaItens.Columns.Add("UsoNFEntrada")
                    TabelaItens.Columns.Add("CodContIntegracao")
                    TabelaItens.Columns.Add("CodContAux1")
                    TabelaItens.Columns.Add("CFOPOriginal")
                    TabelaItens.Columns.Add("CSTICMSOriginal")
                    TabelaItens.Columns.Add("CSTIPIOriginal")
                    TabelaItens.Columns.Add("CSTPISOriginal")
                    TabelaItens.Columns.Add("CSTCOFINSOriginal")
                    TabelaItens.Columns.Add("BaseCalculoPisCofins")
                End If
                TabelaItens.Columns.Add("ObsLivreCont")
                TabelaItens.Columns.Add("ObsLivreFisco")

                ' Used only for RetornoDescricaoBaseCalculoICMS on each not-NFP item, which
                ' derives the BaseCalculoICMS text from the item's ICMS code and its stored base
                ' code.
                Dim ArquivoNFE As New ArquivoNFE()
                SQL = "select i.* "

                ' With rules on an entry note, the item query adds default PIS/COFINS rates for
                ' the current CaixaEntrada (0 when none are set). It also adds target CFOP and CST
                ' values and credit flags from three rule joins, plus the effective product's CST,
                ' rates and description.
                If ComRegrasConversao And TipoEntrada Then
                    SQL += ",AliqPISDefault	= isnull((select AliqPISDefault from TORROREXCaixaEntrada where TORROREXCaixaEntrada.Identificacao = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente) & "),0)"
                    SQL += ",AliqCOFINSDefault	= isnull((select AliqCOFINSDefault from TORROREXCaixaEntrada where TORROREXCaixaEntrada.Identificacao = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente) & "),0)"

                    SQL += ",CFOPPara			= ric.CFOPPara "
                    SQL += ",CSTParaICMS		= ric.CSTPara"

                    SQL += ",CodContIntegracao	= ric.CodContIntegracao"
                    SQL += ",CodContAux1       = ric.CodContAux1"

                    SQL += ",CSTParaIPI		= rip.CSTPara"
                    SQL += ",CSTParaPISCofins	= rpi.CSTPara"
                    SQL += ",UsoNFEntrada      = i.UsoNFEntrada"
                    SQL += ",RF_TomarCreditoIPI = rip.RF_TomarCreditoIPI"
                    SQL += ",RF_TomarCreditoPIS = rpi.RF_TomarCreditoPIS"
                    SQL += ",RF_TomarCreditoCOFINS = rpi.RF_TomarCreditoCOFINS "
                    SQL += ",RF_TomarCreditoICMS = ric.RF_TomarCreditoICMS"
                    SQL += ",CSTProduto        = prd.CST"
                    SQL += ",AliqPISProduto    = prd.AliqPIS"
                    SQL += ",AliqCOFINSProduto = prd.AliqCOFINS"
                    SQL += ",DescricaoProduto  = prd.Descricao"
                End If
                If MySettingsNotaFiscalSQL = "S" Then
                    SQL += " from TORROREXNota1Item i (nolock)"
                Else
                    SQL += " from TORROREXNota1Item i"
                End If

                If ComRegrasConversao And TipoEntrada Then
                    SQL += " left join TORROREXRegrasConvCFOP AS ric (nolock)"
                    ' The ICMS rule type depends on the length of the item's Tributacao: a
                    ' three-character code matches rules of type 'ICMS-SN', any other length
                    ' matches 'ICMS'. Each rule also matches CFOP, CST and the item's
                    ' UsoNFEntrada, with DefaulUsoNFEntrada used when that is NULL. Single quotes
                    ' in the default are doubled so it stays one SQL literal.
                    SQL += " ON (ric.TipoImposto = case len(i.Tributacao) when 3 then 'ICMS-SN' else 'ICMS' end"
                    SQL += " and ric.NomeRegra = " & Funcoes.aspas(NomeRegraConversaoICMS)
                    SQL += " and ric.CFOP	    = i.CFOPItem"
                    SQL += " and ric.CST	    = i.Tributacao"
                    SQL += " and ric.Aplicacao = isnull(i.UsoNFEntrada,'" & Replace(DefaulUsoNFEntrada, "'", "''") & "') )"

                    SQL += " left join TORROREXRegrasConvCFOP AS rip (nolock)"
                    SQL += " ON (rip.TipoImposto = 'IPI'"
                    SQL += " and rip.NomeRegra = " & Funcoes.aspas(NomeRegraConversaoIPI)
                    SQL += " and rip.CFOP	    = i.CFOPItem"
                    SQL += " and rip.CST	    = i.TributacaoIPI"
                    SQL += " and rip.Aplicacao = isnull(i.UsoNFEntrada,'" & Replace(DefaulUsoNFEntrada, "'", "''") & "') )"

                    SQL += " left join TORROREXRegrasConvCFOP AS rpi (nolock)"
                    SQL += " ON (rpi.TipoImposto = 'PIS/COFINS'"
                    SQL += " and rpi.NomeRegra = " & Funcoes.aspas(NomeRegraConversaoPISCOFINS)
                    SQL += " and rpi.CFOP	    = i.CFOPItem"
                    SQL += " and rpi.CST	    = i.TributacaoPIS"
                    SQL += " and rpi.Aplicacao  = isnull(i.UsoNFEntrada,'" & Replace(DefaulUsoNFEntrada, "'", "''") & "') )"

                    ' Produtos is joined on the item's CodigoProdutoEfetivado within the same
                    ' CaixaEntrada. Later code treats an empty DescricaoProduto as "no product"
                    ' and falls back to the CaixaEntrada default rates.
                    SQL += " left join Produtos AS prd (nolock)"
                    SQL += " ON (prd.CaixaEntrada =  i.CaixaEntrada"
                    SQL += " and prd.Produto = isnull(i.CodigoProdutoEfetivado,'') )"
                End If

                SQL += " where i.Serie  = " & Funcoes.aspas(Serie)
                SQL += " and i.Numero   = " & Val(Numero)

                If MySettingsNotaFiscalSQL = "S" Then
                    SQL += " and i.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                End If
                ' This filter uses CNPJCPFEmitente as possibly overwritten by the RFDNFE lookup
                ' above.
                If Not CNPJCPFEmitente.Trim.Length = 0 Then
                    SQL += " and i.CNPJCPFEmitente = " & Funcoes.aspas(CNPJCPFEmitente)
                End If

                ' Ordering by Sequencial keeps TabItens in item order; the CFOP copy after the
                ' loop takes row 0.
                SQL += " order by i.Sequencial"

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                ' One TabItens row per item. Text columns use Val after replacing ',' and numeric
                ' columns use Format directly; unit values keep six decimals (ValUni) and
                ' quantities four.
                While RS.Read
                    dr = TabelaItens.NewRow

                    dr("OrigemMercadoria") = Funcoes.ParseCharXML(RS("OrigemMercadoria").ToString.Trim, Trocar)
                    dr("Tributacao") = Funcoes.ParseCharXML(RS("Tributacao").ToString.Trim, Trocar)
                    dr("ICMS") = Format(Val(RS("ICMS").ToString.Trim.Replace(",", ".")), "#0.00")
                    dr("Descricao") = Funcoes.ParseCharXML(RS("Descricao").ToString.Trim, Trocar)
                    dr("Unidade") = Funcoes.ParseCharXML(RS("Unidade").ToString.Trim, Trocar)
                    dr("Qtde") = Format(RS("Qtde"), "######0.0000")
                    dr("ValUni") = Format(RS("ValUni"), "##########0.000000")
                    dr("ValTot") = Format(RS("ValTot"), "###########0.00")

                    dr("IPI") = Format(RS("IPI"), "#0.00")
                    dr("ValorIPI") = Format(RS("ValorIPI"), "###########0.00")
                    dr("pDevolIPI") = Format(Val(RS("pDevolIPI").ToString.Trim.Replace(",", ".")), "#0.00")
                    dr("vIPIDevol") = Format(Val(RS("vIPIDevol").ToString.Trim.Replace(",", ".")), "###########0.00")
                    dr("CFOPItem") = Funcoes.ParseCharXML(RS("CFOPItem").ToString.Trim, Trocar)
                    ' An item without its own CFOP inherits the header CFOP read earlier.
                    If dr("CFOPItem").ToString.Trim = "" Then dr("CFOPItem") = CFOP

                    If Not NFP Then

                        dr("CEST") = RS("CEST").ToString.Trim
                        dr("AliqIVA") = Format(Val(RS("AliqIVA").ToString.Trim.Replace(",", ".")), "#0.00")
                        dr("ICMSSubs") = Format(Val(RS("ICMSSubs").ToString.Trim.Replace(",", ".")), "#0.00")

                        dr("NCM") = Funcoes.ParseCharXML(RS("NCM").ToString.Trim, Trocar)

                        dr("ReducaoBaseICMS") = Format(Val(RS("ReducaoBaseICMS").ToString.Replace(",", ".")), "#0.00")
                        dr("ReducaoBaseICMSSubs") = Format(Val(RS("ReducaoBaseICMSSubs").ToString.Replace(",", ".")), "#0.00")

                        ' The description is built from the raw Tributacao and BaseCalculoICMS
                        ' codes and then passed through ParseCharXML like the other text columns.
                        dr("BaseCalculoICMS") = Funcoes.ParseCharXML(ArquivoNFE.RetornoDescricaoBaseCalculoICMS(RS("Tributacao").ToString.Trim, RS("BaseCalculoICMS").ToString.Trim), Trocar)
                        dr("TributacaoIPI") = Funcoes.ParseCharXML(RS("TributacaoIPI").ToString.Trim, Trocar)
                        dr("TributacaoPIS") = Funcoes.ParseCharXML(RS("TributacaoPIS").ToString.Trim, Trocar)
                        dr("TributacaoCOFINS") = Funcoes.ParseCharXML(RS("TributacaoCOFINS").ToString.Trim, Trocar)
                        ' Descricao2 repeats Descricao and exists only in detailed mode.
                        If ModeloDocumentoNFe Then dr("Descricao2") = Funcoes.ParseCharXML(RS("Descricao").ToString.Trim, Trocar)

                        dr("ValorBaseICMS") = Format(Val(RS("ValorBaseICMS").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorICMS") = Format(Val(RS("ValorICMS").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorBaseICMSSubs") = Format(Val(RS("ValorBaseICMSSubs").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorICMSSubs") = Format(Val(RS("ValorICMSSubs").ToString.Replace(",", ".")), "###########0.00")
                        dr("vICMSDeson") = Format(Val(RS("vICMSDeson").ToString.Replace(",", ".")), "###########0.00")
                        ' A stored motDesICMS of "0" is shown blank; any other value is kept as
                        ' read.
                        dr("motDesICMS") = IIf(RS("motDesICMS").ToString.Trim = "0", "", RS("motDesICMS").ToString.Trim)
                        dr("AliqCredICMSSimplesNac") = Format(Val(RS("AliqCredICMSSimplesNac").ToString.Replace(",", ".")), "#0.00")
                        dr("ValorCredICMSSimplesNac") = Format(Val(RS("ValorCredICMSSimplesNac").ToString.Replace(",", ".")), "###########0.00")

                        dr("vBCUFDest") = Format(Val(RS("vBCUFDest").ToString.Replace(",", ".")), "###########0.00")
                        dr("pFCPUFDest") = Format(Val(RS("pFCPUFDest").ToString.Replace(",", ".")), "#0.00")
                        dr("pICMSUFDest") = Format(Val(RS("pICMSUFDest").ToString.Replace(",", ".")), "#0.00")
                        dr("pICMSInter") = Format(Val(RS("pICMSInter").ToString.Replace(",", ".")), "#0.00")
                        dr("pICMSInterPart") = Format(Val(RS("pICMSInterPart").ToString.Replace(",", ".")), "#0.00")
                        dr("vFCPUFDest") = Format(Val(RS("vFCPUFDest").ToString.Replace(",", ".")), "###########0.00")
                        dr("vICMSUFDest") = Format(Val(RS("vICMSUFDest").ToString.Replace(",", ".")), "###########0.00")
                        dr("vICMSUFRemet") = Format(Val(RS("vICMSUFRemet").ToString.Replace(",", ".")), "###########0.00")

                        dr("pRedBCEfet") = Format(Val(RS("pRedBCEfet").ToString.Replace(",", ".")), "###########0.00")
                        dr("vBCEfet") = Format(Val(RS("vBCEfet").ToString.Replace(",", ".")), "###########0.00")
                        dr("pICMSEfet") = Format(Val(RS("pICMSEfet").ToString.Replace(",", ".")), "###########0.00")
                        dr("vICMSEfet") = Format(Val(RS("vICMSEfet").ToString.Replace(",", ".")), "###########0.00")

                        dr("vBCSTRet") = Format(Val(RS("vBCSTRet").ToString.Replace(",", ".")), "###########0.00")
                        dr("vICMSSTRet") = Format(Val(RS("vICMSSTRet").ToString.Replace(",", ".")), "###########0.00")
                        dr("vICMSSubstituto") = Format(Val(RS("vICMSSubstituto").ToString.Replace(",", ".")), "###########0.00")

                        ' PIS and COFINS rates keep four decimals, while their bases and amounts
                        ' keep two.
                        dr("PIS") = Format(Val(RS("PIS").ToString.Replace(",", ".")), "###########0.0000")
                        dr("vBCPis") = Format(Val(RS("vBCPis").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorPIS") = Format(Val(RS("ValorPIS").ToString.Replace(",", ".")), "###########0.00")
                        dr("COFINS") = Format(Val(RS("COFINS").ToString.Replace(",", ".")), "###########0.0000")
                        dr("vBCCofins") = Format(Val(RS("vBCCofins").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorCOFINS") = Format(Val(RS("ValorCOFINS").ToString.Replace(",", ".")), "###########0.00")

                        dr("ISS") = Format(Val(RS("ISS").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorISS") = Format(Val(RS("ValorISS").ToString.Replace(",", ".")), "###########0.00")

                        dr("CodigoServicoISS") = Funcoes.ParseCharXML(RS("CodigoServicoISS").ToString.Trim, Trocar)
                        dr("SitTribISSQN") = Funcoes.ParseCharXML(RS("SitTribISSQN").ToString.Trim, Trocar)

                        dr("TipoItem") = Funcoes.ParseCharXML(RS("TipoItem").ToString.Trim, Trocar)
                        dr("CodigoProduto") = Funcoes.ParseCharXML(RS("CodigoProduto").ToString.Trim, Trocar)
                        dr("EAN") = Funcoes.ParseCharXML(RS("EAN").ToString.Trim, Trocar)
                        dr("EANTrib") = Funcoes.ParseCharXML(RS("EANTrib").ToString.Trim, Trocar)
                        dr("RateioOutras") = Format(Val(RS("RateioOutras").ToString.Replace(",", ".")), "###########0.00")

                        dr("ValorBaseII") = Format(Val(RS("ValorBaseII").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorDespAdu") = Format(Val(RS("ValorDespAdu").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorII") = Format(Val(RS("ValorII").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorIOFII") = Format(Val(RS("ValorIOFII").ToString.Replace(",", ".")), "###########0.00")

                        dr("infAdProd") = Funcoes.ParseCharXML(RS("infAdProd").ToString.Trim, Trocar)
                        dr("ValorFreteItem") = Format(Val(RS("ValorFreteItem").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorSeguroItem") = Format(Val(RS("ValorSeguroItem").ToString.Replace(",", ".")), "###########0.00")
                        dr("ValorOutrasItem") = Format(Val(RS("ValorOutrasItem").ToString.Replace(",", ".")), "###########0.00")
                        dr("DescontoItem") = Format(Val(RS("DescontoItem").ToString.Replace(",", ".")), "###########0.00")

                        dr("DadosDI") = Funcoes.ParseCharXML(RS("DadosDI").ToString.Trim, Trocar)
                        dr("xPed") = Funcoes.ParseCharXML(RS("xPed").ToString.Trim, Trocar)
                        ' nItemPed is formatted as a whole number without comma replacement, so a
                        ' stored "12,7" yields 12.
                        dr("nItemPed") = Format(Val(RS("nItemPed").ToString.Trim), "#####0")

                        dr("FCI") = Funcoes.ParseCharXML(RS("FCI").ToString.Trim, Trocar)

                        dr("vBCFCP") = Format(Val(RS("vBCFCP").ToString.Replace(",", ".")), "###########0.00")
                        dr("vBCFCPST") = Format(Val(RS("vBCFCPST").ToString.Replace(",", ".")), "###########0.00")
                        dr("pFCP") = Format(Val(RS("pFCP").ToString.Replace(",", ".")), "###########0.00")
                        dr("pFCPST") = Format(Val(RS("pFCPST").ToString.Replace(",", ".")), "###########0.00")
                        dr("vFCP") = Format(Val(RS("vFCP").ToString.Replace(",", ".")), "###########0.00")
                        dr("vFCPST") = Format(Val(RS("vFCPST").ToString.Replace(",", ".")), "###########0.00")

                        dr("uTrib") = Funcoes.ParseCharXML(RS("uTrib").ToString.Trim, Trocar)
                        dr("qTrib") = Format(Val(RS("qTrib").ToString.Replace(",", ".")), "###########0.00")
                        dr("vUnTrib") = Format(Val(RS("vUnTrib").ToString.Replace(",", ".")), "###########0.00")
                        dr("IndTot") = Funcoes.ParseCharXML(RS("IndTot").ToString.Trim, Trocar)
                        dr("ModBCST") = Funcoes.ParseCharXML(RS("ModBCST").ToString.Trim, Trocar)
                        dr("pDirf") = Format(Val(RS("pDirf").ToString.Replace(",", ".")), "###########0.00")

                        dr("ICMSPart") = Format(Val(RS("ICMSPart").ToString.Replace(",", ".")), "###########0.00")
                        dr("vBCSTDest") = Format(Val(RS("vBCSTDest").ToString.Replace(",", ".")), "###########0.00")
                        dr("vICMSSTDest") = Format(Val(RS("vICMSSTDest").ToString.Replace(",", ".")), "###########0.00")


                        ' Adds this item's FCP values to the note-level fields. Each sum is a
                        ' Double stored back as text in the current culture, which is why the next
                        ' read replaces ',' again. For example, 10.5 and 2.25 accumulate to 12.75.
                        BaseICMSFCP = Val(BaseICMSFCP.ToString.Replace(",", ".")) + Val(RS("vBCFCP").ToString.Replace(",", "."))
                        BaseICMSSubsFCP = Val(BaseICMSSubsFCP.ToString.Replace(",", ".")) + Val(RS("vBCFCPST").ToString.Replace(",", "."))
                        ValorICMSFCP = Val(ValorICMSFCP.ToString.Replace(",", ".")) + Val(RS("vFCP").ToString.Replace(",", "."))
                        ValorICMSSubsFCP = Val(ValorICMSSubsFCP.ToString.Replace(",", ".")) + Val(RS("vFCPST").ToString.Replace(",", "."))

                        dr("cBarra") = Funcoes.ParseCharXML(RS("cBarra").ToString.Trim, Trocar)
                        dr("cBarraTrib") = Funcoes.ParseCharXML(RS("cBarraTrib").ToString.Trim, Trocar)

                        dr("pFCPDif") = Format(Val(RS("pFCPDif").ToString.Replace(",", ".")), "###########0.00")
                        dr("vFCPDif") = Format(Val(RS("vFCPDif").ToString.Replace(",", ".")), "###########0.00")
                        dr("vFCPEfet") = Format(Val(RS("vFCPEfet").ToString.Replace(",", ".")), "###########0.00")

                        dr("indSomaPISST") = Funcoes.ParseCharXML(RS("indSomaPISST").ToString.Trim, Trocar)
                        dr("indSomaCOFINSST") = Funcoes.ParseCharXML(RS("indSomaCOFINSST").ToString.Trim, Trocar)
                        dr("vICMSSTDeson") = Format(Val(RS("vICMSSTDeson").ToString.Replace(",", ".")), "###########0.00")
                        dr("motDesICMSST") = Funcoes.ParseCharXML(RS("motDesICMSST").ToString.Trim, Trocar)
                        dr("tpViaTransp") = Funcoes.ParseCharXML(RS("tpViaTransp").ToString.Trim, Trocar)
                        dr("nDraw") = Funcoes.ParseCharXML(RS("nDraw").ToString.Trim, Trocar)
                        dr("cAgreg") = Funcoes.ParseCharXML(RS("cAgreg").ToString.Trim, Trocar)


                        If ModeloDocumentoNFe Then
                            dr("DadosMedicamento") = Funcoes.ParseCharXML(RS("DadosMedicamento").ToString.Trim, Trocar)
                            ' A blank indTot defaults to "1".
                            dr("indTot") = IIf(RS("indTot").ToString.Trim.Length = 0, "1", RS("indTot").ToString.Trim)
                            dr("vTotTrib") = Format(Val(RS("vTotTrib").ToString.Replace(",", ".")), "###########0.00")
                            dr("Tanques") = Funcoes.ParseCharXML(RS("Tanques").ToString.Trim, Trocar)
                            dr("Sequencial") = RS("Sequencial").ToString.Trim
                            dr("UsoItem") = RS("UsoNFEntrada").ToString.Trim
                            ' Any detailed-mode item with tank data makes the method load the C171
                            ' tank rows later, provided conversion rules are active on an entry
                            ' note.
                            If Not RS("Tanques").ToString.Trim.Length = 0 Then GridMedicamento = True
                        End If

                        If TipoEntrada And ModeloDocumentoNFe Then
                            dr("CodigoProdutoEfetivado") = Funcoes.ParseCharXML(RS("CodigoProdutoEfetivado").ToString.Trim, Trocar)
                            ' The stock conversion factor keeps six decimals: "2,5" becomes
                            ' 2.500000.
                            dr("FatorConvEstoque") = Format(Val(RS("FatorConvEstoque").ToString.Replace(",", ".")), "#0.000000")
                        End If

                    End If

                    ' These run for every item. For not-NFP notes they overwrite the formatted
                    ' values written above, so uTrib through vICMSSTDest, the three FCP ST
                    ' retained columns and vICMSDeson end up as trimmed database text. In NFP mode
                    ' they are the only writes to these columns.
                    dr("uTrib") = RS("uTrib").ToString.Trim
                    dr("qTrib") = RS("qTrib").ToString.Trim
                    dr("vUnTrib") = RS("vUnTrib").ToString.Trim
                    dr("IndTot") = RS("IndTot").ToString.Trim
                    dr("ModBCST") = RS("ModBCST").ToString.Trim
                    dr("pDirf") = RS("pDirf").ToString.Trim
                    If Not NFP Then dr("vBCFCPSTRet") = RS("vBCFCPSTRet").ToString.Trim
                    If Not NFP Then dr("pFCPSTRet") = RS("pFCPSTRet").ToString.Trim
                    If Not NFP Then dr("vFCPSTRet") = RS("vFCPSTRet").ToString.Trim
                    dr("ICMSPart") = RS("ICMSPart").ToString.Trim
                    dr("vBCSTDest") = RS("vBCSTDest").ToString.Trim

                    dr("vICMSSTDest") = RS("vICMSSTDest").ToString.Trim
                    If Not NFP Then dr("vICMSDeson") = RS("vICMSDeson").ToString.Trim
                    ' Rule conversion for entry notes. UsoNFEntrada falls back to
                    ' DefaulUsoNFEntrada, the original codes are saved, and then the CFOP, ICMS,
                    ' IPI, PIS and COFINS codes are replaced by the rule targets. Because the rule
                    ' joins are LEFT joins, an item with no matching rule ends up with empty codes
                    ' here.
                    If ComRegrasConversao And TipoEntrada Then
                        dr("UsoNFEntrada") = Funcoes.ParseCharXML(RS("UsoNFEntrada").ToString.Trim, Trocar)
                        If dr("UsoNFEntrada").ToString.Trim.Length = 0 Then dr("UsoNFEntrada") = DefaulUsoNFEntrada

                        dr("CFOPOriginal") = dr("CFOPItem").ToString.Trim
                        dr("CSTICMSOriginal") = dr("Tributacao").ToString.Trim
                        dr("CSTIPIOriginal") = dr("TributacaoIPI").ToString.Trim
                        dr("CSTPISOriginal") = dr("TributacaoPIS").ToString.Trim
                        dr("CSTCOFINSOriginal") = dr("TributacaoCOFINS").ToString.Trim

                        dr("TributacaoPIS") = RS("CSTParaPISCofins").ToString.Trim
                        dr("TributacaoCOFINS") = RS("CSTParaPISCofins").ToString.Trim
                        ' With GGET = "S" and a matched product, the product's CST replaces the
                        ' PIS/COFINS rule target for both taxes.
                        If Not RS("DescricaoProduto").ToString.Trim.Length = 0 And GGET = "S" Then
                            dr("TributacaoPIS") = RS("CSTProduto").ToString.Trim
                            dr("TributacaoCOFINS") = RS("CSTProduto").ToString.Trim
                        End If

                        dr("CFOPItem") = RS("CFOPPara").ToString.Trim
                        dr("Tributacao") = RS("CSTParaICMS").ToString.Trim
                        dr("CodContIntegracao") = RS("CodContIntegracao").ToString.Trim
                        dr("CodContAux1") = RS("CodContAux1").ToString.Trim
                        dr("TributacaoIPI") = RS("CSTParaIPI").ToString.Trim

                        Dim UsoNF As String = dr("UsoNFEntrada").ToString
                        Dim BaseCalculoPisCofins As String = ""
                        Dim aliqPis As String = ""
                        Dim AliqCofins As String = ""
                        ' Rates come from the matched product, otherwise from the CaixaEntrada
                        ' defaults. They are formatted 000.0000 with '.' forced as the separator,
                        ' so 1.65 becomes "001.6500".
                        If RS("DescricaoProduto").ToString.Trim.Length = 0 Then
                            aliqPis = Format(Val(RS("AliqPISDefault").ToString.Trim.Replace(",", ".")), "000.0000").Replace(",", ".")
                            AliqCofins = Format(Val(RS("AliqCOFINSDefault").ToString.Trim.Replace(",", ".")), "000.0000").Replace(",", ".")
                        Else
                            aliqPis = Format(Val(RS("AliqPISProduto").ToString.Trim.Replace(",", ".")), "000.0000").Replace(",", ".")
                            AliqCofins = Format(Val(RS("AliqCOFINSProduto").ToString.Trim.Replace(",", ".")), "000.0000").Replace(",", ".")
                        End If

                        ' For a non-zero origin with use "4", the base is derived back from the
                        ' stored COFINS amount and the COFINS rate, and both amounts are
                        ' recomputed with zero padding. ValorCOFINS 76.00 at 7.6% gives a base of
                        ' 1000.00, PIS at 1.65% becomes 00000000016.50 and COFINS 00000000076.00.
                        ' This path needs a non-zero COFINS rate. It writes no
                        ' BaseCalculoPisCofins and skips the credit-flag checks, which sit in the
                        ' Else branch.
                        If Not dr("OrigemMercadoria").ToString.Trim = "0" And UsoNF = "4" Then
                            BaseCalculoPisCofins = Format(Val(dr("ValorCOFINS").ToString.Trim.Replace(",", ".")) / Val(AliqCofins.Trim.Replace(",", ".")) * 100, "00000000000.00").Replace(",", ".")
                            dr("PIS") = Format(Val(aliqPis.Replace(",", ".")), "###########0.0000")
                            dr("ValorPIS") = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) * Val(aliqPis.Trim.Replace(",", ".")) / 100, "00000000000.00").Replace(",", ".")
                            dr("COFINS") = Format(Val(AliqCofins.Trim.Replace(",", ".")), "000.0000").Replace(",", ".")
                            dr("ValorCOFINS") = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) * Val(AliqCofins.Trim.Replace(",", ".")) / 100, "00000000000.00").Replace(",", ".")
                        Else
                            ' Uses "1", "2" and "6" sum ValTot, freight, insurance and other
                            ' charges minus discount; use "3" also adds the item ICMS, and any
                            ' other use takes ValTot alone. Example for use "1": 100.00 + 10.00 +
                            ' 2.00 + 3.00 − 5.00 = 110.00. Every step is reformatted with '.' so
                            ' the next Val reads it correctly.
                            If UsoNF = "1" Then
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValTot").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorFreteItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorSeguroItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorOutrasItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) - Val(dr("DescontoItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ElseIf UsoNF = "2" Or UsoNF = "6" Then
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValTot").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorFreteItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorSeguroItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorOutrasItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) - Val(dr("DescontoItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ElseIf UsoNF = "3" Then
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValTot").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorICMS").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorFreteItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorSeguroItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorOutrasItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) - Val(dr("DescontoItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            ElseIf UsoNF = "6" Then
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValTot").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorFreteItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorSeguroItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) + Val(dr("ValorOutrasItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                                BaseCalculoPisCofins = Format(Val(BaseCalculoPisCofins.Trim.Replace(",", ".")) - Val(dr("DescontoItem").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            Else
                                BaseCalculoPisCofins = Format(Val(dr("ValTot").ToString.Trim.Replace(",", ".")), "00000000000.00").Replace(",", ".")
                            End If
                            ' This is a text comparison. Codes sorting below "70", such as "01" or
                            ' "50" and the empty code left by an unmatched rule, get the base,
                            ' rates and amounts; "70" and above get the literal text 0,00.
                            ' Example: a base of 200.00 at 1.65% and 7.60% gives PIS 3.30 and
                            ' COFINS 15.20.
                            If dr("TributacaoPIS") < "70" Then
                                dr("BaseCalculoPisCofins") = Format(Val(BaseCalculoPisCofins.Replace(",", ".")), "###########0.00")
                                dr("PIS") = Format(Val(aliqPis.Replace(",", ".")), "###########0.0000")
                                dr("ValorPIS") = Format(Val(BaseCalculoPisCofins.Replace(",", ".")) * Val(aliqPis.Replace(",", ".")) / 100, "###########0.00")
                                dr("COFINS") = Format(Val(AliqCofins.Replace(",", ".")), "###########0.0000")
                                dr("ValorCOFINS") = Format(Val(BaseCalculoPisCofins.ToString.Replace(",", ".")) * Val(AliqCofins.Replace(",", ".")) / 100, "###########0.00")
                            Else
                                dr("BaseCalculoPisCofins") = "0,00"
                                dr("PIS") = "0,00"
                                dr("COFINS") = "0,00"
                                dr("ValorPIS") = "0,00"
                                dr("ValorCOFINS") = "0,00"
                            End If
                            ' A rule with RF_TomarCreditoICMS "N" zeroes the item's ICMS columns
                            ' and also the header BaseICMS and ValorICMS fields, so one such item
                            ' clears the note-level ICMS totals. The IPI and PIS/COFINS flags
                            ' below act the same way on their columns and on TotalIPI, TotalPIS
                            ' and TotalCOFINS. PIS/COFINS are cleared when either of their two
                            ' flags is "N".
                            If RS("RF_TomarCreditoICMS").ToString.Trim = "N" Then
                                dr("ICMS") = Format(Val(0), "#0.00")
                                dr("BaseCalculoICMS") = Format(Val(0), "#0.00")
                                dr("ValorBaseICMS") = Format(Val(0), "#0.00")
                                dr("ValorICMS") = Format(Val(0), "#0.00")
                                BaseICMS = Format(Val(0), "#0.00")
                                ValorICMS = Format(Val(0), "#0.00")
                            End If
                            If RS("RF_TomarCreditoIPI").ToString.Trim = "N" Then
                                dr("IPI") = Format(Val(0), "#0.00")
                                dr("ValorIPI") = Format(Val(0), "#0.00")

                                TotalIPI = Format(Val(0), "#0.00")
                            End If
                            If RS("RF_TomarCreditoPIS").ToString.Trim = "N" Or RS("RF_TomarCreditoCOFINS").ToString.Trim = "N" Then
                                dr("BaseCalculoPisCofins") = "0,00"
                                dr("PIS") = "0,00"
                                dr("COFINS") = "0,00"
                                dr("ValorPIS") = "0,00"
                                dr("ValorCOFINS") = "0,00"
                                TotalPIS = Format(Val(0), "#0.00")
                                TotalCOFINS = Format(Val(0), "#0.00")

                            End If
                        End If
                    End If

                    ' The free observation columns are copied as trimmed text in every mode.
                    dr("ObsLivreCont") = RS("ObsLivreCont").ToString.Trim
                    dr("ObsLivreFisco") = RS("ObsLivreFisco").ToString.Trim

                    TabelaItens.Rows.Add(dr)
                End While

                RS.Close()
                ' DataTableCollection.Add rejects a duplicate name, so the caller's DataSetItens
                ' must not already hold a table named TabItens.
                DataSetItens.Tables.Add(TabelaItens)
            End If

            ' Closes the header reader on the path where no header row matched. After the normal
            ' path RS already refers to the closed item reader.
            RS.Close()

            ' Formats the accumulated FCP totals to two decimals. Fields that were never added to
            ' stay at 0.00, because Val of an empty string is 0.
            BaseICMSFCP = Format(Val(BaseICMSFCP.ToString.Replace(",", ".")), "###########0.00")
            BaseICMSSubsFCP = Format(Val(BaseICMSSubsFCP.ToString.Replace(",", ".")), "###########0.00")
            ValorICMSFCP = Format(Val(ValorICMSFCP.ToString.Replace(",", ".")), "###########0.00")
            ValorICMSSubsFCP = Format(Val(ValorICMSSubsFCP.ToString.Replace(",", ".")), "###########0.00")

            ' With rules on an entry note, the header CFOP becomes the converted CFOPItem of the
            ' first item. With no item rows, the header value stays.
            If ComRegrasConversao And TipoEntrada Then
                If DataSetItens.Tables.Count > 0 AndAlso DataSetItens.Tables(0).Rows.Count > 0 Then CFOP = DataSetItens.Tables(0).Rows(0).Item("CFOPItem").ToString().Trim()

                ' Tank rows are loaded only in detailed mode when some item carried Tanques. C171
                ' is filtered by CaixaEntrada, the emitter as COD_PART, serie and number, plus
                ' fixed literal values for IND_OPER, IND_EMIT, COD_MOD and COD_SIT. Numero is
                ' compared as text here rather than through Val, so its digits must match NUM_DOC
                ' exactly.
                If ModeloDocumentoNFe And GridMedicamento Then
                    Dim Tab As New DataTable("TabTanques")

                    Tab.Columns.Add("NUM_ITEM")
                    Tab.Columns.Add("COD_ITEM")
                    Tab.Columns.Add("NUM_TANQUE")
                    Tab.Columns.Add("QTDE")

                    SQL = "SELECT * FROM C171 with (nolock)"
                    SQL += " WHERE CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                    SQL += " AND IND_OPER = " & Funcoes.aspas("0")
                    SQL += " AND IND_EMIT = " & Funcoes.aspas("1")
                    SQL += " AND COD_PART = " & Funcoes.aspas(CNPJCPFEmitente)
                    SQL += " AND COD_MOD = " & Funcoes.aspas("55")
                    SQL += " AND COD_SIT = " & Funcoes.aspas("0")
                    SQL += " AND SER = " & Funcoes.aspas(Serie)
                    SQL += " AND NUM_DOC = " & Funcoes.aspas(Numero)

                    cmd.CommandText = SQL
                    RS = cmd.ExecuteReader
                    While RS.Read
                        dr = Tab.NewRow

                        dr("NUM_ITEM") = RS("NUM_ITEM").ToString.Trim
                        dr("COD_ITEM") = RS("COD_ITEM").ToString.Trim
                        dr("NUM_TANQUE") = RS("NUM_TANQUE").ToString.Trim
                        ' Tank quantities keep three decimals after the ',' to '.' conversion.
                        dr("QTDE") = Format(Val(RS("Qtde").ToString.Trim.Replace(",", ".")), "#0.000")

                        Tab.Rows.Add(dr)
                    End While

                    RS.Close()
                    ' As with TabItens, DataSetTanques must not already contain a TabTanques
                    ' table.
                    DataSetTanques.Tables.Add(Tab)

                End If
            End If

        Catch objectError As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & objectError.Message)
        Catch exceptionError As Exception
            Throw New Exception("Mensagem do Processamento: " & exceptionError.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try


    End Sub
    ''' <summary>
    ''' Defines the item grid's columns by hand, each with a DataPropertyName equal to a TabItens
    ''' column name, so binding TabItens fills them by name. Visible columns depend on NFP and
    ''' ExecutandoRaldaTor, while TabItens columns depend on ModeloDocumentoNFe and TipoEntrada; a
    ''' grid column whose name the bound table lacks shows no data.
    ''' </summary>
    Public Sub CriaColunasDataGridItens(ByRef DataGridItens As DataGridView, ByVal NFP As Boolean, ByVal ExecutandoRaldaTor As Boolean)

        ' Unbinds before clearing, for the same reason as in PopulaGridNotas.
        DataGridItens.DataSource = Nothing
        DataGridItens.Rows.Clear()
        DataGridItens.Columns.Clear()

        Dim ArquivoNFE As New ArquivoNFE()
        If Not NFP Then

            ' Item type is a combo column whose display texts Produto and Serviço map to the
            ' stored values P and S through ComboItem's getText/getValue members. A TipoItem value
            ' outside these two raises the grid's DataError event.
            Dim Combo As New DataGridViewComboBoxColumn
            Dim MyItem As New ComboItem
            MyItem.add("Produto", "P")
            MyItem.add("Serviço", "S")
            MyItem.BindComboBoxCell(Combo)
            Combo.Name = "TipoItem"
            Combo.HeaderText = "(*) Tipo Item"
            Combo.DisplayMember = "getText"
            Combo.ValueMember = "getValue"
            Combo.DataPropertyName = "TipoItem"
            DataGridItens.Columns.Add(Combo)
            ' The column is looked up by its Name, which must equal "TipoItem"; DataPropertyName
            ' is assigned again here with the same value.
            DataGridItens.Columns("TipoItem").DataPropertyName = "TipoItem"

            DataGridItens.Columns.Add("CodigoProduto", "Codigo")
            DataGridItens.Columns("CodigoProduto").DataPropertyName = "CodigoProduto"
            DataGridItens.Columns.Add("EAN", "EAN/GTIN")
            DataGridItens.Columns("EAN").DataPropertyName = "EAN"

            DataGridItens.Columns.Add("cBarra", "cBarra")
            DataGridItens.Columns("cBarra").DataPropertyName = "cBarra"

            DataGridItens.Columns.Add("EANTrib", "EAN Tributável")
            DataGridItens.Columns("EANTrib").DataPropertyName = "EANTrib"

            DataGridItens.Columns.Add("cBarraTrib", "cBarraTrib")
            DataGridItens.Columns("cBarraTrib").DataPropertyName = "cBarraTrib"

            DataGridItens.Columns.Add("NCM", "NCM")
            DataGridItens.Columns("NCM").DataPropertyName = "NCM"
        End If
        DataGridItens.Columns.Add("Descricao", "(*) Descrição do Item")
        DataGridItens.Columns("Descricao").DataPropertyName = "Descricao"
        DataGridItens.Columns.Add("Unidade", "(*) Unidade")
        DataGridItens.Columns("Unidade").DataPropertyName = "Unidade"
        DataGridItens.Columns.Add("uTrib", "(*) Unidade Trib")
        DataGridItens.Columns("uTrib").DataPropertyName = "uTrib"

        DataGridItens.Columns.Add("Qtde", "(*) Qtde")
        DataGridItens.Columns("Qtde").DataPropertyName = "Qtde"

        DataGridItens.Columns.Add("qTrib", "(*) Qtde Trib")
        DataGridItens.Columns("qTrib").DataPropertyName = "qTrib"

        DataGridItens.Columns.Add("ValUni", "(*) Valor Unit.")
        DataGridItens.Columns("ValUni").DataPropertyName = "ValUni"
        DataGridItens.Columns.Add("vUnTrib", "(*) Valor Unit. Trib")
        DataGridItens.Columns("vUnTrib").DataPropertyName = "vUnTrib"
        DataGridItens.Columns.Add("ValTot", "Valor Total")
        DataGridItens.Columns("ValTot").DataPropertyName = "ValTot"
        DataGridItens.Columns.Add("CFOPItem", "CFOP")
        DataGridItens.Columns("CFOPItem").DataPropertyName = "CFOPItem"

        Dim ComboOrigem As New DataGridViewComboBoxColumn
        ' The origin and ICMS code combos get their items from Funcoes helpers. Their value
        ' members must match the OrigemMercadoria and Tributacao text stored in TabItens.
        Funcoes.CriaComboOrigemMercadoria(ComboOrigem, Nothing)
        ComboOrigem.Name = "OrigemMercadoria"
        ComboOrigem.HeaderText = "(*) Origem Mercadoria"
        ComboOrigem.DisplayMember = "getText"
        ComboOrigem.ValueMember = "getValue"
        ComboOrigem.DataPropertyName = "OrigemMercadoria"
        DataGridItens.Columns.Add(ComboOrigem)
        DataGridItens.Columns("OrigemMercadoria").DataPropertyName = "OrigemMercadoria"

        Dim ComboTributacao As New DataGridViewComboBoxColumn
        Funcoes.CriaComboTributacaoICMS(ComboTributacao, Nothing)
        ComboTributacao.Name = "Tributacao"
        ComboTributacao.HeaderText = "(*) Tributacao"
        ComboTributacao.DisplayMember = "getText"
        ComboTributacao.ValueMember = "getValue"
        ComboTributacao.DataPropertyName = "Tributacao"
        DataGridItens.Columns.Add(ComboTributacao)
        DataGridItens.Columns("Tributacao").DataPropertyName = "Tributacao"

        ' Descricao2 is shown only with ExecutandoRaldaTor; TabItens has that column only in
        ' detailed mode.
        If ExecutandoRaldaTor Then
            DataGridItens.Columns.Add("Descricao2", "(*) Descrição do Item")
            DataGridItens.Columns("Descricao2").DataPropertyName = "Descricao2"
        End If

        If Not NFP Then
            DataGridItens.Columns.Add("BaseCalculoICMS", "(*) Modalidade Base Calculo ICMS")
            DataGridItens.Columns("BaseCalculoICMS").DataPropertyName = "BaseCalculoICMS"
        End If
        DataGridItens.Columns.Add("ICMS", "(*) % ICMS")
        DataGridItens.Columns("ICMS").DataPropertyName = "ICMS"
        ' pDirf is shown in every mode, matching TabItens, where pDirf always exists.
        DataGridItens.Columns.Add("pDirf", "(*) % Diferimento")
        DataGridItens.Columns("pDirf").DataPropertyName = "pDirf"

        If Not NFP Then
            DataGridItens.Columns.Add("CEST", "CEST")
            DataGridItens.Columns("CEST").DataPropertyName = "CEST"

            DataGridItens.Columns.Add("AliqIVA", "% IVA")
            DataGridItens.Columns("AliqIVA").DataPropertyName = "AliqIVA"

            DataGridItens.Columns.Add("ICMSSubs", "% ICMS Subst")
            DataGridItens.Columns("ICMSSubs").DataPropertyName = "ICMSSubs"

            DataGridItens.Columns.Add("ReducaoBaseICMS", "% Red. ICMS")
            DataGridItens.Columns("ReducaoBaseICMS").DataPropertyName = "ReducaoBaseICMS"

            DataGridItens.Columns.Add("ReducaoBaseICMSSubs", "% Red. ICMS Subst")
            DataGridItens.Columns("ReducaoBaseICMSSubs").DataPropertyName = "ReducaoBaseICMSSubs"

            DataGridItens.Columns.Add("ValorBaseICMS", "Valor Base ICMS")
            DataGridItens.Columns("ValorBaseICMS").DataPropertyName = "ValorBaseICMS"
            DataGridItens.Columns.Add("ValorICMS", "Valor ICMS")
            DataGridItens.Columns("ValorICMS").DataPropertyName = "ValorICMS"
            DataGridItens.Columns.Add("ValorBaseICMSSubs", "Valor Base ICMS Subst")
            DataGridItens.Columns("ValorBaseICMSSubs").DataPropertyName = "ValorBaseICMSSubs"
            DataGridItens.Columns.Add("ValorICMSSubs", "Valor ICMS Subst")
            DataGridItens.Columns("ValorICMSSubs").DataPropertyName = "ValorICMSSubs"
            DataGridItens.Columns.Add("vBCSTDest", "Valor Base ICMS ST UF Destino")
            DataGridItens.Columns("vBCSTDest").DataPropertyName = "vBCSTDest"
            DataGridItens.Columns.Add("vICMSSTDest", "Valor ICMS ST UF Destino")
            DataGridItens.Columns("vICMSSTDest").DataPropertyName = "vICMSSTDest"
            DataGridItens.Columns.Add("vICMSDeson", "ICMS Desoneração")
            DataGridItens.Columns("vICMSDeson").DataPropertyName = "vICMSDeson"

            DataGridItens.Columns.Add("motDesICMS", "Motivo Desoneração")
            DataGridItens.Columns("motDesICMS").DataPropertyName = "motDesICMS"

            DataGridItens.Columns.Add("AliqCredICMSSimplesNac", "% Cred. ICMS SNac")
            DataGridItens.Columns("AliqCredICMSSimplesNac").DataPropertyName = "AliqCredICMSSimplesNac"
            DataGridItens.Columns.Add("ValorCredICMSSimplesNac", "Val. Cred. ICMS SNac")
            DataGridItens.Columns("ValorCredICMSSimplesNac").DataPropertyName = "ValorCredICMSSimplesNac"

            DataGridItens.Columns.Add("vICMSSTDeson", "vICMSSTDeson")
            DataGridItens.Columns("vICMSSTDeson").DataPropertyName = "vICMSSTDeson"

            DataGridItens.Columns.Add("motDesICMSST", "motDesICMSST")
            DataGridItens.Columns("motDesICMSST").DataPropertyName = "motDesICMSST"

            DataGridItens.Columns.Add("pFCPDif", "pFCPDif")
            DataGridItens.Columns("pFCPDif").DataPropertyName = "pFCPDif"

            DataGridItens.Columns.Add("vFCPDif", "vFCPDif")
            DataGridItens.Columns("vFCPDif").DataPropertyName = "vFCPDif"

            DataGridItens.Columns.Add("vFCPEfet", "vFCPEfet")
            DataGridItens.Columns("vFCPEfet").DataPropertyName = "vFCPEfet"

            DataGridItens.Columns.Add("vBCUFDest", "Base ICMS UF Dest")
            DataGridItens.Columns("vBCUFDest").DataPropertyName = "vBCUFDest"
            DataGridItens.Columns.Add("ICMSPart", "ICMSPart")
            DataGridItens.Columns("ICMSPart").DataPropertyName = "ICMSPart"
            DataGridItens.Columns.Add("pFCPUFDest", "% F.C.Pobreza UF Dest")
            DataGridItens.Columns("pFCPUFDest").DataPropertyName = "pFCPUFDest"
            DataGridItens.Columns.Add("pICMSUFDest", "% ICMS Interna UF Dest")
            DataGridItens.Columns("pICMSUFDest").DataPropertyName = "pICMSUFDest"
            DataGridItens.Columns.Add("pICMSInter", "% ICMS Interestadual")
            DataGridItens.Columns("pICMSInter").DataPropertyName = "pICMSInter"
            DataGridItens.Columns.Add("pICMSInterPart", "% Partilha ICMS Inter")
            DataGridItens.Columns("pICMSInterPart").DataPropertyName = "pICMSInterPart"
            DataGridItens.Columns.Add("vFCPUFDest", "Val. ICMS F.C.Pobreza Dest")
            DataGridItens.Columns("vFCPUFDest").DataPropertyName = "vFCPUFDest"
            DataGridItens.Columns.Add("vICMSUFDest", "Valor ICMS Interest UF Dest")
            DataGridItens.Columns("vICMSUFDest").DataPropertyName = "vICMSUFDest"

            DataGridItens.Columns.Add("pRedBCEfet", "% Red. da Base de Cálculo Efetiva")
            DataGridItens.Columns("pRedBCEfet").DataPropertyName = "pRedBCEfet"
            DataGridItens.Columns.Add("vBCEfet", "Valor Base de Cálculo Efetiva")
            DataGridItens.Columns("vBCEfet").DataPropertyName = "vBCEfet"
            DataGridItens.Columns.Add("pICMSEfet", "Alíquota ICMS Efetiva")
            DataGridItens.Columns("pICMSEfet").DataPropertyName = "pICMSEfet"
            DataGridItens.Columns.Add("vICMSEfet", "Valor ICMS Efetivo")
            DataGridItens.Columns("vICMSEfet").DataPropertyName = "vICMSEfet"

            DataGridItens.Columns.Add("ModBCST", "Modalidade da BC do ICMS ST")
            DataGridItens.Columns("ModBCST").DataPropertyName = "ModBCST"
            DataGridItens.Columns.Add("vBCSTRet", "Valor Base ICMS ST Ret.")
            DataGridItens.Columns("vBCSTRet").DataPropertyName = "vBCSTRet"
            DataGridItens.Columns.Add("vICMSSTRet", "Valor ICMS ST Ret.")
            DataGridItens.Columns("vICMSSTRet").DataPropertyName = "vICMSSTRet"
            DataGridItens.Columns.Add("vICMSSubstituto", " Valor do ICMS Próprio do Substituto")
            DataGridItens.Columns("vICMSSubstituto").DataPropertyName = "vICMSSubstituto"
            DataGridItens.Columns.Add("vICMSUFRemet", "Valor ICMS Interest UF Remet")
            DataGridItens.Columns("vICMSUFRemet").DataPropertyName = "vICMSUFRemet"

            DataGridItens.Columns.Add("vBCFCP", "Valor Base ICMS FCP")
            DataGridItens.Columns("vBCFCP").DataPropertyName = "vBCFCP"
            DataGridItens.Columns.Add("vBCFCPST", "Valor Base ICMS ST FCP")
            DataGridItens.Columns("vBCFCPST").DataPropertyName = "vBCFCPST"
            DataGridItens.Columns.Add("vBCFCPSTRet", "Valor Base ICMS ST FCP Ret")
            DataGridItens.Columns("vBCFCPSTRet").DataPropertyName = "vBCFCPSTRet"
            DataGridItens.Columns.Add("pFCP", "% ICMS FCP")
            DataGridItens.Columns("pFCP").DataPropertyName = "pFCP"
            DataGridItens.Columns.Add("pFCPST", "% ICMS ST FCP")
            DataGridItens.Columns("pFCPST").DataPropertyName = "pFCPST"
            DataGridItens.Columns.Add("pFCPSTRet", "% ICMS ST FCP Ret")
            DataGridItens.Columns("pFCPSTRet").DataPropertyName = "pFCPSTRet"

            DataGridItens.Columns.Add("vFCP", "Valor ICMS FCP")
            DataGridItens.Columns("vFCP").DataPropertyName = "vFCP"
            DataGridItens.Columns.Add("vFCPST", "Valor ICMS ST FCP")
            DataGridItens.Columns("vFCPST").DataPropertyName = "vFCPST"
            DataGridItens.Columns.Add("vFCPSTRet", "Valor ICMS ST FCP Ret")
            DataGridItens.Columns("vFCPSTRet").DataPropertyName = "vFCPSTRet"

            ' The IPI code combo exists only for not-NFP notes, like the TributacaoIPI column in
            ' TabItens.
            Dim ComboTributacaoIPI As New DataGridViewComboBoxColumn
            Funcoes.CriaComboTributacaoIPI(ComboTributacaoIPI, Nothing, Nothing)
            ComboTributacaoIPI.Name = "TributacaoIPI"
            ComboTributacaoIPI.HeaderText = "(*) Tributação IPI"
            ComboTributacaoIPI.DisplayMember = "getText"
            ComboTributacaoIPI.ValueMember = "getValue"
            ComboTributacaoIPI.DataPropertyName = "TributacaoIPI"
            DataGridItens.Columns.Add(ComboTributacaoIPI)
            DataGridItens.Columns("TributacaoIPI").DataPropertyName = "TributacaoIPI"
        End If

        ' IPI rate, amount and returned-goods columns appear in every mode, matching the
        ' unconditional TabItens columns.
        DataGridItens.Columns.Add("IPI", "% IPI")
        DataGridItens.Columns("IPI").DataPropertyName = "IPI"
        DataGridItens.Columns.Add("ValorIPI", "Valor do IPI")
        DataGridItens.Columns("ValorIPI").DataPropertyName = "ValorIPI"
        DataGridItens.Columns.Add("pDevolIPI", "% Merc. Devolvida IPI")
        DataGridItens.Columns("pDevolIPI").DataPropertyName = "pDevolIPI"
        DataGridItens.Columns.Add("vIPIDevol", "Valor IPI Devolvido")
        DataGridItens.Columns("vIPIDevol").DataPropertyName = "vIPIDevol"


        ' The PIS, COFINS, ISS, import and apportionment columns appear only for not-NFP notes,
        ' mirroring the not-NFP block of TabItens.
        If Not NFP Then
            Dim ComboTributacaoPIS As New DataGridViewComboBoxColumn
            Funcoes.CriaComboTributacaoPIS(ComboTributacaoPIS, Nothing, Nothing, "T")
            ComboTributacaoPIS.Name = "TributacaoPIS"
            ComboTributacaoPIS.HeaderText = "(*) Tributação PIS"
            ComboTributacaoPIS.DisplayMember = "getText"
            ComboTributacaoPIS.ValueMember = "getValue"
            ComboTributacaoPIS.DataPropertyName = "TributacaoPIS"
            DataGridItens.Columns.Add(ComboTributacaoPIS)
            DataGridItens.Columns("TributacaoPIS").DataPropertyName = "TributacaoPIS"
            DataGridItens.Columns.Add("PIS", "% PIS")
            DataGridItens.Columns("PIS").DataPropertyName = "PIS"
            DataGridItens.Columns.Add("vBCPis", "Vl. bc. PIS")
            DataGridItens.Columns("vBCPis").DataPropertyName = "vBCPis"
            DataGridItens.Columns.Add("ValorPIS", "Valor do PIS")
            DataGridItens.Columns("ValorPIS").DataPropertyName = "ValorPIS"

            DataGridItens.Columns.Add("indSomaPISST", "indSomaPISST")
            DataGridItens.Columns("indSomaPISST").DataPropertyName = "indSomaPISST"

            Dim ComboTributacaoCOFINS As New DataGridViewComboBoxColumn
            Funcoes.CriaComboTributacaoCOFINS(ComboTributacaoCOFINS, Nothing, Nothing, "T")
            ComboTributacaoCOFINS.Name = "TributacaoCOFINS"
            ComboTributacaoCOFINS.HeaderText = "(*) Tributação COFINS"
            ComboTributacaoCOFINS.DisplayMember = "getText"
            ComboTributacaoCOFINS.ValueMember = "getValue"
            ComboTributacaoCOFINS.DataPropertyName = "TributacaoCOFINS"
            DataGridItens.Columns.Add(ComboTributacaoCOFINS)
            DataGridItens.Columns("TributacaoCOFINS").DataPropertyName = "TributacaoCOFINS"
            DataGridItens.Columns.Add("COFINS", "% COFINS")
            DataGridItens.Columns("COFINS").DataPropertyName = "COFINS"
            DataGridItens.Columns.Add("vBCCofins", "Vl. bc. Cofins")
            DataGridItens.Columns("vBCCofins").DataPropertyName = "vBCCofins"
            DataGridItens.Columns.Add("ValorCOFINS", "Valor do COFINS")
            DataGridItens.Columns("ValorCOFINS").DataPropertyName = "ValorCOFINS"

            DataGridItens.Columns.Add("indSomaCOFINSST", "indSomaCOFINSST")
            DataGridItens.Columns("indSomaCOFINSST").DataPropertyName = "indSomaCOFINSST"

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
            DataGridItens.Columns.Add("ValorBaseII", "Valor Base II")
            DataGridItens.Columns("ValorBaseII").DataPropertyName = "ValorBaseII"
            DataGridItens.Columns.Add("ValorDespAdu", "Valor Desp. Aduan.")
            DataGridItens.Columns("ValorDespAdu").DataPropertyName = "ValorDespAdu"
            DataGridItens.Columns.Add("ValorII", "Rateio (Valor do II")
            DataGridItens.Columns("ValorII").DataPropertyName = "ValorII"
            DataGridItens.Columns.Add("ValorIOFII", "Valor IOF s/ II")
            DataGridItens.Columns("ValorIOFII").DataPropertyName = "ValorIOFII"
            DataGridItens.Columns.Add("infAdProd", "Inf. Adicionais Produto (integração)")
            DataGridItens.Columns("infAdProd").DataPropertyName = "infAdProd"
            DataGridItens.Columns.Add("ValorFreteItem", "Valor Rateio Frete")
            DataGridItens.Columns("ValorFreteItem").DataPropertyName = "ValorFreteItem"
            DataGridItens.Columns.Add("ValorSeguroItem", "Valor Rateio Seguro")
            DataGridItens.Columns("ValorSeguroItem").DataPropertyName = "ValorSeguroItem"
            DataGridItens.Columns.Add("ValorOutrasItem", "Valor Rateio Outras")
            DataGridItens.Columns("ValorOutrasItem").DataPropertyName = "ValorOutrasItem"
            DataGridItens.Columns.Add("DescontoItem", "Valor Rateio Desconto")
            DataGridItens.Columns("DescontoItem").DataPropertyName = "DescontoItem"

            'IndTot
            DataGridItens.Columns.Add("IndTot", "IndTot")
            DataGridItens.Columns("IndTot").DataPropertyName = "IndTot"
            DataGridItens.Columns.Add("DadosDI", "Dados DI")
            DataGridItens.Columns("DadosDI").DataPropertyName = "DadosDI"
            DataGridItens.Columns.Add("xPed", "Nro. Pedido Compra")
            DataGridItens.Columns("xPed").DataPropertyName = "xPed"
            DataGridItens.Columns.Add("nItemPed", "Nr.Item Ped. Compra")
            DataGridItens.Columns("nItemPed").DataPropertyName = "nItemPed"
            DataGridItens.Columns.Add("FCI", "Ficha Conteudo de Importação")
            DataGridItens.Columns("FCI").DataPropertyName = "FCI"

            ' These columns appear only with ExecutandoRaldaTor. In TabItens they exist only in
            ' detailed mode, and CodigoProdutoEfetivado and FatorConvEstoque only for entry notes.
            If ExecutandoRaldaTor Then
                DataGridItens.Columns.Add("DadosMedicamento", "Dados Medicamentos" & vbLf & "(duplo click para ver detalhes)")
                DataGridItens.Columns("DadosMedicamento").DataPropertyName = "DadosMedicamento"
                DataGridItens.Columns.Add("CodigoProdutoEfetivado", "Produto Efetivado")
                DataGridItens.Columns("CodigoProdutoEfetivado").DataPropertyName = "CodigoProdutoEfetivado"
                DataGridItens.Columns.Add("FatorConvEstoque", "Fator Conv. Estoque")
                DataGridItens.Columns("FatorConvEstoque").DataPropertyName = "FatorConvEstoque"
                DataGridItens.Columns.Add("indTot", "Tot. Prod. (0-nao/1-sim)")
                DataGridItens.Columns("indTot").DataPropertyName = "indTot"
                DataGridItens.Columns.Add("vTotTrib", "Val. Aprox. Tributos")
                DataGridItens.Columns("vTotTrib").DataPropertyName = "vTotTrib"

                DataGridItens.Columns.Add("Tanques", "Tanques")
                DataGridItens.Columns("Tanques").DataPropertyName = "Tanques"
                DataGridItens.Columns.Add("Sequencial", "Sequencial")
                DataGridItens.Columns("Sequencial").DataPropertyName = "Sequencial"
                DataGridItens.Columns.Add("UsoItem", "Uso Item")
                DataGridItens.Columns("UsoItem").DataPropertyName = "UsoItem"

            End If

            ' The headers show the expected xCampo;xTexto layout on a second line through vbLf.
            ' These two grid columns exist only for not-NFP notes, while TabItens has them in
            ' every mode.
            DataGridItens.Columns.Add("ObsLivreCont", "Obs. de uso Livre do Contribuinte" & vbLf & "xCampo;xTexto")
            DataGridItens.Columns("ObsLivreCont").DataPropertyName = "ObsLivreCont"
            DataGridItens.Columns.Add("ObsLivreFisco", "Obs. de uso Livre do Fisco" & vbLf & "xCampo;xTexto")
            DataGridItens.Columns("ObsLivreFisco").DataPropertyName = "ObsLivreFisco"
        End If

    End Sub
    ''' <summary>
    ''' Sums the approximate tax amounts embedded in each item's infAdProd text and appends one
    ''' total sentence to the observation. The table must have an infAdProd column, which TabItens
    ''' has only for not-NFP notes. With no amounts found, the observation is returned unchanged. No
    ''' As clause is given, so the result is typed Object.
    ''' </summary>
    Public Function RetornaObservacaoComTextoIBPT(ByVal _ObsContribuinte As String, ByRef DataTableItens As DataTable)
        RetornaObservacaoComTextoIBPT = _ObsContribuinte
        Dim ObservacaoIBPT As String = ""
        Dim Valor As String = ""
        Dim Indice As Integer = 0
        Dim PosicaoStr As Integer = 0
        Dim PedacoStr As String = ""
        Dim PedacoStr2 As String = ""

        For Indice = 0 To DataTableItens.Rows.Count - 1
            ' Only items whose infAdProd contains the exact marker text are counted; the first
            ' occurrence in each item is used.
            If (DataTableItens.Rows.Item(Indice).Item("infAdProd").ToString.IndexOf("Val.Aprox.Tributos R$") >= 0) Then
                PosicaoStr = DataTableItens.Rows.Item(Indice).Item("infAdProd").ToString.IndexOf("Val.Aprox.Tributos R$")
                ' Mid is 1-based, so PosicaoStr + 1 starts at the marker. At most 100 characters
                ' are taken, which must include the amount.
                PedacoStr = Mid(DataTableItens.Rows.Item(Indice).Item("infAdProd").ToString, PosicaoStr + 1, 100)
                PedacoStr = PedacoStr.Replace("Val.Aprox.Tributos R$", "")
                ' Takes the text before "(Ind.Apl" as the amount. From "Val.Aprox.Tributos R$
                ' 12,34 (Ind.Apl 1)", the remainder " 12,34 (Ind.Apl 1)" has the marker at index
                ' 7, so Mid gives " 12,34 ", which is read as 12.34. Without the marker, Math.Max
                ' turns −1 into 0 and nothing is added.
                PedacoStr2 = Mid(PedacoStr, 1, Math.Max(PedacoStr.IndexOf("(Ind.Apl"), 0))
                ' The running total is reformatted with two decimals after each item, so its
                ' separator follows the culture and is replaced again on the next pass.
                Valor = Format(Val(Valor.Replace(",", ".")) + Val(PedacoStr2.TrimEnd.TrimStart.Replace(",", ".")), "#0.00")
            End If
        Next

        ' The sentence is appended directly after the existing observation, with no separator
        ' added.
        If Not Val(Valor.Replace(",", ".")) = 0 Then
            ObservacaoIBPT = "TOTAL APROX.TRIB.cf.Lei 12741/12 R$ " & Valor & " Fonte:IBPT "
        End If
        RetornaObservacaoComTextoIBPT = RetornaObservacaoComTextoIBPT & ObservacaoIBPT
        Return RetornaObservacaoComTextoIBPT

    End Function
    ''' <summary>
    ''' Always appends the fixed SIMPLES NACIONAL sentence to the observation. The credit sentence
    ''' follows only when ListaAliq is a non-zero number after ',' becomes '.': "1,25" is read as
    ''' 1.25, and the text then shows the rate and credit value exactly as passed. Nothing separates
    ''' the appended text from the existing observation.
    ''' </summary>
    Public Function RetornaObservaoComTextoSimplesNacional(ByVal _ObsContribuinte As String, _
                                                           ByVal ListaAliq As String, _
                                                           ByVal AproveitamentoValorCredito As String) As Object
        RetornaObservaoComTextoSimplesNacional = _ObsContribuinte
        Dim ObservacaoNacional As String = ""
        ObservacaoNacional = "DOCUMENTO EMITIDO POR ME OU EPP OPTANTE PELO SIMPLES NACIONAL. NÃO GERA DIREITO A CRÉDITO FISCAL DE IPI."
        If Not Val(ListaAliq.Trim.Replace(",", ".")) = 0 Then
            ObservacaoNacional = ObservacaoNacional & Space(2) & "PERMITE O APROVEITAMENTO DO CRÉDITO DE ICMS NO VALOR DE R$ " & _
                AproveitamentoValorCredito.Trim & "; CORRESPONDENTE À ALÍQUOTA DE " & ListaAliq.Trim & "%, NOS TERMOS DO ART. 23 DA LC 123/2006."
        End If

        RetornaObservaoComTextoSimplesNacional = RetornaObservaoComTextoSimplesNacional & ObservacaoNacional

        Return RetornaObservaoComTextoSimplesNacional

    End Function
    ''' <summary>
    ''' Appends the substitution sentence only when the base text is non-blank; "0,00" still counts
    ''' as present. Two spaces precede it only when the existing observation is non-blank. The
    ''' amounts are inserted as passed, trimmed.
    ''' </summary>
    Public Function RetornaObservacaoComTextoCST60(ByVal _ObsContribuinte As String, _
                                                   ByVal _ValorBaseICMSSubs As String, _
                                                   ByVal _ValorICMSSubs As String)
        RetornaObservacaoComTextoCST60 = _ObsContribuinte
        Dim ObservacaoCST60 As String = ""
        If Not _ValorBaseICMSSubs.Trim.Length = 0 Then
            ObservacaoCST60 = IIf(Not _ObsContribuinte.Trim.Length = 0, Space(2), "") & _
                "IMPOSTO RECOLHIDO POR SUBSTITUIÇÃO TRIBUTÁRIA CONFORME ARTIGO DO RICMS. BASE DE CÁLCULO ST R$ " & _
                _ValorBaseICMSSubs.Trim & " VALOR ICMS-ST R$ " & _ValorICMSSubs.Trim & "."
            RetornaObservacaoComTextoCST60 = RetornaObservacaoComTextoCST60 & ObservacaoCST60
        End If
        Return RetornaObservacaoComTextoCST60

    End Function
    ''' <summary>
    ''' Appends a SUFRAMA summary only when at least one of the three amounts is non-zero after ','
    ''' becomes '.'. The inscription prefix is added only when _Suframa is non-blank. The result is
    ''' returned through assignment to the function name, since there is no Return statement; when
    ''' all three amounts are zero, the observation comes back unchanged.
    ''' </summary>
    Public Function RetornaObservacaoComTextoSuframa(ByVal _ObsContribuinte As String, _
                                            ByVal _Suframa As String, _
                                            ByVal _SuframaAliqBonif As String, _
                                            ByVal _SuframaValBonif As String, _
                                            ByVal _SuframaAliqDescSefaz As String, _
                                            ByVal _SuframaValDescSefaz As String, _
                                            ByVal _SuframaAliqDescPISCofins As String, _
                                            ByVal _SuframaValDescPISCofins As String) As String
        RetornaObservacaoComTextoSuframa = _ObsContribuinte
        Dim ObservacaoSuframa As String
        If Not Val(_SuframaValBonif.Replace(",", ".")) = 0 Or _
           Not Val(_SuframaValDescSefaz.Replace(",", ".")) = 0 Or _
           Not Val(_SuframaValDescPISCofins.Replace(",", ".")) = 0 Then
            ObservacaoSuframa = ""
            If Not _Suframa.Trim.Length = 0 Then
                ObservacaoSuframa = "[Insc. Suframa: " & _Suframa & Space(2)
            End If
            ObservacaoSuframa = ObservacaoSuframa & "Bonific: " & _SuframaAliqBonif.Trim & "% R$" & _SuframaValBonif.Trim & Space(2)
            ObservacaoSuframa = ObservacaoSuframa & "Desc. SEFAZ: " & _SuframaAliqDescSefaz.Trim & "% R$" & _SuframaValDescSefaz.Trim & Space(2)
            ObservacaoSuframa = ObservacaoSuframa & "Desc.PIS/COFINS: " & _SuframaAliqDescPISCofins.Trim & "% R$" & _SuframaValDescPISCofins.Trim & "]"

            RetornaObservacaoComTextoSuframa += ObservacaoSuframa
        End If


    End Function
    ''' <summary>
    ''' Finds the most recent note for the recipient in CnpjCpf and copies that note's recipient,
    ''' flag, SUFRAMA and observation fields into this object. As a side effect, Serie and Numero
    ''' are left at the found note's values, or empty when none matched. Returns True only when the
    ''' second read succeeds.
    ''' </summary>
    Public Function EncontraDadosRemetenteUltimaNF(ByVal MySettingsNotaFiscalSQL As String, ByVal MySettingsCaixaEntradaCorrente As String) As Boolean
        Dim Retorno As Boolean = False
        Try
            If DB.State = ConnectionState.Closed Then DB.Open()
            ' Serie and Numero are cleared first, so an empty Numero after the first query means
            ' no note was found.
            Serie = ""
            Numero = ""
            Dim cnpjcpfmemo As String = ""

            ' The latest note is chosen by DataEmissao descending. When several notes share the
            ' latest date, which one TOP 1 returns is not fixed by this ORDER BY.
            SQL = "select top 1 Serie, Numero, CnpjCpf from TORROREXNota1"
            SQL += " where CNPJCPF = " & Funcoes.aspas(CnpjCpf)
            If MySettingsNotaFiscalSQL = "S" Then
                SQL += " and CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                If Not CNPJCPFEmitente.Trim.Length = 0 Then
                    SQL += " and CNPJCPFEmitente = " & Funcoes.aspas(CNPJCPFEmitente)
                End If
            End If

            SQL += " order by DataEmissao desc"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            If RS.Read Then
                Numero = RS("Numero").ToString.Trim
                Serie = RS("Serie").ToString.Trim
                cnpjcpfmemo = RS("CnpjCpf").ToString.Trim
            End If
            RS.Close()

            ' The second query runs only when the first found a number. It repeats the recipient
            ' and emitter filters so that it reloads the same note.
            If Not Numero.Trim.Length = 0 Then
                SQL = "select n1.* "
                If MySettingsNotaFiscalSQL = "S" Then
                    SQL += ", email = isnull(( select Email from TORROREXDestinatarios"
                    SQL += " where CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                    SQL += " and CnpjCpf = n1.CnpjCpf ), '')"
                Else
                    SQL += ", (select Email from TORROREXDestinatarios"
                    SQL += " where CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                    SQL += " and CnpjCpf = n1.CnpjCpf ) as EMAIL "
                End If
                SQL += " from TORROREXNota1 n1"
                SQL += " where n1.Numero  = " & Val(Numero)
                SQL += " and n1.Serie = " & Funcoes.aspas(Serie)
                If MySettingsNotaFiscalSQL = "S" Then
                    SQL += " and n1.CaixaEntrada = " & Funcoes.aspas(MySettingsCaixaEntradaCorrente)
                End If
                If Not cnpjcpfmemo.Trim.Length = 0 Then
                    SQL += " and n1.CNPJCPF = " & Funcoes.aspas(cnpjcpfmemo)
                End If
                If Not CNPJCPFEmitente.Trim.Length = 0 Then
                    SQL += " and n1.CNPJCPFEmitente = " & Funcoes.aspas(CNPJCPFEmitente)
                End If

                cmd.CommandText = SQL
                RS = cmd.ExecuteReader
                If RS.Read Then
                    ' Trocar is always False here, unlike PopulaDadosGeralNF, where the caller
                    ' chooses it.
                    CnpjCpf = Funcoes.ParseCharXML(RS("CnpjCpf").ToString.Trim, False)
                    RazaoSocial = Funcoes.ParseCharXML(RS("RazaoSocial").ToString.Trim, False)

                    Endereco = Funcoes.ParseCharXML(RS("Endereco").ToString.Trim, False)
                    Nro = Funcoes.ParseCharXML(RS("Nro").ToString.Trim, False)
                    Complemento = Funcoes.ParseCharXML(RS("Complemento").ToString.Trim, False)
                    Telefone = Funcoes.ParseCharXML(RS("Telefone").ToString.Trim, False)
                    Bairro = Funcoes.ParseCharXML(RS("Bairro").ToString.Trim, False)
                    CodigoCidade = Funcoes.ParseCharXML(RS("CodigoCidade").ToString.Trim, False)
                    Cidade = Funcoes.ParseCharXML(RS("Cidade").ToString.Trim, False)
                    CEP = Funcoes.ParseCharXML(RS("CEP").ToString.Trim, False)
                    IE = Funcoes.ParseCharXML(RS("IE").ToString.Trim, False)
                    IESubst = Funcoes.ParseCharXML(RS("IESubst").ToString.Trim, False)
                    UF = Funcoes.ParseCharXML(RS("UF").ToString.Trim, False)

                    FlagIPInoICMS = Funcoes.ParseCharXML(RS("FlagIPInoICMS").ToString.Trim, False)
                    ConsiderarExcessaoSubstTrib = Funcoes.ParseCharXML(RS("ConsiderarExcessaoSubstTrib").ToString.Trim, False)
                    ConsiderarICMSBaseReduzida = Funcoes.ParseCharXML(RS("ConsiderarICMSBaseReduzida").ToString.Trim, False)

                    SuframaICMS = Funcoes.ParseCharXML(RS("SuframaICMS").ToString.Trim, False)
                    SuframaIPI = Funcoes.ParseCharXML(RS("SuframaIPI").ToString.Trim, False)
                    Suframa = Funcoes.ParseCharXML(RS("Suframa").ToString.Trim, False)
                    SuframaAliqBonif = Format(Val(RS("SuframaAliqBonif").ToString.Trim.Replace(",", ".")), "#0.00")
                    SuframaAliqDescSefaz = Format(Val(RS("SuframaAliqDescSefaz").ToString.Trim.Replace(",", ".")), "#0.00")
                    SuframaAliqDescPISCofins = Format(Val(RS("SuframaAliqDescPISCofins").ToString.Trim.Replace(",", ".")), "#0.00")

                    Email = Funcoes.ParseCharXML(RS("EMAIL").ToString.Trim, False)

                    CodObsFisco = Funcoes.ParseCharXML(RS("CodObsFisco").ToString.Trim, False)
                    ObsFisco = Funcoes.ParseCharXML(RS("ObsFisco").ToString.Trim, False)
                    ObsContribuinte = Funcoes.ParseCharXML(RS("ObsContribuinte").ToString.Trim, False)
                    ' Only this path sets True; a note found by the first query but missing in the
                    ' second still returns False.
                    Retorno = True
                End If
                RS.Close()
            End If
        Catch objectError As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & objectError.Message)
        Catch exceptionError As Exception
            Throw New Exception("Mensagem do Processamento: " & exceptionError.Message)
        Finally

            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try

        Return Retorno

    End Function
    ''' <summary>
    ''' Builds a two-sided timeline of dated events for the note in Me.ChaveAcessoNFE, which must be
    ''' set first, within the CaixaEntrada given as Identificacao. One SQL batch gathers the events
    ''' into a temporary table and returns them newest first, and the rows then alternate between
    ''' the right and left columns of the grid.
    ''' </summary>
    Public Sub PopulaGridTimeLine(ByRef DataGridTimeLine As DataGridView, _
                              ByVal Identificacao As String)

        Try
            DataGridTimeLine.DataSource = Nothing
            DataGridTimeLine.Rows.Clear()
            DataGridTimeLine.Columns.Clear()

            Dim TabelaTimeLine As New DataTable()
            TabelaTimeLine.Columns.Add("Esquerda")
            TabelaTimeLine.Columns.Add("Data")
            TabelaTimeLine.Columns.Add("Direita")

            Dim Lado As String = "E"

            If DB.State = ConnectionState.Closed Then DB.Open()
            ' The batch creates #t, inserts one row per non-NULL event timestamp from RFDNFE,
            ' TORROREXNota1 and RFDNFEConsultaDest, and selects the result, all in one command. #t
            ' belongs to the connection's session, which the method closes in Finally.
            SQL = " create table #t ( Data datetime, Referencia varchar(100), desempate int )"
            ' The variables are declared char(14) and char(44); SQL Server cuts longer values to
            ' those widths when assigning them.
            SQL += " declare	@CaixaEntrada		char(14) = " & Funcoes.aspas(Identificacao)
            SQL += " declare	@ChaveAcessoNFE		char(44) = " & Funcoes.aspas(Me.ChaveAcessoNFE)

            ' desempate orders events that share a timestamp: Emissao −1, Recebido 0, Inserida 2,
            ' and NULL for all the others. In SQL Server NULLs sort first in ascending order, so
            ' at equal times the unranked events come before the emission row.
            SQL += " insert	#t (Data, Referencia, desempate)"
            SQL += " select Data = DataEmissao, Referencia = 'Emissao', desempate = -1  from RFDNFE with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE"

            SQL += " insert	#t (Data, Referencia, desempate)"
            SQL += " select Data = DataHoraRecibo, Referencia = 'Recebido na Sefaz', desempate = 0 from RFDNFE with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraRecibo IS NOT NULL"

            SQL += " insert	#t (Data, Referencia, desempate)"
            SQL += " select Data = DataHoraGravacao, Referencia = 'Inserida no e-Malote', desempate = 2 from RFDNFE with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraGravacao IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraConsultaNFe, Referencia = 'Validada' from RFDNFE with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraConsultaNFe IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraConsultaEventoRobo, Referencia = 'Ultima Consulta de Evento pelo Robô'	from RFDNFE with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraConsultaEventoRobo IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraConsultaConsultaCadEmit, Referencia = 'Ultima Consulta da Situação do Emitente' from RFDNFE with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraConsultaConsultaCadEmit IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraExtracaoXML, Referencia = 'Ultima Extração do XML do e-Malote'	from RFDNFE with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraExtracaoXML IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraContabil, Referencia = 'Ultima Geração Integração Fiscal do XML' from RFDNFE with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraContabil IS NOT NULL"


            ' This event takes its date from DataEntradaSaida, but it is included only when
            ' DataEntradaSaidaApuracao is set.
            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataEntradaSaida, Referencia = 'Escrituração do XML com Data de Entrada' from TORROREXNota1 with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataEntradaSaidaApuracao IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraUltimaConsultaEvento, Referencia = 'Ultima Consulta Manual de Eventos do XML' from TORROREXNota1 with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraUltimaConsultaEvento IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraImpSPED, Referencia = 'Ultima Integração do XML ao SPED' from TORROREXNota1 with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraImpSPED IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraUltimaExclusao, Referencia = 'Ultima Exclusão do XML no SPED' from TORROREXNota1 with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraUltimaExclusao IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraDesconhecimento, Referencia = 'Evento de Desconhecimento Operação'	from RFDNFEConsultaDest with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraDesconhecimento IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraNaoRealizada, Referencia = 'Evento de Operação Não Realizada'	from RFDNFEConsultaDest with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraNaoRealizada IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraCiencia, Referencia = 'Evento de Ciência da Operação' from RFDNFEConsultaDest with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraCiencia IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraConfirmacao, Referencia = 'Evento de Confirmação da Operação'	from RFDNFEConsultaDest with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraConfirmacao IS NOT NULL"

            SQL += " insert	#t (Data, Referencia)"
            SQL += " select Data = DataHoraDownloadNFE, Referencia = 'Download da Sefaz do XML' 	from RFDNFEConsultaDest with (NOLOCK)"
            SQL += " where CaixaEntrada = @CaixaEntrada and ChaveAcessoNFE = @ChaveAcessoNFE and DataHoraDownloadNFE IS NOT NULL"

            ' Newest events come first; desempate only breaks ties between equal timestamps.
            SQL += " select Referencia, Data  from #t"
            SQL += " order by Data DESC, desempate ASC"

            cmd.CommandText = SQL
            RS = cmd.ExecuteReader

            ' Sides alternate starting on the right: rows 1, 3 and 5 show "<-  event" in Direita,
            ' while rows 2 and 4 show "event  ->" in Esquerda, and the date column stays in the
            ' middle.
            While RS.Read
                Dim dr As DataRow = TabelaTimeLine.NewRow
                dr("Data") = Format(RS("Data"), "dd/MM/yyyy HH:mm:ss")
                If Lado = "E" Then
                    dr("Esquerda") = ""
                    dr("Direita") = "<-  " & RS("Referencia").ToString.Trim
                    Lado = "D"
                Else
                    dr("Esquerda") = RS("Referencia").ToString.Trim & "  ->"
                    dr("Direita") = ""
                    Lado = "E"
                End If
                TabelaTimeLine.Rows.Add(dr)
            End While
            RS.Close()

            ' The grid is bound to the in-memory table after the reader is closed, so it does not
            ' depend on the connection being closed in Finally.
            DataGridTimeLine.DataSource = TabelaTimeLine


        Catch objectError As OleDbException
            Throw New Exception("Aviso do Banco de Dados: " & objectError.Message)
        Catch exceptionError As Exception
            Throw New Exception("Mensagem do Processamento: " & exceptionError.Message)
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try


    End Sub
End Class
