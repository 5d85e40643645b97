' Computes rural-producer contribution amounts for one month across the entry boxes picked in
' lstCaixasEntrada, then shows them in dtg, exports them to Excel through dgvNotasExcel, or prints
' the rows already in dtg. Load fills the box list and the competence date. The refresh and export
' handlers run the same pipeline on the shared DB/cmd pair: for each selected box they call
' Funcoes.CalculaSaldoProdutorRural, then append grouped R1400 rows to the session temp table
' #TempCalc; after the loop they post-process that table and read it back. Printing reads dtg, so
' it only has rows after a refresh. The REINF flag changes the list source, the date source, and
' whether an R2055REINF status column is added.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Public Class TORROREXProdutorRuralConsolidado
    ''' <summary>
    ''' Shared helper instance used for the tax flags, list population, Funcoes.aspas, the per-box
    ''' balance calculation and the Excel export.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public TSPED As String = "N"

    ''' <summary>
    ''' Box the form was opened for; the caller sets it. Load checks it against
    ''' CaixaEntradaBaseRelacionaProduto and passes it to the list population. The report header
    ''' also uses it. Inside the refresh and export loops a local of the same name hides this field.
    ''' </summary>
    Public CaixaEntrada As String = ""
    ''' <summary>
    ''' These private flags, like CaixaEntradaBaseRelacionaProduto, are passed to
    ''' RecuperaFlagsTributarias in Load.
    ''' </summary>
    Private RegimeTributario As String = ""
    Private UF As String = ""
    Private RegimeEspecialICMS As String = ""
    Private RegimeEspecialICMSDePara As String = ""
    Private RegimeEspecialICMS2 As String = ""
    Private RegimeBenefEspICMS As String = ""
    Private CodContribuicao As String = ""
    Private VincularCaixaEntradaProdutosCB As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' Used to read the tax flags, passed to CalculaSaldoProdutorRural, and used as the connection
    ''' string of DB, so #TempCalc and R2055REINF are resolved in that database.
    ''' </summary>
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    ''' <summary>
    ''' "S" switches the form to REINF mode. Load skips the box check, lists boxes through
    ''' PopulaTabelaBasesGrupoEconomicoREINF and takes the competence from MesREINF/AnoREINF. The
    ''' refresh adds the REINF column, and ckbIntegrados is shown.
    ''' </summary>
    Public REINF As String = ""
    Public AnoREINF As String = ""
    Public MesREINF As String = ""
    ''' <summary>
    ''' Has no initial value. When it is non-blank, Load requires CaixaEntrada to equal it outside
    ''' REINF mode.
    ''' </summary>
    Dim CaixaEntradaBaseRelacionaProduto As String
    Dim ConnectionStringSPEDOrigem As String = ""
    ''' <summary>
    ''' Economic group passed to both list-population calls in Load.
    ''' </summary>
    Public GrupoEconomico As String = ""
    Public MySettingsValidaNCM As String = ""
    Dim UsarBaseFisicaSPED As Boolean = False
    Public UsuarioLogin As String = ""
    ''' <summary>
    ''' A single connection serves the refresh and the export. #TempCalc belongs to this
    ''' connection's session, so its create, inserts, updates and final select must all go through
    ''' cmd while DB stays open. Each handler closes DB in its Finally block.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim Adapter As New OleDb.OleDbDataAdapter
    Dim DataSet As New DataSet
    ''' <summary>
    ''' Replaced with a new DataSet at the start of each run, so Fill does not add rows to an
    ''' earlier result. The grid keeps its old binding until the new Fill succeeds.
    ''' </summary>
    Dim dtExibicao As New DataSet
    ''' <summary>
    ''' Filled in Load. Its Nome, NomeDatabaseSPED and Identificacao columns become the fixed-width
    ''' list items.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Loads the tax flags, applies the box check outside REINF mode, builds the list of group
    ''' boxes and sets the default competence month.
    ''' </summary>
    Private Sub TORROREXProdutorRuralConsolidado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ConsiderarTagNCM4Digitos As String = ""
        Dim CFOPsQueIdentificamProdutorRural As String = ""

        Funcoes.RecuperaFlagsTributarias(MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada, RegimeTributario, CFOPsQueIdentificamProdutorRural, UF, CaixaEntradaBaseRelacionaProduto, ConsiderarTagNCM4Digitos, RegimeEspecialICMS, RegimeEspecialICMSDePara, RegimeEspecialICMS2, RegimeBenefEspICMS, CodContribuicao, False, VincularCaixaEntradaProdutosCB)

        If REINF <> "S" Then
            ' Because VB's And evaluates both sides, Trim runs even when the boxes match. The
            ' field must therefore already hold a string after RecuperaFlagsTributarias runs.
            If CaixaEntradaBaseRelacionaProduto.Trim.Length <> 0 And CaixaEntrada <> CaixaEntradaBaseRelacionaProduto Then
                MsgBox("Caixa de Entrada Selecionada Não é a Caixa de Entrada (" & CaixaEntradaBaseRelacionaProduto & "). Não é possível Prosseguir!", MsgBoxStyle.Critical, "MENSAGEM")
                Me.Close()
            End If
        End If

        Dim i As Integer
        ckbIntegrados.Visible = False
        lstCaixasEntrada.Items.Clear()

        ' In REINF mode the middle list field is Diversos.IDCentralizador for every row. Refresh
        ' later reads that field as the database name.
        If REINF = "S" Then
            ckbIntegrados.Visible = True
            Funcoes.PopulaTabelaBasesGrupoEconomicoREINF(Diversos.ConnectionStringDB, Funcoes.aspas(CaixaEntrada), GrupoEconomico, dt)
            For i = 0 To dt.Rows.Count - 1
                ' Fields are padded with spaces and cut by Mid. The name takes chars 1-40, "-" is
                ' at 41, the second field is 42-61, "-" is at 62, and Identificacao is 63-82. A
                ' 25-char identifier is truncated to its first 20 chars.
                lstCaixasEntrada.Items.Add(Mid(dt.Rows(i)("Nome").ToString & Space(40), 1, 40) & "-" & Mid(Diversos.IDCentralizador & Space(20), 1, 20) & "-" & Mid(dt.Rows(i)("Identificacao").ToString & Space(20), 1, 20))
            Next
        Else
            ' Outside REINF mode the list comes from ConnectionStringDB2, and the middle field is
            ' the box's NomeDatabaseSPED.
            Funcoes.PopulaTabelaBasesGrupoEconomico(Diversos.ConnectionStringDB2, Funcoes.aspas(CaixaEntrada), GrupoEconomico, dt)
            For i = 0 To dt.Rows.Count - 1
                lstCaixasEntrada.Items.Add(Mid(dt.Rows(i)("Nome").ToString & Space(40), 1, 40) & "-" & Mid(dt.Rows(i)("NomeDatabaseSPED").ToString & Space(20), 1, 20) & "-" & Mid(dt.Rows(i)("Identificacao").ToString & Space(20), 1, 20))
            Next
        End If
        ' The string is built day first, for example "01/" + month + "/" + year, so CDate gives
        ' the first of the current month only under a day-first culture.
        txtCompetencia.Value = CDate("01/" + CStr(Now.Month) + "/" + CStr(Now.Year))

        If REINF = "S" Then
            ' MesREINF and AnoREINF must together form a valid day-first date. Load has no Try, so
            ' a bad value throws here.
            txtCompetencia.Value = CDate("01/" + MesREINF + "/" + AnoREINF)
        End If

        lblProgresso.Text = ""
        lblProgresso.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0

    End Sub
    ''' <summary>
    ''' Builds the consolidated grid. Each selected box is computed and appended to #TempCalc. After
    ''' the loop the net and clamp updates run, REINF status is optionally added, and the table is
    ''' bound to dtg with headers and formats.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim sql As String = ""
        If lstCaixasEntrada.SelectedItems.Count = 0 Then
            MsgBox("Nenhuma Caixa de Entrada Selecionada.", MsgBoxStyle.Exclamation, "ERRO")
            Exit Sub
        End If

        Dim ReprocessaSaldos As Boolean = False

        ' The answer only sets the ReprocessaSaldos argument of CalculaSaldoProdutorRural. The SQL
        ' below always reads VL_DEVOLUCAO.
        If MsgBox("Deseja incluir as devoluções? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
            ReprocessaSaldos = True
        End If

        lblProgresso.Text = ""
        lblProgresso.Visible = True
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ' The bar runs from 0 to count-1, so Value = i reaches Maximum on the last box. With one
        ' box selected, both are 0.
        ProgressBar1.Maximum = lstCaixasEntrada.SelectedItems.Count - 1
        dtg.Enabled = False

        Try
            dtExibicao = New DataSet
            Dim ANo, Mes As String
            Dim i As Integer
            DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Connection = DB
            ' A timeout of 0 lets the grouped queries and updates wait with no limit.
            cmd.CommandTimeout = 0

            For i = 0 To lstCaixasEntrada.SelectedItems.Count - 1
                lblProgresso.Text = "Buscando de: " & lstCaixasEntrada.SelectedItems(i).ToString
                ProgressBar1.Value = i
                ' Lets the label and bar repaint between boxes. It also processes other pending UI
                ' input while the loop runs.
                Application.DoEvents()

                ' ANo and Mes are zero-padded, for example March gives "03", and are passed only
                ' to CalculaSaldoProdutorRural. The SQL filters below use CStr(Month) unpadded,
                ' which gives "3".
                ANo = Format(Val(txtCompetencia.Value.Year), "0000")
                Mes = Format(Val(txtCompetencia.Value.Month), "00")

                ' Each list item is built in Load as three padded fields joined by "-": name (40),
                ' database (20), Identificacao (20). The database and the box are read by position,
                ' so a hyphen in the name does not shift them.
                Dim DateBaseSped As String = Mid(lstCaixasEntrada.SelectedItems(i).ToString, 42, 20).Trim
                Dim CaixaEntrada As String = Mid(lstCaixasEntrada.SelectedItems(i).ToString, 63, 20).Trim

                ' Runs for this box and period before the INSERT below reads the box's R1400 rows
                ' for the same year and month.
                Funcoes.CalculaSaldoProdutorRural(DateBaseSped, CaixaEntrada, MySettingsConnectionStringCENTRALIZADOR, ANo, Mes, ReprocessaSaldos)

                ' The first box creates #TempCalc with SELECT INTO and WHERE 1 = 0. This copies
                ' column names and types from the expressions but no rows. Later boxes only insert
                ' into it.
                If i = 0 Then
                    sql = "  SELECT "
                    sql += "  CaixaEntrada = r.CaixaEntrada + ' - ' + e.Nome, "
                    sql += "  Nome,"
                    sql += "  COD_ITEM, "
                    sql += "  CPFProdutorRural, "
                    sql += "  RazaoSocial, "
                    sql += "  VL_ENTRADA = convert(decimal(12, 2), '0.00'),"
                    sql += "  ValorItem = convert(decimal(12, 2), '0.00'),"
                    sql += "  VL_DEVOLUCAO = convert(decimal(12, 2), '0.00'),"
                    sql += "  VL_SLD_ANTERIOR = convert(decimal(12, 2), '0.00'),"
                    sql += "  VL_SLD_PERIODO = convert(decimal(12, 2), '0.00'),"
                    sql += "  VALOR_DEVOLUCAO  = convert(decimal(12, 2), '0.00'),"
                    sql += "  VALOR = convert(decimal(12, 2), '0.00'),"
                    ' This literal types ALIQUOTA as a 3-char varchar. The '1,5' and '0,2'
                    ' inserted later both fit.
                    sql += "  ALIQUOTA = '1,5',"
                    sql += "  VALORCALCULADO = convert(decimal(12, 2), '0.00'),"
                    sql += "	ALIQUOTA_INSS = Convert(varchar(10),'1,2'),"
                    sql += "	VALORCALCULADO_INSS = convert(decimal(12, 2), '0.00'),"
                    sql += "	ALIQUOTA_RAT = Convert(varchar(10),'0,1'),"
                    sql += "	VALORCALCULADO_RAT = convert(decimal(12, 2), '0.00'),"
                    sql += "	ALIQUOTA_SENAR = Convert(varchar(10),'0,2'),"
                    sql += "	VALORCALCULADO_SENAR = convert(decimal(12, 2), '0.00')"
                    sql += "  INTO	#TempCalc"
                    ' The first selected box's database supplies the column types of CaixaEntrada,
                    ' Nome, COD_ITEM, CPFProdutorRural and RazaoSocial.
                    sql += "  FROM [" & DateBaseSped & "].dbo.R1400 r (NOLOCK), [" & DateBaseSped & "].dbo.Participante p (NOLOCK), [" & DateBaseSped & "].dbo.TORROREXCaixaEntrada e (NOLOCK)"
                    sql += "  WHERE 1 = 0"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()


                End If
                ' INSERT without a column list matches by position. The select list must stay in
                ' the same order and count as the creation query above.
                sql = "   INSERT INTO #TempCalc"

                sql += " SELECT "
                sql += "      CaixaEntrada = r.CaixaEntrada + ' - ' + e.Nome, "
                sql += "      e.Nome,"
                sql += "	   r.COD_ITEM, "
                sql += "	   p.CPFProdutorRural,"
                sql += "	   p.RazaoSocial,"
                sql += "	   sum(r.VL_ENTRADA) VL_ENTRADA,"
                sql += "	   sum(r.ValorItem) ValorItem,"
                sql += "	   sum(r.VL_DEVOLUCAO) VL_DEVOLUCAO,"
                sql += "	   sum(r.VL_SLD_ANTERIOR) VL_SLD_ANTERIOR,"
                sql += "	   sum(r.VL_SLD_PERIODO) VL_SLD_PERIODO, "
                ' Inserted as 0 and filled for all rows by the update after the loop.
                sql += "      VALOR_DEVOLUCAO  = convert(decimal(12, 2), '0.00'),"
                sql += "	   sum(r.VALOR) VALOR,"

                ' ISNULL treats a missing flag as 'N'. Worked for sum(ValorItem) = 1000.00 without
                ' the flag: VALORCALCULADO 15.00, INSS 12.00, RAT 1.00, SENAR 2.00, so 12 + 1 + 2
                ' = 15. With the flag 'S': VALORCALCULADO 2.00, INSS 0, RAT 0, SENAR 2.00.
                sql += "	   ALIQUOTA = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN Convert(varchar(10),'0,2') ELSE Convert(varchar(10),'1,5') END,"
                sql += "	   VALORCALCULADO = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN CONVERT(DECIMAL(12,2),sum(ValorItem) * (0.2/100)) ELSE CONVERT(DECIMAL(12,2),sum(ValorItem) * (1.5/100)) END,"

                sql += "	   ALIQUOTA_INSS = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN Convert(varchar(10),'0,0') ELSE Convert(varchar(10),'1,2') END,"
                sql += "	   VALORCALCULADO_INSS = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN CONVERT(DECIMAL(12,2),0) ELSE CONVERT(DECIMAL(12,2),sum(ValorItem) * (1.2/100)) END,"
                sql += "	   ALIQUOTA_RAT = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN Convert(varchar(10),'0,0') ELSE Convert(varchar(10),'0,1') END,"
                sql += "	   VALORCALCULADO_RAT = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN CONVERT(DECIMAL(12,2),0) ELSE CONVERT(DECIMAL(12,2),sum(ValorItem) * (0.1/100)) END,"
                sql += "	   ALIQUOTA_SENAR = Convert(varchar(10),'0,2'),"
                ' SENAR is 0.2% of sum(ValorItem) for every producer, whatever the flag.
                sql += "	   VALORCALCULADO_SENAR = CONVERT(DECIMAL(12,2),sum(ValorItem) * (0.2/100))"
                sql += "  FROM [" & DateBaseSped & "].dbo.R1400 r (NOLOCK), [" & DateBaseSped & "].dbo.Participante p (NOLOCK), [" & DateBaseSped & "].dbo.TORROREXCaixaEntrada e (NOLOCK)"
                ' The participant is joined on its cnpjcpf equal to R1400's COD_ITEM. The box row
                ' in TORROREXCaixaEntrada, joined by Identificacao, supplies Nome. Only P_RURAL
                ' rows of the chosen box, year and month are summed.
                sql += " WHERE	r.COD_ITEM = p.cnpjcpf"
                sql += " And	r.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                sql += " And	r.CaixaEntrada = e.Identificacao"
                sql += " AND Ano	= " & Funcoes.aspas(CStr(txtCompetencia.Value.Year))
                sql += " AND Mes	= " & Funcoes.aspas(CStr(txtCompetencia.Value.Month))
                sql += " AND MUN = 'P_RURAL'"
                ' The flag is in the GROUP BY so the CASE expressions can read it. Each distinct
                ' box, item, participant name, CPF and flag gives one summed row.
                sql += " GROUP BY r.ANo, r.mes, r.caixaentrada, r.cod_item, r.mun,p.razaosocial,r.CaixaEntrada, e.Nome, p.CPFProdutorRural, p.ProdutorRuralRecolhimentoFunrural "
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            Next

            ' Runs once after all boxes, covering every row. For example, VL_ENTRADA 1000.00 with
            ' VL_DEVOLUCAO 200.00 gives VALOR_DEVOLUCAO 800.00.
            sql = "Update #TempCalc"
            sql += " Set VALOR_DEVOLUCAO = VL_ENTRADA - VL_DEVOLUCAO"
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            ' A negative sum(ValorItem) yields negative amounts, which are set to 0 here. For
            ' example, -100.00 at 1.5% gives -1.50, which becomes 0.
            sql = "UPDATE #TempCalc SET VALORCALCULADO		    = Case when VALORCALCULADO		 < 0 then 0 else VALORCALCULADO end,"
            sql += " 			    VALORCALCULADO_INSS	    = Case when VALORCALCULADO_INSS  < 0 then 0 else VALORCALCULADO_INSS end,"
            sql += " 			    VALORCALCULADO_RAT	    = Case when VALORCALCULADO_RAT	 < 0 then 0 else VALORCALCULADO_RAT end,"
            sql += " 			    VALORCALCULADO_SENAR	= Case when VALORCALCULADO_SENAR < 0 then 0 else VALORCALCULADO_SENAR end"
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            If REINF = "S" Then
                ' The column is added only after all positional inserts, so it does not break the
                ' INSERT column match.
                sql = "ALTER TABLE #TempCalc"
                sql += " ADD REINF CHAR(3) NULL"
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()

                ' The first 14 chars of the combined "box - name" text are compared with
                ' R2055REINF.CaixaEntrada. This matches when the box identifier is 14 chars long.
                ' Any matching row for that CPF, year and month gives 'SIM', otherwise 'NÃO'.
                sql = "UPDATE #TempCalc SET REINF = (SELECT case when count(*) = 0 then 'NÃO' ELSE 'SIM' END "
                sql += " FROM R2055REINF reinf "
                sql += " where reinf.CaixaEntrada = SUBSTRING(#TempCalc.CaixaEntrada,1,14) "
                sql += " and reinf.nrInscProd = #TempCalc.CPFProdutorRural"
                sql += " AND reinf.Ano	= " & Funcoes.aspas(CStr(txtCompetencia.Value.Year))
                sql += " AND reinf.Mes	= " & Funcoes.aspas(CStr(txtCompetencia.Value.Month)) & ")"
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()

                ' REINF is listed first and again through *. The duplicate comes back named
                ' REINF1, which is hidden below.
                sql = "select REINF, *"
                sql += " from	#TempCalc "
                ' When checked, only producers with no R2055REINF row for the period are shown.
                If ckbIntegrados.Checked = True Then
                    sql += " where REINF = 'NÃO'"
                End If
                sql += " order by Nome, COD_ITEM, RazaoSocial"
            Else
                sql = "select *"
                sql += " from	#TempCalc "
                sql += " order by Nome, COD_ITEM, RazaoSocial"
            End If

            cmd.CommandText = sql
            Adapter.SelectCommand = cmd
            Adapter.Fill(dtExibicao, "dtExibicao")
            dtg.DataSource = dtExibicao
            dtg.DataMember = "dtExibicao"
            ' Columns are looked up by the SQL aliases, so renaming an alias in the queries
            ' requires the same change here and in the print handler.
            dtg.Columns("CaixaEntrada").HeaderText = "Caixa de Entrada"
            dtg.Columns("Nome").HeaderText = "Loja"
            dtg.Columns("Nome").Visible = False
            dtg.Columns("COD_ITEM").HeaderText = "Participante"
            dtg.Columns("CPFProdutorRural").HeaderText = "CPF do Produtor Rural"
            dtg.Columns("RazaoSocial").HeaderText = "Razão Social"
            dtg.Columns("VL_ENTRADA").HeaderText = "Valor total da Nota"
            dtg.Columns("VL_ENTRADA").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("ValorItem").HeaderText = "Valor Total do Item "
            dtg.Columns("ValorItem").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("VL_DEVOLUCAO").HeaderText = "Valor de Devolução"
            dtg.Columns("VL_DEVOLUCAO").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("VL_SLD_ANTERIOR").HeaderText = "Valor de Saldo Anterior"
            dtg.Columns("VL_SLD_ANTERIOR").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("VL_SLD_PERIODO").HeaderText = "Valor de Saldo do Período"
            dtg.Columns("VL_SLD_PERIODO").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("VALOR_DEVOLUCAO").HeaderText = "Valor Total da Nota (Total Nota - Devolução)"
            dtg.Columns("VALOR_DEVOLUCAO").DefaultCellStyle.Format = "###,###,##0.00"


            dtg.Columns("VALOR").HeaderText = "Valor Liquido (Valor Item - Devolução)"
            dtg.Columns("VALOR").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("ALIQUOTA").HeaderText = "Alíquota"
            dtg.Columns("ALIQUOTA").DefaultCellStyle.Format = "###,###,##0.00"
            ' These rate columns stay in the data but are hidden from the user.
            dtg.Columns("ALIQUOTA_INSS").Visible = False
            dtg.Columns("ALIQUOTA_RAT").Visible = False
            dtg.Columns("ALIQUOTA_SENAR").Visible = False
            dtg.Columns("VALORCALCULADO").HeaderText = "Valor Calculado"
            dtg.Columns("VALORCALCULADO").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("VALORCALCULADO_INSS").HeaderText = "Valor da Contribuição INSS 1,2%"
            dtg.Columns("VALORCALCULADO_INSS").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("VALORCALCULADO_RAT").HeaderText = "Valor da Contribuição RAT 0,1%"
            dtg.Columns("VALORCALCULADO_RAT").DefaultCellStyle.Format = "###,###,##0.00"
            dtg.Columns("VALORCALCULADO_SENAR").HeaderText = "Valor da Contribuição SENAR 0,2%"
            dtg.Columns("VALORCALCULADO_SENAR").DefaultCellStyle.Format = "###,###,##0.00"

            ' Null cells, such as a SUM over nulls, display as blank.
            dtg.DefaultCellStyle.NullValue = ""
            If REINF = "S" Then
                dtg.Columns("REINF1").Visible = False
                ' REINF is the first column, so freezing it keeps the status visible while
                ' scrolling horizontally.
                dtg.Columns("REINF").Frozen = True
                dtg.Columns("REINF").DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)
            End If

            dtg.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            dtg.AllowUserToAddRows = False
            dtg.AllowUserToDeleteRows = False
            dtg.AllowUserToResizeColumns = True
            dtg.AllowUserToResizeRows = False
            dtg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            Dim Estilo As New DataGridViewCellStyle
            Estilo.BackColor = Color.FromArgb(216, 228, 248)
            dtg.AlternatingRowsDefaultCellStyle = Estilo
            dtg.MultiSelect = True
            ' Cells stay editable, and the print handler reads cell values. Edits made in the grid
            ' therefore appear in the report.
            dtg.ReadOnly = False
            dtg.SelectionMode = DataGridViewSelectionMode.CellSelect
            dtg.RowHeadersVisible = False
        Catch ex As Exception
            ' Any failure in the loop or queries ends the run with a message. dtg stays bound to
            ' the previous result, because the new DataSet is bound only after Fill succeeds.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERRO")
        Finally
            ' Closes the connection that holds #TempCalc and restores the progress controls and
            ' grid for the next run.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            lblProgresso.Text = ""
            lblProgresso.Visible = False
            ProgressBar1.Visible = False
            ProgressBar1.Value = 0
            dtg.Enabled = True

        End Try
    End Sub

    ''' <summary>
    ''' Repeats the refresh pipeline without the REINF column, binds the result to dgvNotasExcel
    ''' with two-line headers, and hands that grid to Funcoes.ExportToExcel.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim sql As String = ""

        If MsgBox("Dependendo do Numero de Linhas x Colunas Esta Operação Pode Levar Algum Tempo." & vbNewLine & vbNewLine & "Exportar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        If lstCaixasEntrada.SelectedItems.Count = 0 Then
            MsgBox("Nenhuma Caixa de Entrada Selecionada.", MsgBoxStyle.Exclamation, "ERRO")
            Exit Sub
        End If

        Dim ReprocessaSaldos As Boolean = False

        If MsgBox("Deseja incluir as devoluções? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.Yes Then
            ReprocessaSaldos = True
        End If

        lblProgresso.Text = ""
        lblProgresso.Visible = True
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = lstCaixasEntrada.SelectedItems.Count - 1
        dtg.Enabled = False

        Try
            dtExibicao = New DataSet
            Dim ANo, Mes As String
            Dim i As Integer
            DB.ConnectionString = MySettingsConnectionStringCENTRALIZADOR

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If
            cmd.Connection = DB
            cmd.CommandTimeout = 0

            For i = 0 To lstCaixasEntrada.SelectedItems.Count - 1
                lblProgresso.Text = "Buscando de: " & lstCaixasEntrada.SelectedItems(i).ToString
                ProgressBar1.Value = i
                Application.DoEvents()

                ANo = Format(Val(txtCompetencia.Value.Year), "0000")
                Mes = Format(Val(txtCompetencia.Value.Month), "00")

                Dim DateBaseSped As String = Mid(lstCaixasEntrada.SelectedItems(i).ToString, 42, 20).Trim
                Dim CaixaEntrada As String = Mid(lstCaixasEntrada.SelectedItems(i).ToString, 63, 20).Trim

                Funcoes.CalculaSaldoProdutorRural(DateBaseSped, CaixaEntrada, MySettingsConnectionStringCENTRALIZADOR, ANo, Mes, ReprocessaSaldos)

                If i = 0 Then
                    sql = "  SELECT "
                    sql += "  CaixaEntrada = r.CaixaEntrada + ' - ' + e.Nome, "
                    sql += "  Nome,"
                    sql += "  COD_ITEM, "
                    sql += "  CPFProdutorRural, "
                    sql += "  RazaoSocial, "
                    sql += "  VL_ENTRADA = convert(decimal(12, 2), '0.00'),"
                    sql += "  ValorItem = convert(decimal(12, 2), '0.00'),"
                    sql += "  VL_DEVOLUCAO = convert(decimal(12, 2), '0.00'),"
                    sql += "  VL_SLD_ANTERIOR = convert(decimal(12, 2), '0.00'),"
                    sql += "  VL_SLD_PERIODO = convert(decimal(12, 2), '0.00'),"
                    sql += "  VALOR_DEVOLUCAO  = convert(decimal(12, 2), '0.00'),"
                    sql += "  VALOR = convert(decimal(12, 2), '0.00'),"
                    sql += "  ALIQUOTA = '1,5',"
                    sql += "  VALORCALCULADO = convert(decimal(12, 2), '0.00'),"
                    sql += "	ALIQUOTA_INSS = Convert(varchar(10),'1,2'),"
                    sql += "	VALORCALCULADO_INSS = convert(decimal(12, 2), '0.00'),"
                    sql += "	ALIQUOTA_RAT = Convert(varchar(10),'0,1'),"
                    sql += "	VALORCALCULADO_RAT = convert(decimal(12, 2), '0.00'),"
                    sql += "	ALIQUOTA_SENAR = Convert(varchar(10),'0,2'),"
                    sql += "	VALORCALCULADO_SENAR = convert(decimal(12, 2), '0.00')"
                    sql += "  INTO	#TempCalc"
                    sql += "  FROM [" & DateBaseSped & "].dbo.R1400 r (NOLOCK), [" & DateBaseSped & "].dbo.Participante p (NOLOCK), [" & DateBaseSped & "].dbo.TORROREXCaixaEntrada e (NOLOCK)"
                    sql += "  WHERE 1 = 0"
                    cmd.CommandText = sql
                    cmd.ExecuteNonQuery()

                End If

                sql = "   INSERT INTO #TempCalc"

                sql += " SELECT "
                sql += "      CaixaEntrada = r.CaixaEntrada + ' - ' + e.Nome, "
                sql += "      e.Nome,"
                sql += "	   r.COD_ITEM, "
                sql += "	   p.CPFProdutorRural,"
                sql += "	   p.RazaoSocial,"
                sql += "	   sum(r.VL_ENTRADA) VL_ENTRADA,"
                sql += "	   sum(r.ValorItem) ValorItem,"
                sql += "	   sum(r.VL_DEVOLUCAO) VL_DEVOLUCAO,"
                sql += "	   sum(r.VL_SLD_ANTERIOR) VL_SLD_ANTERIOR,"
                sql += "	   sum(r.VL_SLD_PERIODO) VL_SLD_PERIODO, "
                sql += "      VALOR_DEVOLUCAO  = convert(decimal(12, 2), '0.00'),"
                sql += "	   sum(r.VALOR) VALOR,"
                ' The rates and amounts are worked out as in the grid query (SENAR alone for a
                ' producer flagged 'S', on sum(ValorItem)). The export has no REINF column.
                sql += "	   ALIQUOTA = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN Convert(varchar(10),'0,2') ELSE Convert(varchar(10),'1,5') END,"
                sql += "	   VALORCALCULADO = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN CONVERT(DECIMAL(12,2),sum(ValorItem) * (0.2/100)) ELSE CONVERT(DECIMAL(12,2),sum(ValorItem) * (1.5/100)) END,"
                sql += "	   ALIQUOTA_INSS = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN Convert(varchar(10),'0,0') ELSE Convert(varchar(10),'1,2') END,"
                sql += "	   VALORCALCULADO_INSS = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN CONVERT(DECIMAL(12,2),0) ELSE CONVERT(DECIMAL(12,2),sum(ValorItem) * (1.2/100)) END,"
                sql += "	   ALIQUOTA_RAT = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN Convert(varchar(10),'0,0') ELSE Convert(varchar(10),'0,1') END,"
                sql += "	   VALORCALCULADO_RAT = CASE WHEN ISNULL(ProdutorRuralRecolhimentoFunrural,'N') = 'S' THEN CONVERT(DECIMAL(12,2),0) ELSE CONVERT(DECIMAL(12,2),sum(ValorItem) * (0.1/100)) END,"
                sql += "	   ALIQUOTA_SENAR = Convert(varchar(10),'0,2'),"
                sql += "	   VALORCALCULADO_SENAR = CONVERT(DECIMAL(12,2),sum(ValorItem) * (0.2/100))"
                sql += "  FROM [" & DateBaseSped & "].dbo.R1400 r (NOLOCK), [" & DateBaseSped & "].dbo.Participante p (NOLOCK), [" & DateBaseSped & "].dbo.TORROREXCaixaEntrada e (NOLOCK)"
                sql += " WHERE	r.COD_ITEM = p.cnpjcpf"
                sql += " And	r.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
                sql += " And	r.CaixaEntrada = e.Identificacao"
                sql += " AND Ano	= " & Funcoes.aspas(CStr(txtCompetencia.Value.Year))
                sql += " AND Mes	= " & Funcoes.aspas(CStr(txtCompetencia.Value.Month))
                sql += " AND MUN = 'P_RURAL'"
                sql += " GROUP BY r.ANo, r.mes, r.caixaentrada, r.cod_item, r.mun,p.razaosocial,r.CaixaEntrada, e.Nome, p.CPFProdutorRural, p.ProdutorRuralRecolhimentoFunrural "
                cmd.CommandText = sql

                cmd.ExecuteNonQuery()
            Next

            sql = "Update #TempCalc"
            sql += " Set VALOR_DEVOLUCAO = VL_ENTRADA - VL_DEVOLUCAO"
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            sql = "UPDATE #TempCalc SET VALORCALCULADO		    = Case when VALORCALCULADO		 < 0 then 0 else VALORCALCULADO end,"
            sql += " 			    VALORCALCULADO_INSS	    = Case when VALORCALCULADO_INSS  < 0 then 0 else VALORCALCULADO_INSS end,"
            sql += " 			    VALORCALCULADO_RAT	    = Case when VALORCALCULADO_RAT	 < 0 then 0 else VALORCALCULADO_RAT end,"
            sql += " 			    VALORCALCULADO_SENAR	= Case when VALORCALCULADO_SENAR < 0 then 0 else VALORCALCULADO_SENAR end"
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()

            ' Even in REINF mode the export selects only the computed columns, with no REINF
            ' status.
            sql = "select *"
            sql += " from	#TempCalc "
            sql += " order by Nome, COD_ITEM, RazaoSocial"
            cmd.CommandText = sql

            Adapter.SelectCommand = cmd
            Adapter.Fill(dtExibicao, "dtExibicao")
            dgvNotasExcel.DataSource = dtExibicao
            dgvNotasExcel.DataMember = "dtExibicao"
            dgvNotasExcel.Columns("CaixaEntrada").HeaderText = "Caixa de Entrada"
            dgvNotasExcel.Columns("Nome").HeaderText = "Loja"
            dgvNotasExcel.Columns("Nome").Visible = False
            dgvNotasExcel.Columns("COD_ITEM").HeaderText = "Participante"
            dgvNotasExcel.Columns("CPFProdutorRural").HeaderText = "CPF do Produtor Rural"
            dgvNotasExcel.Columns("RazaoSocial").HeaderText = "Razão Social"
            dgvNotasExcel.Columns("VL_ENTRADA").HeaderText = "Valor total da Nota"
            dgvNotasExcel.Columns("VL_ENTRADA").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("ValorItem").HeaderText = "Valor Total do Item "
            dgvNotasExcel.Columns("ValorItem").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("VL_DEVOLUCAO").HeaderText = "Valor de Devolução"
            dgvNotasExcel.Columns("VL_DEVOLUCAO").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("VL_SLD_ANTERIOR").HeaderText = "Valor de Saldo Anterior"
            dgvNotasExcel.Columns("VL_SLD_ANTERIOR").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("VL_SLD_PERIODO").HeaderText = "Valor de Saldo do Período"
            dgvNotasExcel.Columns("VL_SLD_PERIODO").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("VALOR_DEVOLUCAO").HeaderText = "Valor Total da Nota" & vbNewLine & "(Total Nota - Devolução)"
            dgvNotasExcel.Columns("VALOR_DEVOLUCAO").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("VALOR").HeaderText = "Valor Liquido" & vbNewLine & "(Valor Item - Devolução)"
            dgvNotasExcel.Columns("VALOR").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("ALIQUOTA").HeaderText = "Alíquota"
            dgvNotasExcel.Columns("ALIQUOTA").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("ALIQUOTA_INSS").Visible = False
            dgvNotasExcel.Columns("ALIQUOTA_RAT").Visible = False
            dgvNotasExcel.Columns("ALIQUOTA_SENAR").Visible = False
            dgvNotasExcel.Columns("VALORCALCULADO").HeaderText = "Valor Calculado"
            dgvNotasExcel.Columns("VALORCALCULADO").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("VALORCALCULADO_INSS").HeaderText = "Valor da Contribuição INSS 1,2%"
            dgvNotasExcel.Columns("VALORCALCULADO_INSS").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("VALORCALCULADO_RAT").HeaderText = "Valor da Contribuição RAT 0,1%"
            dgvNotasExcel.Columns("VALORCALCULADO_RAT").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.Columns("VALORCALCULADO_SENAR").HeaderText = "Valor da Contribuição SENAR 0,2%"
            dgvNotasExcel.Columns("VALORCALCULADO_SENAR").DefaultCellStyle.Format = "###,###,##0.00"
            dgvNotasExcel.DefaultCellStyle.NullValue = ""
            dgvNotasExcel.DefaultCellStyle.NullValue = ""
            dgvNotasExcel.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            dgvNotasExcel.AllowUserToAddRows = False
            dgvNotasExcel.AllowUserToDeleteRows = False
            dgvNotasExcel.AllowUserToResizeColumns = True
            dgvNotasExcel.AllowUserToResizeRows = False
            dgvNotasExcel.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            Dim Estilo As New DataGridViewCellStyle
            Estilo.BackColor = Color.FromArgb(216, 228, 248)
            dgvNotasExcel.AlternatingRowsDefaultCellStyle = Estilo
            dgvNotasExcel.MultiSelect = True
            dgvNotasExcel.ReadOnly = False
            dgvNotasExcel.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgvNotasExcel.RowHeadersVisible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ERRO")
        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If
            lblProgresso.Text = ""
            lblProgresso.Visible = False
            ProgressBar1.Visible = False
            ProgressBar1.Value = 0
            ' dtg was disabled at the start of the export as well, so it is re-enabled here.
            dtg.Enabled = True

        End Try
        ' This call is outside the Try, so it runs even after a failed query. It exports whatever
        ' dgvNotasExcel was last bound to.
        Funcoes.ExportToExcel(dgvNotasExcel, "", True, False)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the rows currently in dtg into the report's typed table, sets the title, box and
    ''' competence formulas, and shows the report modally.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        ' AllowUserToAddRows is False, so Count is 0 only when no refresh has produced rows.
        If dtg.Rows.Count = 0 Then
            MsgBox("Não há linhas na Grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Dim NomeRelatorio As String = "2 - Listagem das notas relacionadas ao Produtor Rural (Consolidado)"

        If MsgBox("Deseja Imprimir a " & NomeRelatorio & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim rowBuscaPrb As Relatorio.ProdutorRuralConsolidadoRow
        Dim tableBuscaPrb As New Relatorio.ProdutorRuralConsolidadoDataTable
        tableBuscaPrb.Namespace = "R1400"

        Dim i As Integer
        For i = 0 To dtg.Rows.Count - 1
            rowBuscaPrb = CType(tableBuscaPrb.NewRow, Relatorio.ProdutorRuralConsolidadoRow)

            rowBuscaPrb.CaixaEntrada = dtg.Rows(i).Cells("CaixaEntrada").Value.ToString
            rowBuscaPrb.COD_ITEM = dtg.Rows(i).Cells("COD_ITEM").Value.ToString
            ' The report field MUN carries the producer's CPF.
            rowBuscaPrb.MUN = dtg.Rows(i).Cells("CPFProdutorRural").Value.ToString
            rowBuscaPrb.Nome = dtg.Rows(i).Cells("Nome").Value.ToString
            rowBuscaPrb.RazaoSocial = dtg.Rows(i).Cells("RazaoSocial").Value.ToString
            ' CDec parses the cell text, so ValorItem here and VALOR_DEVOLUCAO below must be
            ' non-null in every row.
            rowBuscaPrb.VALOR_ITEM = CDec(dtg.Rows(i).Cells("ValorItem").Value.ToString)
            rowBuscaPrb.VL_ENTRADA = dtg.Rows(i).Cells("VL_ENTRADA").Value.ToString
            rowBuscaPrb.VL_DEVOLUCAO = dtg.Rows(i).Cells("VL_DEVOLUCAO").Value.ToString
            rowBuscaPrb.VL_SLD_ANTERIOR = dtg.Rows(i).Cells("VL_SLD_ANTERIOR").Value.ToString
            rowBuscaPrb.VL_SLD_PERIODO = dtg.Rows(i).Cells("VL_SLD_PERIODO").Value.ToString
            rowBuscaPrb.VALOR = dtg.Rows(i).Cells("VALOR").Value.ToString
            rowBuscaPrb.ALIQUOTA = dtg.Rows(i).Cells("ALIQUOTA").Value.ToString
            rowBuscaPrb.VALORCALCULADO = dtg.Rows(i).Cells("VALORCALCULADO").Value.ToString
            rowBuscaPrb.VALOR_DEVOLUCAO = CDec(dtg.Rows(i).Cells("VALOR_DEVOLUCAO").Value.ToString)
            rowBuscaPrb.VALORCALCULADO_INSS = dtg.Rows(i).Cells("VALORCALCULADO_INSS").Value.ToString
            rowBuscaPrb.VALORCALCULADO_RAT = dtg.Rows(i).Cells("VALORCALCULADO_RAT").Value.ToString
            rowBuscaPrb.VALORCALCULADO_SENAR = dtg.Rows(i).Cells("VALORCALCULADO_SENAR").Value.ToString


            tableBuscaPrb.Rows.Add(rowBuscaPrb)
        Next

        Try
            Dim ds As New DataSet
            ds.Tables.Add(tableBuscaPrb)
            Dim ReportDocument As New rpt_ProdutorRuralConsolidado2
            ReportDocument.SetDataSource(ds)
            ReportDocument.DataDefinition.FormulaFields("Title").Text = CStr(Funcoes.aspas(NomeRelatorio))
            ' This is the form-level CaixaEntrada, not the boxes selected in the list. The single
            ' quotes make the formula a string literal.
            ReportDocument.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" + CaixaEntrada + " (" + CaixaEntrada + ") '"
            ' Shown as month/year, for example month 3 gives "03/" followed by the four-digit
            ' year.
            ReportDocument.DataDefinition.FormulaFields("Competencia").Text = "'" + Format(txtCompetencia.Value.Month, "00") + "/" + Format(txtCompetencia.Value.Year, "0000") + "'"

            Dim FormRelatorio As New rptViewer

            FormRelatorio.rptDocument = ReportDocument
            FormRelatorio.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Selects or clears every list item to match the checkbox. Refresh and export then process all
    ''' the selected items.
    ''' </summary>
    Private Sub ckbMarcarTodos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbMarcarTodos.CheckedChanged
        Dim i As Integer
        For i = 0 To lstCaixasEntrada.Items.Count - 1
            lstCaixasEntrada.SetSelected(i, ckbMarcarTodos.Checked)
        Next
    End Sub

End Class
