' Imports one NF-e purchase note into the TotalControl database as a single transaction, together
' with its emitter, carrier, products, barcodes and payables. GeraNovaContabilizacaoNF supplies
' the note through NF.RS, NF.DataItens, NF.TabFaturas and NF.TabTanques, and PegaFantasia resolves
' the emitter and carrier codes. If that note's header already exists, or its CFOP is empty, the
' method only reports it and writes nothing. Otherwise it runs these steps in order: header, NFE
' record, tank split of items, products, item rows, payables, and then PrCalculoCusto for each
' distinct product. The class-level objTran and the Emitente_* and Transpor_* members are shared
' state. Any exception rolls back the transaction and shows a message box instead of propagating.
Imports System.Data.OleDb
Imports RaldaTor.Funcoes
Partial Public Class TotalControl

    ''' <summary>
    ''' Subrotina de geração da entrada de uma nota fiscal de compra para um fornecedor de combustível.
    ''' </summary>
    ''' <remarks>
    ''' A chamada para essa rotina se da fundamentalmente na importação de uma nota fiscal da RFD para o Totalcontrol.
    ''' </remarks>
    Public Sub NF_TOTALCONTROL_NFE(ByVal CNPJCPFEmitente As String, ByVal Serie As String, ByVal Numero As String, ByVal NumeroNFE As String, ByVal ChaveAcessoNFE As String, ByVal CodigoResposta As String, ByVal NomeRegraConversaoICMS As String, ByVal NomeRegraConversaoIPI As String, ByVal NomeRegraConversaoPISCOFINS As String, ByVal RegraConversaoCadProdutos As String, ByVal ConnectionStringTOTALCONTROL As String, ByVal IPServidorTOTALCONTROL As String, ByVal PostoOrigem As String, ByVal Fantasia As String, ByVal ContaDefaultDespesa As String, ByVal CentroCustoDespesa As String, ByVal ContaDefaultReceita As String, ByVal CentroCustoReceita As String, ByVal LocalidadeDefault As String, ByVal AutoNumeroProduto As String, ByVal AutoNumeroFantasia As String, ByRef ListaDeNFCadastradas As String, ByRef ListaDeErros As String)

        ' A single command object is reused for every statement against TotalControl. Once the
        ' transaction is attached to it, each later statement runs inside that transaction without
        ' any further setup.
        Dim cnTOTALCONTROL As OleDbConnection = New OleDbConnection
        Dim cmTOTALCONTROL As OleDbCommand = New OleDbCommand
        Dim dwTOTALCONTROL As OleDbDataReader
        ' SQL starts empty because its first use appends with += to build the existence query.
        ' Every later statement resets it with a plain assignment.
        Dim SQL As String = ""
        ' This becomes True only when at least one item is split across tanks. It then makes the
        ' item-insert loop run a second pass over the split rows.
        Dim ExecutarEfetivacao As Boolean = False
        ' One log file per calendar day. Every SQL statement below is written to it before it
        ' runs, except the TaldaToNFE batch.
        Dim NomeArquivoLogOperacao As String = "LogOperacaoTOTALCONTROL_" + Format(Now(), "yyyyMMdd") + ".txt"

        'Este datatable possui as informações dos Produtos efetivados da Nota Fiscal em referência dessa thread.
        Dim TabProdutosEfetivados As New DataTable
        ' Holds each distinct product code written to TaldaToNotaFiscalItem. PrCalculoCusto runs
        ' once per code at the end.
        TabProdutosEfetivados.Columns.Add("CodigoProdutoEfetivado")

        ' objTran is a class member, not a local. Clearing it here means the Catch below rolls
        ' back only a transaction begun in this call, never a stale one left by an earlier call.
        objTran = Nothing
        Try

            GravaLogOperacao("", IDENTIFICACAO, "Abrindo Conexão com o TOTALCONTROL na Sub NF_TOTALCONTROL_NFE", NomeArquivoLogOperacao)

            'Conexão inicial
            cmTOTALCONTROL.CommandTimeout = 0
            ' The command timeout of zero set just above means no time limit. Long statements such
            ' as the PrCalculoCusto calls are therefore not cut off by the provider.
            cnTOTALCONTROL.ConnectionString = ConnectionStringTOTALCONTROL
            cmTOTALCONTROL.Connection = cnTOTALCONTROL

            ' A failure to open is rethrown as a new exception whose text names only
            ' IPServidorTOTALCONTROL. The outer Catch then shows that text, and no transaction
            ' exists yet to roll back.
            Try
                If cnTOTALCONTROL.State = ConnectionState.Closed Then
                    cnTOTALCONTROL.Open()
                End If
            Catch ex As Exception
                Throw New Exception("Erro ao se Conectar no Total Control no Servidor: " + IPServidorTOTALCONTROL)
            End Try

            ' The source database comes from My.Settings, not from ConnectionStringTOTALCONTROL.
            ' Every value read later through NF.RS, NF.DataItens, NF.TabFaturas and NF.TabTanques
            ' comes from this object.
            Dim NF As GeraNovaContabilizacaoNF = New GeraNovaContabilizacaoNF(My.Settings.ConnectionStringDB, CNPJCPFEmitente, Serie, Numero, NumeroNFE, ChaveAcessoNFE, "S", IDENTIFICACAO, NomeRegraConversaoICMS, NomeRegraConversaoIPI, NomeRegraConversaoPISCOFINS, DefaulUsoNFEntrada, RegraConversaoCadProdutos)
            'Data de entrada/saída da apuração (RFDNota1.DataEntradaSaidaApuracao). Caso o campo seja nulo, fica vazio.
            Dim DataEntradaSaidaApuracao As String = ""
            'Número da nota em forma numérica, usado nos comandos SQL.
            Dim NumeroNota As String = Val(IIf(Val(NumeroNFE) > 0, NumeroNFE, Numero)).ToString(System.Globalization.CultureInfo.InvariantCulture)

            ' NumeroNota, set just above, prefers NumeroNFE when it parses to a positive number.
            ' NumeroNFE "000123" gives "123"; NumeroNFE "0" with Numero "45" gives "45"; both
            ' empty gives "0". It is written unquoted into every numeric Numero filter and insert
            ' below.
            GravaLogOperacao("", IDENTIFICACAO, "Leitura da Nota Fiscal - RaldaTor.GeraNovaContabilizacaoNF", NomeArquivoLogOperacao)

            ' When the duplicate validation is "N" the method returns before any check or write,
            ' and neither list is changed. The Finally block still closes the TotalControl
            ' connection.
            If NF.RS.DuplicataValidada = "N" Then
                Exit Sub
            End If

            'Configuração do Centralizador Indicado para cada Emitente Importado:
            Emitente_ContaDefaultDespesa = ContaDefaultDespesa
            ' The four Emitente_* account and cost-center members are class-level, so they keep
            ' these values after the call. The header, new-product and payable inserts below read
            ' these members rather than the parameters.
            Emitente_ContaDefaultReceita = ContaDefaultReceita
            Emitente_CentroCustoDespesa = CentroCustoDespesa
            Emitente_CentroCustoReceita = CentroCustoReceita

            'Verifica se o FANTASIA de Emitentes e TRANSPORTADORA já esta cadastrado no Total Control, caso não esteja irá cadastra-lo.
            Dim Emitente As String = ""
            ' The returned code is the Emitente and Favorecido key in every TaldaTo table written
            ' below. The Emitente_CnpjCpf, Emitente_RazaoSocial and similar members used in the
            ' header insert are not assigned in this method, so they hold whatever they contain
            ' after this call.
            Emitente = PegaFantasia("Emitente", ConnectionStringTOTALCONTROL, IPServidorTOTALCONTROL, NF.RS.RazaoSocialEmitente, CNPJCPFEmitente, NF.RS.Transportador, NF.RS.UFEmitente, NF.RS.CidadeEmitente, NF.RS.CodigoCidadeEmitente, NF.RS.EnderecoEmitente, NF.RS.NroEmitente, NF.RS.BairroEmitente, NF.RS.CEPEmitente, NF.RS.ComplementoEmitente, NF.RS.CodigoPais, NF.RS.IEEmitente, AutoNumeroFantasia)

            Dim Transpor As String = ""
            ' NF.RS.Transportador is passed both as the name and as the third argument, and empty
            ' strings stand in for the address fields the note does not give for the carrier. The
            ' Transpor_* members read in the header insert are likewise not assigned here.
            Transpor = PegaFantasia("Transpor", ConnectionStringTOTALCONTROL, IPServidorTOTALCONTROL, NF.RS.Transportador, NF.RS.CGCTransp, NF.RS.Transportador, NF.RS.UFTransp, NF.RS.CidadeTransp, "", NF.RS.EnderecoTransp, "", "", "", "", "", NF.RS.IETransp, AutoNumeroFantasia)

            'Não é permitido que nenhuma NF seja recebida sem que tenha sido cadastrada ['Emitente','Transportadora']. Isto é: As variáveis Emitente e Transpor não podem estar com seu conteúdo vazio, e AutoNumeroFantasia não pode conter 'N'.
            If Emitente.Trim.Length = 0 Or Transpor.Trim.Length = 0 Or AutoNumeroFantasia = "N" Then
                ' All three tests are evaluated because the condition uses Or, and the same
                ' message is appended whichever one holds. No exception is raised, so the caller
                ' sees the cancellation only through ListaDeErros.
                ListaDeErros = ListaDeErros + "Campo AutoNumeroFantasia é obrigatório. Processo de integração cancelado." + vbCrLf
                Exit Sub
            End If

            'Verifica se a Nota já foi inserida na tabela
            SQL += " SELECT 1 FROM TaldaToNotaFiscal WITH (NOLOCK)"
            ' The key PostoOrigem + Emitente + Serie + Numero identifies a note. The header's
            ' PostoOrigem column holds Fantasia (see its insert below), so this check and the header
            ' delete look for that value; the item delete uses PostoOrigem, as the items store it.
            SQL += " WHERE PostoOrigem=" + aspas(IIf(PostoOrigem.Trim.Length > 0, Fantasia, ""))
            SQL += " AND Emitente=" + aspas(Emitente)
            SQL += " AND Serie=" + aspas(NF.RS.Serie)
            ' Numero is compared unquoted against NumeroNota, so the match is numeric. A note read
            ' as "000123" and one read as "123" resolve to the same header.
            SQL += " AND Numero=" + NumeroNota
            ' Every statement is logged before it is executed. After a failure, the last entry in
            ' the day's log is the statement that was being attempted.
            GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
            cmTOTALCONTROL.CommandText = SQL

            dwTOTALCONTROL = cmTOTALCONTROL.ExecuteReader
            ' Only whether a row exists matters here; the query selects a constant, so no column
            ' is read.
            If dwTOTALCONTROL.Read Then
                ' An existing header is only appended to ListaDeNFCadastradas, showing PostoOrigem
                ' rather than Fantasia and the unparsed NumeroNFE or Numero text. Nothing is
                ' written, and the method leaves through the outer Finally.
                ListaDeNFCadastradas = ListaDeNFCadastradas + vbCrLf + "CaixaEntrada: " + PostoOrigem + " - Emitente: " + Emitente + " - Serie: " + NF.RS.Serie + " - Numero NFE: " + IIf(Val(NumeroNFE) > 0, NumeroNFE, Numero)
            Else
                ' The reader is closed before any further command, because the same connection
                ' cannot run another command while this reader is open.
                dwTOTALCONTROL.Close()

                ' An empty header CFOP is reported as a missing CFOP conversion rule. The note is
                ' then skipped before the transaction begins, so nothing reaches TotalControl.
                If NF.RS.CFOP = "" Then

                    ' A second, short-lived connection to the source database is used only to
                    ' fetch details for the error text. It is closed in the inner Finally whether
                    ' or not the query succeeds.
                    Dim cnDB As OleDbConnection = New OleDbConnection
                    Dim cmDB As OleDbCommand = New OleDbCommand
                    Dim SQLDB As String = ""
                    cmDB.CommandTimeout = 0
                    cnDB.ConnectionString = My.Settings.ConnectionStringDB
                    cmDB.Connection = cnDB

                    If cnDB.State = ConnectionState.Closed Then
                        cnDB.Open()
                    End If

                    Try
                        ' The raw Serie and Numero parameters are matched as quoted text. The
                        ' centralizer id comes from settings and the CNPJ/CPF from the note just
                        ' read.
                        SQLDB = "SELECT UsoNFEntrada, Tributacao, CFOPItem FROM RFDNota1Item"

                        SQLDB += " WHERE Serie  = " + aspas(Serie)
                        SQLDB += " AND Numero   = " + aspas(Numero)
                        SQLDB += " AND CaixaEntrada = " + aspas(My.Settings.IDCentralizador)
                        SQLDB += " AND CNPJCPFEmitente = " + aspas(NF.RS.CNPJCPFEmitente)

                        cmDB.CommandText = SQLDB

                        Dim dwDB As OleDbDataReader = cmDB.ExecuteReader
                        ' The heading is appended even when no item row is found. Two line breaks
                        ' are placed before the earlier ListaDeErros text, so each skipped note
                        ' contributes its own heading block.
                        ListaDeErros = vbCrLf + vbCrLf + ListaDeErros + "Foi verificado que há regras de conversão de CFOP ausentes para as notas abaixo, favor verificar: " & vbCrLf
                        ' Only the first matching item is reported; other items of the same note
                        ' with a different CFOP or CST are not listed.
                        If dwDB.Read Then
                            ListaDeErros = ListaDeErros + "CaixaEntrada: " & PostoOrigem & " - Emitente: " & Emitente & " - Serie: " & NF.RS.Serie & " - Numero NFE: " & IIf(Val(NumeroNFE) > 0, NumeroNFE, Numero) & " - CFOP NF : " + dwDB("CFOPItem").ToString() + " - CST :" & dwDB("Tributacao").ToString() & " - TipoUsoNF :" & dwDB("UsoNFEntrada").ToString()
                        End If

                    Finally
                        If cnDB.State = ConnectionState.Open Then
                            cnDB.Close()
                        End If
                    End Try

                    ' Exit Sub inside the outer Try still runs the outer Finally, which closes the
                    ' TotalControl connection. objTran is still Nothing here, so no rollback is
                    ' attempted.
                    Exit Sub
                End If

                ' The transaction starts only after every skip condition has been checked. From
                ' here to the commit, the header, NFE record, items, products, barcodes, payables
                ' and cost recalculation succeed or are rolled back together.
                objTran = cnTOTALCONTROL.BeginTransaction
                cmTOTALCONTROL.Transaction = objTran

                GravaLogOperacao("", IDENTIFICACAO, "Iniciando DB.BeginTransaction", NomeArquivoLogOperacao)

                ' The existence check has just found no header under this key, so the header
                ' delete only guards the key. The item delete below can still remove item rows
                ' stored under the same key without a header.
                SQL = "DELETE TaldaToNotaFiscal"
                SQL += " WHERE PostoOrigem=" + aspas(IIf(PostoOrigem.Trim.Length > 0, Fantasia, ""))
                SQL += " AND Emitente=" + aspas(Emitente)
                SQL += " AND Serie=" + aspas(NF.RS.Serie)
                SQL += " AND Numero=" + NumeroNota

                GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                cmTOTALCONTROL.CommandText = SQL
                cmTOTALCONTROL.ExecuteNonQuery()

                ' Clearing all items under the note key means a re-import does not leave earlier
                ' rows beside the new ones. This includes split rows, whose Sequencia values
                ' differ from the original items.
                SQL = "DELETE TaldaToNotaFiscalItem"
                SQL += " WHERE PostoOrigem=" + aspas(PostoOrigem)
                SQL += " AND Emitente=" + aspas(Emitente)
                SQL += " AND Serie=" + aspas(NF.RS.Serie)
                SQL += " AND Numero=" + NumeroNota

                GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                cmTOTALCONTROL.CommandText = SQL
                cmTOTALCONTROL.ExecuteNonQuery()

                ' The column list and the values appended below must match in order and count. A
                ' new column needs a value at the same position, and the 24 Vencimento/Parcela
                ' columns are filled by the two invoice loops further down.
                SQL = "INSERT INTO TaldaToNotaFiscal ("
                SQL += "PostoOrigem,"
                SQL += "Emitente,"
                SQL += "Fantasia,"
                SQL += "Serie,"
                SQL += "SubSerie,"
                SQL += "Numero,"
                SQL += "ChaveAcessoNFE,"
                SQL += "Emissao,"
                SQL += "SaidaEntrada,"
                SQL += "Entrada,"
                SQL += "Saida,"
                SQL += "NaturezaOperacao,"
                SQL += "Operacao,"
                SQL += "ModeloDocto,"
                SQL += "CFO,"
                SQL += "IESubst,"
                SQL += "ComandoNFP,"
                SQL += "CnpjCpf,"
                SQL += "RazaoSocial,"
                SQL += "Endereco,"
                SQL += "Nro,"
                SQL += "Bairro,"
                SQL += "Complemento,"
                SQL += "Cidade,"
                SQL += "UF,"
                SQL += "CEP,"
                SQL += "InscricaoRG,"
                SQL += "FlagIsentoIPI,"
                SQL += "FlagIPInoICMS,"
                SQL += "SuframaIPI,"
                SQL += "SuframaICMS,"
                SQL += "SuframaAliqBonif,"
                SQL += "SuframaAliqDescSefaz,"
                SQL += "SuframaAliqDescPISCofins,"
                SQL += "SuframaValBonif,"
                SQL += "SuframaValDescSefaz,"
                SQL += "SuframaValDescPISCofins,"
                SQL += "BaseICMS,"
                SQL += "ValorICMS,"
                SQL += "BaseICMSSubs,"
                SQL += "ValorICMSSubs,"
                SQL += "TotalProduto,"
                SQL += "ValorFrete,"
                SQL += "ValorSeguro,"
                SQL += "ValorOutras,"
                SQL += "Desconto,"
                SQL += "TotalIPI,"
                SQL += "ValorTotal,"
                SQL += "TotalServicos,"
                SQL += "ValorISS,"
                SQL += "EmitenteTransp,"
                SQL += "DestinatarioTransp,"
                SQL += "TerceirosTransp,"
                SQL += "SemFreteTransp,"
                SQL += "CondicaoPagto,"
                SQL += "TipoTitulo,"
                SQL += "Despesa,"
                SQL += "CentroCusto,"
                SQL += "TipoCondicaoPagto,"
                SQL += "Vencimento,"
                SQL += "Parcela1,"
                SQL += "Vencimento2,"
                SQL += "Parcela2,"
                SQL += "Vencimento3,"
                SQL += "Parcela3,"
                SQL += "Vencimento4,"
                SQL += "Parcela4,"
                SQL += "Vencimento5,"
                SQL += "Parcela5,"
                SQL += "Vencimento6,"
                SQL += "Parcela6,"
                SQL += "Vencimento7,"
                SQL += "Parcela7,"
                SQL += "Vencimento8,"
                SQL += "Parcela8,"
                SQL += "Vencimento9,"
                SQL += "Parcela9,"
                SQL += "Vencimento10,"
                SQL += "Parcela10,"
                SQL += "Vencimento11,"
                SQL += "Parcela11,"
                SQL += "Vencimento12,"
                SQL += "Parcela12,"
                SQL += "Transportador,"
                SQL += "FantasiaTransp,"
                SQL += "EnderecoTransp,"
                SQL += "UFTransp,"
                SQL += "PlacaTransp,"
                SQL += "UFPlaca,"
                SQL += "CGCTransp,"
                SQL += "IETransp,"
                SQL += "CidadeTransp,"
                SQL += "QtdeVolume,"
                SQL += "NumeroVolume,"
                SQL += "EspecieVolume,"
                SQL += "PesoLiquido,"
                SQL += "PesoBruto,"
                SQL += "MarcaVolume,"
                SQL += "CodObsFisco,"
                SQL += "ObsFisco,"
                SQL += "ObsContribuinte,"
                SQL += "BaseIRRF,"
                SQL += "ValorRetidoIRRF,"
                SQL += "ValorRetidoPIS,"
                SQL += "ValorRetidoCOFINS,"
                SQL += "ValorRetidoCSLL,"
                SQL += "BaseRetidoPrev,"
                SQL += "ValorRetidoPrev,"
                SQL += "TotalPIS,"
                SQL += "TotalCOFINS,"
                SQL += "TotalPISServicos,"
                SQL += "TotalCOFINSServicos,"
                SQL += "TabelasPreco,"
                SQL += "Status,"
                SQL += "DataLacto,"
                SQL += "RespostaNFE,"
                SQL += "NumeroNFE,"
                SQL += "FuncLacto"

                SQL += ") VALUES ("

                If PostoOrigem.Trim.Length > 0 Then
                    SQL += aspas(Fantasia) + ","
                Else
                    SQL += aspas("") + ","
                End If

                ' The emitter code is written into both the Emitente and the Fantasia columns.
                SQL += aspas(Emitente) + ","
                SQL += aspas(Emitente) + ","
                SQL += aspas(NF.RS.Serie) + ","
                ' SubSerie is always written empty.
                SQL += aspas("") + ","

                SQL += NumeroNota + ","
                SQL += aspas(NF.RS.ChaveAcessoNFE) + ","
                ' CDate parses DataEmissao with the current culture and Format writes it back as
                ' yyyy/MM/dd text. A date that cannot be parsed throws, and the whole import is
                ' rolled back.
                SQL += aspas(Format(CDate(NF.RS.DataEmissao), "yyyy/MM/dd")) + ","

                DataEntradaSaidaApuracao = NF.RS.DataEntradaSaidaApuracao.ToString().Trim()

                ' When the apuração date is empty, the emission date is used as the entry date.
                ' The same fallback is repeated for TaldaToNFE and for every item.
                If DataEntradaSaidaApuracao.Length > 0 Then
                    SQL += aspas(Format(CDate(DataEntradaSaidaApuracao), "yyyy/MM/dd")) & ","
                Else
                    'DataNulla é a propria DataEmissao.
                    SQL += aspas(Format(CDate(NF.RS.DataEmissao), "yyyy/MM/dd")) & ","
                End If

                ' The TipoEntrada and TipoSaida booleans become "X" or an empty flag in the
                ' Entrada and Saida columns. The SaidaEntrada column before them receives the
                ' apuração date.
                SQL += aspas(IIf(NF.RS.TipoEntrada, "X", "")) + ","
                SQL += aspas(IIf(NF.RS.TipoSaida, "X", "")) + ","
                ' NaturezaOperacao and Operacao are both fixed to "COMPRA", and ModeloDocto is
                ' fixed to "55", whatever the note contains.
                SQL += aspas("COMPRA") + ","
                SQL += aspas("COMPRA") + ","
                SQL += aspas("55") + ","

                ' The CFOP is written with a dot after its first digit, so "1102" becomes "1.102".
                ' Only the first four characters are used, so a three-character value "110" would
                ' give "1.10".
                SQL += aspas(Mid(NF.RS.CFOP, 1, 1) + "." + Mid(NF.RS.CFOP, 2, 3)) + ","
                SQL += aspas(NF.RS.IESubst) + ","
                SQL += aspas(NF.RS.ComandoNFP) + ","
                ' The emitter's identity and address come from the class-level Emitente_* members,
                ' not from NF.RS, so they reflect the registered emitter rather than the note's
                ' text.
                SQL += aspas(Emitente_CnpjCpf) + ","
                SQL += aspas(Emitente_RazaoSocial) + ","
                SQL += aspas(Emitente_Endereco) + ","
                SQL += aspas(Emitente_Nro) + ","
                SQL += aspas(Emitente_Bairro) + ","
                SQL += aspas(Emitente_Complemento) + ","
                SQL += aspas(Emitente_Cidade) + ","
                SQL += aspas(Emitente_UF) + ","
                SQL += aspas(Emitente_CEP) + ","
                SQL += aspas(Emitente_InscricaoRG) + ","
                ' FlagIsentoIPI is fixed to "N", while the IPI-in-ICMS and SUFRAMA flags and
                ' amounts are copied from the note.
                SQL += aspas("N") + ","
                SQL += aspas(NF.RS.FlagIPInoICMS) + ","
                SQL += aspas(NF.RS.SuframaIPI) + ","
                SQL += aspas(NF.RS.SuframaICMS) + ","

                SQL += SQLDecimal(NF.RS.SuframaAliqBonif) + ","
                SQL += SQLDecimal(NF.RS.SuframaAliqDescSefaz) + ","
                SQL += SQLDecimal(NF.RS.SuframaAliqDescPISCofins) + ","
                SQL += SQLDecimal(NF.RS.SuframaValBonif) + ","
                SQL += SQLDecimal(NF.RS.SuframaValDescSefaz) + ","
                SQL += SQLDecimal(NF.RS.SuframaValDescPISCofins) + ","
                SQL += SQLDecimal(NF.RS.BaseICMS) + ","
                SQL += SQLDecimal(NF.RS.ValorICMS) + ","
                SQL += SQLDecimal(NF.RS.BaseICMSSubs) + ","
                SQL += SQLDecimal(NF.RS.ValorICMSSubs) + ","
                SQL += SQLDecimal(NF.RS.TotalProduto) + ","
                SQL += SQLDecimal(NF.RS.ValorFrete) + ","
                SQL += SQLDecimal(NF.RS.ValorSeguro) + ","
                SQL += SQLDecimal(NF.RS.ValorOutras) + ","
                SQL += SQLDecimal(NF.RS.Desconto) + ","
                SQL += SQLDecimal(NF.RS.TotalIPI) + ","
                SQL += SQLDecimal(NF.RS.ValorTotal) + ","
                SQL += SQLDecimal(NF.RS.TotalServicos) + ","
                SQL += SQLDecimal(NF.RS.ValorISS) + ","
                ' Only EmitenteTransp comes from the note; the recipient, third-party and
                ' no-freight transport flags are written empty.
                SQL += aspas(NF.RS.EmitenteTransp) + ","
                SQL += aspas("") + ","
                SQL += aspas("") + ","
                SQL += aspas("") + ","
                ' CondicaoPagto is fixed to "BOLETOS" and TipoTitulo to "00". The Despesa and
                ' CentroCusto columns take the default expense account and cost center set above.
                SQL += aspas("BOLETOS") + ","
                SQL += aspas("00") + ","
                SQL += aspas(Emitente_ContaDefaultDespesa) + ","
                SQL += aspas(Emitente_CentroCustoDespesa) + ","

                ' The note's payment indicator fills TipoCondicaoPagto: "0" gives "A", "1" gives
                ' "P", "2" gives "O", and any other value, including empty, gives an empty string.
                If NF.RS.IndicadorPagto = "0" Then
                    SQL += aspas("A") + ","
                ElseIf NF.RS.IndicadorPagto = "1" Then
                    SQL += aspas("P") + ","
                ElseIf NF.RS.IndicadorPagto = "2" Then
                    SQL += aspas("O") + ","
                Else
                    SQL += aspas("") + ","
                End If

                ' Only the first twelve invoices fill a Vencimento/Parcela pair in the header.
                ' Invoices beyond the twelfth are left out here but still become payables further
                ' down.
                For I As Integer = 0 To Math.Min(NF.TabFaturas.Rows.Count, 12) - 1
                    SQL += aspas(Format(CDate(NF.TabFaturas.Rows(I).Item("Vencimento").ToString), "yyyy/MM/dd")) + ","
                    SQL += SQLDecimal(NF.TabFaturas.Rows(I).Item("Valor").ToString) + ","
                Next 'I

                ' The loop counts down from 11 to the invoice count and appends one NULL pair per
                ' step, so the header always holds 12 pairs. For example, 3 invoices give 9
                ' padding pairs (11 down to 3), 0 invoices give 12, and 12 or more invoices leave
                ' the body unexecuted.
                For II As Integer = 11 To NF.TabFaturas.Rows.Count Step -1
                    SQL += "NULL,"
                    SQL += "NULL,"
                Next 'II

                ' The Transportador column receives the carrier's razão social, while
                ' FantasiaTransp receives the Transpor code. Transpor_UF fills both UFTransp and
                ' UFPlaca.
                SQL += aspas(Transpor_RazaoSocial) + ","
                SQL += aspas(Transpor) + ","
                SQL += aspas(Transpor_Endereco) + ","
                SQL += aspas(Transpor_UF) + ","
                SQL += aspas(NF.RS.PlacaTransp) + ","
                SQL += aspas(Transpor_UF) + ","
                SQL += aspas(Transpor_CnpjCpf) + ","
                SQL += aspas(Transpor_InscricaoRG) + ","
                SQL += aspas(Transpor_Cidade) + ","
                SQL += SQLDecimal(NF.RS.QtdeVolume) + ","
                ' NumeroVolume, EspecieVolume and MarcaVolume are cut to 10 characters. The two
                ' observation texts are cut to 255 and 1024 characters and trimmed.
                SQL += aspas(Mid(NF.RS.NumeroVolume, 1, 10)) + ","
                SQL += aspas(Mid(NF.RS.EspecieVolume, 1, 10)) + ","
                SQL += SQLDecimal(NF.RS.PesoLiquido) + ","
                SQL += SQLDecimal(NF.RS.PesoBruto) + ","
                SQL += aspas(Mid(NF.RS.MarcaVolume, 1, 10)) + ","
                SQL += aspas(Trim(NF.RS.CodObsFisco)) + ","
                SQL += aspas(Trim(Mid(NF.RS.ObsFisco, 1, 255))) + ","
                SQL += aspas(Trim(Mid(NF.RS.ObsContribuinte, 1, 1024))) + ","
                SQL += SQLDecimal(NF.RS.BaseIRRF) + ","
                SQL += SQLDecimal(NF.RS.ValorRetidoIRRF) + ","
                SQL += SQLDecimal(NF.RS.ValorRetidoPIS) + ","
                SQL += SQLDecimal(NF.RS.ValorRetidoCOFINS) + ","
                SQL += SQLDecimal(NF.RS.ValorRetidoCSLL) + ","
                SQL += SQLDecimal(NF.RS.BaseRetidoPrev) + ","
                SQL += SQLDecimal(NF.RS.ValorRetidoPrev) + ","
                SQL += SQLDecimal(NF.RS.TotalPIS) + ","
                SQL += SQLDecimal(NF.RS.TotalCOFINS) + ","
                SQL += SQLDecimal(NF.RS.TotalPISServicos) + ","
                SQL += SQLDecimal(NF.RS.TotalCOFINSServicos) + ","
                SQL += SQLDecimal("") + ","
                ' Status is written as "1" and DataLacto takes the emission date. RespostaNFE
                ' takes the CodigoResposta parameter, NumeroNFE the numeric note number, and
                ' FuncLacto the login from settings.
                SQL += aspas("1") + ","
                SQL += aspas(Format(CDate(NF.RS.DataEmissao), "yyyy/MM/dd")) + ","

                SQL += aspas(CodigoResposta) + ","
                SQL += Val(IIf(Val(NumeroNFE) > 0, NumeroNFE, Numero)) & ","
                SQL += aspas(My.Settings.UsuarioLogin) + ")"

                GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                cmTOTALCONTROL.CommandText = SQL
                cmTOTALCONTROL.ExecuteNonQuery()

                ' The delete and the insert for TaldaToNFE are sent as one command text separated
                ' by a line break. The key uses the PostoOrigem parameter, not Fantasia, and this
                ' batch is not written to the operation log.
                SQL = "Delete From TaldaToNFE"
                SQL += " where Serie  = " + aspas(NF.RS.Serie)
                SQL += " and Numero  = " + NumeroNota
                SQL += " and ChaveAcessoNFE = " + aspas(NF.RS.ChaveAcessoNFE)
                SQL += " and PostoOrigem = " + aspas(PostoOrigem)
                SQL += vbCrLf
                SQL += "Insert TaldaToNFE ("
                SQL += "PostoOrigem, "
                SQL += "VersaoNF, "
                SQL += "AmbienteSubmetido, "
                SQL += "Serie , "
                SQL += "Numero, "
                SQL += "Status, "
                SQL += "ChaveAcessoNFE, "
                SQL += "ConteudoXML, "
                SQL += "VersaoAplicProcessamento, "
                SQL += "DataHoraRecibo, "
                SQL += "UtcHoraRecibo, "
                SQL += "CodigoResposta, "
                SQL += "MensagemResposta, "
                SQL += "ReciboSefaz, "
                SQL += "ProtocoloSefaz, "
                SQL += "CodMsgSefaz, "
                SQL += "MsgSefaz, "
                SQL += "NumeroNFE, "
                SQL += "ModeloDocumento"
                SQL += ") values ("
                SQL += aspas(PostoOrigem) + ","
                ' VersaoNF is fixed to "3.10", Status to "4" and ModeloDocumento to "55".
                ' ConteudoXML takes the note's XML text, and VersaoAplicProcessamento takes
                ' ProcEmi.
                SQL += aspas("3.10") + ","
                SQL += aspas("") + ","
                SQL += aspas(NF.RS.Serie) + ","
                SQL += NumeroNota + ","
                SQL += aspas("4") + ","
                SQL += aspas(NF.RS.ChaveAcessoNFE) + ","
                SQL += aspas(NF.RS.ConteudoXML) + ","
                SQL += aspas(NF.RS.ProcEmi) + ","
                ' DataHoraRecibo takes the apuração date, falling back to the emission date, as in
                ' the header.
                If DataEntradaSaidaApuracao.Length > 0 Then
                    SQL += aspas(Format(CDate(DataEntradaSaidaApuracao), "yyyy/MM/dd")) + ","
                Else
                    'DataNulla é a propria DataEmissao.
                    SQL += aspas(Format(CDate(NF.RS.DataEmissao), "yyyy/MM/dd")) + ","
                End If

                ' Seven empty strings fill UtcHoraRecibo through MsgSefaz, in column order.
                SQL += aspas("") + ","
                SQL += aspas("") + ","
                SQL += aspas("") + ","
                SQL += aspas("") + ","
                SQL += aspas("") + ","
                SQL += aspas("") + ","
                SQL += aspas("") + ","
                SQL += NumeroNota + ","
                SQL += aspas("55")
                SQL += ")"

                cmTOTALCONTROL.CommandText = SQL
                cmTOTALCONTROL.ExecuteNonQuery()

                ' Clone copies only the schema of NF.DataItens, without rows. Split rows therefore
                ' share every column of the item table, which lets them replace NF.DataItens in
                ' the insert loop.
                Dim TabTanquesItens As New DataTable("TabTanquesItens")
                'Antes de para gerar a tabela de itens devemos separar o valor a ser lançado por tanque.
                TabTanquesItens = NF.DataItens.Clone()

                ' Each item is compared with the tank rows whose NUM_TANQUE equals its Sequencial.
                ' When the item quantity is larger than the tank quantity, a new row holding that
                ' tank's share is added. An item with no such tank row is neither split nor
                ' removed.
                For I As Integer = 0 To NF.DataItens.Rows.Count - 1
                    ' With no tank rows both tank passes stop immediately and ExecutarEfetivacao
                    ' stays False. The items are then inserted exactly as read.
                    If NF.TabTanques.Rows.Count = 0 Then
                        GravaLogOperacao("", IDENTIFICACAO, "NF.TabTanques = 0", NomeArquivoLogOperacao)
                        Exit For
                    End If
                    For k As Integer = 0 To NF.TabTanques.Rows.Count - 1

                        ' The comparison is of trimmed text, so a tank numbered "01" does not
                        ' match an item with Sequencial "1".
                        If NF.TabTanques.Rows(k).Item("NUM_TANQUE").ToString.Trim() = NF.DataItens.Rows(I).Item("Sequencial").ToString.Trim() Then
                            ' For example, an item Qtde of 10000 and a matching tank QTDE of 4000
                            ' give a share of 40. The new row then has Qtde 4000, and ValTot and
                            ' the other value columns are multiplied by 0.4. A tank quantity equal
                            ' to or above the item's produces no row.
                            If MyVal(NF.DataItens.Rows(I).Item("QTDE").ToString.Trim()) - MyVal(NF.TabTanques.Rows(k).Item("QTDE").ToString.Trim()) > 0 Then
                                Dim aPorcentagem As String
                                ' aPorcentagem holds the percentage as text, and MyVal converts it
                                ' back at each use. Several tank rows with the same NUM_TANQUE
                                ' each yield their own row, sized by that tank's quantity.
                                aPorcentagem = MyVal(NF.TabTanques.Rows(k).Item("QTDE").ToString.Trim()) / MyVal(NF.DataItens.Rows(I).Item("QTDE").ToString.Trim()) * 100
                                Dim NewRow As DataRow

                                NewRow = TabTanquesItens.NewRow
                                ' ItemArray copies every column first. Columns not reassigned
                                ' below, such as CodigoProdutoEfetivado, Descricao, NCM,
                                ' OrigemMercadoria, Tributacao and FatorConvEstoque, therefore
                                ' keep the item's values.
                                NewRow.ItemArray = NF.DataItens.Rows(I).ItemArray
                                ' The new Sequencial joins two texts that are equal by the match
                                ' above, so item "2" becomes "22" and is later stored as Sequencia
                                ' 22. Two tank rows with the same NUM_TANQUE produce rows with the
                                ' same Sequencial.
                                NewRow("Sequencial") = NF.DataItens.Rows(I).Item("Sequencial").ToString.Trim() + NF.TabTanques.Rows(k).Item("NUM_TANQUE").ToString.Trim()
                                NewRow("DescontoItem") = NF.DataItens.Rows(I).Item("DescontoItem").ToString.Trim()
                                NewRow("TipoItem") = NF.DataItens.Rows(I).Item("TipoItem").ToString.Trim()
                                NewRow("Unidade") = NF.DataItens.Rows(I).Item("Unidade").ToString.Trim()
                                NewRow("SituacaoTributaria") = NF.DataItens.Rows(I).Item("SituacaoTributaria").ToString.Trim()
                                NewRow("BaseCalculoICMS") = NF.DataItens.Rows(I).Item("BaseCalculoICMS").ToString.Trim()
                                NewRow("CFOPItem") = NF.DataItens.Rows(I).Item("CFOPItem").ToString.Trim()
                                ' Qtde and ValTot are the tank share of the item. ValUni stays
                                ' the item's, as the tank rows carry no price.
                                NewRow("Qtde") = MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) * MyVal(aPorcentagem) / 100
                                NewRow("ValUni") = NF.DataItens.Rows(I).Item("ValUni").ToString.Trim()
                                NewRow("ValTot") = MyVal(NF.DataItens.Rows(I).Item("ValTot")) * MyVal(aPorcentagem) / 100
                                NewRow("IPI") = NF.DataItens.Rows(I).Item("IPI").ToString.Trim()
                                NewRow("ICMS") = NF.DataItens.Rows(I).Item("ICMS").ToString.Trim()
                                NewRow("ReducaoBaseICMS") = NF.DataItens.Rows(I).Item("ReducaoBaseICMS").ToString.Trim()
                                NewRow("AliqIVA") = NF.DataItens.Rows(I).Item("AliqIVA").ToString.Trim()
                                NewRow("ICMSSubs") = NF.DataItens.Rows(I).Item("ICMSSubs").ToString.Trim()
                                NewRow("ReducaoBaseICMSSubs") = NF.DataItens.Rows(I).Item("ReducaoBaseICMSSubs").ToString.Trim()
                                NewRow("ISS") = NF.DataItens.Rows(I).Item("ISS").ToString.Trim()
                                NewRow("ValorIPI") = MyVal(NF.DataItens.Rows(I).Item("ValorIPI")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorBaseICMS") = MyVal(NF.DataItens.Rows(I).Item("ValorBaseICMS")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorICMS") = MyVal(NF.DataItens.Rows(I).Item("ValorICMS")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorBaseICMSSubs") = MyVal(NF.DataItens.Rows(I).Item("ValorBaseICMSSubs")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorICMSSubs") = MyVal(NF.DataItens.Rows(I).Item("ValorICMSSubs")) * MyVal(aPorcentagem) / 100
                                NewRow("AliqCredICMSSimplesNac") = NF.DataItens.Rows(I).Item("AliqCredICMSSimplesNac").ToString.Trim()
                                NewRow("ValorCredICMSSimplesNac") = MyVal(NF.DataItens.Rows(I).Item("ValorCredICMSSimplesNac")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorISS") = MyVal(NF.DataItens.Rows(I).Item("ValorISS")) * MyVal(aPorcentagem) / 100
                                NewRow("RateioOutras") = NF.DataItens.Rows(I).Item("RateioOutras").ToString.Trim()
                                NewRow("TributacaoIPI") = NF.DataItens.Rows(I).Item("TributacaoIPI").ToString.Trim()
                                NewRow("TributacaoPIS") = NF.DataItens.Rows(I).Item("TributacaoPIS").ToString.Trim()
                                NewRow("TributacaoCOFINS") = NF.DataItens.Rows(I).Item("TributacaoCOFINS").ToString.Trim()
                                NewRow("PIS") = NF.DataItens.Rows(I).Item("PIS").ToString.Trim()
                                NewRow("COFINS") = NF.DataItens.Rows(I).Item("COFINS").ToString.Trim()
                                NewRow("ValorPIS") = MyVal(NF.DataItens.Rows(I).Item("ValorPIS")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorCOFINS") = MyVal(NF.DataItens.Rows(I).Item("ValorCOFINS")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorFreteItem") = MyVal(NF.DataItens.Rows(I).Item("ValorFreteItem")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorSeguroItem") = MyVal(NF.DataItens.Rows(I).Item("ValorSeguroItem")) * MyVal(aPorcentagem) / 100
                                NewRow("DescontoItem") = MyVal(NF.DataItens.Rows(I).Item("DescontoItem")) * MyVal(aPorcentagem) / 100
                                NewRow("ValorOutrasItem") = MyVal(NF.DataItens.Rows(I).Item("ValorOutrasItem")) * MyVal(aPorcentagem) / 100
                                NewRow("infAdProd") = NF.DataItens.Rows(I).Item("infAdProd").ToString.Trim()
                                TabTanquesItens.Rows.Add(NewRow)
                                ' This marks that at least one split row exists. The Do loop below
                                ' then runs a second pass over TabTanquesItens.
                                ExecutarEfetivacao = True
                            End If
                        End If
                    Next 'K
                Next ' I

                ' This pass deletes exactly the items that produced split rows, using the same
                ' matching condition. It runs backwards because Delete followed by AcceptChanges
                ' removes the row at once and shifts later indexes. Exit For deletes each item
                ' only once even when several tanks match.
                For I As Integer = NF.DataItens.Rows.Count - 1 To 0 Step -1
                    If NF.TabTanques.Rows.Count = 0 Then
                        Exit For
                    End If
                    For k As Integer = 0 To NF.TabTanques.Rows.Count - 1

                        If NF.TabTanques.Rows(k).Item("NUM_TANQUE").ToString.Trim() = NF.DataItens.Rows(I).Item("Sequencial").ToString.Trim() Then
                            If MyVal(NF.DataItens.Rows(I).Item("QTDE").ToString.Trim()) - MyVal(NF.TabTanques.Rows(k).Item("QTDE").ToString.Trim()) > 0 Then
                                NF.DataItens.Rows(I).Delete()
                                NF.DataItens.AcceptChanges()
                                Exit For
                            End If
                        End If
                    Next 'K
                Next ' I

                ' The first pass inserts the items left whole. If any split happened, NF.DataItens
                ' is replaced by the split rows and a second pass inserts them. That second pass
                ' always ends the loop, so there are at most two passes.
                Do
                    For I As Integer = 0 To NF.DataItens.Rows.Count - 1

                        Dim Produto As String = ""
                        ' The product code is the item's CodigoProdutoEfetivado, trimmed and cut
                        ' to 14 characters.
                        Produto = Mid(NF.DataItens.Rows(I).Item("CodigoProdutoEfetivado").ToString.Trim(), 1, 14)

                        Dim ProdutoAutoNumerado As Boolean = False
                        ' Only when AutoNumeroProduto is "S" is the text "<AUTO>" (trimmed, any
                        ' case) replaced by a new code. Otherwise "<AUTO>" is looked up and, if
                        ' missing, inserted as a literal product code.
                        If AutoNumeroProduto = "S" Then
                            If Produto.Trim.ToUpper = "<AUTO>" Then
                                ' The query takes the largest product code that is numeric and
                                ' lies between 1 and 999999, so codes outside that range do not
                                ' affect the next number.
                                SQL = "SELECT CodigoProdutoEfetivado = MAX(CONVERT(BIGINT, Produto)) FROM TaldaToProdutos WHERE ISNUMERIC(Produto) = 1 AND CONVERT(BIGINT, Produto) BETWEEN 1 AND 999999"

                                cmTOTALCONTROL.CommandText = SQL
                                dwTOTALCONTROL = cmTOTALCONTROL.ExecuteReader

                                ' For example, a largest code of 457 gives "000458". With no
                                ' numeric code, MAX returns NULL, the read value is empty, Val
                                ' yields 0, and the code is "000001". A maximum of 999999 gives
                                ' "1000000", seven digits, because PadLeft only pads.
                                Produto = "000001"
                                If dwTOTALCONTROL.Read Then
                                    Produto = IIf(Val(dwTOTALCONTROL("CodigoProdutoEfetivado").ToString.Trim()) > 0, (Val(dwTOTALCONTROL("CodigoProdutoEfetivado").ToString.Trim()) + 1).ToString.PadLeft(6, "0"), "000001")
                                End If
                                dwTOTALCONTROL.Close()
                                ' An auto-numbered code skips the existence lookup, so
                                ' ExisteProduto stays False and the product is inserted. Because
                                ' that insert runs in the same transaction, a second "<AUTO>" item
                                ' in the note sees it and gets the next number.
                                ProdutoAutoNumerado = True
                            End If
                        End If

                        Dim ExisteProduto As Boolean = False
                        If ProdutoAutoNumerado = False Then
                            If Produto.Trim.Length = 0 Then
                                ' An empty code aborts the whole import through the outer Catch,
                                ' which rolls everything back. The reported line is the zero-based
                                ' row index within the current pass.
                                Throw New Exception("Produto sem Codigo Efetivado definido na NF na linha : " + CStr(I))
                            End If

                            SQL = "SELECT * FROM TaldaToProdutos"
                            SQL += " WHERE Produto=" + aspas(Produto)

                            cmTOTALCONTROL.CommandText = SQL
                            GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                            dwTOTALCONTROL = cmTOTALCONTROL.ExecuteReader

                            ' Only whether a row exists matters; the selected columns are not
                            ' read.
                            ExisteProduto = dwTOTALCONTROL.Read
                            dwTOTALCONTROL.Close()
                        End If

                        If ExisteProduto = False Then
                            ' A missing product is created with fixed defaults: category
                            ' "ANÁLISE", TipoItem "00", ICMS, IPI, PIS and COFINS codes "3", "2",
                            ' "08" and "08", zero opening balances, flags "S"/"A"/"S" and
                            ' Localidade "001". Only the description, unit, tax rates and NCM come
                            ' from the item.
                            SQL = "INSERT INTO TaldaToProdutos ("
                            SQL += "Produto,"
                            SQL += "Descricao,"
                            SQL += "Unidade,"
                            SQL += "Categoria,"
                            SQL += "TipoItem,"
                            SQL += "SituacaoTributaria,"
                            SQL += "CSOSN,"
                            SQL += "TributacaoICMS,"
                            SQL += "TributacaoIPI,"
                            SQL += "TributacaoPIS,"
                            SQL += "TributacaoCOFINS,"
                            SQL += "IndicadorApuracaoIPI,"
                            SQL += "AliquotaICMS,"
                            SQL += "AliquotaIPI,"
                            SQL += "AliquotaISS,"
                            SQL += "SaldoAnterior,"
                            SQL += "SaldoAnteriorFrente,"
                            SQL += "Despesa,"
                            SQL += "CentroCusto,"
                            SQL += "CentroCustoDespesa,"
                            SQL += "ContaCustoBalancete,"
                            SQL += "DataHora,"
                            SQL += "AtivoECF,"
                            SQL += "Ativo,"
                            SQL += "Upload,"
                            SQL += "Localidade,"
                            SQL += "NCM,"
                            SQL += "Estoque"
                            SQL += ") VALUES ("
                            SQL += aspas(Produto) + ","
                            SQL += aspas(Mid(NF.DataItens.Rows(I).Item("Descricao").ToString.Trim(), 1, 50)) + ","
                            SQL += aspas(Mid(NF.DataItens.Rows(I).Item("Unidade").ToString.Trim(), 1, 3)) + ","
                            SQL += aspas("ANÁLISE") + ","
                            SQL += aspas("00") + ","
                            ' SituacaoTributaria joins origin and taxation, so origin "0" with
                            ' taxation "60" gives "060". CSOSN is left empty.
                            SQL += aspas(NF.DataItens.Rows(I).Item("OrigemMercadoria").ToString.Trim() + NF.DataItens.Rows(I).Item("Tributacao").ToString.Trim()) + ","
                            SQL += aspas("") + ","
                            SQL += aspas("3") + ","
                            SQL += aspas("2") + ","
                            SQL += aspas("08") + ","
                            SQL += aspas("08") + ","
                            SQL += aspas("0") + ","
                            SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ICMS").ToString.Trim()) + ","
                            SQL += SQLDecimal(NF.DataItens.Rows(I).Item("IPI").ToString.Trim()) + ","
                            SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ISS").ToString.Trim()) + ","
                            SQL += "0,"
                            SQL += "0,"
                            ' The Despesa column receives the numeric receipt account and
                            ' CentroCusto the receipt cost center. CentroCustoDespesa and
                            ' ContaCustoBalancete receive the expense cost center and the numeric
                            ' expense account. Val turns an empty account into 0.
                            SQL += Val(Emitente_ContaDefaultReceita) & ","
                            SQL += aspas(Emitente_CentroCustoReceita) + ","
                            SQL += aspas(Emitente_CentroCustoDespesa) + ","
                            SQL += Val(Emitente_ContaDefaultDespesa) & ","
                            ' DataHora is always the first day of the month in which the import
                            ' runs.
                            SQL += aspas(Format(Now, "yyyy/MM") + "/01") + ","
                            SQL += aspas("S") + ","
                            SQL += aspas("A") + ","
                            SQL += aspas("S") + ","
                            SQL += aspas("001") + ","
                            SQL += aspas(NF.DataItens.Rows(I).Item("NCM").ToString.Trim()) + ","
                            SQL += aspas("S") + ")"
                            GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                            cmTOTALCONTROL.CommandText = SQL
                            cmTOTALCONTROL.ExecuteNonQuery()

                            ' EANReduzido is the code without its leading zeros, so "000123" gives
                            ' "123". It stays empty when the code does not start with zero or
                            ' consists only of zeros.
                            Dim EANReduzido As String = ""
                            'Se o primeiro caracter for zero, então selecionar a partir do primeiro caracter diferente de zero.
                            If Mid(Produto.Trim, 1, 1) = "0" Then
                                For x As Integer = 1 To Produto.Trim.Length
                                    If Mid(Produto, x, 1) <> "0" Then
                                        EANReduzido = Mid(Produto, x, Produto.Trim.Length)
                                        Exit For
                                    End If
                                Next 'x
                            End If

                            ' The two deletes remove this PostoOrigem's barcode rows whose
                            ' secondary code equals the reduced or the full code, so the inserts
                            ' below do not duplicate them. When EANReduzido is empty, the first
                            ' delete targets rows with an empty secondary code.
                            SQL = "DELETE ProdutosCB"
                            SQL += " where PostoOrigem = " + aspas(PostoOrigem)
                            SQL += " and EANSecundario = " + aspas(EANReduzido)

                            cmTOTALCONTROL.CommandText = SQL
                            cmTOTALCONTROL.ExecuteNonQuery()

                            SQL = "DELETE ProdutosCB"
                            SQL += " where PostoOrigem = " + aspas(PostoOrigem)
                            SQL += " and EANSecundario = " + aspas(Produto)

                            cmTOTALCONTROL.CommandText = SQL
                            cmTOTALCONTROL.ExecuteNonQuery()

                            ' Barcode rows are created only together with a new product. The first
                            ' maps the code to itself, and the one below maps the zero-stripped
                            ' form to the full code, so both forms resolve to the product.
                            SQL = "INSERT INTO ProdutosCB ("
                            SQL += "PostoOrigem,"
                            SQL += "EANPrincipal,"
                            SQL += "EANSecundario"
                            SQL += ") VALUES ("
                            SQL += aspas(PostoOrigem) + ","
                            SQL += aspas(Produto) + ","
                            SQL += aspas(Produto) + ")"
                            cmTOTALCONTROL.CommandText = SQL
                            cmTOTALCONTROL.ExecuteNonQuery()

                            If Mid(Produto.Trim, 1, 1) = "0" Then
                                SQL = "INSERT INTO ProdutosCB ("
                                SQL += "PostoOrigem,"
                                SQL += "EANPrincipal,"
                                SQL += "EANSecundario"
                                SQL += ") VALUES ("
                                SQL += aspas(PostoOrigem) + ","
                                SQL += aspas(Produto) + ","
                                SQL += aspas(EANReduzido) + ")"

                                cmTOTALCONTROL.CommandText = SQL
                                cmTOTALCONTROL.ExecuteNonQuery()
                            End If

                        End If

                        '-- Buscar a Localiadade atual do produto.
                        SQL = "SELECT Localidade FROM TaldaToProdutos"
                        ' LocalidadeDefault is a ByVal parameter reused as a running value. Once a
                        ' product's Localidade is read it replaces the parameter, and it stays in
                        ' effect for later items whose lookup returns no row.
                        SQL += " WHERE Produto=" + aspas(Produto)

                        GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)

                        cmTOTALCONTROL.CommandText = SQL
                        dwTOTALCONTROL = cmTOTALCONTROL.ExecuteReader

                        If dwTOTALCONTROL.Read Then
                            '-- Atribuindo a Variável LocalidadeDefault o valor da Localiadede do Produto. Isto porque a localidade do produto sempre deve prevalecer.
                            LocalidadeDefault = dwTOTALCONTROL("Localidade").ToString.Trim()
                        End If
                        dwTOTALCONTROL.Close()

                        'Este campo tem baso de calculo que é som dos itemns e e da nota uitilizada para rateio da DESPESAS DIVERSAS
                        Dim ItemAcessorios As String = ""
                        ' ItemAcessorios becomes the unit cost: (ValTot + ValorIPI + ValorICMSSubs
                        ' + ValorFreteItem + ValorSeguroItem + ValorOutrasItem − DescontoItem) /
                        ' Qtde. For example, Qtde 100, ValTot 500, IPI 20, freight 30 and discount
                        ' 10 give 5 + 0.2 + 0.3 − 0.1 = 5.4. When Qtde is not positive, the
                        ' amounts are summed undivided.
                        If MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) > 0 Then
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValTot")) / MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim())
                        Else
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValTot"))
                        End If

                        If MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) > 0 Then
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorIPI")) / MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim())
                        Else
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorIPI"))
                        End If

                        If MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) > 0 Then
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorICMSSubs")) / MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim())
                        Else
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorICMSSubs"))
                        End If

                        If MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) > 0 Then
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorFreteItem")) / MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim())
                        Else
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorFreteItem"))
                        End If

                        If MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) > 0 Then
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorSeguroItem")) / MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim())
                        Else
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorSeguroItem"))
                        End If

                        If MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) > 0 Then
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorOutrasItem")) / MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim())
                        Else
                            ItemAcessorios = MyVal(ItemAcessorios) + MyVal(NF.DataItens.Rows(I).Item("ValorOutrasItem"))
                        End If

                        If MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) > 0 Then
                            ItemAcessorios = MyVal(ItemAcessorios) - MyVal(NF.DataItens.Rows(I).Item("DescontoItem")) / MyVal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim())
                        Else
                            ItemAcessorios = MyVal(ItemAcessorios) - MyVal(NF.DataItens.Rows(I).Item("DescontoItem"))
                        End If

                        ' As with the header, the column list and the values must line up one for
                        ' one. Split rows go through the same insert with their scaled Qtde and
                        ' values, so their unit cost equals the original item's.
                        SQL = "INSERT INTO TaldaToNotaFiscalItem ("
                        SQL += "PostoOrigem,"
                        SQL += "Emitente,"
                        SQL += "Serie,"
                        SQL += "Numero,"
                        SQL += "Sequencia,"
                        SQL += "Produto,"
                        SQL += "DescItem,"
                        SQL += "TipoItem,"
                        SQL += "Unidade,"
                        SQL += "SituacaoTributaria,"
                        SQL += "CSOSN,"
                        SQL += "CFOPItem,"
                        SQL += "Qtde,"
                        SQL += "ValUni,"
                        SQL += "ValTot,"
                        SQL += "IPI,"
                        SQL += "AliquotaICMS,"
                        SQL += "ReducaoBaseICMS,"
                        SQL += "AliqIVA,"
                        SQL += "AliquotaICMSSubs,"
                        SQL += "ReducaoBaseICMSSubs,"
                        SQL += "ISS,"
                        SQL += "ValorIPI,"
                        SQL += "ValorBaseICMS,"
                        SQL += "ValorICMS,"
                        SQL += "ValorBaseICMSSubs,"
                        SQL += "ValorICMSSubs,"
                        SQL += "AliqCredICMSSimplesNac,"
                        SQL += "ValorCredICMSSimplesNac,"
                        SQL += "ValorISS,"
                        SQL += "Pedido,"
                        SQL += "SequencialPedido,"
                        SQL += "Localidade,"
                        SQL += "DataEntradaSaida,"
                        SQL += "EntradaSaida,"
                        SQL += "RateioOutras,"
                        SQL += "TributacaoICMS,"
                        SQL += "TributacaoIPI,"
                        SQL += "TributacaoPIS,"
                        SQL += "TributacaoCOFINS,"
                        SQL += "PIS,"
                        SQL += "COFINS,"
                        SQL += "ValorPIS,"
                        SQL += "ValorCOFINS,"
                        SQL += "ValorFreteItem,"
                        SQL += "ValorSeguroItem,"
                        SQL += "DescontoItem,"
                        SQL += "ValorOutrasItem,"
                        SQL += "LoteMaterial,"
                        SQL += "QtdeVolumeItem,"
                        SQL += "infAdProd,"
                        SQL += "FatorConversao,"
                        SQL += "DI,"
                        SQL += "Custo"
                        SQL += ") VALUES ("
                        SQL += aspas(PostoOrigem) + ","
                        SQL += aspas(Emitente) + ","
                        SQL += aspas(NF.RS.Serie) + ","
                        SQL += NumeroNota + ","
                        ' Sequencia is the numeric value of Sequencial written with the invariant
                        ' culture, so "22" becomes 22.
                        SQL += Val(NF.DataItens.Rows(I).Item("Sequencial").ToString.Trim()).ToString(System.Globalization.CultureInfo.InvariantCulture) + ","
                        SQL += aspas(Produto) + ","
                        SQL += aspas(NF.DataItens.Rows(I).Item("Descricao").ToString.Trim()) + ","
                        SQL += aspas(NF.DataItens.Rows(I).Item("TipoItem").ToString.Trim()) + ","
                        SQL += aspas(Mid(NF.DataItens.Rows(I).Item("Unidade").ToString.Trim(), 1, 3)) + ","
                        ' The item's SituacaoTributaria column receives only the origin, and CSOSN
                        ' receives the taxation code. The new-product insert above joined the two
                        ' into one value instead.
                        SQL += aspas(NF.DataItens.Rows(I).Item("OrigemMercadoria").ToString.Trim()) + ","
                        SQL += aspas(NF.DataItens.Rows(I).Item("Tributacao").ToString.Trim()) + ","
                        ' The item CFOP gets the same dotted form as the header, "5102" becoming
                        ' "5.102".
                        SQL += aspas(Mid(NF.DataItens.Rows(I).Item("CFOPItem").ToString.Trim(), 1, 1) + "." + Mid(NF.DataItens.Rows(I).Item("CFOPItem").ToString.Trim(), 2, 3)) + ","

                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("Qtde").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValUni").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValTot").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("IPI").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ICMS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ReducaoBaseICMS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("AliqIVA").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ICMSSubs").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ReducaoBaseICMSSubs").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ISS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorIPI").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorBaseICMS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorICMS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorBaseICMSSubs").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorICMSSubs").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("AliqCredICMSSimplesNac").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorCredICMSSimplesNac").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorISS").ToString.Trim()) + ","
                        SQL += aspas("") + ","
                        SQL += aspas("") + ","
                        ' Localidade is the product's own value when the lookup above found one.
                        ' Otherwise it is the current LocalidadeDefault.
                        SQL += aspas(LocalidadeDefault) + ","
                        If DataEntradaSaidaApuracao.Length > 0 Then
                            SQL += aspas(Format(CDate(DataEntradaSaidaApuracao), "yyyy/MM/dd")) + ","
                        Else
                            SQL += aspas(Format(CDate(NF.RS.DataEmissao), "yyyy/MM/dd")) + ","
                        End If
                        ' EntradaSaida is "E" when the note is an entry and "S" in every other
                        ' case. DataEntradaSaida uses the same apuração-or-emission date as the
                        ' header.
                        SQL += aspas(IIf(NF.RS.TipoEntrada, "E", "S")) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("RateioOutras").ToString.Trim()) + ","
                        SQL += aspas(PegaModalidadeBaseICMS(NF.DataItens.Rows(I).Item("Tributacao").ToString.Trim())) + ","
                        SQL += aspas(NF.DataItens.Rows(I).Item("TributacaoIPI").ToString.Trim()) + ","
                        SQL += aspas(NF.DataItens.Rows(I).Item("TributacaoPIS").ToString.Trim()) + ","
                        SQL += aspas(NF.DataItens.Rows(I).Item("TributacaoCOFINS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("PIS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("COFINS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorPIS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorCOFINS").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorFreteItem").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorSeguroItem").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("DescontoItem").ToString.Trim()) + ","
                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("ValorOutrasItem").ToString.Trim()) + ","
                        ' LoteMaterial, QtdeVolumeItem and DI are written empty. FatorConversao
                        ' takes the item's FatorConvEstoque, and Custo takes the unit cost
                        ' computed above.
                        SQL += aspas("") + ","
                        SQL += aspas("") + ","
                        SQL += aspas(NF.DataItens.Rows(I).Item("infAdProd").ToString.Trim()) + ","

                        SQL += SQLDecimal(NF.DataItens.Rows(I).Item("FatorConvEstoque").ToString.Trim()) + ","
                        SQL += aspas("") + ","
                        SQL += SQLDecimal(ItemAcessorios) + ")"

                        GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                        cmTOTALCONTROL.CommandText = SQL
                        cmTOTALCONTROL.ExecuteNonQuery()

                        Dim Existe As Boolean = False
                        ' Codes are compared trimmed and case-insensitively. Split rows of one
                        ' item, and repeated items with the same code, therefore add the product
                        ' only once, and PrCalculoCusto runs once per product.
                        For II As Integer = 0 To TabProdutosEfetivados.Rows.Count - 1
                            If TabProdutosEfetivados.Rows(II).Item("CodigoProdutoEfetivado").ToString.Trim().ToUpper = Produto.Trim.ToUpper Then
                                Existe = True
                                Exit For
                            End If
                        Next

                        If Existe = False Then
                            Dim linha As DataRow = TabProdutosEfetivados.NewRow
                            linha("CodigoProdutoEfetivado") = Produto
                            TabProdutosEfetivados.Rows.Add(linha)
                        End If

                    Next 'I

                    ' Clear empties the original item table before NF.DataItens is pointed at the
                    ' split rows. On the second pass the IsNot test fails and the loop exits, so
                    ' there is never a third pass.
                    If ExecutarEfetivacao AndAlso NF.DataItens IsNot TabTanquesItens Then
                        NF.DataItens.Clear()
                        NF.DataItens.AcceptChanges()
                        NF.DataItens = TabTanquesItens
                    Else
                        Exit Do
                    End If

                Loop While ExecutarEfetivacao


                '-- Verificando se já existe Título importado para esta nota [Emitente,Documento,Available].
                SQL = "SELECT * FROM TaldaToContasPagarParcela"

                SQL += " WHERE PostoOrigem=" + aspas(PostoOrigem)
                SQL += " AND Favorecido=" + aspas(Emitente)
                ' With NumeroNFE "123" the pattern is "000000123%", which matches every
                ' installment letter of this note. Only installments with a numeric ValorPago or a
                ' non-blank ProcessoBaixaVinculado count.
                SQL += " AND Documento LIKE " + aspas(Format(Val(IIf(Val(NumeroNFE) > 0, NumeroNFE, Numero)), "000000000") & "%")
                SQL += " AND ( ISNUMERIC(ValorPago) = 1 OR LEN(LTRIM(RTRIM(ProcessoBaixaVinculado))) > 0 )"
                GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                cmTOTALCONTROL.CommandText = SQL

                dwTOTALCONTROL = cmTOTALCONTROL.ExecuteReader
                '-- Caso existe algum dado selecionado na busca acima, Então não integrar o novo Título.
                If dwTOTALCONTROL.Read Then
                    dwTOTALCONTROL.Close()
                    objTran.Commit()
                    Exit Sub
                Else
                    dwTOTALCONTROL.Close()
                End If

                ' Each invoice becomes one payable, suffixed by its position: the first gets "A"
                ' and the twelfth gets "L". From the thirteenth on, all get "M", so each later one
                ' deletes and replaces the rows written under the same Documento.
                For I As Integer = 0 To NF.TabFaturas.Rows.Count - 1
                    Dim Parcela As String = ""
                    Select Case I
                        Case 0 : Parcela = "A"
                        Case 1 : Parcela = "B"
                        Case 2 : Parcela = "C"
                        Case 3 : Parcela = "D"
                        Case 4 : Parcela = "E"
                        Case 5 : Parcela = "F"
                        Case 6 : Parcela = "G"
                        Case 7 : Parcela = "H"
                        Case 8 : Parcela = "I"
                        Case 9 : Parcela = "J"
                        Case 10 : Parcela = "K"
                        Case 11 : Parcela = "L"
                        Case Else : Parcela = "M"
                    End Select
                    ' For example, NumeroNFE "123" with the second invoice gives "000000123B".
                    ' NumeroNFE "0" with Numero "45" gives "000000045B".
                    Dim Documento As String = Format(Val(IIf(Val(NumeroNFE) > 0, NumeroNFE, Numero)), "000000000") + Parcela

                    ' The title, installment and allocation rows are each deleted and then
                    ' re-inserted under PostoOrigem, Favorecido and Documento. A re-import
                    ' therefore replaces rows that do not yet carry a payment or a linked process.
                    SQL = "DELETE TaldaToContasPagar"
                    SQL += " WHERE PostoOrigem=" + aspas(PostoOrigem)
                    SQL += " AND Favorecido=" + aspas(Emitente)
                    SQL += " AND Documento=" + aspas(Documento)

                    GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                    cmTOTALCONTROL.CommandText = SQL
                    cmTOTALCONTROL.ExecuteNonQuery()

                    SQL = "INSERT INTO TaldaToContasPagar ("
                    SQL += "PostoOrigem,"
                    SQL += "Favorecido,"
                    SQL += "Documento,"
                    SQL += "TipoTitulo,"
                    SQL += "Emissao,"
                    SQL += "Despesa,"
                    SQL += "ValorTotal,"
                    SQL += "ValorBaixado,"
                    SQL += "CentroCusto,"
                    SQL += "Historico,"
                    SQL += "SequencialEntrada,"
                    SQL += "Upload"
                    SQL += ") VALUES ("
                    SQL += aspas(PostoOrigem) + ","
                    SQL += aspas(Emitente) + ","
                    SQL += aspas(Documento) + ","
                    SQL += aspas("00") + ","
                    SQL += aspas(Format(CDate(NF.RS.DataEmissao), "yyyy/MM/dd")) + ","
                    SQL += aspas(Emitente_ContaDefaultDespesa) + ","
                    ' The invoice value has any comma replaced by a point before SQLDecimal, so
                    ' "1500,75" is passed as "1500.75". ValorBaixado starts at zero.
                    SQL += SQLDecimal(NF.TabFaturas.Rows(I).Item("Valor").ToString.Trim.Replace(",", ".")) + ","
                    SQL += SQLDecimal("0") + ","
                    SQL += aspas(Emitente_CentroCustoDespesa) + ","
                    ' Historico is fixed text. SequencialEntrada takes the unparsed NumeroNFE or
                    ' Numero text, without the zero padding used in Documento.
                    SQL += aspas("Integrado ZALSALIX") + ","
                    SQL += aspas(IIf(Val(NumeroNFE) > 0, NumeroNFE, Numero)) + ","
                    SQL += aspas("S") + ")"

                    cmTOTALCONTROL.CommandText = SQL
                    cmTOTALCONTROL.ExecuteNonQuery()

                    SQL = "DELETE TaldaToContasPagarParcela"
                    SQL += " WHERE PostoOrigem=" + aspas(PostoOrigem)
                    SQL += " AND Favorecido=" + aspas(Emitente)
                    SQL += " AND Documento=" + aspas(Documento)
                    GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                    cmTOTALCONTROL.CommandText = SQL
                    cmTOTALCONTROL.ExecuteNonQuery()

                    SQL = "INSERT INTO TaldaToContasPagarParcela ("
                    SQL += "PostoOrigem,"
                    SQL += "Favorecido,"
                    SQL += "Documento,"
                    SQL += "Parcela,"
                    SQL += "Vencimento,"
                    SQL += "ValorEstimado,"
                    SQL += "Valor,"
                    SQL += "BoletoRecebido,"
                    SQL += "CodigoBarra,"
                    SQL += "DataPagto,"
                    SQL += "Banco,"
                    SQL += "Agencia,"
                    SQL += "Conta,"
                    SQL += "Digito,"
                    SQL += "DocBanco,"
                    SQL += "TipoDocumento,"
                    SQL += "ValorPago,"
                    SQL += "JurosDestaque,"
                    SQL += "MultaDestaque,"
                    SQL += "Upload"
                    SQL += ") VALUES ("
                    SQL += aspas(PostoOrigem) + ","
                    SQL += aspas(Emitente) + ","
                    SQL += aspas(Documento) + ","

                    '-- Por padrão ele usará o sequencial numérico de 1.
                    SQL += "1,"

                    ' The installment's estimated and actual values both take the invoice value,
                    ' with BoletoRecebido "N". The ten NULLs leave DataPagto through MultaDestaque
                    ' empty, and with ValorPago NULL this row does not trigger the
                    ' paid-installment check on a later import.
                    SQL += aspas(Format(CDate(NF.TabFaturas.Rows(I).Item("Vencimento").ToString.Trim()), "yyyy/MM/dd")) + ","
                    SQL += SQLDecimal(NF.TabFaturas.Rows(I).Item("Valor").ToString.Trim.Replace(",", ".")) + ","
                    SQL += SQLDecimal(NF.TabFaturas.Rows(I).Item("Valor").ToString.Trim.Replace(",", ".")) + ","
                    SQL += aspas("N") + ","
                    SQL += aspas("") + ","
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += "NULL,"
                    SQL += aspas("S") + ")"
                    GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                    cmTOTALCONTROL.CommandText = SQL
                    cmTOTALCONTROL.ExecuteNonQuery()

                    SQL = "DELETE TaldaToContasPagarClassificacaoRateio"
                    SQL += " WHERE PostoOrigem=" + aspas(PostoOrigem)
                    SQL += " AND Favorecido=" + aspas(Emitente)
                    SQL += " AND Documento=" + aspas(Documento)
                    GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                    cmTOTALCONTROL.CommandText = SQL
                    cmTOTALCONTROL.ExecuteNonQuery()

                    ' Each payable is allocated entirely to the default expense account and cost
                    ' center, with its full value and a coefficient of 100.
                    SQL = "insert into TaldaToContasPagarClassificacaoRateio ("
                    SQL += "PostoOrigem, "
                    SQL += "Favorecido, "
                    SQL += "Documento, "
                    SQL += "Despesa, "
                    SQL += "CentroCusto, "
                    SQL += "Valor, "
                    SQL += "Coeficiente"
                    SQL += ") values ("
                    SQL += aspas(PostoOrigem) + ","
                    SQL += aspas(Emitente) + ","
                    SQL += aspas(Documento) + ","
                    SQL += aspas(Emitente_ContaDefaultDespesa) + ","
                    SQL += aspas(Emitente_CentroCustoDespesa) + ","
                    SQL += SQLDecimal(NF.TabFaturas.Rows(I).Item("Valor").ToString.Trim.Replace(",", ".")) + ","
                    SQL += "100"
                    SQL += ")"
                    GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                    cmTOTALCONTROL.CommandText = SQL
                    cmTOTALCONTROL.ExecuteNonQuery()

                Next 'I

                ' PrCalculoCusto runs once for each distinct product written in this note, after
                ' all items and payables. It runs inside the same transaction, so its changes are
                ' committed or rolled back with the import.
                For I As Integer = 0 To TabProdutosEfetivados.Rows.Count - 1

                    SQL = "EXEC PrCalculoCusto"
                    SQL += " @Produto      =" + aspas(TabProdutosEfetivados.Rows(I).Item("CodigoProdutoEfetivado").ToString.Trim()) + ","
                    SQL += " @Fantasia     =" + aspas(Fantasia) + ","
                    SQL += " @PostoOrigem  =" + aspas(PostoOrigem) + ","
                    SQL += " @Usuario      =" + aspas(My.Settings.UsuarioLogin)

                    GravaLogOperacao("", IDENTIFICACAO, SQL, NomeArquivoLogOperacao)
                    cmTOTALCONTROL.CommandText = SQL
                    cmTOTALCONTROL.ExecuteNonQuery()

                Next 'I

                ' The commit is reached only on the normal path. The other commit, in the
                ' paid-installment branch above, ends the method early.
                objTran.Commit()

            End If

        Catch ex As Exception

            ' Any exception after BeginTransaction undoes every statement of this note. Text
            ' already appended to ListaDeErros or ListaDeNFCadastradas remains, and the exception
            ' is not passed to the caller.
            If Not objTran Is Nothing Then objTran.Rollback()

            ' MsgBox waits until the user closes it, so the call does not return to its caller
            ' before then.
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        Finally
            ' This runs on every exit, including the early Exit Sub paths and after a commit or
            ' rollback, so the TotalControl connection is always closed when the method ends.
            If cnTOTALCONTROL.State = ConnectionState.Open Then
                cnTOTALCONTROL.Close()
            End If
        End Try

    End Sub


End Class
