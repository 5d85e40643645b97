' Builds and shows the monthly PIS assessment summary report for the competence chosen on the
' form. After a Yes confirmation, it runs a long sequence of SQL queries over one OleDb connection
' and turns each result into formatted text rows of typed TSPED_Relatorio tables. Those tables are
' bound to a main Crystal report and its subreports. The Consolidado flag sets the scope: in
' consolidated mode most queries filter by CaixaEntradaMatriz, year and month; otherwise they also
' filter by, or switch their source tables to, CaixaEntradaSelecionadaParaDetalhamento. Two report
' documents receive the same data, the second also getting ICMS-exclusion detail, and
' TemExclusaoICMS picks which one the rptViewer dialog shows. The Finally block restores the
' cursor and closes the connection on every path.
Imports CrystalDecisions.Shared
Imports System.Data.OleDb

Partial Public Class frmTORROREXCadgetApurPisCofins3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs synchronously on the UI thread in a fixed sequence. It confirms, makes sure the grid
    ''' has data and derives the competence strings. It then fills the subreport tables (taxed
    ''' revenue, ICMS exclusion, untaxed revenue, credits, carry-forward balances, purchases without
    ''' credit), then the main assessment row, and finally binds and shows the report. An exception
    ''' before the viewer opens jumps to a message box, so no report is shown on partial data.
    ''' </summary>
    Private Sub tsbResumoApuracaoPIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbResumoApuracaoPIS.Click

        ' Answering No returns before any query runs or the cursor changes; the Try/Finally below
        ' has not been entered yet, so nothing needs cleanup.
        If MsgBox("Deseja imprimir o Relatório Resumo de Apuração do PIS?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then Exit Sub

        ' An empty grid triggers the form's refresh handler with the same sender and arguments
        ' before the report is built; with rows already present the grid is left alone. The report
        ' queries below read the database directly, not the grid.
        If DataGridView1.RowCount = 0 Then
            Call btnRefresh_Click(sender, e)
        End If

        ' Per is used only inside the carry-forward query, where its conversion method turns the
        ' origin codes "01" and "02" into the indicator literals written into the SQL text.
        Dim Per As New PisCofins3(TSPED)

        ' CompetenciaInicio holds the two-digit month and CompetenciaFim the four-digit year taken
        ' from the txtCompetencia picker; for month 7 the first is "07". The queries filter Mes by
        ' CompetenciaInicio and Ano by CompetenciaFim, and the report heading prints them joined
        ' by a slash.
        Dim CompetenciaInicio As String = Format(txtCompetencia.Value.Month, "00")
        Dim CompetenciaFim As String = Format(txtCompetencia.Value.Year, "0000")
        ' The string "01/MM/YYYY" becomes a Date through Visual Basic's implicit conversion, which
        ' reads it according to the current culture settings; dtFim is the first day of the
        ' following month.
        Dim dtinicio As Date = "01/" & CompetenciaInicio & "/" & CompetenciaFim
        Dim dtFim As Date = dtinicio.AddMonths(1)

        ' The wait cursor is set back to Default both at the end of the Try and in Finally, so an
        ' error path does not leave it stuck.
        Me.Cursor = Cursors.WaitCursor

        ' One connection and one command object serve the whole handler. Readers come from
        ' obDOleDBCommand after its CommandText is replaced, while DataTable fills use fresh
        ' OleDbDataAdapter instances built from the same query text and connection. Because the
        ' command is reused, a reader is closed and parameters are cleared before the command is
        ' pointed at the next query.
        Dim OBDOLEDB As New OleDbConnection
        Dim obDOleDBCommand As New OleDbCommand
        Dim query As String = ""
        Dim DataReader As OleDbDataReader
        ' The 200-second timeout belongs to obDOleDBCommand only. An adapter created with New
        ' OleDbDataAdapter(query, OBDOLEDB) builds its own select command, which keeps the
        ' provider's default timeout.
        obDOleDBCommand.CommandTimeout = 200
        Dim oledbAdapter = New OleDbDataAdapter

        obDOleDBCommand.Connection = OBDOLEDB

        Try
            ' These strings hold the main assessment totals in display form. They start as "0,00"
            ' and are overwritten only when the main query returns a row, so an empty result still
            ' yields a printable summary row of zeros.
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
            Dim VL_TOT_CRED_DISP As String = "0,00"

            ' The connection is opened once here and stays open for every later query until
            ' Finally closes it. The local temporary tables created later (#tSub05, #temp, #m200)
            ' belong to this connection's session.
            OBDOLEDB.ConnectionString = Diversos.ConnectionStringDB
            If OBDOLEDB.State = ConnectionState.Closed Then
                OBDOLEDB.Open()
            End If

            '===============================================================================================================================================================
            'Rotina para carregar os DataSets que serão exibidos no Relatório
            '===============================================================================================================================================================

            query = "SELECT DISTINCT COD_CONT"
            ' Lists the contribution codes present in M210 for the matrix and competence. Each
            ' code drives one aggregated query below, so a code missing here gets no taxed-revenue
            ' rows.
            query += " FROM M210 (NOLOCK)"
            query += " WHERE  CaixaEntradaMatriz      =" & Funcoes.aspas(CaixaEntradaMatriz)
            query += " AND    Ano                     =" & Funcoes.aspas(CompetenciaFim)
            query += " AND    Mes                     =" & Funcoes.aspas(CompetenciaInicio)
            ' This pattern recurs throughout. In consolidated mode the filter stops at the matrix
            ' and covers all of its establishments; otherwise an extra CaixaEntrada condition
            ' narrows the rows to the establishment chosen for detail.
            If Not Consolidado Then
                query += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If

            obDOleDBCommand.CommandText = query
            Dim dt01 As New DataTable
            ' The adapter runs the query string it was built with on the already open connection,
            ' and leaves that connection open after Fill.
            oledbAdapter = New OleDbDataAdapter(query, OBDOLEDB)
            oledbAdapter.Fill(dt01)

            ' Each typed report table gets a Namespace string and later goes into its own DataSet,
            ' one per subreport.
            Dim dtSub01 As New TSPED_Relatorio.APUR_SUB01DataTable
            dtSub01.Namespace = "APUR_SUB01"
            ' One query per COD_CONT: totals are summed over that code's M210 rows and split by
            ' rate pair, and every resulting row is tagged with the code in COL1.
            For j As Integer = 0 To dt01.Rows.Count - 1

                query = "SELECT"
                query += " VL_REC_BRT                     = SUM(m.VL_REC_BRT),"
                query += " VL_BC_CONT                     = SUM(m.VL_BC_CONT),"
                query += " VL_BC_CONT_AJUS                = SUM(m.VL_BC_CONT_AJUS),"
                query += " VL_AJUS_ACRES_BC_PIS           = SUM(m.VL_AJUS_ACRES_BC_PIS),"
                query += " VL_AJUS_REDUC_BC_PIS           = SUM(m.VL_AJUS_REDUC_BC_PIS),"
                query += " ALIQ_PIS                       = m.ALIQ_PIS,"
                query += " QUANT_BC_PIS                   = SUM(m.QUANT_BC_PIS),"
                query += " ALIQ_PIS_QUANT                 = m.ALIQ_PIS_QUANT,"
                query += " VL_CONT_APUR                   = SUM(m.VL_CONT_APUR),"
                query += " VL_AJUS_ACRES                  = SUM(m.VL_AJUS_ACRES),"
                query += " VL_AJUS_REDUC                  = SUM(m.VL_AJUS_REDUC),"
                query += " VL_CONT_DIFER                  = SUM(m.VL_CONT_DIFER),"
                query += " VL_CONT_DIFER_ANT              = SUM(m.VL_CONT_DIFER_ANT),"
                query += " VL_CONT_PER                    = SUM(m.VL_CONT_PER)"

                ' The correlated subquery is matched to the row's rate, so each rate row of the same
                ' COD_CONT shows only the ICMS exclusion at that rate. It yields NULL when no
                ' Buffer_Deb row matches.
                query += " ,ValorICMSExclusao =  (Select sum(ISNULL(ValorICMSExclusao,0)) From Buffer_Deb d"
                query += " WHERE  d.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                query += " AND    d.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                query += " AND    d.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
                ' The COD_CONT literal inside the subquery repeats the outer filter, so the
                ' exclusion sum is tied to the same code as the row it is attached to.
                query += " AND    d.COD_CONT	            =" & Funcoes.aspas(dt01.Rows(j).Item("COD_CONT").ToString.Trim)
                query += " AND    d.ALIQ_PIS              = m.ALIQ_PIS"
                If Not Consolidado Then
                    query += " AND    d.CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                End If
                query += " )"

                query += " FROM   M210 m (NOLOCK)"
                query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                query += " AND    m.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
                query += " AND    m.COD_CONT	            =" & Funcoes.aspas(dt01.Rows(j).Item("COD_CONT").ToString.Trim)
                If Not Consolidado Then
                    ' CaixaEntrada is unqualified here, but the outer FROM has only M210 m, so it
                    ' resolves to m.CaixaEntrada.
                    query += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                End If
                ' Grouping by rate and quantity rate lets one COD_CONT produce several rows.
                ' All of them carry the same COL1.
                query += " GROUP BY m.ALIQ_PIS,m.ALIQ_PIS_QUANT"
                obDOleDBCommand.CommandText = query
                ' The reader runs on the shared command and is closed after its loop, before the
                ' next query is executed on the same connection.
                DataReader = obDOleDBCommand.ExecuteReader

                While DataReader.Read
                    Dim dr As TSPED_Relatorio.APUR_SUB01Row = CType(dtSub01.NewRow, TSPED_Relatorio.APUR_SUB01Row)
                    dr.COL1 = dt01.Rows(j).Item("COD_CONT").ToString.Trim
                    ' Format uses the current culture. Under a Brazilian culture, 1234567.5
                    ' formatted with "###,###,##0.00" prints as 1.234.567,50, and the rate in COL4
                    ' keeps four decimals, so 1.65 prints as 1,6500.
                    dr.COL2 = Format(Funcoes.MyVal(DataReader("VL_REC_BRT").ToString.Trim), "###,###,##0.00")
                    dr.COL3 = Format(Funcoes.MyVal(DataReader("VL_BC_CONT_AJUS").ToString.Trim), "###,###,##0.00")
                    dr.COL4 = Format(Funcoes.MyVal(DataReader("ALIQ_PIS").ToString.Trim), "###,###,##0.0000")
                    dr.COL5 = Format(Funcoes.MyVal(DataReader("VL_CONT_APUR").ToString.Trim), "###,###,##0.00")
                    dr.COL6 = Format(Funcoes.MyVal(DataReader("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                    dr.COL7 = Format(Funcoes.MyVal(DataReader("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                    dr.COL8 = Format(Funcoes.MyVal(DataReader("VL_CONT_PER").ToString.Trim), "###,###,##0.00")
                    dr.COL9 = Format(Funcoes.MyVal(DataReader("VL_AJUS_ACRES_BC_PIS").ToString.Trim), "###,###,##0.00")
                    dr.COL10 = Format(Funcoes.MyVal(DataReader("VL_AJUS_REDUC_BC_PIS").ToString.Trim), "###,###,##0.00")
                    dr.COL11 = Format(Funcoes.MyVal(DataReader("VL_BC_CONT").ToString.Trim), "###,###,##0.00")
                    dr.COL12 = Format(Funcoes.MyVal(DataReader("ValorICMSExclusao").ToString.Trim), "###,###,##0.00")

                    dtSub01.Rows.Add(dr)
                End While
                DataReader.Close()
            Next

            ' Builds a parallel SUB01 table from Buffer_Deb, limited to rows that carry a positive
            ' ICMS exclusion. It reuses the M210 code list, so a code found only in Buffer_Deb is
            ' not reported. The adjustment columns are fixed at zero, and the contribution is
            ' recomputed from base and rate rather than read from M210. This table feeds only the
            ' ICMS-exclusion report, through dsTax.
            Dim dtSub01_ExclusaoICMS As New TSPED_Relatorio.APUR_SUB01DataTable
            dtSub01_ExclusaoICMS.Namespace = "APUR_SUB01_ExclusaoICMS"
            For j As Integer = 0 To dt01.Rows.Count - 1
                query = "SELECT"
                query += " VL_REC_BRT                     = SUM(m.VL_REC_BRT),"
                query += " VL_BC_CONT                     = SUM(m.VL_BC_CONT_PIS),"
                query += " VL_BC_CONT_AJUS                = SUM(m.VL_BC_CONT_PIS),"
                query += " VL_AJUS_ACRES_BC_PIS           = 0.00,"
                query += " VL_AJUS_REDUC_BC_PIS           = 0.00,"
                query += " ALIQ_PIS                       = m.ALIQ_PIS,"
                query += " QUANT_BC_PIS                   = SUM(m.QUANT_BC_PIS),"
                query += " ALIQ_PIS_QUANT                 = m.ALIQ_PIS_QUANT,"
                ' The contribution is base times rate over 100, computed per row before summing. A
                ' base of 10.000,00 at rate 1,65 gives 10000 × 1.65 / 100 = 165,00. A NULL base
                ' counts as 0, and VL_CONT_PER repeats the same figure.
                query += " VL_CONT_APUR                   = SUM(isnull(VL_BC_CONT_PIS,0) * ALIQ_PIS / 100 ),"
                query += " VL_AJUS_ACRES                  = 0.00,"
                query += " VL_AJUS_REDUC                  = 0.00,"
                query += " VL_CONT_DIFER                  = 0.00,"
                query += " VL_CONT_DIFER_ANT              = 0.00,"
                query += " VL_CONT_PER                    = SUM(isnull(VL_BC_CONT_PIS,0) * ALIQ_PIS / 100 ),"
                query += " ValorICMSExclusao =  sum(ISNULL(ValorICMSExclusao,0))"
                query += " FROM   Buffer_Deb m (NOLOCK)"
                query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                query += " AND    m.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
                query += " AND    m.COD_CONT	            =" & Funcoes.aspas(dt01.Rows(j).Item("COD_CONT").ToString.Trim)
                ' This filter applies before grouping, so a rate with no positive exclusion
                ' produces no row at all for that code.
                query += " AND	ISNULL(ValorICMSExclusao,0) > 0 "
                If Not Consolidado Then
                    query += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                End If
                query += " GROUP BY m.ALIQ_PIS,m.ALIQ_PIS_QUANT"
                obDOleDBCommand.CommandText = query
                DataReader = obDOleDBCommand.ExecuteReader

                While DataReader.Read
                    Dim dr As TSPED_Relatorio.APUR_SUB01Row = CType(dtSub01_ExclusaoICMS.NewRow, TSPED_Relatorio.APUR_SUB01Row)
                    dr.COL1 = dt01.Rows(j).Item("COD_CONT").ToString.Trim
                    dr.COL2 = Format(Funcoes.MyVal(DataReader("VL_REC_BRT").ToString.Trim), "###,###,##0.00")
                    dr.COL3 = Format(Funcoes.MyVal(DataReader("VL_BC_CONT_AJUS").ToString.Trim), "###,###,##0.00")
                    dr.COL4 = Format(Funcoes.MyVal(DataReader("ALIQ_PIS").ToString.Trim), "###,###,##0.0000")
                    dr.COL5 = Format(Funcoes.MyVal(DataReader("VL_CONT_APUR").ToString.Trim), "###,###,##0.00")
                    dr.COL6 = Format(Funcoes.MyVal(DataReader("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                    dr.COL7 = Format(Funcoes.MyVal(DataReader("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                    dr.COL8 = Format(Funcoes.MyVal(DataReader("VL_CONT_PER").ToString.Trim), "###,###,##0.00")
                    dr.COL9 = Format(Funcoes.MyVal(DataReader("VL_AJUS_ACRES_BC_PIS").ToString.Trim), "###,###,##0.00")
                    dr.COL10 = Format(Funcoes.MyVal(DataReader("VL_AJUS_REDUC_BC_PIS").ToString.Trim), "###,###,##0.00")
                    ' COL11 reads VL_BC_CONT_AJUS here. In this query both base columns are
                    ' SUM(VL_BC_CONT_PIS), so the printed value is the same either way.
                    dr.COL11 = Format(Funcoes.MyVal(DataReader("VL_BC_CONT_AJUS").ToString.Trim), "###,###,##0.00")
                    dr.COL12 = Format(Funcoes.MyVal(DataReader("ValorICMSExclusao").ToString.Trim), "###,###,##0.00")

                    dtSub01_ExclusaoICMS.Rows.Add(dr)
                End While
                DataReader.Close()
            Next

            '-----------------------------------------------------------------------------------------------------
            ' Consulta para extrair o CST_PIS para o subReport01
            '-----------------------------------------------------------------------------------------------------
            query = "SELECT DISTINCT CST_PIS"
            ' Collects the CST codes present in M400; each one becomes a line of the
            ' untaxed-revenue subreport.
            query += " FROM   M400 m (NOLOCK)"
            query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
            query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
            query += " AND    m.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
            If Not Consolidado Then
                query += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If

            obDOleDBCommand.CommandText = query
            Dim dt02 As New DataTable
            oledbAdapter = New OleDbDataAdapter(query, OBDOLEDB)
            oledbAdapter.Fill(dt02)

            '-----------------------------------------------------------------------------------------------------
            ' Consulta para extrair a soma do valor para o subReport01
            '-----------------------------------------------------------------------------------------------------
            Dim dtSub02 As New TSPED_Relatorio.APUR_SUB02DataTable
            dtSub02.Namespace = "APUR_SUB02"
            For j As Integer = 0 To dt02.Rows.Count - 1
                ' An aggregate without GROUP BY returns exactly one row, so dtSub02_PIS holds one
                ' row even when no M400 row matches; the sums are then NULL.
                query = "SELECT"
                query += " VL_TOT_REC                     = SUM(VL_TOT_REC),"
                query += " COD_CTA                        = MAX(COD_CTA),"
                query += " DESC_COMPL                     = MAX(DESC_COMPL)"
                query += " FROM   M400 m (NOLOCK)"
                query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                query += " AND    m.Mes                   =" & Funcoes.aspas(CompetenciaInicio)
                query += " AND    CST_PIS                 =" & Funcoes.aspas(dt02.Rows(j).Item("CST_PIS").ToString.Trim)
                If Not Consolidado Then
                    query += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                End If
                obDOleDBCommand.CommandText = query
                Dim dtSub02_PIS As New DataTable
                oledbAdapter = New OleDbDataAdapter(query, OBDOLEDB)
                oledbAdapter.Fill(dtSub02_PIS)

                ' The CST combo is rebuilt with the "D" argument on every pass before its items
                ' are scanned. The items supply the descriptive label printed in COL1.
                Funcoes.CriaComboTributacaoPIS(Nothing, cmbCSTPis, Nothing, "D")

                For z As Integer = 0 To dtSub02_PIS.Rows.Count - 1
                    Dim dr As TSPED_Relatorio.APUR_SUB02Row = CType(dtSub02.NewRow, TSPED_Relatorio.APUR_SUB02Row)
                    For x As Integer = 0 To cmbCSTPis.Items.Count - 1
                        ' Matching compares the first two characters of each item's value with the
                        ' trimmed CST code. A CST with no matching combo item adds no row, and its
                        ' total does not appear in the subreport.
                        If cmbCSTPis.Items.Item(x).GetValue.ToString.Substring(0, 2) = dt02.Rows(j).Item("CST_PIS").ToString.Trim Then
                            dr.COL1 = cmbCSTPis.Items.Item(x).GetText
                            dr.COL2 = Format(Funcoes.MyVal(dtSub02_PIS.Rows(z).Item("VL_TOT_REC").ToString.Trim), "###,###,##0.00")
                            dtSub02.Rows.Add(dr)
                        End If
                    Next
                Next
            Next

            Dim dtSub02_02 As New TSPED_Relatorio.APUR_SUB02DataTable
            dtSub02_02.Namespace = "APUR_SUB02"
            ' Buffer_C100 is filtered by CaixaEntradaMatriz. In consolidated mode every row of
            ' the month for the matrix counts.
            query = "SELECT COL2 = SUM(C170_VL_ITEM)"
            ' Sums only the item value of C170 lines with CST '49' whose COD_SIT is neither '02'
            ' nor '03'. The result is a single label/value row in the "Outras" subreport.
            query += " FROM Buffer_C100 WITH (NOLOCK)"
            query += " WHERE  Ano=" & Funcoes.aspas(CompetenciaFim)
            ' This is the handler's only positional parameter. OleDb binds "?" markers by order,
            ' and the single AddWithValue below supplies CaixaEntradaMatriz for it.
            query += " AND    CaixaEntradaMatriz=?"
            query += " AND    Mes=" & Funcoes.aspas(CompetenciaInicio)
            query += " AND    C170_CST_PIS='49'"
            query += " AND COD_SIT not in('02','03')"
            If Not Consolidado Then
                query += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If

            obDOleDBCommand.CommandText = query
            obDOleDBCommand.Parameters.AddWithValue("?", CaixaEntradaMatriz)
            DataReader = obDOleDBCommand.ExecuteReader()

            Funcoes.CriaComboTributacaoPIS(Nothing, cmbCSTPis, Nothing, "D")

            ' The aggregate yields one row, so Read succeeds; COL2 comes back NULL when nothing
            ' matches. The label is taken from the combo item whose value starts with "49", from
            ' the "D" list reloaded just above.
            If DataReader.Read = True Then
                Dim dr As TSPED_Relatorio.APUR_SUB02Row = CType(dtSub02_02.NewRow, TSPED_Relatorio.APUR_SUB02Row)
                For x As Integer = 0 To cmbCSTPis.Items.Count - 1
                    If cmbCSTPis.Items.Item(x).GetValue.ToString.Substring(0, 2) = "49" Then
                        dr.COL1 = cmbCSTPis.Items.Item(x).GetText
                        dr.COL2 = Format(Funcoes.MyVal(DataReader("COL2").ToString.Trim), "###,###,##0.00")
                        dtSub02_02.Rows.Add(dr)
                    End If
                Next
            End If
            DataReader.Close()
            ' Parameters are cleared right after use, so later queries on the shared command run
            ' without this value attached.
            obDOleDBCommand.Parameters.Clear()

            '------------------------------------------------------------------------------------------------
            ' Consulta para gerar os DataSet das Combos Créditos
            '------------------------------------------------------------------------------------------------
            query = "SELECT DISTINCT COD_CRED"
            ' UNION merges the distinct credit codes of M100, M110 and R1100F and drops
            ' duplicates, so a code found in several tables is processed once.
            query += " FROM	M100 m (NOLOCK)"
            query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
            query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
            query += " AND	m.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
            query += " UNION"
            query += " SELECT DISTINCT COD_CRED"
            query += " FROM	M110 m (NOLOCK)"
            query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
            query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
            query += " AND	m.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
            query += " UNION"
            query += " SELECT DISTINCT COD_CRED"
            query += " FROM	R1100F m (NOLOCK)"
            query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
            query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
            query += " AND	m.Mes		            =" & Funcoes.aspas(CompetenciaInicio)

            ' In non-consolidated mode the union is replaced, and the codes come from buffer_cre
            ' for the selected establishment only. The column is aliased to COD_CRED so the loop
            ' below reads it by the same name.
            If Not Consolidado Then
                query = "SELECT DISTINCT CodCred COD_CRED"
                query += " FROM buffer_cre b"
                query += " WHERE b.CaixaEntrada =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                query += " AND    b.Ano   =" & Funcoes.aspas(CompetenciaFim)
                query += " AND	b.Mes	=" & Funcoes.aspas(CompetenciaInicio)
            End If

            obDOleDBCommand.CommandText = query
            Dim dt03 As New DataTable
            oledbAdapter = New OleDbDataAdapter(query, OBDOLEDB)
            oledbAdapter.Fill(dt03)

            '----------------------------------------------------------------------------------------------
            ' Consulta do subReport02
            '----------------------------------------------------------------------------------------------
            Dim dtSub03 As New TSPED_Relatorio.APUR_SUB03DataTable
            dtSub03.Namespace = "APUR_SUB03"

            ' dtvl_mes_ant is created once and cleared at the start of each credit code, so it
            ' holds only the current code's rates. Clear removes rows but keeps the columns
            ' learned from earlier fills.
            Dim dtvl_mes_ant As New DataTable
            For z As Integer = 0 To dt03.Rows.Count - 1
                dtvl_mes_ant.Clear()

                ' Distinct rates for this credit code come from M100 and M110; each rate becomes
                ' one pass of the k loop below.
                query = "SELECT DISTINCT ALIQ_PIS"
                query += " FROM	M100 m (NOLOCK)"
                query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                query += " AND    m.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
                query += " AND	m.COD_CRED 	            =" & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)

                query += " UNION"
                query += " SELECT DISTINCT ALIQ_PIS"
                query += " FROM	M110 m (NOLOCK)"
                query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                query += " AND    m.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
                query += " AND	m.COD_CRED 	            =" & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)

                ' Non-consolidated mode takes the rates from buffer_cre instead, where the code
                ' column is CODCRED, without the underscore.
                If Not Consolidado Then
                    query = "SELECT DISTINCT ALIQ_PIS"
                    query += " FROM buffer_cre b"
                    query += " WHERE b.CaixaEntrada =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                    query += " AND    b.Ano   =" & Funcoes.aspas(CompetenciaFim)
                    query += " AND	b.Mes	=" & Funcoes.aspas(CompetenciaInicio)
                    query += " AND	b.CODCRED 	    =" & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)
                End If
                obDOleDBCommand.CommandText = query
                oledbAdapter = New OleDbDataAdapter(query, OBDOLEDB)
                oledbAdapter.Fill(dtvl_mes_ant)
                'Caso não tenha o crédito no mês atual, é verificado se o crédito existe no R1100F.
                If dtvl_mes_ant.Rows.Count = 0 Then
                    dtvl_mes_ant.Clear()
                    ' The fallback reads the rate from R1100F's ALIQ column under the alias
                    ' ALIQ_PIS, so the loop reads it the same way as the primary query.
                    query = " select DISTINCT ALIQ_PIS = r1.ALIQ, r1.COD_CRED "
                    query += " from R1100F r1 (nolock) "
                    query += " where	r1.CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                    query += " and r1.Ano = " & Funcoes.aspas(CompetenciaFim)
                    query += " and r1.Mes = " & Funcoes.aspas(CompetenciaInicio)
                    query += " and r1.COD_CRED = " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)
                    obDOleDBCommand.CommandText = query
                    oledbAdapter = New OleDbDataAdapter(query, OBDOLEDB)
                    oledbAdapter.Fill(dtvl_mes_ant)
                End If


                ' For each rate of the current code, one aggregated query returns that code's
                ' totals at that rate. Its IND_CRED_ORI decides whether one summary row or one row
                ' per base nature and CST is written.
                For k As Integer = 0 To dtvl_mes_ant.Rows.Count - 1

                    query = "SELECT"
                    query += " IND_CRED_ORI                   = MAX(m.IND_CRED_ORI),"
                    query += " VL_BC_PIS                      = SUM(m.VL_BC_PIS),"
                    query += " ALIQ_PIS                       = MAX(m.ALIQ_PIS),"
                    query += " QUANT_BC_PIS                   = SUM(m.QUANT_BC_PIS),"
                    query += " ALIQ_PIS_QUANT                 = MAX(m.ALIQ_PIS_QUANT),"
                    query += " VL_CRED                        = SUM(m.VL_CRED),"
                    query += " VL_AJUS_ACRES                  = SUM(m.VL_AJUS_ACRES),"
                    query += " VL_AJUS_REDUC                  = SUM(m.VL_AJUS_REDUC),"
                    query += " VL_CRED_DIF                    = SUM(m.VL_CRED_DIF),"
                    query += " VL_CRED_DISP                   = SUM(m.VL_CRED_DISP),"
                    query += " IND_DESC_CRED                  = MAX(m.IND_DESC_CRED),"
                    query += " VL_CRED_DESC                   = SUM(m.VL_CRED_DESC),"
                    query += " SLD_CRED                       = SUM(m.SLD_CRED)"
                    query += " FROM   M100 m (NOLOCK)"
                    query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                    query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                    query += " AND    m.Mes                   =" & Funcoes.aspas(CompetenciaInicio)

                    'fiz um comando case (esta na documentation do sql server), se tem configuração de crédito o valor nao é zero
                    query += " AND    m.COD_CRED              = CASE WHEN " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim) & " IS NOT NULL THEN " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim) & " ELSE m.COD_CRED END"
                    query += " AND    m.ALIQ_PIS              = CASE WHEN " & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim) & " IS NOT NULL THEN " & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim) & " ELSE m.ALIQ_PIS END"

                    ' The establishment version reads buffer_cre and fixes IND_CRED_ORI to '0', so
                    ' in this mode every credit goes through the detailed branch below. Fields
                    ' with no source here (deferred credit, discount, balance) are SUM(0) or
                    ' MAX(0).
                    If Not Consolidado Then
                        query = "	SELECT "
                        query += "			IND_CRED_ORI = '0',"
                        query += "			VL_BC_PIS                      = SUM(b.VL_BC_PIS),"
                        query += "			ALIQ_PIS                       = MAX(b.ALIQ_PIS),"
                        query += "			QUANT_BC_PIS                   = SUM(b.QUANT_BC_PIS),"
                        query += "			ALIQ_PIS_QUANT                 = MAX(b.ALIQ_PIS_V),"
                        query += "			VL_CRED                        = SUM(b.VL_PIS),"

                        ' Increases sum the M110 adjustments with IND_AJ '1' and reductions those
                        ' with IND_AJ '0', matched by establishment, credit code, rate and
                        ' competence. ISNULL makes an empty set count as 0.
                        query += "			VL_AJUS_ACRES		           = (select isnull(sum(VL_AJ),0) from M110 c (NOLOCK) where c.CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & " and c.COD_CRED = " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim) & " AND c.ALIQ_PIS = " & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim) & "  AND c.Ano = " & Funcoes.aspas(CompetenciaFim) & " AND c.Mes =" & Funcoes.aspas(CompetenciaInicio) & " AND c.IND_AJ = '1'),"
                        query += "			VL_AJUS_REDUC		           = (select isnull(sum(VL_AJ),0) from M110 c (NOLOCK) where c.CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & " and c.COD_CRED = " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim) & " AND c.ALIQ_PIS = " & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim) & "  AND c.Ano = " & Funcoes.aspas(CompetenciaFim) & " AND c.Mes =" & Funcoes.aspas(CompetenciaInicio) & " AND c.IND_AJ = '0'),"


                        query += "			VL_CRED_DIF                    = SUM(0),"
                        ' Available credit is VL_PIS plus the IND_AJ '1' and minus the IND_AJ '0'
                        ' adjustments for the same code and rate. For example, 1.000,00 with no
                        ' increases and 150,00 of reductions gives 850,00.
                        query += "			VL_CRED_DISP                   = (sum(VL_PIS) + (select isnull(sum(VL_AJ),0) from M110 c (readpast) where c.CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & " and c.COD_CRED = " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim) & " AND c.ALIQ_PIS = " & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim) & " and c.IND_AJ = '1' and c.Ano = " & Funcoes.aspas(CompetenciaFim) & " AND c.Mes =" & Funcoes.aspas(CompetenciaInicio) & ") - (select isnull(sum(VL_AJ),0) from M110 c (readpast) where c.CaixaEntrada = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & " and c.COD_CRED = " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim) & " AND c.ALIQ_PIS = " & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim) & " and c.IND_AJ = '0' and c.Ano = " & Funcoes.aspas(CompetenciaFim) & " AND c.Mes =" & Funcoes.aspas(CompetenciaInicio) & ")),"
                        query += "			IND_DESC_CRED                  = MAX(0),"
                        query += "			VL_CRED_DESC                   = SUM(0),"
                        query += "			SLD_CRED                       = SUM(0)"

                        query += "	FROM	buffer_cre b"
                        query += " WHERE  b.CaixaEntrada          = " & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                        query += " AND    b.Ano                   = " & Funcoes.aspas(CompetenciaFim)
                        query += " AND    b.Mes                   = " & Funcoes.aspas(CompetenciaInicio)
                        query += " AND    b.CODCRED               = CASE WHEN " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim) & " IS NOT NULL THEN " & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim) & " ELSE b.CODCRED END"
                        query += " AND    b.ALIQ_PIS              = CASE WHEN " & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim) & " IS NOT NULL THEN " & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim) & " ELSE b.ALIQ_PIS END"
                    End If

                    obDOleDBCommand.CommandText = query
                    ' Without GROUP BY the query yields exactly one row per code and rate, even
                    ' when nothing matches.
                    DataReader = obDOleDBCommand.ExecuteReader

                    While DataReader.Read
                        ' Only '1' writes a single summary row. Any other value, including the
                        ' empty text a NULL turns into, goes to the Else branch, which splits the
                        ' rows by base nature and CST. Because the value is MAX over the rows, a
                        ' code and rate with both '0' and '1' rows counts as '1'.
                        If DataReader("IND_CRED_ORI").ToString.Trim = "1" Then
                            Dim dr2 As TSPED_Relatorio.APUR_SUB03Row = CType(dtSub03.NewRow, TSPED_Relatorio.APUR_SUB03Row)
                            ' COL14 joins the credit code and the rate text with no separator, so
                            ' "101" with "1,65" becomes "1011,65". The rate text is the DataTable
                            ' value's ToString, so its format follows the current culture.
                            dr2.COL14 = dt03.Rows(z).Item("COD_CRED").ToString.Trim & dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim
                            dr2.COL01 = dt03.Rows(z).Item("COD_CRED").ToString.Trim
                            dr2.COL02 = Format(Funcoes.MyVal(DataReader("VL_BC_PIS").ToString.Trim), "###,###,##0.00")
                            dr2.COL03 = Format(Funcoes.MyVal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim), "###,###,##0.0000")
                            dr2.COL04 = Format(Funcoes.MyVal(DataReader("VL_CRED").ToString.Trim), "###,###,##0.00")
                            dr2.COL05 = Format(Funcoes.MyVal(DataReader("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                            dr2.COL06 = Format(Funcoes.MyVal(DataReader("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                            dr2.COL07 = Format(Funcoes.MyVal(DataReader("VL_CRED_DIF").ToString.Trim), "###,###,##0.00")
                            dr2.COL08 = Format(Funcoes.MyVal(DataReader("VL_CRED_DISP").ToString.Trim), "###,###,##0.00")
                            dtSub03.Rows.Add(dr2)
                        Else
                            ' Lists the base-nature and CST pairs recorded in M105 for this code
                            ' and rate; the two description columns are empty-text placeholders.
                            query = "SELECT DISTINCT"
                            query += " NAT_BC_CRED,"
                            query += " DescNatBCCred                  = CONVERT(VARCHAR(120),''),"
                            query += " CST_PIS,"
                            query += " DescCSTPis                     = CONVERT(VARCHAR(120),'')"
                            query += " FROM   M105 m (NOLOCK)"
                            query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                            query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                            query += " AND    m.Mes                   =" & Funcoes.aspas(CompetenciaInicio)
                            query += " AND    m.COD_CRED              =" & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)
                            query += " AND    m.ALIQ_PIS              =" & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim)
                            If Not Consolidado Then
                                query = "SELECT DISTINCT NatBcCred NAT_BC_CRED ,"
                                query += " 	   DescNatBCCred                  = CONVERT(VARCHAR(120),''),"
                                query += " 	   CST_PIS,"
                                query += " 	   DescCSTPis                     = CONVERT(VARCHAR(120),'') "
                                query += " from Buffer_Cre b"
                                query += " WHERE  b.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                                query += " AND    b.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                                query += " AND    b.Mes                   =" & Funcoes.aspas(CompetenciaInicio)
                                query += " AND    b.CODCRED               =" & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)
                                query += " AND    b.ALIQ_PIS              =" & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim)

                            End If

                            obDOleDBCommand.CommandText = query
                            Dim dt05 As New DataTable
                            oledbAdapter = New OleDbDataAdapter(query, OBDOLEDB)
                            ' Each dt05 row produces its own dr2, and every one of them repeats
                            ' the code-level totals from DataReader in COL02 to COL08.
                            oledbAdapter.Fill(dt05)

                            ' cmbNatBCCred is refilled for each code and rate, and its item
                            ' strings are matched by their first two characters against
                            ' NAT_BC_CRED.
                            Funcoes.CriaTabela_437(cmbNatBCCred, Nothing, Nothing, False, "")

                            For sa As Integer = 0 To dt05.Rows.Count - 1
                                Dim dr2 As TSPED_Relatorio.APUR_SUB03Row = CType(dtSub03.NewRow, TSPED_Relatorio.APUR_SUB03Row)
                                dr2.COL14 = dt03.Rows(z).Item("COD_CRED").ToString.Trim & dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim
                                dr2.COL01 = dt03.Rows(z).Item("COD_CRED").ToString.Trim
                                dr2.COL02 = Format(Funcoes.MyVal(DataReader("VL_BC_PIS").ToString.Trim), "###,###,##0.00")
                                dr2.COL03 = Format(Funcoes.MyVal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim), "###,###,##0.0000")
                                dr2.COL04 = Format(Funcoes.MyVal(DataReader("VL_CRED").ToString.Trim), "###,###,##0.00")
                                dr2.COL05 = Format(Funcoes.MyVal(DataReader("VL_AJUS_ACRES").ToString.Trim), "###,###,##0.00")
                                dr2.COL06 = Format(Funcoes.MyVal(DataReader("VL_AJUS_REDUC").ToString.Trim), "###,###,##0.00")
                                dr2.COL07 = Format(Funcoes.MyVal(DataReader("VL_CRED_DIF").ToString.Trim), "###,###,##0.00")
                                dr2.COL08 = Format(Funcoes.MyVal(DataReader("VL_CRED_DISP").ToString.Trim), "###,###,##0.00")

                                ' The loop does not stop at the first hit, so when several items
                                ' start with the same two characters the last one wins; with no
                                ' hit COL09 stays unset.
                                For row As Integer = 0 To cmbNatBCCred.Items.Count - 1
                                    Dim ComboItem = cmbNatBCCred.Items.Item(row)
                                    If ComboItem.Substring(0, 2) = dt05.Rows(sa).Item("NAT_BC_CRED").ToString.Trim Then
                                        dr2.COL09 = ComboItem
                                    End If
                                Next
                                dr2.COL10 = dt05.Rows(sa).Item("CST_PIS").ToString.Trim

                                '======================================================================================================
                                ' Consulta para extrair os valores não cumulativos
                                '======================================================================================================
                                query = "SELECT"
                                query += " ValorImposto                   = SUM(m.ValorImposto),"
                                query += " VL_BC_PIS                      = SUM(m.VL_BC_PIS),"
                                query += " VL_BC_PIS_CUM				   = SUM(m.VL_BC_PIS_CUM),"
                                query += " VL_BC_PIS_TOT				   = SUM(m.VL_BC_PIS_TOT),"
                                query += " QUANT_BC_PIS_TOT               = SUM(m.QUANT_BC_PIS_TOT),"
                                query += " QUANT_BC_PIS                   = SUM(m.QUANT_BC_PIS),"
                                query += " DESC_CRED                      = MAX(m.DESC_CRED), "
                                query += " ALIQ_PIS                       = MAX(m.ALIQ_PIS) "
                                query += " ,ValorICMSExclusao =  (Select sum(ISNULL(ValorICMSExclusao,0)) From buffer_cre d"
                                query += " WHERE  d.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                                query += " AND    d.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                                query += " AND    d.Mes		            =" & Funcoes.aspas(CompetenciaInicio)
                                query += " AND    d.CODCRED               =" & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)
                                query += " AND    d.NATBCCRED             =" & Funcoes.aspas(dt05.Rows(sa).Item("NAT_BC_CRED").ToString.Trim)
                                query += " AND    d.CST_PIS               =" & Funcoes.aspas(dt05.Rows(sa).Item("CST_PIS").ToString.Trim)
                                query += " AND    d.ALIQ_PIS              =" & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim)
                                If Not Consolidado Then
                                    query += " AND    d.CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                                End If
                                query += " )"

                                query += " FROM   M105 m (NOLOCK)"
                                query += " WHERE  m.CaixaEntradaMatriz    =" & Funcoes.aspas(CaixaEntradaMatriz)
                                query += " AND    m.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                                query += " AND    m.Mes                   =" & Funcoes.aspas(CompetenciaInicio)
                                query += " AND    m.COD_CRED              =" & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)
                                query += " AND    m.IND_CRED_ORI          ='0'"
                                query += " AND    m.NAT_BC_CRED           =" & Funcoes.aspas(dt05.Rows(sa).Item("NAT_BC_CRED").ToString.Trim)
                                query += " AND    m.CST_PIS               =" & Funcoes.aspas(dt05.Rows(sa).Item("CST_PIS").ToString.Trim)
                                query += " AND    m.ALIQ_PIS              =" & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim)

                                If Not Consolidado Then
                                    query = "SELECT	    ValorImposto		= SUM (b.VL_PIS),"
                                    query += " 			VL_BC_PIS			= SUM(b.VL_BC_PIS),"
                                    query += " VL_BC_PIS_CUM				   = 0,"
                                    query += " VL_BC_PIS_TOT				   = 0,"
                                    query += " 			QUANT_BC_PIS_TOT	=SUM(b.QUANT_BC_PIS),"
                                    ' QUANT_BC_PIS counts quantities only for CodCred '103', '203'
                                    ' and '303', while QUANT_BC_PIS_TOT sums all of them.
                                    query += " 			QUANT_BC_PIS		= SUM(case	when CodCred	in	('103', '203', '303')	then b.QUANT_BC_PIS else 0 end),"
                                    query += " 			DESC_CRED			= 'calculo efetuado pelo sistema',"
                                    query += " 			ALIQ_PIS			= MAX(b.ALIQ_PIS)"
                                    query += "            ,ValorICMSExclusao              = sum(ISNULL(ValorICMSExclusao,0))"
                                    query += " FROM Buffer_cre b"
                                    query += " WHERE  b.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                                    query += " AND    b.Ano                   =" & Funcoes.aspas(CompetenciaFim)
                                    query += " AND    b.Mes                   =" & Funcoes.aspas(CompetenciaInicio)
                                    query += " AND    b.CODCRED               =" & Funcoes.aspas(dt03.Rows(z).Item("COD_CRED").ToString.Trim)
                                    query += " AND    b.NATBCCRED             =" & Funcoes.aspas(dt05.Rows(sa).Item("NAT_BC_CRED").ToString.Trim)
                                    query += " AND    b.CST_PIS               =" & Funcoes.aspas(dt05.Rows(sa).Item("CST_PIS").ToString.Trim)
                                    query += " AND    b.ALIQ_PIS              =" & Funcoes.SQLDecimal(dtvl_mes_ant.Rows(k).Item("ALIQ_PIS").ToString.Trim)
                                End If
                                obDOleDBCommand.CommandText = query
                                Dim dt06 As New DataTable
                                oledbAdapter = New OleDbDataAdapter(query, OBDOLEDB)
                                oledbAdapter.Fill(dt06)

                                ' dt06 comes from an aggregate without GROUP BY, so it holds one
                                ' row and dr2 is added once per base nature and CST. The loop
                                ' writes that pair's base, rate, tax, cumulative and total bases,
                                ' and ICMS exclusion into COL11 to COL19.
                                For sa1 As Integer = 0 To dt06.Rows.Count - 1
                                    dr2.COL11 = Format(Funcoes.MyVal(dt06.Rows(sa1).Item("VL_BC_PIS").ToString.Trim), "###,###,##0.00")
                                    ' This rate prints with two decimals, while COL03 shows the
                                    ' rate with four.
                                    dr2.COL12 = Format(Funcoes.MyVal(dt06.Rows(sa1).Item("ALIQ_PIS").ToString.Trim), "###,###,##0.00")
                                    dr2.COL13 = Format(Funcoes.MyVal(dt06.Rows(sa1).Item("ValorImposto").ToString.Trim), "###,###,##0.00")

                                    dr2.COL17 = Format(Funcoes.MyVal(dt06.Rows(sa1).Item("VL_BC_PIS_CUM").ToString.Trim), "###,###,##0.00")
                                    dr2.COL18 = Format(Funcoes.MyVal(dt06.Rows(sa1).Item("VL_BC_PIS_TOT").ToString.Trim), "###,###,##0.00")
                                    dr2.COL19 = Format(Funcoes.MyVal(dt06.Rows(sa1).Item("ValorICMSExclusao").ToString.Trim), "###,###,##0.00")

                                    dtSub03.Rows.Add(dr2)

                                Next
                            Next

                        End If

                    End While

                    DataReader.Close()
                Next
            Next

            '----------------------------------------------------------------------------------------------
            ' Consulta do subReport05
            '----------------------------------------------------------------------------------------------
            Dim dtSub05 = New TSPED_Relatorio.APUR_SUB05DataTable
            dtSub05.Namespace = "APUR_SUB05"

            ' Builds the carry-forward balances in a local temporary table. One UNION insert fills
            ' it from R1100F_Novo and M100, and a final SELECT keeps only positive balances. Both
            ' sources filter by the matrix alone, so this section does not follow the Consolidado
            ' mode.
            query = "Create table #tSub05 ("
            query += "	PER_APU_CRED Char(6), "
            query += "	PER_APU_CRED_MES Char(2), "
            query += "	PER_APU_CRED_ANO Char(4), "
            query += "	COD_CRED char(3), "
            query += "	IND_CRED_ORI varchar(2), "
            query += "	SaldoTransportar decimal(12,2))"
            query += " insert #tSub05 (PER_APU_CRED, PER_APU_CRED_MES, PER_APU_CRED_ANO, COD_CRED, IND_CRED_ORI, SaldoTransportar)"
            ' PER_APU_CRED stores month then year, so its first two characters give the month and
            ' its last four the year.
            query += " select   PER_APU_CRED,  		"
            query += "		  PER_APU_CRED_MES = left(PER_APU_CRED,2), 		"
            query += "		  PER_APU_CRED_ANO = right(PER_APU_CRED,4), 		"
            query += "		  COD_CRED, 		"
            ' The indicator literals are computed in the application through Per and embedded in
            ' the SQL. ORIG_CRED '01' gets the converted value of "01"; any other origin, NULL
            ' included, gets that of "02".
            query += "		  IND_CRED_ORI = case when ORIG_CRED = '01' then '" & Per.ConverteOrigemCreditoParaIndicadorCreditoOriundo("01") & "' else '" & Per.ConverteOrigemCreditoParaIndicadorCreditoOriundo("02") & "' end, "
            query += "		  SaldoTransportar = sum(SLD_CRED_FIM) "
            query += " from R1100F_Novo"
            query += " Where Ano = " & Funcoes.aspas(CompetenciaFim)
            query += " and mes = " & Funcoes.aspas(CompetenciaInicio)
            query += " and CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            query += " group by  PER_APU_CRED, COD_CRED, ORIG_CRED "

            query += " Union "

            ' Current-month M100 balances are shaped like the stored periods: the month padded to
            ' two digits followed by the year, so month 7 gives "07" and then the four-digit year.
            query += " Select   PER_APU_CRED = right('00' +convert(varchar(2),Mes),2) + convert(varchar(4),Ano), 		"
            query += "		  PER_APU_CRED_MES = right('00' + convert(varchar(2),Mes),2), 		"
            query += "		  PER_APU_CRED_ANO = convert(varchar(4),ANO), 	"
            query += "		  COD_CRED, 		"
            query += "		  IND_CRED_ORI, 		"
            query += "		  SaldoTransportar = sum(SLD_CRED) "
            query += " from M100 "
            query += " Where Ano = " & Funcoes.aspas(CompetenciaFim)
            query += " and mes = " & Funcoes.aspas(CompetenciaInicio)
            query += " and CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
            ' M100 rows are filtered to positive balances before grouping, while R1100F_Novo
            ' groups are filtered only by their summed total in the final SELECT.
            query += " and SLD_CRED > 0 "
            query += " group by Ano,Mes , COD_CRED, IND_CRED_ORI"

            ' Keeps groups whose summed balance is positive and orders them by year, month, period
            ' and code, with IND_CRED_ORI descending within a code. The UNION above also collapses
            ' a row that is identical in both parts.
            query += " select * "
            query += " from #tSub05"
            query += " Where SaldoTransportar > 0"
            query += " order by PER_APU_CRED_ANO,PER_APU_CRED_MES,PER_APU_CRED, COD_CRED, IND_CRED_ORI desc"

            obDOleDBCommand.CommandText = query
            DataReader = obDOleDBCommand.ExecuteReader

            While DataReader.Read
                Dim dr5 As TSPED_Relatorio.APUR_SUB05Row = CType(dtSub05.NewRow, TSPED_Relatorio.APUR_SUB05Row)

                ' COL2 and COL3 receive Funcoes.MyVal results without the money formatting applied
                ' to COL4.
                dr5.COL1 = DataReader("PER_APU_CRED").ToString.Trim
                dr5.COL2 = Funcoes.MyVal(DataReader("COD_CRED").ToString.Trim)
                dr5.COL3 = Funcoes.MyVal(DataReader("IND_CRED_ORI").ToString.Trim)
                dr5.COL4 = Format(Funcoes.MyVal(DataReader("SaldoTransportar").ToString.Trim), "###,###,##0.00")

                dtSub05.Rows.Add(dr5)
            End While
            DataReader.Close()

            '----------------------------------------------------------------------------------------
            ' Consulta para o subReport04
            '----------------------------------------------------------------------------------------
            Dim dtSub04 As New TSPED_Relatorio.APUR_SUB04DataTable
            dtSub04.Namespace = "APUR_SUB04"

            ' The CST combo is reloaded with the "C" argument instead of "D" before the purchase
            ' rows are labelled.
            Funcoes.CriaComboTributacaoPIS(Nothing, cmbCSTPis, Nothing, "C")

            ' For each listed no-credit CST, the value is item plus freight, insurance, other
            ' expenses, IPI and ICMS ST, minus discount: 1.000 + 50 + 0 + 0 + 100 + 0 − 30 gives
            ' 1.120. SELECT INTO creates #temp with the columns C170_CST_PIS and COL2. This query
            ' has no matrix filter, only year, month and, when not consolidated, the
            ' establishment.
            query = "SELECT C170_CST_PIS, COL2 = ((SUM(C170_VL_ITEM) + SUM(C170_VL_FRT) + SUM(C170_VL_SEG) + SUM(C170_VL_OUT_DA) + SUM(C170_VL_IPI) + SUM(C170_VL_ICMS_ST)) - SUM(C170_VL_DESC)) "
            query += " into #temp FROM Buffer_C100 WITH (NOLOCK)"
            query += " WHERE  Ano=" & Funcoes.aspas(CompetenciaFim)
            query += " AND    Mes=" & Funcoes.aspas(CompetenciaInicio)
            query += " AND    C170_CST_PIS IN ('70','71','72','73','74','75','98','99')"
            query += " AND    COD_MOD IN ('01','06','07','08','21','22','28','29','55','57')"
            If Not Consolidado Then
                query += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If
            ' The CASE keeps a row only when COD_SIT equals its own mapped value. '02' and '03',
            ' and '01' or '07' on rows with IND_OPER '1', are mapped to '255' and drop out, while
            ' any other status compares equal to itself. A NULL COD_SIT makes the comparison
            ' unknown, so that row is excluded too.
            query += " AND    COD_SIT = CASE  WHEN COD_SIT IN ('02','03') THEN '255'"
            query += "                        WHEN IND_OPER = '1' AND COD_SIT IN ('01','07') THEN '255' ELSE COD_SIT END"
            query += " GROUP BY C170_CST_PIS"

            query += vbNewLine & vbNewLine
            ' Documents from Buffer_A100 are appended into the same #temp, valued as item minus
            ' discount. With IND_OPER required to be '0', the CASE's IND_OPER '1' branch never
            ' applies to these rows.
            query += " insert into #temp"
            query += " SELECT A170_CST_PIS, "
            query += " COL2 = (SUM(A170_VL_ITEM) - SUM(A170_VL_DESC))"
            query += " FROM Buffer_A100 WITH (NOLOCK) "
            query += " WHERE  Ano=" & Funcoes.aspas(CompetenciaFim)
            query += " AND    Mes=" & Funcoes.aspas(CompetenciaInicio)
            query += " AND    A170_CST_PIS IN ('70','71','72','73','74','75','98','99')"

            If Not Consolidado Then
                query += " AND    CaixaEntrada        =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
            End If
            query += " AND    COD_SIT = CASE  WHEN COD_SIT IN ('02','03') THEN '255'"
            query += "                        WHEN IND_OPER = '1' AND COD_SIT IN ('01','07') THEN '255' ELSE COD_SIT END"
            query += " AND    IND_OPER = '0'"
            query += " GROUP BY A170_CST_PIS"

            query += vbNewLine & vbNewLine
            ' Sums both sources per CST. The column keeps the C170_CST_PIS name given by the
            ' SELECT INTO, so the A170 codes are read under that name as well.
            query += "select C170_CST_PIS,  COL2 = SUM(COL2) from #temp"
            query += " GROUP BY C170_CST_PIS"

            obDOleDBCommand.CommandText = query
            DataReader = obDOleDBCommand.ExecuteReader

            While DataReader.Read
                Dim dr4 As TSPED_Relatorio.APUR_SUB04Row = CType(dtSub04.NewRow, TSPED_Relatorio.APUR_SUB04Row)
                'exibir apenas as sem credito 70 em diante
                For x As Integer = 0 To cmbCSTPis.Items.Count - 1
                    ' Each result row is labelled from the combo item whose value starts with its
                    ' CST; without a matching item, that CST is left out of the subreport.
                    If cmbCSTPis.Items.Item(x).GetValue.ToString.Substring(0, 2) = DataReader("C170_CST_PIS").ToString.Trim Then
                        dr4.COL1 = cmbCSTPis.Items.Item(x).GetText
                        dr4.COL2 = Format(Funcoes.MyVal(DataReader("COL2").ToString.Trim), "###,###,##0.00")
                        dtSub04.Rows.Add(dr4)
                    End If
                Next
            End While
            DataReader.Close()

            '=========================================================================================================================================
            'Consultas do dataSet principal
            '=========================================================================================================================================
            If Consolidado Then
                ' Consolidated mode reads the stored M200 data for the matrix and competence, and
                ' only the first row returned is used below.
                query = "SELECT"
                query += " m2.* FROM M200 m2 (NOLOCK)"
                query += " WHERE  CaixaEntradaMatriz  =" & Funcoes.aspas(CaixaEntradaMatriz)
                query += " AND    Ano                 =" & Funcoes.aspas(CompetenciaFim)
                query += " AND    Mes                 =" & Funcoes.aspas(CompetenciaInicio)

            Else
                ' For one establishment, #m200 is created empty with M200's columns (WHERE 1=2
                ' copies the structure only). It is filled with base values from M210 and F700 and
                ' then completed by successive UPDATEs. Their order matters: the owed
                ' non-cumulative amount must exist before the retention is placed, and both before
                ' the amounts due and the total are computed.
                query = " Select * into #m200 from M200 where 1=2"
                query += " declare	@VL_RET_NC decimal(12,2)"
                query += " insert	#m200 ("
                query += " 		Ano,"
                query += " 		Mes,"
                query += " 		CaixaEntrada,"
                query += " 		CaixaEntradaMatriz,"
                query += " 		VL_TOT_CONT_NC_PER,"
                query += " 		VL_TOT_CRED_DESC,"
                query += " 		VL_TOT_CRED_DESC_ANT,"
                query += " 		VL_TOT_CONT_NC_DEV,"
                query += " 		VL_RET_NC,"
                query += " 		VL_OUT_DED_NC,"
                query += " 		VL_CONT_NC_REC,"
                query += " 		VL_TOT_CONT_CUM_PER,"
                query += " 		VL_RET_CUM,"
                query += " 		VL_OUT_DED_CUM,"
                query += " 		VL_CONT_CUM_REC,"
                query += " 		VL_TOT_CONT_REC )"
                query += " select	Ano	= " & Funcoes.aspas(CompetenciaFim) & ","
                query += " 		Mes	= " & Funcoes.aspas(CompetenciaInicio) & ","
                query += " 		CaixaEntrada    		=" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento) & ","
                query += " 		CaixaEntradaMatriz		=" & Funcoes.aspas(CaixaEntradaMatriz) & ","
                ' The non-cumulative period amount sums VL_CONT_PER for the M210 codes in this
                ' list, and the cumulative one uses a second list. COD_CONT '32' appears in both,
                ' so its amount is counted on each side.
                query += " 		VL_TOT_CONT_NC_PER		= ( select isnull(sum(VL_CONT_PER),0) from M210 m (readpast)"
                query += " 									where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                query += " 									and		m.Ano					=" & Funcoes.aspas(CompetenciaFim)
                query += " 									and		m.Mes					= " & Funcoes.aspas(CompetenciaInicio)
                query += " 									and		m.COD_CONT	in ('01', '02', '03', '04', '32', '71') ),"
                query += " 		VL_TOT_CRED_DESC		= 0,"
                query += " 		VL_TOT_CRED_DESC_ANT	= 0,"
                query += " 		VL_TOT_CONT_NC_DEV		= 0,"
                query += " 		VL_RET_NC				= 0,"
                ' Other deductions come from F700, split by IND_NAT_DED: '0' goes to the
                ' non-cumulative side and '1' to the cumulative side.
                query += " 		VL_OUT_DED_NC			= (	select isnull(sum(VL_DED_PIS),0) from F700 m (readpast)	"
                query += " 									where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                query += " 									and		m.Ano					=" & Funcoes.aspas(CompetenciaFim)
                query += " 									and		m.Mes					= " & Funcoes.aspas(CompetenciaInicio)
                query += " 									AND		M.IND_NAT_DED	= '0' ),"
                query += " 		VL_CONT_NC_REC			= 0,"
                query += " 		VL_TOT_CONT_CUM_PER		= ( select isnull(sum(VL_CONT_PER),0) from M210 m (readpast)"
                query += " 									where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                query += " 									and		m.Ano					=" & Funcoes.aspas(CompetenciaFim)
                query += " 									and		m.Mes					= " & Funcoes.aspas(CompetenciaInicio)
                query += " 									and		m.COD_CONT	in ('31', '32', '51', '52', '53', '54', '72') ),"
                query += " 		VL_RET_CUM				= 0,"
                query += " 		VL_OUT_DED_CUM			= (	select isnull(sum(VL_DED_PIS),0) from F700 m (readpast)"
                query += " 									where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                query += " 									and		m.Ano					=" & Funcoes.aspas(CompetenciaFim)
                query += " 									and		m.Mes					= " & Funcoes.aspas(CompetenciaInicio)
                query += " 									AND		M.IND_NAT_DED	= '1' ),"
                query += " 		VL_CONT_CUM_REC			= 0,"
                query += " 		VL_TOT_CONT_REC			= 0"

                query += "	update	#m200 with (rowlock)"
                ' With both credit discounts fixed at 0, the owed non-cumulative amount equals the
                ' period amount, for example 5.000,00.
                query += "	set		VL_TOT_CONT_NC_DEV = ( VL_TOT_CONT_NC_PER - VL_TOT_CRED_DESC - VL_TOT_CRED_DESC_ANT )"

                ' The retention total adds F600 VL_RET_PIS and R1300F VL_RET_DED for the
                ' establishment and competence, each defaulting to 0 when absent.
                query += "	select	@VL_RET_NC	= (	select isnull(sum(VL_RET_PIS),0) from F600 m (readpast)	"
                query += " 								where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                query += " 								and		m.Ano					=" & Funcoes.aspas(CompetenciaFim)
                query += " 								and		m.Mes					= " & Funcoes.aspas(CompetenciaInicio) & ")"
                query += "						+"
                query += "						  (	select isnull(sum(VL_RET_DED),0) from R1300F m (readpast)"
                query += " 								where	m.CaixaEntrada          =" & Funcoes.aspas(CaixaEntradaSelecionadaParaDetalhamento)
                query += " 								and		m.Ano					=" & Funcoes.aspas(CompetenciaFim)
                query += " 								and		m.Mes					= " & Funcoes.aspas(CompetenciaInicio) & ")"

                query += "	update	#m200 with (rowlock)"
                ' The @VL_RET_NC total goes to the non-cumulative column when its base is positive,
                ' otherwise to the cumulative column when that base is positive. Any other case
                ' gets 0.
                query += "	set		VL_RET_NC	= case when VL_TOT_CONT_NC_DEV	> 0 then @VL_RET_NC else 0 end,"
                query += "			VL_RET_CUM	= case when VL_TOT_CONT_NC_DEV	<= 0 and VL_TOT_CONT_CUM_PER	> 0 then @VL_RET_NC else 0 end"

                query += "	update	#m200 with (rowlock)"
                ' A worked case: NC period 5.000,00, retention 300,00, other deductions 200,00,
                ' and a cumulative period of 1.000,00 with no deductions. This gives VL_RET_NC
                ' 300,00, VL_RET_CUM 0, NC due 4.500,00 and cumulative due 1.000,00. Negative
                ' results are kept as they are.
                query += "	set		VL_CONT_NC_REC	= ( VL_TOT_CONT_NC_DEV - VL_RET_NC - VL_OUT_DED_NC ),"
                query += "			VL_CONT_CUM_REC	= ( VL_TOT_CONT_CUM_PER - VL_RET_CUM - VL_OUT_DED_CUM )"

                query += "	update	#m200 with (rowlock)"
                ' The total due is 4.500,00 + 1.000,00 = 5.500,00 in the example above, and the
                ' final SELECT returns the single #m200 row.
                query += "	set		VL_TOT_CONT_REC	= ( VL_CONT_NC_REC +  VL_CONT_CUM_REC )"

                query += "	Select * from #m200"

            End If

            obDOleDBCommand.CommandText = query
            DataReader = obDOleDBCommand.ExecuteReader

            Dim dtAPUR As New TSPED_Relatorio.APURDataTable
            dtAPUR.Namespace = "APUR"

            ' Only the first row is read; when there is no row, the "0,00" defaults stay in place.
            If DataReader.Read Then
                VL_TOT_CONT_NC_PER = Format(Funcoes.MyVal(DataReader("VL_TOT_CONT_NC_PER").ToString.Trim), "###,###,##0.00")
                VL_TOT_CRED_DESC = Format(Funcoes.MyVal(DataReader("VL_TOT_CRED_DESC").ToString.Trim), "###,###,##0.00")
                VL_TOT_CRED_DESC_ANT = Format(Funcoes.MyVal(DataReader("VL_TOT_CRED_DESC_ANT").ToString.Trim), "###,###,##0.00")
                VL_TOT_CONT_NC_DEV = Format(Funcoes.MyVal(DataReader("VL_TOT_CONT_NC_DEV").ToString.Trim), "###,###,##0.00")
                VL_RET_NC = Format(Funcoes.MyVal(DataReader("VL_RET_NC").ToString.Trim), "###,###,##0.00")
                VL_OUT_DED_NC = Format(Funcoes.MyVal(DataReader("VL_OUT_DED_NC").ToString.Trim), "###,###,##0.00")
                VL_CONT_NC_REC = Format(Funcoes.MyVal(DataReader("VL_CONT_NC_REC").ToString.Trim), "###,###,##0.00")
                VL_TOT_CONT_CUM_PER = Format(Funcoes.MyVal(DataReader("VL_TOT_CONT_CUM_PER").ToString.Trim), "###,###,##0.00")
                VL_RET_CUM = Format(Funcoes.MyVal(DataReader("VL_RET_CUM").ToString.Trim), "###,###,##0.00")
                VL_OUT_DED_CUM = Format(Funcoes.MyVal(DataReader("VL_OUT_DED_CUM").ToString.Trim), "###,###,##0.00")
                VL_CONT_CUM_REC = Format(Funcoes.MyVal(DataReader("VL_CONT_CUM_REC").ToString.Trim), "###,###,##0.00")
                VL_TOT_CONT_REC = Format(Funcoes.MyVal(DataReader("VL_TOT_CONT_REC").ToString.Trim), "###,###,##0.00")
            End If
            DataReader.Close()

            ' The summary table gets exactly one row, built from the display strings above.
            Dim dr1 As TSPED_Relatorio.APURRow = CType(dtAPUR.NewRow, TSPED_Relatorio.APURRow)
            dr1.COL01 = VL_TOT_CONT_NC_PER
            dr1.COL02 = VL_TOT_CRED_DESC
            dr1.COL03 = VL_TOT_CRED_DESC_ANT
            dr1.COL04 = VL_TOT_CONT_NC_DEV
            dr1.COL05 = VL_RET_NC
            dr1.COL06 = VL_OUT_DED_NC
            dr1.COL07 = VL_CONT_NC_REC
            dr1.COL08 = VL_TOT_CONT_CUM_PER
            dr1.COL09 = VL_RET_CUM
            dr1.COL10 = VL_OUT_DED_CUM
            dr1.COL11 = VL_CONT_CUM_REC
            dr1.COL12 = VL_TOT_CONT_REC
            dr1.COL13 = VL_TOT_CRED_DISP
            dr1.Consolidado = "S"
            dtAPUR.Rows.Add(dr1)

            Me.Cursor = Cursors.WaitCursor

            'Preenche o DataSet do Relatório
            Dim dsApur As New DataSet
            ' Each typed table goes into a separate DataSet, so each subreport is bound to a
            ' DataSet holding only its own table.
            Dim dsApur_SUB01 As New DataSet
            Dim ds_SUB02 As New DataSet
            Dim ds_SUB02_02 As New DataSet
            Dim ds_SUB03 As New DataSet
            Dim ds_SUB04 As New DataSet
            Dim ds_SUB05 As New DataSet
            Dim dsTax As New DataSet

            dsApur.Tables.Add(dtAPUR)
            dsApur_SUB01.Tables.Add(dtSub01)
            ds_SUB02.Tables.Add(dtSub02)
            ds_SUB02_02.Tables.Add(dtSub02_02)
            ds_SUB03.Tables.Add(dtSub03)
            ds_SUB04.Tables.Add(dtSub04)
            ds_SUB05.Tables.Add(dtSub05)
            'Detalhamento ExclusaoICMS
            dsTax.Tables.Add(dtSub01_ExclusaoICMS)

            Dim rptpisundemix As New rpt_Apuracao_Novo
            Dim rptpisundemix_ExclusaoICMS As New TORROREXFuncoes.rpt_Apuracao_Com_ExclusaoICMS

            ' Subreports are looked up by name, so these strings must match the subreport names
            ' defined in rpt_Apuracao_Novo.
            rptpisundemix.SetDataSource(dsApur)
            rptpisundemix.Subreports("rpt_ApuracaoSUB01_Tributadas_Ajuste_BC").SetDataSource(dsApur_SUB01)
            ' Both SUB01 subreports are bound to the same DataSet, so the adjustment layout and
            ' the taxed layout show the same rows.
            rptpisundemix.Subreports("rpt_ApuracaoSUB01_Tributadas").SetDataSource(dsApur_SUB01)
            rptpisundemix.Subreports("rpt_ApuracaoSUB02_NaoTributadas").SetDataSource(ds_SUB02)
            rptpisundemix.Subreports("rpt_ApuracaoSUB02_Outras").SetDataSource(ds_SUB02_02)
            rptpisundemix.Subreports("rpt_ApuracaoSUB03_Compras").SetDataSource(ds_SUB03)
            rptpisundemix.Subreports("rpt_ApuracaoSUB04_ComprasSemCredito").SetDataSource(ds_SUB04)
            rptpisundemix.Subreports("rpt_ApuracaoSUB05_SaldoTransportar").SetDataSource(ds_SUB05)
            'Detalhamento ExclusaoICMS
            rptpisundemix_ExclusaoICMS.SetDataSource(dsApur)
            ' The ICMS-exclusion report gets the same bindings as the standard one, plus two
            ' subreports fed from dsTax, the Buffer_Deb-based table.
            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB01_Tributadas_Ajuste_BC").SetDataSource(dsApur_SUB01)
            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB01_Tributadas").SetDataSource(dsApur_SUB01)
            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB02_NaoTributadas").SetDataSource(ds_SUB02)
            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB02_Outras").SetDataSource(ds_SUB02_02)
            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB03_Compras").SetDataSource(ds_SUB03)
            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB04_ComprasSemCredito").SetDataSource(ds_SUB04)
            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB05_SaldoTransportar").SetDataSource(ds_SUB05)

            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB01_Tributadas_Ajuste_BC_ExclusaoICMS").SetDataSource(dsTax)
            rptpisundemix_ExclusaoICMS.Subreports("rpt_ApuracaoSUB01_Tributadas_ExclusaoICMS").SetDataSource(dsTax)

            If Consolidado Then
                ' IIf evaluates both branches and returns an Object. The text shown is the
                ' selected establishment when one is set, otherwise CaixaEntradaCNPJ.
                Dim CaixaEntradaTexto As String = IIf(CaixaEntradaSelecionadaParaDetalhamento <> "", CaixaEntradaSelecionadaParaDetalhamento, CaixaEntradaCNPJ)
                rptpisundemix.DataDefinition.FormulaFields.Item("Texto").Text = "'1 - APURAÇÃO PIS CONSOLIDADO'"
                ' Formula text must be a Crystal string literal, so the value is wrapped in single
                ' quotes and apostrophes are removed from the name. RegimeTributario "P" appends "
                ' - ( Cumulativo ) "; any other value appends " ( Não Cumulativo ) ".
                rptpisundemix.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaTexto & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")" & IIf(RegimeTributario = "P", " - ( Cumulativo ) ", " ( Não Cumulativo ) ") & "'"
            Else
                ' The name comes from the dropdown item whose first 14 characters equal the
                ' selected CaixaEntrada, read from character 16 onward so the 15th is skipped. It
                ' is written into the form's NomeCaixaEntrada and persists after this handler;
                ' with no match, the previous name stays.
                For i As Integer = 0 To btnCaixasEntradas.DropDownItems.Count - 1
                    If Mid$(btnCaixasEntradas.DropDownItems.Item(i).Text, 1, 14) = CaixaEntradaSelecionadaParaDetalhamento Then
                        NomeCaixaEntrada = Mid$(btnCaixasEntradas.DropDownItems.Item(i).Text, 16)
                        Exit For
                    End If
                Next

                rptpisundemix.DataDefinition.FormulaFields.Item("Texto").Text = "'1 - APURAÇÃO PIS'"
                rptpisundemix.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaSelecionadaParaDetalhamento & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")" & IIf(RegimeTributario = "P", " - ( Cumulativo ) ", " ( Não Cumulativo ) ") & "'"
            End If

            ' The competence heading is the month string and the year string joined by a slash.
            rptpisundemix.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & CompetenciaInicio & "/" & CompetenciaFim & "'"

            If Consolidado Then
                Dim CaixaEntradaTexto As String = IIf(CaixaEntradaSelecionadaParaDetalhamento <> "", CaixaEntradaSelecionadaParaDetalhamento, CaixaEntradaCNPJ)
                rptpisundemix_ExclusaoICMS.DataDefinition.FormulaFields.Item("Texto").Text = "'1 - APURAÇÃO PIS CONSOLIDADO'"
                rptpisundemix_ExclusaoICMS.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaTexto & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")" & IIf(RegimeTributario = "P", " - ( Cumulativo ) ", " ( Não Cumulativo ) ") & "'"
            Else
                ' The same lookup is repeated for the second report, over the same items, so it
                ' finds the same name.
                For i As Integer = 0 To btnCaixasEntradas.DropDownItems.Count - 1
                    If Mid$(btnCaixasEntradas.DropDownItems.Item(i).Text, 1, 14) = CaixaEntradaSelecionadaParaDetalhamento Then
                        NomeCaixaEntrada = Mid$(btnCaixasEntradas.DropDownItems.Item(i).Text, 16)
                        Exit For
                    End If
                Next

                rptpisundemix_ExclusaoICMS.DataDefinition.FormulaFields.Item("Texto").Text = "'1 - APURAÇÃO PIS'"
                rptpisundemix_ExclusaoICMS.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & CaixaEntradaSelecionadaParaDetalhamento & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")" & IIf(RegimeTributario = "P", " - ( Cumulativo ) ", " ( Não Cumulativo ) ") & "'"
            End If

            rptpisundemix_ExclusaoICMS.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & CompetenciaInicio & "/" & CompetenciaFim & "'"

            ' Both reports are fully built, but the viewer receives only one: the ICMS-exclusion
            ' version when TemExclusaoICMS is set, otherwise the standard one.
            Dim md As New rptViewer

            md.rptDocument = rptpisundemix
            If TemExclusaoICMS Then
                md.rptDocument = rptpisundemix_ExclusaoICMS
            End If
            ' ShowDialog blocks until the viewer closes; only then are the viewer and both report
            ' documents released.
            md.ShowDialog()
            md.Dispose()
            rptpisundemix.Close()
            rptpisundemix.Dispose()
            rptpisundemix_ExclusaoICMS.Close()
            rptpisundemix_ExclusaoICMS.Dispose()

            Me.Cursor = Cursors.Default
        Catch ex As OleDbException
            ' Database errors get a prefixed message and any other exception its plain message.
            ' Exit Sub here still runs Finally.
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            ' Runs on every path, including the early returns from the Catch blocks, so the cursor
            ' is restored and an open connection is closed even after a failure.
            Me.Cursor = Cursors.Default
            If OBDOLEDB.State = ConnectionState.Open Then
                OBDOLEDB.Close()
            End If
        End Try

    End Sub

End Class
