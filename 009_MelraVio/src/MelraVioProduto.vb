' Copies product master data from one commanding SPED database to every other database listed in a
' configuration table, using a single OleDb connection whose session temporary tables carry data
' between steps. SincProduto2 first removes products logged as excluded from the other bases. It
' then snapshots the commanding base's products, barcodes, R0205 rows and category tables into
' #tables and replays them base by base, one transaction per base. Around each base's work,
' AtualizaSemaforoSincSped writes 'G' and later 'R' through a separate connection, and an external
' tax synchronisation runs for the product list. At the end the log rows are marked as synced and
' the already-used flag is spread to every base.
Imports System.Web.HttpUtility
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Web.UI.WebControls
Imports RestSharp
Imports Newtonsoft.Json

''' <summary>
''' Keeps one connection, one command and the latest transaction as fields. SincProduto2 and
''' AtualizaSemaforoSincSped both use this instance state, notably the shared SQL text, so calls on
''' one instance are not independent of each other.
''' </summary>
Public Class MelraVioProduto
    ''' <summary>
    ''' Supplies GravaLogOperacao, the log sink called before most steps, and aspas, which is
    ''' applied to every date and database name spliced into the SQL text.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The one connection that every SPED statement runs on. The #temporary tables exist only in
    ''' this connection's session, so it must stay open from the first CREATE to the last read of a
    ''' #table. Other databases are reached through three-part names over this same connection.
    ''' </summary>
    Private DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Reused for every statement on DB. Its CommandText is overwritten at each step, and
    ''' SincProduto2 sets CommandTimeout to 0 so long cross-database copies are not cut off.
    ''' </summary>
    Private cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' Holds the most recent transaction begun on DB. The catch block in SincProduto2 rolls it back
    ''' only while it still has a connection, which is the case only before Commit.
    ''' </summary>
    Private objTran As OleDbTransaction
    Private Adapta As New OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Reader reused for the count and product-list queries. Each time it is closed before cmd runs
    ''' the next statement on the same connection.
    ''' </summary>
    Private RS As OleDb.OleDbDataReader
    ''' <summary>
    ''' Rows must carry the columns NomeDatabaseSPED, Centralizador and ConnectionStringBaseFilha.
    ''' The row whose trimmed NomeDatabaseSPED equals BaseSPEDComandando is the source, and every
    ''' other row is a target.
    ''' </summary>
    Private TabelaBasesSPED As DataTable
    ''' <summary>
    ''' Shared by both methods. AtualizaSemaforoSincSped overwrites it, so the SQL text shown in an
    ''' error log is whichever statement was built last on this instance.
    ''' </summary>
    Private SQL As String = ""
    ''' <summary>
    ''' Stored wrapped in brackets and compared with the trimmed NomeDatabaseSPED values. The
    ''' configuration table must therefore hold names in the same bracketed form: passing X yields
    ''' "[X]", which matches only a row whose name is "[X]".
    ''' </summary>
    Private BaseSPEDComandando As String = ""
    ''' <summary>
    ''' Used only as the second argument of the error log entries in both methods.
    ''' </summary>
    Private CaixaEntradaBaseRelacionaProduto As String = ""

    Private ConnectionStringSPED As String = ""
    ''' <summary>
    ''' Used only by AtualizaSemaforoSincSped, which opens its own connection with it. The semaphore
    ''' update therefore never joins DB's transaction.
    ''' </summary>
    Private ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Stores the configuration and binds cmd to DB. No connection is opened here; SincProduto2
    ''' opens it on each call.
    ''' </summary>
    Public Sub New(ByVal vConnectionStringSPED As String, ByVal vTabelaBasesSPED As DataTable, ByVal vBaseSPEDComandando As String, ByVal vCaixaEntradaBaseRelacionaProduto As String, ByVal vConnectionStringMYGASGER As String)
        ConnectionStringSPED = vConnectionStringSPED
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        TabelaBasesSPED = vTabelaBasesSPED
        BaseSPEDComandando = "[" & vBaseSPEDComandando & "]"
        CaixaEntradaBaseRelacionaProduto = vCaixaEntradaBaseRelacionaProduto
        ConnectionStringMYGASGER = vConnectionStringMYGASGER
    End Sub
    ''' <summary>
    ''' Runs the whole product sync and returns True only when every step through the final flag
    ''' update finished without an exception. Any exception stops the remaining steps, rolls back a
    ''' transaction that is still open, logs the message with the last SQL text and returns False.
    ''' SempreSincronizarTodoCadastro = "N" limits source rows to DataCadastramento &gt;=
    ''' UltimaSincProdutos; any other value copies everything. ProcessandoMalditasViewsDormenia adds
    ''' a copy between two fixed databases. Failures inside SincronizaImpostos3 and the semaphore
    ''' updates are only logged and do not change the result.
    ''' </summary>
    Public Function SincProduto2(ByVal SempreSincronizarTodoCadastro As String, ByVal UltimaSincProdutos As Date, ByVal ArquivoLogOperacao As String, ProcessandoMalditasViewsDormenia As Boolean) As Boolean
        Dim ExecutouRotinaComSucesso As Boolean = False
        Dim i As Integer = 0
        Dim iComando As Integer = 0
        Dim iStep As Integer = 0
        Dim Sql1 As String
        Dim Caixa As String = ""
        Dim Prods As String = ""
        Dim DataInicio As Date
        Dim BaseProdutos As String = ""
        Dim BaseProdutosCB As String = ""
        Dim Comando As String = ""
        Dim QtddReg As Integer = 0
        Dim ProdutosLog As String = ""
        Dim BaseR0205 As String = ""
        Dim DepartamentoBase As String = ""
        Dim SetorBase As String = ""
        Dim GrupoBase As String = ""
        Dim SubGrupoBase As String = ""
        Dim FamiliaBase As String = ""

        cmd.Connection = DB
        ' A timeout of 0 makes each statement wait with no limit instead of failing after the
        ' provider's default.
        cmd.CommandTimeout = 0


        Try
            ' The connection string is set again on each call, so a connection closed by an
            ' earlier call reopens on the configured database. Unqualified table names used later
            ' (R0205 and the Cad tables) resolve against that database.
            DB.ConnectionString = ConnectionStringSPED

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ProdutosLog = ""
            BaseProdutos = ""
            BaseProdutosCB = ""
            DepartamentoBase = ""
            SetorBase = ""
            GrupoBase = ""
            SubGrupoBase = ""
            FamiliaBase = ""
            Comando = ""
            Caixa = ""

            Comando = "Identificando Produtos Excluidos na Produtos_Log"
            Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

            ' Lists products whose log rows in the commanding base are unsynced ('N') with action
            ' 'E'. It is created before any branch because the final Produtos_Log update reads it
            ' whether or not products were captured.
            SQL = "create table #tProdutos_Log ( Produto char(25) NULL )"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            ' i ends as the row count of #tProdutos_Log after the commanding base's insert. It
            ' stays 0 when no row matches BaseSPEDComandando or nothing is logged, and in that
            ' case the deletion phase is skipped.
            i = 0
            For iComando = 0 To TabelaBasesSPED.Rows.Count - 1
                ProdutosLog = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.Produtos_Log"
                If TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then
                    SQL = "insert #tProdutos_Log ( Produto ) "
                    SQL = SQL & "select	distinct Produto"
                    SQL = SQL & " from " & ProdutosLog & " b (nolock)"
                    ' The isnull calls turn NULL into '', so rows with a NULL Sinc or
                    ' AcaoExecutada never match 'N' or 'E'.
                    SQL = SQL & " where isnull(b.Sinc,'') = 'N'"
                    SQL = SQL & " and isnull(b.AcaoExecutada,'') = 'E'"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                    SQL = "select qtde = count(*) from #tProdutos_Log (nolock)"
                    cmd.CommandText = SQL
                    RS = cmd.ExecuteReader
                    If RS.Read Then
                        ' Val converts the count text to a number. With exactly one reader row, i
                        ' is set once.
                        i = Val(RS("qtde").ToString.Trim)
                    End If
                    RS.Close()
                End If
            Next iComando

            ' Deletion runs only when excluded products were found. For example, three logged
            ' products give i = 3 and a delete pass over each other base.
            If i > 0 Then
                Comando = "Deletando Produtos que foram Identificados na Produtos_Log REF. " & i & " registros."
                Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                For iComando = 0 To TabelaBasesSPED.Rows.Count - 1
                    BaseProdutos = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.Produtos"
                    BaseProdutosCB = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.ProdutosCB"
                    ' The commanding base is skipped, so its own Produtos and ProdutosCB rows are
                    ' not deleted here.
                    If TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim <> BaseSPEDComandando Then
                        Comando = "Processando base " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        ' Removes only rows whose cnpjcpfMandatorio equals the fixed literal and
                        ' whose Produto appears in #tProdutos_Log. The target has no alias, so the
                        ' correlated reference uses its full three-part name.
                        SQL = "delete " & BaseProdutos & " with (rowlock)"
                        SQL = SQL & " where cnpjcpfMandatorio = '99999999999999'"
                        SQL = SQL & " and exists ( select 1 from #tProdutos_Log o (nolock)"
                        SQL = SQL & " where o.Produto = " & BaseProdutos & ".Produto )"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        ' The same filter is applied to ProdutosCB, so the barcode rows of those
                        ' products go together with the product rows.
                        SQL = "delete " & BaseProdutosCB & " with (rowlock)"
                        SQL = SQL & " where cnpjcpfMandatorio = '99999999999999'"
                        SQL = SQL & " and exists ( select 1 from #tProdutos_Log o (nolock)"
                        SQL = SQL & " where o.Produto = " & BaseProdutosCB & ".Produto )"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)
                    End If
                Next iComando
            End If

            '= CRIANDO TABELAS TEMPORÁRIAS DE TRABALHO
            Comando = "Criando Tabelas Temporarias de Trabalho"
            Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

            ' Collects (cnpjcpfMandatorio, Produto) pairs that some base has flagged as already
            ' used. The last loop of the method applies them to every base.
            SQL = "create table #tMarc ("
            SQL = SQL & "cnpjcpfMandatorio char(14) NULL,"
            SQL = SQL & "Produto char(25) NULL )"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            ' Mirrors the source Produtos columns plus a NomeDatabaseSPED tag. The column order
            ' here, the insert list and the select list below are matched by position, so a new
            ' column must be added to all three in the same order.
            SQL = "create table #tProdutos ("
            SQL = SQL & "cnpjcpfMandatorio char(14) NULL,"
            SQL = SQL & "Produto char(25) NULL,"
            SQL = SQL & "CB char(14) NULL,"
            SQL = SQL & "Apelido varchar(30) NULL,"
            SQL = SQL & "QtdeUnitICMSValorPauta decimal(9,5) NULL,"
            SQL = SQL & "ProdutoRegistroSped char(25) NULL,"
            SQL = SQL & "Descricao char(120) NULL,"
            SQL = SQL & "IgnorarDivergICMS char(1) NULL,"
            SQL = SQL & "UnidadeEstoque char(6) NULL,"
            SQL = SQL & "UnidadeComercial varchar(20) NULL,"
            SQL = SQL & "FatorConvComercial decimal(10,6) NULL,"
            SQL = SQL & "TipoItem char(2) NULL,"
            SQL = SQL & "GeneroItem char(2) NULL,"
            SQL = SQL & "CodigoServico smallint NULL,"
            SQL = SQL & "CodigoServicoPrestados varchar(10) NULL,"
            SQL = SQL & "OrigemMercadoria char(1) NULL,"
            SQL = SQL & "ContaContabil varchar(20)  NULL,"
            SQL = SQL & "ContaContabilEntradas varchar(20)  NULL,"
            SQL = SQL & "EX_IPI char(3) NULL,"
            SQL = SQL & "DataCadastramento smalldatetime NULL,"
            SQL = SQL & "UsuarioAlteracao char(30),"
            SQL = SQL & "DataAlteracaoTela datetime NULL,"
            SQL = SQL & "UsuarioAlteracaoTela varchar(30) NULL,"
            SQL = SQL & "DataAlteracaoRoboImpostos datetime NULL,"
            SQL = SQL & "Capitulo char(4)  NULL,"
            SQL = SQL & "Item char(4) NULL,"
            SQL = SQL & "IndicadorPropriedade char(1) NULL,"
            SQL = SQL & "CnpjCpfPropriedade char(14) NULL,"
            SQL = SQL & "ProdutoReferencialSPED char(25) NULL,"
            SQL = SQL & "FlagCombustivel char(1) NULL,"
            SQL = SQL & "cProdANP varchar(9) NULL,"
            SQL = SQL & "DescricaoFiscal char(29) NULL,"
            SQL = SQL & "StatusAtualizacao char(1) NULL,"
            SQL = SQL & "FormulacaoDireta char(1) NULL,"
            SQL = SQL & "ArmazemSped char(2) NULL,"
            SQL = SQL & "DataCriacao smalldatetime NULL,"
            SQL = SQL & "UsuarioCriacao char(30) NULL,"
            SQL = SQL & "Desativado char(1) NULL,"
            SQL = SQL & "NaoSincBuffer char(1) NULL,"
            SQL = SQL & "BloqueadoImpSped char(1) NULL,"
            SQL = SQL & "FlagGenerico char(1) NULL,"
            SQL = SQL & "FlagControlaEstoque char(1) NULL,"
            SQL = SQL & "Departamento int,"
            SQL = SQL & "Setor int,"
            SQL = SQL & "Grupo int,"
            SQL = SQL & "SubGrupo int,"
            SQL = SQL & "Familia int,"
            SQL = SQL & "ProdutoEssencial Char(1) NULL,"
            SQL = SQL & "ProdutoInsumoConsumoCreditoICMS Char(1) NULL,"
            SQL = SQL & "NomeDatabaseSPED varchar(25) )"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            ' CB here is char(25), wider than the char(14) CB in #tProdutos, so barcodes longer
            ' than 14 characters fit in this table.
            SQL = "create table #tProdutosCB ("
            SQL = SQL & "cnpjcpfMandatorio char(14) NULL,"
            SQL = SQL & "Produto char(25) NULL,"
            SQL = SQL & "CB char(25) NULL,"
            SQL = SQL & "FatorConvComercial decimal(10,6) null,"
            SQL = SQL & "NomeDatabaseSPED varchar(25) )"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            ' Every column except the tag is NOT NULL, so a source R0205 row with a NULL in any of
            ' them makes the insert below fail and aborts the sync. The NomeDatabaseSPED tag is
            ' not copied to targets.
            SQL = "create table #tR0205 ("
            SQL = SQL & "Ano int NOT NULL,"
            SQL = SQL & "Mes tinyint NOT NULL,"
            SQL = SQL & "CaixaEntrada char(14) NOT NULL,"
            SQL = SQL & "COD_ITEM varchar(60) NOT NULL,"
            SQL = SQL & "COD_ITEM_ANT varchar(60) NOT NULL,"
            SQL = SQL & "DESCRICAO char(120) NOT NULL,"
            SQL = SQL & "DESCRICAO_ANT char(120) NOT NULL,"
            SQL = SQL & "DT_INI smalldatetime NOT NULL,"
            SQL = SQL & "DT_FIM smalldatetime NOT NULL,"
            SQL = SQL & "NomeDatabaseSPED varchar(25) NULL)"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            ' The five category tables hold the entire source category tables, not only the
            ' categories of the captured products, because the targets replace their tables
            ' wholesale from them.
            SQL = "create table #tCadDepartamento ("
            SQL = SQL & "Departamento int NULL,"
            SQL = SQL & "Descricao char(50) NULL"
            SQL = SQL & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            SQL = "create table #tCadSetor ("
            SQL = SQL & "Setor int NULL,"
            SQL = SQL & "Descricao char(50) NULL"
            SQL = SQL & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            SQL = "create table #tCadGrupo ("
            SQL = SQL & "Grupo int NULL,"
            SQL = SQL & "Descricao char(50) NULL"
            SQL = SQL & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            SQL = "create table #tCadSubGrupo ("
            SQL = SQL & "SubGrupo int NULL,"
            SQL = SQL & "Descricao char(50) NULL,"
            SQL = SQL & "MakupCalculoEstoque decimal(5,4) NULL"
            SQL = SQL & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            SQL = "create table #tCadFamilia ("
            SQL = SQL & "Familia int NULL,"
            SQL = SQL & "Descricao char(50) NULL"
            SQL = SQL & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
            Volumetria.PegaRowCount(cmd, 1)

            DataInicio = Now()
            'Vendo quem foi marcado na tabela de JaUsadoSPED para não ir para a Exclusão.
            Comando = "Identificando Produtos com a flag Ja usado SPED para não Excluir em suas Bases onde foram utilizados"
            ' Every base is scanned, including the commanding one. The not exists clause keeps
            ' each pair once: product P flagged in bases A and B yields one #tMarc row.
            Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)
            For iComando = 0 To TabelaBasesSPED.Rows.Count - 1
                BaseProdutos = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.Produtos"
                SQL = "insert #tMarc (cnpjcpfMandatorio, Produto)"
                SQL = SQL & " select cnpjcpfMandatorio, Produto"
                SQL = SQL & " from " & BaseProdutos & " o with (nolock)"
                SQL = SQL & " where isnull(o.flagJaUsadoSPED,'N') = 'S'"
                If SempreSincronizarTodoCadastro = "N" Then
                    ' In incremental mode only recently registered flagged products are collected.
                    ' The date is formatted year first with a 24-hour clock and then passed
                    ' through Funcoes.aspas.
                    SQL = SQL & " and o.DataCadastramento >= " & Funcoes.aspas(Format(UltimaSincProdutos, "yyyy/MM/dd HH:mm:ss"))
                End If
                SQL = SQL & " and not exists (select 1 from #tMarc (nolock) where #tMarc.cnpjcpfMandatorio = o.cnpjcpfMandatorio and #tMarc.Produto = o.Produto)"

                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                Volumetria.PegaRowCount(cmd, 1)
            Next iComando

            Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tProdutos, #tProdutosCB, #tProdutosFederal, #tProdutosSefaz"
            Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)
            ' Only the row matching BaseSPEDComandando enters the capture block, so every #table
            ' below is filled from the commanding base alone.
            For iComando = 0 To TabelaBasesSPED.Rows.Count - 1
                '--Entrando na base que esta sendo Coletada
                If TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then
                    BaseProdutos = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.Produtos"
                    BaseProdutosCB = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.ProdutosCB"


                    Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tProdutos"
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    ' The insert column list and the select list below pair up by position. The
                    ' fixed user literal takes the UsuarioAlteracao slot, and the NomeDatabaseSPED
                    ' expression takes the last slot.
                    SQL = "insert #tProdutos ("
                    SQL = SQL & "cnpjcpfMandatorio,"
                    SQL = SQL & "Produto,"
                    SQL = SQL & "CB,"
                    SQL = SQL & "Apelido,"
                    SQL = SQL & "QtdeUnitICMSValorPauta,"
                    SQL = SQL & "ProdutoRegistroSped,"
                    SQL = SQL & "descricao,"
                    SQL = SQL & "IgnorarDivergICMS,"
                    SQL = SQL & "UnidadeEstoque,"
                    SQL = SQL & "UnidadeComercial,"
                    SQL = SQL & "FatorConvComercial,"
                    SQL = SQL & "TipoItem,"
                    SQL = SQL & "GeneroItem,"
                    SQL = SQL & "CodigoServico,"
                    SQL = SQL & "CodigoServicoPrestados,"
                    SQL = SQL & "OrigemMercadoria,"
                    SQL = SQL & "ContaContabil,"
                    SQL = SQL & "ContaContabilEntradas,"
                    SQL = SQL & "EX_IPI,"
                    SQL = SQL & "DataCadastramento,"
                    SQL = SQL & "UsuarioAlteracao,"
                    SQL = SQL & "DataAlteracaoTela,"
                    SQL = SQL & "UsuarioAlteracaoTela,"
                    SQL = SQL & "DataAlteracaoRoboImpostos,"
                    SQL = SQL & "Capitulo,"
                    SQL = SQL & "Item,"
                    SQL = SQL & "IndicadorPropriedade,"
                    SQL = SQL & "CnpjCpfPropriedade,"
                    SQL = SQL & "ProdutoReferencialSPED,"
                    SQL = SQL & "FlagCombustivel,"
                    SQL = SQL & "cProdANP,"
                    SQL = SQL & "DescricaoFiscal,"
                    SQL = SQL & "StatusAtualizacao,"
                    SQL = SQL & "FormulacaoDireta,"
                    SQL = SQL & "ArmazemSped,"
                    SQL = SQL & "DataCriacao,"
                    SQL = SQL & "UsuarioCriacao,"
                    SQL = SQL & "Desativado,"
                    SQL = SQL & "NaoSincBuffer,"
                    SQL = SQL & "BloqueadoImpSped,"
                    SQL = SQL & "FlagGenerico,"
                    SQL = SQL & "FlagControlaEstoque,"
                    SQL = SQL & "Departamento,"
                    SQL = SQL & "Setor,"
                    SQL = SQL & "Grupo,"
                    SQL = SQL & "SubGrupo,"
                    SQL = SQL & "Familia,"
                    SQL = SQL & "ProdutoEssencial,"
                    SQL = SQL & "ProdutoInsumoConsumoCreditoICMS,"
                    SQL = SQL & "NomeDatabaseSPED )"
                    SQL = SQL & " select o.cnpjcpfMandatorio,"
                    SQL = SQL & "o.Produto,"
                    SQL = SQL & "o.CB,"
                    SQL = SQL & "o.Apelido,"
                    SQL = SQL & "o.QtdeUnitICMSValorPauta,"
                    SQL = SQL & "o.ProdutoRegistroSped,"
                    SQL = SQL & "o.descricao,"
                    ' A NULL IgnorarDivergICMS becomes 'N', so targets never receive NULL in that
                    ' column through the update or insert below.
                    SQL = SQL & "IgnorarDivergICMS = isnull(o.IgnorarDivergICMS,'N'),"
                    SQL = SQL & "o.UnidadeEstoque,"
                    SQL = SQL & "o.UnidadeComercial,"
                    SQL = SQL & "o.FatorConvComercial,"
                    SQL = SQL & "o.TipoItem,"
                    SQL = SQL & "o.GeneroItem,"
                    SQL = SQL & "o.CodigoServico,"
                    SQL = SQL & "o.CodigoServicoPrestados,"
                    SQL = SQL & "o.OrigemMercadoria,"
                    SQL = SQL & "o.ContaContabil,"
                    SQL = SQL & "o.ContaContabilEntradas,"
                    SQL = SQL & "o.EX_IPI,"
                    SQL = SQL & "o.DataCadastramento,"
                    ' UsuarioAlteracao is always written as 'MelraVio', whatever the source row
                    ' held.
                    SQL = SQL & "'MelraVio',"
                    SQL = SQL & "o.DataAlteracaoTela,"
                    SQL = SQL & "o.UsuarioAlteracaoTela,"
                    SQL = SQL & "o.DataAlteracaoRoboImpostos,"
                    SQL = SQL & "o.Capitulo,"
                    SQL = SQL & "o.Item,"
                    SQL = SQL & "o.IndicadorPropriedade,"
                    SQL = SQL & "o.CnpjCpfPropriedade,"
                    SQL = SQL & "o.ProdutoReferencialSPED,"
                    SQL = SQL & "o.FlagCombustivel,"
                    SQL = SQL & "o.cProdANP,"
                    SQL = SQL & "o.DescricaoFiscal,"
                    SQL = SQL & "o.StatusAtualizacao,"
                    SQL = SQL & "o.FormulacaoDireta,"
                    SQL = SQL & "o.ArmazemSped,"
                    SQL = SQL & "o.DataCriacao,"
                    SQL = SQL & "o.UsuarioCriacao,"
                    SQL = SQL & "o.Desativado,"
                    SQL = SQL & "o.NaoSincBuffer,"
                    SQL = SQL & "o.BloqueadoImpSped,"
                    SQL = SQL & "o.FlagGenerico,"
                    SQL = SQL & "o.FlagControlaEstoque,"
                    SQL = SQL & "o.Departamento,"
                    SQL = SQL & "o.Setor,"
                    SQL = SQL & "o.Grupo,"
                    SQL = SQL & "o.SubGrupo,"
                    SQL = SQL & "o.Familia,"
                    SQL = SQL & "o.ProdutoEssencial,"
                    SQL = SQL & "o.ProdutoInsumoConsumoCreditoICMS,"
                    ' The tag holds the bracketed database name exactly as it appears in the
                    ' configuration table.
                    SQL = SQL & " NomeDatabaseSPED = " & Funcoes.aspas(TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim)
                    SQL = SQL & " from " & BaseProdutos & " o (nolock)"
                    ' The filter is added only for "N". Any other value, including an empty
                    ' string, captures the whole Produtos table.
                    If SempreSincronizarTodoCadastro = "N" Then
                        SQL = SQL & " where o.DataCadastramento >= " & Funcoes.aspas(Format(UltimaSincProdutos, "yyyy/MM/dd HH:mm:ss"))
                    End If
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)


                    Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tProdutosCB"
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    ' Barcodes are kept only for products already in #tProdutos, matched on
                    ' Produto alone and not on cnpjcpfMandatorio. This insert must therefore run
                    ' after #tProdutos is filled, and an incremental run copies barcodes only for
                    ' the captured products.
                    SQL = "insert #tProdutosCB ("
                    SQL = SQL & "cnpjcpfMandatorio,"
                    SQL = SQL & "Produto,"
                    SQL = SQL & "CB,"
                    SQL = SQL & "FatorConvComercial,"
                    SQL = SQL & "NomeDatabaseSPED )"
                    SQL = SQL & " select o.cnpjcpfMandatorio,"
                    SQL = SQL & "o.Produto,"
                    SQL = SQL & "o.CB,"
                    SQL = SQL & "o.FatorConvComercial,"
                    SQL = SQL & " NomeDatabaseSPED = " & Funcoes.aspas(TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim)
                    SQL = SQL & " from " & BaseProdutosCB & " o (nolock)"
                    SQL = SQL & " where exists (select 1 from #tProdutos p"
                    SQL = SQL & "               where p.Produto = o.Produto)"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                    Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tR0205"
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    SQL = "insert #tR0205("
                    SQL = SQL & "Ano,"
                    SQL = SQL & "Mes, "
                    SQL = SQL & "CaixaEntrada, "
                    SQL = SQL & "COD_ITEM, "
                    SQL = SQL & "COD_ITEM_ANT, "
                    SQL = SQL & "DESCRICAO,"
                    SQL = SQL & "DESCRICAO_ANT,"
                    SQL = SQL & "DT_INI,"
                    SQL = SQL & "DT_FIM,"
                    SQL = SQL & "NomeDatabaseSPED)"
                    SQL = SQL & " SELECT "
                    SQL = SQL & "o.Ano,"
                    SQL = SQL & "o.Mes, "
                    SQL = SQL & "o.CaixaEntrada, "
                    SQL = SQL & "o.COD_ITEM, "
                    SQL = SQL & "o.COD_ITEM_ANT, "
                    SQL = SQL & "o.DESCRICAO,"
                    SQL = SQL & "o.DESCRICAO_ANT,"
                    SQL = SQL & "o.DT_INI,"
                    SQL = SQL & "o.DT_FIM,"
                    SQL = SQL & " NomeDatabaseSPED = " & Funcoes.aspas(TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim)
                    ' R0205 and the Cad tables that follow are unqualified, so they are read from
                    ' the database the connection is currently in, not through BaseSPEDComandando.
                    ' R0205 rows are kept when COD_ITEM matches a captured Produto.
                    SQL = SQL & " from R0205 o (nolock)"
                    SQL = SQL & " where exists (select 1 from #tProdutos p"
                    SQL = SQL & "               where p.Produto = o.COD_ITEM)"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                    Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tCadDepartamento"
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    SQL = "insert #tCadDepartamento( "
                    SQL = SQL & "Departamento, "
                    SQL = SQL & "Descricao "
                    SQL = SQL & ")"
                    SQL = SQL & " SELECT "
                    SQL = SQL & "o.Departamento, "
                    SQL = SQL & "o.Descricao "
                    ' The whole table is taken with no filter; the same holds for Setor, Grupo,
                    ' SubGrupo and Familia below.
                    SQL = SQL & " from CadDepartamento o (nolock)"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                    Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tCadSetor"
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    SQL = "insert #tCadSetor( "
                    SQL = SQL & "Setor, "
                    SQL = SQL & "Descricao "
                    SQL = SQL & ")"
                    SQL = SQL & " SELECT "
                    SQL = SQL & "o.Setor, "
                    SQL = SQL & "o.Descricao "
                    SQL = SQL & " from CadSetor o (nolock)"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                    Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tCadGrupo"
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    SQL = "insert #tCadGrupo( "
                    SQL = SQL & "Grupo, "
                    SQL = SQL & "Descricao "
                    SQL = SQL & ")"
                    SQL = SQL & " SELECT "
                    SQL = SQL & "o.Grupo, "
                    SQL = SQL & "o.Descricao "
                    SQL = SQL & " from CadGrupo o (nolock)"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                    Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tCadSubGrupo"
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    ' SubGrupo is the only category that also carries MakupCalculoEstoque, which
                    ' the target insert copies as well.
                    SQL = "insert #tCadSubGrupo( "
                    SQL = SQL & "SubGrupo, "
                    SQL = SQL & "Descricao, "
                    SQL = SQL & "MakupCalculoEstoque "
                    SQL = SQL & ")"
                    SQL = SQL & " SELECT "
                    SQL = SQL & "o.SubGrupo, "
                    SQL = SQL & "o.Descricao, "
                    SQL = SQL & "o.MakupCalculoEstoque "
                    SQL = SQL & " from CadSubGrupo o (nolock)"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)


                    Comando = "Captando dados para o Database " & BaseSPEDComandando & " as Tabelas #tCadFamilia"
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    SQL = "insert #tCadFamilia( "
                    SQL = SQL & "Familia, "
                    SQL = SQL & "Descricao "
                    SQL = SQL & ")"
                    SQL = SQL & " SELECT "
                    SQL = SQL & "o.Familia, "
                    SQL = SQL & "o.Descricao "
                    SQL = SQL & " from CadFamilia o (nolock)"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                End If
            Next iComando

            ' Builds a comma-joined product list and a row count. Two captured rows A and B give
            ' Prods = "A,B," and QtddReg = 2.
            Prods = ""
            QtddReg = 0
            SQL = "select Produto from #tProdutos (nolock)"
            cmd.CommandText = SQL
            RS = cmd.ExecuteReader
            While RS.Read
                Prods = Prods & RS("Produto").ToString.Trim & ","
                QtddReg += 1
            End While
            RS.Close()

            ' With nothing captured, every target copy and tax step is skipped, but the
            ' Produtos_Log update and the flagJaUsadoSPED update after End If still run.
            If Prods.Trim.Length = 0 Then
                Comando = "Não existem produtos a serem sincronizados desde a última sincronização efetuada!"
                Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)
            Else
                ' Drops the trailing comma: "A,B," has length 4, and Mid from 1 for 3 gives "A,B".
                ' This list is logged and passed to SincronizaImpostos3.
                Prods = Mid(Prods, 1, Prods.Trim.Length - 1)

                ' Stamps the fixed user literal on the commanding base's own Produtos rows for
                ' every captured product. The unaliased Produtos.Produto reference ties the
                ' subquery to the updated table.
                SQL = "update " & BaseSPEDComandando & ".dbo.Produtos set" & Space(1)
                SQL = SQL & "UsuarioAlteracao='MelraVio'" & Space(1)
                SQL = SQL & "where exists (select 1 from #tProdutos o (nolock) where o.Produto = Produtos.Produto)"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                Volumetria.PegaRowCount(cmd, 1)

                Comando = "Executando comando 'UPDATE Produtos' nos Databases Destinos referente a " & QtddReg & " registros captados."
                Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)


                Comando = "Produtos que Serão Sincronizados: " & Prods
                Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                '------------------------------------------------------------------------------------
                'Processando Comando Imposto do Database Comando, para emitir os erros de cadastro
                '------------------------------------------------------------------------------------
                For iStep = 0 To TabelaBasesSPED.Rows.Count - 1
                    ' For the commanding base the order is: semaphore 'G', tax sync over its
                    ' ConnectionStringBaseFilha, then semaphore 'R'. Because tax errors are caught
                    ' and logged inside the loop, the 'R' call is reached even when the tax sync
                    ' throws.
                    If TabelaBasesSPED.Rows(iStep).Item("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then
                        Caixa = TabelaBasesSPED.Rows(iStep).Item("Centralizador").ToString.Trim
                        AtualizaSemaforoSincSped(Caixa, "G", ArquivoLogOperacao)
                        Comando = "Executando Funcao 'SincronizaImpostos3()' no Database Comando " & TabelaBasesSPED.Rows(iStep).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        Sql1 = TabelaBasesSPED.Rows(iStep).Item("ConnectionStringBaseFilha").ToString.Trim
                        Try
                            ' The helper is built with two empty strings and the base's connection
                            ' string. SincronizaImpostos3 receives the comma-joined Prods list,
                            ' and its result is not inspected.
                            Dim vProduto = New TORROREXFuncoes.Produtos("", "", Sql1)
                            Dim res = vProduto.SincronizaImpostos3(True, True, "MelraVio", True, "", Prods, Nothing)
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro na SincronizaImpostos3() - " & ex.Message, ArquivoLogOperacao)
                        End Try

                        AtualizaSemaforoSincSped(Caixa, "R", ArquivoLogOperacao)
                    End If
                Next iStep

                For iComando = 0 To TabelaBasesSPED.Rows.Count - 1
                    '--Entrando na base que esta sendo Coletada
                    If TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim <> BaseSPEDComandando Then
                        ' Caixa keeps this target's Centralizador value for both semaphore calls.
                        ' 'G' is written before the transaction, and 'R' after the tax sync at the
                        ' end of the block.
                        Caixa = TabelaBasesSPED.Rows(iComando).Item("Centralizador").ToString.Trim
                        AtualizaSemaforoSincSped(Caixa, "G", ArquivoLogOperacao)

                        '--Inicio------------------------------------------------------------------
                        'Montando Variaveis com os Databases a serem coletados
                        BaseProdutos = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.Produtos"
                        ' The target table names are built as database.dbo.table, so all target
                        ' work runs over DB without changing its current database.
                        BaseProdutosCB = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.ProdutosCB"
                        DepartamentoBase = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.CadDepartamento"
                        SetorBase = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.CadSetor"
                        GrupoBase = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.CadGrupo"
                        SubGrupoBase = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.CadSubGrupo"
                        FamiliaBase = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.CadFamilia"
                        Comando = "Executando 'UPDATE Produtos' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        ' One transaction per target: the Produtos update and insert, the
                        ' ProdutosCB replacement and the five category replacements commit or roll
                        ' back together. A failure rolls back only this base; bases handled
                        ' earlier in the loop stay committed.
                        objTran = DB.BeginTransaction
                        cmd.Transaction = objTran

                        ' Updates rows already present, matched on cnpjcpfMandatorio plus Produto.
                        ' It runs before the insert, so rows the insert is about to add are not
                        ' updated in the same pass.
                        SQL = "update " & BaseProdutos & " with (rowlock) set "
                        SQL = SQL & "CB = o.CB,"
                        SQL = SQL & "Apelido = o.Apelido,"
                        SQL = SQL & "QtdeUnitICMSValorPauta = o.QtdeUnitICMSValorPauta,"
                        SQL = SQL & "ProdutoRegistroSped = o.ProdutoRegistroSped,"
                        SQL = SQL & "Descricao = o.Descricao,"
                        SQL = SQL & "IgnorarDivergICMS = o.IgnorarDivergICMS,"
                        SQL = SQL & "DescricaoFiscal = o.DescricaoFiscal,"
                        SQL = SQL & "UnidadeEstoque = o.UnidadeEstoque,"
                        SQL = SQL & "UnidadeComercial = o.UnidadeComercial,"
                        SQL = SQL & "FatorConvComercial = o.FatorConvComercial,"
                        SQL = SQL & "TipoItem = o.TipoItem,"
                        SQL = SQL & "GeneroItem = o.GeneroItem,"
                        SQL = SQL & "CodigoServico = o.CodigoServico,"
                        SQL = SQL & "CodigoServicoPrestados = o.CodigoServicoPrestados,"
                        SQL = SQL & "OrigemMercadoria = o.OrigemMercadoria,"
                        SQL = SQL & "ContaContabil = o.ContaContabil,"
                        SQL = SQL & "ContaContabilEntradas = o.ContaContabilEntradas,"
                        SQL = SQL & "EX_IPI = o.EX_IPI,"
                        SQL = SQL & "Capitulo = o.Capitulo,"
                        SQL = SQL & "Item = o.Item,"
                        SQL = SQL & "IndicadorPropriedade = o.IndicadorPropriedade,"
                        SQL = SQL & "CnpjCpfPropriedade = o.CnpjCpfPropriedade,"
                        SQL = SQL & "ProdutoReferencialSPED = o.ProdutoReferencialSPED,"
                        SQL = SQL & "flagCombustivel = o.flagCombustivel,"
                        SQL = SQL & "cProdANP = o.cProdANP,"
                        SQL = SQL & "FormulacaoDireta = o.FormulacaoDireta,"
                        SQL = SQL & "DataCadastramento = o.DataCadastramento,"
                        ' Updated store rows are always stamped 'MelraVio'.
                        SQL = SQL & "UsuarioAlteracao = 'MelraVio',"
                        SQL = SQL & "DataAlteracaoTela = o.DataAlteracaoTela,"
                        SQL = SQL & "UsuarioAlteracaoTela = o.UsuarioAlteracaoTela,"
                        SQL = SQL & "DataAlteracaoRoboImpostos = o.DataAlteracaoRoboImpostos,"
                        SQL = SQL & "ArmazemSped = o.ArmazemSped,"
                        SQL = SQL & "DataCriacao = o.DataCriacao,"
                        SQL = SQL & "UsuarioCriacao = o.UsuarioCriacao,"
                        SQL = SQL & "Desativado = o.Desativado,"
                        SQL = SQL & "NaoSincBuffer = o.NaoSincBuffer,"
                        SQL = SQL & "FlagGenerico = o.FlagGenerico,"
                        SQL = SQL & "FlagControlaEstoque = o.FlagControlaEstoque,"
                        SQL = SQL & "Departamento = o.Departamento,"
                        SQL = SQL & "Setor = o.Setor,"
                        SQL = SQL & "Grupo = o.Grupo,"
                        SQL = SQL & "SubGrupo = o.SubGrupo,"
                        SQL = SQL & "Familia = o.Familia,"
                        SQL = SQL & "ProdutoEssencial = o.ProdutoEssencial,"
                        SQL = SQL & "ProdutoInsumoConsumoCreditoICMS = o.ProdutoInsumoConsumoCreditoICMS,"
                        SQL = SQL & "BloqueadoImpSped = o.BloqueadoImpSped"
                        SQL = SQL & " from #tProdutos o (nolock)"
                        ' The target is unaliased, so its full three-part name is used to
                        ' correlate it with the #tProdutos rows.
                        SQL = SQL & " where  o.cnpjcpfMandatorio = " & BaseProdutos & ".cnpjcpfMandatorio"
                        SQL = SQL & " and o.Produto = " & BaseProdutos & ".Produto"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)


                        Comando = "Executando 'INSERT Produtos' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        ' Adds only the pairs that are missing from the target. Together with the
                        ' update above this acts as an upsert: if P exists in the target it is
                        ' updated, and if Q is absent it is inserted.
                        SQL = "insert " & BaseProdutos & "("
                        SQL = SQL & "cnpjcpfMandatorio,"
                        SQL = SQL & "Produto,"
                        SQL = SQL & "CB,"
                        SQL = SQL & "Apelido,"
                        SQL = SQL & "QtdeUnitICMSValorPauta,"
                        SQL = SQL & "ProdutoRegistroSped,"
                        SQL = SQL & "descricao,"
                        SQL = SQL & "IgnorarDivergICMS,"
                        SQL = SQL & "DescricaoFiscal,"
                        SQL = SQL & "UnidadeEstoque,"
                        SQL = SQL & "UnidadeComercial,"
                        SQL = SQL & "FatorConvComercial,"
                        SQL = SQL & "TipoItem,"
                        SQL = SQL & "GeneroItem,"
                        SQL = SQL & "CodigoServico,"
                        SQL = SQL & "CodigoServicoPrestados,"
                        SQL = SQL & "OrigemMercadoria,"
                        SQL = SQL & "ContaContabil,"
                        SQL = SQL & "ContaContabilEntradas,"
                        SQL = SQL & "EX_IPI,"
                        SQL = SQL & "DataCadastramento,"
                        SQL = SQL & "UsuarioAlteracao,"
                        SQL = SQL & "DataAlteracaoTela,"
                        SQL = SQL & "UsuarioAlteracaoTela,"
                        SQL = SQL & "DataAlteracaoRoboImpostos,"
                        SQL = SQL & "Capitulo,"
                        SQL = SQL & "Item,"
                        SQL = SQL & "IndicadorPropriedade,"
                        SQL = SQL & "CnpjCpfPropriedade,"
                        SQL = SQL & "ProdutoReferencialSPED,"
                        SQL = SQL & "FlagCombustivel,"
                        SQL = SQL & "cProdANP,"
                        SQL = SQL & "FormulacaoDireta,"
                        SQL = SQL & "ArmazemSped,"
                        SQL = SQL & "DataCriacao,"
                        SQL = SQL & "UsuarioCriacao,"
                        SQL = SQL & "Desativado,"
                        SQL = SQL & "FlagGenerico,"
                        SQL = SQL & "FlagControlaEstoque,"
                        SQL = SQL & "Departamento,"
                        SQL = SQL & "Setor,"
                        SQL = SQL & "Grupo,"
                        SQL = SQL & "SubGrupo,"
                        SQL = SQL & "Familia,"
                        SQL = SQL & "ProdutoEssencial,"
                        SQL = SQL & "ProdutoInsumoConsumoCreditoICMS,"
                        SQL = SQL & "NaoSincBuffer )"
                        SQL = SQL & " select o.cnpjcpfMandatorio,"
                        SQL = SQL & "o.Produto,"
                        SQL = SQL & "o.CB,"
                        SQL = SQL & "o.Apelido,"
                        SQL = SQL & "o.QtdeUnitICMSValorPauta,"
                        SQL = SQL & "o.ProdutoRegistroSped,"
                        SQL = SQL & "o.descricao,"
                        SQL = SQL & "o.IgnorarDivergICMS,"
                        SQL = SQL & "o.DescricaoFiscal,"
                        SQL = SQL & "o.UnidadeEstoque,"
                        SQL = SQL & "o.UnidadeComercial,"
                        SQL = SQL & "o.FatorConvComercial,"
                        SQL = SQL & "o.TipoItem,"
                        SQL = SQL & "o.GeneroItem,"
                        SQL = SQL & "o.CodigoServico,"
                        SQL = SQL & "o.CodigoServicoPrestados,"
                        SQL = SQL & "o.OrigemMercadoria,"
                        SQL = SQL & "o.ContaContabil,"
                        SQL = SQL & "o.ContaContabilEntradas,"
                        SQL = SQL & "o.EX_IPI,"
                        SQL = SQL & "o.DataCadastramento,"
                        SQL = SQL & "'MelraVio',"
                        SQL = SQL & "o.DataAlteracaoTela,"
                        SQL = SQL & "o.UsuarioAlteracaoTela,"
                        SQL = SQL & "o.DataAlteracaoRoboImpostos,"
                        SQL = SQL & "o.Capitulo,"
                        SQL = SQL & "o.Item,"
                        SQL = SQL & "o.IndicadorPropriedade,"
                        SQL = SQL & "o.CnpjCpfPropriedade,"
                        SQL = SQL & "o.ProdutoReferencialSPED,"
                        SQL = SQL & "o.FlagCombustivel,"
                        SQL = SQL & "o.cProdANP,"
                        SQL = SQL & "o.FormulacaoDireta,"
                        SQL = SQL & "o.ArmazemSped,"
                        SQL = SQL & "o.DataCriacao,"
                        SQL = SQL & "o.UsuarioCriacao,"
                        SQL = SQL & "o.Desativado,"
                        SQL = SQL & "o.FlagGenerico,"
                        SQL = SQL & "o.FlagControlaEstoque,"
                        SQL = SQL & "o.Departamento,"
                        SQL = SQL & "o.Setor,"
                        SQL = SQL & "o.Grupo,"
                        SQL = SQL & "o.SubGrupo,"
                        SQL = SQL & "o.Familia,"
                        SQL = SQL & "o.ProdutoEssencial,"
                        SQL = SQL & "o.ProdutoInsumoConsumoCreditoICMS,"
                        SQL = SQL & "o.NaoSincBuffer "
                        SQL = SQL & " from #tProdutos o (nolock)"
                        SQL = SQL & " where not exists ( select 1 from " & BaseProdutos & " d (nolock)"
                        SQL = SQL & " where d.cnpjcpfMandatorio = o.cnpjcpfMandatorio"
                        SQL = SQL & " and d.Produto = o.Produto)"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        Comando = "Executando 'DELETE/INSERT ProdutosCB' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        ' Clears every target barcode row of a captured product, matched on
                        ' Produto regardless of cnpjcpfMandatorio, before reinserting. Barcodes
                        ' dropped at the source therefore disappear from the target too.
                        ' ProdutosCB.Produto refers to the target table by its own name.
                        SQL = "DELETE FROM " & BaseProdutosCB
                        SQL = SQL & " where exists (select 1 from #tProdutos p"
                        SQL = SQL & "               where p.Produto = ProdutosCB.Produto)"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        ' Distinct prevents exact duplicates in #tProdutosCB from being inserted
                        ' twice. The inserted rows are the whole snapshot, which already covers
                        ' only captured products.
                        SQL = "insert " & BaseProdutosCB & "("
                        SQL = SQL & "cnpjcpfMandatorio,"
                        SQL = SQL & "Produto,"
                        SQL = SQL & "CB,"
                        SQL = SQL & "FatorConvComercial )"
                        SQL = SQL & " select distinct o.cnpjcpfMandatorio,"
                        SQL = SQL & "o.Produto,"
                        SQL = SQL & "o.CB, "
                        SQL = SQL & "o.FatorConvComercial"
                        SQL = SQL & " from #tProdutosCB o (nolock)"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        Comando = "Executando 'DELETE/INSERT CadDepartamento' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        ' Each category table is replaced wholesale: every target row is deleted
                        ' and the source snapshot is inserted. A target-only entry is lost, and an
                        ' empty source table leaves the target table empty.
                        SQL = "DELETE FROM " & DepartamentoBase
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        SQL = "insert " & DepartamentoBase & "("
                        SQL = SQL & "Departamento,"
                        SQL = SQL & "Descricao )"
                        SQL = SQL & " select distinct o.Departamento,"
                        SQL = SQL & "o.Descricao"
                        SQL = SQL & " from #tCadDepartamento o (nolock)"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        Comando = "Executando 'DELETE/INSERT CadSetor' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        SQL = "DELETE FROM " & SetorBase
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        SQL = "insert " & SetorBase & "("
                        SQL = SQL & "Setor,"
                        SQL = SQL & "Descricao )"
                        SQL = SQL & " select distinct o.Setor,"
                        SQL = SQL & "o.Descricao"
                        SQL = SQL & " from #tCadSetor o (nolock)"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        Comando = "Executando 'DELETE/INSERT CadGrupo' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        SQL = "DELETE FROM " & GrupoBase
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        SQL = "insert " & GrupoBase & "("
                        SQL = SQL & "Grupo,"
                        SQL = SQL & "Descricao )"
                        SQL = SQL & " select distinct o.Grupo,"
                        SQL = SQL & "o.Descricao"
                        SQL = SQL & " from #tCadGrupo o (nolock)"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        Comando = "Executando 'DELETE/INSERT CadSubGrupo' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        SQL = "DELETE FROM " & SubGrupoBase
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        SQL = "insert " & SubGrupoBase & "("
                        SQL = SQL & "SubGrupo,"
                        SQL = SQL & "Descricao,"
                        SQL = SQL & "MakupCalculoEstoque )"
                        SQL = SQL & " select distinct o.SubGrupo,"
                        SQL = SQL & "o.Descricao,"
                        SQL = SQL & "o.MakupCalculoEstoque"
                        SQL = SQL & " from #tCadSubGrupo o (nolock)"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        Comando = "Executando 'DELETE/INSERT CadFamilia' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        SQL = "DELETE FROM " & FamiliaBase
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        SQL = "insert " & FamiliaBase & "("
                        SQL = SQL & "Familia,"
                        SQL = SQL & "Descricao )"
                        SQL = SQL & " select distinct o.Familia,"
                        SQL = SQL & "o.Descricao"
                        SQL = SQL & " from #tCadFamilia o (nolock)"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)


                        ' The commit comes before the tax sync, which runs on its own connection
                        ' built from this base's ConnectionStringBaseFilha.
                        objTran.Commit()

                        '------------------------------------------------------------------------------------
                        'procesando comando imposto
                        '------------------------------------------------------------------------------------
                        Comando = "Executando Funcao 'SincronizaImpostos3()' no Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        ' The same tax call as for the commanding base, now aimed at this target.
                        ' Its errors are logged and the loop moves on.
                        Sql1 = TabelaBasesSPED.Rows(iComando).Item("ConnectionStringBaseFilha").ToString.Trim
                        Try
                            Dim vProduto = New TORROREXFuncoes.Produtos("", "", Sql1)
                            Dim res = vProduto.SincronizaImpostos3(True, True, "MelraVio", True, "", Prods, Nothing)
                        Catch ex As Exception
                            Funcoes.GravaLogOperacao("", "", "Erro na SincronizaImpostos3() - " & ex.Message, ArquivoLogOperacao)
                        End Try

                        ' Writes 'R' for the Centralizador captured at the start of this target's
                        ' block.
                        AtualizaSemaforoSincSped(Caixa, "R", ArquivoLogOperacao)
                    End If
                Next iComando


                '--------------------------------------------------------------------------------------------------------------------
                '--INICIO DA SINCRONIZAÇÃO DE PRODUTOS POR CAUSA DAS MALDITAS VIEWS
                ' OBSERVAÇÃO .. ESSES COMANDOS AQUI ERA PARA CRIARMOS UMA STORED PROCEDURE.
                '--------------------------------------------------------------------------------------------------------------------
                'atualizacao direta de produtos para evitar sincronizacao por erros
                If ProcessandoMalditasViewsDormenia = True Then

                    ' Runs only when the flag is True and products were captured. It copies
                    ' between two fixed bracketed databases that do not come from TabelaBasesSPED,
                    ' reading the source Produtos directly rather than #tProdutos.
                    Comando = "Executando comando 'INSERT da Sincronização na LOJA 036 ' no Database."
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                    ' Inserts source pairs (cnpjcpfMandatorio, Produto) that are missing from the
                    ' destination. This includes columns absent from #tProdutos, such as
                    ' ValorRefVenda, DataVigencia and FlagJaUsadoSPED, and UsuarioAlteracao is
                    ' taken from the source row.
                    SQL = "insert into [11111111000111].dbo.Produtos "
                    SQL = SQL & "("
                    SQL = SQL & "cnpjcpfMandatorio,"
                    SQL = SQL & "Produto,"
                    SQL = SQL & "CB,"
                    SQL = SQL & "Apelido,"
                    SQL = SQL & "ValorRefVenda,"
                    SQL = SQL & "ProdutoRegistroSped,"
                    SQL = SQL & "Descricao,"
                    SQL = SQL & "DescricaoFiscal,"
                    SQL = SQL & "UnidadeEstoque,"
                    SQL = SQL & "UnidadeComercial,"
                    SQL = SQL & "FatorConvComercial,"
                    SQL = SQL & "TipoItem,"
                    SQL = SQL & "GeneroItem,"
                    SQL = SQL & "CodigoServico,"
                    SQL = SQL & "OrigemMercadoria,"
                    SQL = SQL & "ContaContabil,"
                    SQL = SQL & "ContaContabilEntradas,"
                    SQL = SQL & "EX_IPI,"
                    SQL = SQL & "DataCadastramento,"
                    SQL = SQL & "UsuarioAlteracao,"
                    SQL = SQL & "Capitulo,"
                    SQL = SQL & "Item,"
                    SQL = SQL & "DataVigencia,"
                    SQL = SQL & "DataCriacao,"
                    SQL = SQL & "UsuarioCriacao,"
                    SQL = SQL & "IndicadorPropriedade,"
                    SQL = SQL & "CnpjCpfPropriedade,"
                    SQL = SQL & "ProdutoReferencialSPED,"
                    SQL = SQL & "FlagCombustivel,"
                    SQL = SQL & "BloqueadoImpSPED,"
                    SQL = SQL & "cProdANP,"
                    SQL = SQL & "FormulacaoDireta,"
                    SQL = SQL & "Desativado,"
                    SQL = SQL & "NaoSincBuffer,"
                    SQL = SQL & "IgnorarDivergICMS,"
                    SQL = SQL & "ArmazemSped,"
                    SQL = SQL & "FlagGenerico,"
                    SQL = SQL & "FlagControlaEstoque,"
                    SQL = SQL & "Departamento,"
                    SQL = SQL & "Setor,"
                    SQL = SQL & "Grupo,"
                    SQL = SQL & "SubGrupo,"
                    SQL = SQL & "Familia,"
                    SQL = SQL & "FlagJaUsadoSPED,"
                    SQL = SQL & "ProdutoInsumoConsumoCreditoICMS,"
                    SQL = SQL & "QtdeUnitICMSValorPauta,"
                    SQL = SQL & "ProdutoEssencial) "
                    SQL = SQL & "select	orig.cnpjcpfMandatorio,"
                    SQL = SQL & "orig.Produto,"
                    SQL = SQL & "orig.CB,"
                    SQL = SQL & "orig.Apelido,"
                    SQL = SQL & "orig.ValorRefVenda,"
                    SQL = SQL & "orig.ProdutoRegistroSped,"
                    SQL = SQL & "orig.Descricao,"
                    SQL = SQL & "orig.DescricaoFiscal,"
                    SQL = SQL & "orig.UnidadeEstoque,"
                    SQL = SQL & "orig.UnidadeComercial,"
                    SQL = SQL & "orig.FatorConvComercial,"
                    SQL = SQL & "orig.TipoItem,"
                    SQL = SQL & "orig.GeneroItem,"
                    SQL = SQL & "orig.CodigoServico,"
                    SQL = SQL & "orig.OrigemMercadoria,"
                    SQL = SQL & "orig.ContaContabil,"
                    SQL = SQL & "orig.ContaContabilEntradas,"
                    SQL = SQL & "orig.EX_IPI,"
                    SQL = SQL & "orig.DataCadastramento,"
                    SQL = SQL & "orig.UsuarioAlteracao,"
                    SQL = SQL & "orig.Capitulo,"
                    SQL = SQL & "orig.Item,"
                    SQL = SQL & "orig.DataVigencia,"
                    SQL = SQL & "orig.DataCriacao,"
                    SQL = SQL & "orig.UsuarioCriacao,"
                    SQL = SQL & "orig.IndicadorPropriedade,"
                    SQL = SQL & "orig.CnpjCpfPropriedade, "
                    ' ProdutoReferencialSPED is kept only when the value appears in a view reached
                    ' through a four-part linked-server name; otherwise '' is written. For
                    ' example, a count of 1 keeps the source value and a count of 0 writes ''.
                    SQL = SQL & "ProdutoReferencialSPED	= Case	when (select count(*) from BRANCO.MYGASGER.dbo.vEFDMatrizProdutoRefUnicos v (NOLOCK) where v.Produto =  orig.ProdutoReferencialSPED) > 0 then  orig.ProdutoReferencialSPED "
                    SQL = SQL & "Else '' "
                    SQL = SQL & "end, "
                    SQL = SQL & "orig.FlagCombustivel,"
                    SQL = SQL & "orig.BloqueadoImpSPED,"
                    SQL = SQL & "orig.cProdANP,"
                    SQL = SQL & "orig.FormulacaoDireta,"
                    SQL = SQL & "orig.Desativado,"
                    SQL = SQL & "orig.NaoSincBuffer,"
                    SQL = SQL & "orig.IgnorarDivergICMS,"
                    SQL = SQL & "orig.ArmazemSped,"
                    SQL = SQL & "orig.FlagGenerico,"
                    SQL = SQL & "orig.FlagControlaEstoque,"
                    SQL = SQL & "orig.Departamento,"
                    SQL = SQL & "orig.Setor,"
                    SQL = SQL & "orig.Grupo,"
                    SQL = SQL & "orig.SubGrupo,"
                    SQL = SQL & "orig.Familia,"
                    SQL = SQL & "orig.FlagJaUsadoSPED,"
                    SQL = SQL & "orig.ProdutoInsumoConsumoCreditoICMS,"
                    SQL = SQL & "orig.QtdeUnitICMSValorPauta,"
                    SQL = SQL & "orig.ProdutoEssencial "
                    SQL = SQL & "from	[22222222000122].dbo.Produtos orig (nolock) "
                    SQL = SQL & "where	not exists (select 1 from [11111111000111].dbo.Produtos dest (nolock) "
                    SQL = SQL & "where(dest.cnpjcpfMandatorio = orig.cnpjcpfMandatorio) "
                    SQL = SQL & "and		dest.Produto			= orig.Produto )"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    Comando = "FIM do comando 'INSERT da Sincronização na LOJA 036 ' no Database."
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)
                    Volumetria.PegaRowCount(cmd, 1)


                    Comando = "Executando o comando 'UPDATE da Sincronização na LOJA 036 ' no Database."
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)
                    ' Refreshes destination rows matched on both key columns. The
                    ' DataCadastramento >= UltimaSincProdutos filter is applied here whatever
                    ' SempreSincronizarTodoCadastro holds. ProdutoReferencialSPED is not in the
                    ' SET list and keeps its destination value, while Ficha is set here although
                    ' the insert does not supply it.
                    SQL = "update	[11111111000111].dbo.Produtos "
                    SQL = SQL & "set CB					= orig.CB,"
                    SQL = SQL & "Apelido				= orig.Apelido,"
                    SQL = SQL & "ValorRefVenda			= orig.ValorRefVenda,"
                    SQL = SQL & "ProdutoRegistroSped	= orig.ProdutoRegistroSped,"
                    SQL = SQL & "Descricao				= orig.Descricao,"
                    SQL = SQL & "DescricaoFiscal		= orig.DescricaoFiscal,"
                    SQL = SQL & "UnidadeEstoque			= orig.UnidadeEstoque,"
                    SQL = SQL & "UnidadeComercial		= orig.UnidadeComercial,"
                    SQL = SQL & "FatorConvComercial		= orig.FatorConvComercial,"
                    SQL = SQL & "TipoItem				= orig.TipoItem,"
                    SQL = SQL & "GeneroItem				= orig.GeneroItem,"
                    SQL = SQL & "CodigoServico			= orig.CodigoServico,"
                    SQL = SQL & "OrigemMercadoria		= orig.OrigemMercadoria,"
                    SQL = SQL & "ContaContabil			= orig.ContaContabil,"
                    SQL = SQL & "ContaContabilEntradas	= orig.ContaContabilEntradas,"
                    SQL = SQL & "EX_IPI					= orig.EX_IPI,"
                    SQL = SQL & "DataCadastramento		= orig.DataCadastramento,"
                    ' Unlike the store copy, this keeps the source UsuarioAlteracao rather than
                    ' stamping 'MelraVio'.
                    SQL = SQL & "UsuarioAlteracao		= orig.UsuarioAlteracao,"
                    SQL = SQL & "Capitulo				= orig.Capitulo,"
                    SQL = SQL & "Item					= orig.Item,"
                    SQL = SQL & "DataVigencia			= orig.DataVigencia,"
                    SQL = SQL & "DataCriacao			= orig.DataCriacao,"
                    SQL = SQL & "UsuarioCriacao			= orig.UsuarioCriacao,"
                    SQL = SQL & "IndicadorPropriedade	= orig.IndicadorPropriedade,"
                    SQL = SQL & "CnpjCpfPropriedade		= orig.CnpjCpfPropriedade,"
                    SQL = SQL & "FlagCombustivel		= orig.FlagCombustivel,"
                    SQL = SQL & "BloqueadoImpSPED		= orig.BloqueadoImpSPED,"
                    SQL = SQL & "cProdANP				= orig.cProdANP,"
                    SQL = SQL & "FormulacaoDireta		= orig.FormulacaoDireta,"
                    SQL = SQL & "Desativado				= orig.Desativado,"
                    SQL = SQL & "NaoSincBuffer			= orig.NaoSincBuffer,"
                    SQL = SQL & "IgnorarDivergICMS		= orig.IgnorarDivergICMS,"
                    SQL = SQL & "ArmazemSped			= orig.ArmazemSped,"
                    SQL = SQL & "FlagGenerico			= orig.FlagGenerico,"
                    SQL = SQL & "FlagControlaEstoque	= orig.FlagControlaEstoque,"
                    SQL = SQL & "Ficha					= orig.Ficha,"
                    SQL = SQL & "Departamento			= orig.Departamento,"
                    SQL = SQL & "Setor					= orig.Setor,"
                    SQL = SQL & "Grupo					= orig.Grupo,"
                    SQL = SQL & "SubGrupo				= orig.SubGrupo,"
                    SQL = SQL & "Familia				= orig.Familia,"
                    SQL = SQL & "FlagJaUsadoSPED		= orig.FlagJaUsadoSPED,"
                    SQL = SQL & "ProdutoInsumoConsumoCreditoICMS = orig.ProdutoInsumoConsumoCreditoICMS,"
                    SQL = SQL & "QtdeUnitICMSValorPauta	= orig.QtdeUnitICMSValorPauta,"
                    SQL = SQL & "ProdutoEssencial		= orig.ProdutoEssencial "
                    SQL = SQL & "from	    [22222222000122].dbo.Produtos orig (nolock) "
                    SQL = SQL & "where	    orig.cnpjcpfMandatorio	    = [11111111000111].dbo.Produtos.cnpjcpfMandatorio "
                    SQL = SQL & "and		orig.Produto			= [11111111000111].dbo.Produtos.Produto "
                    SQL = SQL & "and		orig.DataCadastramento >= " & Funcoes.aspas(Format(UltimaSincProdutos, "yyyy/MM/dd HH:mm:ss"))


                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Comando = "Fim do comando 'UPDATE da Sincronização na LOJA 036 ' no Database."
                    Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)
                    Volumetria.PegaRowCount(cmd, 1)

                End If
                '--------------------------------------------------------------------------------------------------------------------
                '--FIM       DA SINCRONIZAÇÃO DE PRODUTOS POR CAUSA DAS MALDITAS VIEWS
                '--------------------------------------------------------------------------------------------------------------------


                Comando = "Executando comando 'DELETE/INSERT R0205 ' nos Databases Destinos."
                ' Each target gets its own transaction for R0205. Rows whose COD_ITEM appears in
                ' the snapshot are deleted and the snapshot is reinserted. If item P has two rows
                ' in the target and one at the source, one row remains.
                Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)
                For iComando = 0 To TabelaBasesSPED.Rows.Count - 1
                    If TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim <> BaseSPEDComandando Then

                        BaseR0205 = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.R0205"

                        Comando = "Executando Database " & TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim
                        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

                        objTran = DB.BeginTransaction
                        cmd.Transaction = objTran
                        SQL = "delete " & BaseR0205 & " with (rowlock)"
                        SQL = SQL & " where exists ( select 1 from #tR0205 o (nolock)"
                        ' R0205.COD_ITEM names the target table by its own name, since the delete
                        ' has no alias.
                        SQL = SQL & " where o.COD_ITEM = R0205.COD_ITEM )"
                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)


                        SQL = "insert " & BaseR0205 & " ("
                        SQL = SQL & "Ano,"
                        SQL = SQL & "Mes,"
                        SQL = SQL & "CaixaEntrada,"
                        SQL = SQL & "COD_ITEM,"
                        SQL = SQL & "COD_ITEM_ANT,"
                        SQL = SQL & "DESCRICAO,"
                        SQL = SQL & "DESCRICAO_ANT,"
                        SQL = SQL & "DT_INI,"
                        SQL = SQL & "DT_FIM)"
                        SQL = SQL & " select o.Ano,"
                        SQL = SQL & "o.Mes,"
                        SQL = SQL & "o.CaixaEntrada,"
                        SQL = SQL & "o.COD_ITEM,"
                        SQL = SQL & "o.COD_ITEM_ANT,"
                        SQL = SQL & "o.DESCRICAO,"
                        SQL = SQL & "o.DESCRICAO_ANT,"
                        SQL = SQL & "o.DT_INI,"
                        SQL = SQL & "o.DT_FIM"
                        ' The NomeDatabaseSPED tag of #tR0205 is left out, so only the nine R0205
                        ' columns are written.
                        SQL = SQL & " from #tR0205 o (nolock)"

                        cmd.CommandText = SQL
                        cmd.ExecuteNonQuery()
                        Volumetria.PegaRowCount(cmd, 1)

                        objTran.Commit()

                    End If
                Next iComando

                Comando = "Marcando a Produtos_Log o SINC = 'S'"
                Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)
            End If

            ' Runs whether or not products were captured. Only the commanding base's Produtos_Log
            ' is updated, setting SINC = 'S' on every log row whose Produto is in #tProdutos_Log.
            For iComando = 0 To TabelaBasesSPED.Rows.Count - 1
                ProdutosLog = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.Produtos_Log"

                '--Entrando para atualizar so na base que está sendo Identificado o Produto Excluido ------------------------------------
                If TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim = BaseSPEDComandando Then

                    ' Unlike the earlier filter, this matches on Produto alone, so all of that
                    ' product's log rows in the base are marked, not just those with action 'E'.
                    SQL = "update " & ProdutosLog & " with (rowlock)"
                    SQL = SQL & " set SINC = 'S'"
                    SQL = SQL & " where exists ( select 1 from #tProdutos_Log o (nolock)"
                    SQL = SQL & " where o.Produto = " & ProdutosLog & ".Produto"
                    SQL = SQL & " )"
                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()
                    Volumetria.PegaRowCount(cmd, 1)

                End If
            Next iComando

            Comando = "Atualizar a flagJaUsadoSPED = 'S' na Tabela Produtos"
            Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

            ' Every base, including the commanding one, gets flagJaUsadoSPED = 'S' for each #tMarc
            ' pair. A flag set in one base thereby reaches all bases that hold the same pair.
            For iComando = 0 To TabelaBasesSPED.Rows.Count - 1
                BaseProdutos = TabelaBasesSPED.Rows(iComando).Item("NomeDatabaseSPED").ToString.Trim & ".dbo.Produtos"
                SQL = "update " & BaseProdutos & " with (rowlock)"
                SQL = SQL & " set flagJaUsadoSPED = 'S'"
                SQL = SQL & " where exists ( select 1 from #tMarc o (nolock)"
                SQL = SQL & " where o.cnpjcpfMandatorio = " & BaseProdutos & ".cnpjcpfMandatorio"
                SQL = SQL & " and o.Produto = " & BaseProdutos & ".Produto"
                SQL = SQL & " )"
                cmd.CommandText = SQL
                cmd.ExecuteNonQuery()
                Volumetria.PegaRowCount(cmd, 1)
            Next iComando

            ' Reached only when no statement above threw. The explicit close here and the one in
            ' Finally both check the state first, so closing twice does no harm.
            ExecutouRotinaComSucesso = True
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        Catch ex As Exception
            ' After Commit, an OleDbTransaction's Connection is Nothing. The rollback therefore
            ' fires only for a transaction that was begun but not yet committed.
            If Not objTran Is Nothing AndAlso Not objTran.Connection Is Nothing Then
                objTran.Rollback()
            End If
            ' The message includes the SQL text that was current when the exception occurred,
            ' which identifies the failing step.
            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro Banco de Dados: " & ex.Message & "  -  SQL: " & SQL, ArquivoLogOperacao)
        Finally
            ' Runs on both success and failure. A later call reopens the connection and creates
            ' the #tables afresh.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
        End Try
        '------------------------------------------------------------------------------------------------------
        Return ExecutouRotinaComSucesso
    End Function

    ''' <summary>
    ''' Sets SemaforoSincSped to COR on the TORROREXCentralizador row whose Identificacao equals
    ''' Centralizador. SincProduto2 passes 'G' before a base's work and 'R' after it. The method
    ''' opens and closes its own connection, and it logs failures instead of throwing them, so a
    ''' semaphore error never stops the sync.
    ''' </summary>
    Private Sub AtualizaSemaforoSincSped(ByVal Centralizador As String, ByVal COR As String, ByVal ArquivoLogOperacao As String)
        '--Entrando para atualizar o semáforo das bases do Comando para VERDE ou VEMELHO.
        Dim DBMYGASGER As New OleDb.OleDbConnection
        ' The connection and command are local, so this update is independent of DB, of cmd and of
        ' any open transaction.
        Dim cmdMYGASGER As New OleDb.OleDbCommand
        ' 'G' is logged as " (VERDE)" and any other value as "( VERMELHO)", followed by the
        ' Centralizador value.
        Dim Comando As String = "Atualizando SemaforoSincSped: " & COR & IIf(COR = "G", " (VERDE)", "( VERMELHO)") & " - Centralizador: & " & Centralizador
        Funcoes.GravaLogOperacao("", "", Comando, ArquivoLogOperacao)

        DBMYGASGER.ConnectionString = ConnectionStringMYGASGER
        cmdMYGASGER.Connection = DBMYGASGER
        Try

            If DBMYGASGER.State = ConnectionState.Closed Then
                DBMYGASGER.Open()
            End If

            ' This assigns the shared SQL field, replacing whatever statement SincProduto2 had
            ' built before this call.
            SQL = "update TORROREXCentralizador set "
            SQL = SQL + " SemaforoSincSped = ?"
            SQL = SQL + " where Identificacao = ?"
            cmdMYGASGER.CommandText = SQL
            ' OleDb binds ? markers by position and ignores the parameter names. COR must be added
            ' first and Centralizador second to match the SET and WHERE order.
            cmdMYGASGER.Parameters.AddWithValue("@SemaforoSincSped", COR)
            cmdMYGASGER.Parameters.AddWithValue("@Identificacao", Centralizador)
            cmdMYGASGER.ExecuteNonQuery()
            cmdMYGASGER.Parameters.Clear()
            Volumetria.PegaRowCount(cmdMYGASGER, 1)

        Catch ex As Exception
            ' The exception is logged together with the SQL text and not rethrown, so the caller
            ' goes on as if the update had succeeded.
            Funcoes.GravaLogOperacao("", CaixaEntradaBaseRelacionaProduto, "Erro ao Atualizar o SemaforoSincSped: " & ex.Message & "  -  SQL: " & SQL, ArquivoLogOperacao)
        Finally
            ' The local connection is closed on both paths, whether or not the update ran.
            If DBMYGASGER.State = ConnectionState.Open Then
                DBMYGASGER.Close()
            End If
        End Try

    End Sub


End Class
