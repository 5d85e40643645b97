' Builds and runs one SQL Server batch that totals fiscal values per CFOP for a single
' CaixaEntrada and date range, then binds the result to a DataGridView. The values are operation
' value, ICMS base and tax, ST base and tax, base reduction and IPI. Each public method fills a
' temporary table #t through several INSERT…SELECT blocks, one per group of document models in
' Buffer_C100, Buffer_C400 and Buffer_C800, then adds a TOTAL row and returns a final grouped
' SELECT. The summary method groups by CFOP; the detail method groups by CFOP, CST and aliquot for
' one chosen CFOP. Tipo "E" keeps CFOPs starting with 1, 2 or 3 and fills DataSetEntrada; any
' other Tipo keeps 5, 6 or 7, and only "S" fills DataSetSaida. Both methods share the instance's
' connection, command, adapter and SQL field, so two calls running at once on one instance would
' overwrite each other's state.
Imports System.Data.OleDb

Public Class ValoresFiscaisPorCFOP

    ''' <summary>
    ''' Helper whose SQLDate and aspas results are pasted straight into the SQL text for the period
    ''' bounds, the CaixaEntrada filter and the detail method's CFOP filter.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The single connection shared by both methods. Each call opens it only if it is closed and
    ''' closes it in Finally, so it is never left open between calls.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    ''' <summary>
    ''' Bound to DB in the constructor and reused by both methods as the adapter's select command.
    ''' Each call replaces its CommandText, while CommandTimeout keeps whatever value was last
    ''' assigned.
    ''' </summary>
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    ''' <summary>
    ''' One data set per direction. Each keeps the rows the grid is bound to until the next fill of
    ''' the same direction resets it.
    ''' </summary>
    Dim DataSetEntrada As New DataSet
    Dim DataSetSaida As New DataSet
    Dim dtAdapter As New OleDb.OleDbDataAdapter
    Dim RS As OleDbDataReader
    ''' <summary>
    ''' Holds the whole batch text. The first assignment in each method discards the previous call's
    ''' SQL.
    ''' </summary>
    Dim SQL As String
    Dim DataSet As New DataSet
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Dim CaixaEntrada As String = ""

    ''' <summary>
    ''' Stores the three connection strings and the CaixaEntrada value. CaixaEntrada is applied as a
    ''' filter in every block of both queries.
    ''' </summary>
    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)

        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada

        DB.ConnectionString = ConnectionStringCENTRALIZADOR
        ' A nonblank SPED string takes precedence here. Both populate methods reassign
        ' CENTRALIZADOR before opening, however, so this choice lasts only until the first call.
        If ConnectionStringSPED.Trim.Length > 0 Then DB.ConnectionString = ConnectionStringSPED
        ' The command is tied to the connection object once. Later changes to DB.ConnectionString
        ' therefore apply without rebinding cmd.
        cmd.Connection = DB

    End Sub

    ''' <summary>
    ''' Builds the summary batch for Tipo over DataInicial..DataFinal, fills the matching data set
    ''' and shapes the grid columns. Any failure surfaces as a plain Exception with a database-error
    ''' prefix.
    ''' </summary>
    Public Sub PopulaGridTotais(ByRef dgv As DataGridView, Tipo As String, DataInicial As String, DataFinal As String)

        Try

            ' Drops the previous layout, because the detail method leaves extra Aliquota and CST
            ' columns in the same grid.
            dgv.Columns.Clear()

            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            ' Opened explicitly so the temporary tables created below live in one session for the
            ' whole batch.
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' #u holds the allowed first digits of CFOP. Every block and the TOTAL row filter with
            ' left(CFOP,1) in #u, so only one direction is ever summed.
            SQL = " Create	table #u ( Digito char(1) )"
            ' Only "E" selects 1–3. Every other value, including an empty string, selects 5–7.
            If Tipo = "E" Then
                SQL = SQL & "	insert	#u values ('1')"
                SQL = SQL & "	insert	#u values ('2')"
                SQL = SQL & "	insert	#u values ('3')"
            Else
                SQL = SQL & "	insert	#u values ('5')"
                SQL = SQL & "	insert	#u values ('6')"
                SQL = SQL & "	insert	#u values ('7')"
            End If

            ' Staging table every block inserts into. Values are decimal(12,2), so a sum above
            ' 9,999,999,999.99 does not fit and the batch fails.
            SQL = SQL & "	create	table #t (	CFOP varchar(5)					NULL,"
            SQL = SQL & "						DT_E_S	smalldatetime			NULL,"
            SQL = SQL & "						ValorOperacao decimal(12, 2)	NULL,"
            SQL = SQL & "						BaseCalculo decimal(12, 2)		NULL,"
            SQL = SQL & "						ValorICMS decimal(12, 2)		NULL,"
            SQL = SQL & "						BaseCalculoST decimal(12, 2)	NULL,"
            SQL = SQL & "						ValorICMSST decimal(12, 2)		NULL,"
            SQL = SQL & "						ValorReducao decimal(12, 2)		NULL,"
            SQL = SQL & "						ValorIPI decimal(12, 2)			NULL )"

            ' Block 1 covers Buffer_C100 rows of models 01, 55 and 65. Groups are per date,
            ' CaixaEntrada, IND_OPER, model and CFOP.
            SQL = SQL & "	insert	#t (CFOP, DT_E_S, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI )"
            ' DISTINCT applies after grouping, so groups that differ only in IND_OPER or model but
            ' yield the same CFOP, date and values become a single row in #t.
            SQL = SQL & "	SELECT DISTINCT"
            SQL = SQL & "			CFOP			= b.C170_CFOP,"
            SQL = SQL & "			DT_E_S,"
            ' CFOPs 5929 and 6929 contribute zero to every value in this block, and the same codes
            ' are zeroed in each column below.
            SQL = SQL & "			VL_OPR			= case	when b.C170_CFOP in ('5929','6929') then sum(0) "
            SQL = SQL & "                                    when left(b.C170_CFOP,1) ='3'"
            ' For CFOPs starting with 3, the group's VL_DOC sum is divided by the count of
            ' Buffer_C100 rows sharing its date, CaixaEntrada, IND_OPER and model, whatever their
            ' CFOP. For example, 4 rows with VL_DOC 500 each and 4 matching rows give 2000 / 4 =
            ' 500.00.
            SQL = SQL & "		                            THEN convert(decimal(12,2),sum(b.VL_DOC) / (select count(*) from Buffer_C100 a (readpast)"
            SQL = SQL & "                                         where		a.DT_E_S			= b.DT_E_S "
            SQL = SQL & "                                         and		a.CaixaEntrada	= b.CaixaEntrada "
            SQL = SQL & "                                         and		a.IND_OPER		= b.IND_OPER "
            SQL = SQL & "                                         and		a.COD_MOD		= b.COD_MOD	) ) "
            ' The item sum with vICMSDeson subtracted is compared with max(VL_DOC). If it is
            ' smaller, the sum without the vICMSDeson term is used; otherwise the sum with it
            ' subtracted is used. With items 1000, vICMSDeson 50 and VL_DOC 1000, 950 < 1000 gives
            ' 1000; with VL_DOC 900, 950 is not below 900, so 950 is kept.
            SQL = SQL & "                                        WHEN sum(isnull(b.C170_VL_ITEM,0) - "
            SQL = SQL & "										isnull(b.vICMSDeson,0) -"
            SQL = SQL & "										isnull(b.C170_VL_DESC,0) +"
            SQL = SQL & "										isnull(b.C170_VL_FRT,0) +"
            SQL = SQL & "										isnull(b.C170_VL_SEG,0) +"
            SQL = SQL & "										isnull(b.C170_VL_OUT_DA,0) +"
            SQL = SQL & "										isnull(b.C170_ValorII,0) + "
            SQL = SQL & "										ISNULL(b.VL_ICMS_ST_FCP,0) +"
            SQL = SQL & "										isnull(b.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "										isnull(b.C170_VL_IPI,0) +"
            SQL = SQL & "										isnull(b.C170_VL_IPI_DEVOL,0)) < max(VL_DOC) Then  sum(isnull(b.C170_VL_ITEM,0) - "
            SQL = SQL & "										isnull(b.C170_VL_DESC,0) +"
            SQL = SQL & "										isnull(b.C170_VL_FRT,0) +"
            SQL = SQL & "										isnull(b.C170_VL_SEG,0) +"
            SQL = SQL & "										isnull(b.C170_VL_OUT_DA,0) +"
            SQL = SQL & "										isnull(b.C170_ValorII,0) + "
            SQL = SQL & "										ISNULL(b.VL_ICMS_ST_FCP,0) +"
            SQL = SQL & "										isnull(b.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "										isnull(b.C170_VL_IPI,0) +"
            SQL = SQL & "										isnull(b.C170_VL_IPI_DEVOL,0))  "
            SQL = SQL & "										else"
            SQL = SQL & "										sum(isnull(b.C170_VL_ITEM,0) - "
            SQL = SQL & "										isnull(b.C170_VL_DESC,0) -"
            SQL = SQL & "										isnull(b.vICMSDeson,0) +"
            SQL = SQL & "										isnull(b.VL_ICMS_ST_FCP,0) +"
            SQL = SQL & "										isnull(b.C170_VL_FRT,0) +"
            SQL = SQL & "										isnull(b.C170_VL_SEG,0) +"
            SQL = SQL & "										isnull(b.C170_VL_OUT_DA,0) +"
            SQL = SQL & "										isnull(b.C170_ValorII,0) + "
            SQL = SQL & "										isnull(b.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "										isnull(b.C170_VL_IPI_DEVOL,0) +"
            SQL = SQL & "										isnull(b.C170_VL_IPI,0))"
            SQL = SQL & "										end ,"
            ' Base and ICMS are plain per-item sums, apart from the zeroing of CFOPs 5929 and
            ' 6929.
            SQL = SQL & "			VL_BC_ICMS		= sum(case	when b.C170_CFOP in ('5929','6929') then 0 else b.C170_VL_BC_ICMS end),"
            SQL = SQL & "			VL_ICMS			= sum(case	when b.C170_CFOP in ('5929','6929') then 0 else b.C170_VL_ICMS end),"
            ' The CASE on COD_MOD can sit outside the SUM because COD_MOD is in the GROUP BY.
            ' Model 65 groups therefore get 0 for ST base, ST value and IPI.
            SQL = SQL & "			VL_BC_ICMS_ST	=  case	b.COD_MOD"
            SQL = SQL & "									when '65' then 0"
            ' AND binds before OR, so a row is zeroed when its CST ends in something other than 10
            ' with IND_OPER '0', or when its CFOP is 5929/6929. A CST ending in 10, or IND_OPER
            ' other than '0', keeps the ST base.
            SQL = SQL & "									else sum(case	when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' or b.C170_CFOP in ('5929','6929') then 0 else b.C170_VL_BC_ICMS_ST end) end,"
            SQL = SQL & "			VL_ICMS_ST		=  case	b.COD_MOD"
            SQL = SQL & "									when '65' then 0"
            SQL = SQL & "									else sum(case	when right(C170_CST_ICMS,2) <> '10'  and IND_OPER = '0' or b.C170_CFOP in ('5929','6929') then 0 else b.C170_VL_ICMS_ST end) end,"
            ' Per item, the reduction is item minus ICMS base only when the base is positive and
            ' below the item. Item 100 with base 60 gives 40; base 0 or base 120 gives 0.
            SQL = SQL & "		 	VL_RED_BC		= sum(case	when b.C170_CFOP in ('5929','6929') then 0 "
            SQL = SQL & "										else"
            SQL = SQL & "		 								case when b.C170_VL_ITEM > b.C170_VL_BC_ICMS and b.C170_VL_BC_ICMS > 0 then b.C170_VL_ITEM - b.C170_VL_BC_ICMS else 0 end"
            SQL = SQL & "		 								end ),"
            ' IPI counts only when the IPI rate is nonzero, the CFOP is not 5929/6929 and the IPI
            ' CST is outside the listed codes.
            SQL = SQL & "			VL_IPI			=  case	b.COD_MOD"
            SQL = SQL & "									when '65' then 0"
            SQL = SQL & "									else sum( case	when b.C170_ALIQ_IPI = 0 or b.C170_CFOP in ('5929','6929') then 0 "
            SQL = SQL & "													when b.C170_CST_IPI in ( '02','03','04','05','52','53','54','55' ) then 0"
            SQL = SQL & "													else b.C170_VL_IPI end) end"
            ' nolock reads without waiting on writers, so rows that are still being loaded can
            ' appear in the totals.
            SQL = SQL & "	from	Buffer_C100 b (nolock)"
            SQL = SQL & "	where	b.COD_MOD IN ('01', '55', '65' )"
            ' Rows with the listed COD_SIT values are left out of the totals entirely.
            SQL = SQL & "	and		b.COD_SIT not in ( '02', '03', '04', '05')"
            ' Three date conditions must all hold. DT_E_S lies in the range, Ano equals the year
            ' of DataInicial, and Mes lies between the month numbers of the two dates; 01/03 to
            ' 31/03 gives Mes between 3 and 3.
            SQL = SQL & "	and		b.DT_E_S between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "	and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "	and		b.Mes between Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ") And Month(" & Funcoes.SQLDate(DataFinal, "S", "") & ")"
            ' CaixaEntrada is embedded as literal text, so the value the constructor received
            ' decides which buffer rows are read.
            SQL = SQL & "    and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "	and		left(b.C170_CFOP,1) in (select digito from #u)"
            ' Grouping per date keeps one row per day in #t. The final SELECT then folds the days
            ' together by CFOP.
            SQL = SQL & "	group by  b.DT_E_S, b.CaixaEntrada, b.IND_OPER, b.COD_MOD, b.C170_CFOP"

            ' Block 2 covers models 06, 28 and 29. Here only COD_SIT 02 and 03 are excluded, and
            ' COD_SIT is part of the grouping.
            SQL = SQL & "	insert	#t (CFOP, DT_E_S, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI)"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.C170_CFOP,"
            SQL = SQL & "			DT_E_S,"
            SQL = SQL & "			VL_OPR			= sum(	isnull(b.C170_VL_ITEM,0) - "
            ' VL_DESC is unqualified here, while block 1 subtracts the item-level C170_VL_DESC.
            SQL = SQL & "											isnull(VL_DESC,0) +"
            SQL = SQL & "											isnull(b.C170_VL_FRT,0) +"
            SQL = SQL & "											isnull(b.C170_VL_SEG,0) +"
            SQL = SQL & "											isnull(b.C170_VL_OUT_DA,0) +"
            SQL = SQL & "											isnull(b.C170_ValorII,0) + "
            SQL = SQL & "											isnull(b.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "											isnull(b.C170_VL_IPI,0) "
            SQL = SQL & "										  ),"
            SQL = SQL & "			VL_BC_ICMS		= sum(b.C170_VL_BC_ICMS),"
            SQL = SQL & "			VL_ICMS			= sum(b.C170_VL_ICMS),"
            SQL = SQL & "			VL_BC_ICMS_ST	= sum(case when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' then 0 else b.C170_VL_BC_ICMS_ST end),"
            SQL = SQL & "			VL_ICMS_ST		= sum(case when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' then 0 else b.C170_VL_ICMS_ST end),"
            SQL = SQL & "			VL_RED_BC		= sum(case when b.C170_VL_ITEM > b.C170_VL_BC_ICMS and b.C170_VL_BC_ICMS > 0 then b.C170_VL_ITEM - b.C170_VL_BC_ICMS else 0 end ),"
            ' IPI is never counted for these models.
            SQL = SQL & "			ValorIPI		= 0"
            SQL = SQL & "	from	Buffer_C100 b (nolock)"
            SQL = SQL & "	where	b.COD_MOD IN ('06', '28', '29')"
            SQL = SQL & "	and		b.COD_SIT not in ( '02', '03')"
            SQL = SQL & "	and		b.DT_E_S between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "	and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "	and		b.Mes between Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ") And Month(" & Funcoes.SQLDate(DataFinal, "S", "") & ")"
            SQL = SQL & "    and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "	and		left(b.C170_CFOP,1) in (select digito from #u)"
            SQL = SQL & "	group by  b.Ano, b.Mes, b.DT_E_S, b.CaixaEntrada, b.IND_OPER, b.COD_SIT, b.C170_CFOP"

            ' Block 3 reads Buffer_C400, dating rows by C405_DT_DOC and excluding C460_COD_SIT
            ' '02'. No ST, reduction or IPI is counted.
            SQL = SQL & "	insert	#t (CFOP ,DT_E_S, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI )"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.C470_CFOP,"
            SQL = SQL & "			b.C405_DT_DOC,"
            SQL = SQL & "			VL_OPR			= sum(isnull(b.C470_VL_ITEM,0)),"
            SQL = SQL & "			VL_BC_ICMS		= sum(isnull(b.C470_VL_BC_ICMS,0)),"
            ' ICMS is recomputed from the summed base and the group's aliquot rather than summed
            ' per item. A base of 1000.00 at rate 18 gives 180.00.
            SQL = SQL & "			VL_ICMS			= convert(decimal(12,2),sum(isnull(b.C470_VL_BC_ICMS,0)) * b.C470_ALIQ_ICMS /100) ,"
            SQL = SQL & "			BaseCalculoST	= 0,"
            SQL = SQL & "			ValorICMSST		= 0,"
            SQL = SQL & "			ValorReducao	= 0, "
            SQL = SQL & "			ValorIPI		= 0 "
            SQL = SQL & "	from	Buffer_C400 b (nolock)"
            SQL = SQL & "	where	b.C460_COD_SIT <> '02'"
            SQL = SQL & "			and		b.C405_DT_DOC between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "			and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "			and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "	and		b.Mes between Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ") And Month(" & Funcoes.SQLDate(DataFinal, "S", "") & ")"
            SQL = SQL & "			and		left(b.C470_CFOP,1) in (select digito from #u)"
            ' The aliquot is in the GROUP BY, so each rate gets its own computed ICMS before the
            ' per-CFOP sum.
            SQL = SQL & "	group by b.CaixaEntrada, b.Ano, b.Mes,b.C405_DT_DOC, b.C470_CFOP, b.C470_ALIQ_ICMS"

            ' Block 4 reads Buffer_C800, dating rows by DT_DOC and excluding COD_SIT 02 and 03.
            SQL = SQL & "	insert	#t (CFOP ,DT_E_S, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI )"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.CFOP,"
            SQL = SQL & "			DT_DOC, 	"
            SQL = SQL & "			VL_OPR			= sum(isnull(b.VL_ITEM,0)),"
            ' Rows whose CST ends in 30, 40, 41, 50 or 60 add their item value to the operation
            ' total but nothing to the base or ICMS.
            SQL = SQL & "			VL_BC_ICMS		= SUM(case when right(b.CST_ICMS,2) in ('30','40','41','50','60') then 0 else b.VL_BC_ICMS end),"
            SQL = SQL & "			VL_ICMS			= SUM(case when right(b.CST_ICMS,2) in ('30','40','41','50','60') then 0 else b.VL_ICMS end),"
            SQL = SQL & "			BaseCalculoST	= 0,"
            SQL = SQL & "			ValorICMSST		= 0,"
            SQL = SQL & "			ValorReducao	= 0,"
            SQL = SQL & "			ValorIPI		= 0"
            SQL = SQL & "	from	Buffer_C800 b (nolock)"
            SQL = SQL & "	where	COD_SIT not in ('02', '03')"
            SQL = SQL & "			and		b.DT_DOC between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "			and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "			and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "	        and		b.Mes between Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ") And Month(" & Funcoes.SQLDate(DataFinal, "S", "") & ")"
            SQL = SQL & "			and		left(b.CFOP,1) in (select digito from #u)"
            SQL = SQL & "	group by b.Ano, b.Mes, b.CaixaEntrada, b.DT_DOC, b.CFOP"

            ' Block 5 covers models 07, 08 and 57. It counts the same operation value as block 2,
            ' plus base, ICMS and reduction, but no ST or IPI.
            SQL = SQL & "	insert	#t (CFOP, DT_E_S, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI)"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.C170_CFOP,"
            SQL = SQL & "			b.DT_E_S,"
            SQL = SQL & "			VL_OPR			= sum(	isnull(b.C170_VL_ITEM,0) - "
            SQL = SQL & "											isnull(VL_DESC,0) +"
            SQL = SQL & "											isnull(b.C170_VL_FRT,0) +"
            SQL = SQL & "											isnull(b.C170_VL_SEG,0) +"
            SQL = SQL & "											isnull(b.C170_VL_OUT_DA,0) +"
            SQL = SQL & "											isnull(b.C170_ValorII,0) + "
            SQL = SQL & "											isnull(b.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "											isnull(b.C170_VL_IPI,0) "
            SQL = SQL & "										  ),"
            SQL = SQL & "			VL_BC_ICMS		= sum(b.C170_VL_BC_ICMS),"
            SQL = SQL & "			VL_ICMS			= sum(b.C170_VL_ICMS),"
            SQL = SQL & "			BaseCalculoST	= 0,"
            SQL = SQL & "			ValorICMSST		= 0,"
            SQL = SQL & "			ValorReducao	= sum( case when b.C170_VL_ITEM > b.C170_VL_BC_ICMS and b.C170_VL_BC_ICMS > 0 then b.C170_VL_ITEM - b.C170_VL_BC_ICMS else 0 end ),"
            SQL = SQL & "			ValorIPI		= 0"
            SQL = SQL & "	from	Buffer_C100 b (nolock)"
            SQL = SQL & "	where	b.COD_MOD IN ('07', '08', '57')"
            SQL = SQL & "			and		b.COD_SIT not in ( '02', '03', '04', '05')"
            SQL = SQL & "			and		b.DT_E_S between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "			And		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "			and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "	        and		b.Mes between Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ") And Month(" & Funcoes.SQLDate(DataFinal, "S", "") & ")"
            SQL = SQL & "			and		left(b.C170_CFOP,1) in (select digito from #u)"
            SQL = SQL & "	group by  b.Ano, b.Mes, b.CaixaEntrada, b.IND_OPER, b.C170_CFOP,b.DT_E_S"

            ' Block 6 covers models 21 and 22, whose operation value is the item value alone, with
            ' no discount or additions.
            SQL = SQL & "	insert	#t (CFOP, DT_E_S, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI)"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= C170_CFOP,"
            SQL = SQL & "			b.DT_E_S, "
            ' A NULL item value counts as 0 here, while NULLs in the other sums are skipped by
            ' SUM.
            SQL = SQL & "			VL_OPR			= sum(isnull(C170_VL_ITEM,0)),"
            SQL = SQL & "			VL_BC_ICMS		= sum(C170_VL_BC_ICMS),"
            SQL = SQL & "			VL_ICMS			= sum(C170_VL_ICMS),"
            SQL = SQL & "			VL_BC_ICMS_ST	= sum(case when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' then 0 else C170_VL_BC_ICMS_ST end),"
            SQL = SQL & "			VL_ICMS_ST		= sum(case when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' then 0 else b.C170_VL_ICMS_ST end),"
            SQL = SQL & "			VL_RED_BC		= sum(case when C170_VL_ITEM > C170_VL_BC_ICMS and C170_VL_BC_ICMS > 0 then C170_VL_ITEM - C170_VL_BC_ICMS else 0 end ),"
            SQL = SQL & "			ValorIPI		= 0"
            SQL = SQL & "	from	Buffer_C100 b (nolock)"
            SQL = SQL & "	where	b.COD_MOD IN ('21', '22')"
            SQL = SQL & "			and		COD_SIT not in ( '02', '03')"
            SQL = SQL & "			and		b.DT_E_S between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "			and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "			and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "	        and		b.Mes between Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ") And Month(" & Funcoes.SQLDate(DataFinal, "S", "") & ")"
            SQL = SQL & "			and		left(b.C170_CFOP,1) in (select digito from #u)"
            SQL = SQL & "	group by b.Ano, b.Mes, b.CaixaEntrada, b.IND_OPER, b.C170_CFOP, b.DT_E_S"

            ' The TOTAL row sums every row already in #t and leaves DT_E_S NULL. It must be
            ' inserted after all six blocks and before the final SELECT to include them all.
            SQL = SQL & "	insert	#t (CFOP, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI )"
            SQL = SQL & "	select	CFOP			= 'TOTAL',"
            SQL = SQL & "			ValorOperacao	= sum(ValorOperacao),"
            SQL = SQL & "			BaseCalculo		= sum(BaseCalculo),"
            SQL = SQL & "			ValorICMS		= sum(ValorICMS),"
            SQL = SQL & "			BaseCalculoST	= sum(BaseCalculoST),"
            SQL = SQL & "			ValorICMSST		= sum(ValorICMSST),"
            SQL = SQL & "			ValorReducao	= sum(ValorReducao),"
            SQL = SQL & "			ValorIPI		= sum(ValorIPI)"
            SQL = SQL & "	from	#t"
            ' Every row in #t already passed the same digit filter, so this condition selects all
            ' of them.
            SQL = SQL & "	where	left(CFOP,1)	in (select digito from #u)"

            ' Collapses the daily rows into one line per CFOP, with TOTAL kept as its own line.
            SQL = SQL & "	select	CFOP,"
            ' A Descricao column of 100 spaces, so the grid has a column of that name. Nothing in
            ' this class fills it.
            SQL = SQL & "			Descricao		= space(100),"
            SQL = SQL & "			ValorOperacao	= sum(ValorOperacao),"
            SQL = SQL & "			BaseCalculo		= sum(BaseCalculo),"
            SQL = SQL & "			ValorICMS		= sum(ValorICMS),"
            SQL = SQL & "			BaseCalculoST	= sum(BaseCalculoST),"
            SQL = SQL & "			ValorICMSST		= sum(ValorICMSST),"
            SQL = SQL & "			ValorReducao	= sum(ValorReducao),"
            SQL = SQL & "			ValorIPI		= sum(ValorIPI)"
            SQL = SQL & "	from	#t "
            SQL = SQL & "	group by CFOP"
            ' 'TOTAL' starts with a letter, so it sorts after the numeric CFOP codes and appears
            ' as the last row.
            SQL = SQL & "	order by CFOP"

            ' 0 removes the time limit. The value stays on the shared command, so later detail
            ' calls also run without one.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd

            ' Each direction fills its own data set and table name. A Tipo other than "E" or "S"
            ' builds the SQL but never runs it or binds a table.
            If Tipo = "E" Then
                dgv.DataSource = Nothing
                ' Reset clears both rows and schema, so Fill rebuilds columns to match this query.
                ' Without it, the detail method's Aliquota and CST columns would persist in the
                ' same table.
                DataSetEntrada.Reset()
                dtAdapter.Fill(DataSetEntrada, "TabelaEntrada")
                dgv.DataSource = DataSetEntrada
                dgv.DataMember = "TabelaEntrada"
            ElseIf Tipo = "S" Then
                dgv.DataSource = Nothing
                DataSetSaida.Reset()
                dtAdapter.Fill(DataSetSaida, "TabelaSaida")
                dgv.DataSource = DataSetSaida
                dgv.DataMember = "TabelaSaida"
            End If

            ' These lookups assume the bound table produced columns with exactly these names. A
            ' missing one yields Nothing and throws, and the Catch below wraps that exception.
            dgv.Columns("CFOP").HeaderText = "CFOP"
            dgv.Columns("Descricao").HeaderText = "Descricao"

            dgv.Columns("ValorOperacao").HeaderText = "Valor Operação"
            ' Uses the current culture's group and decimal separators. 1234567.5 shows as
            ' 1,234,567.50 under an invariant culture.
            dgv.Columns("ValorOperacao").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("BaseCalculo").HeaderText = "Base de Cálculo"
            dgv.Columns("BaseCalculo").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("ValorICMS").HeaderText = "Valor ICMS"
            dgv.Columns("ValorICMS").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("BaseCalculoST").HeaderText = "Base de Cálculo ST"
            dgv.Columns("BaseCalculoST").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("ValorICMSST").HeaderText = "Valor ICMS ST"
            dgv.Columns("ValorICMSST").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("ValorReducao").HeaderText = "Valor Redução"
            dgv.Columns("ValorReducao").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("ValorIPI").HeaderText = "Valor IPI"
            dgv.Columns("ValorIPI").DefaultCellStyle.Format = "###,###,##0.00"

        Catch ex As OleDb.OleDbException
            ' Both handlers rethrow a new Exception carrying only the message text. The original
            ' exception type and stack are not attached as InnerException.
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As System.Exception
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Finally
            ' Runs on success and on failure, ending the session and with it the #u and #t tables
            ' created by the batch.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same pipeline as PopulaGridTotais, restricted to one CFOP and one month and split further by
    ''' CST and aliquot. The grid gains Aliquota and CST columns.
    ''' </summary>
    Public Sub PopulaGridTotaisDetalhe(ByRef dgv As DataGridView, Tipo As String, DataInicial As String, DataFinal As String, CFOP As String)
        Try

            dgv.Columns.Clear()

            ' Like the summary method, always reads from the CENTRALIZADOR connection string.
            DB.ConnectionString = ConnectionStringCENTRALIZADOR
            If DB.State = ConnectionState.Closed Then DB.Open()

            ' Same first-digit filter as the summary. If the CFOP passed in does not start with a
            ' digit for the chosen Tipo, every block returns nothing and only a TOTAL row with
            ' NULL sums remains.
            SQL = " Create	table #u ( Digito char(1) )"
            If Tipo = "E" Then
                SQL = SQL & "	insert	#u values ('1')"
                SQL = SQL & "	insert	#u values ('2')"
                SQL = SQL & "	insert	#u values ('3')"
            Else
                SQL = SQL & "	insert	#u values ('5')"
                SQL = SQL & "	insert	#u values ('6')"
                SQL = SQL & "	insert	#u values ('7')"
            End If

            ' Adds CST and Aliquota to the staging table. CST is varchar(3), so longer CST codes
            ' do not fit.
            SQL = SQL & "	create	table #t (	CFOP varchar(5)					NULL,"
            SQL = SQL & "						CST	 varchar(3)					NULL,"
            SQL = SQL & "						Aliquota decimal(12, 2)			NULL,"
            SQL = SQL & "						DT_E_S	smalldatetime			NULL,"
            SQL = SQL & "						ValorOperacao decimal(12, 2)	NULL,"
            SQL = SQL & "						BaseCalculo decimal(12, 2)		NULL,"
            SQL = SQL & "						ValorICMS decimal(12, 2)		NULL,"
            SQL = SQL & "						BaseCalculoST decimal(12, 2)	NULL,"
            SQL = SQL & "						ValorICMSST decimal(12, 2)		NULL,"
            SQL = SQL & "						ValorReducao decimal(12, 2)		NULL,"
            SQL = SQL & "						ValorIPI decimal(12, 2)			NULL)"

            ' Columns are matched by position, so each SELECT below must list date, aliquot and
            ' CST in this order.
            SQL = SQL & "	insert	#t (CFOP, DT_E_S, Aliquota, CST, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI )"
            SQL = SQL & "	SELECT DISTINCT"
            SQL = SQL & "			CFOP			= b.C170_CFOP,"
            SQL = SQL & "			DT_E_S,"
            SQL = SQL & "			C170_ALIQ_ICMS,"
            SQL = SQL & "			C170_CST_ICMS,"
            ' Operation value here is the plain item sum with only 5929/6929 zeroed. It has no
            ' VL_DOC comparison, vICMSDeson term or special rule for CFOPs starting with 3, so it
            ' need not equal the summary row for the same CFOP.
            SQL = SQL & "			VL_OPR			= sum(case	when b.C170_CFOP in ('5929','6929') then 0 "
            SQL = SQL & "										else"
            SQL = SQL & "										isnull(b.C170_VL_ITEM,0) - "
            SQL = SQL & "										isnull(b.C170_VL_DESC,0) +"
            SQL = SQL & "										isnull(b.C170_VL_FRT,0) +"
            SQL = SQL & "										isnull(b.C170_VL_SEG,0) +"
            SQL = SQL & "										isnull(b.C170_VL_OUT_DA,0) +"
            SQL = SQL & "										isnull(b.C170_ValorII,0) + "
            SQL = SQL & "										isnull(b.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "										isnull(b.C170_VL_IPI,0)"
            SQL = SQL & "										end ),"
            SQL = SQL & "			VL_BC_ICMS		= sum(case	when b.C170_CFOP in ('5929','6929') then 0 else b.C170_VL_BC_ICMS end),"
            SQL = SQL & "			VL_ICMS			= sum(case	when b.C170_CFOP in ('5929','6929') then 0 else b.C170_VL_ICMS end),"
            SQL = SQL & "			VL_BC_ICMS_ST	=  case	b.COD_MOD"
            SQL = SQL & "									when '65' then 0"
            SQL = SQL & "									else sum(case	when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' or b.C170_CFOP in ('5929','6929') then 0 else b.C170_VL_BC_ICMS_ST end) end,"
            SQL = SQL & "			VL_ICMS_ST		=  case	b.COD_MOD"
            SQL = SQL & "									when '65' then 0"
            SQL = SQL & "									else sum(case	when right(C170_CST_ICMS,2) <> '10'  and IND_OPER = '0' or b.C170_CFOP in ('5929','6929') then 0 else b.C170_VL_ICMS_ST end) end,"
            SQL = SQL & "		 	VL_RED_BC		= sum(case	when b.C170_CFOP in ('5929','6929') then 0 "
            SQL = SQL & "										else"
            SQL = SQL & "		 								case when b.C170_VL_ITEM > b.C170_VL_BC_ICMS and b.C170_VL_BC_ICMS > 0 then b.C170_VL_ITEM - b.C170_VL_BC_ICMS else 0 end"
            SQL = SQL & "		 								end ),"
            SQL = SQL & "			VL_IPI			=  case	b.COD_MOD"
            SQL = SQL & "									when '65' then 0"
            SQL = SQL & "									else sum( case	when b.C170_ALIQ_IPI = 0 or b.C170_CFOP in ('5929','6929') then 0 "
            SQL = SQL & "													when b.C170_CST_IPI in ( '02','03','04','05','52','53','54','55' ) then 0"
            SQL = SQL & "													else b.C170_VL_IPI end) end"
            SQL = SQL & "	from	Buffer_C100 b (nolock)"
            SQL = SQL & "	where	b.COD_MOD IN ('01', '55', '65' )"
            SQL = SQL & "	and		b.COD_SIT not in ( '02', '03', '04', '05')"
            SQL = SQL & "	and		b.DT_E_S between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "	and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            ' Only the month of DataInicial is matched, unlike the Mes range used in the summary.
            SQL = SQL & "	and		b.Mes = Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "    and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Exact match on the CFOP argument, which is embedded through aspas like CaixaEntrada.
            SQL = SQL & "	and		b.C170_CFOP = " & Funcoes.aspas(CFOP)
            SQL = SQL & "	and		left(b.C170_CFOP,1) in (select digito from #u)"
            ' Adding aliquot and CST to the grouping splits one CFOP into one row per rate and tax
            ' situation per day.
            SQL = SQL & "	group by  b.DT_E_S, b.CaixaEntrada, b.IND_OPER, b.COD_MOD, b.C170_CFOP, b.C170_ALIQ_ICMS, b.C170_CST_ICMS"

            SQL = SQL & "	insert	#t (CFOP, DT_E_S, Aliquota, CST, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI)"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.C170_CFOP,"
            SQL = SQL & "			DT_E_S,"
            SQL = SQL & "			C170_ALIQ_ICMS,"
            SQL = SQL & "			C170_CST_ICMS,"
            SQL = SQL & "			VL_OPR			= sum(	isnull(b.C170_VL_ITEM,0) - "
            ' VL_DESC is unqualified, as in the summary's block 2.
            SQL = SQL & "											isnull(VL_DESC,0) +"
            SQL = SQL & "											isnull(b.C170_VL_FRT,0) +"
            SQL = SQL & "											isnull(b.C170_VL_SEG,0) +"
            SQL = SQL & "											isnull(b.C170_VL_OUT_DA,0) +"
            SQL = SQL & "											isnull(b.C170_ValorII,0) + "
            SQL = SQL & "											isnull(b.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "											isnull(b.C170_VL_IPI,0) "
            SQL = SQL & "										  ),"
            SQL = SQL & "			VL_BC_ICMS		= sum(b.C170_VL_BC_ICMS),"
            SQL = SQL & "			VL_ICMS			= sum(b.C170_VL_ICMS),"
            SQL = SQL & "			VL_BC_ICMS_ST	= sum(case when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' then 0 else b.C170_VL_BC_ICMS_ST end),"
            SQL = SQL & "			VL_ICMS_ST		= sum(case when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' then 0 else b.C170_VL_ICMS_ST end),"
            SQL = SQL & "			VL_RED_BC		= sum(case when b.C170_VL_ITEM > b.C170_VL_BC_ICMS and b.C170_VL_BC_ICMS > 0 then b.C170_VL_ITEM - b.C170_VL_BC_ICMS else 0 end ),"
            SQL = SQL & "			ValorIPI		= 0"
            SQL = SQL & "	from	Buffer_C100 b (nolock)"
            SQL = SQL & "	where	b.COD_MOD IN ('06', '28', '29')"
            SQL = SQL & "	and		b.COD_SIT not in ( '02', '03')"
            SQL = SQL & "	and		b.DT_E_S between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "	and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "	and		b.Mes = Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "    and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "	and		b.C170_CFOP = " & Funcoes.aspas(CFOP)
            SQL = SQL & "	and		left(b.C170_CFOP,1) in (select digito from #u)"
            SQL = SQL & "	group by  b.Ano, b.Mes, b.DT_E_S, b.CaixaEntrada, b.IND_OPER, b.COD_SIT, b.C170_CFOP ,b.C170_ALIQ_ICMS ,b.C170_CST_ICMS"

            SQL = SQL & "	insert	#t (CFOP ,DT_E_S, Aliquota, CST, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI )"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.C470_CFOP,"
            SQL = SQL & "			b.C405_DT_DOC,"
            SQL = SQL & "			b.C470_ALIQ_ICMS,"
            SQL = SQL & "			b.C470_CST_ICMS,"
            SQL = SQL & "			VL_OPR			= sum(isnull(b.C470_VL_ITEM,0)),"
            SQL = SQL & "			VL_BC_ICMS		= sum(isnull(b.C470_VL_BC_ICMS,0)),"
            ' Same recomputation as the summary, carried per CST here. A base of 500.00 at rate 12
            ' gives 60.00.
            SQL = SQL & "			VL_ICMS			= convert(decimal(12,2),sum(isnull(b.C470_VL_BC_ICMS,0)) * b.C470_ALIQ_ICMS /100) ,"
            SQL = SQL & "			BaseCalculoST	= 0,"
            SQL = SQL & "			ValorICMSST		= 0,"
            SQL = SQL & "			ValorReducao	= 0, "
            SQL = SQL & "			ValorIPI		= 0 "
            SQL = SQL & "	from	Buffer_C400 b (nolock)"
            SQL = SQL & "	where	b.C460_COD_SIT <> '02'"
            SQL = SQL & "			and		b.C405_DT_DOC between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "			and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "			and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "			and		b.Mes = Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "			and		b.C470_CFOP = " & Funcoes.aspas(CFOP)
            SQL = SQL & "			and		left(b.C470_CFOP,1) in (select digito from #u)"
            ' The aliquot is listed twice in this GROUP BY; the repetition has no effect on the
            ' groups.
            SQL = SQL & "	group by b.CaixaEntrada, b.Ano, b.Mes,b.C405_DT_DOC, b.C470_CFOP, b.C470_ALIQ_ICMS,b.C470_ALIQ_ICMS,b.C470_CST_ICMS"

            SQL = SQL & "	insert	#t (CFOP ,DT_E_S, Aliquota, CST, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI )"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.CFOP,"
            SQL = SQL & "			DT_DOC, "
            ' ALIQ_ICMS is also grouped, so MAX sees a single value. It reports 0 as the aliquot
            ' for CSTs ending in 30, 40, 41, 50 or 60.
            SQL = SQL & "			ALIQ_ICMS		= max(case when right(b.CST_ICMS,2) in ('30','40','41','50','60') then 0 else b.ALIQ_ICMS end),"
            SQL = SQL & "			b.CST_ICMS, "
            SQL = SQL & "			VL_OPR			= sum(isnull(b.VL_ITEM,0)),"
            SQL = SQL & "			VL_BC_ICMS		= SUM(case when right(b.CST_ICMS,2) in ('30','40','41','50','60') then 0 else b.VL_BC_ICMS end),"
            SQL = SQL & "			VL_ICMS			= SUM(case when right(b.CST_ICMS,2) in ('30','40','41','50','60') then 0 else b.VL_ICMS end),"
            SQL = SQL & "			BaseCalculoST	= 0,"
            SQL = SQL & "			ValorICMSST		= 0,"
            SQL = SQL & "			ValorReducao	= 0,"
            SQL = SQL & "			ValorIPI		= 0"
            SQL = SQL & "	from	Buffer_C800 b (nolock)"
            SQL = SQL & "	where	COD_SIT not in ('02', '03')"
            SQL = SQL & "			and		b.DT_DOC between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "			and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "			and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "			and		b.Mes = Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "			and		b.CFOP= " & Funcoes.aspas(CFOP)
            SQL = SQL & "			and		left(b.CFOP,1) in (select digito from #u)"
            ' Grouping by both CST and aliquot keeps the zeroed-aliquot rows apart from taxed rows
            ' of the same CFOP.
            SQL = SQL & "	group by b.Ano, b.Mes, b.CaixaEntrada, b.DT_DOC, b.CFOP, b.CST_ICMS, b.ALIQ_ICMS"

            SQL = SQL & "	insert	#t (CFOP, DT_E_S, Aliquota, CST, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI)"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.C170_CFOP,"
            SQL = SQL & "			b.DT_E_S,"
            SQL = SQL & "			b.C170_ALIQ_ICMS,"
            SQL = SQL & "			b.C170_CST_ICMS,"
            SQL = SQL & "			VL_OPR			= sum(	isnull(b.C170_VL_ITEM,0) - "
            SQL = SQL & "											isnull(VL_DESC,0) +"
            SQL = SQL & "											isnull(b.C170_VL_FRT,0) +"
            SQL = SQL & "											isnull(b.C170_VL_SEG,0) +"
            SQL = SQL & "											isnull(b.C170_VL_OUT_DA,0) +"
            SQL = SQL & "											isnull(b.C170_ValorII,0) + "
            SQL = SQL & "											isnull(b.C170_VL_ICMS_ST,0) +"
            SQL = SQL & "											isnull(b.C170_VL_IPI,0) "
            SQL = SQL & "										  ),"
            SQL = SQL & "			VL_BC_ICMS		= sum(b.C170_VL_BC_ICMS),"
            SQL = SQL & "			VL_ICMS			= sum(b.C170_VL_ICMS),"
            SQL = SQL & "			BaseCalculoST	= 0,"
            SQL = SQL & "			ValorICMSST		= 0,"
            SQL = SQL & "			ValorReducao	= sum( case when b.C170_VL_ITEM > b.C170_VL_BC_ICMS and b.C170_VL_BC_ICMS > 0 then b.C170_VL_ITEM - b.C170_VL_BC_ICMS else 0 end ),"
            SQL = SQL & "			ValorIPI		= 0"
            SQL = SQL & "	from	Buffer_C100 b (nolock)"
            SQL = SQL & "	where	b.COD_MOD IN ('07', '08', '57')"
            SQL = SQL & "			and		b.COD_SIT not in ( '02', '03', '04', '05')"
            SQL = SQL & "			and		b.DT_E_S between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "			And		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "			and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "			and		b.Mes = Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "			and		b.C170_CFOP = " & Funcoes.aspas(CFOP)
            SQL = SQL & "			and		left(b.C170_CFOP,1) in (select digito from #u)"
            SQL = SQL & "	group by  b.Ano, b.Mes, b.CaixaEntrada, b.IND_OPER, b.C170_CFOP,b.DT_E_S, b.C170_ALIQ_ICMS, b.C170_CST_ICMS"

            SQL = SQL & "	insert	#t (CFOP, DT_E_S, Aliquota, CST, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI)"
            SQL = SQL & "	select	distinct"
            SQL = SQL & "			CFOP			= b.C170_CFOP,"
            SQL = SQL & "			b.DT_E_S, "
            SQL = SQL & "			b.C170_ALIQ_ICMS, "
            SQL = SQL & "			b.C170_CST_ICMS, "
            SQL = SQL & "			VL_OPR			= sum(isnull(C170_VL_ITEM,0)),"
            SQL = SQL & "			VL_BC_ICMS		= sum(C170_VL_BC_ICMS),"
            SQL = SQL & "			VL_ICMS			= sum(C170_VL_ICMS),"
            SQL = SQL & "			VL_BC_ICMS_ST	= sum(case when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' then 0 else C170_VL_BC_ICMS_ST end),"
            SQL = SQL & "			VL_ICMS_ST		= sum(case when right(C170_CST_ICMS,2) <> '10' and IND_OPER = '0' then 0 else b.C170_VL_ICMS_ST end),"
            SQL = SQL & "			VL_RED_BC		= sum(case when C170_VL_ITEM > C170_VL_BC_ICMS and C170_VL_BC_ICMS > 0 then C170_VL_ITEM - C170_VL_BC_ICMS else 0 end ),"
            SQL = SQL & "			ValorIPI		= 0"
            SQL = SQL & "	from	Buffer_C100 b (nolock)"
            SQL = SQL & "	where	b.COD_MOD IN ('21', '22')"
            SQL = SQL & "			and		COD_SIT not in ( '02', '03')"
            SQL = SQL & "			and		b.DT_E_S between " & Funcoes.SQLDate(DataInicial, "S", "") & " And " & Funcoes.SQLDate(DataFinal, "S", "")
            SQL = SQL & "			and		b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL = SQL & "			and		b.Ano = Year(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "			and		b.Mes = Month(" & Funcoes.SQLDate(DataInicial, "S", "") & ")"
            SQL = SQL & "			and		b.C170_CFOP = " & Funcoes.aspas(CFOP)
            SQL = SQL & "			and		left(b.C170_CFOP,1) in (select digito from #u)"
            SQL = SQL & "	group by b.Ano, b.Mes, b.CaixaEntrada, b.IND_OPER, b.C170_CFOP, b.DT_E_S, b.C170_ALIQ_ICMS, b.C170_CST_ICMS"

            ' The TOTAL row gets CST '' and aliquot 0, so it forms its own group in the final
            ' SELECT.
            SQL = SQL & "	insert	#t (CFOP, CST, Aliquota, ValorOperacao, BaseCalculo, ValorICMS, BaseCalculoST, ValorICMSST, ValorReducao, ValorIPI )"
            SQL = SQL & "	select	CFOP			= 'TOTAL',"
            SQL = SQL & "			CST         	= '',"
            SQL = SQL & "			Aliquota        = 0,"
            SQL = SQL & "			ValorOperacao	= sum(ValorOperacao),"
            SQL = SQL & "			BaseCalculo		= sum(BaseCalculo),"
            SQL = SQL & "			ValorICMS		= sum(ValorICMS),"
            SQL = SQL & "			BaseCalculoST	= sum(BaseCalculoST),"
            SQL = SQL & "			ValorICMSST		= sum(ValorICMSST),"
            SQL = SQL & "			ValorReducao	= sum(ValorReducao),"
            SQL = SQL & "			ValorIPI		= sum(ValorIPI)"
            SQL = SQL & "	from	#t"
            SQL = SQL & "	where	left(CFOP,1)	in (select digito from #u)"

            SQL = SQL & "	select	CFOP,"
            SQL = SQL & "			Aliquota,"
            SQL = SQL & "			CST,"
            SQL = SQL & "			Descricao		= space(100),"
            SQL = SQL & "			ValorOperacao	= sum(ValorOperacao),"
            SQL = SQL & "			BaseCalculo		= sum(BaseCalculo),"
            SQL = SQL & "			ValorICMS		= sum(ValorICMS),"
            SQL = SQL & "			BaseCalculoST	= sum(BaseCalculoST),"
            SQL = SQL & "			ValorICMSST		= sum(ValorICMSST),"
            SQL = SQL & "			ValorReducao	= sum(ValorReducao),"
            SQL = SQL & "			ValorIPI		= sum(ValorIPI)"
            SQL = SQL & "	from	#t "
            ' Folds the daily rows into one line per CFOP, CST and aliquot.
            SQL = SQL & "	group by CFOP, CST, Aliquota"
            SQL = SQL & "	order by CFOP"

            ' CommandTimeout is not set here, so the command keeps its default or the 0 left by an
            ' earlier summary call.
            cmd.CommandText = SQL
            dtAdapter.SelectCommand = cmd

            ' Same direction-based binding as the summary. Reset is what drops the summary's
            ' column layout before this fill.
            If Tipo = "E" Then
                dgv.DataSource = Nothing
                DataSetEntrada.Reset()
                dtAdapter.Fill(DataSetEntrada, "TabelaEntrada")
                dgv.DataSource = DataSetEntrada
                dgv.DataMember = "TabelaEntrada"
            ElseIf Tipo = "S" Then
                dgv.DataSource = Nothing
                DataSetSaida.Reset()
                dtAdapter.Fill(DataSetSaida, "TabelaSaida")
                dgv.DataSource = DataSetSaida
                dgv.DataMember = "TabelaSaida"
            End If

            dgv.Columns("CFOP").HeaderText = "CFOP"
            dgv.Columns("Descricao").HeaderText = "Descricao"

            dgv.Columns("ValorOperacao").HeaderText = "Valor Operação"
            dgv.Columns("ValorOperacao").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("BaseCalculo").HeaderText = "Base de Cálculo"
            dgv.Columns("BaseCalculo").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("ValorICMS").HeaderText = "Valor ICMS"
            dgv.Columns("ValorICMS").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("BaseCalculoST").HeaderText = "Base de Cálculo ST"
            dgv.Columns("BaseCalculoST").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("ValorICMSST").HeaderText = "Valor ICMS ST"
            dgv.Columns("ValorICMSST").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("ValorReducao").HeaderText = "Valor Redução"
            dgv.Columns("ValorReducao").DefaultCellStyle.Format = "###,###,##0.00"

            dgv.Columns("ValorIPI").HeaderText = "Valor IPI"
            dgv.Columns("ValorIPI").DefaultCellStyle.Format = "###,###,##0.00"

        Catch ex As OleDb.OleDbException
            ' Same wrapping as the summary. Only the message survives, prefixed with the
            ' database-error text.
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Catch ex As System.Exception
            Throw New Exception("Erro No Banco de Dados: " & ex.Message)
        Finally
            ' Closing here discards the session and its temporary tables whether or not the fill
            ' succeeded.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub

End Class
