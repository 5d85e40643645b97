' Copies product, category, barcode and supplier-code records changed since DataHoraUltimaConsulta
' from source views into a SQL Server database. A caller constructs the class, sets
' DataHoraUltimaConsulta and calls SpedSincProdutosExterno2. That method reads both views into
' DataSets and saves each product through TORROREXFuncoes.Produtos, with PesquisaProduto choosing
' insert or update and SalvaProdutosCB_VIEW_DORMENIA writing barcode links. It then rewrites
' changed ProdutoEmitente rows. Both phases act only on the TabelaBasesSPED row whose
' NomeDatabaseSPED equals the bracketed base name. Per-record errors are logged and mailed; errors
' outside the local handlers end the run with False.
Imports System.Math
Imports System.Data.SqlClient
Imports System.Web
Imports System.Security.Cryptography

''' <summary>
''' An instance holds two OLE DB sides. DB and cmd point at the SQL Server target, and DBExterno and
''' cmdExterno point at the source views. The methods open and close these connections themselves,
''' so callers only supply connection strings and the base table.
''' </summary>
Public Class DORMENIA_ProdutosExterno
    ''' <summary>
    ''' Shared helper instance behind every GravaLogOperacao, aspas, SQLDecimal, CalculaDigitoEAN,
    ''' ValidaCNPJ_CPF and EnviaEmail call in this class.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Target connection. Its ConnectionString is first set by the constructor and is replaced with
    ''' the rebuilt one before the cleanup delete and the ProdutoEmitente phase; ADO.NET allows that
    ''' assignment only while the connection is closed.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Non-Nothing only between the BeginTransaction that precedes a ProdutoEmitente delete and the
    ''' matching Commit or Rollback. Resetting it to Nothing afterwards is what lets the IsNot
    ''' Nothing checks tell whether an insert follows a delete.
    ''' </summary>
    Dim objTran As OleDb.OleDbTransaction
    Dim RS As OleDb.OleDbDataReader

    ''' <summary>
    ''' Source connection, opened once per sync run and reused for both view fills and for the
    ''' per-product category lookup; the Finally block of SpedSincProdutosExterno2 closes it.
    ''' </summary>
    Dim DBExterno As New OleDb.OleDbConnection
    Dim cmdExterno As New OleDb.OleDbCommand
    Dim AdapterExterno As OleDb.OleDbDataAdapter
    Dim RSExterno As OleDb.OleDbDataReader

    ''' <summary>
    ''' Rows are matched on NomeDatabaseSPED against BaseSPEDComandando and supply IPServidorSPED
    ''' for the rebuilt connection string, so both columns must exist.
    ''' </summary>
    Dim TabelaBasesSPED As DataTable
    ''' <summary>
    ''' Class-level and written by SpedSincProdutosExterno2, SalvaProdutosCB_VIEW_DORMENIA and
    ''' GravaLogSpedSincVIEWProdutosCB alike, so after a nested call it holds that call's statement
    ''' rather than the caller's.
    ''' </summary>
    Dim SQL As String = ""
    ''' <summary>
    ''' Kept with surrounding brackets. That form is compared directly to NomeDatabaseSPED and
    ''' passed to RecuperaImpostosMatriz.
    ''' </summary>
    Dim BaseSPEDComandando As String = ""
    ''' <summary>
    ''' Only passed as the second argument of the log call in the outer Catch of
    ''' SpedSincProdutosExterno2.
    ''' </summary>
    Dim CaixaEntradaBaseRelacionaProduto As String = ""
    ''' <summary>
    ''' Starts as the constructor value and is overwritten from the matched TabelaBasesSPED row
    ''' during a sync, so later calls to SalvaProdutosCB_VIEW_DORMENIA use the rebuilt string.
    ''' </summary>
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringExterna As String = ""
    Dim ConnectionStringMYGASGER As String = ""

    ''' <summary>
    ''' Must be set before SpedSincProdutosExterno2 runs. It is inserted as a literal into TO_DATE
    ''' with the mask DD/MM/YYYY HH24:mi:ss, so it has to follow that layout, day first and a
    ''' 24-hour clock.
    ''' </summary>
    Public DataHoraUltimaConsulta As String = ""

    ''' <summary>
    ''' Stores the three connection strings and the base list and points cmd at DB; no connection is
    ''' opened here.
    ''' </summary>
    Public Sub New(ByVal vConnectionStringExterna As String, ByVal vConnectionStringSPED As String, ByVal vConnectionStringMYGASGER As String, ByVal vTabelaBasesSPED As DataTable, ByVal vBaseSPEDComandando As String, ByVal vCaixaEntradaBaseRelacionaProduto As String)
        ConnectionStringSPED = vConnectionStringSPED
        ConnectionStringExterna = vConnectionStringExterna
        ConnectionStringMYGASGER = vConnectionStringMYGASGER
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        TabelaBasesSPED = vTabelaBasesSPED
        ' A base passed as Loja01 becomes [Loja01], so the matching TabelaBasesSPED row must hold
        ' the name with brackets for the comparisons in the sync loops to succeed.
        BaseSPEDComandando = "[" & vBaseSPEDComandando & "]"
        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto
    End Sub

    ''' <summary>
    ''' Runs in two phases against the same matched base. First it saves products and barcode links,
    ''' removes orphaned barcode rows and mails collected divergences. Then it rewrites
    ''' ProdutoEmitente rows. It returns True only when control reaches the end of the Try; any
    ''' exception that escapes the per-record handlers is logged and leaves it False.
    ''' </summary>
    Public Function SpedSincProdutosExterno2(ArquivoLogOperacao As String, strMailTo As String) As Boolean
        Dim ArquivoLogDetalhe As String
        Dim DtsDatasetProdutosExterno, DtsDatasetProdutosEmitente As DataSet

        Dim RetornoTabelaEstrutura As Boolean = False
        cmd.Connection = DB
        ' A CommandTimeout of 0 lets the large view reads and the table-wide delete run with no
        ' time limit.
        cmd.CommandTimeout = 0
        cmdExterno.Connection = DBExterno
        cmdExterno.CommandTimeout = 0

        DtsDatasetProdutosExterno = New DataSet
        DtsDatasetProdutosEmitente = New DataSet
        ' The detail log name is built from the current date, so all runs on one calendar day
        ' share one file name.
        ArquivoLogDetalhe = Format(Now, "yyyyMMdd") + "_LogOperacaoMelraVio_Detalhe_DORMENIA_ProdutosExterno.txt"

        Try
            Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogDetalhe)

            'SPED
            Dim DivergenciaCadastro, MensagemDeErroOperacao As String
            Dim DataAtual As DateTime
            Dim Base As Integer
            Dim ProdutoEncontrado As String
            Dim Produto As TORROREXFuncoes.Produtos
            Dim LinhaProduto As Integer
            Dim Produto_ProdutoReferencialSPED As String
            Dim ProdutoInativo As Boolean
            Dim DadosTela, Produto_CB, NCM_ItWorks, Produto_NCM, Produto_Produto, NCM_ProdutoReferencialSPED As String

            Dim ProdutoEmitenteProduto, ProdutoEmitenteFatorConv, ProdutoEmitenteUsoNFEntrada As String
            Dim ProdutoEmitenteEditar As Boolean

            '===============================================================================================================================================
            'MONTANDO O DATASET DE PRODUTOS

            AdapterExterno = New OleDb.OleDbDataAdapter

            ' The Finally block closes DBExterno, so a later call finds it closed here, where
            ' ConnectionString may still be assigned.
            DBExterno.ConnectionString = ConnectionStringExterna
            If DBExterno.State = ConnectionState.Closed Then
                DBExterno.Open()
            End If

            '-----------------------------------------------------------
            'ETAPA NAGV_PRODUTOITWORKS

            Funcoes.GravaLogOperacao("", "", "INICIANDO BUSCA DOS PRODUTOS NA VIEW (NAGV_PRODUTOITWORKS)", ArquivoLogDetalhe)
            SQL = "SELECT "
            ' The pattern keeps only letters, digits, apostrophes and spaces. For example a code
            ' 12.345-6 is read as 123456, and the same cleaning is applied to CB.
            SQL = SQL & " REGEXP_REPLACE(PRODUTO,'[^[:alnum:]'' '']', NULL) as PRODUTO,"
            SQL = SQL & " REGEXP_REPLACE(CB,'[^[:alnum:]'' '']', NULL) as CB,"
            SQL = SQL & " APELIDO,"
            SQL = SQL & " DESCRICAO,"
            SQL = SQL & " DESCRICAOFISCAL,"
            SQL = SQL & " FatorConvComercial,"
            SQL = SQL & " UNIDADEESTOQUE,"
            SQL = SQL & " UNIDADECOMERCIAL,"
            SQL = SQL & " TIPOITEM,"
            SQL = SQL & " ESSENCIAL_PISCONFINS,"
            SQL = SQL & " GENEROITEM,"
            SQL = SQL & " CODIGOSERVICO,"
            SQL = SQL & " ORIGEMMERCADORIA,"
            SQL = SQL & " CONTACONTABIL,"
            SQL = SQL & " CAPITULO,"
            SQL = SQL & " ITEM,"
            SQL = SQL & " INDICADORPROPRIEDADE,"
            SQL = SQL & " CNPJCPFPROPRIEDADE,"
            SQL = SQL & " FLAGCOMBUSTIVEL,"
            SQL = SQL & " CPRODANP,"
            SQL = SQL & " ARMAZEMSPED,"
            SQL = SQL & " IGNORARDIVERGICMS,"
            SQL = SQL & " COMPRA,"
            SQL = SQL & " VENDA,"
            SQL = SQL & " DEPARTAMENTO,"
            SQL = SQL & " SETOR,"
            SQL = SQL & " GRUPO,"
            SQL = SQL & " SUBGRUPO,"
            SQL = SQL & " SEQFAMILIA,"
            SQL = SQL & " DTAHORINCLUSAO,"
            SQL = SQL & " DTAHORALTERACAO "
            SQL = SQL & " FROM consinco.NAGV_PRODUTOITWORKS"
            ' The comparison is inclusive, so a row stamped exactly at DataHoraUltimaConsulta is
            ' read again. The value is quoted by Funcoes.aspas and concatenated into the
            ' statement.
            SQL = SQL & " WHERE DTAHORALTERACAO >= TO_DATE(" & Funcoes.aspas(DataHoraUltimaConsulta) & ",'DD/MM/YYYY HH24:mi:ss')"
            Funcoes.GravaLogOperacao("", "", "Gravando Log da Execução de Busca na View " & SQL, ArquivoLogDetalhe)
            cmdExterno.CommandText = SQL
            AdapterExterno.SelectCommand = cmdExterno
            ' Because DBExterno is already open, Fill leaves it open afterwards, and the same
            ' adapter and command are reused for the second view.
            AdapterExterno.Fill(DtsDatasetProdutosExterno, "Produtos")
            Volumetria.PegaRowCount(cmdExterno, 2)
            Funcoes.GravaLogOperacao("", "", "NAGV_PRODUTOITWORKS Retornados da Pesquisa: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows.Count, ArquivoLogDetalhe)
            '=====================================================================================================================================
            '-----------------------------------------------------------
            'ETAPA EMITENTE

            Funcoes.GravaLogOperacao("", "", "INICIANDO BUSCA DOS PRODUTOS NA VIEW (NAGV_EMITENTEITWORKS)", ArquivoLogDetalhe)

            ' This view feeds only the ProdutoEmitente phase, keyed by CNPJCPF plus
            ' PRODUTOEMITENTE, with PRODUTO cleaned the same way as in the product view.
            SQL = "SELECT "
            SQL = SQL & " CNPJCPF,"
            SQL = SQL & " PRODUTOEMITENTE,"
            SQL = SQL & " REGEXP_REPLACE(PRODUTO,'[^[:alnum:]'' '']', NULL) as PRODUTO,"
            SQL = SQL & " UNIDADECOMPRA,"
            SQL = SQL & " FATORCONVESTOQUE,"
            SQL = SQL & " USONFENTRADA,"
            SQL = SQL & " DTAHORALTERACAO "
            SQL = SQL & " FROM consinco.NAGV_EMITENTEITWORKS"

            SQL = SQL & " WHERE DTAHORALTERACAO >= TO_DATE(" & Funcoes.aspas(DataHoraUltimaConsulta) & ",'DD/MM/YYYY HH24:mi:ss')"
            Funcoes.GravaLogOperacao("", "", "Gravando Log da Execução de Busca na View " & SQL, ArquivoLogDetalhe)
            cmdExterno.CommandText = SQL
            AdapterExterno.SelectCommand = cmdExterno
            AdapterExterno.Fill(DtsDatasetProdutosEmitente, "ProdutoEmitente")
            Volumetria.PegaRowCount(cmdExterno, 2)
            Funcoes.GravaLogOperacao("", "", "NAGV_EMITENTEITWORKS Retornados da Pesquisa: " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows.Count, ArquivoLogDetalhe)

            DataAtual = Now

            MensagemDeErroOperacao = ""
            DivergenciaCadastro = ""

            Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogDetalhe)
            Funcoes.GravaLogOperacao("", "", "INICIANDO PROCESSAMENTO DA NAGV_PRODUTOITWORKS NA LOJA MAE: " & BaseSPEDComandando, ArquivoLogDetalhe)
            ' Only the first row whose trimmed NomeDatabaseSPED equals the bracketed base is
            ' processed, because the branch ends with Exit For. If no row matches, the product
            ' phase does nothing and the function can still return True.
            For Base = 0 To TabelaBasesSPED.Rows.Count - 1
                If TabelaBasesSPED.Rows(Base)("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then

                    ' The SPED connection string is rebuilt from the matching TabelaBasesSPED row,
                    ' replacing the one given to the constructor. The brackets are stripped for
                    ' Initial Catalog. SalvaProdutosCB_VIEW_DORMENIA reads this same field, so
                    ' barcode links are written to the base chosen here.
                    ConnectionStringSPED = "Provider=SQLOLEDB.1;Data Source=" & TabelaBasesSPED.Rows(Base)("IPServidorSPED").ToString.Trim & ";Initial Catalog=" & TabelaBasesSPED.Rows(Base)("NomeDatabaseSPED").ToString.Trim.Replace("[", "").Replace("]", "") & ";User ID=usuario_sinc;password=" & TORROREXFuncoes.Diversos.taldatoSenha & ";LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True"

                    ' A single Produtos object serves every product row of this base, which is why
                    ' all of its properties are cleared at the start of each iteration.
                    Produto = New TORROREXFuncoes.Produtos(ConnectionStringMYGASGER, ConnectionStringSPED, ConnectionStringSPED)
                    ProdutoEncontrado = ""

                    'ETAPA NAGV_PRODUTOITWORKS
                    For LinhaProduto = 0 To DtsDatasetProdutosExterno.Tables("Produtos").Rows.Count - 1

                        Funcoes.GravaLogOperacao("", "", "-------------------------------------------------------------------------------------------------------------------------------------------------------", ArquivoLogDetalhe)
                        Funcoes.GravaLogOperacao("", "", "PRODUTO: " & LinhaProduto + 1 & " de " & DtsDatasetProdutosExterno.Tables("Produtos").Rows.Count, ArquivoLogDetalhe)

                        DadosTela = "Produto: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("Produto").ToString
                        DadosTela += " CB: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CB").ToString
                        DadosTela += " APELIDO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("APELIDO").ToString
                        DadosTela += " DESCRICAO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("DESCRICAO").ToString
                        DadosTela += " DESCRICAOFISCAL: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("DESCRICAOFISCAL").ToString
                        DadosTela += " FatorConvComercial: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("FatorConvComercial").ToString
                        DadosTela += " UNIDADEESTOQUE: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("UNIDADEESTOQUE").ToString
                        DadosTela += " UNIDADECOMERCIAL: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("UNIDADECOMERCIAL").ToString
                        DadosTela += " TIPOITEM: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("TIPOITEM").ToString
                        DadosTela += " ESSENCIAL_PISCONFINS," & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ESSENCIAL_PISCONFINS").ToString
                        DadosTela += " GENEROITEM: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("GENEROITEM").ToString
                        DadosTela += " CODIGOSERVICO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CODIGOSERVICO").ToString
                        DadosTela += " ORIGEMMERCADORIA: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ORIGEMMERCADORIA").ToString
                        DadosTela += " CONTACONTABIL: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CONTACONTABIL").ToString
                        DadosTela += " CAPITULO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CAPITULO").ToString
                        DadosTela += " ITEM: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ITEM").ToString
                        DadosTela += " INDICADORPROPRIEDADE: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("INDICADORPROPRIEDADE").ToString
                        DadosTela += " CNPJCPFPROPRIEDADE: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CNPJCPFPROPRIEDADE").ToString
                        DadosTela += " FLAGCOMBUSTIVEL: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("FLAGCOMBUSTIVEL").ToString
                        DadosTela += " CPRODANP: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CPRODANP").ToString
                        DadosTela += " ARMAZEMSPED: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ARMAZEMSPED").ToString
                        DadosTela += " IGNORARDIVERGICMS: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("IGNORARDIVERGICMS").ToString
                        DadosTela += " COMPRA: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("COMPRA").ToString
                        DadosTela += " VENDA: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("VENDA").ToString
                        DadosTela += " DEPARTAMENTO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("DEPARTAMENTO").ToString
                        DadosTela += " SETOR: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("SETOR").ToString
                        DadosTela += " GRUPO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("GRUPO").ToString
                        DadosTela += " SUBGRUPO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("SUBGRUPO").ToString
                        DadosTela += " SEQFAMILIA: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("SEQFAMILIA").ToString
                        DadosTela += " DTAHORINCLUSAO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("DTAHORINCLUSAO").ToString
                        DadosTela += " DTAHORALTERACAO: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("DTAHORALTERACAO").ToString
                        Funcoes.GravaLogOperacao("", "", "Conteudo Recebido Deste Registro: " & DadosTela.Trim, ArquivoLogDetalhe)


                        ProdutoInativo = False
                        ' The flag needs all three conditions at once: a stock unit other than UN
                        ' and KG, and a non-empty CB. A row with unit CX and CB 7891234567895 is
                        ' flagged, while CX with an empty CB, or KG with any CB, is not. The flag
                        ' only skips the account assignment below; the product is still checked
                        ' and saved.
                        If DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("UNIDADEESTOQUE").ToString.Trim <> "UN" AndAlso DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("UNIDADEESTOQUE").ToString.Trim <> "KG" AndAlso DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CB").ToString.Trim <> "" Then
                            Funcoes.GravaLogOperacao("", "", "O Produto " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("Produto").ToString & " Não Será editado pois não entra na regra da Unidade de Medida = KG ou UN ou Tem o CB Cadastrado.", ArquivoLogDetalhe)
                            ProdutoInativo = True
                        End If

                        ' Every field is blanked because the Produtos instance is reused. Without
                        ' this, tax, category or account values from the previous row would be
                        ' saved with this one whenever the current row does not set them.
                        Produto_Produto = ""
                        Produto_CB = ""
                        Produto_ProdutoReferencialSPED = ""
                        NCM_ItWorks = ""
                        Produto_NCM = ""
                        NCM_ProdutoReferencialSPED = ""
                        Produto.Produto = ""
                        Produto.Apelido = ""
                        Produto.ValorRefVenda = ""
                        Produto.QtdeUnitICMSValorPauta = ""
                        Produto.ProdutoRegistroSped = ""
                        Produto.CB = ""
                        Produto.TipoItem = ""
                        Produto.Descricao = ""
                        Produto.DescricaoFiscal = ""
                        Produto.ContaContabil = ""
                        Produto.ContaContabilEntradas = ""
                        Produto.Capitulo = ""
                        Produto.ItemNCM = ""
                        Produto.CodigoServico = ""
                        Produto.CodigoServicoPrestados = ""
                        Produto.OrigemMercadoria = ""
                        Produto.GeneroItem = ""
                        Produto.UnidadeEstoque = ""
                        Produto.UnidadeComercial = ""
                        Produto.FatorConvComercial = ""
                        Produto.ProdutoReferencialSPED = ""
                        Produto.ArmazemSped = ""
                        Produto.FlagCombustivel = ""
                        Produto.BloqueadoImpSPED = ""
                        Produto.ProdutoEssencial = ""
                        Produto.cProdANP = ""
                        Produto.FormulacaoDireta = ""
                        Produto.Desativado = ""
                        Produto.NaoSincBuffer = ""
                        Produto.IgnorarDivergICMS = ""
                        Produto.IndicadorPropriedade = ""
                        Produto.CnpjCpfPropriedade = ""
                        Produto.EX_IPI = ""
                        Produto.FlagGenerico = ""
                        Produto.FlagControlaEstoque = ""
                        Produto.Departamento = ""
                        Produto.Setor = ""
                        Produto.Grupo = ""
                        Produto.SubGrupo = ""
                        Produto.Familia = ""
                        Produto.VigenciaInicio = ""
                        Produto.VigenciaFinal = ""
                        Produto.CSTIpi = ""
                        Produto.IPI = ""
                        Produto.cEnq = ""
                        Produto.ValorIPIPauta = ""
                        Produto.IndicadorApuracaoIPI = ""
                        Produto.LeiIPI = ""
                        Produto.CSTPis = ""
                        Produto.CSTPisSaida = ""
                        Produto.LRealPISAliq = ""
                        Produto.LRealPISAliqSaida = ""
                        Produto.LRealPISValor = ""
                        Produto.LRealPISMonofasico = ""
                        Produto.LPresPISAliq = ""
                        Produto.LPresPISValor = ""
                        Produto.LPresPISMonofasico = ""
                        Produto.LeiPIS = ""
                        Produto.NatRecPIS = ""
                        Produto.NatRecPIS0 = ""
                        Produto.CSTCofins = ""
                        Produto.CSTCofinsSaida = ""
                        Produto.LRealCOFINSAliq = ""
                        Produto.LRealCOFINSAliqSaida = ""
                        Produto.LRealCOFINSValor = ""
                        Produto.LRealCOFINSMonofasico = ""
                        Produto.LPresCOFINSAliq = ""
                        Produto.LPresCOFINSValor = ""
                        Produto.LPresCOFINSMonofasico = ""
                        Produto.LeiCOFINS = ""
                        Produto.NatRecCOFINS = ""
                        Produto.NatRecCOFINS0 = ""
                        Produto.UnidPISCofins = ""
                        Produto.ICMSPauta = ""
                        Produto.ValorICMSPauta = ""
                        Produto.LeiICMSPauta = ""
                        Produto.CSTPisLP = ""
                        Produto.CSTPisSaidaLP = ""
                        Produto.CSTCofinsLP = ""
                        Produto.CSTCofinsSaidaLP = ""
                        Produto.NCM = ""
                        Produto.UsoNFEntrada = ""

                        ' The NCM is the text concatenation of CAPITULO and ITEM, for example 2202
                        ' and 1000 giving 22021000, and is compared with the value PesquisaProduto
                        ' builds the same way from the target table.
                        Produto_NCM = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CAPITULO").ToString & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ITEM").ToString
                        ProdutoEncontrado = "I"
                        ' Codes shorter than six characters get leading zeros, so 123 becomes
                        ' 000123; longer codes are left as they are.
                        Produto_Produto = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("PRODUTO").ToString.Trim.PadLeft(6, "0")
                        Produto_CB = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CB").ToString.Trim
                        ' PesquisaProduto also returns True when its query throws, with the error
                        ' only in MensagemDeErroOperacao. That is why the message is checked here,
                        ' and a non-empty one is rethrown, which ends the whole run through the
                        ' outer Catch. On success it also overwrites Produto_Produto with the
                        ' stored code.
                        If PesquisaProduto(Produto_Produto, NCM_ItWorks, NCM_ProdutoReferencialSPED, ConnectionStringSPED, "S", MensagemDeErroOperacao) = True Then
                            If MensagemDeErroOperacao.Trim.Length <> 0 Then
                                Throw New Exception(MensagemDeErroOperacao)
                            End If
                            ProdutoEncontrado = "A"
                        End If

                        Funcoes.GravaLogOperacao("", "", "Pesquisando Referencial do NCM: " & Produto_NCM & ".", ArquivoLogDetalhe)
                        ' The sentinel results NAO_TEM and TEM_MULTIPLOS are turned into an empty
                        ' referential, so downstream code only has to test for an empty string.
                        Produto_ProdutoReferencialSPED = Produto.RecuperaImpostosMatriz(Produto_NCM, DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CAPITULO").ToString, DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ITEM").ToString, "C", BaseSPEDComandando, "", "", "", "", "")
                        Funcoes.GravaLogOperacao("", "", "Resultado da Pesquisa: " & Produto_ProdutoReferencialSPED, ArquivoLogDetalhe)
                        If Produto_ProdutoReferencialSPED = "NAO_TEM" Or Produto_ProdutoReferencialSPED = "TEM_MULTIPLOS" Then
                            Produto_ProdutoReferencialSPED = ""
                        End If

                        If ProdutoEncontrado = "A" Then

                            ' For existing products, a differing NCM is recorded as a divergence
                            ' for the e-mail. If no single referential was found, the product's
                            ' federal and state taxes are removed. A failure of that removal is
                            ' only logged, and the product is still saved.
                            If NCM_ItWorks <> Produto_NCM Then
                                DivergenciaCadastro = DivergenciaCadastro & "NCM Divergente Consinco x It Works no Produto " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("PRODUTO").ToString & vbCrLf
                                DivergenciaCadastro = DivergenciaCadastro & "NCM Consinco: " & Produto_NCM & " x NCM It Works: " & NCM_ItWorks & vbCrLf
                                Funcoes.GravaLogOperacao("", "", "NCM Divergente Consinco x It Works -  NCM Consinco: " & Produto_NCM & " x NCM It Works: " & NCM_ItWorks, ArquivoLogDetalhe)

                                If Produto_ProdutoReferencialSPED = "" Then
                                    DivergenciaCadastro = DivergenciaCadastro & "Por Não ter Referencial ou ser Multiplos os Impostos Federal e Sefaz do Produto apagados de acordo com o chamado 17370." & vbCrLf
                                    Funcoes.GravaLogOperacao("", "", "Por Não ter Referencial ou ser Multiplos os Impostos Federal e Sefaz do Produto apagados de acordo com o chamado 17370,e todos os Tickets da Loja Mãe Ficarao sem Impostos", ArquivoLogDetalhe)
                                    Try
                                        Produto.ExcluirImposto_DORMENIA_VIEWS(Produto_Produto)
                                    Catch ex As Exception
                                        Funcoes.GravaLogOperacao("", "", "Erro na Exclusão dos Impostos Federal e Sefaz.", ArquivoLogDetalhe)
                                        Funcoes.GravaLogOperacao("", "", "Erro na SpedSincProdutosExterno2 - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)
                                    End Try
                                End If

                            Else
                                ' When the NCM is unchanged, the referential already stored on the
                                ' target product wins over the one just looked up. New products,
                                ' and existing ones whose NCM changed, keep the looked-up value.
                                Produto_ProdutoReferencialSPED = NCM_ProdutoReferencialSPED
                            End If
                        End If

                        ' The padded code is used both as Produto and as ProdutoRegistroSped, so
                        ' both fields hold the same value for every saved product.
                        Produto.Produto = Produto_Produto
                        Produto.CB = Produto_CB
                        Produto.Apelido = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("APELIDO").ToString
                        Produto.ProdutoRegistroSped = Produto_Produto
                        Produto.Descricao = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("DESCRICAO").ToString
                        Produto.DescricaoFiscal = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("DESCRICAOFISCAL").ToString
                        Produto.FatorConvComercial = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("FatorConvComercial").ToString
                        Produto.UnidadeEstoque = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("UNIDADEESTOQUE").ToString
                        Produto.UnidadeComercial = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("UNIDADECOMERCIAL").ToString
                        Produto.TipoItem = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("TIPOITEM").ToString
                        Produto.ProdutoEssencial = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ESSENCIAL_PISCONFINS").ToString
                        Produto.GeneroItem = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("GENEROITEM").ToString
                        Produto.CodigoServico = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CODIGOSERVICO").ToString
                        Produto.OrigemMercadoria = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ORIGEMMERCADORIA").ToString

                        ' Accounts are set only for rows not flagged above, and chosen by
                        ' TipoItem. Types 00, 01 and 02 get 411001 and 331002. Type 07 gets 411001
                        ' with an entries account that depends on the product code. Type 08 gets
                        ' 431001 with one of two entries accounts. Any other type takes
                        ' CONTACONTABIL from the view.
                        If ProdutoInativo = False Then
                            Select Case Produto.TipoItem
                                Case "00"
                                    Produto.ContaContabil = "411001"
                                    Produto.ContaContabilEntradas = "331002"
                                   'Mercadorias para Revenda
                                Case "01"
                                    Produto.ContaContabil = "411001"
                                    Produto.ContaContabilEntradas = "331002"
                                    'Matéria Prima
                                Case "02"
                                    Produto.ContaContabil = "411001"
                                    Produto.ContaContabilEntradas = "331002"
                                ' For type 07 only product 869997 gets entries account 311001;
                                ' every other code gets 312001. The comparison uses
                                ' Produto_Produto after PesquisaProduto may have replaced it, so
                                ' it matches the stored code.
                                Case "07"
                                    'Material de Uso e Consumo
                                    Select Case Produto_Produto
                                        'Produto MATERIAL DE CONSUMO > Diários BÁSICOS
                                        Case "869997"
                                            Produto.ContaContabil = "411001"
                                            Produto.ContaContabilEntradas = "311001"
                                        Case Else

                                            Produto.ContaContabil = "411001"
                                            Produto.ContaContabilEntradas = "312001"

                                    End Select

                                ' For type 08 the codes 282123, 539265 and 352932 get entries
                                ' account 133001, and all others get 132001; the sales-side
                                ' account is 431001 in every case.
                                Case "08"
                                    'ATIVOS
                                    Select Case Produto_Produto
                                        Case "282123"
                                            Produto.ContaContabil = "431001"
                                            Produto.ContaContabilEntradas = "133001"
                                        Case "539265"
                                            Produto.ContaContabil = "431001"
                                            Produto.ContaContabilEntradas = "133001"
                                        Case "352932"
                                            Produto.ContaContabil = "431001"
                                            Produto.ContaContabilEntradas = "133001"
                                        Case Else
                                            Produto.ContaContabil = "431001"
                                            Produto.ContaContabilEntradas = "132001"
                                    End Select

                                ' For 99 and any unlisted type only ContaContabil is set, so
                                ' ContaContabilEntradas stays empty from the reset above.
                                Case "99"
                                    'Produto Sem Movimentação e Cadstro de Serviço
                                    Produto.ContaContabil = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CONTACONTABIL").ToString
                                Case Else
                                    Produto.ContaContabil = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CONTACONTABIL").ToString
                            End Select

                        End If

                        Produto.Capitulo = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CAPITULO").ToString
                        Produto.ItemNCM = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ITEM").ToString
                        Produto.IndicadorPropriedade = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("INDICADORPROPRIEDADE").ToString
                        Produto.CnpjCpfPropriedade = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CNPJCPFPROPRIEDADE").ToString
                        Produto.FlagCombustivel = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("FLAGCOMBUSTIVEL").ToString
                        Produto.cProdANP = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("CPRODANP").ToString

                        ' Both COMPRA and VENDA must read INATIVO, compared case-insensitively
                        ' after ToUpper, to mark the product deactivated and blocked. A row with
                        ' COMPRA inativo and VENDA ativo stays active with N in both fields.
                        If DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("COMPRA").ToString.ToUpper = "INATIVO" And DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("VENDA").ToString.ToUpper = "INATIVO" Then
                            Produto.Desativado = "S"
                            Produto.BloqueadoImpSPED = "S"
                        Else
                            Produto.Desativado = "N"
                            Produto.BloqueadoImpSPED = "N"
                        End If

                        ' Every product saved by this routine carries NaoSincBuffer S.
                        Produto.NaoSincBuffer = "S"

                        Produto.ArmazemSped = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("ARMAZEMSPED").ToString
                        Produto.IgnorarDivergICMS = DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("IGNORARDIVERGICMS").ToString

                        ' This reopens the source connection if anything closed it during the
                        ' previous product's processing, because the category query below runs on
                        ' cmdExterno.
                        If DBExterno.State = ConnectionState.Closed Then
                            DBExterno.Open()
                        End If

                        'DEPARTAMENTO / SETOR / GRUPO / SUBGRUPO / FAMILIA
                        SQL = "SELECT "
                        SQL = SQL & " SEQCATEGORIA_NIVEL_1,"
                        SQL = SQL & " SEQCATEGORIA_NIVEL_2,"
                        SQL = SQL & " SEQCATEGORIA_NIVEL_3,"
                        SQL = SQL & " SEQCATEGORIA_NIVEL_4,"
                        SQL = SQL & " SEQCATEGORIA_NIVEL_5 "
                        SQL = SQL & " FROM consinco.NAGV_CATEGORIAITWORKS"
                        ' OLE DB parameters are positional, so the single ? is bound to the one
                        ' parameter added below regardless of the name given to it.
                        SQL = SQL & " WHERE PRODUTO = ?"
                        cmdExterno.CommandText = SQL
                        ' The collection is cleared before adding and again after reading. This
                        ' way the view reads and the next product's query never see a leftover
                        ' parameter on the shared cmdExterno.
                        cmdExterno.Parameters.Clear()
                        cmdExterno.Parameters.AddWithValue("PRODUTO", DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("PRODUTO").ToString)
                        RSExterno = cmdExterno.ExecuteReader
                        ' Only the first returned row is used. With no row, the five category
                        ' fields remain empty from the reset, and the product is saved without a
                        ' category.
                        If RSExterno.Read Then
                            Produto.Departamento = RSExterno("SEQCATEGORIA_NIVEL_1").ToString.Trim
                            Produto.Setor = RSExterno("SEQCATEGORIA_NIVEL_2").ToString.Trim
                            Produto.Grupo = RSExterno("SEQCATEGORIA_NIVEL_3").ToString.Trim
                            Produto.SubGrupo = RSExterno("SEQCATEGORIA_NIVEL_4").ToString.Trim
                            Produto.Familia = RSExterno("SEQCATEGORIA_NIVEL_5").ToString.Trim
                        End If
                        RSExterno.Close()
                        cmdExterno.Parameters.Clear()

                        ' At this point the referential is either the looked-up value, the stored
                        ' value (same NCM) or empty (no single match).
                        Produto.ProdutoReferencialSPED = Produto_ProdutoReferencialSPED

                        Produto.OrigemProcesso = "Externa"
                        Produto.MySettingsUsuarioLogin = "MelraVio"

                        ' When the last digit of CB differs from the digit CalculaDigitoEAN
                        ' computes, only the product record loses its CB. Produto_CB still holds
                        ' the received code, so the barcode link saved later still uses it, as the
                        ' log text states.
                        If Produto.CB <> "" Then
                            Dim DigitoEANCalculadoPrincipal As String
                            DigitoEANCalculadoPrincipal = Funcoes.CalculaDigitoEAN(Produto.CB)
                            If Funcoes.MyRight(Produto.CB, 1) <> DigitoEANCalculadoPrincipal Then
                                Funcoes.GravaLogOperacao("", "", "ATENÇÃO! CB EAN Principal informado não é um EAN Válido. O EAN Inválido será associado / relacionado ao produto :" & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("PRODUTO").ToString & MensagemDeErroOperacao, ArquivoLogDetalhe)
                                Produto.CB = ""
                            End If
                        End If

                        Produto.modoBackground = True

                        ' Consistencia has three outcomes. False adds its message to the
                        ' divergences. True with a message logs it and adds it as a divergence.
                        ' True with an empty message lets the product be saved.
                        If Produto.Consistencia(True, MensagemDeErroOperacao, Nothing, "S", "S", "N", "N", "S", Nothing, Nothing, Nothing, "N", "", "S") = False Then
                            DivergenciaCadastro = DivergenciaCadastro & Produto_Produto & ": " & MensagemDeErroOperacao & vbCrLf
                        Else
                            'Erro de Preenchimento na Tela ou de Aceita da Edição
                            If MensagemDeErroOperacao.Trim.Length <> 0 Then
                                Funcoes.GravaLogOperacao("", "", "Erro de Consistencias para Salvar o Código de Produto " & Produto_Produto & " : " & MensagemDeErroOperacao, ArquivoLogDetalhe)

                                DivergenciaCadastro = DivergenciaCadastro & Produto_Produto & ": " & MensagemDeErroOperacao & vbCrLf
                            Else
                                Try
                                    Funcoes.GravaLogOperacao("", "", "Salvando o Produto " & Produto_Produto & " Ação: " & ProdutoEncontrado.Trim, ArquivoLogDetalhe)
                                    Produto.SalvarRegistros("", ProdutoEncontrado, Nothing, Nothing, Nothing, "N", "S", "N", "N", "S", False, TabelaBasesSPED.Rows(Base)("NomeDatabaseSPED").ToString.Trim, "", "", True)

                                    ' The link is written only after the product itself saved
                                    ' without an exception, and only when the cleaned CB from the
                                    ' view is non-empty.
                                    If Produto_CB.Trim.Length <> 0 Then
                                        Try
                                            Funcoes.GravaLogOperacao("", "", "Salvando o Relacionamento Produto / CB: " & Produto_Produto & " / " & Produto_CB, ArquivoLogDetalhe)
                                            ' Option S deletes any existing row for this product
                                            ' and barcode and inserts it again with the current
                                            ' conversion factor. A failure here is logged and the
                                            ' loop moves on to the next product.
                                            SalvaProdutosCB_VIEW_DORMENIA("S", Produto_Produto, Produto_CB, Produto.FatorConvComercial)

                                        Catch ex As Exception
                                            Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Código de Produto " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("PRODUTO").ToString & " : " & ex.Message, ArquivoLogDetalhe)
                                            Funcoes.GravaLogOperacao("", "", "Erro na SpedSincProdutosExterno2 - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)
                                        End Try

                                    Else
                                        Funcoes.GravaLogOperacao("", "", "Salvamento do Relacionamento Produto / CB Ignorado porque CB esta Vazio", ArquivoLogDetalhe)
                                    End If

                                Catch ex As Exception
                                    ' Reached when SalvarRegistros throws. The error goes to both
                                    ' logs but not to DivergenciaCadastro, so it does not appear
                                    ' in the e-mail.
                                    Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o Código de Produto: " & DtsDatasetProdutosExterno.Tables("Produtos").Rows(LinhaProduto)("PRODUTO").ToString & " : " & ex.Message, ArquivoLogDetalhe)
                                    Funcoes.GravaLogOperacao("", "", "Erro na SpedSincProdutosExterno2 - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)
                                End Try
                            End If
                        End If

                    Next LinhaProduto
                    Funcoes.GravaLogOperacao("", "", "-------------------------------------------------------------------------------------------------------------------------------------------------------", ArquivoLogDetalhe)
                    '------------------

                    Funcoes.GravaLogOperacao("", "", "Deletando Todos os Relacionamentos da ProdutosCB cujo Registro Relacionado Não existe mais na Tabela Produtos.", ArquivoLogDetalhe)
                    Try

                        ' The connection string is refreshed to the rebuilt one before opening,
                        ' because DB was created with the constructor value.
                        DB.ConnectionString = ConnectionStringSPED
                        If DB.State = ConnectionState.Closed Then
                            DB.Open()
                        End If
                        ' This runs across the whole ProdutosCB table, not only rows touched in
                        ' this run. Any barcode whose Produto has no row in PRODUTOS is removed,
                        ' for example a link to a product deleted by other code.
                        SQL = "DELETE PRODUTOSCB WHERE NOT EXISTS ( SELECT 1 FROM PRODUTOS P WHERE P.PRODUTO = PRODUTOSCB.PRODUTO )"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        Funcoes.GravaLogOperacao("", "", "Erro ao Deletar: " & ex.Message, ArquivoLogDetalhe)
                        Funcoes.GravaLogOperacao("", "", "Erro na SpedSincProdutosExterno2 - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)
                    End Try
                    '------------------

                    Volumetria.PegaRowCount(cmd, 2)

                    ' All divergences collected for this base go out in one message to strMailTo,
                    ' and a failed send is only logged.
                    If DivergenciaCadastro <> "" Then
                        Funcoes.GravaLogOperacao("", "", "Enviando e-mail com erros do Cadastro", ArquivoLogOperacao)
                        DivergenciaCadastro = "Ocorreram os Seguintes Erros na Integração do Cadastro de Produtos: " & vbCrLf & vbCrLf & DivergenciaCadastro
                        Try
                            Funcoes.EnviaEmail("", 0, "", "", True, "", "alertas@notificacoes.example", strMailTo, "", "", "Erro Sinc Cadastro de Produtos", DivergenciaCadastro, "", "", False)
                            Funcoes.GravaLogOperacao("", "", "E-Mail enviado para : " & strMailTo, ArquivoLogDetalhe)
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "E-Mail Não Enviado", ArquivoLogDetalhe)
                            Funcoes.GravaLogOperacao("", "", "Erro na SpedSincProdutosExterno2 - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)
                        End Try
                    End If

                    If DB.State = ConnectionState.Open Then
                        DB.Close()
                    End If
                    ' This stops the base loop after the first matching row, so duplicate base
                    ' names in TabelaBasesSPED are never processed twice.
                    Exit For
                End If
            Next

            Funcoes.GravaLogOperacao("", "", "FINAL DA ETAPA DO PROCESSAMENTO DA NAGV_PRODUTOITWORKS NA LOJA MAE: " & BaseSPEDComandando, ArquivoLogDetalhe)
            Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogDetalhe)

            '-------------------------------------
            'ETAPA NAGV_EMITENTEITWORKS
            Funcoes.GravaLogOperacao("", "", "INICIANDO PROCESSAMENTO DA NAGV_EMITENTEITWORKS NA LOJA MAE.", ArquivoLogDetalhe)

            ' The second phase repeats the base match so that it has its own connection string and
            ' opened DB, even if the product phase matched nothing.
            For BaseEmitente = 0 To TabelaBasesSPED.Rows.Count - 1
                If TabelaBasesSPED.Rows(BaseEmitente)("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then

                    ConnectionStringSPED = "Provider=SQLOLEDB.1;Data Source=" & TabelaBasesSPED.Rows(BaseEmitente)("IPServidorSPED").ToString.Trim & ";Initial Catalog=" & TabelaBasesSPED.Rows(BaseEmitente)("NomeDatabaseSPED").ToString.Trim.Replace("[", "").Replace("]", "") & ";User ID=usuario_sinc;password=" & TORROREXFuncoes.Diversos.taldatoSenha & ";LANGUAGE=us_english;Use Procedure for Prepare=1;Connection Lifetime=0;Max Pool Size=100;Pooling=True"
                    DB.ConnectionString = ConnectionStringSPED

                    'Abre a conexao
                    If DB.State = ConnectionState.Closed Then
                        ' DB is opened once and shared by every ProdutoEmitente row of this base;
                        ' it is closed after the loop and again in Finally if still open.
                        DB.Open()
                    End If

                    For LinhaProdutoEmitente = 0 To DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows.Count - 1

                        Funcoes.GravaLogOperacao("", "", "-------------------------------------------------------------------------------------------------------------------------------------------------------", ArquivoLogDetalhe)
                        Funcoes.GravaLogOperacao("", "", "Executando: " & LinhaProdutoEmitente + 1 & " de " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows.Count & " - CNPJCPF: " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF").ToString.Trim & "/ ProdutoEmitente: " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTOEMITENTE").ToString.Trim & " / Produto: " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTO").ToString.Trim, ArquivoLogDetalhe)
                        '-------------------------------------------------------------------------------
                        If Funcoes.LstCaixaEntradaDORMENIAFilhosMixter.IndexOf(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF")) >= 0 Then
                            Funcoes.GravaLogOperacao("", "", "CNPJ entre Filiais - " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF"), ArquivoLogDetalhe)
                        Else
                            ' Rows with a CNPJCPF that fails ValidaCNPJ_CPF are logged and
                            ' skipped, as are rows with a blank PRODUTOEMITENTE below.
                            If Funcoes.ValidaCNPJ_CPF(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF")) = False Then
                                Funcoes.GravaLogOperacao("", "", "Emitente Não Possui CNPJ / CPF Válido - " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF"), ArquivoLogDetalhe)
                            Else
                                'PRODUTO EMITENTE
                                If DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTOEMITENTE").ToString = "" Then
                                    Funcoes.GravaLogOperacao("", "", "ProdutoEmitente em branco para o Produto - " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTO"), ArquivoLogDetalhe)
                                Else
                                    ProdutoEmitenteProduto = ""
                                    ProdutoEmitenteFatorConv = ""
                                    ProdutoEmitenteUsoNFEntrada = ""
                                    ' Clearing both ensures the lookup runs outside any
                                    ' transaction left from the previous row.
                                    objTran = Nothing
                                    cmd.Transaction = Nothing
                                    ' The existing mapping is keyed by CnpjCpf, ProdutoEmitente
                                    ' and the fixed cnpjcpfMandatorio value used throughout this
                                    ' class. A null FatorConvEstoque reads as 0, so it compares
                                    ' equal to a zero factor from the view.
                                    SQL = "select Produto, FatorConvEstoque = isnull(FatorConvEstoque,0), UsoNFEntrada"
                                    SQL = SQL & " from ProdutoEmitente with (NOLOCK)"
                                    SQL = SQL + " where CnpjCpf = " & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF"))
                                    SQL = SQL + " and ProdutoEmitente = " & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTOEMITENTE"))
                                    SQL = SQL + " and cnpjcpfMandatorio = " & Funcoes.aspas("99999999999999")
                                    cmd.CommandText = SQL
                                    RS = cmd.ExecuteReader
                                    If RS.Read Then
                                        ProdutoEmitenteProduto = RS("Produto").ToString.Trim
                                        ProdutoEmitenteFatorConv = RS("FatorConvEstoque").ToString.Trim
                                        ProdutoEmitenteUsoNFEntrada = RS("UsoNFEntrada").ToString.Trim
                                    End If
                                    RS.Close()
                                    ' An existing row is rewritten only when product, conversion
                                    ' factor or UsoNFEntrada differ. When no row exists, the code
                                    ' falls straight through to the insert without a transaction.
                                    If ProdutoEmitenteProduto.Trim.Length <> 0 Then
                                        ProdutoEmitenteEditar = False
                                        ' The view product is padded before comparing. A stored
                                        ' 000123 against a view value of 123, with equal factor 12
                                        ' and equal UsoNFEntrada, counts as unchanged. A view
                                        ' factor of 6 instead forces delete and reinsert.
                                        If ProdutoEmitenteProduto.Trim <> DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTO").ToString.PadLeft(6, "0") Or Funcoes.SQLDecimal(ProdutoEmitenteFatorConv) <> Funcoes.SQLDecimal(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("FATORCONVESTOQUE")) Or ProdutoEmitenteUsoNFEntrada <> DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("USONFENTRADA") Then
                                            ProdutoEmitenteEditar = True
                                        End If
                                        If ProdutoEmitenteEditar = False Then
                                            Funcoes.GravaLogOperacao("", "", "Produto Emitente ja Existente na Tabela ProdutoEmitente. Nenhuma Atualização foi efetuada", ArquivoLogDetalhe)
                                            ' The jump goes to the label at the end of the loop
                                            ' body, skipping the insert for this row.
                                            GoTo proximoregistroemitente
                                        Else
                                            ' The delete and the following insert share one
                                            ' transaction, so a failed insert rolls back the
                                            ' delete and the old mapping survives.
                                            objTran = DB.BeginTransaction()
                                            cmd.Transaction = objTran
                                            SQL = "delete ProdutoEmitente "
                                            SQL = SQL + " where CnpjCpf = " & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF"))
                                            SQL = SQL + " and ProdutoEmitente = " & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTOEMITENTE"))
                                            SQL = SQL + " and cnpjcpfMandatorio = " & Funcoes.aspas("99999999999999")
                                            cmd.CommandText = SQL
                                            ' This delete runs before the Try around the insert.
                                            ' If it throws, the exception reaches the outer Catch
                                            ' and ends the run.
                                            cmd.ExecuteNonQuery()
                                            Volumetria.PegaRowCount(cmd, 2)
                                        End If
                                    End If

                                    ' Values are formatted by Funcoes.aspas and Funcoes.SQLDecimal
                                    ' and concatenated into the statement, and
                                    ' DataHoraRelacionamento takes the server clock via GetDate().
                                    SQL = "insert ProdutoEmitente ("
                                    SQL = SQL & " cnpjcpf,"
                                    SQL = SQL & " ProdutoEmitente,"
                                    SQL = SQL & " cnpjcpfMandatorio,"
                                    SQL = SQL & " Produto,"
                                    SQL = SQL & " DataHoraRelacionamento,"
                                    SQL = SQL & " UnidadeCompra,"
                                    SQL = SQL & " FatorConvEstoque,"
                                    SQL = SQL & " Usuario,"
                                    SQL = SQL & " UsoNFEntrada"
                                    SQL = SQL & " ) VALUES ("
                                    SQL = SQL & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF")) & ","
                                    SQL = SQL & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTOEMITENTE")) & ","
                                    SQL = SQL & Funcoes.aspas("99999999999999") & ","
                                    ' The product is stored padded to six characters, the same
                                    ' form the comparison above expects on the next run.
                                    SQL = SQL & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTO").ToString.PadLeft(6, "0")) & ","
                                    SQL = SQL & "GetDate()" & ","
                                    SQL = SQL & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("UNIDADECOMPRA")) & ","
                                    SQL = SQL & Funcoes.SQLDecimal(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("FATORCONVESTOQUE")) & ","
                                    SQL = SQL & Funcoes.aspas("MelraVio") & ","
                                    SQL = SQL & Funcoes.aspas(DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("USONFENTRADA")) & ")"
                                    Try
                                        cmd.CommandText = SQL
                                        cmd.ExecuteNonQuery()
                                        Volumetria.PegaRowCount(cmd, 2)
                                        ' A commit happens only when a delete opened a
                                        ' transaction; a plain insert for a new mapping runs in
                                        ' autocommit mode.
                                        If objTran IsNot Nothing Then
                                            objTran.Commit()
                                            objTran = Nothing
                                            cmd.Transaction = Nothing
                                        End If

                                    Catch ex As Exception
                                        ' The rollback undoes the delete made for this row. The
                                        ' error is logged and the loop continues with the next
                                        ' supplier record.
                                        If objTran IsNot Nothing Then
                                            objTran.Rollback()
                                            objTran = Nothing
                                            cmd.Transaction = Nothing
                                        End If
                                        Funcoes.GravaLogOperacao("", "", "Erro ao Salvar o ProdutoEmitente " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("CNPJCPF").ToString.Trim & " / " & DtsDatasetProdutosEmitente.Tables("ProdutoEmitente").Rows(LinhaProdutoEmitente)("PRODUTOEMITENTE") & " : " & ex.Message, ArquivoLogDetalhe)
                                        Funcoes.GravaLogOperacao("", "", "Erro na SpedSincProdutosExterno2 - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)
                                    End Try

                                End If

                            End If
                        End If
' The GoTo for unchanged mappings lands here, so only the Next remains for that row.
proximoregistroemitente:

                    Next LinhaProdutoEmitente
                    '------------------
                    If DB.State = ConnectionState.Open Then
                        DB.Close()
                    End If
                    ' As in the product phase, only the first matching base is handled.
                    Exit For
                End If
            Next

            Funcoes.GravaLogOperacao("", "", "-------------------------------------------------------------------------------------------------------------------------------------------------------", ArquivoLogDetalhe)
            Funcoes.GravaLogOperacao("", "", "FINAL DA  ETAPA PROCESSAMENTO DA NAGV_EMITENTEITWORKS NA LOJA MAE: " & BaseSPEDComandando, ArquivoLogDetalhe)
            Funcoes.GravaLogOperacao("", "", vbCrLf & "===================== >>>>>>>>>>>>", ArquivoLogDetalhe)
            ' Set only after both phases finish; this flag is the method's result.
            RetornoTabelaEstrutura = True

        Catch ex As Exception
            ' The logged SQL is the class-level field, so it shows the last statement built by any
            ' method, which can be one from SalvaProdutosCB_VIEW_DORMENIA rather than from this
            ' routine.
            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro Banco de Dados: " & ex.Message & "  -  SQL: " & SQL, ArquivoLogDetalhe)
            Funcoes.GravaLogOperacao("", "", "Erro na SpedSincProdutosExterno2 - Verifique no LOG de Detalhe nesta Hora/Minuto: " & ex.Message, ArquivoLogOperacao)
        Finally
            ' Both connections are closed whatever happened, which is what lets a later call
            ' reassign their connection strings.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            If DBExterno.State = ConnectionState.Open Then
                DBExterno.Close()
            End If
        End Try

        Return RetornoTabelaEstrutura
    End Function

    ''' <summary>
    ''' Looks up a product on its own short-lived connection and returns its stored code, NCM and
    ''' referential through the ByRef arguments. The result starts True and becomes False only when
    ''' no row is read. A query error therefore still returns True and is reported only in
    ''' MensagemErro, and the TSPED argument is not read.
    ''' </summary>
    Private Function PesquisaProduto(ByRef vProduto As String, ByRef vNCM As String, ByRef vReferencial As String, ByVal ConnectionStringSPED As String, ByVal TSPED As String, ByRef MensagemErro As String) As Boolean
        Dim cmdSPED As New OleDb.OleDbCommand
        Dim DBSPED As New OleDb.OleDbConnection
        Dim RetornoPesquisaProduto As Boolean = True
        Dim RSPesquisaProduto As OleDb.OleDbDataReader
        Dim strSqlSelect As String = ""

        MensagemErro = ""
        vNCM = ""
        Try
            cmdSPED.Connection = DBSPED
            DBSPED.ConnectionString = ConnectionStringSPED
            If DBSPED.State = ConnectionState.Closed Then
                DBSPED.Open()
            End If


            ' The NCM is built in SQL as Capitulo plus Item, with nulls treated as empty text,
            ' mirroring the CAPITULO and ITEM concatenation done by the caller.
            strSqlSelect = "SELECT Produto, NCM = isnull(Capitulo,'') + isnull(Item,''), ProdutoReferencialSPED FROM Produtos (NOLOCK)"
            strSqlSelect += " WHERE cnpjcpfMandatorio='99999999999999'"

            ' Short inputs are matched against stored codes padded on the left. Input 123 becomes
            ' 000123, and a stored 123 also yields 000123 through right('000000123', 6). PadLeft
            ' never returns fewer than six characters, so the caller here, which pads first,
            ' always takes the exact-match branch.
            If Len(vProduto) < 6 Then
                strSqlSelect += " AND right(('000000' + rtrim(Produto)), 6) = " & Funcoes.aspas(vProduto.Trim.PadLeft(6, "0"))
            Else
                strSqlSelect += " AND rtrim(Produto) = " & Funcoes.aspas(vProduto.Trim.PadLeft(6, "0"))
            End If
            cmdSPED.CommandText = strSqlSelect
            RSPesquisaProduto = cmdSPED.ExecuteReader
            ' When nothing matches, both outputs are cleared and vProduto keeps its input value.
            If RSPesquisaProduto.Read = False Then
                RetornoPesquisaProduto = False
                vNCM = ""
                vReferencial = ""
            Else
                ' The found code replaces vProduto in the caller, trimmed, so later comparisons
                ' use the stored form.
                vProduto = RSPesquisaProduto("Produto").ToString.Trim
                vNCM = RSPesquisaProduto("NCM").ToString.Trim
                vReferencial = RSPesquisaProduto("ProdutoReferencialSPED").ToString.Trim
            End If
            RSPesquisaProduto.Close()

        Catch ex As Exception
            ' vReferencial is not touched on an error, so the caller keeps whatever value it
            ' passed in.
            MensagemErro = "ERRO: " & ex.Message
        Finally
            If DBSPED.State = ConnectionState.Open Then
                DBSPED.Close()
            End If
        End Try

        Return RetornoPesquisaProduto
    End Function

    ''' <summary>
    ''' Maintains one product and barcode pair in ProdutosCB on ConnectionStringSPED. Option S
    ''' replaces it, option E only deletes it, and any other option opens and closes the connection
    ''' without writing.
    ''' </summary>
    Public Sub SalvaProdutosCB_VIEW_DORMENIA(ByVal Opcao As String, ByVal Produto As String, ByVal CB As String, ByVal FatorConvComercial As String)
        Dim cmdSPED As New OleDb.OleDbCommand
        Dim DBSPED As New OleDb.OleDbConnection
        Try
            DBSPED.ConnectionString = ConnectionStringSPED
            If DBSPED.State = ConnectionState.Closed Then
                DBSPED.Open()
            End If

            cmdSPED.Connection = DBSPED
            ' Each statement is limited to 60 seconds, unlike the unlimited timeout used by the
            ' main sync commands.
            cmdSPED.CommandTimeout = 60

            ' The delete and the insert are separate statements without a transaction, so if the
            ' insert fails under option S the pair stays removed.
            If Opcao = "S" Or Opcao = "E" Then
                SQL = "delete from ProdutosCB "
                SQL = SQL & " WHERE Produto = " & Funcoes.aspas(Produto)
                SQL = SQL & " AND   CB = " & Funcoes.aspas(CB)
                cmdSPED.CommandText = SQL
                cmdSPED.ExecuteNonQuery()
            End If

            If Opcao = "S" Then
                SQL = "insert ProdutosCB ("
                SQL = SQL & " cnpjcpfMandatorio,"
                SQL = SQL & " Produto,"
                SQL = SQL & " FatorConvComercial,"
                SQL = SQL & " CB "
                SQL = SQL & " ) VALUES ("
                SQL = SQL & Funcoes.aspas("99999999999999") & ","
                SQL = SQL & Funcoes.aspas(Produto) & ","
                ' The conversion factor passes through Funcoes.SQLDecimal, the same formatting
                ' used for the ProdutoEmitente factor.
                SQL = SQL & Funcoes.SQLDecimal(FatorConvComercial) & ","
                SQL = SQL & Funcoes.aspas(CB) & ")"
                cmdSPED.CommandText = SQL
                cmdSPED.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ' Any error is rethrown as a plain Exception with a prefixed message.
            ' SpedSincProdutosExterno2 catches it and logs it per product.
            Throw New Exception("Erro ao Salvar EANs Relacionados: " & ex.Message)
        Finally
            If DBSPED.State = ConnectionState.Open Then
                DBSPED.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Appends an audit row for a barcode change with server time and the fixed user SpedSinc. It
    ''' uses the shared cmd and never opens DB, so the caller must open DB on the target first.
    ''' </summary>
    Public Sub GravaLogSpedSincVIEWProdutosCB(ByVal Produto As String, ByVal CB As String, ByVal FatorConvComercial As String, ByVal UnidadeEstoque As String, ByVal UnidadeComercial As String, ByVal ComandoSQL As String, ByVal Caducado As Boolean)
        ' When Caducado is True nothing is written and DB is left as it was.
        If Caducado = True Then
            Exit Sub
        End If

        Try
            SQL = "insert SPEDSINCProdutosCB_log ("
            SQL = SQL & " Produto,"
            SQL = SQL & " CB,"
            SQL = SQL & " FatorConvComercial,"
            SQL = SQL & " UnidadeEstoque,"
            SQL = SQL & " UnidadeComercial,"
            SQL = SQL & " DataHora,"
            SQL = SQL & " Usuario,"
            SQL = SQL & " SQL"
            SQL = SQL & " ) VALUES ("
            SQL = SQL & Funcoes.aspas(Produto) & ","
            SQL = SQL & Funcoes.aspas(CB) & ","
            SQL = SQL & Funcoes.SQLDecimal(FatorConvComercial) & ","
            SQL = SQL & Funcoes.aspas(UnidadeEstoque) & ","
            SQL = SQL & Funcoes.aspas(UnidadeComercial) & ","
            SQL = SQL & "GETDATE(),"
            SQL = SQL & "'SpedSinc',"
            SQL = SQL & Funcoes.aspas(ComandoSQL) & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception("Erro ao Gravar Log SpedSinc Produto CB: " & ex.Message)
        Finally
            ' The Finally closes the shared DB connection, so a caller that still needs DB
            ' afterwards must reopen it.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
    End Sub

End Class
