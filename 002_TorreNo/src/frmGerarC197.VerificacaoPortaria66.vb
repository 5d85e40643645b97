' Compares, for one month, the C197 and D197 adjustments with origin 98 or 99 against totals
' computed from the item lines in Buffer_C100, and records the mismatches in AnalisePortaria66.
' The handler sends three commands over one connection. The first builds the #cx inbox list and
' deletes the month's old rows. The second builds work tables, sums them and inserts the
' mismatches. The third reads the stored rows back into DataGridView1. The first two commands
' share a transaction that is committed only after both succeed, while #cx stays on the connection
' across all three until the last command drops it.
Partial Public Class frmGerarC197
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds AnalisePortaria66 for the month in txtCompetencia, for every inbox in
    ''' TORROREXCaixaEntrada. It totals invoice lines per CFOP and C197/D197 adjustments per CFOP
    ''' and origin. It then stores differences and missing adjustments and shows the stored rows in
    ''' DataGridView1.
    ''' </summary>
    Private Sub mnuScriptVerificacaoPortaria66_Click(sender As System.Object, e As System.EventArgs) Handles mnuScriptVerificacaoPortaria66.Click

        ' Answering No leaves before any connection is opened, so nothing in the database or the
        ' grid changes.
        If MsgBox("Deseja Rodar o Script de Verificação da Portaria66 no Periodo Selecionado ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim t8_SQL As String = ""
        Dim t8_conexao As New OleDb.OleDbConnection
        Dim t8_comando As New OleDb.OleDbCommand
        Dim t8_dataset As DataSet = New DataSet
        Dim t8_adaptador As New OleDb.OleDbDataAdapter
        ' Starts as Nothing so the Catch block can tell whether a transaction was ever begun
        ' before trying to roll it back.
        Dim t8_transacao As OleDb.OleDbTransaction = Nothing

        ' The same command object is reused for all three SQL batches. Its Transaction and
        ' Parameters are changed between them rather than a new command being created.
        t8_comando.Connection = t8_conexao

        Try

            t8_dataset.Clear()

            ' The grid is emptied before any database work, so a failure further down leaves it
            ' blank instead of showing rows from an earlier run.
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = Nothing
            t8_conexao.ConnectionString = My.MySettings.Default.CENTRALIZADOR
            If t8_conexao.State = ConnectionState.Closed Then t8_conexao.Open()
            ' OleDb requires every command on a connection with an open local transaction to carry
            ' that transaction, so the command is enlisted right after BeginTransaction.
            t8_transacao = t8_conexao.BeginTransaction()
            t8_comando.Transaction = t8_transacao

            ' #cx copies every row of TORROREXCaixaEntrada with no filter, so every inbox is
            ' processed. As a session temp table it survives the commit and is still there for the
            ' reading command.
            t8_SQL &= " select	CaixaEntrada	= Identificacao,"
            t8_SQL &= " 		IndAtiv"
            t8_SQL &= " into	#cx"
            t8_SQL &= " from	TORROREXCaixaEntrada with (NOLOCK)"

            ' Clears earlier results for the chosen month and these inboxes so a rerun does not
            ' duplicate rows. It runs in one transaction with the next batch, so if that batch
            ' fails, the deleted rows are restored.
            t8_SQL &= " Delete DBA.dbo.AnalisePortaria66   "
            t8_SQL &= " Where exists (select 1 from #cx where #cx.CaixaEntrada = DBA.dbo.AnalisePortaria66.CaixaEntrada"
            ' Year and Month are passed through Funcoes.aspas and concatenated into this delete,
            ' while the later batch declares them as T-SQL variables.
            t8_SQL += " and Ano = " & Funcoes.aspas(txtCompetencia.Value.Year)
            t8_SQL += " and Mes = " & Funcoes.aspas(txtCompetencia.Value.Month) & " )"

            ' A CommandTimeout of 0 makes ADO.NET wait without limit, which the long batches that
            ' follow depend on.
            t8_comando.CommandTimeout = 0
            t8_comando.CommandText = t8_SQL
            ' This first batch creates #cx and runs the delete. The batch below depends on #cx
            ' already existing on this connection.
            t8_comando.ExecuteNonQuery()


            ' The month is declared once as @Ano and @Mes, and every query in this second batch
            ' filters on those variables.
            t8_SQL = " declare @Ano int		= " & txtCompetencia.Value.Year _
                   & " 		,@Mes tinyint	= " & txtCompetencia.Value.Month

            t8_SQL &= " select  b.Ano,"
            t8_SQL &= " 		b.Mes,"
            t8_SQL &= " 		b.CaixaEntrada,  "
            t8_SQL &= " 		b.C170_CFOP as CFOP,  "
            t8_SQL &= " 		NUm_doc,"
            ' For a three-character CST, SUBSTRING(...,2,2) and right(...,2) both give the last
            ' two characters, which are the digits the CASE tests check.
            t8_SQL &= " 		CST = SUBSTRING(b.C170_CST_ICMS,2,2),  "
            ' Accounting value of one item line. The sum is item, freight, insurance, other
            ' charges, import duty, FCP ST, ICMS ST, IPI and returned IPI, minus the discount. The
            ' relief amount vICMSDeson is also subtracted, but only when MotivoICMSDeson is 7 or 8
            ' or FlagAbaterICMSDeson is 'S'. Example: item 1000, discount 100, freight 50, ICMS ST
            ' 30 and the rest NULL gives 980.
            t8_SQL &= " 		VL_CONTABIL = ((isnull(b.C170_VL_ITEM,0) -  (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) - isnull(b.C170_VL_DESC,0) +  isnull(b.C170_VL_FRT,0) +  isnull(b.C170_VL_SEG,0) +  isnull(b.C170_VL_OUT_DA,0) +  isnull(b.C170_ValorII,0) +  ISNULL(b.VL_ICMS_ST_FCP,0) +  isnull(b.C170_VL_ICMS_ST,0) +  isnull(b.C170_VL_IPI,0) +  isnull(b.C170_VL_IPI_DEVOL,0))),  "
            ' For CST 20, 30, 40, 41 or 70, this is the part of the line above the ICMS base.
            ' Example: CST '020', item 1000, base 600, all else zero gives 400. If the difference
            ' is not positive, the CST-90 branch is tried next and the result is otherwise 0.
            t8_SQL &= " 		ISENTOS_N_TRIB = case  when SUBSTRING(b.C170_CST_ICMS,2,2) in ('20', '30', '40', '41','70') "
            t8_SQL &= " 		and  ((isnull(b.C170_VL_ITEM,0) "
            t8_SQL &= " 		+  isnull(b.C170_VL_FRT,0) "
            t8_SQL &= " 		+   isnull(b.C170_VL_SEG,0) "
            t8_SQL &= " 		+   isnull(b.C170_VL_OUT_DA,0) "
            t8_SQL &= " 		+  isnull(b.C170_ValorII,0)) "
            t8_SQL &= " 		-   (isnull(b.C170_VL_DESC,0)) -  (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) "
            t8_SQL &= " 		- (isnull(b.C170_VL_BC_ICMS,0))) > 0"
            t8_SQL &= " 		then    (isnull(b.C170_VL_ITEM,0) "
            t8_SQL &= " 		+  isnull(b.C170_VL_FRT,0) "
            t8_SQL &= " 		+   isnull(b.C170_VL_SEG,0) "
            t8_SQL &= " 		+   isnull(b.C170_VL_OUT_DA,0) "
            t8_SQL &= " 		+  isnull(b.C170_ValorII,0)) "
            t8_SQL &= " 		-   (isnull(b.C170_VL_DESC,0)) -  (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) "
            t8_SQL &= " 		- (isnull(b.C170_VL_BC_ICMS,0))  "
            ' The CST-90 branch uses a shorter sum, with no other charges and no relief amount. It
            ' requires a non-zero base. A NULL base makes "<> 0" unknown, so the line gets 0 here.
            t8_SQL &= " 		When right(b.C170_CST_ICMS,2) = '90' "
            t8_SQL &= " 				AND (b.C170_VL_BC_ICMS) <> 0  "
            t8_SQL &= " 				AND  (isnull(C170_VL_ITEM,0)"
            t8_SQL &= " 				+ isnull(C170_VL_FRT,0)	"
            t8_SQL &= " 				+  isnull(C170_VL_SEG,0)	"
            t8_SQL &= " 				+ isnull(C170_VALORII,0)	"
            t8_SQL &= " 				- isnull(C170_VL_DESC,0) ) > (b.C170_VL_BC_ICMS)  "
            t8_SQL &= " 				then ((isnull(C170_VL_ITEM,0)"
            t8_SQL &= " 						+ isnull(C170_VL_FRT,0)	"
            t8_SQL &= " 						+ isnull(C170_VL_SEG,0)	"
            t8_SQL &= " 						+ isnull(C170_VALORII,0)	"
            t8_SQL &= " 						- isnull(C170_VL_DESC,0) ) - b.C170_VL_BC_ICMS)  else 0  end,  "
            ' OUTROS for CST 90 with a non-zero base that the goods value exceeds is just
            ' C170_VL_OUT_DA. Example: item 1000, other charges 50, base 800 gives ISENTOS_N_TRIB
            ' 200 and OUTROS 50.
            t8_SQL &= " 		OUTROS = case   When right(b.C170_CST_ICMS,2) = '90'    "
            t8_SQL &= " 		AND b.C170_VL_BC_ICMS <> 0    "
            t8_SQL &= " 		AND (	isnull(C170_VL_ITEM,0)+ 	isnull(C170_VL_FRT,0)	+  	isnull(C170_VL_SEG,0)	+	isnull(C170_VALORII,0)	- 	isnull(C170_VL_DESC,0) ) > b.C170_VL_BC_ICMS    "
            t8_SQL &= " 		then isnull(C170_VL_OUT_DA,0) "
            ' Any other CST outside 00, 20, 30, 40, 41 and 70 takes the whole positive excess over
            ' the base, with no relief amount. This includes CST 90 with a zero base. Example: CST
            ' '090', item 1000, other charges 50, base 0 gives ISENTOS_N_TRIB 0 and OUTROS 1050.
            t8_SQL &= " 		when SUBSTRING(b.C170_CST_ICMS,2,2) not in ('00','20', '30', '40', '41','70')"
            t8_SQL &= " 		and ((isnull(b.C170_VL_ITEM,0) +  isnull(b.C170_VL_FRT,0) +   isnull(b.C170_VL_SEG,0) +   isnull(b.C170_VL_OUT_DA,0) +  isnull(b.C170_ValorII,0)) -   (isnull(b.C170_VL_DESC,0)) -  (isnull(b.C170_VL_BC_ICMS,0)))  > 0  "
            t8_SQL &= " 										 then  (isnull(b.C170_VL_ITEM,0) "
            t8_SQL &= " 																							+  isnull(b.C170_VL_FRT,0) "
            t8_SQL &= " 																							+   isnull(b.C170_VL_SEG,0) "
            t8_SQL &= " 																							+   isnull(b.C170_VL_OUT_DA,0) "
            t8_SQL &= " 																							+  isnull(b.C170_ValorII,0)) "
            t8_SQL &= " 																							-   (isnull(b.C170_VL_DESC,0)) -  (isnull(b.C170_VL_BC_ICMS,0))  "
            t8_SQL &= " 																							else 0  end,  "
            ' Each column is read as 0 when NULL before the two are added.
            t8_SQL &= " 		ST = case  when SUBSTRING(b.C170_CST_ICMS,2,2) in ('41','60','90')  then isNull(b.C170_VL_ICMS_ST,0) + isNull(b.VL_ICMS_ST_FCP,0)  else 0 end  "
            ' #entradas keeps one row per item line, and the later GROUP BY produces the totals.
            ' Its rows are therefore only filtered here, not aggregated.
            t8_SQL &= " into	#entradas  "
            t8_SQL &= " from	Buffer_C100 b with (NOLOCK)"
            t8_SQL &= " where	Ano = @Ano"
            t8_SQL &= " and		Mes = @Mes"
            t8_SQL &= " and		exists (select 1 from #cx where #cx.CaixaEntrada = b.CaixaEntrada)"
            t8_SQL &= " and		b.COD_MOD in ('55', '01', '57', '67','65')  "
            ' Entry lines are those whose CFOP starts with 1, 2 or 3. A NULL CFOP becomes '' and
            ' is excluded.
            t8_SQL &= " and		SUBSTRING(isnull(b.C170_CFOP,''),1,1) in ('1','2','3')   "
            t8_SQL &= " and		b.Status = 'C'  "
            ' Only documents with Status 'C' and a COD_SIT outside 02 to 05 are counted, in both
            ' the entry and the exit tables.
            t8_SQL &= " and		b.COD_SIT not in ('02','03','04','05')"
            t8_SQL &= " order by b.C170_CFOP, b.C170_CST_ICMS  "

            ' #saidas repeats the entry formulas for exit lines. Its columns are in a different
            ' order, but later queries read them only by name.
            t8_SQL &= " select  b.Ano,"
            t8_SQL &= " 		b.Mes,"
            t8_SQL &= " 		b.CaixaEntrada,  "
            t8_SQL &= " 		b.C170_CFOP as CFOP,  "
            t8_SQL &= " CST = SUBSTRING(b.C170_CST_ICMS,2,2),  "
            t8_SQL &= " NUm_doc,"
            t8_SQL &= " VL_CONTABIL = ((isnull(b.C170_VL_ITEM,0) -  (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) - isnull(b.C170_VL_DESC,0) +  isnull(b.C170_VL_FRT,0) +  isnull(b.C170_VL_SEG,0) +  isnull(b.C170_VL_OUT_DA,0) +  isnull(b.C170_ValorII,0) +  ISNULL(b.VL_ICMS_ST_FCP,0) +  isnull(b.C170_VL_ICMS_ST,0) +  isnull(b.C170_VL_IPI,0) +  isnull(b.C170_VL_IPI_DEVOL,0))),  "
            t8_SQL &= " ISENTOS_N_TRIB = case  when SUBSTRING(b.C170_CST_ICMS,2,2) in ('20', '30', '40', '41','70') "

            t8_SQL &= " and  ((isnull(b.C170_VL_ITEM,0) "
            t8_SQL &= " 		+  isnull(b.C170_VL_FRT,0) "
            t8_SQL &= " 		+   isnull(b.C170_VL_SEG,0) "
            t8_SQL &= " 		+   isnull(b.C170_VL_OUT_DA,0) "
            t8_SQL &= " 		+  isnull(b.C170_ValorII,0)) "
            t8_SQL &= " 		-   (isnull(b.C170_VL_DESC,0)) -  (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) "
            t8_SQL &= " 		- (isnull(b.C170_VL_BC_ICMS,0))) > 0"
            t8_SQL &= " 		then    (isnull(b.C170_VL_ITEM,0) +  isnull(b.C170_VL_FRT,0) +   isnull(b.C170_VL_SEG,0) +   isnull(b.C170_VL_OUT_DA,0) +  isnull(b.C170_ValorII,0)) -   (isnull(b.C170_VL_DESC,0)) -  (case when MotivoICMSDeson in (7,8) or IsNull (FlagAbaterICMSDeson,'N') = 'S' then  isnull(b.vICMSDeson,0) else 0 end) - (isnull(b.C170_VL_BC_ICMS,0))  When right(b.C170_CST_ICMS,2) = '90' AND (b.C170_VL_BC_ICMS) <> 0  AND  (isnull(C170_VL_ITEM,0)+ isnull(C170_VL_FRT,0)	+  isnull(C170_VL_SEG,0)	+ isnull(C170_VALORII,0)	- isnull(C170_VL_DESC,0) ) > (b.C170_VL_BC_ICMS)  then ((isnull(C170_VL_ITEM,0)+ isnull(C170_VL_FRT,0)	+ isnull(C170_VL_SEG,0)	+ isnull(C170_VALORII,0)	- isnull(C170_VL_DESC,0) ) - b.C170_VL_BC_ICMS)  else 0  end,  "
            t8_SQL &= " 		OUTROS = case   When right(b.C170_CST_ICMS,2) = '90'    "
            t8_SQL &= " 		AND b.C170_VL_BC_ICMS <> 0    "
            t8_SQL &= " 		AND (	isnull(C170_VL_ITEM,0)+ 	isnull(C170_VL_FRT,0)	+  	isnull(C170_VL_SEG,0)	+	isnull(C170_VALORII,0)	- 	isnull(C170_VL_DESC,0) ) > b.C170_VL_BC_ICMS    "
            t8_SQL &= " 		then isnull(C170_VL_OUT_DA,0) "
            t8_SQL &= " 		when SUBSTRING(b.C170_CST_ICMS,2,2) not in ('00','20', '30', '40', '41','70') "
            t8_SQL &= " 											and ((isnull(b.C170_VL_ITEM,0) +  isnull(b.C170_VL_FRT,0) +   isnull(b.C170_VL_SEG,0) +   isnull(b.C170_VL_OUT_DA,0) +  isnull(b.C170_ValorII,0)) -   (isnull(b.C170_VL_DESC,0)) -  (isnull(b.C170_VL_BC_ICMS,0)))  > 0  "
            t8_SQL &= " 											then  (isnull(b.C170_VL_ITEM,0) "
            t8_SQL &= " 																							+  isnull(b.C170_VL_FRT,0) "
            t8_SQL &= " 																							+   isnull(b.C170_VL_SEG,0) "
            t8_SQL &= " 																							+   isnull(b.C170_VL_OUT_DA,0) "
            t8_SQL &= " 																							+  isnull(b.C170_ValorII,0)) "
            t8_SQL &= " 																							-   (isnull(b.C170_VL_DESC,0)) "
            t8_SQL &= " 																							-  (isnull(b.C170_VL_BC_ICMS,0))  "
            t8_SQL &= " 																							else 0  end,  "
            t8_SQL &= " 		ST = case  when SUBSTRING(b.C170_CST_ICMS,2,2) in ('41','60','90')  then isNull(b.C170_VL_ICMS_ST,0) + isNull(b.VL_ICMS_ST_FCP,0) else 0 end  "
            t8_SQL &= " into	#saidas  "
            t8_SQL &= " from	Buffer_C100 b with (NOLOCK)  "
            t8_SQL &= " where	Ano = @Ano"
            t8_SQL &= " and		Mes = @Mes"
            t8_SQL &= " and		exists (select 1 from #cx where #cx.CaixaEntrada = b.CaixaEntrada)	 "
            t8_SQL &= " and		b.COD_MOD in ('55', '01', '57', '67','65')   "
            ' Exit lines are those whose CFOP starts with 5, 6 or 7. CFOPs 5929 and 6929 are left
            ' out of the exit totals.
            t8_SQL &= " and		SUBSTRING(isnull(b.C170_CFOP,''),1,1) in ('5','6','7')  and isnull(b.C170_CFOP,'') not in ('5929','6929') "
            t8_SQL &= " and		b.Status = 'C'  "
            t8_SQL &= " and		b.COD_SIT not in ('02','03','04','05')"
            t8_SQL &= " order by b.C170_CFOP, b.C170_CST_ICMS  "

            ' #C197 takes its column layout from this SELECT INTO. VL_ICMS is stored as
            ' C170_VL_ICMS, and that name is used from here on.
            t8_SQL &= " select	a.Ano,"
            t8_SQL &= " 		a.Mes,a.CaixaEntrada,a.IND_OPER, a.IND_EMIT, a.COD_PART, a.COD_MOD, a.COD_SIT, a.SER, a.NUM_DOC, a.NUM_ITEM, a.CFOP, a.COD_AJ, a.DESCR_COMPL_AJ, a.COD_ITEM, "
            t8_SQL &= " 		a.VL_BC_ICMS, a.ALIQ_ICMS, C170_VL_ICMS = a.VL_ICMS, a.VL_OUTROS, a.UF, b.COD_OBS, a.OrigemTela "
            t8_SQL &= " into	#C197"
            ' Each C197 adjustment is paired with its C195 observation on the full document key
            ' plus COD_OBS and OrigemTela. Only models 55 and 01 and origins 98 and 99 are kept.
            t8_SQL &= " from	C197 a with (NOLOCK),"
            t8_SQL &= " 		C195 b with (NOLOCK)"
            t8_SQL &= " where	a.Ano = @Ano"
            t8_SQL &= " and		a.Mes = @Mes"
            t8_SQL &= " and		exists (select 1 from #cx where #cx.CaixaEntrada = a.CaixaEntrada)	 "
            t8_SQL &= " and		a.COD_MOD in ('55','01') "
            t8_SQL &= " and		a.OrigemTela	in (98,99)"
            t8_SQL &= " and		b.CaixaEntrada	= a.CaixaEntrada "
            t8_SQL &= " and		b.Ano			= a.Ano "
            t8_SQL &= " and		b.Mes			= a.Mes "
            t8_SQL &= " and		b.IND_OPER		= a.IND_OPER "
            t8_SQL &= " and		b.IND_EMIT		= a.IND_EMIT "
            t8_SQL &= " and		b.COD_PART		= a.COD_PART "
            t8_SQL &= " and		b.COD_MOD		= a.COD_MOD "
            t8_SQL &= " and		b.COD_SIT		= a.COD_SIT "
            t8_SQL &= " and		b.SER			= a.SER "
            t8_SQL &= " and		b.NUM_DOC		= a.NUM_DOC "
            t8_SQL &= " and		b.COD_OBS		= a.COD_OBS "
            t8_SQL &= " and		b.OrigemTela	= a.OrigemTela "

            ' The insert has no column list, so the D197 SELECT below must name the same columns
            ' in the same order as the C197 SELECT above. A column added to one must be added to
            ' the other.
            t8_SQL &= " insert into #C197"
            t8_SQL &= " select  a.Ano,"
            t8_SQL &= " 		a.Mes,a.CaixaEntrada,a.IND_OPER, a.IND_EMIT, a.COD_PART, a.COD_MOD, a.COD_SIT, a.SER, a.NUM_DOC, a.NUM_ITEM, "
            ' D197 rows have no CFOP of their own, so it is taken from the Buffer_c100 line with
            ' the same document key. If no line matches, CFOP is NULL and the row never joins the
            ' per-CFOP totals. If more than one line matches, SQL Server raises an error, the
            ' batch fails and the Catch rolls the transaction back.
            t8_SQL &= " 		CFOP = (select c.C170_CFOP from Buffer_c100 c with (NOLOCK)"
            t8_SQL &= " 				where	b.CaixaEntrada = c.CaixaEntrada "
            t8_SQL &= " 				and		b.Ano        = c.Ano "
            t8_SQL &= " 				and		b.Mes        = c.Mes "
            t8_SQL &= " 				and		b.IND_OPER   = c.IND_OPER "
            t8_SQL &= " 				and		b.IND_EMIT   = c.IND_EMIT "
            t8_SQL &= " 				and		b.COD_PART   = c.COD_PART "
            t8_SQL &= " 				and		b.COD_MOD    = c.COD_MOD "
            t8_SQL &= " 				and		b.COD_SIT    = c.COD_SIT "
            t8_SQL &= " 				and		b.SER        = c.SER "
            t8_SQL &= " 				and		b.NUM_DOC    = c.NUM_DOC ),"
            t8_SQL &= " 		a.COD_AJ, a.DESCR_COMPL_AJ, a.COD_ITEM, "
            t8_SQL &= " 		a.VL_BC_ICMS, a.ALIQ_ICMS, C170_VL_ICMS = a.VL_ICMS, a.VL_OUTROS, a.UF, b.COD_OBS, a.OrigemTela "
            ' Unlike the C197 query, this one does not restrict COD_MOD.
            t8_SQL &= " from	 D197 a, D195 b "
            t8_SQL &= " where	a.Ano = @Ano"
            t8_SQL &= " and		a.Mes = @Mes"
            t8_SQL &= " and		exists (select 1 from #cx where #cx.CaixaEntrada = a.CaixaEntrada)"
            t8_SQL &= " and		a.OrigemTela in (98,99)"
            t8_SQL &= " and		b.CaixaEntrada = a.CaixaEntrada "
            t8_SQL &= " and		b.Ano        = a.Ano "
            t8_SQL &= " and		b.Mes        = a.Mes "
            t8_SQL &= " and		b.IND_OPER   = a.IND_OPER "
            t8_SQL &= " and		b.IND_EMIT   = a.IND_EMIT "
            t8_SQL &= " and		b.COD_PART   = a.COD_PART "
            t8_SQL &= " and		b.COD_MOD    = a.COD_MOD "
            t8_SQL &= " and		b.COD_SIT    = a.COD_SIT "
            t8_SQL &= " and		b.SER        = a.SER "
            t8_SQL &= " and		b.NUM_DOC    = a.NUM_DOC "
            t8_SQL &= " and		b.COD_OBS    = a.COD_OBS "
            t8_SQL &= " and		b.OrigemTela    = a.OrigemTela "

            ' Exit totals are summed per inbox, month and CFOP across all CSTs, which gives one
            ' row per CFOP to compare with the adjustments.
            t8_SQL &= "  select	Ano,"
            t8_SQL &= " 		Mes,"
            t8_SQL &= " 		CaixaEntrada,"
            t8_SQL &= " 		CFOP,"
            t8_SQL &= " 		SUM(VL_CONTABIL) as VL_CONTABIL, "
            t8_SQL &= " 		SUM(ISENTOS_N_TRIB) AS ISENTOS_N_TRIB, "
            t8_SQL &= " 		SUM(OUTROS) AS OUTROS, SUM(ST) AS ST "
            t8_SQL &= " into	#finalSaidas"
            t8_SQL &= " from	#saidas with (NOLOCK)"
            t8_SQL &= " group by CaixaEntrada, CFOP, Ano,Mes"

            t8_SQL &= " select Ano,"
            t8_SQL &= " 	   Mes,CaixaEntrada,"
            t8_SQL &= " 	   CFOP, "
            t8_SQL &= " 	   SUM(VL_CONTABIL) as VL_CONTABIL, "
            t8_SQL &= " 	   SUM(ISENTOS_N_TRIB) AS ISENTOS_N_TRIB, "
            t8_SQL &= " 	   SUM(OUTROS) AS OUTROS, "
            t8_SQL &= " 	   SUM(ST) AS ST "
            t8_SQL &= " into	#finalEntradas"
            t8_SQL &= " from	#entradas with (NOLOCK)"
            t8_SQL &= " group by CaixaEntrada, CFOP, Ano,Mes"

            ' Adjustments are summed per inbox, direction, origin and CFOP. A CFOP therefore has
            ' at most one origin-98 row and one origin-99 row in each direction.
            t8_SQL &= " select Ano,"
            t8_SQL &= " 	   Mes,"
            t8_SQL &= " 	   CaixaEntrada,"
            t8_SQL &= " 		OrigemTela, "
            t8_SQL &= " 		CFOP,"
            t8_SQL &= " 		IND_OPER,"
            t8_SQL &= " 		SUM(C170_VL_ICMS) as C170_VL_ICMS, "
            t8_SQL &= " 		SUM(VL_OUTROS) AS VL_OUTROS"
            t8_SQL &= " into	#finalC197"
            t8_SQL &= " from	#C197 with (NOLOCK)"
            t8_SQL &= " group by CaixaEntrada,IND_OPER,OrigemTela, CFOP,Ano,Mes"

            ' First of six inserts. It records entry CFOPs where the adjustment totals and the
            ' computed totals disagree.
            t8_SQL &= " Insert	DBA.dbo.AnalisePortaria66 ("
            t8_SQL &= " 		CaixaEntrada,"
            t8_SQL &= " 		Ano,"
            t8_SQL &= " 		Mes,"
            t8_SQL &= " 		tipo,"
            t8_SQL &= " 		OrigemTela,"
            t8_SQL &= " 		CFOP,"
            t8_SQL &= " 		ValorIsentoC195,"
            t8_SQL &= " 		ValorOutrosC195,"
            t8_SQL &= " 		ValorIsentoRelatorio66,"
            t8_SQL &= " 		ValorOutrosRelatorio66)"
            t8_SQL &= " select	#finalC197.CaixaEntrada,"
            t8_SQL &= " 		#finalC197.Ano,"
            t8_SQL &= " 		#finalC197.Mes,"
            ' IND_OPER is fixed to '0' by the WHERE below, so Tipo is always 'Entradas' here.
            t8_SQL &= " 		Tipo = case when #finalC197.IND_OPER = '0' then 'Entradas' else 'Saidas' end,"
            t8_SQL &= " 		OrigemTela,"
            t8_SQL &= " 		#finalC197.CFOP,"
            t8_SQL &= " 		ValorIsentoC195 = C170_VL_ICMS,"
            t8_SQL &= " 		ValorOutrosC195 = VL_OUTROS,"
            t8_SQL &= " 		ValorIsentoRelatorio66 = ISENTOS_N_TRIB,"
            t8_SQL &= " 		ValorOutrosRelatorio66 = OUTROS"
            t8_SQL &= " from	#finalC197	 with (NOLOCK),  "
            t8_SQL &= " 		#finalEntradas		with (NOLOCK)"
            t8_SQL &= " Where	#finalC197.IND_OPER		= '0'"
            t8_SQL &= " and		#finalC197.CaixaEntrada = #finalEntradas.CaixaEntrada"
            t8_SQL &= " and		#finalC197.Ano			= #finalEntradas.Ano"
            t8_SQL &= " and		#finalC197.Mes			= #finalEntradas.Mes"
            ' An adjustment whose CFOP has no computed entry total finds no row to join and is not
            ' inserted by this or the two following entry inserts.
            t8_SQL &= " and		#finalC197.CFOP				= #finalEntradas.CFOP"

            ' AND binds before OR, so each origin has its own test. Origin 98 compares the ICMS
            ' sum with ISENTOS_N_TRIB and VL_OUTROS with OUTROS, while origin 99 compares the ICMS
            ' sum with ST. A NULL adjustment sum makes the test unknown, and no row is written.
            ' For origin 99 the stored report columns are still ISENTOS_N_TRIB and OUTROS, not ST.
            t8_SQL &= " and		((		origemtela =98 and (C170_VL_ICMS <> ISENTOS_N_TRIB or VL_OUTROS <> OUTROS))"
            t8_SQL &= " 			OR	origemtela =99 and (C170_VL_ICMS <> ST))"

            ' Records entry CFOPs that have exempt or other amounts but no origin-98 adjustment.
            ' The adjustment columns are stored as 0.00.
            t8_SQL &= " Insert	DBA.dbo.AnalisePortaria66 ("
            t8_SQL &= " 		CaixaEntrada,"
            t8_SQL &= " 		Ano,"
            t8_SQL &= " 		Mes,"
            t8_SQL &= " 		tipo,"
            t8_SQL &= " 		OrigemTela,"
            t8_SQL &= " 		CFOP,"
            t8_SQL &= " 		ValorIsentoC195,"
            t8_SQL &= " 		ValorOutrosC195,"
            t8_SQL &= " 		ValorIsentoRelatorio66,"
            t8_SQL &= " 		ValorOutrosRelatorio66)"
            t8_SQL &= " select	#finalEntradas.CaixaEntrada,"
            t8_SQL &= " 		#finalEntradas.Ano,"
            t8_SQL &= " 		#finalEntradas.Mes,"
            t8_SQL &= " 		Tipo ='Entradas',"
            t8_SQL &= " 		OrigemTela ='98',"
            t8_SQL &= " 		#finalEntradas.CFOP,"
            t8_SQL &= " 		ValorIsentoC195 = 0.00,"
            t8_SQL &= " 		ValorOutrosC195 = 0.00,"
            t8_SQL &= " 		ValorIsentoRelatorio66 = ISENTOS_N_TRIB,"
            t8_SQL &= " 		ValorOutrosRelatorio66 = OUTROS"
            t8_SQL &= " from	#finalEntradas		with (NOLOCK)"
            t8_SQL &= " Where	not exists (select 1 from #finalC197 "
            t8_SQL &= " 					where   #finalC197.IND_OPER		= '0'"
            t8_SQL &= " 					and		#finalC197.CaixaEntrada = #finalEntradas.CaixaEntrada"
            t8_SQL &= " 					and		#finalC197.Ano			= #finalEntradas.Ano"
            t8_SQL &= " 					and		#finalC197.Mes			= #finalEntradas.Mes"
            t8_SQL &= " 					and		#finalC197.CFOP				= #finalEntradas.CFOP"
            t8_SQL &= " 					and		origemtela ='98')"
            ' CFOPs whose computed totals are both zero or negative need no adjustment and are
            ' skipped.
            t8_SQL &= " and ( ISENTOS_N_TRIB > 0 or OUTROS > 0 )"


            ' Records entry CFOPs with positive ST but no origin-99 adjustment, storing ST in
            ' ValorOutrosRelatorio66 and zero everywhere else.
            t8_SQL &= " Insert	DBA.dbo.AnalisePortaria66 ("
            t8_SQL &= " 		CaixaEntrada,"
            t8_SQL &= " 		Ano,"
            t8_SQL &= " 		Mes,"
            t8_SQL &= " 		tipo,"
            t8_SQL &= " 		OrigemTela,"
            t8_SQL &= " 		CFOP,"
            t8_SQL &= " 		ValorIsentoC195,"
            t8_SQL &= " 		ValorOutrosC195,"
            t8_SQL &= " 		ValorIsentoRelatorio66,"
            t8_SQL &= " 		ValorOutrosRelatorio66)"
            t8_SQL &= " select	#finalEntradas.CaixaEntrada,"
            t8_SQL &= " 		#finalEntradas.Ano,"
            t8_SQL &= " 		#finalEntradas.Mes,"
            t8_SQL &= " 		Tipo ='Entradas',"
            t8_SQL &= " 		OrigemTela ='99',"
            t8_SQL &= " 		#finalEntradas.CFOP,"
            t8_SQL &= " 		ValorIsentoC195 = 0.00,"
            t8_SQL &= " 		ValorOutrosC195 = 0.00,"
            t8_SQL &= " 		ValorIsentoRelatorio66 = 0.00,"
            t8_SQL &= " 		ValorOutrosRelatorio66 = ST"
            t8_SQL &= " from	#finalEntradas		with (NOLOCK)"
            t8_SQL &= " Where	not exists (select 1 from #finalC197 "
            t8_SQL &= " 					where   #finalC197.IND_OPER		= '0'"
            t8_SQL &= " 					and		#finalC197.CaixaEntrada = #finalEntradas.CaixaEntrada"
            t8_SQL &= " 					and		#finalC197.Ano			= #finalEntradas.Ano"
            t8_SQL &= " 					and		#finalC197.Mes			= #finalEntradas.Mes"
            t8_SQL &= " 					and		#finalC197.CFOP				= #finalEntradas.CFOP"
            t8_SQL &= " 					and		origemtela ='99')"
            t8_SQL &= " and ST > 0"

            ' Exit version of the difference insert. It uses IND_OPER '1' and #finalSaidas with
            ' the same per-origin tests, so Tipo is always 'Saidas'.
            t8_SQL &= " Insert DBA.dbo.AnalisePortaria66 ("
            t8_SQL &= " 		CaixaEntrada,"
            t8_SQL &= " 		Ano,"
            t8_SQL &= " 		Mes,"
            t8_SQL &= " 		tipo,"
            t8_SQL &= " 		OrigemTela,"
            t8_SQL &= " 		CFOP,"
            t8_SQL &= " 		ValorIsentoC195,"
            t8_SQL &= " 		ValorOutrosC195,"
            t8_SQL &= " 		ValorIsentoRelatorio66,"
            t8_SQL &= " 		ValorOutrosRelatorio66)"
            t8_SQL &= " select #finalC197.CaixaEntrada,"
            t8_SQL &= " 		#finalC197.Ano,"
            t8_SQL &= " 		#finalC197.Mes,"
            t8_SQL &= " 		Tipo = case when #finalC197.IND_OPER = '0' then 'Entradas' else 'Saidas' end,"
            t8_SQL &= " 		OrigemTela,"
            t8_SQL &= " 		#finalC197.CFOP,"
            t8_SQL &= " 		ValorIsentoC195 = C170_VL_ICMS,"
            t8_SQL &= " 		ValorOutrosC195 = VL_OUTROS,"
            t8_SQL &= " 		ValorIsentoRelatorio66 = ISENTOS_N_TRIB,"
            t8_SQL &= " 		ValorOutrosRelatorio66 = OUTROS"
            t8_SQL &= " from	#finalC197, #finalSaidas"
            t8_SQL &= " Where	#finalC197.IND_OPER		= '1'"
            t8_SQL &= " and		#finalC197.CaixaEntrada = #finalSaidas.CaixaEntrada"
            t8_SQL &= " and		#finalC197.Ano		= #finalSaidas.Ano"
            t8_SQL &= " and		#finalC197.Mes		= #finalSaidas.Mes"
            t8_SQL &= " and		#finalC197.CFOP			= #finalSaidas.CFOP"

            t8_SQL &= " and		(		(origemtela =98 and (C170_VL_ICMS <> ISENTOS_N_TRIB or VL_OUTROS <> OUTROS))"
            t8_SQL &= " 			OR	origemtela =99 and (C170_VL_ICMS <> ST))"

            ' Exit CFOPs with exempt or other amounts but no origin-98 adjustment.
            t8_SQL &= " Insert	DBA.dbo.AnalisePortaria66 ("
            t8_SQL &= " 		CaixaEntrada,"
            t8_SQL &= " 		Ano,"
            t8_SQL &= " 		Mes,"
            t8_SQL &= " 		tipo,"
            t8_SQL &= " 		OrigemTela,"
            t8_SQL &= " 		CFOP,"
            t8_SQL &= " 		ValorIsentoC195,"
            t8_SQL &= " 		ValorOutrosC195,"
            t8_SQL &= " 		ValorIsentoRelatorio66,"
            t8_SQL &= " 		ValorOutrosRelatorio66)"
            t8_SQL &= " select	#finalSaidas.CaixaEntrada,"
            t8_SQL &= " 		#finalSaidas.Ano,"
            t8_SQL &= " 		#finalSaidas.Mes,"
            t8_SQL &= " 		Tipo ='Saidas',"
            t8_SQL &= " 		OrigemTela ='98',"
            t8_SQL &= " 		#finalSaidas.CFOP,"
            t8_SQL &= " 		ValorIsentoC195 = 0.00,"
            t8_SQL &= " 		ValorOutrosC195 = 0.00,"
            t8_SQL &= " 		ValorIsentoRelatorio66 = ISENTOS_N_TRIB,"
            t8_SQL &= " 		ValorOutrosRelatorio66 = OUTROS"
            t8_SQL &= " from	#finalSaidas		with (NOLOCK)"
            t8_SQL &= " Where	not exists (select 1 from #finalC197 "
            t8_SQL &= " 					where   #finalC197.IND_OPER		= '1'"
            t8_SQL &= " 					and		#finalC197.CaixaEntrada = #finalSaidas.CaixaEntrada"
            t8_SQL &= " 					and		#finalC197.Ano			= #finalSaidas.Ano"
            t8_SQL &= " 					and		#finalC197.Mes			= #finalSaidas.Mes"
            t8_SQL &= " 					and		#finalC197.CFOP				= #finalSaidas.CFOP"
            t8_SQL &= " 					and		origemtela ='98')"
            t8_SQL &= " and ( ISENTOS_N_TRIB > 0 or OUTROS > 0 )"

            ' Exit CFOPs with positive ST but no origin-99 adjustment.
            t8_SQL &= " Insert	DBA.dbo.AnalisePortaria66 ("
            t8_SQL &= " 		CaixaEntrada,"
            t8_SQL &= " 		Ano,"
            t8_SQL &= " 		Mes,"
            t8_SQL &= " 		tipo,"
            t8_SQL &= " 		OrigemTela,"
            t8_SQL &= " 		CFOP,"
            t8_SQL &= " 		ValorIsentoC195,"
            t8_SQL &= " 		ValorOutrosC195,"
            t8_SQL &= " 		ValorIsentoRelatorio66,"
            t8_SQL &= " 		ValorOutrosRelatorio66)"
            t8_SQL &= " select	#finalSaidas.CaixaEntrada,"
            t8_SQL &= " 		#finalSaidas.Ano,"
            t8_SQL &= " 		#finalSaidas.Mes,"
            t8_SQL &= " 		Tipo ='Saidas',"
            t8_SQL &= " 		OrigemTela ='99',"
            t8_SQL &= " 		#finalSaidas.CFOP,"
            t8_SQL &= " 		ValorIsentoC195 = 0.00,"
            t8_SQL &= " 		ValorOutrosC195 = 0.00,"
            t8_SQL &= " 		ValorIsentoRelatorio66 = 0.00,"
            t8_SQL &= " 		ValorOutrosRelatorio66 = ST"
            t8_SQL &= " from	#finalSaidas		with (NOLOCK)"
            t8_SQL &= " Where	not exists (select 1 from #finalC197 "
            t8_SQL &= " 					where   #finalC197.IND_OPER		= '1'"
            t8_SQL &= " 					and		#finalC197.CaixaEntrada = #finalSaidas.CaixaEntrada"
            t8_SQL &= " 					and		#finalC197.Ano			= #finalSaidas.Ano"
            t8_SQL &= " 					and		#finalC197.Mes			= #finalSaidas.Mes"
            t8_SQL &= " 					and		#finalC197.CFOP				= #finalSaidas.CFOP"
            t8_SQL &= " 					and		origemtela ='99')"
            t8_SQL &= " and ST > 0"

            ' The work tables are dropped at the end of the batch. #cx is kept because the reading
            ' command still filters on it.
            t8_SQL &= " drop table #entradas"
            t8_SQL &= " drop table #saidas"
            t8_SQL &= " drop table #finalSaidas"
            t8_SQL &= " drop table #finalEntradas"
            t8_SQL &= " drop table #C197"
            t8_SQL &= " drop table #finalC197"


            t8_comando.CommandTimeout = 0
            t8_comando.CommandText = t8_SQL
            t8_comando.ExecuteNonQuery()
            ' The delete and all six inserts become visible together. If anything above throws,
            ' none of them is kept.
            t8_transacao.Commit()
            ' After Commit the transaction is finished, so it is detached and the reading command
            ' runs on its own.
            t8_comando.Transaction = Nothing

            ' This filters by inbox and by the chosen Ano and Mes. #cx is dropped after the SELECT
            ' in the same command, and Fill reads the first result set.
            t8_SQL = " SELECT * FROM DBA.dbo.AnalisePortaria66 a Where exists (select 1 from #cx where #cx.CaixaEntrada = a.CaixaEntrada)"
            ' OleDb binds "?" markers by position and ignores the parameter names. The values must
            ' therefore be added Ano first, then Mes.
            t8_SQL &= " and a.Ano = ? and a.Mes = ?"
            t8_SQL &= " drop table #cx"


            t8_comando.CommandTimeout = 0
            t8_comando.CommandText = t8_SQL
            t8_comando.Parameters.AddWithValue("@Ano", txtCompetencia.Value.Year)
            t8_comando.Parameters.AddWithValue("@Mes", txtCompetencia.Value.Month)
            t8_adaptador.SelectCommand = t8_comando
            ' Fill puts the rows in a DataTable named "Tabela", the same name that DataMember uses
            ' below.
            t8_adaptador.Fill(t8_dataset, "Tabela")

            ' Binding can set a current cell and raise CellEnter. Detaching
            ' DataGridView1_CellEnter during the bind keeps it from running, and it is attached
            ' again once DataMember is set.
            RemoveHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter

            DataGridView1.DataSource = t8_dataset
            DataGridView1.DataMember = "Tabela"

            AddHandler DataGridView1.CellEnter, AddressOf DataGridView1_CellEnter
            FormataGrid()

            MsgBox("Script de Verificação da Portaria 66 Rodado na Base Selecionada Com Sucesso!!", MsgBoxStyle.Information, "MENSAGEM")
            ' Set only when every step above has succeeded. Any exception jumps to the Catch and
            ' leaves it unchanged.
            ScriptVerificacaoPortaria66 = "S"

        Catch ex As Exception
            ' After a commit, the transaction's Connection is Nothing. A failure while reading the
            ' results back therefore skips the rollback, and the committed rows stay.
            If t8_transacao IsNot Nothing AndAlso t8_transacao.Connection IsNot Nothing Then
                Try
                    ' A failing rollback is ignored so that the message shown is the one from the
                    ' original exception.
                    t8_transacao.Rollback()
                Catch
                End Try
            End If
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        Finally
            ' Runs on success and on failure, after any rollback, and closes the connection only
            ' if it is still open.
            If t8_conexao.State = ConnectionState.Open Then t8_conexao.Close()
        End Try

    End Sub

 End Class
