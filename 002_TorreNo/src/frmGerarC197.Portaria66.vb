' Builds a CAT 66/2018 conference report for the selected CaixaEntrada and month by running four
' T-SQL batches over one open OLE DB connection. The first batch totals entry items (CFOP starting
' 1 to 3) into #temp and the second totals exit items (CFOP starting 5 to 7) into #temp2. The last
' two batches re-total those same temp tables per CFOP, without CST. Each result is filled into
' the shared DataSet ds, bound to DataGridView1, and then copied from the grid's rows into a typed
' table in DATASET. DATASET then feeds a Crystal report, chosen by the clicked menu item and shown
' in a modal viewer.
Imports System.Data.OleDb

Partial Public Class frmGerarC197
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both menu items share this handler. sender.Name, read late-bound, picks the report variant
    ''' further down: mnuPortaria66 gets the report without CFOP totals, and any other sender gets
    ''' the one with them.
    ''' </summary>
    Private Sub mnuPortaria66_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPortaria66.Click, mnuPortaria66ComTotalizador.Click
        ' conn, comm and Adapter are reused by all four fills. ds collects Tabela1 to Tabela4 in
        ' order, and the grid is rebound to each table in turn.
        Dim conn As New OleDbConnection
        Dim comm As New OleDbCommand
        Dim ds As New DataSet
        Dim Adapter As New OleDbDataAdapter
        Dim comp As String
        Dim Ano As String

        Dim strSql As String = ""
        Dim strSqlSaidas As String = ""
        ' The month is padded to two digits and the year to four, so month 3 becomes "03". Both
        ' are compared as quoted text against Mes and Ano.
        comp = Format(txtCompetencia.Value.Month, "00")
        Ano = Format(txtCompetencia.Value.Year, "0000")
        'Limpar o Datagrid
        ds.Clear()
        ' Resets the grid before the run, so a failure part way through leaves only the tables
        ' this run managed to bind.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing
        ProgressBar1.Visible = False


        'Definir conexão
        comm.Connection = conn
        Try

            DataGridView1.Columns.Clear()
            DataGridView1.DataMember = Nothing

            ' The SQL below uses #temp tables, ISNULL and SUBSTRING, so it is T-SQL. The temp
            ' tables belong to this connection's session, so all four fills must run on the same
            ' connection while it stays open.
            conn.ConnectionString = My.Settings.ConnectionStringCENTRALIZADOR
            ' The connection is opened here and only closed in Finally. Because Fill leaves an
            ' already-open connection open, #temp and #temp2 survive from the first two batches
            ' into the third and fourth.
            If conn.State = ConnectionState.Closed Then conn.Open()

            ' DATASET is separate from ds. It holds only the typed report tables built from the
            ' grid, and it is what the report receives.
            Dim DATASET As New DataSet

            ' The first batch has three parts: SELECT INTO #temp, one row per entry item, then a
            ' grouped SELECT whose rows become Tabela1. Fill takes the first result set, and
            ' SELECT INTO returns none. Most fragments end with a space and a newline so the
            ' concatenated pieces never run together.
            strSql = "select " & Space(1) & vbNewLine
            strSql += " c.Identificacao as CaixaEntrada, " & Space(1) & vbNewLine
            ' COD_MOD 65 passes the WHERE filter below, but this CASE has no branch for it, so
            ' those rows get an empty Modelo and group apart from the labelled ones.
            strSql += " Modelo = Case when COD_MOD in ('55', '01') then 'C197 - Modelo 55 e Modelo 1' " & Space(1) & vbNewLine
            strSql += "               when COD_MOD in ('57', '67') then 'D197 - Modelo 57 e Modelo 67' else '' end, " & Space(1) & vbNewLine
            strSql += " b.C170_CFOP as CFOP, " & Space(1) & vbNewLine
            ' Characters 2 to 3 of the CST are kept, so '040' becomes '40'. Grouping and the CST
            ' tests below all use this two-character form.
            strSql += " CST = SUBSTRING(b.C170_CST_ICMS,2,2), " & Space(1) & vbNewLine

            ' Accounting value is the item value less discount and less ICMS relief (only when
            ' MotivoICMSDeson is 7 or 8, or the flag is 'S'), plus freight, insurance, other
            ' charges, II, ST, FCP ST, IPI and returned IPI. For example, item 1000, discount 50,
            ' freight 30, ST 80 and IPI 100 with no relief gives 1000 - 50 + 30 + 80 + 100 = 1160.
            strSql += " VL_CONTABIL = ((isnull(b.C170_VL_ITEM,0) - " & Space(1) & vbNewLine
            strSql += " (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) -" & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_DESC,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII,0) + " & Space(1) & vbNewLine
            strSql += " ISNULL(b.VL_ICMS_ST_FCP,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_ICMS_ST,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_IPI,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_IPI_DEVOL,0))), " & Space(1) & vbNewLine

            ' The WHERE clause already drops COD_SIT 02 to 05 and NULLs, so every row in #temp
            ' passes this outer test and the inner CASE decides the value. If a row failed the
            ' outer test, the outer CASE has no ELSE and would yield NULL.
            strSql += " ISENTOS_N_TRIB = case when (COD_SIT NOT IN ('02', '03', '04') or (COD_SIT in ('06','07') and C170_CFOP in ('5411','6411'))) then case " & Space(1) & vbNewLine
            ' For CST 20, 30, 40, 41 or 70, the exempt amount is what the operation value exceeds
            ' the ICMS base by, counted only when positive. For example, CST '040' with item 1000
            ' and base 0 gives 1000, while CST '020' with item 1000 and base 600 gives 400.
            strSql += " when SUBSTRING(b.C170_CST_ICMS,2,2) in ('20', '30', '40', '41','70') " & Space(1) & vbNewLine
            strSql += " and ((isnull(b.C170_VL_ITEM,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII,0)) -  " & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_DESC,0)) - " & Space(1) & vbNewLine
            strSql += " (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) -" & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_BC_ICMS,0))) > 0  " & Space(1) & vbNewLine
            strSql += " Then (isnull(b.C170_VL_ITEM,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII,0)) -  " & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_DESC,0)) - " & Space(1) & vbNewLine
            strSql += " (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) -" & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_BC_ICMS,0)) " & Space(1) & vbNewLine
            ' The CST 90 branch needs a nonzero base. Unlike the branch above, it leaves other
            ' charges and ICMS relief out of both the test and the difference. With item 1000,
            ' base 600 and other charges 50, this gives 1000 - 600 = 400.
            strSql += " When right(b.C170_CST_ICMS,2) = '90' AND (b.C170_VL_BC_ICMS) <> 0 " & Space(1) & vbNewLine
            strSql += " AND  (isnull(C170_VL_ITEM,0)+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_FRT,0)	+ " & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_SEG,0)	+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VALORII,0)	-" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_DESC,0) ) > (b.C170_VL_BC_ICMS) " & Space(1) & vbNewLine
            strSql += " then ((isnull(C170_VL_ITEM,0)+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_FRT,0)	+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_SEG,0)	+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VALORII,0)	-" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_DESC,0) ) - b.C170_VL_BC_ICMS) " & Space(1) & vbNewLine
            strSql += " else 0 " & Space(1) & vbNewLine
            strSql += " end end, " & Space(1) & vbNewLine

            ' OUTROS uses the same outer test as ISENTOS_N_TRIB, so it is likewise decided by the
            ' inner CASE for every row in #temp.
            strSql += " OUTROS = case when (COD_SIT NOT IN ('02', '03', '04') or (COD_SIT in ('06','07') and C170_CFOP in ('5411','6411'))) then case " & Space(1) & vbNewLine
            ' A CST 90 row with a nonzero base below its value takes only its other charges. With
            ' item 1000, base 600 and other charges 50, OUTROS is 50, while the 400 gap was
            ' already counted in ISENTOS_N_TRIB.
            strSql += "  When right(b.C170_CST_ICMS,2) = '90' " & Space(1) & vbNewLine
            strSql += "   AND b.C170_VL_BC_ICMS <> 0 " & Space(1) & vbNewLine
            strSql += "   AND (	isnull(C170_VL_ITEM,0)+" & Space(1) & vbNewLine
            strSql += " 	isnull(C170_VL_FRT,0)	+ " & Space(1) & vbNewLine
            strSql += " 	isnull(C170_VL_SEG,0)	+" & Space(1) & vbNewLine
            strSql += "	isnull(C170_VALORII,0)	-" & Space(1) & vbNewLine
            strSql += " 	isnull(C170_VL_DESC,0) ) > b.C170_VL_BC_ICMS " & Space(1) & vbNewLine
            strSql += "   then isnull(C170_VL_OUT_DA,0)" & Space(1) & vbNewLine
            ' This list also excludes '00', so fully taxed lines get 0 here. A CST 60, or a CST 90
            ' with base 0 that skipped the branch above, gets its whole value less discount and
            ' base when that is positive: item 1000 and base 0 give 1000.
            strSql += " when SUBSTRING(b.C170_CST_ICMS,2,2) not in ('00','20', '30', '40', '41','70')  " & Space(1) & vbNewLine
            strSql += " and ((isnull(b.C170_VL_ITEM,0) +  isnull(b.C170_VL_FRT,0) +   isnull(b.C170_VL_SEG,0) +   isnull(b.C170_VL_OUT_DA,0) +  isnull(b.C170_ValorII,0)) -   (isnull(b.C170_VL_DESC,0)) -  (isnull(b.C170_VL_BC_ICMS,0)))  > 0  " & Space(1) & vbNewLine
            strSql += " then (isnull(b.C170_VL_ITEM,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII,0)) -  " & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_DESC,0)) - " & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_BC_ICMS,0)) " & Space(1) & vbNewLine
            strSql += " else 0 " & Space(1) & vbNewLine
            strSql += " end end , " & Space(1) & vbNewLine

            ' ST applies only to CST 41, 60 and 90, and on entries not to CFOP 2411. ISNULL guards
            ' each part, so a NULL in ICMS ST or its FCP part counts as 0 and the other part is
            ' kept. VL_IPI guards each IPI column the same way.
            strSql += " ST = case " & Space(1) & vbNewLine
            strSql += " when SUBSTRING(b.C170_CST_ICMS,2,2) in ('41','60','90') and C170_CFOP <> '2411' then isNull(b.C170_VL_ICMS_ST,0) + isNull(b.VL_ICMS_ST_FCP,0) " & Space(1) & vbNewLine
            strSql += " else 0 end, VL_IPI = isnull(C170_VL_IPI,0) + isnull(C170_VL_IPI_DEVOL,0) " & Space(1) & vbNewLine
            ' SELECT INTO creates #temp, so the batch depends on #temp not already existing in
            ' this session.
            strSql += " into #temp " & Space(1) & vbNewLine
            ' The comma join is bound by the Identificacao = CaixaEntrada condition below. It is
            ' further limited to the one CaixaEntrada of this form, so the grouped CaixaEntrada
            ' column holds a single value.
            strSql += " from Buffer_C100 b, TORROREXCaixaEntrada c " & Space(1) & vbNewLine
            strSql += " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCrLf
            strSql += " and Mes = " & Funcoes.aspas(comp) & Space(1) & vbCrLf
            strSql += " and c.Identificacao = b.CaixaEntrada " & Space(1) & vbNewLine
            strSql += " and c.Identificacao = " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCrLf

            ' COD_MOD is narrowed to five models. The first CFOP digit limits this batch to
            ' entries, and a NULL CFOP becomes '', which fails that test. Only Status 'C' rows are
            ' read.
            strSql += " and b.COD_MOD in ('55', '01', '57', '67','65') " & Space(1) & vbNewLine
            strSql += " and SUBSTRING(isnull(b.C170_CFOP,''),1,1) in ('1','2','3')  " & Space(1) & vbNewLine
            strSql += " and b.Status = 'C' " & Space(1) & vbNewLine
            ' This fragment has no trailing newline. It relies on the next one starting with a
            ' space, and the same holds at the exits' Status filter.
            strSql += " and b.COD_SIT not in ('02','03','04','05')"
            strSql += " order by b.C170_CFOP, b.C170_CST_ICMS " & Space(1) & vbNewLine
            strSql += vbCrLf

            ' The grouped SELECT sums each measure per CaixaEntrada, Modelo, CFOP and CST. VL_IPI
            ' gets an extra ISNULL, although the column was already built from guarded parts.
            strSql += "select CaixaEntrada, " & Space(1) & vbNewLine
            strSql += "Modelo, " & Space(1) & vbNewLine
            strSql += "CFOP, " & Space(1) & vbNewLine
            strSql += "CST, " & Space(1) & vbNewLine
            strSql += "SUM(VL_CONTABIL) as VL_CONTABIL, " & Space(1) & vbNewLine
            strSql += "SUM(ISENTOS_N_TRIB) AS ISENTOS_N_TRIB, " & Space(1) & vbNewLine
            strSql += "SUM(OUTROS) AS OUTROS, " & Space(1) & vbNewLine
            strSql += "SUM(ST) AS ST, " & Space(1) & vbNewLine
            strSql += "SUM(isnull(VL_IPI,0)) AS VL_IPI " & Space(1) & vbNewLine
            strSql += "from #temp " & Space(1) & vbNewLine
            strSql += "group by CaixaEntrada, Modelo, CFOP, CST " & Space(1) & vbNewLine
            strSql += "Order by Modelo,CFOP, CST" & Space(1) & vbNewLine

            comm.CommandText = strSql

            Adapter.SelectCommand = comm
            ' Fill adds a table named Tabela1 to ds. The grid is bound to that name just below.
            Adapter.Fill(ds, "Tabela1")

            ' The CellEnter handler is detached while the data source changes, so it does not run
            ' while the grid is rebound, and it is reattached afterwards.
            RemoveHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "Tabela1"
            AddHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter


            ' FormataGrid runs after each binding. The copy loop that follows reads cells by
            ' column name, so those names must match the SQL aliases.
            FormataGrid()

            DataGridView1.ReadOnly = True


            Dim srTable As New Relatorio.Portaria66EntradasDataTable
            srTable.Namespace() = "Portaria66Entradas"
            Dim srRow As Relatorio.Portaria66EntradasRow
            ' Copies each grid row into the typed entries table. Text is trimmed, and amounts pass
            ' through ToString and CDec, so a NULL sum becomes an empty string and CDec throws.
            ' The general Catch then reports it.
            For L As Integer = 0 To DataGridView1.Rows.Count - 1

                srRow = srTable.NewRow()

                srRow.CaixaEntrada = DataGridView1.Rows(L).Cells("CaixaEntrada").Value.ToString.Trim()
                srRow.Modelo = DataGridView1.Rows(L).Cells("Modelo").Value.ToString.Trim()
                srRow.CFOP = DataGridView1.Rows(L).Cells("CFOP").Value.ToString.Trim()
                srRow.VL_CONTABIL = CDec(DataGridView1.Rows(L).Cells("VL_CONTABIL").Value.ToString.Trim())
                srRow.ISENTOS_N_TRIB = CDec(DataGridView1.Rows(L).Cells("ISENTOS_N_TRIB").Value.ToString.Trim())
                srRow.OUTROS = CDec(DataGridView1.Rows(L).Cells("OUTROS").Value.ToString.Trim())
                srRow.ST = CDec(DataGridView1.Rows(L).Cells("ST").Value.ToString.Trim())
                srRow.VL_IPI = CDec(DataGridView1.Rows(L).Cells("VL_IPI").Value.ToString.Trim())
                srRow.CST = DataGridView1.Rows(L).Cells("CST").Value.ToString.Trim()

                srTable.Rows.Add(srRow)

            Next

            ' The table is added under the Namespace set above. The entries subreport later looks
            ' it up by the name Portaria66Entradas.
            DATASET.Tables.Add(srTable)

            ' The second batch repeats the entries logic for exits into #temp2, with three
            ' differences: COD_MOD 65 is labelled with C197, OUTROS has extra CFOP 6411 and 5411
            ' branches, and ST has no CFOP exclusion.
            strSql = "select " & Space(1) & vbNewLine
            strSql += " c.Identificacao as CaixaEntrada, " & Space(1) & vbNewLine
            strSql += " Modelo = Case when COD_MOD in ('55', '01', '65') then 'C197 - Modelo 55, Modelo 1 e Modelo 65' " & Space(1) & vbNewLine
            strSql += "               when COD_MOD in ('57', '67') then 'D197 - Modelo 57 e Modelo 67' else '' end, " & Space(1) & vbNewLine
            strSql += " b.C170_CFOP as CFOP, " & Space(1) & vbNewLine
            strSql += " CST = SUBSTRING(b.C170_CST_ICMS,2,2), " & Space(1) & vbNewLine

            strSql += " VL_CONTABIL = ((isnull(b.C170_VL_ITEM,0) - " & Space(1) & vbNewLine
            strSql += " (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) -" & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_DESC,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII,0) + " & Space(1) & vbNewLine
            strSql += " ISNULL(b.VL_ICMS_ST_FCP,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_ICMS_ST,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_IPI,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_IPI_DEVOL,0))), " & Space(1) & vbNewLine

            ' Same exempt rule as for entries. For a CST 90 line of CFOP 6411 with base 600 and
            ' item 1000, this yields 400, and the update after the batch subtracts that from
            ' OUTROS.
            strSql += " ISENTOS_N_TRIB = case when (COD_SIT NOT IN ('02', '03', '04') or (COD_SIT in ('06','07') and C170_CFOP in ('5411','6411'))) then case " & Space(1) & vbNewLine
            strSql += " when SUBSTRING(b.C170_CST_ICMS,2,2) in ('20', '30', '40', '41','70')  " & Space(1) & vbNewLine
            strSql += " and ((isnull(b.C170_VL_ITEM,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII,0)) -  " & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_DESC,0)) - " & Space(1) & vbNewLine
            strSql += " (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) -" & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_BC_ICMS,0))) > 0  " & Space(1) & vbNewLine
            strSql += " then (isnull(b.C170_VL_ITEM,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII,0)) -  " & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_DESC,0)) - " & Space(1) & vbNewLine
            strSql += " (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) -" & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_BC_ICMS,0)) " & Space(1) & vbNewLine
            strSql += " When right(b.C170_CST_ICMS,2) = '90' AND (b.C170_VL_BC_ICMS) <> 0 " & Space(1) & vbNewLine
            strSql += " AND  (isnull(C170_VL_ITEM,0)+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_FRT,0)	+ " & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_SEG,0)	+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VALORII,0)	-" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_DESC,0) ) > (b.C170_VL_BC_ICMS) " & Space(1) & vbNewLine
            strSql += " then ((isnull(C170_VL_ITEM,0)+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_FRT,0)	+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_SEG,0)	+" & Space(1) & vbNewLine
            strSql += " isnull(C170_VALORII,0)	-" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_DESC,0) ) - b.C170_VL_BC_ICMS) " & Space(1) & vbNewLine
            strSql += " else 0 " & Space(1) & vbNewLine
            strSql += " end end, " & Space(1) & vbNewLine

            strSql += " OUTROS = case when (COD_SIT NOT IN ('02', '03', '04') or (COD_SIT in ('06','07') and C170_CFOP in ('5411','6411'))) then case " & Space(1) & vbNewLine
            ' On exits, CFOP 5411 and 6411 branches come before the general CST 90 rule, and the
            ' first match wins. A CST 90 line of 5411 or 6411 with other charges and COD_SIT 06 or
            ' 07 ends with only VL_OUT_DA, here or after the later update. A 6411 line with base 0
            ' gets its full value. A 6411 line with a nonzero base gets its value less the base,
            ' when that is positive, and the later update reduces it.
            strSql += "  When right(b.C170_CST_ICMS,2) = '90' and C170_CFOP in ('5411','6411') AND b.C170_VL_OUT_DA > 0 and COD_SIT in ('06','07') and not (C170_CFOP = '6411' and isnull(b.C170_VL_BC_ICMS,0) <> 0 and (isnull(C170_VL_ITEM,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_SEG,0) + isnull(C170_VALORII,0) - isnull(C170_VL_DESC,0)) > isnull(b.C170_VL_BC_ICMS,0))  then isnull(C170_VL_OUT_DA, 0)" & Space(1) & vbNewLine
            ' A CST 90 line of CFOP 6411 with base 0 takes its full value here, including other
            ' charges. With item 1000 and other charges 50, OUTROS is 1050, and ISENTOS_N_TRIB is
            ' 0 because its CST 90 branch needs a nonzero base.
            strSql += " When right(b.C170_CST_ICMS,2) = '90' and C170_CFOP ='6411' AND  C170_VL_BC_ICMS = 0 THEN	isnull(C170_VL_ITEM,0) + " & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_FRT,0) +" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_SEG,0) +" & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_OUT_DA,0) +" & Space(1) & vbNewLine
            strSql += " isnull(C170_VALORII,0) - " & Space(1) & vbNewLine
            strSql += " isnull(C170_VL_DESC,0) " & Space(1) & vbNewLine

            ' This branch adds other charges to both the test and the difference. With item 1000,
            ' other charges 50 and base 600, OUTROS is 450 before the update.
            strSql += " WHEN right(b.C170_CST_ICMS,2) = '90' and C170_CFOP = '6411' AND C170_VL_BC_ICMS <> 0 " & Space(1) & vbNewLine
            strSql += " AND (isnull(b.C170_VL_ITEM, 0) - isnull(b.C170_VL_DESC, 0) + isnull(b.C170_VL_FRT, 0) + isnull(b.C170_VL_SEG, 0) + isnull(b.C170_VL_OUT_DA, 0) + isnull(b.C170_ValorII, 0)) > ISNULL(C170_VL_BC_ICMS, 0) " & Space(1) & vbNewLine
            strSql += " THEN (	isnull(b.C170_VL_ITEM, 0) -  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_DESC, 0)	+  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT, 0)	+ " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG, 0)	+ " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA, 0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII, 0)	- " & Space(1) & vbNewLine
            strSql += " ISNULL(C170_VL_BC_ICMS, 0)) " & Space(1) & vbNewLine

            ' CFOP 6411 is excluded here because the branches above already cover it when its base
            ' is nonzero and below its value. Other CFOPs keep the entries rule of taking only the
            ' other charges.
            strSql += "  When right(b.C170_CST_ICMS,2) = '90' " & Space(1) & vbNewLine
            strSql += "   AND b.C170_VL_BC_ICMS <> 0 and C170_CFOP <> '6411'" & Space(1) & vbNewLine
            strSql += "   AND (	isnull(C170_VL_ITEM,0)+" & Space(1) & vbNewLine
            strSql += " 	isnull(C170_VL_FRT,0)	+ " & Space(1) & vbNewLine
            strSql += " 	isnull(C170_VL_SEG,0)	+" & Space(1) & vbNewLine
            strSql += "	isnull(C170_VALORII,0)	-" & Space(1) & vbNewLine
            strSql += " 	isnull(C170_VL_DESC,0) ) > b.C170_VL_BC_ICMS " & Space(1) & vbNewLine
            strSql += "   then isnull(C170_VL_OUT_DA,0)" & Space(1) & vbNewLine
            strSql += " when SUBSTRING(b.C170_CST_ICMS,2,2) not in ('00','20', '30', '40', '41','70')  " & Space(1) & vbNewLine
            strSql += " and ((isnull(b.C170_VL_ITEM,0) +  isnull(b.C170_VL_FRT,0) +   isnull(b.C170_VL_SEG,0) +   isnull(b.C170_VL_OUT_DA,0) +  isnull(b.C170_ValorII,0)) -   (isnull(b.C170_VL_DESC,0)) -  (isnull(b.C170_VL_BC_ICMS,0)))  > 0  " & Space(1) & vbNewLine
            strSql += " then (isnull(b.C170_VL_ITEM,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_FRT,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_SEG,0) +  " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_VL_OUT_DA,0) + " & Space(1) & vbNewLine
            strSql += " isnull(b.C170_ValorII,0)) -  " & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_DESC,0)) - " & Space(1) & vbNewLine
            strSql += " (isnull(b.C170_VL_BC_ICMS,0)) " & Space(1) & vbNewLine
            strSql += " else 0 " & Space(1) & vbNewLine
            strSql += " end end, " & Space(1) & vbNewLine

            ' Exit CFOPs start with 5, 6 or 7, so the entries test against CFOP 2411 would never
            ' match here, and ST depends only on the CST.
            strSql += " ST = case " & Space(1) & vbNewLine
            strSql += " when SUBSTRING(b.C170_CST_ICMS,2,2) in ('41','60','90')  then isNull(b.C170_VL_ICMS_ST,0) + isNull(b.VL_ICMS_ST_FCP,0)" & Space(1) & vbNewLine
            strSql += " else 0 end, VL_IPI = isnull(C170_VL_IPI,0) + isnull(C170_VL_IPI_DEVOL,0) " & Space(1) & vbNewLine
            strSql += " into #temp2 " & Space(1) & vbNewLine
            strSql += " from Buffer_C100 b, TORROREXCaixaEntrada c " & Space(1) & vbNewLine
            strSql += " where Ano = " & Funcoes.aspas(Ano) & Space(1) & vbCrLf
            strSql += " and Mes = " & Funcoes.aspas(comp) & Space(1) & vbCrLf
            strSql += " and c.Identificacao = b.CaixaEntrada " & Space(1) & vbNewLine
            strSql += " and c.Identificacao = " & Funcoes.aspas(CaixaEntrada) & Space(1) & vbCrLf

            strSql += " and b.COD_MOD in ('55', '01', '57', '67','65') " & Space(1) & vbNewLine
            ' Besides limiting the batch to exits, CFOP 5929 and 6929 are left out of #temp2, so
            ' they appear in none of the exit totals.
            strSql += " and SUBSTRING(isnull(b.C170_CFOP,''),1,1) in ('5','6','7')  and isnull(b.C170_CFOP,'') not in ('5929','6929')" & Space(1) & vbNewLine
            strSql += " and b.Status = 'C' "
            strSql += " and b.COD_SIT not in ('02','03','04','05')"
            strSql += " order by b.C170_CFOP, b.C170_CST_ICMS " & Space(1) & vbNewLine
            strSql += vbCrLf

            ' The update runs after #temp2 is filled and before it is grouped. It nets the exempt
            ' part out of OUTROS for CST 90 lines of CFOP 6411: from the examples above, 450 - 400
            ' = 50. For the base-0 case, 1050 - 0 stays 1050.
            strSql += " Update #temp2 " & Space(1) & vbNewLine
            strSql += " Set OUTROS = OUTROS - ISENTOS_N_TRIB " & Space(1) & vbNewLine
            strSql += " Where  CST = '90' and CFOP ='6411'" & Space(1) & vbNewLine
            strSql += vbCrLf

            ' Same grouping as for entries, now read from #temp2 after the update, so Tabela2
            ' already has the reduced OUTROS values.
            strSql += "select CaixaEntrada, " & Space(1) & vbNewLine
            strSql += "Modelo, " & Space(1) & vbNewLine
            strSql += "CFOP, " & Space(1) & vbNewLine
            strSql += "CST, " & Space(1) & vbNewLine
            strSql += "SUM(VL_CONTABIL) as VL_CONTABIL, " & Space(1) & vbNewLine
            strSql += "SUM(ISENTOS_N_TRIB) AS ISENTOS_N_TRIB, " & Space(1) & vbNewLine
            strSql += "SUM(OUTROS) AS OUTROS, " & Space(1) & vbNewLine
            strSql += "SUM(ST) AS ST, " & Space(1) & vbNewLine
            strSql += "SUM(isnull(VL_IPI,0)) AS VL_IPI " & Space(1) & vbNewLine
            strSql += "from #temp2 " & Space(1) & vbNewLine
            strSql += "group by CaixaEntrada, Modelo, CFOP, CST " & Space(1) & vbNewLine
            strSql += "Order by Modelo, CFOP, CST" & Space(1) & vbNewLine

            comm.CommandText = strSql

            Adapter.SelectCommand = comm
            Adapter.Fill(ds, "Tabela2")

            RemoveHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "Tabela2"
            AddHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter

            FormataGrid()

            DataGridView1.ReadOnly = True


            ' Unlike the entries table, both Namespace and TableName are set here. The exits
            ' subreport takes the table by the name Portaria66Saidas.
            Dim TAB As New Relatorio.Portaria66SaidasDataTable()
            TAB.Namespace = "Portaria66Saidas"
            TAB.TableName = "Portaria66Saidas"
            Dim ROW As Relatorio.Portaria66SaidasRow
            For L As Integer = 0 To DataGridView1.Rows.Count - 1

                ROW = TAB.NewRow

                ROW.CaixaEntrada = DataGridView1.Rows(L).Cells("CaixaEntrada").Value.ToString.Trim()
                ROW.Modelo = DataGridView1.Rows(L).Cells("Modelo").Value.ToString.Trim()
                ROW.CFOP = DataGridView1.Rows(L).Cells("CFOP").Value.ToString.Trim()
                ROW.VL_CONTABIL = CDec(DataGridView1.Rows(L).Cells("VL_CONTABIL").Value.ToString.Trim())
                ROW.ISENTOS_N_TRIB = CDec(DataGridView1.Rows(L).Cells("ISENTOS_N_TRIB").Value.ToString.Trim())
                ROW.OUTROS = CDec(DataGridView1.Rows(L).Cells("OUTROS").Value.ToString.Trim())
                ROW.ST = CDec(DataGridView1.Rows(L).Cells("ST").Value.ToString.Trim())
                ROW.VL_IPI = CDec(DataGridView1.Rows(L).Cells("VL_IPI").Value.ToString.Trim())
                ROW.CST = DataGridView1.Rows(L).Cells("CST").Value.ToString.Trim()

                TAB.Rows.Add(ROW)

            Next

            DATASET.Tables.Add(TAB)

            ' Re-totals #temp per CaixaEntrada, Modelo and CFOP, dropping CST. This works only
            ' because #temp still exists in the session opened at the start.
            strSql = "select CaixaEntrada, "
            strSql += "Modelo, "
            strSql += "CFOP, "
            strSql += "SUM(VL_CONTABIL) as VL_CONTABIL, "
            strSql += "SUM(ISENTOS_N_TRIB) AS ISENTOS_N_TRIB, "
            strSql += "SUM(OUTROS) AS OUTROS, "
            strSql += "SUM(ST) AS ST, "
            strSql += "SUM(isnull(VL_IPI,0)) AS VL_IPI "
            strSql += "from #temp "
            strSql += "group by CaixaEntrada, Modelo, CFOP "
            strSql += "Order by CFOP "

            comm.CommandText = strSql

            Adapter.SelectCommand = comm
            Adapter.Fill(ds, "Tabela3")

            RemoveHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "Tabela3"
            AddHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter

            FormataGrid()

            DataGridView1.ReadOnly = True

            Dim TAB3 As New Relatorio.Portaria66CFOPEntradasDataTable
            TAB3.Namespace = "Portaria66CFOPEntradas"
            TAB3.TableName = "Portaria66CFOPEntradas"
            Dim rowentrada As Relatorio.Portaria66CFOPEntradasRow

            For L As Integer = 0 To DataGridView1.Rows.Count - 1
                rowentrada = TAB3.NewRow
                ' In these CFOP total rows, the CaixaEntrada field receives the Modelo text and no
                ' Modelo is stored. That text is what the totals table carries for each CFOP.
                rowentrada.CaixaEntrada = DataGridView1.Rows(L).Cells("Modelo").Value.ToString.Trim()
                rowentrada.CFOP = DataGridView1.Rows(L).Cells("CFOP").Value.ToString.Trim
                rowentrada.VL_CONTABIL = CDec(DataGridView1.Rows(L).Cells("VL_CONTABIL").Value.ToString.Trim())
                rowentrada.ISENTOS_N_TRIB = CDec(DataGridView1.Rows(L).Cells("ISENTOS_N_TRIB").Value.ToString.Trim())
                rowentrada.OUTROS = CDec(DataGridView1.Rows(L).Cells("OUTROS").Value.ToString.Trim)
                rowentrada.ST = CDec(DataGridView1.Rows(L).Cells("ST").Value.ToString.Trim)
                rowentrada.VL_IPI = CDec(DataGridView1.Rows(L).Cells("VL_IPI").Value.ToString.Trim)
                TAB3.Rows.Add(rowentrada)
            Next
            DATASET.Tables.Add(TAB3)

            ' Re-totals #temp2 per CFOP in the same way. Because #temp2 was updated before this
            ' query, the CFOP 6411 reduction carries into these totals.
            strSql = "select CaixaEntrada, "
            strSql += "Modelo, "
            strSql += "CFOP, "
            strSql += "SUM(VL_CONTABIL) as VL_CONTABIL, "
            strSql += "SUM(ISENTOS_N_TRIB) AS ISENTOS_N_TRIB, "
            strSql += "SUM(OUTROS) AS OUTROS, "
            strSql += "SUM(ST) AS ST, "
            strSql += "SUM(isnull(VL_IPI,0)) AS VL_IPI "
            strSql += "from #temp2 "
            strSql += "group by CaixaEntrada, Modelo, CFOP "
            strSql += "Order by CFOP "

            comm.CommandText = strSql

            Adapter.SelectCommand = comm
            Adapter.Fill(ds, "Tabela4")

            RemoveHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter
            ' Only before this last binding are the columns cleared and the source set to Nothing,
            ' so the grid's columns are rebuilt from Tabela4 before the totals are copied.
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = Nothing
            DataGridView1.DataSource = ds
            DataGridView1.DataMember = "Tabela4"
            AddHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter

            FormataGrid()

            DataGridView1.ReadOnly = True


            Dim TAB4 As New Relatorio.Portaria66CFOPSaidasDataTable
            TAB4.Namespace = "Portaria66CFOPSaidas"
            TAB4.TableName = "Portaria66CFOPSaidas"
            Dim rowSAIDA As Relatorio.Portaria66CFOPSaidasRow

            ' Copies exit CFOP totals the same way as the entries totals. Here too CaixaEntrada
            ' receives Modelo, and a NULL sum makes CDec throw into the general Catch.
            For L As Integer = 0 To DataGridView1.Rows.Count - 1
                rowSAIDA = TAB4.NewRow
                rowSAIDA.CaixaEntrada = DataGridView1.Rows(L).Cells("Modelo").Value.ToString.Trim()
                rowSAIDA.CFOP = DataGridView1.Rows(L).Cells("CFOP").Value.ToString.Trim
                rowSAIDA.VL_CONTABIL = CDec(DataGridView1.Rows(L).Cells("VL_CONTABIL").Value.ToString.Trim())
                rowSAIDA.ISENTOS_N_TRIB = CDec(DataGridView1.Rows(L).Cells("ISENTOS_N_TRIB").Value.ToString.Trim())
                rowSAIDA.OUTROS = CDec(DataGridView1.Rows(L).Cells("OUTROS").Value.ToString.Trim)
                rowSAIDA.ST = CDec(DataGridView1.Rows(L).Cells("ST").Value.ToString.Trim)
                rowSAIDA.VL_IPI = CDec(DataGridView1.Rows(L).Cells("VL_IPI").Value.ToString.Trim)
                TAB4.Rows.Add(rowSAIDA)

            Next
            DATASET.Tables.Add(TAB4)

            ' Both report objects are created on every run. The ReportClass variable is then
            ' pointed at one of them, so the initial ReportClass is never the one shown.
            Dim RelSintegra As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim relatorio As New rpt_Portaria66
            Dim relatorioSemCFOP As New rpt_Portaria66_SemCFOP

            ' mnuPortaria66 selects the report without CFOP totals, and every other sender selects
            ' the full one.
            If sender.name = "mnuPortaria66" Then
                RelSintegra = relatorioSemCFOP
            Else
                RelSintegra = relatorio
            End If


            ' The main report gets the whole DATASET, and each subreport gets its own table by
            ' name. All four typed tables are always built, but only the totals variant wires the
            ' two CFOP subreports below.
            RelSintegra.SetDataSource(DATASET)
            RelSintegra.Subreports("rpt_Portaria66_Entradas").SetDataSource(DATASET.Tables("Portaria66Entradas"))
            RelSintegra.Subreports("rpt_Portaria66_Saidas").SetDataSource(DATASET.Tables("Portaria66Saidas"))

            If sender.name = "mnuPortaria66ComTotalizador" Then
                RelSintegra.Subreports("rpt_Portaria66CFOP_Entradas").SetDataSource(DATASET.Tables("Portaria66CFOPEntradas"))
                RelSintegra.Subreports("rpt_Portaria66CFOP_Saidas").SetDataSource(DATASET.Tables("Portaria66CFOPSaidas"))
            End If


            ' Crystal formula text must be a literal, so each value is wrapped in single quotes.
            ' The title gets "1" for the plain variant and "2" for the totals one.
            RelSintegra.DataDefinition.FormulaFields("Title").Text = "'" & IIf(sender.name = "mnuPortaria66", "1", "2") & " - Relatório de conferência da CAT 66/2018'"
            RelSintegra.DataDefinition.FormulaFields("Competencia").Text = "'" & txtCompetencia.Text.Trim & "'"
            ' Apostrophes are stripped from NomeCaixaEntrada so it cannot end the quoted formula
            ' literal early.
            RelSintegra.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " - " & NomeCaixaEntrada.ToString.Replace("'", "") & "'"


            ' ShowDialog blocks until the viewer closes. The cleanup below therefore runs only
            ' after the user closes the report.
            Dim view As New rptViewer()
            view.rptDocument = RelSintegra
            view.ShowDialog()

            'Limpar o Datagrid
            ds.Clear()
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = Nothing
            ProgressBar1.Visible = False
            ' ScriptVerificacaoPortaria66 is set to "N" only when the whole run succeeds. Both
            ' Catch blocks exit before reaching this line.
            ScriptVerificacaoPortaria66 = "N"

        Catch ex As OleDbException
            ' Database errors show their message and leave, skipping the grid cleanup. Finally
            ' still closes the connection, which ends the session holding the temp tables.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch EX1 As Exception
            MsgBox(EX1.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Closes only an open connection. If opening failed, the state stays closed and
            ' nothing is done.
            If conn.State = ConnectionState.Open Then conn.Close()
        End Try
    End Sub


End Class
