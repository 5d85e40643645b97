' Builds the monthly COFINS calculation summary report for the month picked in txtCompetencia and
' shows it in a Crystal Reports viewer. One click handler runs a fixed chain of queries over a
' single OleDb connection, and each query fills one typed report table: contribution by COD_CONT
' and rate, the ICMS-exclusion variant, revenue by CST, credits by code, rate and nature,
' carried-forward balances, purchases without credit, and the final M600 totals. The Consolidado
' flag switches most queries between matrix-wide sources and branch-level sources filtered by
' CaixaEntradaSelecionadaParaDetalhamento. The tables go into separate DataSets, are bound by name
' to the subreports of two report documents, and TemExclusaoICMS picks which document is shown.
Imports TORROREXFuncoes.Public_Module
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports CrystalDecisions.Shared
Imports RaldaTor
Imports System.Text.RegularExpressions

Partial Public Class frmTORROREXCadgetApurPisCofins3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on the UI thread and blocks until the viewer is closed. Every database or other
    ''' exception is caught below and shown in a message box instead of propagating.
    ''' </summary>
    Private Sub tsbResumoApuracaoCOFINS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbResumoApuracaoCOFINS.Click
        ' Answering No returns before the cursor changes or a connection is created, so nothing
        ' needs cleaning up.
        If MsgBox("Deseja imprimir o Relatório Resumo de Apuração do COFINS?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Runs the refresh handler first when the grid has no rows. None of the queries below read
        ' DataGridView1.
        If DataGridView1.RowCount = 0 Then
            Call btnRefresh_Click(sender, e)
        End If

        ' P3 is used only in the carried-forward query, where it turns the origin codes "01" and
        ' "02" into the indicator text embedded in the SQL.
        Dim P3 As New PisCofins3(TSPED)

        ' Mes and Ano are the fixed-width strings compared against the Ano and Mes columns in
        ' every query. Month 3 becomes "03", and the year always has four digits.
        Dim Mes As String = Format(txtCompetencia.Value.Month, "00")
        Dim Ano As String = Format(txtCompetencia.Value.Year, "0000")
        Dim Competencia As Date = CDate("01/" + Mes + "/" + Ano)
        Dim dtCompetenciaMaisUmMes As Date = Competencia.AddMonths(1)

        ' The Finally block restores the default cursor on every exit path, including errors.
        Me.Cursor = Cursors.WaitCursor
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim SQL As String = ""
        ' This timeout applies only to commands run through cm. Adapters built with New
        ' OleDbDataAdapter(SQL, cn) create their own commands, so they keep the provider default
        ' timeout.
        cm.CommandTimeout = 200

        Dim dr As OleDbDataReader
        Dim da As New OleDbDataAdapter
        ' cm is shared by every ExecuteReader call below. Its CommandText is overwritten before
        ' each use, and the previous reader is closed before the next execution.
        cm.Connection = cn

        Try
            ' These strings receive the M600 totals near the end of the method. If that query
            ' returns no row, they reach the report as "0,00". VL_CRED_DIFER_ANT is never
            ' reassigned.
            Dim VL_TOT_CONT_NC_PER As String = "0,00"
            Dim VL_TOT_CRED_DESC As String = "0,00"
            Dim VL_TOT_CRED_DESC_ANT As String = "0,00"
            Dim VL_TOT_CONT_NC_DEV As String = "0,00"
            Dim VL_RET_NC As String = "0,00"
            Dim VL_OUT_DED_NC As String = "0,00"
            Dim VL_CONT_NC_REC As String = "0,00"
            Dim VL_TOT_CONT_CUM_PER As String = "0,00"
            Dim VL_RET_CUM As String = "0,00"
            Dim VL_OUT_DED_CUM As String = "0,00"
            Dim VL_CONT_CUM_REC As String = "0,00"
            Dim VL_TOT_CONT_REC As String = "0,00"
            Dim VL_CRED_DIFER_ANT As String = "0,00"

            cn.ConnectionString = ConnectionStringDB
            ' State 0 is ConnectionState.Closed, so Open is called only on a closed connection.
            If cn.State = 0 Then cn.Open()

            ' The distinct COD_CONT list drives both the SUB01 loop and the ICMS-exclusion loop.
            ' Both loops run once per code found here.
            SQL = "SELECT DISTINCT COD_CONT"
            SQL += " FROM   M610 (NOLOCK)"
            SQL += " WHERE  CaixaEntradaMatriz      =" & Funcoes.aspas(CaixaEntradaMatriz)
            SQL += " AND    Ano                     =" & Funcoes.aspas(Ano)
            SQL += " AND    Mes                     =" & Funcoes.aspas(Mes)
            ' When Consolidado is False, the query is narrowed to the branch picked for detail.
            ' The same clause is added to most queries below so the branch view and the lists it
            ' iterates stay consistent.
            If Consolidado = False Then
                SQL += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If
            cm.CommandText = SQL
            Dim dtSub1 As New DataTable
            ' The adapter runs its own command built from SQL. The CommandText assigned to cm on
            ' the line above is not executed.
            da = New OleDbDataAdapter(SQL, cn)
            da.Fill(dtSub1)

            Dim APURSub01 As New TSPED_Relatorio.APUR_SUB01DataTable
            APURSub01.Namespace = "APUR_SUB01"
            ' Each COD_CONT gets one aggregate query grouped by the pair ALIQ_COFINS and
            ' ALIQ_COFINS_QUANT, so a code that appears at two rates yields two report rows.
            For i As Integer = 0 To dtSub1.Rows.Count - 1

                ' All monetary columns are summed within a rate group. For example, two M610 rows
                ' for code 01 at the same rate, with VL_CONT_APUR 100,00 and 50,00, produce one
                ' row showing 150,00.
                SQL = "SELECT"
                SQL += " VL_REC_BRT                     = SUM(m.VL_REC_BRT),"
                SQL += " VL_BC_CONT                     = SUM(m.VL_BC_CONT),"
                SQL += " VL_BC_CONT_AJUS                = SUM(m.VL_BC_CONT_AJUS),"
                SQL += " VL_AJUS_ACRES_BC_COFINS        = SUM(m.VL_AJUS_ACRES_BC_COFINS),"
                SQL += " VL_AJUS_REDUC_BC_COFINS        = SUM(m.VL_AJUS_REDUC_BC_COFINS),"
                SQL += " ALIQ_COFINS                    = m.ALIQ_COFINS,"
                SQL += " QUANT_BC_COFINS                = SUM(m.QUANT_BC_COFINS),"
                SQL += " ALIQ_COFINS_QUANT              = m.ALIQ_COFINS_QUANT,"
                SQL += " VL_CONT_APUR                   = SUM(m.VL_CONT_APUR),"
                SQL += " VL_AJUS_ACRES                  = SUM(m.VL_AJUS_ACRES),"
                SQL += " VL_AJUS_REDUC                  = SUM(m.VL_AJUS_REDUC),"
                SQL += " VL_CONT_DIFER                  = SUM(m.VL_CONT_DIFER),"
                SQL += " VL_CONT_DIFER_ANT              = SUM(m.VL_CONT_DIFER_ANT),"
                SQL += " VL_CONT_PER                    = SUM(m.VL_CONT_PER)"

                ' This subquery is matched to the row's rate, so each rate row of one COD_CONT
                ' shows only the ICMS exclusion at that rate.
                SQL += " ,ValorICMSExclusao =  (Select sum(ISNULL(ValorICMSExclusao,0)) From Buffer_Deb d"
                SQL += " WHERE  d.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                SQL += " AND    d.Ano                   =" & Funcoes.aspas(Ano)
                SQL += " AND    d.Mes		            =" & Funcoes.aspas(Mes)
                ' The code is trimmed before quoting so it matches the same trimmed value written
                ' to COL1.
                SQL += " AND    d.COD_CONT	            =" & Funcoes.aspas(dtSub1.Rows(i)("COD_CONT").ToString.Trim)
                SQL += " AND    d.ALIQ_COFINS           = m.ALIQ_COFINS"
                If Consolidado = False Then
                    SQL += " AND    d.CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                End If
                SQL += " )"

                SQL += " FROM   M610 m (NOLOCK)"
                SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
                SQL += " AND    m.Mes		            =" & Funcoes.aspas(Mes)
                ' COD_CONT and CaixaEntrada are unqualified here. With only M610 in the outer
                ' FROM, they resolve to m.
                SQL += " AND    COD_CONT	            =" & Funcoes.aspas(dtSub1.Rows(i)("COD_CONT").ToString.Trim)
                If Consolidado = False Then
                    SQL += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                End If
                SQL += " GROUP BY m.ALIQ_COFINS,m.ALIQ_COFINS_QUANT"
                cm.CommandText = SQL
                ' Each group row becomes one APUR_SUB01 row of preformatted strings. Money uses
                ' two decimals with group separators, and the rate uses four, so 1234.5 prints as
                ' 1.234,50 under a comma-decimal culture.
                dr = cm.ExecuteReader
                Do While dr.Read
                    Dim Registro As TSPED_Relatorio.APUR_SUB01Row = APURSub01.NewRow
                    Registro.COL1 = dtSub1.Rows(i)("COD_CONT").ToString.Trim
                    Registro.COL2 = Format(Funcoes.MyVal(dr("VL_REC_BRT").ToString.Trim), "###,###,##0.00")
                    Registro.COL3 = Format(Funcoes.MyVal(dr("VL_BC_CONT_AJUS").ToString.Trim), "###,###,##0.00")
                    Registro.COL4 = Format(Funcoes.MyVal(dr("ALIQ_COFINS").ToString.Trim), "###,###,##0.0000")
                    Registro.COL5 = Format(Funcoes.MyVal(dr("VL_CONT_APUR").ToString.Trim), "###,###,##0.00")
                    Registro.COL6 = Format(Funcoes.MyVal(dr("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                    Registro.COL7 = Format(Funcoes.MyVal(dr("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                    Registro.COL8 = Format(Funcoes.MyVal(dr("VL_CONT_PER").ToString.Trim), "###,###,##0.00")
                    Registro.COL9 = Format(Funcoes.MyVal(dr("VL_AJUS_ACRES_BC_COFINS").ToString.Trim), "###,###,##0.00")
                    Registro.COL10 = Format(Funcoes.MyVal(dr("VL_AJUS_REDUC_BC_COFINS").ToString.Trim), "###,###,##0.00")
                    ' COL11 carries the unadjusted VL_BC_CONT, while COL3 carries the adjusted
                    ' base. When no Buffer_Deb row matches the subquery, its SUM is NULL and COL12
                    ' is built from empty text.
                    Registro.COL11 = Format(Funcoes.MyVal(dr("VL_BC_CONT").ToString.Trim), "###,###,##0.00")
                    Registro.COL12 = Format(Funcoes.MyVal(dr("ValorICMSExclusao").ToString.Trim), "###,###,##0.00")
                    APURSub01.Rows.Add(Registro)
                Loop
                ' The reader must be closed here because the next iteration calls ExecuteReader on
                ' the same cm.
                dr.Close()
            Next


            ' This table has the same schema as SUB01 but is built from Buffer_Deb. It feeds only
            ' the two ExclusaoICMS subreports of the second report document.
            Dim APURSub01_ExclusaoICMS As New TSPED_Relatorio.APUR_SUB01DataTable
            APURSub01_ExclusaoICMS.Namespace = "APUR_SUB01_ExclusaoICMS"
            For i As Integer = 0 To dtSub1.Rows.Count - 1

                ' Here the contribution is derived rather than read: the sum of VL_BC_CONT_COFINS
                ' times ALIQ_COFINS / 100. A base of 10.000,00 at rate 7,6 gives 760,00. Both base
                ' columns come from VL_BC_CONT_COFINS, and every adjustment is fixed at 0,00.
                SQL = "SELECT"
                SQL += " VL_REC_BRT                     = SUM(m.VL_REC_BRT),"
                SQL += " VL_BC_CONT                     = SUM(m.VL_BC_CONT_COFINS),"
                SQL += " VL_BC_CONT_AJUS                = SUM(m.VL_BC_CONT_COFINS),"
                SQL += " VL_AJUS_ACRES_BC_COFINS           = 0.00,"
                SQL += " VL_AJUS_REDUC_BC_COFINS           = 0.00,"
                SQL += " ALIQ_COFINS                       = m.ALIQ_COFINS,"
                SQL += " QUANT_BC_COFINS                   = SUM(m.QUANT_BC_PIS),"
                SQL += " ALIQ_PIS_QUANT                 = m.ALIQ_COFINS_QUANT,"
                SQL += " VL_CONT_APUR                   = SUM(isnull(VL_BC_CONT_COFINS,0) * ALIQ_COFINS / 100 ),"
                SQL += " VL_AJUS_ACRES                  = 0.00,"
                SQL += " VL_AJUS_REDUC                  = 0.00,"
                SQL += " VL_CONT_DIFER                  = 0.00,"
                SQL += " VL_CONT_DIFER_ANT              = 0.00,"
                SQL += " VL_CONT_PER                    = SUM(isnull(VL_BC_CONT_COFINS,0) * ALIQ_COFINS / 100 ),"

                SQL += " ValorICMSExclusao =  sum(ISNULL(ValorICMSExclusao,0))"

                SQL += " FROM   Buffer_Deb m (NOLOCK)"
                SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
                SQL += " AND    m.Mes		            =" & Funcoes.aspas(Mes)
                SQL += " AND    m.COD_CONT	            =" & Funcoes.aspas(dtSub1.Rows(i)("COD_CONT").ToString.Trim)
                ' Only rows with a positive exclusion are summed. A code with no such rows
                ' produces no row in this table.
                SQL += " AND	ISNULL(ValorICMSExclusao,0) > 0 "
                If Consolidado = False Then
                    SQL += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                End If
                SQL += " GROUP BY m.ALIQ_COFINS,m.ALIQ_COFINS_QUANT"
                cm.CommandText = SQL
                dr = cm.ExecuteReader
                Do While dr.Read
                    Dim Registro As TSPED_Relatorio.APUR_SUB01Row = APURSub01_ExclusaoICMS.NewRow
                    Registro.COL1 = dtSub1.Rows(i)("COD_CONT").ToString.Trim
                    Registro.COL2 = Format(Funcoes.MyVal(dr("VL_REC_BRT").ToString.Trim), "###,###,##0.00")
                    Registro.COL3 = Format(Funcoes.MyVal(dr("VL_BC_CONT_AJUS").ToString.Trim), "###,###,##0.00")
                    Registro.COL4 = Format(Funcoes.MyVal(dr("ALIQ_COFINS").ToString.Trim), "###,###,##0.0000")
                    Registro.COL5 = Format(Funcoes.MyVal(dr("VL_CONT_APUR").ToString.Trim), "###,###,##0.00")
                    Registro.COL6 = Format(Funcoes.MyVal(dr("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                    Registro.COL7 = Format(Funcoes.MyVal(dr("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                    Registro.COL8 = Format(Funcoes.MyVal(dr("VL_CONT_PER").ToString.Trim), "###,###,##0.00")
                    Registro.COL9 = Format(Funcoes.MyVal(dr("VL_AJUS_ACRES_BC_COFINS").ToString.Trim), "###,###,##0.00")
                    Registro.COL10 = Format(Funcoes.MyVal(dr("VL_AJUS_REDUC_BC_COFINS").ToString.Trim), "###,###,##0.00")
                    ' COL11 reads VL_BC_CONT_AJUS, which holds the same sum as VL_BC_CONT in this
                    ' query.
                    Registro.COL11 = Format(Funcoes.MyVal(dr("VL_BC_CONT_AJUS").ToString.Trim), "###,###,##0.00")
                    Registro.COL12 = Format(Funcoes.MyVal(dr("ValorICMSExclusao").ToString.Trim), "###,###,##0.00")
                    APURSub01_ExclusaoICMS.Rows.Add(Registro)
                Loop
                dr.Close()
            Next


            ' The distinct CST_COFINS values from M800 drive the SUB02 revenue-by-CST rows, using
            ' the same matrix, month and optional branch filters as the per-CST query.
            SQL = "SELECT DISTINCT CST_COFINS"
            SQL += " FROM   M800 m (NOLOCK)"
            SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
            SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
            SQL += " AND    m.Mes		            =" & Funcoes.aspas(Mes)
            If Consolidado = False Then
                SQL += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If
            cm.CommandText = SQL
            Dim dtSub2 As New DataTable
            da = New OleDbDataAdapter(SQL, cn)
            da.Fill(dtSub2)

            Dim APURSub02 As New TSPED_Relatorio.APUR_SUB02DataTable
            APURSub02.Namespace = "APUR_SUB02"
            For i As Integer = 0 To dtSub2.Rows.Count - 1

                ' There is no GROUP BY, so this returns exactly one row per CST. Because the CST
                ' came from the same filtered table, the sums cover at least one row.
                SQL = "SELECT"
                SQL += " VL_TOT_REC                     = SUM(VL_TOT_REC),"
                SQL += " COD_CTA                        = MAX(COD_CTA),"
                SQL += " DESC_COMPL                     = MAX(DESC_COMPL)"
                SQL += " FROM   M800 m (NOLOCK)"
                SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
                SQL += " AND    m.Mes                   =" & Funcoes.aspas(Mes)
                SQL += " AND    CST_COFINS              =" & Funcoes.aspas(dtSub2.Rows(i)("CST_COFINS").ToString.Trim)
                If Consolidado = False Then
                    SQL += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                End If
                cm.CommandText = SQL
                Dim dtTemp As New DataTable
                da = New OleDbDataAdapter(SQL, cn)
                da.Fill(dtTemp)

                ' This reloads cmbCSTCofins with mode "T" on every CST iteration. Its items supply
                ' the display text for the CST.
                Call Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCSTCofins, Nothing, "T")

                For y As Integer = 0 To dtTemp.Rows.Count - 1
                    Dim Registro As TSPED_Relatorio.APUR_SUB02Row = APURSub02.NewRow
                    ' The item is declared as Object, so GetValue and GetText are resolved at run
                    ' time. A CST whose two-character code matches no combo item adds no row and
                    ' is left out of the report.
                    For x As Integer = 0 To cmbCSTCofins.Items.Count - 1
                        Dim Item As Object = cmbCSTCofins.Items(x)
                        If Item.GetValue.ToString.Substring(0, 2) = dtSub2.Rows(i)("CST_COFINS").ToString.Trim Then
                            Registro.COL1 = Item.GetText
                            Registro.COL2 = Format(Funcoes.MyVal(dtTemp.Rows(y)("VL_TOT_REC").ToString.Trim), "###,###,##0.00")
                            APURSub02.Rows.Add(Registro)
                        End If
                    Next
                Next
            Next

            '====================================================

            Dim APURSub02b As New TSPED_Relatorio.APUR_SUB02DataTable
            ' This table shares the "APUR_SUB02" namespace with APURSub02 but goes into its own
            ' DataSet, bound to the Outras subreport.
            APURSub02b.Namespace = "APUR_SUB02"

            ' This filters by CaixaEntradaMatriz, year and month. In consolidated mode it sums
            ' every row of the month for the matrix in Buffer_C100.
            SQL = "SELECT COL2 = SUM(C170_VL_ITEM)"
            ' This sums C170_VL_ITEM for CST 49 and skips documents with COD_SIT 02 or 03.
            SQL += " FROM Buffer_C100 WITH (NOLOCK)"
            SQL += " WHERE  Ano=" & Funcoes.aspas(Ano)
            ' The only placeholder in this text. OleDb binds parameters by position, so the value
            ' added just below fills it.
            SQL += " AND    CaixaEntradaMatriz=?"
            SQL += " AND    Mes=" & Funcoes.aspas(Mes)
            SQL += " AND    C170_CST_COFINS='49'"
            SQL += " AND COD_SIT not in('02','03')"
            If Consolidado = False Then
                SQL += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If
            cm.CommandText = SQL
            cm.Parameters.AddWithValue("?", CaixaEntradaMatriz)
            ' SUM with no GROUP BY always returns one row, so dr.Read succeeds even when nothing
            ' matches. In that case COL2 is built from the empty text of a NULL sum.
            dr = cm.ExecuteReader
            ' The combo is reloaded because the earlier reload runs only when dtSub2 had rows.
            Call Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCSTCofins, Nothing, "T")
            If dr.Read Then
                Dim Registro As TSPED_Relatorio.APUR_SUB02Row = APURSub02b.NewRow
                For x As Integer = 0 To cmbCSTCofins.Items.Count - 1
                    Dim Item As Object = cmbCSTCofins.Items(x)
                    ' A CST 49 row is added only when a combo item's value starts with "49".
                    If Item.GetValue.ToString.Substring(0, 2) = "49" Then
                        Registro.COL1 = Item.GetText
                        Registro.COL2 = Format(Funcoes.MyVal(dr("COL2").ToString.Trim), "###,###,##0.00")
                        APURSub02b.Rows.Add(Registro)
                    End If
                Next
            End If
            dr.Close()
            ' Clearing the parameter keeps it from being attached to later commands on cm, none of
            ' which contain a placeholder.
            cm.Parameters.Clear()

            '====================================================

            SQL = "SELECT DISTINCT COD_CRED"
            ' In consolidated mode, the credit codes are the union of M500, M510 and R1500F for
            ' the matrix and month. UNION drops codes that appear in more than one table.
            SQL += " FROM	M500 m (NOLOCK)"
            SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
            SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
            SQL += " AND	m.Mes		            =" & Funcoes.aspas(Mes)
            SQL += " UNION"
            SQL += " SELECT DISTINCT COD_CRED"
            SQL += " FROM	M510 m (NOLOCK)"
            SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
            SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
            SQL += " AND	m.Mes		            =" & Funcoes.aspas(Mes)
            SQL += " UNION"
            SQL += " SELECT DISTINCT COD_CRED"
            SQL += " FROM	R1500F m (NOLOCK)"
            SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
            SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
            SQL += " AND	m.Mes		            =" & Funcoes.aspas(Mes)
            '================= CONSOLIDADO ==========================================
            If Consolidado = False Then
                ' In branch mode, the whole text is replaced by the codes from buffer_cre for the
                ' branch. CodCred is aliased to COD_CRED so the loops read one column name in both
                ' modes.
                SQL = "SELECT DISTINCT CodCred COD_CRED"
                SQL += " FROM buffer_cre b"
                SQL += " WHERE b.CaixaEntrada =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                SQL += " AND    b.Ano   =" & Funcoes.aspas(Ano)
                SQL += " AND	b.Mes	=" & Funcoes.aspas(Mes)
            End If
            cm.CommandText = SQL
            Dim dtSub3 As New DataTable
            da = New OleDbDataAdapter(SQL, cn)
            da.Fill(dtSub3)

            Dim APURSub03 As New TSPED_Relatorio.APUR_SUB03DataTable
            APURSub03.Namespace = "APUR_SUB03"
            ' The table is reused for every credit code and emptied by Clear at the start of each
            ' pass. Clear keeps the columns; a fill from the R1500F fallback also adds a COD_CRED
            ' column, but only ALIQ_COFINS is read.
            Dim dtSub03a As New DataTable
            For i As Integer = 0 To dtSub3.Rows.Count - 1

                dtSub03a.Clear()

                ' The rates for the current code come from M500 and M510 in consolidated mode, and
                ' from buffer_cre in branch mode.
                SQL = "SELECT DISTINCT ALIQ_COFINS"
                SQL += " FROM	M500 m (NOLOCK)"
                SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
                SQL += " AND    m.Mes		            =" & Funcoes.aspas(Mes)
                SQL += " AND	m.COD_CRED 	            =" & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                SQL += " UNION"
                SQL += " SELECT DISTINCT ALIQ_COFINS"
                SQL += " FROM	M510 m (NOLOCK)"
                SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
                SQL += " AND    m.Mes		            =" & Funcoes.aspas(Mes)
                SQL += " AND	m.COD_CRED 	            =" & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                '================= CONSOLIDADO ==========================================
                If Consolidado = False Then
                    SQL = "SELECT DISTINCT ALIQ_COFINS"
                    SQL += " FROM buffer_cre b"
                    SQL += " WHERE b.CaixaEntrada   =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                    SQL += " AND    b.Ano           =" & Funcoes.aspas(Ano)
                    SQL += " AND	b.Mes	        =" & Funcoes.aspas(Mes)
                    SQL += " AND	b.CODCRED 	    =" & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                End If
                cm.CommandText = SQL
                da = New OleDbDataAdapter(SQL, cn)
                da.Fill(dtSub03a)

                ' When no rate was found, the rate is taken from R1500F.ALIQ under the name
                ' ALIQ_COFINS. This fallback filters by matrix only, even when Consolidado is
                ' False.
                If dtSub03a.Rows.Count = 0 Then


                    dtSub03a.Clear()

                    SQL = " select DISTINCT ALIQ_COFINS = r5.ALIQ, r5.COD_CRED "
                    SQL += " from R1500F r5 (nolock)"
                    SQL += " where r5.CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                    SQL += " and r5.Ano = " & Funcoes.aspas(Ano)
                    SQL += " and r5.Mes = " & Funcoes.aspas(Mes)
                    SQL += " and r5.COD_CRED = " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                    SQL += " order by COD_CRED"
                    cm.CommandText = SQL
                    da = New OleDbDataAdapter(SQL, cn)
                    da.Fill(dtSub03a)


                End If

                ' Each rate gets one aggregate credit query with no GROUP BY, so the reader yields
                ' a single row per code/rate pair.
                For y As Integer = 0 To dtSub03a.Rows.Count - 1

                    SQL = "SELECT"
                    SQL += " IND_CRED_ORI                   = MAX(m.IND_CRED_ORI),"
                    SQL += " VL_BC_COFINS                   = SUM(m.VL_BC_COFINS),"
                    SQL += " ALIQ_COFINS                    = MAX(m.ALIQ_COFINS),"
                    SQL += " QUANT_BC_COFINS                = SUM(m.QUANT_BC_COFINS),"
                    SQL += " ALIQ_COFINS_QUANT              = MAX(m.ALIQ_COFINS_QUANT),"
                    SQL += " VL_CRED                        = SUM(m.VL_CRED),"
                    SQL += " VL_AJUS_ACRES                  = SUM(m.VL_AJUS_ACRES),"
                    SQL += " VL_AJUS_REDUC                  = SUM(m.VL_AJUS_REDUC),"
                    SQL += " VL_CRED_DIFER                  = SUM(m.VL_CRED_DIFER),"
                    SQL += " VL_CRED_DISP                   = SUM(m.VL_CRED_DISP),"
                    SQL += " IND_DESC_CRED                  = MAX(m.IND_DESC_CRED),"
                    SQL += " VL_CRED_DESC                   = SUM(m.VL_CRED_DESC),"
                    SQL += " SLD_CRED                       = SUM(m.SLD_CRED)"
                    SQL += " FROM   M500 m (NOLOCK)"
                    SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                    SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
                    SQL += " AND    m.Mes                   =" & Funcoes.aspas(Mes)
                    ' A CASE whose literal is not NULL compares the column with that literal. A
                    ' NULL literal would make the column match itself. Rows whose own COD_CRED or
                    ' ALIQ_COFINS is NULL never match either form.
                    SQL += " AND    m.COD_CRED              = CASE WHEN " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim) & " IS NOT NULL THEN " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim) & " ELSE m.COD_CRED END"
                    SQL += " AND    m.ALIQ_COFINS           = CASE WHEN " & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim) & " IS NOT NULL THEN " & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim) & " ELSE m.ALIQ_COFINS END"
                    ' In branch mode, the M500 query is replaced by a buffer_cre aggregate with
                    ' IND_CRED_ORI fixed at '0'. Every branch credit therefore goes through the
                    ' per-nature detail path below. Deferred, discounted and balance values are
                    ' forced to zero.
                    If Consolidado = False Then
                        SQL = "	SELECT "
                        SQL += "			IND_CRED_ORI = '0',"
                        SQL += "			VL_BC_COFINS                   = SUM(b.VL_BC_COFINS),"
                        SQL += "			ALIQ_COFINS                    = MAX(b.ALIQ_COFINS),"
                        SQL += "			QUANT_BC_COFINS                = SUM(b.QUANT_BC_COFINS),"
                        SQL += "			ALIQ_COFINS_QUANT              = MAX(b.ALIQ_COFINS_V),"
                        SQL += "			VL_CRED                        = SUM(b.VL_COFINS),"
                        ' The increase and reduction columns sum M510.VL_AJ for the branch, code,
                        ' rate and month, split by IND_AJ '1' and '0'. isnull turns an empty match
                        ' into 0.
                        SQL += "			VL_AJUS_ACRES		           = (select isnull(sum(VL_AJ),0) from M510 c (NOLOCK) where c.CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & " and c.COD_CRED = " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim) & " AND c.ALIQ_COFINS = " & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim) & "  AND c.Ano = " & Funcoes.aspas(Ano) & " AND c.Mes =" & Funcoes.aspas(Mes) & " AND c.IND_AJ = '1'),"
                        SQL += "			VL_AJUS_REDUC		           = (select isnull(sum(VL_AJ),0) from M510 c (NOLOCK) where c.CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & " and c.COD_CRED = " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim) & " AND c.ALIQ_COFINS = " & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim) & "  AND c.Ano = " & Funcoes.aspas(Ano) & " AND c.Mes =" & Funcoes.aspas(Mes) & " AND c.IND_AJ = '0'),"
                        SQL += "			VL_CRED_DIFER                  = SUM(0),"
                        ' Available credit is the branch's VL_COFINS plus the M510 increases
                        ' (IND_AJ '1') minus the M510 reductions (IND_AJ '0') for this code and
                        ' rate, e.g. 1.000,00 + 0,00 - 150,00 = 850,00. READPAST skips rows locked
                        ' by other transactions, so those are left out of the sum.
                        SQL += "			VL_CRED_DISP                   = (sum(VL_COFINS)  + (select isnull(sum(VL_AJ),0) from M510 c (readpast) where c.CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & " and c.COD_CRED = " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim) & " AND c.ALIQ_COFINS = " & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim) & " and	c.IND_AJ = '1' AND c.Ano = " & Funcoes.aspas(Ano) & " AND c.Mes =" & Funcoes.aspas(Mes) & ") - (select isnull(sum(VL_AJ),0) from M510 c (readpast) where c.CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & " and c.COD_CRED = " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim) & " AND c.ALIQ_COFINS = " & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim) & " and	c.IND_AJ = '0' AND c.Ano = " & Funcoes.aspas(Ano) & " AND c.Mes =" & Funcoes.aspas(Mes) & ")),"
                        ' These constant columns keep the same column names as the consolidated
                        ' query, so the reading code below works for both.
                        SQL += "			IND_DESC_CRED                  = MAX(0),"
                        SQL += "			VL_CRED_DESC                   = SUM(0),"
                        SQL += "			SLD_CRED                       = SUM(0)"
                        SQL += "	FROM	buffer_cre b"
                        SQL += " WHERE  b.CaixaEntrada          = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                        SQL += " AND    b.Ano                   = " & Funcoes.aspas(Ano)
                        SQL += " AND    b.Mes                   = " & Funcoes.aspas(Mes)
                        SQL += " AND    b.CODCRED               = CASE WHEN " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim) & " IS NOT NULL THEN " & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim) & " ELSE b.CODCRED END"
                        SQL += " AND    b.ALIQ_COFINS              = CASE WHEN " & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim) & " IS NOT NULL THEN " & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim) & " ELSE b.ALIQ_COFINS END"

                    End If
                    cm.CommandText = SQL
                    dr = cm.ExecuteReader
                    Do While dr.Read
                        ' An IND_CRED_ORI of "1" produces one summary row with no nature columns.
                        ' Any other value is broken down into one row per NAT_BC_CRED and CST
                        ' pair.
                        If dr("IND_CRED_ORI").ToString.Trim = "1" Then
                            Dim Registro As TSPED_Relatorio.APUR_SUB03Row = APURSub03.NewRow
                            ' COL14 joins the code text and the rate text, so every row of one
                            ' code/rate pair carries the same value. For example, "101" and
                            ' "7,6000" give "1017,6000".
                            Registro.COL14 = dtSub3.Rows(i)("COD_CRED").ToString.Trim & dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim
                            Registro.COL01 = dtSub3.Rows(i)("COD_CRED").ToString.Trim
                            Registro.COL02 = Format(Funcoes.MyVal(dr("VL_BC_COFINS").ToString.Trim), "###,###,##0.00")
                            ' The rate shown comes from the rate list, not from the aggregate row.
                            Registro.COL03 = Format(Funcoes.MyVal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim), "###,###,##0.0000")
                            Registro.COL04 = Format(Funcoes.MyVal(dr("VL_CRED").ToString.Trim), "###,###,##0.00")
                            Registro.COL05 = Format(Funcoes.MyVal(dr("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                            Registro.COL06 = Format(Funcoes.MyVal(dr("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                            Registro.COL07 = Format(Funcoes.MyVal(dr("VL_CRED_DIFER").ToString.Trim), "###,###,##0.00")
                            Registro.COL08 = Format(Funcoes.MyVal(dr("VL_CRED_DISP").ToString.Trim), "###,###,##0.00")
                            APURSub03.Rows.Add(Registro)
                        Else
                            ' The distinct nature and CST pairs for this code and rate.
                            ' DescNatBCCred is an empty VARCHAR placeholder column. The branch
                            ' variant reads buffer_cre and adds an empty DescCSTCOFINS column.
                            SQL = "SELECT DISTINCT"
                            SQL += " NAT_BC_CRED,"
                            SQL += " DescNatBCCred                  = CONVERT(VARCHAR(120),''),"
                            SQL += " CST_COFINS"
                            SQL += " FROM   M505 m (NOLOCK)"
                            SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                            SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
                            SQL += " AND    m.Mes                   =" & Funcoes.aspas(Mes)
                            SQL += " AND    m.COD_CRED              =" & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                            SQL += " AND    m.ALIQ_COFINS           =" & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim)
                            If Consolidado = False Then
                                SQL = "SELECT DISTINCT NatBcCred NAT_BC_CRED ,"
                                SQL += " 	   DescNatBCCred                  = CONVERT(VARCHAR(120),''),"
                                SQL += " 	   CST_COFINS,"
                                SQL += " 	   DescCSTCOFINS                     = CONVERT(VARCHAR(120),'') "
                                SQL += " from buffer_cre b"
                                SQL += " WHERE  b.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                                SQL += " AND    b.Ano                   =" & Funcoes.aspas(Ano)
                                SQL += " AND    b.Mes                   =" & Funcoes.aspas(Mes)
                                SQL += " AND    b.CODCRED               =" & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                                SQL += " AND    b.ALIQ_COFINS              =" & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim)
                            End If
                            cm.CommandText = SQL
                            Dim dtTemp As New DataTable
                            da = New OleDbDataAdapter(SQL, cn)
                            da.Fill(dtTemp)

                            ' This reloads cmbNatBCCred so its items can supply the nature
                            ' description for COL09.
                            Call Funcoes.CriaTabela_437(cmbNatBCCred, Nothing, Nothing, False, "")

                            ' Each nature/CST pair gets its own row. COL02 to COL08 repeat the
                            ' code/rate totals from dr, so a pair with three natures shows the
                            ' same VL_CRED on three rows.
                            For z As Integer = 0 To dtTemp.Rows.Count - 1
                                Dim Registro As TSPED_Relatorio.APUR_SUB03Row = APURSub03.NewRow
                                Registro.COL14 = dtSub3.Rows(i)("COD_CRED").ToString.Trim & dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim
                                Registro.COL01 = dtSub3.Rows(i)("COD_CRED").ToString.Trim
                                Registro.COL02 = Format(Funcoes.MyVal(dr("VL_BC_COFINS").ToString.Trim), "###,###,##0.00")
                                Registro.COL03 = Format(Funcoes.MyVal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim), "###,###,##0.0000")
                                Registro.COL04 = Format(Funcoes.MyVal(dr("VL_CRED").ToString.Trim), "###,###,##0.00")
                                Registro.COL05 = Format(Funcoes.MyVal(dr("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                                Registro.COL06 = Format(Funcoes.MyVal(dr("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                                Registro.COL07 = Format(Funcoes.MyVal(dr("VL_CRED_DIFER").ToString.Trim), "###,###,##0.00")
                                Registro.COL08 = Format(Funcoes.MyVal(dr("VL_CRED_DISP").ToString.Trim), "###,###,##0.00")
                                ' The item is an Object, so Substring is bound at run time and
                                ' expects string items. If several items match, the last one wins
                                ' because the loop never exits early. If none match, COL09 stays
                                ' unset.
                                For k As Integer = 0 To cmbNatBCCred.Items.Count - 1
                                    Dim Item As Object = cmbNatBCCred.Items(k)
                                    If Item.Substring(0, 2) = dtTemp.Rows(z)("NAT_BC_CRED").ToString.Trim Then
                                        Registro.COL09 = Item
                                    End If
                                Next
                                Registro.COL10 = dtTemp.Rows(z)("CST_COFINS").ToString.Trim
                                ' The per-nature totals come from M505 rows with IND_CRED_ORI '0'.
                                ' The exclusion subquery sums buffer_cre for the same code,
                                ' nature, CST and rate.
                                SQL = "SELECT"
                                SQL += " ALIQ_COFINS                    = MAX(m.ALIQ_COFINS),"
                                SQL += " ValorImposto                   = SUM(m.ValorImposto),"
                                SQL += " VL_BC_COFINS                   = SUM(m.VL_BC_COFINS),"
                                SQL += " VL_BC_COFINS_CUM				   = SUM(m.VL_BC_COFINS_CUM),"
                                SQL += " VL_BC_COFINS_TOT				   = SUM(m.VL_BC_COFINS_TOT),"
                                SQL += " QUANT_BC_COFINS_TOT            = SUM(m.QUANT_BC_COFINS_TOT),"
                                SQL += " QUANT_BC_COFINS                = SUM(m.QUANT_BC_COFINS),"
                                SQL += " DESC_CRED                      = MAX(m.DESC_CRED) "

                                SQL += " ,ValorICMSExclusao =  (Select sum(ISNULL(ValorICMSExclusao,0)) From buffer_cre d"
                                SQL += " WHERE  d.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                                SQL += " AND    d.Ano                   =" & Funcoes.aspas(Ano)
                                SQL += " AND    d.Mes		            =" & Funcoes.aspas(Mes)
                                SQL += " AND    d.CODCRED               =" & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                                SQL += " AND    d.NATBCCRED             =" & Funcoes.aspas(dtTemp.Rows(z)("NAT_BC_CRED").ToString.Trim)
                                SQL += " AND    d.CST_COFINS               =" & Funcoes.aspas(dtTemp.Rows(z)("CST_COFINS").ToString.Trim)
                                SQL += " AND    d.ALIQ_COFINS              =" & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim)
                                If Consolidado = False Then
                                    SQL += " AND    d.CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                                End If
                                SQL += " )"

                                SQL += " FROM   M505 m (NOLOCK)"
                                SQL += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                                SQL += " AND    m.Ano                   =" & Funcoes.aspas(Ano)
                                SQL += " AND    m.Mes                   =" & Funcoes.aspas(Mes)
                                SQL += " AND    m.COD_CRED              =" & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                                SQL += " AND    m.IND_CRED_ORI          ='0'"
                                SQL += " AND    m.NAT_BC_CRED           =" & Funcoes.aspas(dtTemp.Rows(z)("NAT_BC_CRED").ToString.Trim)
                                SQL += " AND    m.CST_COFINS            =" & Funcoes.aspas(dtTemp.Rows(z)("CST_COFINS").ToString.Trim)
                                SQL += " AND    m.ALIQ_COFINS           =" & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim)
                                If Consolidado = False Then
                                    ' In branch mode, the whole text is replaced. ValorImposto
                                    ' sums VL_COFINS, the cumulative and total bases are 0,00, and
                                    ' QUANT_BC_COFINS counts only codes 103, 203 and 303.
                                    ' DESC_CRED is fixed text.
                                    SQL = "SELECT	    ValorImposto		= SUM (b.VL_COFINS),"
                                    SQL += " VL_BC_COFINS_CUM				   = 0.00,"
                                    SQL += " VL_BC_COFINS_TOT				   = 0.00,"
                                    SQL += " 			VL_BC_COFINS			= SUM(b.VL_BC_COFINS),"
                                    SQL += " 			QUANT_BC_COFINS_TOT	=SUM(b.QUANT_BC_COFINS),"
                                    SQL += " 			QUANT_BC_COFINS		= SUM(case	when CodCred	in	('103', '203', '303')	then b.QUANT_BC_COFINS else 0 end),"
                                    SQL += " 			DESC_CRED			= 'calculo efetuado pelo sistema',"
                                    SQL += " 			ALIQ_COFINS			= MAX(b.ALIQ_COFINS)"
                                    SQL += "            ,ValorICMSExclusao              = sum(ISNULL(ValorICMSExclusao,0))"
                                    SQL += " FROM Buffer_cre b"
                                    SQL += " WHERE  b.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                                    SQL += " AND    b.Ano                   =" & Funcoes.aspas(Ano)
                                    SQL += " AND    b.Mes                   =" & Funcoes.aspas(Mes)
                                    SQL += " AND    b.CODCRED               =" & Funcoes.aspas(dtSub3.Rows(i)("COD_CRED").ToString.Trim)
                                    SQL += " AND    b.NATBCCRED             =" & Funcoes.aspas(dtTemp.Rows(z)("NAT_BC_CRED").ToString.Trim)
                                    SQL += " AND    b.CST_COFINS               =" & Funcoes.aspas(dtTemp.Rows(z)("CST_COFINS").ToString.Trim)
                                    SQL += " AND    b.ALIQ_COFINS              =" & Funcoes.SQLDecimal(dtSub03a.Rows(y)("ALIQ_COFINS").ToString.Trim)
                                End If
                                cm.CommandText = SQL
                                Dim dtSub4DescCred As New DataTable
                                da = New OleDbDataAdapter(SQL, cn)
                                da.Fill(dtSub4DescCred)

                                ' The query is an aggregate without GROUP BY, so the loop runs
                                ' once and each nature/CST pair adds its row exactly once.
                                For x As Integer = 0 To dtSub4DescCred.Rows.Count - 1
                                    Registro.COL11 = Format(Funcoes.MyVal(dtSub4DescCred.Rows(x)("VL_BC_COFINS").ToString.Trim), "###,###,##0.00")
                                    ' In consolidated mode this value is MAX(m.ALIQ_COFINS) over
                                    ' the matching M505 rows, which all share one rate. It
                                    ' is also formatted with two decimals, not four like COL03.
                                    Registro.COL12 = Format(Funcoes.MyVal(dtSub4DescCred.Rows(x)("ALIQ_COFINS").ToString.Trim), "###,###,##0.00")
                                    Registro.COL13 = Format(Funcoes.MyVal(dtSub4DescCred.Rows(x)("ValorImposto").ToString.Trim), "###,###,##0.00")
                                    Registro.COL17 = Format(Funcoes.MyVal(dtSub4DescCred.Rows(x)("VL_BC_COFINS_CUM").ToString.Trim), "###,###,##0.00")
                                    Registro.COL18 = Format(Funcoes.MyVal(dtSub4DescCred.Rows(x)("VL_BC_COFINS_TOT").ToString.Trim), "###,###,##0.00")
                                    Registro.COL19 = Format(Funcoes.MyVal(dtSub4DescCred.Rows(x)("ValorICMSExclusao").ToString.Trim), "###,###,##0.00")
                                    APURSub03.Rows.Add(Registro)
                                Next
                            Next
                        End If
                    Loop
                    ' Closing the reader here lets the next rate, and the later queries, run on
                    ' cm.
                    dr.Close()
                Next
            Next


            Dim APURSub05 As New TSPED_Relatorio.APUR_SUB05DataTable
            ' The carried-forward balances are built in one batch. A session temp table collects
            ' per-period balances from R1500F_Novo, plus the current month's positive M500
            ' SLD_CRED. The final SELECT then returns only rows with a positive balance. No branch
            ' filter is applied in either mode.
            APURSub05.Namespace = "APUR_SUB05"
            SQL = "Create table #tSub05 ("
            SQL += "	PER_APU_CRED Char(6), "
            SQL += "	PER_APU_CRED_MES Char(2), "
            SQL += "	PER_APU_CRED_ANO Char(4), "
            SQL += "	COD_CRED char(3), "
            SQL += "	IND_CRED_ORI varchar(2), "
            SQL += "	SaldoTransportar decimal(12,2))"
            SQL += " insert #tSub05 (PER_APU_CRED, PER_APU_CRED_MES, PER_APU_CRED_ANO, COD_CRED, IND_CRED_ORI, SaldoTransportar)"
            SQL += " select   PER_APU_CRED,  		"
            ' PER_APU_CRED is split as six characters, with the first two as the month and the
            ' last four as the year. The M500 branch builds the same form by padding Mes to two
            ' digits and appending Ano.
            SQL += "		  PER_APU_CRED_MES = left(PER_APU_CRED,2), 		"
            SQL += "		  PER_APU_CRED_ANO = right(PER_APU_CRED,4), 		"
            SQL += "		  COD_CRED, 		"
            ' ORIG_CRED '01' maps to the indicator for "01", and any other origin maps to the one
            ' for "02". The indicator text is embedded as a quoted SQL literal.
            SQL += "		  IND_CRED_ORI = case when ORIG_CRED = '01' then '" & P3.ConverteOrigemCreditoParaIndicadorCreditoOriundo("01") & "' else '" & P3.ConverteOrigemCreditoParaIndicadorCreditoOriundo("02") & "' end, "
            SQL += "		  SaldoTransportar = sum(SLD_CRED_FIM) "
            SQL += " from R1500F_Novo"
            SQL += " Where Ano = " & Funcoes.aspas(Ano)
            SQL += " and mes = " & Funcoes.aspas(Mes)
            SQL += " and CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            SQL += " group by  PER_APU_CRED, COD_CRED, ORIG_CRED "
            SQL += " Union "
            SQL += " Select   PER_APU_CRED = right('00' +convert(varchar(2),Mes),2) + convert(varchar(4),Ano), 		"
            SQL += "		  PER_APU_CRED_MES = right('00' + convert(varchar(2),Mes),2), 		"
            SQL += "		  PER_APU_CRED_ANO = convert(varchar(4),ANO), 	"
            SQL += "		  COD_CRED, 		"
            SQL += "		  IND_CRED_ORI, 		"
            SQL += "		  SaldoTransportar = sum(SLD_CRED) "
            SQL += " from M500 "
            SQL += " Where Ano = " & Funcoes.aspas(Ano)
            SQL += " and mes = " & Funcoes.aspas(Mes)
            SQL += " and CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            SQL += " and SLD_CRED > 0 "
            SQL += " group by Ano,Mes , COD_CRED, IND_CRED_ORI"
            SQL += " select * "
            SQL += " from #tSub05"
            SQL += " Where SaldoTransportar > 0"
            ' The rows are ordered by year, then month, period and code. IND_CRED_ORI is sorted
            ' descending within a code.
            SQL += " order by PER_APU_CRED_ANO,PER_APU_CRED_MES,PER_APU_CRED, COD_CRED, IND_CRED_ORI desc"
            cm.CommandText = SQL
            dr = cm.ExecuteReader
            Do While dr.Read
                Dim Registro As TSPED_Relatorio.APUR_SUB05Row = APURSub05.NewRow
                Registro.COL1 = dr("PER_APU_CRED").ToString.Trim
                ' The code and indicator are passed through Funcoes.MyVal, not copied as trimmed
                ' text like COL1.
                Registro.COL2 = Funcoes.MyVal(dr("COD_CRED").ToString.Trim)
                Registro.COL3 = Funcoes.MyVal(dr("IND_CRED_ORI").ToString.Trim)
                Registro.COL4 = Format(Funcoes.MyVal(dr("SaldoTransportar").ToString.Trim), "###,###,##0.00")
                APURSub05.Rows.Add(Registro)
            Loop
            dr.Close()

            '========================================

            Dim APURSub04 As New TSPED_Relatorio.APUR_SUB04DataTable
            ' The APUR_SUB04 table feeds the purchases-without-credit subreport. The combo is
            ' reloaded in mode "C" to describe the credit-less CSTs 70 to 75, 98 and 99.
            APURSub04.Namespace = "APUR_SUB04"

            Call Funcoes.CriaComboTributacaoCOFINS(Nothing, cmbCSTCofins, Nothing, "C")

            ' The amount is the sum of C170_VL_ITEM, C170_VL_FRT, C170_VL_SEG, C170_VL_OUT_DA,
            ' C170_VL_IPI and C170_VL_ICMS_ST, minus C170_VL_DESC, each summed separately. For
            ' example, 1.000 + 50 + 0 + 0 + 100 + 0 - 30 = 1.120. A column that is NULL on every
            ' row makes the whole expression NULL.
            SQL = "SELECT C170_CST_COFINS, COL2 = ((SUM(C170_VL_ITEM) + SUM(C170_VL_FRT) + SUM(C170_VL_SEG) + SUM(C170_VL_OUT_DA)+ SUM(C170_VL_IPI) + SUM(C170_VL_ICMS_ST)) - SUM(C170_VL_DESC))"
            SQL += " into #temp FROM Buffer_C100 WITH (NOLOCK)"
            SQL += " WHERE  Ano=" & Funcoes.aspas(Ano)
            SQL += " AND    Mes=" & Funcoes.aspas(Mes)
            ' This query has no CaixaEntradaMatriz filter. In consolidated mode it covers every
            ' row of the month in Buffer_C100.
            SQL += " AND    C170_CST_COFINS IN ('70','71','72','73','74','75','98','99')"
            If Consolidado = False Then
                SQL += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If
            SQL += " AND    COD_MOD IN ('01','06','07','08','21','22','28','29','55','57')"
            ' COD_SIT is compared with '255' for documents with situation 02 or 03, and for
            ' documents with IND_OPER '1' and situation 01 or 07. Those rows are therefore
            ' excluded. Every other row matches its own COD_SIT, while a NULL COD_SIT never
            ' matches.
            SQL += " AND    COD_SIT = CASE  WHEN COD_SIT IN ('02','03') THEN '255'"
            SQL += "                        WHEN IND_OPER = '1' AND COD_SIT IN ('01','07') THEN '255' ELSE COD_SIT END"
            SQL += " GROUP BY C170_CST_COFINS"
            SQL += vbCrLf
            SQL += vbCrLf
            ' A170 totals are inserted by position, so their CST lands in the C170_CST_COFINS
            ' column of #temp. Only IND_OPER '0' rows count, valued as item minus discount.
            SQL += " insert into #temp"
            SQL += " SELECT A170_CST_COFINS, "
            SQL += " COL2 = (SUM(A170_VL_ITEM) - SUM(A170_VL_DESC))"
            SQL += " FROM Buffer_A100 WITH (NOLOCK) "

            SQL += " WHERE  Ano=" & Funcoes.aspas(Ano)
            SQL += " AND    Mes=" & Funcoes.aspas(Mes)
            SQL += " AND    A170_CST_COFINS IN ('70','71','72','73','74','75','98','99')"
            If Consolidado = False Then
                SQL += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If

            SQL += " AND    COD_SIT = CASE  WHEN COD_SIT IN ('02','03') THEN '255'"
            SQL += "                        WHEN IND_OPER = '1' AND COD_SIT IN ('01','07') THEN '255' ELSE COD_SIT END"
            SQL += " AND    IND_OPER = '0'"

            SQL += " GROUP BY A170_CST_COFINS"
            SQL += vbCrLf
            SQL += vbCrLf
            ' This merges both sources per CST. For example, CST 70 with 1.120 from C170 and 500
            ' from A170 reports 1.620.
            SQL += "select C170_CST_COFINS,  COL2 = SUM(COL2) from #temp"
            SQL += " GROUP BY C170_CST_COFINS"

            cm.CommandText = SQL
            dr = cm.ExecuteReader
            ' A row is added only when a combo item's two-character value matches the CST.
            Do While dr.Read
                Dim Registro As TSPED_Relatorio.APUR_SUB04Row = APURSub04.NewRow
                For x As Integer = 0 To cmbCSTCofins.Items.Count - 1
                    Dim Item As Object = cmbCSTCofins.Items(x)
                    If Item.GetValue.ToString.Substring(0, 2) = dr("C170_CST_COFINS").ToString.Trim Then
                        Registro.COL1 = Item.GetText
                        Registro.COL2 = Format(Funcoes.MyVal(dr("COL2").ToString.Trim), "###,###,##0.00")
                        APURSub04.Rows.Add(Registro)
                    End If
                Next
            Loop
            dr.Close()

            ' Consolidated mode reads the stored M600 row for the matrix. Only the first returned
            ' row is used below.
            If Consolidado = True Then
                SQL = "SELECT"
                SQL += " m6.* FROM M600 m6 (NOLOCK)"
                SQL += " WHERE  CaixaEntradaMatriz  =" & Funcoes.aspas(CaixaEntradaMatriz)
                SQL += " AND    Ano                 =" & Funcoes.aspas(Ano)
                SQL += " AND    Mes                 =" & Funcoes.aspas(Mes)
            Else

                ' WHERE 1=2 copies the M600 column layout into #M600 without copying any rows.
                SQL = " Select * into #M600 from M600 where 1=2"

                SQL += " declare	@VL_RET_NC decimal(12,2)"
                SQL += " insert	#M600 ("
                SQL += " 		Ano,"
                SQL += " 		Mes,"
                SQL += " 		CaixaEntrada,"
                SQL += " 		CaixaEntradaMatriz,"
                SQL += " 		VL_TOT_CONT_NC_PER,"
                SQL += " 		VL_TOT_CRED_DESC,"
                SQL += " 		VL_TOT_CRED_DESC_ANT,"
                SQL += " 		VL_TOT_CONT_NC_DEV,"
                SQL += " 		VL_RET_NC,"
                SQL += " 		VL_OUT_DED_NC,"
                SQL += " 		VL_CONT_NC_REC,"
                SQL += " 		VL_TOT_CONT_CUM_PER,"
                SQL += " 		VL_RET_CUM,"
                SQL += " 		VL_OUT_DED_CUM,"
                SQL += " 		VL_CONT_CUM_REC,"
                SQL += " 		VL_TOT_CONT_REC )"
                SQL += " select	Ano	= " & Funcoes.aspas(Ano) & ","
                SQL += " 		Mes	= " & Funcoes.aspas(Mes) & ","
                SQL += " 		CaixaEntrada    		=" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & ","
                SQL += " 		CaixaEntradaMatriz		=" & Funcoes.aspas(CaixaEntradaMatriz) & ","
                ' Non-cumulative contribution is the sum of VL_CONT_PER for the listed COD_CONT
                ' values. Code '32' appears in both this list and the cumulative list, so its
                ' amount counts on both sides.
                SQL += " 		VL_TOT_CONT_NC_PER		= ( select isnull(sum(VL_CONT_PER),0) from M610 m (readpast)"
                SQL += " 									where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                SQL += " 									and		m.Ano					=" & Funcoes.aspas(Ano)
                SQL += " 									and		m.Mes					= " & Funcoes.aspas(Mes)
                SQL += " 									and		m.COD_CONT	in ('01', '02', '03', '04', '32', '71') ),"
                SQL += " 		VL_TOT_CRED_DESC		= 0,"
                SQL += " 		VL_TOT_CRED_DESC_ANT	= 0,"
                SQL += " 		VL_TOT_CONT_NC_DEV		= 0,"
                SQL += " 		VL_RET_NC				= 0,"
                ' F700 deductions are split by IND_NAT_DED: '0' feeds the non-cumulative side and
                ' '1' feeds the cumulative side. READPAST leaves out rows locked by other
                ' transactions.
                SQL += " 		VL_OUT_DED_NC			= (	select isnull(sum(VL_DED_COFINS),0) from F700 m (readpast)	"
                SQL += " 									where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                SQL += " 									and		m.Ano					=" & Funcoes.aspas(Ano)
                SQL += " 									and		m.Mes					= " & Funcoes.aspas(Mes)
                SQL += " 									AND		M.IND_NAT_DED	= '0' ),"
                SQL += " 		VL_CONT_NC_REC			= 0,"
                SQL += " 		VL_TOT_CONT_CUM_PER		= ( select isnull(sum(VL_CONT_PER),0) from M610 m (readpast)"
                SQL += " 									where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                SQL += " 									and		m.Ano					=" & Funcoes.aspas(Ano)
                SQL += " 									and		m.Mes					= " & Funcoes.aspas(Mes)
                SQL += " 									and		m.COD_CONT	in ('31', '32', '51', '52', '53', '54', '72') ),"
                SQL += " 		VL_RET_CUM				= 0,"
                SQL += " 		VL_OUT_DED_CUM			= (	select isnull(sum(VL_DED_COFINS),0) from F700 m (readpast)"
                SQL += " 									where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                SQL += " 									and		m.Ano					=" & Funcoes.aspas(Ano)
                SQL += " 									and		m.Mes					= " & Funcoes.aspas(Mes)
                SQL += " 									AND		M.IND_NAT_DED	= '1' ),"
                SQL += " 		VL_CONT_CUM_REC			= 0,"
                SQL += " 		VL_TOT_CONT_REC			= 0"

                ' With both discount columns inserted as zero, the amount due equals
                ' VL_TOT_CONT_NC_PER.
                SQL += "	update	#M600 with (rowlock)"
                SQL += "	set		VL_TOT_CONT_NC_DEV = ( VL_TOT_CONT_NC_PER - VL_TOT_CRED_DESC - VL_TOT_CRED_DESC_ANT )"

                ' The retention total (F600 plus R1300F) goes to the non-cumulative side when it
                ' is positive, otherwise to the cumulative side when that is positive. For example,
                ' NC 5.000, CUM 2.000 and retentions 300 give 300 on NC and 0 on CUM.
                SQL += "	select	@VL_RET_NC	= (	select isnull(sum(VL_RET_COFINS),0) from F600 m (readpast)	"
                SQL += " 								where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                SQL += " 								and		m.Ano					=" & Funcoes.aspas(Ano)
                SQL += " 								and		m.Mes					= " & Funcoes.aspas(Mes) & ")"
                SQL += "						+"
                SQL += "						  (	select isnull(sum(VL_RET_DED),0) from R1300F m (readpast)"
                SQL += " 								where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                SQL += " 								and		m.Ano					=" & Funcoes.aspas(Ano)
                SQL += " 								and		m.Mes					= " & Funcoes.aspas(Mes) & ")"
                SQL += "	update	#M600 with (rowlock)"
                SQL += "	set		VL_RET_NC	= case when VL_TOT_CONT_NC_DEV	> 0 then @VL_RET_NC else 0 end,"
                SQL += "			VL_RET_CUM	= case when VL_TOT_CONT_NC_DEV	> 0 then 0 when VL_TOT_CONT_CUM_PER	> 0 then @VL_RET_NC else 0 end"

                ' The update statements must run in this order because each reads columns set by
                ' the one before. For example, NC due 5.000, retention 300 and deductions 200 give
                ' 4.500. CUM 2.000 with deductions 100 gives 1.900, for a total of 6.400.
                SQL += "	update	#M600 with (rowlock)"
                SQL += "	set		VL_CONT_NC_REC	= ( VL_TOT_CONT_NC_DEV - VL_RET_NC - VL_OUT_DED_NC ),"
                SQL += "			VL_CONT_CUM_REC	= ( VL_TOT_CONT_CUM_PER - VL_RET_CUM - VL_OUT_DED_CUM )"

                SQL += "	update	#M600 with (rowlock)"
                SQL += "	set		VL_TOT_CONT_REC	= ( VL_CONT_NC_REC +  VL_CONT_CUM_REC )"

                ' The batch ends with this SELECT, so its rows are what ExecuteReader returns.
                SQL += "	Select * from #M600"
            End If
            cm.CommandText = SQL
            dr = cm.ExecuteReader
            Dim APUR As New TSPED_Relatorio.APURDataTable
            APUR.Namespace = "APUR"
            ' Only the first row is read. When there is none, the "0,00" defaults are kept.
            If dr.Read Then
                VL_TOT_CONT_NC_PER = Format(Funcoes.MyVal(dr("VL_TOT_CONT_NC_PER").ToString.Trim), "###,###,##0.00")
                VL_TOT_CRED_DESC = Format(Funcoes.MyVal(dr("VL_TOT_CRED_DESC").ToString.Trim), "###,###,##0.00")
                VL_TOT_CRED_DESC_ANT = Format(Funcoes.MyVal(dr("VL_TOT_CRED_DESC_ANT").ToString.Trim), "###,###,##0.00")
                VL_TOT_CONT_NC_DEV = Format(Funcoes.MyVal(dr("VL_TOT_CONT_NC_DEV").ToString.Trim), "###,###,##0.00")
                VL_RET_NC = Format(Funcoes.MyVal(dr("VL_RET_NC").ToString.Trim), "###,###,##0.00")
                VL_OUT_DED_NC = Format(Funcoes.MyVal(dr("VL_OUT_DED_NC").ToString.Trim), "###,###,##0.00")
                VL_CONT_NC_REC = Format(Funcoes.MyVal(dr("VL_CONT_NC_REC").ToString.Trim), "###,###,##0.00")
                VL_TOT_CONT_CUM_PER = Format(Funcoes.MyVal(dr("VL_TOT_CONT_CUM_PER").ToString.Trim), "###,###,##0.00")
                VL_RET_CUM = Format(Funcoes.MyVal(dr("VL_RET_CUM").ToString.Trim), "###,###,##0.00")
                VL_OUT_DED_CUM = Format(Funcoes.MyVal(dr("VL_OUT_DED_CUM").ToString.Trim), "###,###,##0.00")
                VL_CONT_CUM_REC = Format(Funcoes.MyVal(dr("VL_CONT_CUM_REC").ToString.Trim), "###,###,##0.00")
                VL_TOT_CONT_REC = Format(Funcoes.MyVal(dr("VL_TOT_CONT_REC").ToString.Trim), "###,###,##0.00")
            End If
            dr.Close()

            Dim Registro_APUR As TSPED_Relatorio.APURRow = APUR.NewRow
            Registro_APUR.COL01 = VL_TOT_CONT_NC_PER
            Registro_APUR.COL02 = VL_TOT_CRED_DESC
            Registro_APUR.COL03 = VL_TOT_CRED_DESC_ANT
            Registro_APUR.COL04 = VL_TOT_CONT_NC_DEV
            Registro_APUR.COL05 = VL_RET_NC
            Registro_APUR.COL06 = VL_OUT_DED_NC
            Registro_APUR.COL07 = VL_CONT_NC_REC
            Registro_APUR.COL08 = VL_TOT_CONT_CUM_PER
            Registro_APUR.COL09 = VL_RET_CUM
            Registro_APUR.COL10 = VL_OUT_DED_CUM
            Registro_APUR.COL11 = VL_CONT_CUM_REC
            Registro_APUR.COL12 = VL_TOT_CONT_REC
            Registro_APUR.COL13 = VL_CRED_DIFER_ANT
            ' The Consolidado column is set to "S" in both modes.
            Registro_APUR.Consolidado = "S"
            APUR.Rows.Add(Registro_APUR)

            '-------------------------------------------------------------------

            Me.Cursor = Cursors.WaitCursor

            ' Each table goes into its own DataSet because every subreport is bound to a separate
            ' data source. SUB01 feeds two subreports of each document.
            Dim ds As New DataSet
            Dim dsSub1 As New DataSet  'APUR ALIQ COFINS
            Dim dsSub2 As New DataSet
            Dim dsSub2b As New DataSet
            Dim dsSub3 As New DataSet
            Dim dsSub4 As New DataSet
            Dim dsSub5 As New DataSet
            Dim dsSub7 As New DataSet 'Exclusao ICMS


            ds.Tables.Add(APUR)
            dsSub1.Tables.Add(APURSub01)
            dsSub2.Tables.Add(APURSub02)
            dsSub2b.Tables.Add(APURSub02b)
            dsSub3.Tables.Add(APURSub03)
            dsSub4.Tables.Add(APURSub04)
            dsSub5.Tables.Add(APURSub05)
            dsSub7.Tables.Add(APURSub01_ExclusaoICMS)


            ' Both documents are filled from the same sources. The second one also gets the
            ' ICMS-exclusion table for its two ExclusaoICMS subreports.
            Dim repApur As New rpt_Apuracao_Novo
            Dim repApur2 As New TORROREXFuncoes.rpt_Apuracao_Com_ExclusaoICMS
            repApur.SetDataSource(ds)
            repApur.Subreports("rpt_ApuracaoSUB01_Tributadas_Ajuste_BC").SetDataSource(dsSub1)
            repApur.Subreports("rpt_ApuracaoSUB01_Tributadas").SetDataSource(dsSub1)
            repApur.Subreports("rpt_ApuracaoSUB02_NaoTributadas").SetDataSource(dsSub2)
            repApur.Subreports("rpt_ApuracaoSUB02_Outras").SetDataSource(dsSub2b)
            repApur.Subreports("rpt_ApuracaoSUB03_Compras").SetDataSource(dsSub3)
            repApur.Subreports("rpt_ApuracaoSUB04_ComprasSemCredito").SetDataSource(dsSub4)

            repApur.Subreports("rpt_ApuracaoSUB05_SaldoTransportar").SetDataSource(dsSub5)
            repApur2.SetDataSource(ds)
            repApur2.Subreports("rpt_ApuracaoSUB01_Tributadas_Ajuste_BC").SetDataSource(dsSub1)
            repApur2.Subreports("rpt_ApuracaoSUB01_Tributadas").SetDataSource(dsSub1)
            repApur2.Subreports("rpt_ApuracaoSUB02_NaoTributadas").SetDataSource(dsSub2)
            repApur2.Subreports("rpt_ApuracaoSUB02_Outras").SetDataSource(dsSub2b)
            repApur2.Subreports("rpt_ApuracaoSUB03_Compras").SetDataSource(dsSub3)
            repApur2.Subreports("rpt_ApuracaoSUB04_ComprasSemCredito").SetDataSource(dsSub4)
            repApur2.Subreports("rpt_ApuracaoSUB05_SaldoTransportar").SetDataSource(dsSub5)

            repApur2.Subreports("rpt_ApuracaoSUB01_Tributadas_Ajuste_BC_ExclusaoICMS").SetDataSource(dsSub7)
            repApur2.Subreports("rpt_ApuracaoSUB01_Tributadas_ExclusaoICMS").SetDataSource(dsSub7)

            If Consolidado = True Then
                ' Shows the selected branch when one is set, otherwise CaixaEntradaCNPJ. IIf
                ' evaluates both arguments before choosing.
                Dim NomeCaixaEntradaSelecionada As String = IIf(CaixaEntradaSelecionadaParaDetalhamento <> "", CaixaEntradaSelecionadaParaDetalhamento, CaixaEntradaCNPJ)

                ' Formula text is wrapped in single quotes to form a Crystal string literal.
                ' Quotes are removed from NomeCaixaEntrada so they cannot close it early.
                ' RegimeTributario "P" prints the Cumulativo label, and any other value prints Não
                ' Cumulativo.
                repApur.DataDefinition.FormulaFields("Texto").Text = "'2 - APURAÇÃO COFINS CONSOLIDADO'"
                repApur.DataDefinition.FormulaFields("CaixaEntrada").Text = _
                "'" & NomeCaixaEntradaSelecionada & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")" & IIf(RegimeTributario = "P", " - ( Cumulativo ) ", " ( Não Cumulativo ) ") & "'"
            Else
                '=============================
                'PEGA A NOME DA CAIXA DE ENTRADA
                'DEVE JA ESTAR SETADO PARA NAO BUSCAR DA MATRIZ
                'POIS NO CASO DE EXECUCAO DO RES A MATRIZ JA ESTA SETADA COMO A CAIXA SELECIONADA
                '=============================
                Dim i As Integer
                ' Finds the dropdown item whose first 14 characters equal the selected branch,
                ' then takes the name from character 16 onward, skipping one separator. If no item
                ' matches, NomeCaixaEntrada keeps its earlier value.
                For i = 0 To btnCaixasEntradas.DropDownItems.Count - 1
                    If Mid(btnCaixasEntradas.DropDownItems(i).Text, 1, 14) = CaixaEntradaSelecionadaParaDetalhamento Then
                        NomeCaixaEntrada = Mid(btnCaixasEntradas.DropDownItems(i).Text, 16)
                        Exit For
                    End If
                Next
                repApur.DataDefinition.FormulaFields("Texto").Text = "'2 - APURAÇÃO COFINS'"
                repApur.DataDefinition.FormulaFields("CaixaEntrada").Text = _
                "'" & CaixaEntradaSelecionadaParaDetalhamento & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")" & IIf(RegimeTributario = "P", " - ( Cumulativo ) ", " ( Não Cumulativo ) ") & "'"
                '===============================================
            End If
            ' The period prints as month/year, for example "03/" followed by the four-digit year.
            repApur.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            ' The same headings are applied to the second document so either one can be shown.
            If Consolidado = True Then
                Dim NomeCaixaEntradaSelecionada As String = IIf(CaixaEntradaSelecionadaParaDetalhamento <> "", CaixaEntradaSelecionadaParaDetalhamento, CaixaEntradaCNPJ)

                repApur2.DataDefinition.FormulaFields("Texto").Text = "'2 - APURAÇÃO COFINS CONSOLIDADO'"
                repApur2.DataDefinition.FormulaFields("CaixaEntrada").Text = _
                "'" & NomeCaixaEntradaSelecionada & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")" & IIf(RegimeTributario = "P", " - ( Cumulativo ) ", " ( Não Cumulativo ) ") & "'"
            Else
                '=============================
                'PEGA A NOME DA CAIXA DE ENTRADA
                'DEVE JA ESTAR SETADO PARA NAO BUSCAR DA MATRIZ
                'POIS NO CASO DE EXECUCAO DO RES A MATRIZ JA ESTA SETADA COMO A CAIXA SELECIONADA
                '=============================
                Dim i As Integer
                ' This repeats the earlier lookup and assigns the same name again.
                For i = 0 To btnCaixasEntradas.DropDownItems.Count - 1
                    If Mid(btnCaixasEntradas.DropDownItems(i).Text, 1, 14) = CaixaEntradaSelecionadaParaDetalhamento Then
                        NomeCaixaEntrada = Mid(btnCaixasEntradas.DropDownItems(i).Text, 16)
                        Exit For
                    End If
                Next
                repApur2.DataDefinition.FormulaFields("Texto").Text = "'2 - APURAÇÃO COFINS'"
                repApur2.DataDefinition.FormulaFields("CaixaEntrada").Text = _
                "'" & CaixaEntradaSelecionadaParaDetalhamento & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")" & IIf(RegimeTributario = "P", " - ( Cumulativo ) ", " ( Não Cumulativo ) ") & "'"
                '===============================================
            End If

            repApur2.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & Ano & "'"

            ' Both documents are always built. TemExclusaoICMS only decides which one the viewer
            ' gets.
            Dim rpt As New rptViewer
            rpt.rptDocument = repApur
            If TemExclusaoICMS Then
                rpt.rptDocument = repApur2
            End If
            ' ShowDialog blocks until the viewer closes. The viewer and both report documents are
            ' then released.
            rpt.ShowDialog()
            rpt.Dispose()
            repApur.Close()
            repApur.Dispose()
            repApur2.Close()
            repApur2.Dispose()

        Catch ex As OleDb.OleDbException
            ' OleDbException is caught before Exception, so database errors get their own message
            ' prefix. Exit Sub still runs the Finally block.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' State 1 is ConnectionState.Open, so only an open connection is closed. The cursor is
            ' reset on every path.
            If cn.State = 1 Then cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
