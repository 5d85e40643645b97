' Charts the month-by-month evolution of federal contribution figures read from the M-block tables
' (M100, M200, M210, M400, M500, M600, M610, M800) for one CaixaEntradaMatriz over a chosen De/Até
' period. cmbOpcoes picks the measure and rebuilds the two list boxes: lstSIM holds the series to
' draw and lstCONTRIB holds the unused ones. btnConsultar_Click assembles one SQL batch whose
' selected columns are named after the lstSIM items, reads it, and adds one chart point per row to
' each same-named series. The style, type and format combos redraw by calling btnConsultar_Click
' again, and LimpaCharts clears the chart whenever the selection changes.
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting

Public Class frmEvolucaoImpostosFederal

    ''' <summary>
    ''' Shared by every handler: Funcoes builds the SQL literals and parses the numbers, while DB
    ''' and cmd are the single connection and command that every query reuses.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date
    ''' <summary>
    ''' Read in Form_Load and in every query, but never assigned by this form, so the opener must
    ''' fill them before the form loads.
    ''' </summary>
    Public CaixaEntradaCNPJ As String = ""
    Public CaixaEntradaMatriz As String = ""
    Public ConnectionStringSPED As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsEstaServidorHistorico As String = ""

    Public TSPED As String = "N"
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The connection is configured first on purpose, because setting the combos' SelectedIndex
        ' below fires their change handlers, and these can reach btnConsultar_Click.
        DB.ConnectionString() = ConnectionStringDB
        cmd.Connection = DB
        cmd.CommandTimeout = 120

        cmbEstilo.Items.Clear()
        cmbEstilo.Items.Add("Default")
        cmbEstilo.Items.Add("Emboss")
        cmbEstilo.Items.Add("Cylinder")
        cmbEstilo.Items.Add("Wedge")
        cmbEstilo.Items.Add("LightToDark")
        cmbEstilo.SelectedIndex = 0

        cmbTipoGrafico.Items.Clear()
        cmbTipoGrafico.Items.Add("Colunas")
        cmbTipoGrafico.Items.Add("Linhas")
        cmbTipoGrafico.Items.Add("Barras")
        cmbTipoGrafico.Items.Add("Barras Empilhadas")
        cmbTipoGrafico.Items.Add("Barras Empilhadas (100)")
        cmbTipoGrafico.Items.Add("Area")
        cmbTipoGrafico.SelectedIndex = 0

        cmbFormato.Items.Clear()
        cmbFormato.Items.Add("2D")
        cmbFormato.Items.Add("3D")
        cmbFormato.SelectedIndex = 0

        cmbOpcoes.Items.Clear()
        cmbOpcoes.Items.Add("Total Geral Recolhimento")
        cmbOpcoes.Items.Add("Total Geral Receita")
        cmbOpcoes.Items.Add("Total Receita Sujeita a Contribuicao")
        cmbOpcoes.Items.Add("Total Receita Não Sujeita a Contribuicao")
        cmbOpcoes.Items.Add("Total Creditos Gerados - Geral")
        cmbOpcoes.Items.Add("Total Creditos Gerados - PIS")
        cmbOpcoes.Items.Add("Total Creditos Gerados - COFINS")
        cmbOpcoes.Items.Add("Composição das Contribuições ...")
        ' Choosing this option fires cmbOpcoes_SelectedIndexChanged, which fills lstCONTRIB,
        ' empties lstSIM and enables the lists, so the form opens with no chart drawn.
        cmbOpcoes.SelectedIndex = cmbOpcoes.FindString("Composição das Contribuições ...")

        ' On a historical server with a chosen exercise, the end date is locked inside that year.
        ' Otherwise it starts at the first day of the current competence month that
        ' TSPEDCompetencia reports for the CNPJ.
        If My.Settings.EstaServidorHistorico = "S" And Val(ExercicioEscolhido) <> 0 Then
            txtAte.Value = "01/01/" + ExercicioEscolhido
            txtAte.MinDate = "01/01/" + ExercicioEscolhido
            txtAte.MaxDate = "31/12/" + ExercicioEscolhido
        Else
            CompetenciaInicial = "01/" + Format(Now, "MM/yyyy")

            Dim Competencia As String = ""
            Dim CompetenciaMes As String = ""
            Dim CompeAtual As New TSPEDCompetencia(ConnectionStringDB)
            CompeAtual.CompetenciaAtual(CaixaEntradaCNPJ, Competencia, CompetenciaMes)
            ' Built from the two strings the call leaves in Competencia and CompetenciaMes, for
            ' example "01/" + "05" + "/" + "2024".
            CompetenciaInicial = "01/" + CompetenciaMes + "/" + Competencia

            txtAte.Value = CompetenciaInicial
        End If

        ' The default window is three months back from the end date. For example, an end date of
        ' 01/05/2024 gives a start date of 01/02/2024.
        txtDe.Value = txtAte.Value.AddMonths(-3)

    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub LimpaCharts()
        ' Series.Clear is needed because btnConsultar_Click adds series by name, and re-adding the
        ' same names must start from an empty collection. 3D and the titles are reset too, so a
        ' stale chart never stays on screen.
        Chart1.ResetAutoValues()
        Chart1.Series.Clear()
        Chart1.ChartAreas("ChartArea1").Area3DStyle.Enable3D = False
        Chart1.Titles.Clear()
    End Sub

    Private Sub btnConsultar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        ' An empty series list ends the query. The warning is shown only when the real button is
        ' the sender, so the combo handlers, which pass cmbOpcoes, exit silently.
        If lstSIM.Items.Count = 0 Then
            If sender.name = "btnConsultar" Then
                MsgBox("Nenhuma Série dos Débitos de Impostos Selecionados!", MsgBoxStyle.Exclamation + vbOKOnly, "MENSAGEM")
            End If
            Exit Sub
        End If

        LimpaCharts()

        ' Every series is named exactly like its lstSIM item, which is also the SQL column alias
        ' below. This match is what lets the read loop find each value by name.
        For i As Integer = 0 To lstSIM.Items.Count - 1
            Chart1.Series.Add(lstSIM.Items(i).ToString.Trim)
        Next

        Dim reader As OleDbDataReader
        Dim query As String = ""

        Try

            If DB.State = ConnectionState.Closed Then DB.Open()

            ' The three total branches share one pattern: the rows from two tables are inserted
            ' into the temp table #t, and the final select sums them per competence. A month
            ' present in both tables therefore shows their combined value.
            If (cmbOpcoes.Text = "Total Geral Recolhimento") Then
                query = "create table #t (Competencia char(7), VL_TOT_CONT_REC decimal(12,2) )"
                query += vbNewLine
                query += " insert #t (Competencia, VL_TOT_CONT_REC)"
                query += " select"
                ' Produces an "MM/yyyy" label. For example, Mes 3 and Ano 2023 give right('03',2)
                ' + '/' + '2023' = '03/2023'.
                query += " Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano),"
                query += " VL_TOT_CONT_REC = isnull(VL_TOT_CONT_REC,0)"
                query += " from	M200 (NOLOCK)"
                query += " where	CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                ' Year and zero-padded month are joined into a "yyyyMM" string, so a plain string
                ' comparison against the formatted picker dates works. For example, 2023/3 becomes
                ' '202303', which is at least '202302' and at most '202305'.
                query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                query += vbNewLine
                query += " insert #t (Competencia, VL_TOT_CONT_REC)"
                query += " select"
                query += " Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano),"
                query += " VL_TOT_CONT_REC = isnull(VL_TOT_CONT_REC,0)"
                query += " from	M600 (NOLOCK)"
                query += " where	CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                query += vbNewLine
                query += " select"
                query += " Competencia"
                For i As Integer = 0 To lstSIM.Items.Count - 1
                    query += ",[" + lstSIM.Items(i).ToString.Trim + "] = " + CamposGeral(lstSIM.Items(i).ToString.Trim)
                Next
                query += " from #t (NOLOCK)"
                ' Sorting by the last four characters and then the first two orders '03/2023' by
                ' '2023' and then '03'. This gives chronological order, which a plain sort of the
                ' "MM/yyyy" text would not.
                query += " group by Competencia order by right(Competencia,4), left(Competencia,2)"
                query += vbNewLine

            ElseIf (cmbOpcoes.Text = "Total Geral Receita" Or cmbOpcoes.Text = "Total Receita Sujeita a Contribuicao" Or cmbOpcoes.Text = "Total Receita Não Sujeita a Contribuicao") Then
                query = "create table #t (Competencia char(7), VL_REC decimal(12,2) )"
                query += vbNewLine
                ' The option decides which tables feed #t. "Total Geral Receita" takes all four,
                ' the taxable option takes only M210 and M610, and the non-taxable option takes
                ' only M400 and M800.
                If (cmbOpcoes.Text = "Total Geral Receita" Or cmbOpcoes.Text = "Total Receita Sujeita a Contribuicao") Then
                    query += " insert #t (Competencia, VL_REC)"
                    query += " select"
                    query += " Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano),"
                    query += " VL_REC = VL_REC_BRT"
                    query += " from	M210 (NOLOCK)"
                    query += " where	CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                    query += vbNewLine
                    query += " insert #t (Competencia, VL_REC)"
                    query += " select"
                    query += " Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano),"
                    query += " VL_REC = VL_REC_BRT"
                    query += " from	M610 (NOLOCK)"
                    query += " where	CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                    query += vbNewLine
                End If
                If (cmbOpcoes.Text = "Total Geral Receita" Or cmbOpcoes.Text = "Total Receita Não Sujeita a Contribuicao") Then
                    query += " insert #t (Competencia, VL_REC)"
                    query += " select"
                    query += " Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano),"
                    query += " VL_REC = VL_TOT_REC"
                    query += " from	M400 (NOLOCK)"
                    query += " where	CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                    query += vbNewLine
                    query += " insert #t (Competencia, VL_REC)"
                    query += " select"
                    query += " Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano),"
                    query += " VL_REC = VL_TOT_REC"
                    query += " from	M800 (NOLOCK)"
                    query += " where	CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                    query += vbNewLine
                End If
                query += " select"
                query += " Competencia"
                For i As Integer = 0 To lstSIM.Items.Count - 1
                    query += ",[" + lstSIM.Items(i).ToString.Trim + "] = " + CamposGeral(lstSIM.Items(i).ToString.Trim)
                Next
                query += " from #t (NOLOCK)"
                query += " group by Competencia order by right(Competencia,4), left(Competencia,2)"
                query += vbNewLine

            ElseIf (cmbOpcoes.Text = "Total Creditos Gerados - Geral" Or cmbOpcoes.Text = "Total Creditos Gerados - PIS" Or cmbOpcoes.Text = "Total Creditos Gerados - COFINS") Then
                query = "create table #t (Competencia char(7), VL_CRED decimal(12,2) )"
                query += vbNewLine
                ' The PIS option reads only M100 and the COFINS option reads only M500, while
                ' "Geral" inserts both, so their values add up per month. For example, 100 from
                ' M100 plus 460 from M500 gives SUM(VL_CRED) = 560.
                If (cmbOpcoes.Text = "Total Creditos Gerados - Geral" Or cmbOpcoes.Text = "Total Creditos Gerados - PIS") Then
                    query += " insert #t (Competencia, VL_CRED)"
                    query += " select"
                    query += " Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano),"
                    ' The alias VL_REC has no effect here, because INSERT ... SELECT fills the
                    ' columns by position, so the expression still lands in VL_CRED.
                    query += " VL_REC = (VL_CRED + VL_AJUS_ACRES - VL_AJUS_REDUC)"
                    query += " from	M100 (NOLOCK)"
                    query += " where	CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                    query += vbNewLine
                End If
                If (cmbOpcoes.Text = "Total Creditos Gerados - Geral" Or cmbOpcoes.Text = "Total Creditos Gerados - COFINS") Then
                    query += " insert #t (Competencia, VL_CRED)"
                    query += " select"
                    query += " Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano),"
                    query += " VL_REC = (VL_CRED + VL_AJUS_ACRES - VL_AJUS_REDUC)"
                    query += " from	M500 (NOLOCK)"
                    query += " where	CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                    query += " and convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                    query += vbNewLine
                End If
                query += " select"
                query += " Competencia"
                For i As Integer = 0 To lstSIM.Items.Count - 1
                    query += ",[" + lstSIM.Items(i).ToString.Trim + "] = " + CamposGeral(lstSIM.Items(i).ToString.Trim)
                Next
                query += " from #t (NOLOCK)"
                query += " group by Competencia order by right(Competencia,4), left(Competencia,2)"
                query += vbNewLine

            ElseIf (cmbOpcoes.Text = "Composição das Contribuições ...") Then
                ' Here each column is a CamposCONTRIB expression, and M600 is left-joined to M200
                ' on the same matriz, year and month. A month therefore appears only if it has an
                ' M200 row, and its COFINS columns come from the matching M600 row.
                query = "select"
                query += " Competencia =  right('0' + convert(varchar(2),M200.Mes),2) + '/' + convert(varchar(4),M200.Ano)"
                For i As Integer = 0 To lstSIM.Items.Count - 1
                    query += ",[" + lstSIM.Items(i).ToString.Trim + "] = " + CamposCONTRIB(lstSIM.Items(i).ToString.Trim)
                Next
                query += " from   M200 (NOLOCK)"
                query += " LEFT JOIN M600 (NOLOCK) "
                query += " ON ( M200.CaixaEntradaMatriz = M600.CaixaEntradaMatriz and M200.Ano = M600.Ano and M200.Mes = M600.Mes )"
                query += " where	M200.CaixaEntradaMatriz = " & Funcoes.aspas(CaixaEntradaMatriz)
                query += " and convert(varchar(4),M200.Ano) + right('0' + convert(varchar(2),M200.Mes),2) >= " & Funcoes.aspas(Format(txtDe.Value, "yyyyMM"))
                query += " and convert(varchar(4),M200.Ano) + right('0' + convert(varchar(2),M200.Mes),2) <= " & Funcoes.aspas(Format(txtAte.Value, "yyyyMM"))
                query += " group by right('0' + convert(varchar(2),M200.Mes),2) + '/' + convert(varchar(4),M200.Ano)"
                ' Because the grouping uses the label, min(Ano) and min(Mes) give the year and
                ' month of each group so the results sort chronologically.
                query += " order by min(M200.Ano), min(M200.Mes)"
            End If

            ' The total options send a multi-statement batch that creates #t. A second run on the
            ' same still-open session would find #t already existing, and the Finally block closes
            ' the connection after each run.
            cmd.CommandText = query
            reader = cmd.ExecuteReader()

            ' Each row adds one point to every series, in row order. The SQL ordering therefore
            ' sets the left-to-right order of months on the axis.
            Do While (reader.Read())

                For i As Integer = 0 To lstSIM.Items.Count - 1
                    AdicionaSerie(reader("Competencia").ToString.Trim, lstSIM.Items(i).ToString.Trim, Funcoes.MyVal(reader(lstSIM.Items(i).ToString.Trim).ToString.Trim))
                Next

            Loop
            reader.Close()

            'definicoes adicionais de cada serie
            For i As Integer = 0 To lstSIM.Items.Count - 1
                ' SeriesChartType returns an Integer, which is converted to the chart's enum when
                ' assigned.
                Chart1.Series(lstSIM.Items(i).ToString.Trim).ChartType = SeriesChartType(cmbTipoGrafico.Text)
                Chart1.Series(lstSIM.Items(i).ToString.Trim)("BarLabelStyle") = "Center"
                Chart1.Series(lstSIM.Items(i).ToString.Trim)("DrawingStyle") = cmbEstilo.Text
                Chart1.Series(lstSIM.Items(i).ToString.Trim).IsVisibleInLegend = True
                Chart1.Series(lstSIM.Items(i).ToString.Trim).IsValueShownAsLabel = True
            Next

            ' Any format text other than "2D" turns 3D on.
            Chart1.ChartAreas("ChartArea1").Area3DStyle.Enable3D = IIf(cmbFormato.Text = "2D", False, True)

            Chart1.Titles.Clear()
            Chart1.Titles.Add(cmbOpcoes.Text)
            Chart1.Titles(0).Font = New Font(Chart1.Titles(0).Font, Drawing.FontStyle.Bold)

        Catch myerror As Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & myerror.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        Finally
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try

    End Sub
    ''' <summary>
    ''' AddY appends a point at the next x position, and the label is then set on the last point,
    ''' which is the one just added.
    ''' </summary>
    Private Sub AdicionaSerie(ByVal Competencia As String, ByVal Serie As String, ByVal Valor As Double)

        Chart1.Series(Serie).Points.AddY(Valor)
        Chart1.Series(Serie).Points(Chart1.Series(Serie).Points.Count - 1).AxisLabel = Competencia

    End Sub

    ''' <summary>
    ''' Maps the Portuguese combo text to a chart type. Unrecognised text keeps the Column default.
    ''' </summary>
    Private Function SeriesChartType(ByVal Opcao As String) As Integer
        Dim Valor As Integer = DataVisualization.Charting.SeriesChartType.Column
        If (Opcao = "Colunas") Then
            Valor = DataVisualization.Charting.SeriesChartType.Column
        ElseIf (Opcao = "Linhas") Then
            Valor = DataVisualization.Charting.SeriesChartType.Line
        ElseIf (Opcao = "Barras") Then
            Valor = DataVisualization.Charting.SeriesChartType.Bar
        ElseIf (Opcao = "Barras Empilhadas") Then
            Valor = DataVisualization.Charting.SeriesChartType.StackedBar
        ElseIf (Opcao = "Barras Empilhadas (100)") Then
            Valor = DataVisualization.Charting.SeriesChartType.StackedBar100
        ElseIf (Opcao = "Area") Then
            Valor = DataVisualization.Charting.SeriesChartType.Area
        End If
        Return Valor
    End Function
    ''' <summary>
    ''' The keys are the cmbOpcoes texts, which the total options place as the single lstSIM item.
    ''' The values sum the column of #t that the matching branch fills, and an unknown key returns
    ''' an empty string. The dictionary is rebuilt on each call.
    ''' </summary>
    Private Function CamposGeral(ByVal Opcao As String) As String
        Dim Valor As String = ""
        Dim obj As New Dictionary(Of String, String)
        obj.Add("Total Geral Recolhimento", "SUM(VL_TOT_CONT_REC)")
        obj.Add("Total Geral Receita", "sum(VL_REC)")
        obj.Add("Total Receita Sujeita a Contribuicao", "SUM(VL_REC)")
        obj.Add("Total Receita Não Sujeita a Contribuicao", "SUM(VL_REC)")
        obj.Add("Total Creditos Gerados - Geral", "SUM(VL_CRED)")
        obj.Add("Total Creditos Gerados - PIS", "SUM(VL_CRED)")
        obj.Add("Total Creditos Gerados - COFINS", "SUM(VL_CRED)")
        If obj.ContainsKey(Opcao) Then Valor = obj.Item(Opcao)
        Return Valor
    End Function
    ''' <summary>
    ''' The keys are exactly the lstCONTRIB texts added in cmbOpcoes_SelectedIndexChanged. The
    ''' expressions name their table (M200 for PIS, M600 for COFINS) because the composition query
    ''' joins both tables, and the Outras Deducoes entry adds four columns per table.
    ''' </summary>
    Private Function CamposCONTRIB(ByVal Opcao As String) As String
        Dim Valor As String = ""
        Dim obj As New Dictionary(Of String, String)
        obj.Add("(PIS) Total das Contribuicoes", "SUM(M200.VL_TOT_CONT_NC_PER + M200.VL_TOT_CONT_CUM_PER)")
        obj.Add("(PIS) Total Creditos Utilizados", "SUM(M200.VL_TOT_CRED_DESC + M200.VL_TOT_CRED_DESC_ANT)")
        obj.Add("(PIS) Outras Deducoes + Retencoes na Fonte", "SUM(M200.VL_RET_NC + M200.VL_OUT_DED_NC + M200.VL_RET_CUM + M200.VL_OUT_DED_CUM)")
        obj.Add("(PIS) Total Contribuicao a Recolher", "SUM(M200.VL_TOT_CONT_REC)")
        obj.Add("(COFINS) Total das Contribuicoes", "SUM(M600.VL_TOT_CONT_NC_PER + M600.VL_TOT_CONT_CUM_PER)")
        obj.Add("(COFINS) Total Creditos Utilizados", "SUM(M600.VL_TOT_CRED_DESC + M600.VL_TOT_CRED_DESC_ANT)")
        obj.Add("(COFINS) Outras Deducoes + Retencoes na Fonte", "SUM(M600.VL_RET_NC + M600.VL_OUT_DED_NC + M600.VL_RET_CUM + M600.VL_OUT_DED_CUM)")
        obj.Add("(COFINS) Total Contribuicao a Recolher", "SUM(M600.VL_TOT_CONT_REC)")
        If obj.ContainsKey(Opcao) Then Valor = obj.Item(Opcao)
        Return Valor
    End Function
    ''' <summary>
    ''' Any style, type or format change clears the chart and re-runs the query, passing cmbOpcoes
    ''' as the sender so an empty series list exits without a message.
    ''' </summary>
    Private Sub Combos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoGrafico.SelectedIndexChanged, cmbFormato.SelectedIndexChanged, cmbEstilo.SelectedIndexChanged
        LimpaCharts()
        btnConsultar_Click(cmbOpcoes, e)
    End Sub
    Private Sub lstDebNao_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSIM.MouseDoubleClick, lstCONTRIB.MouseDoubleClick
        ' Moving items is allowed only for the composition option. A double-click moves the item
        ' to the other list and clears the chart without querying again, so the user must press
        ' Consultar or change a combo to redraw.
        If cmbOpcoes.Text = "Composição das Contribuições ..." Then
            If sender.name = "lstCONTRIB" Then
                If lstCONTRIB.SelectedIndex >= 0 Then
                    lstSIM.Items.Add(lstCONTRIB.Items(lstCONTRIB.SelectedIndex).ToString)
                    lstCONTRIB.Items.RemoveAt(lstCONTRIB.SelectedIndex)
                    LimpaCharts()
                End If
            End If
            If sender.name = "lstSIM" Then
                If lstSIM.SelectedIndex >= 0 Then
                    lstCONTRIB.Items.Add(lstSIM.Items(lstSIM.SelectedIndex).ToString)
                    lstSIM.Items.RemoveAt(lstSIM.SelectedIndex)
                    LimpaCharts()
                End If
            End If
        End If
    End Sub

    Private Sub cmbOpcoes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOpcoes.SelectedIndexChanged
        LimpaCharts()

        lstCONTRIB.Items.Clear()
        lstSIM.Items.Clear()
        ' Since lstSIM is sorted, composition series are added, and appear in the legend, in
        ' alphabetical order rather than in the order they were picked.
        lstSIM.Sorted = True
        lstCONTRIB.Items.Add("(PIS) Total das Contribuicoes")
        lstCONTRIB.Items.Add("(PIS) Total Creditos Utilizados")
        lstCONTRIB.Items.Add("(PIS) Outras Deducoes + Retencoes na Fonte")
        lstCONTRIB.Items.Add("(PIS) Total Contribuicao a Recolher")
        lstCONTRIB.Items.Add("(COFINS) Total das Contribuicoes")
        lstCONTRIB.Items.Add("(COFINS) Total Creditos Utilizados")
        lstCONTRIB.Items.Add("(COFINS) Outras Deducoes + Retencoes na Fonte")
        lstCONTRIB.Items.Add("(COFINS) Total Contribuicao a Recolher")
        ' Everything is disabled first and then re-enabled only for the composition option. The
        ' single-total options therefore always chart with the default style, the Colunas type and
        ' 2D.
        lstCONTRIB.Enabled = False
        lstSIM.Enabled = False

        cmbEstilo.Enabled = False
        cmbFormato.Enabled = False
        cmbTipoGrafico.Enabled = False

        ' Resetting these indexes can fire Combos_SelectedIndexChanged. lstSIM was just cleared,
        ' so that call exits silently instead of querying.
        cmbEstilo.SelectedIndex = 0
        cmbTipoGrafico.SelectedIndex = 0
        cmbFormato.SelectedIndex = 0

        If (cmbOpcoes.Text = "Total Geral Recolhimento") Or (cmbOpcoes.Text = "Total Geral Receita") Or (cmbOpcoes.Text = "Total Receita Sujeita a Contribuicao") Or (cmbOpcoes.Text = "Total Receita Não Sujeita a Contribuicao") Or (cmbOpcoes.Text = "Total Creditos Gerados - Geral") Or (cmbOpcoes.Text = "Total Creditos Gerados - PIS") Or (cmbOpcoes.Text = "Total Creditos Gerados - COFINS") Then
            ' For a single-total option, the option text itself becomes the only series and column
            ' alias, and the chart is drawn at once.
            lstSIM.Items.Add(cmbOpcoes.Text)
            btnConsultar_Click(cmbOpcoes, e)
        ElseIf cmbOpcoes.Text = "Composição das Contribuições ..." Then
            lstCONTRIB.Enabled = True
            lstSIM.Enabled = True

            cmbEstilo.Enabled = True
            cmbFormato.Enabled = True
            cmbTipoGrafico.Enabled = True
        End If
    End Sub
End Class
