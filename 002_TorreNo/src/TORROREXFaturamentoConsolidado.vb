' Builds a monthly consolidated tax and billing summary for the identifiers selected in
' lstCaixasEntrada, shows it in the dtg grid and can export it to Excel. Load reads the tax flags
' for the caller's CaixaEntrada, fills the list from the TabelaBasesSPED table and sets
' txtCompetencia to the first day of the current month. btnRefresh_Click turns each selected list
' entry into a database name and inserts one zeroed #TempCalc row per identifier in that database.
' It then fills the row's columns with one UPDATE per column, appends a TOTAL: row and binds a
' labelled select to the grid. All statements run through the shared DB connection, because the
' temp tables exist only on that session.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Public Class TORROREXFaturamentoConsolidado
    ''' <summary>
    ''' Shared helper instance used for quoting values (aspas), formatting dates (SQLDate), loading
    ''' base lists, reading tax flags and exporting the grid.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Public TSPED As String = "N"                                    'Origem da chamada para o Form (Caixa de Entrada ou TESTE do SPED)
    ''' <summary>
    ''' Set by the caller before the form loads and read in Load for the tax flags and the base
    ''' list. btnRefresh_Click reuses it as the current identifier while looping, so after a refresh
    ''' it holds the last identifier processed, not the caller's value.
    ''' </summary>
    Public CaixaEntrada As String = ""

    ''' <summary>
    ''' Filled through RecuperaFlagsTributarias in Load, together with the fields down to
    ''' VincularCaixaEntradaProdutosCB. Of these, btnRefresh_Click reads UF, which it passes as the
    ''' fourth argument of every Fn_C190s call.
    ''' </summary>
    Dim RegimeTributario As String = ""
    Dim UF As String = ""
    Dim RegimeEspecialICMS As String = ""
    Dim RegimeEspecialICMSDePara As String = ""
    Dim RegimeEspecialICMS2 As String = ""
    Dim RegimeBenefEspICMS As String = ""
    Dim CodContribuicao As String = ""
    Dim VincularCaixaEntradaProdutosCB As String = ""
    ''' <summary>
    ''' Connection string handed to the Funcoes list helpers and to
    ''' PopulaTabelaCentralizadoresBasesFilhas. The caller sets it before Load.
    ''' </summary>
    Public MySettingsConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Connection string for DB in btnRefresh_Click and for RecuperaFlagsTributarias in Load. The
    ''' per-base databases are reached from it with three-part names such as [Base].dbo.E110, so
    ''' they must be on the same server.
    ''' </summary>
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    ''' <summary>
    ''' Compared with CaixaEntrada in Load. When it is filled and differs, the form reports the
    ''' mismatch and closes.
    ''' </summary>
    Dim CaixaEntradaBaseRelacionaProduto As String
    Dim ConnectionStringSPEDOrigem As String = ""
    Dim Dormenia As Boolean = False
    Public MySettingsValidaNCM As String = ""                       'Verifica se as NCM devem ser validadas

    Dim UsarBaseFisicaSPED As Boolean = False
    ''' <summary>
    ''' Passed to PopulaTabelaCentralizadoresBasesFilhas in Load. The caller sets it.
    ''' </summary>
    Public UsuarioLogin As String = ""


    ''' <summary>
    ''' One connection shared by every statement of btnRefresh_Click. It is opened there and closed
    ''' in its Finally block, and #TempCalc and #t1100_1500 exist only inside this connection's
    ''' session.
    ''' </summary>
    Dim DB As New OleDbConnection
    ''' <summary>
    ''' Reused for each CREATE, INSERT and UPDATE and as the adapter's select command; only
    ''' CommandText changes between them.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim Adapter As New OleDbDataAdapter
    ''' <summary>
    ''' Holds TabelaBasesSPED, the table of bases that Load lists in lstCaixasEntrada.
    ''' </summary>
    Dim DataSet As New DataSet
    ''' <summary>
    ''' Result set bound to dtg. btnRefresh_Click replaces it with a new DataSet on each run, so
    ''' Fill does not append to the previous result.
    ''' </summary>
    Dim dtExibicao As New DataSet

    ''' <summary>
    ''' Rebuilds the grid for the selected list entries and the month in txtCompetencia. The work
    ''' runs in a fixed order: create the scratch tables, then for each selected database insert one
    ''' zeroed row per identifier and fill its columns, then add the TOTAL: row, then select with
    ''' display names. Later updates read earlier columns (COL3 from COL1 and COL2, COL17 from COL13
    ''' to COL16, COL44 and COL45 from COL41), so those statements must keep their order.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' With nothing selected, the loop would build an empty #TempCalc and the grid would show a
        ' TOTAL: row alone.
        If lstCaixasEntrada.SelectedItems.Count = 0 Then
            MsgBox("Nenhuma Caixa de Entrada Selecionada.", MsgBoxStyle.Exclamation, "ERRO")
            Exit Sub
        End If

        Dim SQL As String = ""

        Dim cmdTemp As New OleDbCommand
        Dim DTsTemp As OleDbDataReader
        ' List entries are the name, a hyphen and the identifier (see Load), so the identifier is
        ' the text after the last hyphen.
        Dim BaseFindDelim As Char() = {"-"}
        Dim Base As String

        Try

            ' A fresh DataSet for each run. If anything below throws before binding, dtg stays
            ' bound to the previous DataSet and keeps showing the last result.
            dtExibicao = New DataSet

            ' All SQL runs on the CENTRALIZADOR server. The database of each selected entry is
            ' addressed by name inside the statements.
            DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR

            If DB.State = ConnectionState.Closed Then DB.Open()
            cmd.Connection = DB
            ' A timeout of 0 disables the command timeout, so a long consolidation over many
            ' identifiers waits instead of failing.
            cmd.CommandTimeout = 0
            cmdTemp.Connection = DB
            ' cmdTemp reads identifiers while cmd runs the updates on the same connection, so the
            ' reader in the loop stays open during those statements.
            cmdTemp.CommandTimeout = 0

            ' #TempCalc holds one row per identifier, with 48 decimal(12,2) columns after the
            ' identifier and name. The columns are not in numeric order (COL25, COL26 and COL30
            ' sit before COL15), and the per-identifier INSERT has no column list, so its select
            ' must give values in exactly this order. decimal(12,2) holds at most
            ' 9,999,999,999.99; a larger sum raises an overflow that ends in the Catch message.
            SQL = "Create table #TempCalc ("
            SQL += "   CaixaEntrada char(14), "
            SQL += "   Nome Char(60),"
            SQL += "   COL1 decimal(12, 2),"
            SQL += "   COL2 decimal(12, 2),"
            SQL += "   COL3 decimal(12, 2),"
            SQL += "   COL4 decimal(12, 2),"
            SQL += "   COL5 decimal(12, 2),"
            SQL += "   COL6 decimal(12, 2),"
            SQL += "   COL7 decimal(12, 2),"
            SQL += "   COL8 decimal(12, 2),"
            SQL += "   COL9 decimal(12, 2),"
            SQL += "   COL10 decimal(12, 2),"
            SQL += "   COL11 decimal(12, 2),"
            SQL += "   COL12 decimal(12, 2),"
            SQL += "   COL13 decimal(12, 2),"
            SQL += "   COL14 decimal(12, 2),"
            SQL += "   COL25 decimal(12, 2),"
            SQL += "   COL26 decimal(12, 2),"
            SQL += "   COL30 decimal(12, 2),"
            SQL += "   COL15 decimal(12, 2),"
            SQL += "   COL27 decimal(12, 2),"
            SQL += "   COL28 decimal(12, 2),"
            SQL += "   COL29 decimal(12, 2),"
            SQL += "   COL16 decimal(12, 2),"
            SQL += "   COL17 decimal(12, 2),"
            SQL += "   COL18 decimal(12, 2),"
            SQL += "   COL19 decimal(12, 2),"
            SQL += "   COL20 decimal(12, 2),"
            SQL += "   COL21 decimal(12, 2),"
            SQL += "   COL22 decimal(12, 2),"
            SQL += "   COL23 decimal(12, 2),"
            SQL += "   COL24 decimal(12, 2), "
            SQL += "   COL31 decimal(12, 2), "
            SQL += "   COL32 decimal(12, 2), "
            SQL += "   COL33 decimal(12, 2), "
            SQL += "   COL34 decimal(12, 2), "
            SQL += "   COL35 decimal(12, 2), "
            SQL += "   COL36 decimal(12, 2), "
            SQL += "   COL37 decimal(12, 2), "
            SQL += "   COL38 decimal(12, 2), "
            SQL += "   COL39 decimal(12, 2), "
            SQL += "   COL40 decimal(12, 2), "
            SQL += "   COL41 decimal(12, 2), "
            SQL += "   COL42 decimal(12, 2), "
            SQL += "   COL43 decimal(12, 2), "
            SQL += "   COL44 decimal(12, 2), "
            SQL += "   COL45 decimal(12, 2), "
            SQL += "   COL46 decimal(12, 2), "
            SQL += "   COL47 decimal(12, 2), "
            SQL += "   COL48 decimal(12, 2)  "
            SQL += "   ) "

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Scratch table for credit balances. It is truncated and refilled before COL6 to COL8
            ' and again before COL10 to COL12, so it never carries values from one set to the
            ' other.
            SQL = "Create table #t1100_1500 (SaldoTransportar decimal(12,2), ValorEfetivoUtilizado decimal(12,2), ValorDisponivel decimal(12,2))"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Each selected entry names one database. The passes run in selection order and all
            ' append to the same #TempCalc.
            For i As Integer = 0 To lstCaixasEntrada.SelectedItems.Count - 1
                ' Splits the list text on '-' and keeps the last piece, trimmed. Example: 'LOJA
                ' NORTE' padded to 40 characters, then '-', then '12345678000190' padded to 20,
                ' gives Base = '12345678000190'. A hyphen in the name does no harm, but a hyphen
                ' inside the identifier would leave only the part after it.
                Base = lstCaixasEntrada.SelectedItems(i).ToString.Split(BaseFindDelim)(lstCaixasEntrada.SelectedItems(i).ToString.Split(BaseFindDelim).Length - 1).Trim

                ' Base is used as a database name, so it must match a database on the server.
                SQL = " SELECT Identificacao FROM [" & Base & "].dbo.TORROREXCaixaEntrada"
                cmdTemp.CommandText = SQL
                DTsTemp = cmdTemp.ExecuteReader


                ' One #TempCalc row is added for every row of TORROREXCaixaEntrada in this
                ' database, with no filter. All the updates that follow are then run once per row.
                While DTsTemp.Read
                    ' Overwrites the form field; the updates below use it to target the row just
                    ' inserted.
                    CaixaEntrada = DTsTemp("Identificacao").ToString
                    ' Positional insert of the identifier, its Nome and 48 zeros. The aliases are
                    ' only labels, so the value order must follow the CREATE TABLE order. Every
                    ' TORROREXCaixaEntrada row that carries this identifier is copied.
                    SQL = "   INSERT INTO #TempCalc"
                    SQL += " select	CaixaEntrada = c.Identificacao, "
                    SQL += "   c.Nome,"
                    SQL += "   COL1 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL2 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL3 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL4 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL5 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL6 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL7 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL8 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL9 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL10 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL11 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL12 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL13 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL14 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL25 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL26 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL30 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL15 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL27 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL28 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL29 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL16 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL17 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL18 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL19 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL20 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL21 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL22 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL23 = convert(decimal(12, 2), '0.00'),"
                    SQL += "   COL24 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL31 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL32 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL33 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL34 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL35 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL36 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL37 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL38 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL39 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL40 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL41 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL42 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL43 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL44 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL45 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL46 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL47 = convert(decimal(12, 2), '0.00'), "
                    SQL += "   COL48 = convert(decimal(12, 2), '0.00')  "
                    SQL += "   from	[" & Base & "].dbo.TORROREXCaixaEntrada c"
                    SQL += "   where   Identificacao = " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL1
                    SQL = "update	#TempCalc"
                    ' Sums VL_OPR of C190 rows with ind_oper '0' and a listed CFOP. ind_oper '1'
                    ' rows add 0.00, and any other row gives NULL, which SUM skips. Example: rows
                    ' (0, 1102, 100.00), (0, 1556, 40.00) and (1, 5102, 30.00) give 100.00. With
                    ' no matching rows the subquery is NULL and isnull stores 0.00. Model '65'
                    ' rows are left out here; COL15 and COL29 take only those.
                    SQL += " SET		COL1 = isnull((	SELECT sum(	case	when	c190.ind_oper = '1' then '0.00'"
                    SQL += " 										when	c190.ind_oper = '0' and c190.CFOP IN ('1102','1403','1910','1121','2102','2403','2910','2121') then c190.VL_OPR end)"
                    ' Fn_C190s is a table function of the current base, called with the
                    ' identifier, year, month and UF as quoted values. Its rows are still filtered
                    ' again by CaixaEntrada, Ano and Mes below.
                    SQL += " 					from	[" & Base & "].dbo.Fn_C190s (" & Funcoes.aspas(CaixaEntrada) & "," & Funcoes.aspas(txtCompetencia.Value.Year) & "," & Funcoes.aspas(txtCompetencia.Value.Month) & "," & Funcoes.aspas(UF) & ") C190"
                    SQL += " 					where	C190.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += " 					and		C190.Ano = " & txtCompetencia.Value.Year
                    SQL += " 					and		C190.Mes = " & txtCompetencia.Value.Month
                    SQL += " 					and		C190.COD_MOD NOT IN ('65')"
                    SQL += " 					group by c190.CaixaEntrada, C190.Ano, C190.Mes"
                    SQL += " 				), '0.00')"
                    ' Only identifiers that also exist in this base's RFDCAIXAENTRADA get a value;
                    ' the others keep the 0.00 inserted above. The same guard recurs in most of
                    ' the updates below.
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    ' Limits the update to the row just inserted, so earlier rows are not
                    ' recomputed on every pass.
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL2
                    SQL = "update	#TempCalc"
                    ' Same pattern as COL1 with a second CFOP list. The result is the amount
                    ' subtracted in COL3.
                    SQL += " SET		COL2 = isnull((	SELECT sum(	case	when	c190.ind_oper = '1' then '0.00'"
                    SQL += "										when	c190.ind_oper = '0' and c190.CFOP IN ('1202', '1411', '1209', '2202', '2411', '2209') then c190.VL_OPR end)"
                    SQL += "					from	[" & Base & "].dbo.Fn_C190s (" & Funcoes.aspas(CaixaEntrada) & "," & Funcoes.aspas(txtCompetencia.Value.Year) & "," & Funcoes.aspas(txtCompetencia.Value.Month) & "," & Funcoes.aspas(UF) & ") C190"
                    SQL += "					where	C190.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		C190.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		C190.Mes = " & txtCompetencia.Value.Month
                    SQL += " 					and		C190.COD_MOD NOT IN ('65')"
                    SQL += "					group by c190.CaixaEntrada, C190.Ano, C190.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL3
                    SQL = "update	#TempCalc"
                    ' No WHERE clause, so COL3 is recomputed on every #TempCalc row, including
                    ' rows from earlier passes. This gives the same values again as long as COL1
                    ' and COL2 are unchanged, and the TOTAL: row does not exist yet. Example: COL1
                    ' 1,000.00 and COL2 150.00 give 850.00.
                    SQL += " SET		COL3 = COL1 - COL2"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL4
                    SQL = "update	#TempCalc"
                    ' Total of E110.VL_TOT_CREDITOS for the identifier and month, or 0.00 when
                    ' E110 has no row.
                    SQL += " SET		COL4 = ISNULL(	(select sum(E110.VL_TOT_CREDITOS) "
                    SQL += "						from	[" & Base & "].dbo.E110"
                    SQL += "						where	E110.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E110.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E110.Mes = " & txtCompetencia.Value.Month
                    SQL += "						group by E110.CaixaEntrada, E110.Ano, E110.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL5	Buffer_Pis.VL_CRED CRED_DISP_PER_INI GERAL
                    SQL = "update	#TempCalc"
                    ' The CASE compares the row's identifier with the database name, so only the
                    ' row whose identifier equals Base gets the M100 sum of VL_CRED -
                    ' VL_AJUS_REDUC for the month; every other identifier in this base gets 0.00.
                    ' The char(14) column compares equal despite its trailing padding. There is no
                    ' isnull, so with no M100 rows the matching row stores NULL, which the grid
                    ' shows blank.
                    SQL += " SET		COL5 = (	SELECT	" & "case when #TempCalc.CaixaEntrada = '" & Base & "' then SUM(VL_CRED - VL_AJUS_REDUC) else '0.00' end "
                    SQL += " 	                    from [" & Base & "].dbo.M100 c (readpast)"
                    SQL += " 	                    where	c.Ano					= " & txtCompetencia.Value.Year
                    SQL += " 	                    and		c.Mes					= " & txtCompetencia.Value.Month
                    SQL += " 	                )"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL9
                    SQL = "update	#TempCalc"
                    ' Same rule as COL5 over M500, but without the identifier filter. It rewrites
                    ' COL9 on every #TempCalc row whose identifier is in this base's
                    ' RFDCAIXAENTRADA, with the same result each time.
                    SQL += " SET		COL9 = (	SELECT	" & "case when #TempCalc.CaixaEntrada = '" & Base & "' then SUM(VL_CRED - VL_AJUS_REDUC) else '0.00' end "
                    SQL += " 	                    from [" & Base & "].dbo.M500 c (readpast)"
                    SQL += " 	                    where	c.Ano					= " & txtCompetencia.Value.Year
                    SQL += " 	                    and		c.Mes					= " & txtCompetencia.Value.Month
                    SQL += " 	                )"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' Refills the scratch table for the month from two aggregates combined with
                    ' UNION: one from R1100F_Novo, leaving out Origem 'M', and one from M100 where
                    ' SLD_CRED is positive. Each aggregate SELECT yields a row even when nothing
                    ' matches, with NULL sums.
                    SQL = " truncate table #t1100_1500 "
                    SQL += " insert #t1100_1500 (SaldoTransportar, ValorEfetivoUtilizado, ValorDisponivel) "
                    SQL += " select  SaldoTransportar = sum(SLD_CRED_FIM),"
                    SQL += " ValorEfetivoUtilizado = sum(ValorEfetivoUtilizado) , "
                    SQL += " ValorDisponivel = sum(SD_CRED_DISP_EFD)"
                    SQL += " from [" & Base & "].dbo.R1100F_Novo"
                    SQL += " Where Ano = " & txtCompetencia.Value.Year
                    SQL += " and mes = " & txtCompetencia.Value.Month
                    SQL += " and Origem <> 'M'"
                    SQL += " Union "
                    SQL += " Select SaldoTransportar = sum(SLD_CRED),"
                    SQL += " ValorEfetivoUtilizado = sum(ValorEfetivoUtilizado) , "
                    SQL += " ValorDisponivel = sum(VL_CRED_DISP)"
                    SQL += " from [" & Base & "].dbo.M100 "
                    SQL += " Where Ano = " & txtCompetencia.Value.Year
                    SQL += " and mes = " & txtCompetencia.Value.Month
                    SQL += " and SLD_CRED > 0 "

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' COL6, COL7 and COL8 sum the scratch rows, so each is the R1100F_Novo value
                    ' plus the M100 value, with NULL parts skipped. Example: ValorDisponivel
                    ' 1,200.00 and 300.00 give COL6 = 1,500.00. Only the row whose identifier
                    ' equals Base is written; the rest keep 0.00.
                    SQL = "update	#TempCalc"
                    SQL += " SET		COL6 = (SELECT sum(ValorDisponivel)  "
                    SQL += " 	                     from #t1100_1500 ),"
                    SQL += "   		COL7 = (SELECT sum(ValorEfetivoUtilizado)  "
                    SQL += " 	                     from #t1100_1500 ),"
                    SQL += "   		COL8 = (SELECT sum(SaldoTransportar)  "
                    SQL += " 	                     from #t1100_1500 )"
                    ' There is no RFDCAIXAENTRADA guard here; the match on Base alone selects the
                    ' row.
                    SQL += " WHERE #TempCalc.CAIXAENTRADA = " & Funcoes.aspas(Base)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' Same refill for the second set, from R1500F_Novo and M500, feeding COL10 to
                    ' COL12.
                    SQL = " truncate table #t1100_1500 "
                    SQL += " insert #t1100_1500 (SaldoTransportar, ValorEfetivoUtilizado, ValorDisponivel) "
                    SQL += " select  SaldoTransportar = sum(SLD_CRED_FIM),"
                    SQL += " ValorEfetivoUtilizado = sum(ValorEfetivoUtilizado) , "
                    SQL += " ValorDisponivel = sum(SD_CRED_DISP_EFD)"
                    SQL += " from [" & Base & "].dbo.R1500F_Novo"
                    SQL += " Where Ano = " & txtCompetencia.Value.Year
                    SQL += " and mes = " & txtCompetencia.Value.Month
                    SQL += " and Origem <> 'M'"
                    SQL += " Union "
                    SQL += " Select SaldoTransportar = sum(SLD_CRED),"
                    SQL += " ValorEfetivoUtilizado = sum(ValorEfetivoUtilizado) , "
                    SQL += " ValorDisponivel = sum(VL_CRED_DISP)"
                    SQL += " from [" & Base & "].dbo.M500 "
                    SQL += " Where Ano = " & txtCompetencia.Value.Year
                    SQL += " and mes = " & txtCompetencia.Value.Month
                    SQL += " and SLD_CRED > 0 "

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    ' Written like COL6 to COL8, to the row named after the database.
                    SQL = "update	#TempCalc"
                    SQL += " SET		COL10 = (SELECT sum(ValorDisponivel)  "
                    SQL += " 	                     from #t1100_1500 ),"
                    SQL += "   		COL11 = (SELECT sum(ValorEfetivoUtilizado)  "
                    SQL += " 	                     from #t1100_1500 ),"
                    SQL += "   		COL12 = (SELECT sum(SaldoTransportar)  "
                    SQL += " 	                     from #t1100_1500 )"
                    SQL += " WHERE #TempCalc.CAIXAENTRADA = " & Funcoes.aspas(Base)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL13
                    SQL = "update	#TempCalc"
                    ' Sums VL_OPR of ind_oper '1' rows with a listed CFOP, leaving out model '65'.
                    ' COL36 and COL37 repeat this sum split by COD_PART, and COL15 takes the same
                    ' CFOPs for model '65' only.
                    SQL += " SET		COL13 = isnull((	SELECT sum(	case	when	c190.ind_oper = '0' then '0.00'"
                    SQL += "										when	c190.ind_oper = '1' and c190.CFOP IN ('5102', '5405', '5120', '6102', '6404') then c190.VL_OPR end)"
                    SQL += "					from	[" & Base & "].dbo.Fn_C190s (" & Funcoes.aspas(CaixaEntrada) & "," & Funcoes.aspas(txtCompetencia.Value.Year) & "," & Funcoes.aspas(txtCompetencia.Value.Month) & "," & Funcoes.aspas(UF) & ") C190"
                    SQL += "					where	C190.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		C190.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		C190.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		C190.COD_MOD NOT IN ('65')"
                    SQL += "					group by c190.CaixaEntrada, C190.Ano, C190.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL14
                    SQL = "update	#TempCalc"
                    ' Sums valorcontabil from RFDSATMapaNova from the txtCompetencia date to one
                    ' month later minus one day. Example: 01/03 gives 01/03 to 31/03. The range
                    ' equals the calendar month only when the picker holds day 1, as Load sets it;
                    ' another day gives a range that runs into the next month.
                    SQL += " SET		COL14 = isnull((	SELECT SUM(valorcontabil)"
                    SQL += "					from	[" & Base & "].dbo.RFDSATMapaNova M"
                    SQL += "					where	M.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		M.DataEmissao between " & Funcoes.SQLDate(txtCompetencia.Value, "S", "DATE") & " AND " & Funcoes.SQLDate(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, txtCompetencia.Value)), "S", "DATE")
                    SQL += "					group by M.CaixaEntrada"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL25

                    SQL = "update	#TempCalc"
                    ' PIS from buffer_deb rows with Origem 'SAT' for the month; COL26 takes COFINS
                    ' from the same rows.
                    SQL += " SET		COL25 = isnull((	SELECT SUM(VL_PIS)"
                    SQL += "					from	[" & Base & "].dbo.buffer_deb M (readpast)"
                    SQL += "					where	M.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		M.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		M.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		M.Origem = 'SAT'"
                    SQL += "					group by M.CaixaEntrada"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL26

                    SQL = "update	#TempCalc"
                    ' As COL25, with VL_COFINS.
                    SQL += " SET		COL26 = isnull((	SELECT SUM(VL_COFINS)"
                    SQL += "					from	[" & Base & "].dbo.buffer_deb M (readpast)"
                    SQL += "					where	M.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		M.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		M.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		M.Origem = 'SAT'"
                    SQL += "					group by M.CaixaEntrada"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL30
                    SQL = "update	#TempCalc"
                    ' TotalICMS from TORROREXSatMapa over the same date range as COL14, so it has
                    ' the same day-1 precondition.
                    SQL += " SET		COL30 = isnull((	SELECT SUM(TotalICMS)"
                    SQL += "					from	[" & Base & "].dbo.TORROREXSatMapa M"
                    SQL += "					where	M.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		M.DataEmissao between " & Funcoes.SQLDate(txtCompetencia.Value, "S", "DATE") & " AND " & Funcoes.SQLDate(DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, txtCompetencia.Value)), "S", "DATE")
                    SQL += "					group by M.CaixaEntrada"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL15
                    SQL = "update	#TempCalc"
                    ' Same CFOP list and ind_oper rule as COL13, but only for model '65' rows.
                    SQL += " SET		COL15 = isnull((	SELECT sum(	case	when	c190.ind_oper = '0' then '0.00'"
                    SQL += "										when	c190.ind_oper = '1' and c190.CFOP IN ('5102', '5405', '5120', '6102', '6404') then c190.VL_OPR end)"
                    SQL += "					from	[" & Base & "].dbo.Fn_C190s (" & Funcoes.aspas(CaixaEntrada) & "," & Funcoes.aspas(txtCompetencia.Value.Year) & "," & Funcoes.aspas(txtCompetencia.Value.Month) & "," & Funcoes.aspas(UF) & ") C190"
                    SQL += "					where	C190.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		C190.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		C190.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		C190.COD_MOD IN ('65')"
                    SQL += "					group by c190.CaixaEntrada, C190.Ano, C190.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL29
                    SQL = "update	#TempCalc"
                    ' For model '65' rows, ind_oper '0' adds 0.00 and any other ind_oper adds
                    ' VL_ICMS, with no CFOP filter.
                    SQL += " SET		COL29 = isnull((	SELECT sum(	case	when	c190.ind_oper = '0' then '0.00'"
                    SQL += "										else c190.VL_ICMS end)"
                    SQL += "					from	[" & Base & "].dbo.Fn_C190s (" & Funcoes.aspas(CaixaEntrada) & "," & Funcoes.aspas(txtCompetencia.Value.Year) & "," & Funcoes.aspas(txtCompetencia.Value.Month) & "," & Funcoes.aspas(UF) & ") C190"
                    SQL += "					where	C190.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		C190.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		C190.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		C190.COD_MOD IN ('65')"
                    SQL += "					group by c190.CaixaEntrada, C190.Ano, C190.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL27
                    SQL = "update	#TempCalc"
                    ' buffer_deb PIS for Origem 'NFC'. The outer update has no identifier filter,
                    ' but the subquery is correlated on CaixaEntrada, so each row of this base
                    ' gets its own total.
                    SQL += " SET		COL27 = isnull((	SELECT sum(VL_PIS)"
                    SQL += "					from	[" & Base & "].dbo.Buffer_Deb B (nolock)"
                    SQL += "					where	B.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		B.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		B.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		B.Origem = 'NFC'"
                    SQL += "					group by B.CaixaEntrada, B.Ano, B.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL28
                    SQL = "update	#TempCalc"
                    ' COFINS counterpart of COL27, with the same scope.
                    SQL += " SET		COL28 = isnull((	SELECT sum(VL_COFINS)"
                    SQL += "					from	[" & Base & "].dbo.Buffer_Deb B (nolock)"
                    SQL += "					where	B.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		B.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		B.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		B.Origem = 'NFC'"
                    SQL += "					group by B.CaixaEntrada, B.Ano, B.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL16
                    SQL = "update	#TempCalc"
                    ' ind_oper '1' rows with another CFOP list. Unlike COL13 there is no COD_MOD
                    ' condition, so every model counts.
                    SQL += " SET		COL16 = isnull((	SELECT sum(	case	when	c190.ind_oper = '0' then '0.00'"
                    SQL += "										when	c190.ind_oper = '1' and c190.CFOP IN ('5202','5411', '5209', '6202', '6411', '6209') then c190.VL_OPR end)"
                    SQL += "					from	[" & Base & "].dbo.Fn_C190s (" & Funcoes.aspas(CaixaEntrada) & "," & Funcoes.aspas(txtCompetencia.Value.Year) & "," & Funcoes.aspas(txtCompetencia.Value.Month) & "," & Funcoes.aspas(UF) & ") C190"
                    SQL += "					where	C190.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		C190.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		C190.Mes = " & txtCompetencia.Value.Month
                    SQL += "					group by c190.CaixaEntrada, C190.Ano, C190.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL17
                    SQL = "update	#TempCalc"
                    ' COL13 + COL14 + COL15 - COL16, so all four must be filled first. Example:
                    ' 500.00 + 200.00 + 100.00 - 50.00 = 750.00. Without an identifier filter it
                    ' recomputes every row of this base.
                    SQL += " SET		COL17 = (COL13 + COL14 + COL15) - COL16"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL19	TOTAL_Deb_Mes
                    SQL = "update	#TempCalc"
                    ' E110.VL_TOT_DEBITOS for the identifier and month.
                    SQL += " SET		COL19 = ISNULL(	(select sum(E110.VL_TOT_DEBITOS) "
                    SQL += "						from	[" & Base & "].dbo.E110"
                    SQL += "						where	E110.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E110.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E110.Mes = " & txtCompetencia.Value.Month
                    SQL += "						group by E110.CaixaEntrada, E110.Ano, E110.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL20	Buffer_Pis.VL_DEB
                    SQL = "update	#TempCalc"
                    ' M200 is matched on CaixaEntradaMatriz equal to the first 8 characters of the
                    ' database name; for example, '12345678000190' gives '12345678'. The result
                    ' goes only to the row whose identifier is Base.
                    SQL += " SET		COL20 = isnull((	select	SUM(DEB.VL_TOT_CONT_REC)"
                    SQL += " 						from	[" & Base & "].dbo.M200 DEB"
                    SQL += " 						where	DEB.CaixaEntradaMatriz = " & Funcoes.aspas(Mid(Base, 1, 8))
                    SQL += " 						and		DEB.Ano = " & txtCompetencia.Value.Year
                    SQL += " 						and		DEB.Mes = " & txtCompetencia.Value.Month
                    SQL += " 						group by DEB.CaixaEntradaMatriz, DEB.Ano, DEB.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(Base)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL21	Buffer_COFINS.VL_DEB
                    SQL = "update	#TempCalc"
                    ' As COL20, over M600.
                    SQL += " SET		COL21 = isnull((	select	SUM(DEB.VL_TOT_CONT_REC)"
                    SQL += " 						from	[" & Base & "].dbo.M600 DEB"
                    SQL += " 						where	DEB.CaixaEntradaMatriz = " & Funcoes.aspas(Mid(Base, 1, 8))
                    SQL += " 						and		DEB.Ano = " & txtCompetencia.Value.Year
                    SQL += " 						and		DEB.Mes = " & txtCompetencia.Value.Month
                    SQL += " 						group by DEB.CaixaEntradaMatriz, DEB.Ano, DEB.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(Base)


                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL22
                    SQL = "update	#TempCalc"
                    ' E110.VL_ICMS_RECOLHER for the identifier and month.
                    SQL += " SET		COL22 = ISNULL(	(select sum(E110.VL_ICMS_RECOLHER) "
                    SQL += "						from	[" & Base & "].dbo.E110"
                    SQL += "						where	E110.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E110.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E110.Mes = " & txtCompetencia.Value.Month
                    SQL += "						group by E110.CaixaEntrada, E110.Ano, E110.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL23

                    SQL = "update	#TempCalc"
                    ' Same CASE on Base as COL5, over M200.VL_TOT_CONT_REC for the month, without
                    ' the prefix filter that COL20 uses. There is no isnull, so the value is NULL
                    ' when M200 has no rows for the month. Without an identifier filter it
                    ' rewrites every row of this base.
                    SQL += " SET		COL23 = (	SELECT	" & "case when #TempCalc.CaixaEntrada = '" & Base & "' then SUM(VL_TOT_CONT_REC) else '0.00' end "
                    SQL += " 	                    from [" & Base & "].dbo.M200 c (readpast)"
                    SQL += " 	                    where	c.Ano					= " & txtCompetencia.Value.Year
                    SQL += " 	                    and		c.Mes					= " & txtCompetencia.Value.Month
                    SQL += " 	                )"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL24
                    SQL = "update	#TempCalc"
                    ' M600 counterpart of COL23.
                    SQL += " SET		COL24 = (	SELECT	" & "case when #TempCalc.CaixaEntrada = '" & Base & "' then SUM(VL_TOT_CONT_REC) else '0.00' end "
                    SQL += " 	                    from [" & Base & "].dbo.M600 c (readpast)"
                    SQL += " 	                    where	c.Ano					= " & txtCompetencia.Value.Year
                    SQL += " 	                    and		c.Mes					= " & txtCompetencia.Value.Month
                    SQL += " 	                )"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL31
                    'RELATÓRIO DE VENDAS NF. POR PESSOA JURÁDICA (R9953)
                    SQL = "update	#TempCalc"
                    ' For each Buffer_C100 item, adds C170_VL_ITEM minus C170_VL_DESC plus
                    ' freight, insurance, other charges, C170_ValorII, C170_VL_ICMS_ST,
                    ' VL_ICMS_ST_FCP and the two IPI columns, treating NULL parts as 0. Example:
                    ' 1,000.00 - 50.00 + 20.00 + 10.00 = 980.00 when the other parts are NULL. The
                    ' month comes from DT_E_S, or from DT_DOC when DT_E_S is NULL.
                    SQL += " SET COL31 = (SELECT SUM(isnull(C170_VL_ITEM,0) -  isnull(C170_VL_DESC,0) + isnull(C170_VL_FRT,0) "
                    SQL += " + isnull(C170_VL_SEG,0) + isnull(C170_VL_OUT_DA,0) + isnull(C170_ValorII,0) +  isnull(C170_VL_ICMS_ST,0) "
                    SQL += " + ISNULL(VL_ICMS_ST_FCP,0) + isnull(C170_VL_IPI_DEVOL,0) + isnull(C170_VL_IPI,0)) "
                    SQL += " from [" & Base & "].dbo.Buffer_C100 "
                    SQL += " WHERE CaixaEntrada = #TempCalc.CaixaEntrada "
                    SQL += " and   month(isnull(DT_E_S, DT_DOC)) =  " & txtCompetencia.Value.Month
                    SQL += " and   year(isnull(DT_E_S, DT_DOC)) = " & txtCompetencia.Value.Year
                    SQL += " AND   C170_CFOP in ('5102','5405','6102','6404')"
                    SQL += " AND   Status = 'C'"
                    SQL += " AND   IND_OPER = '1'"
                    SQL += " AND   COD_MOD  = '55'"
                    SQL += " AND   COD_SIT not in ('02','03','04','05') "
                    ' The COD_PART list is the comma-separated result of
                    ' LstCaixaEntradaDORMENIAFilhosRenrirex, split on "," and quoted one item at a
                    ' time. The last item is followed by ")" to close the IN list.
                    SQL += " AND   COD_PART not in ("
                    ' Example: a list 'A,B' appends quoted A, a comma, quoted B and ')', which
                    ' closes the NOT IN list.
                    For x As Integer = 0 To Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",").Count - 1
                        SQL += Funcoes.aspas(Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",")(x))
                        If x = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",").Count - 1 Then
                            SQL += ")"
                        Else
                            SQL += ","
                        End If
                    Next
                    ' This ')' closes the parenthesis opened by '(SELECT SUM(' on the SET line. No
                    ' isnull wraps the subquery, so COL31 is NULL when nothing matches, and the
                    ' final select shows isnull(COL31,0).
                    SQL += ")"
                    ' No identifier filter: every row of this base is recomputed with its own
                    ' correlated subquery.
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL32
                    SQL = "update	#TempCalc"
                    ' Same CASE on Base, over M100.VL_CRED_DESC, wrapped in isnull so that a month
                    ' without rows gives 0.00 instead of NULL.
                    SQL += " SET		COL32 = isnull((	SELECT	" & "case when #TempCalc.CaixaEntrada = '" & Base & "' then SUM(VL_CRED_DESC) else '0.00' end "
                    SQL += " 	                    from [" & Base & "].dbo.M100 c (readpast)"
                    SQL += " 	                    where	c.Ano					= " & txtCompetencia.Value.Year
                    SQL += " 	                    and		c.Mes					= " & txtCompetencia.Value.Month
                    SQL += " 				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL33
                    SQL = "update	#TempCalc"
                    ' R1100F_Novo.VL_CRED_DESC_EFD for the month, on the Base row only. Unlike the
                    ' scratch refill for COL6, Origem 'M' rows are included. With no identifier
                    ' filter it rewrites every row of this base.
                    SQL += " SET		COL33 =  isnull((	SELECT	" & "case when #TempCalc.CaixaEntrada = '" & Base & "' then SUM(VL_CRED_DESC_EFD) else '0.00' end "
                    SQL += " 	                            from [" & Base & "].dbo.R1100F_Novo c (readpast)"
                    SQL += " 	                            where	c.Ano					= " & txtCompetencia.Value.Year
                    SQL += " 	                            and		c.Mes					= " & txtCompetencia.Value.Month
                    SQL += " 				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL34
                    SQL = "update	#TempCalc"
                    ' M500 counterpart of COL32.
                    SQL += " SET		COL34 = isnull((	SELECT	" & "case when #TempCalc.CaixaEntrada = '" & Base & "' then SUM(VL_CRED_DESC) else '0.00' end "
                    SQL += " 	                    from [" & Base & "].dbo.M500 c (readpast)"
                    SQL += " 	                    where	c.Ano					= " & txtCompetencia.Value.Year
                    SQL += " 	                    and		c.Mes					= " & txtCompetencia.Value.Month
                    SQL += " 				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL35
                    SQL = "update	#TempCalc"
                    ' R1500F_Novo counterpart of COL33.
                    SQL += " SET		COL35 =  isnull((	SELECT	" & "case when #TempCalc.CaixaEntrada = '" & Base & "' then SUM(VL_CRED_DESC_EFD) else '0.00' end "
                    SQL += " 	                            from [" & Base & "].dbo.R1500F_Novo c (readpast)"
                    SQL += " 	                            where	c.Ano					= " & txtCompetencia.Value.Year
                    SQL += " 	                            and		c.Mes					= " & txtCompetencia.Value.Month
                    SQL += " 				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL36
                    SQL = "update	#TempCalc"
                    ' Same sum as COL13, restricted to COD_PART values in the list from
                    ' LstCaixaEntradaDORMENIAFilhosRenrirex; COL37 takes the rows not in it. A
                    ' NULL COD_PART satisfies neither IN nor NOT IN, so such rows count in COL13
                    ' but in neither split.
                    SQL += " SET		COL36 = isnull((	SELECT sum(	case	when	c190.ind_oper = '0' then '0.00'"
                    SQL += "										when	c190.ind_oper = '1' and c190.CFOP IN ('5102', '5405', '5120', '6102', '6404') then c190.VL_OPR end)"
                    SQL += "					from	[" & Base & "].dbo.Fn_C190s (" & Funcoes.aspas(CaixaEntrada) & "," & Funcoes.aspas(txtCompetencia.Value.Year) & "," & Funcoes.aspas(txtCompetencia.Value.Month) & "," & Funcoes.aspas(UF) & ") C190"
                    SQL += "					where	C190.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		C190.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		C190.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		C190.COD_MOD NOT IN ('65')"
                    ' The loop quotes each list item and ends with ')', so the group by below
                    ' follows a closed IN list.
                    SQL += "                   and     COD_PART in ("
                    For x As Integer = 0 To Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",").Count - 1
                        SQL += Funcoes.aspas(Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",")(x))
                        If x = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",").Count - 1 Then
                            SQL += ")"
                        Else
                            SQL += ","
                        End If
                    Next
                    SQL += "					group by c190.CaixaEntrada, C190.Ano, C190.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL37 VENDAS A CONSUMIDOR NF MOD 55 6102 6404
                    SQL = "update	#TempCalc"
                    SQL += " SET		COL37 = isnull((	SELECT sum(	case	when	c190.ind_oper = '0' then '0.00'"
                    SQL += "										when	c190.ind_oper = '1' and c190.CFOP IN ('5102', '5405', '5120', '6102', '6404') then c190.VL_OPR end)"
                    SQL += "					from	[" & Base & "].dbo.Fn_C190s (" & Funcoes.aspas(CaixaEntrada) & "," & Funcoes.aspas(txtCompetencia.Value.Year) & "," & Funcoes.aspas(txtCompetencia.Value.Month) & "," & Funcoes.aspas(UF) & ") C190"
                    SQL += "					where	C190.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		C190.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		C190.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		C190.COD_MOD NOT IN ('65')"
                    ' NOT IN with the same list as COL36.
                    SQL += "                   and     COD_PART Not in ("
                    For x As Integer = 0 To Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",").Count - 1
                        SQL += Funcoes.aspas(Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",")(x))
                        If x = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER).Split(",").Count - 1 Then
                            SQL += ")"
                        Else
                            SQL += ","
                        End If
                    Next
                    SQL += "					group by c190.CaixaEntrada, C190.Ano, C190.Mes"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL38
                    SQL = "update	#TempCalc"
                    ' E110.VL_SLD_CREDOR_TRANSPORTAR for the identifier and month. The final
                    ' select also wraps it in isnull.
                    SQL += " SET		COL38 = ISNULL(	(select sum(E110.VL_SLD_CREDOR_TRANSPORTAR) "
                    SQL += "						from	[" & Base & "].dbo.E110"
                    SQL += "						where	E110.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E110.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E110.Mes = " & txtCompetencia.Value.Month
                    SQL += "						group by E110.CaixaEntrada, E110.Ano, E110.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'Col39		Deb Especiais
                    SQL = "update	#TempCalc"
                    ' E110.DEB_ESP for the identifier and month.
                    SQL += " SET		COL39 = ISNULL(	(select sum(E110.DEB_ESP) "
                    SQL += "						from	[" & Base & "].dbo.E110"
                    SQL += "						where	E110.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E110.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E110.Mes = " & txtCompetencia.Value.Month
                    SQL += "						group by E110.CaixaEntrada, E110.Ano, E110.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'Col40  Ajustes Deb E116 Relatório de Ajustes Diversos Positivos - Outros Débitos - Cód Ajuste RJ040010
                    SQL = "update	#TempCalc"
                    ' E111 adjustments with OrigemTela '55' and the single adjustment code below.
                    SQL += " SET		COL40 = ISNULL(	(select sum(E111.VL_AJ_APUR) "
                    SQL += "						from	[" & Base & "].dbo.E111"
                    SQL += "						where	E111.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E111.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E111.Mes = " & txtCompetencia.Value.Month
                    SQL += "						and		E111.OrigemTela = '55'"
                    SQL += "						and		E111.COD_AJ_APUR = 'RJ040010'"
                    SQL += "						group by E111.CaixaEntrada, E111.Ano, E111.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'Col41  Base de cálculo exclusão do ICMS
                    SQL = "update	#TempCalc"
                    ' ValorICMSExclusao from buffer_deb rows whose COD_CONT is not blank; a NULL
                    ' COD_CONT also fails the <> test. COL44 and COL45 multiply this column, so
                    ' this update must run before them.
                    SQL += " SET		COL41 = isnull((	SELECT SUM(ValorICMSExclusao)"
                    SQL += "					from	[" & Base & "].dbo.buffer_deb M (readpast)"
                    SQL += "					where	M.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		M.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		M.Mes = " & txtCompetencia.Value.Month
                    SQL += "					and		COD_CONT <> ''"
                    SQL += "					group by M.CaixaEntrada"
                    SQL += "				), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL42		Buffer_Deb.VL_ICMS_RECOL_ST - ICMS ST DA APURAO DO MÊS 
                    SQL = "update	#TempCalc"
                    ' E210.VL_ICMS_RECOL_ST for the identifier and month.
                    SQL += " SET		COL42 = isnull((	SELECT sum(E210.VL_ICMS_RECOL_ST )"
                    SQL += "					from	[" & Base & "].dbo.E210"
                    SQL += "					where	E210.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "					and		E210.Ano = " & txtCompetencia.Value.Year
                    SQL += "					and		E210.Mes = " & txtCompetencia.Value.Month
                    SQL += "					group by E210.CaixaEntrada, E210.Ano, E210.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'Col43  Fundo Orçamentário Temporário - FOT (Calculado)
                    SQL = "update	#TempCalc"
                    ' All E111 adjustments with OrigemTela '57', whatever their code. COL46 takes
                    ' its code only from other OrigemTela values, so the two never count the same
                    ' row.
                    SQL += " SET		COL43 = ISNULL(	(select sum(E111.VL_AJ_APUR) "
                    SQL += "						from	[" & Base & "].dbo.E111"
                    SQL += "						where	E111.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E111.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E111.Mes = " & txtCompetencia.Value.Month
                    SQL += "						and		E111.OrigemTela	= '57'"
                    SQL += "						group by E111.CaixaEntrada, E111.Ano, E111.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL44 ITEM I NÚMERO 8 - VALOR DO PIS EXCLUSÃO CALCULADA
                    SQL = "update #TempCalc"
                    ' UPDATE with FROM joins the row to this base's RFDCAIXAENTRADA to read
                    ' RegimeTributario: 'R' applies 0.0165, 'P' applies 0.0065, and any other
                    ' value or NULL gives 0. The product is stored with 2 decimals; for example,
                    ' 1,234.56 × 0.0165 = 20.37024 is stored as 20.37. Rows with no
                    ' RFDCAIXAENTRADA match are not joined and keep 0.00.
                    SQL += " SET COL44 = isnull(COL41, '0.00') * "
                    SQL += "               CASE WHEN isnull(C.RegimeTributario,'') = 'R' THEN 0.0165 "
                    SQL += "                    WHEN isnull(C.RegimeTributario,'') = 'P' THEN 0.0065 "
                    SQL += "               ELSE 0 END "
                    SQL += " FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) "
                    SQL += " WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA "
                    SQL += " and #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL45 	ITEM I NÚMERO 8 - VALOR DO COFINS EXCLUSÃO CALCULADA
                    SQL = "update #TempCalc"
                    ' Same join, with 0.076 for 'R' and 0.03 for 'P'. Example: COL41 10,000.00
                    ' gives 760.00 or 300.00.
                    SQL += " SET COL45 = isnull(COL41, '0.00') * "
                    SQL += "               CASE WHEN isnull(C.RegimeTributario,'') = 'R' THEN 0.076 "
                    SQL += "                    WHEN isnull(C.RegimeTributario,'') = 'P' THEN 0.03 "
                    SQL += "               ELSE 0 END "
                    SQL += " FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) "
                    SQL += " WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA "
                    SQL += " and #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'COL46  Fundo Orçamentário Temporário - FOT (Manual)
                    SQL = "update	#TempCalc"
                    ' Because of the OrigemTela test, a row with OrigemTela '57' and this code
                    ' counts only in COL43.
                    SQL += " SET		COL46 = ISNULL(	(select sum(E111.VL_AJ_APUR) "
                    SQL += "						from	[" & Base & "].dbo.E111"
                    SQL += "						where	E111.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E111.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E111.Mes = " & txtCompetencia.Value.Month
                    SQL += "						and		E111.OrigemTela <> '57'"
                    SQL += "						and		E111.COD_AJ_APUR = 'RJ050019'"
                    SQL += "						group by E111.CaixaEntrada, E111.Ano, E111.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and     #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'Col47	IPI a Recolher
                    SQL = "update	#TempCalc"
                    ' E520.VL_SD_IPI for the identifier and month; COL48 reads VL_SC_IPI from the
                    ' same rows.
                    SQL += " SET		COL47 = ISNULL(	(select sum(E520.VL_SD_IPI) "
                    SQL += "						from	[" & Base & "].dbo.E520"
                    SQL += "						where	E520.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E520.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E520.Mes = " & txtCompetencia.Value.Month
                    SQL += "						group by E520.CaixaEntrada, E520.Ano, E520.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                    'Col48	IPI a Transportar para o Próximo Período
                    SQL = "update	#TempCalc"
                    ' Same filter as COL47.
                    SQL += " SET		COL48 = ISNULL(	(select sum(E520.VL_SC_IPI) "
                    SQL += "						from	[" & Base & "].dbo.E520"
                    SQL += "						where	E520.CaixaEntrada = #TempCalc.CaixaEntrada	"
                    SQL += "						and		E520.Ano = " & txtCompetencia.Value.Year
                    SQL += "						and		E520.Mes = " & txtCompetencia.Value.Month
                    SQL += "						group by E520.CaixaEntrada, E520.Ano, E520.Mes), '0.00')"
                    SQL += " WHERE EXISTS (SELECT 1 FROM [" & Base & "].dbo.RFDCAIXAENTRADA C (NOLOCK) WHERE C.IDENTIFICACAO = #TempCalc.CAIXAENTRADA)"
                    SQL += " and #TempCalc.CaixaEntrada	= " & Funcoes.aspas(CaixaEntrada)

                    cmd.CommandText = SQL
                    cmd.ExecuteNonQuery()

                End While
                ' The reader must be closed here, before cmdTemp.ExecuteReader runs for the next
                ' selected base.
                DTsTemp.Close()
            Next

            ' Appends the TOTAL: row after all passes, summing each column over every identifier
            ' row. SUM skips NULL cells, and a column whose values are all NULL totals NULL. This
            ' INSERT names its columns, so its value order need not follow the table.
            SQL = "insert into #TempCalc (CaixaEntrada, Nome, COL1, COL2, COL3, COL4, COL5, COL6, COL7, "
            SQL += "COL8, COL9, COL10, COL11, COL12, COL13, COL14, COL15, COL16, COL17, COL19, COL20, COL21, COL22,"
            SQL += "COL23, COL24, COL25, COL26, COL30, COL27, COL28, COL29, COL31, COL32, COL33, COL34, COL35, COL36, "
            SQL += "COL37, COL38, COL39, COL40, COL41, COL42, COL43, COL44, COL45, COL46, COL47, COL48) "
            SQL += "select 'TOTAL:', '', SUM(COL1), SUM(COL2), SUM(COL3), SUM(COL4), SUM(COL5), SUM(COL6), SUM(COL7), "
            SQL += "SUM(COL8), SUM(COL9), SUM(COL10), SUM(COL11), "
            SQL += "SUM(COL12), SUM(COL13), SUM(COL14), SUM(COL15), SUM(COL16), SUM(COL17), SUM(COL19), SUM(COL20), SUM(COL21), SUM(COL22),"
            SQL += "SUM(COL23), SUM(COL24), SUM(COL25), SUM(COL26), SUM(COL30), SUM(COL27), SUM(COL28), SUM(COL29), SUM(COL31),"
            SQL += "SUM(COL32),SUM(COL33),SUM(COL34),SUM(COL35),SUM(COL36),SUM(COL37),SUM(COL38),SUM(COL39),SUM(COL40) , SUM(COL41), SUM(COL42), SUM(COL43), "
            SQL += "SUM(COL44),SUM(COL45),SUM(COL46),SUM(COL47),SUM(COL48)  "
            SQL += "from #TempCalc"

            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Maps each COL to its display label. The select order, not the COL number, sets the
            ' grid column indexes used below. Each identifier, the TOTAL: row included, is
            ' prefixed with one apostrophe character, written '''' in SQL.
            SQL = "select	[Caixa de Entrada] = '''' + CaixaEntrada,"
            SQL += "[Razão Social] = Nome,"
            SQL += "[Entradas NFE e Mod. 1] = COL1,"
            SQL += "[Devolução de venda] = COL2,"
            SQL += "[Total Entradas - Devolução]   = COL3,"
            SQL += "[Total ICMS Sobre Entradas] = COL4,"
            SQL += "[Crédito Disponível no Período PIS mês (Somente na Matriz)] = COL5,"
            SQL += "[Crédito Descontado, Apuração no Próprio Período de Escrituração - PIS] = COL32,"
            SQL += "[Crédito Descontado da Apuração em Período de Apuração Anterior - PIS] = COL33,"
            SQL += "[Crédito Disponível para Utilização PIS (Somente na Matriz)] = COL6,"
            SQL += "[Crédito Utilizado PIS (Somente na Matriz)] = COL7,"
            SQL += "[Saldo de Crédito para prox. Competência PIS (Somente na Matriz)] = COL8,"
            SQL += "[Crédito Disponível no Período COFINS mês (Somente na Matriz)] = COL9,"
            SQL += "[Crédito Descontado, Apuração no Próprio Período de Escrituração - COFINS] = COL34,"
            SQL += "[Crédito Descontado da Apuração em Período de Apuração Anterior - COFINS] = COL35,"
            SQL += "[Crédito Disponível para Utilização COFINS (Somente na Matriz)] = COL10,"
            SQL += "[Crédito Utilizado COFINS  (Somente na Matriz)] = COL11,"
            SQL += "[Saldo de Crédito para prox. Competência COFINS  (Somente na Matriz)] = COL12,"
            SQL += "[Base de Cálculo Exclusão ICMS] = COL41,"
            ' isnull here affects only the displayed value; #TempCalc keeps its NULLs, and the
            ' TOTAL: row was summed from them.
            SQL += "[Valor PIS Exclusão] = isnull(COL44,0),"
            SQL += "[Valor COFINS Exclusão] = isnull(COL45,0),"
            SQL += "[NFE Saídas Total]  = COL13,"
            SQL += "[NFE Saídas Grupo Dormenia] = isnull(COL36,0),"
            SQL += "[NFE Saída Outros clientes] = isnull(COL37,0),"
            SQL += "[SAT] = COL14,"
            SQL += "[SAT (ICMS)] = COL30,"
            SQL += "[SAT (PIS)] = COL25,"
            SQL += "[SAT (COFINS)] = COL26,"
            SQL += "[NFCe] = COL15,"
            SQL += "[NFCe (ICMS + Fundo)] = COL29,"
            SQL += "[NFCe (PIS)] = COL27,"
            SQL += "[NFCe (COFINS)] = COL28,"
            SQL += "[Devolução de Compra] = COL16,"
            SQL += "[Total Saídas - Devolução de Compra] = COL17,"
            SQL += "[Total ICMS Sobre Saídas] = COL19,"
            SQL += "[Total Débito Pis mês] = COL20,"
            SQL += "[Total Débito Cofins mês] = COL21,"
            SQL += "[Valor ICMS a Recolher] 	 = COL22,"
            SQL += "[Valor ICMS-ST a Recolher] 	 = COL42,"
            SQL += "[Valor Extra Apuração (Deb_Esp)] = COL39,"
            SQL += "[Adicional Relativo a FCP] = COL40,"
            SQL += "[Saldo Credor a transportar] = isnull(COL38,0),"
            SQL += "[Valor IPI a Recolher] = isnull(COL47,0),"
            SQL += "[Valor IPI a Transportar] = isnull(COL48,0), "
            SQL += "[Valor PIS a Recolher ( Somente na Matriz )] = COL23,"
            SQL += "[Valor Cofins a Recolher ( Somente na Matriz )] = COL24,"
            SQL += "[Vendas Emitidas Pessoa Jurídica] = isnull(COL31,0),"
            SQL += "[Fundo Orçamentário Temporário - FOT] = isnull(COL43,0),"
            SQL += "[Fundo Orçamentário Temporário - FOT (Manual)] = isnull(COL46,0) "
            SQL += " from	#TempCalc"

            cmd.CommandText = SQL
            Adapter.SelectCommand = cmd
            ' Fill runs cmd on the still-open DB, so the temp tables are visible. The table is
            ' named dtExibicao to match DataMember below.
            Adapter.Fill(dtExibicao, "dtExibicao")

            dtg.DataSource = dtExibicao
            dtg.DataMember = "dtExibicao"

            ' Columns 0 and 1 are the prefixed identifier and Razão Social; 2 to 48 are the 47
            ' numeric columns of the select, so adding or reordering select columns means changing
            ' these indexes. The format uses the current culture's separators: 1234567.5 shows as
            ' 1,234,567.50 in en-US or 1.234.567,50 in pt-BR.
            For i As Integer = 0 To dtg.Rows.Count - 1
                dtg.Columns(2).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(3).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(4).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(5).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(6).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(7).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(8).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(9).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(10).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(11).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(12).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(13).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(14).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(15).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(16).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(17).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(18).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(19).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(20).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(21).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(22).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(23).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(24).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(25).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(26).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(27).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(28).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(29).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(30).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(31).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(32).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(33).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(34).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(35).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(36).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(37).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(38).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(39).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(40).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(41).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(42).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(43).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(44).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(45).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(46).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(47).DefaultCellStyle.Format = "###,###,##0.00"
                dtg.Columns(48).DefaultCellStyle.Format = "###,###,##0.00"
            Next

            ' NULL cells, such as COL5 for a month without M100 rows, show blank.
            dtg.DefaultCellStyle.NullValue = ""
            dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            ' Must be False before the bold loop below; otherwise the last grid row could be the
            ' new-row placeholder.
            dtg.AllowUserToAddRows = False
            dtg.AllowUserToDeleteRows = False
            dtg.AllowUserToResizeColumns = True
            dtg.AllowUserToResizeRows = False
            ' Sizes each column to its widest cell, header included.
            dtg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            Dim cellStyle3 As New DataGridViewCellStyle()
            ' Light blue background for alternating rows.
            cellStyle3.BackColor = Color.FromArgb(216, 228, 248)
            dtg.AlternatingRowsDefaultCellStyle = cellStyle3
            dtg.MultiSelect = True
            dtg.ReadOnly = True
            ' Cell selection together with MultiSelect lets a block of cells be selected.
            dtg.SelectionMode = DataGridViewSelectionMode.CellSelect
            dtg.RowHeadersVisible = False

            For Colunas As Integer = 0 To dtg.Columns.Count - 1
                ' The TOTAL: row is inserted last; this loop bolds every cell of the grid's last
                ' row.
                dtg.Rows(dtg.Rows.Count - 1).Cells(Colunas).Style.Font = New Font(dtg.Font, FontStyle.Bold)
            Next

        Catch ex As Exception

            ' Any failure, from a missing database to an overflow, is shown as a message, and the
            ' grid keeps what it showed before.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERRO")

        Finally

            ' Closing ends the session that owned #TempCalc and #t1100_1500, so the next click can
            ' create them again.
            If DB.State = ConnectionState.Open Then DB.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Exports the grid as displayed through Funcoes.ExportToExcel after a confirmation; only a No
    ''' answer cancels.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbNewLine & vbNewLine & "Exportar?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.OkOnly + MsgBoxStyle.Question, "MENSAGEM") = vbNo Then Exit Sub

        Funcoes.ExportToExcel(dtg, "", True, False)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepares the form: loads the tax flags for the caller's CaixaEntrada, checks it against the
    ''' configured base, fills lstCaixasEntrada from TabelaBasesSPED and sets txtCompetencia.
    ''' CaixaEntrada and both connection strings must be set before the form is shown.
    ''' </summary>
    Private Sub TORROREXFaturamentoConsolidado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim RegimeTributario2 As String = ""
        Dim IdentificacaoVinculo As String = ""

        ' The form fields passed here are the ones filled with tax flags. UF is later part of
        ' every Fn_C190s call, and CaixaEntradaBaseRelacionaProduto is tested right below.
        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, RegimeTributario, RegimeTributario2, UF, CaixaEntradaBaseRelacionaProduto, IdentificacaoVinculo, RegimeEspecialICMS, RegimeEspecialICMSDePara, RegimeEspecialICMS2, RegimeBenefEspICMS, CodContribuicao, False, VincularCaixaEntradaProdutosCB)

        'verifica se caixa de entrada selecionada e a caixa de entrada base para resgatar o produto
        If CaixaEntradaBaseRelacionaProduto.Trim.Length <> 0 And (CaixaEntrada <> CaixaEntradaBaseRelacionaProduto) Then
            MsgBox("Caixa de Entrada Selecionada Não é a Caixa de Entrada (" & CaixaEntradaBaseRelacionaProduto & "). Não é possível Prosseguir!", MsgBoxStyle.Critical, "MENSAGEM")
            Me.Close()
        End If

        lstCaixasEntrada.Items.Clear()

        Dim dtpInicioPeriodo As Date

        ' Fills the form's DataSet with TabelaBasesSPED for the caller's identifier; the list at
        ' the end of Load is built from that table.
        Funcoes.PopulaTabelaCentralizadoresBasesFilhas(MySettingsConnectionStringMYGASGER, CaixaEntrada, CaixaEntradaBaseRelacionaProduto, DataSet, "2010-12-31", dtpInicioPeriodo, UsuarioLogin)

        ' When the caller's identifier is found in the result of LstCentralizadoresRenrirex, the
        ' bases are replaced by those identifiers from LstCaixaEntradaDORMENIAFilhosRenrirex that
        ' pass the test below.
        If Funcoes.LstCentralizadoresRenrirex("N", Nothing, MySettingsConnectionStringMYGASGER).IndexOf(CaixaEntrada) >= 0 Then
            Dim Base As String = Funcoes.LstCaixaEntradaDORMENIAFilhosRenrirex(MySettingsConnectionStringMYGASGER)
            ' Clear empties the rows of every table but keeps the tables, so TabelaBasesSPED still
            ' exists for the loop below.
            DataSet.Clear()
            Dim ConsultaBases As String = ""

            Dim BaseFindDelim As Char() = {","}
            Dim BaseTestes As String() = Base.Trim.Split(BaseFindDelim)
            For i As Integer = 0 To BaseTestes.Length - 1
                ' Keeps identifiers whose characters 9 to 12 are '0001'; for example,
                ' '12345678000190' passes and '12345678000270' does not. Each kept identifier is
                ' quoted and followed by a comma.
                If Mid(BaseTestes(i).ToString.Trim, 9, 4) = "0001" Then
                    ConsultaBases += Funcoes.aspas(BaseTestes(i).ToString.Trim) & ","
                End If
            Next
            ' This strips the trailing comma. If no identifier matched, ConsultaBases is empty
            ' and the cleared table stays empty.
            If ConsultaBases.Length > 0 Then
                ConsultaBases = Mid(ConsultaBases, 1, ConsultaBases.Length - 1)
                ' PopulaTabelaBasesDormenia receives the quoted, comma-separated identifiers; for
                ' example, two kept ones arrive as quoted A, a comma and quoted B.
                Funcoes.PopulaTabelaBasesDormenia(MySettingsConnectionStringMYGASGER, ConsultaBases, DataSet)
            End If
        End If

        ' Each item is Nome, cut or padded to exactly 40 characters, then a hyphen, then
        ' CaixaEntrada, cut or padded to 20. btnRefresh_Click recovers the identifier by splitting
        ' on the hyphen. Example: 'LOJA NORTE' becomes 'LOJA NORTE' plus 30 spaces before the
        ' hyphen, and a name longer than 40 characters is cut.
        For x As Integer = 0 To DataSet.Tables("TabelaBasesSPED").Rows.Count - 1
            lstCaixasEntrada.Items.Add(Mid(DataSet.Tables("TabelaBasesSPED").Rows(x).Item("Nome").ToString + Space(40), 1, 40) _
                                       + "-" + Mid(DataSet.Tables("TabelaBasesSPED").Rows(x).Item("CaixaEntrada").ToString + Space(20), 1, 20))
        Next

        ' Sets the competence to day 1 of the current month. The text is built as day/month/year
        ' and converted to a Date, and COL14 and COL30 rely on day 1 to cover the whole month.
        txtCompetencia.Value = "01/" & Now.Month & "/" & Now.Year

        If Funcoes.VerificaCaixaEntradaDormenia(MySettingsConnectionStringMYGASGER, CaixaEntrada) = True Then Dormenia = True


    End Sub

End Class
