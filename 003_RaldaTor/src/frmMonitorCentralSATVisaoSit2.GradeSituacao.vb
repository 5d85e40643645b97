' Shows, for one month, a grid of SAT equipment with one status letter per day, and lets the user
' inspect, print and mark days for maintenance. btnConsultar_Click counts the matching equipment,
' fills a table through Funcoes.ProcessaHistogramaSAT, binds it and formats it: five fixed columns
' at indices 0 to 4, then d01, d02 and so on, with only the month's real days visible. The grid is
' then sorted and colored by ColorirStatus. A single click records the chosen serial, day, row and
' column in NSerie, DataMovimento, LinhaCorrente and ColunaCorrente, and SubEfetuarManutencao
' later reads those four fields. Changing the month or the deactivated-equipment toggle clears the
' grid's columns, so a new query is needed before printing or clicking.
Partial Public Class frmMonitorCentralSATVisaoSit2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The selection state is cleared first, so a cell chosen before this query cannot feed a later
    ''' maintenance call against rows that are about to be replaced.
    ''' </summary>
    Public Sub btnConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        NSerie = ""
        DataMovimento = ""
        LinhaCorrente = 0
        ColunaCorrente = 0

        Dim Conexao As New OleDb.OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim Competencia As String

        Conexao.ConnectionString = My.Settings.ConnectionStringDB
        Comando.Connection = Conexao
        ' The first of the month is built as text. With txtCompetencia holding month/year, this
        ' gives day/month/year starting at day 1.
        Competencia = "01/" & Me.txtCompetencia.Text

        Cursor = Cursors.WaitCursor

        Try
            If Conexao.State = ConnectionState.Closed Then
                Conexao.Open()
            End If

            Dim SQl As String
            ' The count runs before the costly histogram build, so an empty selection stops early
            ' with a message. "where 1=1" lets each optional filter be appended with a plain " and
            ' ...".
            SQl = "select qtde = count(*) from RFDCaixaEntradaEquipamentoSAT   (nolock)"
            SQl = SQl + " where 1=1 "
            If Me.btnIncluiDesativadas.Checked = False Then
                SQl = SQl + " and ativo = 'S'"
            End If

            If VisaoTodasCaixasEntrada = False Then
                SQl = SQl + " and CaixaEntrada = ?"
                ' OleDb binds ? placeholders by position, so the name given here is ignored and
                ' the order of added values must match the order of ? marks. A Nothing
                ' Identificacao is sent as an empty string.
                Comando.Parameters.AddWithValue("@CaixaEntrada", If(Identificacao, ""))
            End If

            Comando.CommandText = SQl
            ' A count of zero ends the handler inside the Try. The Finally block still closes the
            ' connection and restores the cursor, but the grid settings after End Try are skipped.
            If Val(Comando.ExecuteScalar.ToString.Trim) = 0 Then
                MsgBox("Nenhum Equipamento SAT foi localizado, " & IIf(btnIncluiDesativadas.Checked = True, "considerando", "sem considerar") & " os Equipamentos Desativados!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

            Dim tab As New DataTable("Tabela")
            ' The table must come back with columns CaixaEntrada, Nome, NSerieSAT, CodigoLocal and
            ' Status at indices 0 to 4, followed by day columns named d01 onward. All formatting,
            ' click and print code below depends on that layout.
            Funcoes.ProcessaHistogramaSAT(tab, Identificacao, My.Settings.ConnectionStringDB, VisaoTodasCaixasEntrada, My.Settings.UsuarioLogin, My.Settings.AdminUser, Competencia, "", btnIncluiDesativadas.Checked, ChaveConsultaSATSefaz, Versao)

            ' The table is wrapped in a DataSet and selected by DataMember, so the name "Tabela"
            ' given to the table above must match the DataMember string.
            Dim Ds As New DataSet
            Ds.Tables.Add(tab)

            Me.DataGridView1.DataSource = Ds
            Me.DataGridView1.DataMember = "Tabela"

            Dim j As Integer = 0
            Dim Param As String

            ' The first five columns are fixed, read-only text columns. Their positions 0 to 4 are
            ' why every day-related check uses index > 4 or >= 5.
            DataGridView1.Columns("CaixaEntrada").HeaderText = "Caixa Entrada"
            DataGridView1.Columns("CaixaEntrada").Width = 100
            DataGridView1.Columns("CaixaEntrada").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("CaixaEntrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("CaixaEntrada").ReadOnly = True

            DataGridView1.Columns("Nome").HeaderText = "Nome"
            DataGridView1.Columns("Nome").Width = 290
            DataGridView1.Columns("Nome").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("Nome").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("Nome").ReadOnly = True


            DataGridView1.Columns("NSerieSAT").HeaderText = "Nro. Série da SAT"
            DataGridView1.Columns("NSerieSAT").Width = 160
            DataGridView1.Columns("NSerieSAT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("NSerieSAT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("NSerieSAT").ReadOnly = True

            DataGridView1.Columns("CodigoLocal").HeaderText = "Ident. Local (PDV)"
            DataGridView1.Columns("CodigoLocal").Width = 130
            DataGridView1.Columns("CodigoLocal").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("CodigoLocal").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("CodigoLocal").ReadOnly = True

            DataGridView1.Columns("Status").HeaderText = "Status"
            DataGridView1.Columns("Status").Width = 75
            DataGridView1.Columns("Status").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.Columns("Status").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView1.Columns("Status").ReadOnly = True


            ' Every column from index 5 is expected to be named d01, d02 and so on, in order. j
            ' counts 1, 2, … so Format gives "01", and the name becomes "d01". A differently named
            ' column there makes Columns(Param) throw, which the generic Catch reports.
            For Coluna As Integer = 5 To Me.DataGridView1.Columns.Count - 1
                j = j + 1
                Param = "d" + Format(j, "00")
                DataGridView1.Columns(Param).HeaderText = Format(j, "00")
                DataGridView1.Columns(Param).Width = 25
                DataGridView1.Columns(Param).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                DataGridView1.Columns(Param).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                DataGridView1.Columns(Param).ReadOnly = True
            Next

            ' Days 29 to 31 are hidden first. The loop below re-shows only the ones that exist in
            ' the chosen month.
            DataGridView1.Columns("d29").Visible = False
            DataGridView1.Columns("d30").Visible = False
            DataGridView1.Columns("d31").Visible = False


            ' Day 28 exists in every month, so it is a safe starting point for finding where the
            ' month ends.
            Competencia = "28/" & Me.txtCompetencia.Text


            ' The loop walks day by day until the month changes. For a 30-day month it visits days
            ' 28, 29 and 30 (indices 32, 33 and 34), then day 1 of the next month fails the month
            ' test. Both CDate conversions parse with the current culture, so its day/month order
            ' must match this text.
            Do While DatePart(DateInterval.Month, CDate(Competencia)) = CInt(Me.txtCompetencia.Text.Substring(0, 2))
                ' dN sits at index 4 + N because d01 is at index 5 after the five fixed columns.
                ' For example, day 29 gives index 33.
                j = 4 + DatePart(DateInterval.Day, CDate(Competencia))

                DataGridView1.Columns(j).Visible = True
                ' DateAdd returns a Date that is stored back into the String variable. It is
                ' converted to text and parsed again by CDate on the next pass.
                Competencia = DateAdd(DateInterval.Day, 1, CDate(Competencia))
            Loop

            '' ESCONDO TODA A VISAO DE TODAS AS CAIXAS DE ENTRADA
            If VisaoTodasCaixasEntrada = False Then
                ' In the single-inbox view every row belongs to the same inbox, so the inbox code
                ' and name columns add nothing and are hidden.
                DataGridView1.Columns("CaixaEntrada").Visible = False
                DataGridView1.Columns("Nome").Visible = False
            End If

            Dim Cores As New DataGridViewCellStyle

            ' DEFINE COR PARA A LINHA PAR DO GRID - COR GRID
            Cores.BackColor = Color.FromArgb(216, 228, 248)
            ' Alternating rows get a light blue background, so day cells stay readable across a
            ' wide grid.
            DataGridView1.AlternatingRowsDefaultCellStyle = Cores

            '' ORDENA RESULTADO DA CONSULTA GRID
            DataGridView1.Sort(DataGridView1.Columns("CodigoLocal"), System.ComponentModel.ListSortDirection.Ascending)

            ColorirStatus(5)

        Catch ex As OleDb.OleDbException
            ' Database errors are shown with their own prefix. Exit Sub skips the grid setup
            ' below, but the Finally block runs first.
            MsgBox("Aviso do Banco de Dados: " + ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Finally
            If Conexao.State = ConnectionState.Open Then
                Conexao.Close()
            End If
            Cursor = Cursors.Default
        End Try

        ' These grid settings are reached only when the query produced data. Every earlier Exit
        ' Sub bypasses them.
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]

        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.MultiSelect = True
        Me.DataGridView1.ReadOnly = False
        Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.RowHeadersVisible = False

        ' This hint refers to CellDoubleClick, which opens the detail for one serial on one day.
        Me.lblMensagem.Text = "Duplo-Click no Status do Dia de um SAT para Visualizar as Informações"
        Me.lblMensagem.Visible = True
    End Sub


    ''' <summary>
    ''' Each click resets the shared selection. If the click lands outside a day or serial cell, any
    ''' earlier selection is dropped, so maintenance cannot act on it.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        NSerie = ""
        DataMovimento = ""
        LinhaCorrente = 0
        ColunaCorrente = 0

        ' In the all-inboxes view nothing is recorded. SubEfetuarManutencao then finds no day
        ' selected and refuses to run.
        If VisaoTodasCaixasEntrada = True Then
            Exit Sub
        End If

        '' VERIFICA SE CLICOU EM UMA COLUNA DE STATUS .... 
        If e.ColumnIndex > 4 And e.RowIndex >= 0 Then
            NSerie = DataGridView1.Rows(e.RowIndex).Cells("NSerieSAT").Value

            DataMovimento = CStr(e.ColumnIndex - 4) & "/" & txtCompetencia.Text

            LinhaCorrente = e.RowIndex
            ' The row and column are kept so SubEfetuarManutencao can read the current status
            ' letter of this exact cell.
            ColunaCorrente = e.ColumnIndex

            Exit Sub
        End If


        '' VERIFICA SE CLICOU NO NÚMERO DE SÉRIE (ESTANTE)
        If DataGridView1.Columns(e.ColumnIndex).Name = "NSerieSAT" And e.RowIndex >= 0 Then
            NSerie = DataGridView1.Rows(e.RowIndex).Cells("NSerieSAT").Value
            If NSerie.Trim.Length = 0 Then
                Exit Sub
            End If
            LinhaCorrente = e.RowIndex
        End If
    End Sub

    ''' <summary>
    ''' The method works in two modes. With DataProcessarPeriodo filled, it applies Status to that
    ''' date for the current NSerie and throws on failure, so a caller looping over many days stops
    ''' at the failing day. Otherwise it acts on the cell recorded by DataGridView1_CellClick, after
    ''' validating that cell.
    ''' </summary>
    Private Sub SubEfetuarManutencao(ByVal Status As String, ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal DataProcessarPeriodo As String)

        Dim Arq As Arquivos = New Arquivos
        Dim StatusAtual As String

        '' FUNÇÃO SERÁ CHAMADA POR PROCESSAMENTO MAPA DE MANUTENÇÃO ANUAL....
        If DataProcessarPeriodo.Trim.Length <> 0 Then
            Arq.Identificacao = Identificacao
            Arq.DataMovimento = DataProcessarPeriodo
            Arq.NSerieSAT = NSerie

            If Arq.ManutencaoSAT(Status) = False Then
                Throw New Exception("Função Não Interrompida ao Processar o Dia: " & DataProcessarPeriodo)
            End If
            Exit Sub
        End If

        '' FUNÇÃO MANUTENÇÃO ACIONADA MANUALMENTE ATRAVÉS DO BOTÃO DIREITO....
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existem Registros Selecionados", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If DataMovimento.Trim.Length = 0 Then
            MsgBox("Dia Nao Selecionado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        If NSerie.Trim.Length = 0 Then
            MsgBox("Nro. de Serie da SAT Não Identificado", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If


        ' The status letter is read from the cell recorded at click time. Only O, M or S lets the
        ' maintenance call go ahead; any other letter, including an empty cell, is refused.
        StatusAtual = DataGridView1.Rows(LinhaCorrente).Cells(ColunaCorrente).Value
        If StatusAtual <> "O" And StatusAtual <> "M" And StatusAtual <> "S" Then
            MsgBox("Para Coloca a SAT em Manutenção Não Pode ter havido Operação/Arquivo da Mesma no dia", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Arq.Identificacao = Identificacao
        Arq.DataMovimento = DataMovimento
        Arq.NSerieSAT = NSerie

        If Arq.ManutencaoSAT(Status) = False Then
            MsgBox("Função Não Executada", MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End If

    End Sub


    Private Sub ColorirStatus(ByVal ApartirColuna As Integer)
        Dim j As Integer
        Dim i As Integer

        For j = 0 To Me.DataGridView1.Rows.Count - 1
            For i = ApartirColuna To Me.DataGridView1.Columns.Count - 1
                DataGridView1.Rows(j).Cells(i).Style.Font = New Font(DataGridView1.Font, FontStyle.Bold)

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "X" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Green
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "O" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Black
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "Z" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Red
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "S" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Black
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "A" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Red
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "P" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Red
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "M" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Black
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "I" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Purple
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "D" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Red
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "Y" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Blue
                    Continue For
                End If

                If DataGridView1.Rows(j).Cells(i).Value.ToString.Trim = "W" Then
                    DataGridView1.Rows(j).Cells(i).Style.ForeColor = Color.Red
                    Continue For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Colors are reapplied after every sort, including a user clicking a header, so each row's
    ''' colors match its status letters again.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        ColorirStatus(5)
    End Sub

    ''' <summary>
    ''' The report table is filled from the grid rows as they are shown, so it follows the current
    ''' sort order and the chosen inbox filter.
    ''' </summary>
    Private Sub mnuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImprimir.Click
        Cursor = Cursors.WaitCursor

        Dim rec As ZALSALIX_Relatorios.ZALSALIX_relatorioRow
        Dim tabReport As New ZALSALIX_Relatorios.ZALSALIX_relatorioDataTable
        tabReport.Namespace = "Relatorio"

        Dim i As Integer

        For i = 0 To Me.DataGridView1.Rows.Count - 1
            rec = tabReport.NewRow

            rec.Identificacao = DataGridView1.Rows(i).Cells("CaixaEntrada").Value.ToString.Trim
            rec.Nome = DataGridView1.Rows(i).Cells("Nome").Value.ToString.Trim
            rec.NroFabricacao = DataGridView1.Rows(i).Cells("NSerieSAT").Value.ToString.Trim
            rec.obs = DataGridView1.Rows(i).Cells("CodigoLocal").Value.ToString.Trim

            ' Only the exact text "ATIVA" maps to "S". Any other status text is printed as "N".
            rec.Status = IIf(DataGridView1.Rows(i).Cells("Status").Value.ToString.Trim = "ATIVA", "S", "N")

            rec.d1 = DataGridView1.Rows(i).Cells("d01").Value.ToString.Trim
            rec.d2 = DataGridView1.Rows(i).Cells("d02").Value.ToString.Trim
            rec.d3 = DataGridView1.Rows(i).Cells("d03").Value.ToString.Trim
            rec.d4 = DataGridView1.Rows(i).Cells("d04").Value.ToString.Trim
            rec.d5 = DataGridView1.Rows(i).Cells("d05").Value.ToString.Trim
            rec.d6 = DataGridView1.Rows(i).Cells("d06").Value.ToString.Trim
            rec.d7 = DataGridView1.Rows(i).Cells("d07").Value.ToString.Trim
            rec.d8 = DataGridView1.Rows(i).Cells("d08").Value.ToString.Trim
            rec.d9 = DataGridView1.Rows(i).Cells("d09").Value.ToString.Trim
            rec.d10 = DataGridView1.Rows(i).Cells("d10").Value.ToString.Trim
            rec.d11 = DataGridView1.Rows(i).Cells("d11").Value.ToString.Trim
            rec.d12 = DataGridView1.Rows(i).Cells("d12").Value.ToString.Trim
            rec.d13 = DataGridView1.Rows(i).Cells("d13").Value.ToString.Trim
            rec.d14 = DataGridView1.Rows(i).Cells("d14").Value.ToString.Trim
            rec.d15 = DataGridView1.Rows(i).Cells("d15").Value.ToString.Trim
            rec.d16 = DataGridView1.Rows(i).Cells("d16").Value.ToString.Trim
            rec.d17 = DataGridView1.Rows(i).Cells("d17").Value.ToString.Trim
            rec.d18 = DataGridView1.Rows(i).Cells("d18").Value.ToString.Trim
            rec.d19 = DataGridView1.Rows(i).Cells("d19").Value.ToString.Trim
            rec.d20 = DataGridView1.Rows(i).Cells("d20").Value.ToString.Trim
            rec.d21 = DataGridView1.Rows(i).Cells("d21").Value.ToString.Trim
            rec.d22 = DataGridView1.Rows(i).Cells("d22").Value.ToString.Trim
            rec.d23 = DataGridView1.Rows(i).Cells("d23").Value.ToString.Trim
            rec.d24 = DataGridView1.Rows(i).Cells("d24").Value.ToString.Trim
            rec.d25 = DataGridView1.Rows(i).Cells("d25").Value.ToString.Trim
            rec.d26 = DataGridView1.Rows(i).Cells("d26").Value.ToString.Trim
            rec.d27 = DataGridView1.Rows(i).Cells("d27").Value.ToString.Trim
            rec.d28 = DataGridView1.Rows(i).Cells("d28").Value.ToString.Trim

            ' d29 to d31 are copied only when visible, meaning only for days that exist in the
            ' month. For shorter months those report fields are left unset.
            If DataGridView1.Columns("d29").Visible = True Then
                rec.d29 = DataGridView1.Rows(i).Cells("d29").Value.ToString.Trim
            End If

            If DataGridView1.Columns("d30").Visible = True Then
                rec.d30 = DataGridView1.Rows(i).Cells("d30").Value.ToString.Trim
            End If

            If DataGridView1.Columns("d31").Visible = True Then
                rec.d31 = DataGridView1.Rows(i).Cells("d31").Value.ToString.Trim
            End If

            tabReport.Rows.Add(rec)

        Next i

        ' With an empty grid, a single row carrying the inbox identity is still added, so the
        ' report has something to show along with the "no records" message set below.
        If DataGridView1.Rows.Count = 0 Then
            rec = tabReport.NewRow

            rec.Identificacao = Identificacao
            rec.Nome = NomeCaixaEntrada

            Dim UltimoDia As Integer
            ' The last day of the month is found by going one month ahead and one day back. For
            ' example, from the 1st of a 30-day month, the 1st of the next month minus one day
            ' gives 30, so d29 and d30 get filler and d31 stays unset.
            Dim Competencia As Date = txtCompetencia.Text
            Dim DataCompetenciaMais1Mes As Date = Competencia.AddMonths(1)
            Dim UltimoDiaMes As Date = DataCompetenciaMais1Mes.AddDays(-1)

            UltimoDia = UltimoDiaMes.Day

            If UltimoDia >= 29 Then rec.d29 = "               ."
            If UltimoDia >= 30 Then rec.d30 = "               ."
            If UltimoDia >= 31 Then rec.d31 = "                ."

            tabReport.Rows.Add(rec)
        End If

        Try
            Dim tab1 As New DataTable("Tabela")
            tab1 = tabReport

            Dim rpt As rptVisaoSitSAT = New rptVisaoSitSAT

            rpt.SetDataSource(tab1)

            ' The Crystal Reports formula text is wrapped in single quotes, so the report
            ' evaluates it as a string literal.
            rpt.DataDefinition.FormulaFields("competencia").Text = "'" + txtCompetencia.Text + "'"

            If DataGridView1.Rows.Count = 0 Then
                rpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não existem registros a serem impressos.'"
            End If

            Dim Viewer As TorreNo.rptViewer = New TorreNo.rptViewer

            Viewer.rptDocument = rpt
            ' The viewer is modal, so the wait cursor is reset in Finally only after the user
            ' closes it.
            Viewer.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The month change clears the grid's columns, so data from the previous month cannot be
    ''' printed or clicked under the new month. txtDe is kept in step with the chosen month.
    ''' </summary>
    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        DataGridView1.Columns.Clear()

        txtDe.Value = txtCompetencia.Value

        AjustaAntigoNovo()
    End Sub

    ''' <summary>
    ''' A local NSerie shadows the form field here, so opening the detail never changes the
    ''' selection used by SubEfetuarManutencao.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.SelectedCells.Count < 0 Then Exit Sub
        ' Headers and the five fixed columns (index < 5) are ignored. Only day cells open the
        ' detail.
        If e.RowIndex < 0 Or e.ColumnIndex < 5 Then Exit Sub
        Try
            Dim tab As New DataTable
            Dim Competencia As String
            Dim NSerie As String

            ' The day comes from the column header, not the index. For example, header "07" gives
            ' Val 7, then "07/" followed by the month/year text, which is passed as both start and
            ' end of the range.
            Competencia = Format(Val(DataGridView1.Columns(e.ColumnIndex).HeaderText.Trim), "00") + "/" + txtCompetencia.Text

            NSerie = DataGridView1.Rows(e.RowIndex).Cells("NSerieSAT").Value.ToString.Trim
            Funcoes.ExibicaoMapaSATDia(tab, Identificacao, NSerie, My.Settings.ConnectionStringDB, Competencia, Competencia, "S")

            Dim FormMapa As New RaldaTorSATMapaRes

            FormMapa.CaixaEntrada = Identificacao
            FormMapa.ConnectionString = My.Settings.ConnectionStringDB

            FormMapa.RegimeEspecialICMS2 = RegimeEspecialICMS2

            ' Only the first result row is used. If the query returns no rows, Rows(0) throws and
            ' the Catch shows the message instead of opening the form.
            FormMapa.txtNSerieSAT.Text = tab.Rows(0).Item("NSerieSAT").ToString
            FormMapa.txtUltCFe.Text = tab.Rows(0).Item("UltimoCFe").ToString
            FormMapa.txtPrimCFe.Text = tab.Rows(0).Item("PrimeiroCFE").ToString
            FormMapa.txtUltCFeAnterior.Text = tab.Rows(0).Item("UltimoCfEAnt").ToString
            FormMapa.txtPrimeiroCFePos.Text = tab.Rows(0).Item("PrimeiroCfePos").ToString
            FormMapa.txtDataEmissao.Text = Format(CDate(tab.Rows(0).Item("DataEmissao")), "dd/MM/yyyy")

            ' The automatic update time is preferred and shown with seconds. The manual value is
            ' shown as raw text only when it parses as a date. If neither parses, the field keeps
            ' its default.
            If IsDate(tab.Rows(0).Item("UltimaAtualizacao")) Then
                FormMapa.txtDataUltimaAtualizacao.Text = Format(CDate(tab.Rows(0).Item("UltimaAtualizacao")), "dd/MM/yyyy HH:mm:ss")

            ElseIf IsDate(tab.Rows(0).Item("UltimaAtualizacaoManual").ToString) Then
                FormMapa.txtDataUltimaAtualizacao.Text = tab.Rows(0).Item("UltimaAtualizacaoManual").ToString

            End If

            FormMapa.txtStatus.Text = tab.Rows(0).Item("Status").ToString

            ' The numbered ICMS1 to ICMS7 and Base1 to Base7 columns are mapped to the form's
            ' properties in exactly this pairing, so changing either side means changing both in
            ' step.
            FormMapa.ValorICMS7 = tab.Rows(0).Item("ICMS1").ToString
            FormMapa.ValorICMS3 = tab.Rows(0).Item("ICMS2").ToString
            FormMapa.ValorICMS8 = tab.Rows(0).Item("ICMS3").ToString
            FormMapa.ValorICMS12 = tab.Rows(0).Item("ICMS4").ToString
            FormMapa.ValorICMS18 = tab.Rows(0).Item("ICMS5").ToString
            FormMapa.ValorICMS25 = tab.Rows(0).Item("ICMS6").ToString
            FormMapa.ValorICMS11 = tab.Rows(0).Item("ICMS7").ToString

            FormMapa.ValorBase7 = tab.Rows(0).Item("Base1").ToString
            FormMapa.ValorBase3 = tab.Rows(0).Item("Base2").ToString
            FormMapa.ValorBase8 = tab.Rows(0).Item("Base3").ToString
            FormMapa.ValorBase12 = tab.Rows(0).Item("Base4").ToString
            FormMapa.ValorBase18 = tab.Rows(0).Item("Base5").ToString
            FormMapa.ValorBase25 = tab.Rows(0).Item("Base6").ToString
            FormMapa.ValorBase11 = tab.Rows(0).Item("Base7").ToString

            FormMapa.txtFaixasAusentes.Text = tab.Rows(0).Item("FaixasAusentes").ToString.Trim

            FormMapa.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Toggling whether deactivated equipment is included empties the grid, so the user must query
    ''' again before the view matches the toggle.
    ''' </summary>
    Private Sub btnIncluiDesativadas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIncluiDesativadas.Click
        DataGridView1.Columns.Clear()
    End Sub


    Private Sub btnRecalcularMapa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalcularMapa.Click

        ' Answering No ends here. Yes only reveals pnlCalcSAT, and no recalculation runs in this
        ' handler.
        If MsgBox("Deseja Recalcular o Mapa SAT?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then Exit Sub

        pnlCalcSAT.Visible = True
    End Sub

End Class
