' Lists tax-bookkeeping divergences for the selected intake box (CaixaEntrada) and competence
' month, and prints or exports them. Query methods run SQL through the shared DB connection and
' cmd command and bind the result to the dtg grid. The report method then reads the grid row by
' row into a typed table for a Crystal report. So a grid must be filled before printing or
' exporting. The combo and option handlers decide which query or report runs, and every database
' path closes DB in its Finally block.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form


    Private Sub Divergencias_PISCOFINS_NFC()

        Dim Divergencia As String = "S"
        Dim Ano As String
        Dim Mes As String


        If MsgBox("Deseja Imprimir Somente as Divergências?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Divergencia = "N"
        End If

        Try
            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            ' Ano receives the two-digit month and Mes the four-digit year. The EXEC below passes
            ' Mes as @Ano and Ano as @Mes, so the procedure still gets the year and the month. Val
            ' turns the padded text back into a number, so "03" becomes 3.
            Ano = Format(dtpCompetencia.Value.Month, "00")
            Mes = Format(dtpCompetencia.Value.Year, "0000")


            SQL = "EXEC PrTORROREXDivergNFC "
            SQL += " @TipoRelatorio = '2',"
            SQL += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
            SQL += " @Ano = " & Val(Mes) & ","
            SQL += " @Mes = " & Val(Ano) & ","
            SQL += " @COD_MOD = '65',"
            SQL += " @UF = " & Funcoes.aspas(UF)
            SQL += (" , @Status = " & Funcoes.aspas("C"))
            SQL += (" , @Dif = " & Funcoes.aspas(Divergencia))
            ' The document-number filter is added only when the text box holds a non-zero leading
            ' number. Empty or non-numeric text gives Val = 0, and every document of the month is
            ' returned.
            If Val(txtNroNF.Text) <> 0 Then SQL += ", @NUM_DOC = " & Val(txtNroNF.Text)


            ' A timeout of 0 lets the command run with no time limit, which matters for long
            ' procedure runs over a full month.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL

            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter

            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            ' Binding through DataMember "Tabela" makes the grid show the table that Fill just
            ' created in the DataSet.
            dtg.DataSource = ds
            dtg.DataMember = "Tabela"

        Catch exc As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch exc As Exception
            MsgBox("Mensagem: " + exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            ' The connection is closed whether the query succeeded or failed. Each call reopens it
            ' at the top.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Builds two session temp tables with one batch, then joins the second to Produtos with a
    ''' query on the same connection and binds the rows whose bookkept NCM differs from the product
    ''' registry. The temp tables exist only in this connection's session, so both commands must run
    ''' before DB is closed in Finally.
    ''' </summary>
    Private Sub MontaSelect_NCM_Escrituracao_vs_Cadastro()
        Dim Ano As String
        Dim Mes As String

        Try

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            Mes = Format(dtpCompetencia.Value.Month, "00")
            Ano = Format(dtpCompetencia.Value.Year, "0000")

            ' #Dados unions item lines from three buffers for the box, year and month: C100
            ' documents, C400 fiscal-printer lines and C800 lines. All three are mapped onto the
            ' same column list so UNION can stack them. UNION also drops rows that repeat exactly
            ' across the branches.
            SQL = " Select * into #Dados From "
            SQL += "("
            SQL += " Select distinct"
            SQL += " COD_PART = b.COD_PART,"
            SQL += " NOME_PART = b.R150_PART_NOME,"
            SQL += " COD_MOD = b.COD_MOD,"
            SQL += " NUM_DOC = b.NUM_DOC,"
            SQL += " DT_DOC = b.DT_DOC,"
            SQL += " COD_ITEM = b.C170_COD_ITEM,"
            SQL += " COD_NCM = b.R200_COD_NCM,"
            SQL += " CFOP = b.C170_CFOP,"
            ' Only IND_OPER '0' becomes 'E'. Any other value, NULL included, becomes 'S'.
            SQL += " IND_OPER = case when b.IND_OPER = '0' then 'E' else 'S' end,"
            SQL += " CaixaEntrada"
            SQL += " FROM Buffer_C100 b (nolock)"
            SQL += " where b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            ' Ano and Mes are compared as quoted text, so the buffers must store them in the same
            ' zero-padded form, for example '03' rather than '3'.
            SQL += "   and b.Ano = " & Funcoes.aspas(Ano)
            SQL += "   and b.Mes = " & Funcoes.aspas(Mes)
            SQL += " UNION"
            SQL += " Select distinct"
            SQL += " COD_PART = '',"
            SQL += " NOME_PART = '',"
            SQL += " COD_MOD = b.ECF_MOD,"
            SQL += " NUM_DOC = b.DescricaoECF,"
            SQL += " DT_DOC = b.C405_DT_DOC,"
            SQL += " COD_ITEM = b.C470_COD_ITEM,"
            SQL += " COD_NCM = b.NCM,"
            SQL += " CFOP = b.C470_CFOP,"
            SQL += " IND_OPER = 'S',"
            SQL += " CaixaEntrada"
            SQL += " FROM Buffer_C400 b (nolock)"
            SQL += " where b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += "   and b.Ano = " & Funcoes.aspas(Ano)
            SQL += "   and b.Mes = " & Funcoes.aspas(Mes)
            SQL += " UNION"
            SQL += " Select distinct"
            SQL += " COD_PART = '',"
            SQL += " NOME_PART = '',"
            SQL += " COD_MOD = '59',"
            SQL += " NUM_DOC = b.NUM_CFE,"
            SQL += " DT_DOC = b.DT_DOC,"
            SQL += " COD_ITEM = b.COD_ITEM,"
            SQL += " COD_NCM = b.NCM,"
            SQL += " CFOP = b.CFOP,"
            SQL += " IND_OPER = 'S',"
            SQL += " CaixaEntrada"
            SQL += " FROM Buffer_C800 b (nolock)"
            SQL += " where b.CaixaEntrada = " & Funcoes.aspas(CaixaEntrada)
            SQL += "   and b.Ano = " & Funcoes.aspas(Ano)
            SQL += "   and b.Mes = " & Funcoes.aspas(Mes)
            SQL += ") as Documentos"
            ' Grouping on every column except NOME_PART, with MAX over it, collapses rows that
            ' differ only in participant name into one row. NULL names become '' first.
            SQL += " Select COD_PART, MAX(isnull(NOME_PART,'')) as NOME_PART, COD_MOD, NUM_DOC, DT_DOC, COD_ITEM, COD_NCM, IND_OPER, CFOP, CaixaEntrada "
            SQL += " into #t "
            SQL += " FROM #Dados "
            SQL += " group by COD_PART, COD_MOD, NUM_DOC, DT_DOC, COD_ITEM, COD_NCM, IND_OPER, CFOP, CaixaEntrada"


            cmd.CommandTimeout = 0
            cmd.CommandText = SQL
            ' ExecuteNonQuery only creates #Dados and #t. No rows come back until the select below
            ' runs.
            cmd.ExecuteNonQuery()
            '------------------------------------------
            SQL = " Select "
            SQL += " COD_PART,"
            SQL += " NOME_PART,"
            SQL += " COD_MOD,"
            SQL += " NUM_DOC,"
            SQL += " DT_DOC,"
            SQL += " COD_ITEM,"
            SQL += " DESCR_ITEM = p.Descricao,"
            SQL += " NCM_ESC = COD_NCM,"
            ' The registry NCM is built from Capitulo plus Item. For example, '8471' and '3012'
            ' give '84713012', which is compared with the bookkept code.
            SQL += " NCM_CADPROD = p.Capitulo + p.Item,"
            SQL += " CFOP,"
            SQL += " IND_OPER = case when IND_OPER  = 'E' then 'E - Entrada' else 'S - Saída' end"
            SQL += " FROM #t"
            SQL += " LEFT JOIN Produtos p WITH (NOLOCK) "
            SQL += "   ON p.Produto = #t.COD_ITEM "
            ' If either Capitulo or Item is NULL the sum is NULL, and ISNULL falls back to p.NCM.
            ' Items with no Produtos row give NULL for every p column. Their comparison is not
            ' true, so they are left out of the result.
            SQL += " where ISNULL(p.Capitulo + p.Item, p.NCM) <> #t.COD_NCM"
            SQL += "   and p.cnpjcpfMandatorio = '99999999999999'"
            SQL += " order by COD_ITEM"

            ' The grid's column names come from these aliases.
            ' Relatorio_NCM_Escrituracao_vs_Cadastro reads the same names, so renaming one here
            ' means changing it there too.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL

            Dim ds As New DataSet
            Dim da As New OleDbDataAdapter

            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            dtg.DataSource = ds
            dtg.DataMember = "Tabela"


        Catch exc As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch exc As Exception
            MsgBox("Mensagem: " + exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Copies the rows currently shown in dtg into the typed DivergenciasNCM table and opens the
    ''' Crystal report in a modal viewer. It queries nothing itself, so it depends on
    ''' MontaSelect_NCM_Escrituracao_vs_Cadastro having filled the grid with the matching columns.
    ''' </summary>
    Private Sub Relatorio_NCM_Escrituracao_vs_Cadastro()
        Dim Ano As String
        Dim Mes As String
        Dim r As Relatorio.DivergenciasNCM_Escrituracao_vs_CadastroRow

        Mes = Format(Me.dtpCompetencia.Value.Month, "00")
        Ano = Format(Me.dtpCompetencia.Value.Year, "0000")

        Dim dt As New Relatorio.DivergenciasNCM_Escrituracao_vs_CadastroDataTable

        dt.Namespace = "DivergenciasNCM_Escrituracao_vs_CadastroDataTable"

        Try

            '========================================
            ProgressBar1.Maximum = dtg.Rows.Count
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            '========================================

            Dim Cont As Integer

            Cont = 0
            For Cont = 0 To dtg.Rows.Count - 1
                '========================================
                ProgressBar1.Value += 1
                ' DoEvents lets the form repaint the progress bar during long loops. It also lets
                ' other UI events run before the loop finishes.
                System.Windows.Forms.Application.DoEvents()
                '========================================

                r = dt.NewRow

                r.COD_PART = dtg.Rows(Cont).Cells("COD_PART").Value.ToString.Trim
                r.NOME_PART = dtg.Rows(Cont).Cells("NOME_PART").Value.ToString.Trim
                r.COD_MOD = dtg.Rows(Cont).Cells("COD_MOD").Value.ToString.Trim
                ' Val keeps only the leading numeric part of the document text. A NUM_DOC that
                ' starts with letters, such as a fiscal-printer description, becomes 0.
                r.NUM_DOC = Val(dtg.Rows(Cont).Cells("NUM_DOC").Value.ToString.Trim)
                ' CDate parses the cell text with the current culture, and Format rewrites it as
                ' day/month/year. Text that does not parse throws and ends in the generic error
                ' message.
                r.DT_DOC = Format(CDate(dtg.Rows(Cont).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                r.COD_ITEM = dtg.Rows(Cont).Cells("COD_ITEM").Value.ToString.Trim
                r.DESCR_ITEM = dtg.Rows(Cont).Cells("DESCR_ITEM").Value.ToString.Trim
                r.NCM_ESC = dtg.Rows(Cont).Cells("NCM_ESC").Value.ToString.Trim
                r.NCM_CADPROD = dtg.Rows(Cont).Cells("NCM_CADPROD").Value.ToString.Trim
                r.CFOP = dtg.Rows(Cont).Cells("CFOP").Value.ToString.Trim
                r.IND_OPER = dtg.Rows(Cont).Cells("IND_OPER").Value.ToString.Trim

                dt.Rows.Add(r)
            Next

            '--- Alimenta Relatório
            Dim dsRel As New DataSet
            dsRel.Tables.Add(dt)

            Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim Report As New rpt_Diverge_NCM_Escrituracao_vs_Cadastro

            rptDoc = Report
            ' With no rows, the report still opens and shows the SubMensagem text instead of
            ' staying blank.
            If dt.Rows.Count = 0 Then rptDoc.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            ' Formula text is a quoted string literal, so single quotes are removed from the box
            ' name to keep the literal well formed.
            rptDoc.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " " & "(" & NomeCaixaEntrada.Replace("'", "").Trim & ")'"
            ' Competencia shows the two-digit month, a slash and the four-digit year taken from
            ' the same picker as the query.
            rptDoc.DataDefinition.FormulaFields("Competencia").Text = "'" + Mes + "/" + Ano + "'"
            rptDoc.SetDataSource(dsRel)

            ' ShowDialog blocks until the viewer closes, so the Finally block runs only after the
            ' report has been dismissed.
            Dim vew As New TorreNo.rptViewer

            vew.rptDocument = rptDoc
            vew.ShowDialog()

        Catch exc As OleDb.OleDbException
            MsgBox("Mensagem do Banco de Dados: " + exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch exc As Exception
            MsgBox("Mensagem: " + exc.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub

        Finally
            ' This method never opens DB. It only closes a connection left open elsewhere.
            If DB.State = ConnectionState.Open Then
                DB.Close()
            End If

        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Close runs the form's closing events first. Dispose then releases the form and its
        ' controls.
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Changing the document type clears the grid and disables every report option. It then
    ''' re-enables only those that match the type name, so a report built for one type cannot be
    ''' printed under another.
    ''' </summary>
    Private Sub cmbTipoDocumento_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTipoDocumento.SelectedIndexChanged

        LimpaGrid()

        Me.optPisCofins_ECF.Enabled = False
        Me.optPisCofins_SAT.Enabled = False
        Me.optXMLEscrituracao.Enabled = False
        Me.optXML_VERSUS_Escrituracao.Enabled = False
        Me.optNFC_EscrituracaoVsCadastro.Enabled = False
        ' The ICMS-exclusion menu starts enabled here. Only the ECF branch turns it off.
        Me.MnuRelDivergenciaExclusaoICMS.Enabled = True
        Me.optNFEntradasComCreditoProdutoEssencial.Enabled = False
        Me.cmbTipoRelatorio.Enabled = False

        ' The checks match substrings and run in order, so a type whose text holds both "Entrada"
        ' and another key word takes the Entrada branch.
        If Me.cmbTipoDocumento.Text.Contains("Entrada") Then
            Me.optXML_VERSUS_Escrituracao.Enabled = True
            Me.optXMLEscrituracao.Enabled = True
            Me.optNFEntradasComCreditoProdutoEssencial.Enabled = True

            Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Visible = True
            Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Visible = True

            Me.optXMLEscrituracao.Checked = False
            ' Each branch unchecks its default option before calling
            ' MarcaDesmarcaOpcoesDivergencias, so that call always starts from an unchecked state.
            ' The combo's event args are passed along.
            MarcaDesmarcaOpcoesDivergencias(Me.optXMLEscrituracao, e)
            '---------
        ElseIf Me.cmbTipoDocumento.Text.Contains("Saída") Then
            Me.optXML_VERSUS_Escrituracao.Enabled = True
            Me.optXMLEscrituracao.Enabled = True

            Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Visible = True
            Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Visible = True

            Me.optXMLEscrituracao.Checked = False
            MarcaDesmarcaOpcoesDivergencias(Me.optXMLEscrituracao, e)

        ElseIf Me.cmbTipoDocumento.Text.Contains("ECF") Then
            Me.optPisCofins_ECF.Enabled = True
            ' ECF is the only branch that leaves the ICMS-exclusion options hidden from this
            ' handler and disables the menu.
            Me.MnuRelDivergenciaExclusaoICMS.Enabled = False

            Me.optPisCofins_ECF.Checked = False
            MarcaDesmarcaOpcoesDivergencias(Me.optPisCofins_ECF, e)
            '---------
        ElseIf Me.cmbTipoDocumento.Text.Contains("SAT") Then
            Me.optPisCofins_SAT.Enabled = True

            Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Visible = True
            Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Visible = True

            Me.optPisCofins_SAT.Checked = False
            MarcaDesmarcaOpcoesDivergencias(Me.optPisCofins_SAT, e)
            '---------
        ElseIf Me.cmbTipoDocumento.Text.Contains("NFC") Then
            Me.optNFC_EscrituracaoVsCadastro.Enabled = True

            Me.optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Visible = True
            Me.optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Visible = True

            Me.optNFC_EscrituracaoVsCadastro.Checked = False
            MarcaDesmarcaOpcoesDivergencias(Me.optNFC_EscrituracaoVsCadastro, e)
            '---------
        End If

    End Sub

    ''' <summary>
    ''' Exports whatever the grid currently shows to an .xls file in a folder the user picks.
    ''' </summary>
    Private Sub btnGerarPlanilhaExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGerarPlanilhaExcel.Click
        Try
            ' The check counts columns, not rows. A query that returned no rows still has columns,
            ' so its empty sheet is exported.
            If Me.dtg.Columns.Count = 0 Then
                MsgBox("Não há registros na GRID a serem exportados", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            If FolderBrowserDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            Dim strDirDestino, strArquivo As String

            strDirDestino = FolderBrowserDialog1.SelectedPath & "\"

            If Not Directory.Exists(strDirDestino) Then
                Directory.CreateDirectory(strDirDestino)
            End If

            ' The name joins CaixaEntrada, today's date as yyyyMMdd and the caption from
            ' PegaCaptionBotao, with spaces turned into underscores and slashes removed. For
            ' example, box 123 and caption "NCM Esc/Cad" give "123_<yyyyMMdd>_NCM_EscCad", and
            ' ".xls" is appended.
            strArquivo = strDirDestino + CaixaEntrada + "_" + Format(Now, "yyyyMMdd_") + Me.PegaCaptionBotao.Replace(" ", "_").Replace("\", "").Replace("/", "")
            If FileIO.FileSystem.FileExists(strArquivo + ".xls") Then
                MsgBox((strArquivo + ".xls ja existe, e será Substituído."), MsgBoxStyle.Information, "MENSAGEM")
                ' An existing file with the same name is deleted without asking. The code then
                ' waits three seconds before the export writes to the same path.
                FileIO.FileSystem.DeleteFile(strArquivo + ".xls")
                System.Threading.Thread.Sleep(3000)
            End If

            Me.Cursor = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()

            Funcoes.ExportToExcel(Me.dtg, strArquivo + ".xls", True, False)

            Me.Cursor = Cursors.Default

            MsgBox("Planilha salva com sucesso em: " & strArquivo + ".xls")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Applies the grid's shared look. Key document columns are shown, or hidden for the Sintético
    ''' report type, and two activity columns are renamed. It then sets column sizing, read-only
    ''' full-row selection and alternating row colours.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        dgv.DefaultCellStyle.NullValue = ""    'Campos nulos fica em branco


        '=============================
        If dtg.Columns.Contains("COD_PART") = True Then dtg.Columns("COD_PART").Visible = True
        If dtg.Columns.Contains("SER") = True Then dtg.Columns("SER").Visible = True
        If dtg.Columns.Contains("NUM_DOC") = True Then dtg.Columns("NUM_DOC").Visible = True
        If dtg.Columns.Contains("DT_E_S") = True Then dtg.Columns("DT_E_S").Visible = True
        '--------------------------------------------------------------------------
        If Me.cmbTipoRelatorio.Text = "Sintético" Then

            If dtg.Columns.Contains("COD_PART") = True Then dtg.Columns("COD_PART").Visible = False
            If dtg.Columns.Contains("SER") = True Then dtg.Columns("SER").Visible = False
            If dtg.Columns.Contains("NUM_DOC") = True Then dtg.Columns("NUM_DOC").Visible = False
            If dtg.Columns.Contains("DT_E_S") = True Then dtg.Columns("DT_E_S").Visible = False

        End If
        '=============================
        With dgv

            If dtg.Columns.Contains("Atividade") = True Then
                dtg.Columns("Atividade").HeaderText = "Ativade Caixa Entrada"
                dtg.Columns("Atividade").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
            If dtg.Columns.Contains("Ativ39ICMS") = True Then
                dtg.Columns("Ativ39ICMS").HeaderText = "Ativade Participante"
                dtg.Columns("Ativ39ICMS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If

        End With

        Dim nCount As Integer
        ' Both branches set the same mode, so every column, the last one included, sizes itself to
        ' its displayed cells.
        For nCount = 0 To dgv.ColumnCount - 1

            If (nCount = (dgv.ColumnCount - 1)) Then
                dgv.Columns(nCount).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                dgv.Columns(nCount).AutoSizeMode =
                DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        'Propriedades do Grid
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False


        'Aparencia - Alternando Cor da Linha
        Dim linhas As New DataGridViewCellStyle()
        ' Every other row gets a light blue background.
        linhas.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = linhas

        'Selecao do Grid
        dgv.MultiSelect = True
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect ' selecao por linha
        dgv.RowHeadersVisible = False
    End Sub

    ''' <summary>
    ''' Chooses the report from the document type text and the checked option. The checks follow the
    ''' same order as the combo handler, so Entrada is tested first.
    ''' </summary>
    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprimir.Click

        If cmbTipoDocumento.Text.Contains("Entrada") Then

            If optXMLEscrituracao.Checked = True Then
                Relatorio_DivergenciaCSTsFederaisXMLEscrituracao_Entradas()

            ElseIf optXML_VERSUS_Escrituracao.Checked = True Then
                Relatorio_XML_VERSUS_Escrituracao_Entradas()

            ElseIf optNFEntradasComCreditoProdutoEssencial.Checked = True Then
                Relatorio_NFEntradasComCreditoProdutoEssencial()

            ElseIf optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Or optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked Then
                Relatorio_Divergencia_PISCOFINS_ExclusaoICMS()

            End If

            '---------
        ElseIf cmbTipoDocumento.Text.Contains("Saída") Then
            If optXMLEscrituracao.Checked = True Then
                Relatorio_DivergenciaCSTsFederaisXMLEscrituracao_Saidas()

            ElseIf optXML_VERSUS_Escrituracao.Checked = True Then
                Relatorio_XML_VERSUS_Escrituracao_Saidas()

            ElseIf optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Or optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked Then
                Relatorio_Divergencia_PISCOFINS_ExclusaoICMS()

            End If


            '---------
        ElseIf cmbTipoDocumento.Text.Contains("ECF") Then
            ' ECF always prints Relatorio_Divergencia_PISCOFINS, whatever option is checked.
            Relatorio_Divergencia_PISCOFINS()

            '---------
        ElseIf cmbTipoDocumento.Text.Contains("NFC") Then
            If Me.optNFC_EscrituracaoVsCadastro.Checked = True Then
                Relatorio_Divergencia_PISCOFINS()

            ElseIf optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Or optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked Then
                Relatorio_Divergencia_PISCOFINS_ExclusaoICMS()

            End If

            '---------
        ElseIf cmbTipoDocumento.Text.Contains("SAT") Then
            If Me.optPisCofins_SAT.Checked = True Then
                Relatorio_Divergencia_PISCOFINS()

            ElseIf optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr.Checked Or optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr.Checked Then
                Relatorio_Divergencia_PISCOFINS_ExclusaoICMS()

            End If


        End If

        ' The NCM report is checked outside the document-type chain, so it can print after a
        ' type-specific report in the same click.
        If optRelNCM_EscrituracaoVsCadastro.Checked = True Then Relatorio_NCM_Escrituracao_vs_Cadastro()

        ' The progress bar is reset to zero but left visible after any report.
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Visible = True
    End Sub

End Class
