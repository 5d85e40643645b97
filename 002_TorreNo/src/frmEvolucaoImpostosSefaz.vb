''' <summary>
''' Charts, month by month, the ICMS of the own operations assessed for the inbox (register E110
''' kept by the ICMS assessment) between txtDe and txtAte: one total chosen in cmbOpcoes, or the
''' series of the composition moved from lstICMS to lstSIM. The ICMS counterpart of
''' frmEvolucaoImpostosFederal.
''' </summary>
Public Class frmEvolucaoImpostosSefaz

    Dim Funcoes As New TORROREXMonitorFuncoes
    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public TSPED As String = "N"

    Private Const Composicao As String = "Composição do ICMS Apurado ..."

    ''' <summary>The E110 expression of each series, by the name the lists and cmbOpcoes show.</summary>
    Private Shared ReadOnly Campos As New Dictionary(Of String, String) From {
        {"Total ICMS a Recolher", "SUM(VL_ICMS_RECOLHER)"},
        {"Total dos Débitos", "SUM(VL_TOT_DEBITOS + VL_AJ_DEBITOS + VL_TOT_AJ_DEBITOS + VL_ESTORNOS_CRED)"},
        {"Total dos Créditos", "SUM(VL_TOT_CREDITOS + VL_AJ_CREDITOS + VL_TOT_AJ_CREDITOS + VL_ESTORNOS_DEB)"},
        {"(ICMS) Débitos por Saídas", "SUM(VL_TOT_DEBITOS)"},
        {"(ICMS) Ajustes a Débito", "SUM(VL_AJ_DEBITOS + VL_TOT_AJ_DEBITOS)"},
        {"(ICMS) Estornos de Créditos", "SUM(VL_ESTORNOS_CRED)"},
        {"(ICMS) Créditos por Entradas", "SUM(VL_TOT_CREDITOS)"},
        {"(ICMS) Ajustes a Crédito", "SUM(VL_AJ_CREDITOS + VL_TOT_AJ_CREDITOS)"},
        {"(ICMS) Estornos de Débitos", "SUM(VL_ESTORNOS_DEB)"},
        {"(ICMS) Saldo Credor Anterior", "SUM(VL_SLD_CREDOR_ANT)"},
        {"(ICMS) Deduções", "SUM(VL_TOT_DED)"},
        {"(ICMS) ICMS a Recolher", "SUM(VL_ICMS_RECOLHER)"},
        {"(ICMS) Saldo Credor a Transportar", "SUM(VL_SLD_CREDOR_TRANSPORTAR)"},
        {"(ICMS) Débitos Especiais", "SUM(DEB_ESP)"}}

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cmbEstilo.Items.Clear()
        cmbEstilo.Items.AddRange(New String() {"Default", "Emboss", "Cylinder", "Wedge", "LightToDark"})
        cmbEstilo.SelectedIndex = 0
        cmbTipoGrafico.Items.Clear()
        cmbTipoGrafico.Items.AddRange(New String() {"Colunas", "Linhas", "Barras", "Barras Empilhadas", "Barras Empilhadas (100)", "Area"})
        cmbTipoGrafico.SelectedIndex = 0
        cmbFormato.Items.Clear()
        cmbFormato.Items.AddRange(New String() {"2D", "3D"})
        cmbFormato.SelectedIndex = 0

        cmbOpcoes.Items.Clear()
        cmbOpcoes.Items.AddRange(New String() {"Total ICMS a Recolher", "Total dos Débitos", "Total dos Créditos", Composicao})
        cmbOpcoes.SelectedIndex = cmbOpcoes.FindString(Composicao)

        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            txtAte.Value = "01/01/" + MySettingsExercicioEscolhido
            txtAte.MinDate = "01/01/" + MySettingsExercicioEscolhido
            txtAte.MaxDate = "31/12/" + MySettingsExercicioEscolhido
        ElseIf ConnectionStringSPED.Trim.Length <> 0 Then
            Dim Competencia As String = Format(Now, "yyyy")
            Dim CompetenciaMes As String = Format(Now, "MM")
            Dim CompeAtual As New TSPEDCompetencia(ConnectionStringSPED)
            CompeAtual.CompetenciaAtual(CaixaEntrada, Competencia, CompetenciaMes)
            txtAte.Value = "01/" + CompetenciaMes + "/" + Competencia
        End If
        ' The start month defaults to three months before the end month.
        txtDe.Value = txtAte.Value.AddMonths(-3)
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub LimpaCharts()
        Chart1.ResetAutoValues()
        Chart1.Series.Clear()
        Chart1.ChartAreas("ChartArea1").Area3DStyle.Enable3D = False
        Chart1.Titles.Clear()
    End Sub

    ''' <summary>
    ''' The query of the series in lstSIM: one row per month of E110 in the period, one column
    ''' per series; the inbox and the period go as parameters.
    ''' </summary>
    Private Function ConsultaSeries() As String
        Dim SQL As String = "SELECT Competencia = right('0' + convert(varchar(2),Mes),2) + '/' + convert(varchar(4),Ano)"
        For i As Integer = 0 To lstSIM.Items.Count - 1
            SQL &= ", [" & lstSIM.Items(i).ToString.Trim & "] = " & Campos(lstSIM.Items(i).ToString.Trim)
        Next
        SQL &= " FROM E110 (NOLOCK)"
        SQL &= " WHERE CaixaEntrada = ?"
        SQL &= " AND convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) >= ?"
        SQL &= " AND convert(varchar(4),Ano) + right('0' + convert(varchar(2),Mes),2) <= ?"
        SQL &= " GROUP BY Ano, Mes ORDER BY Ano, Mes"
        Return SQL
    End Function

    Private Sub btnConsultar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConsultar.Click
        If lstSIM.Items.Count = 0 Then
            ' Calls from the combos pass another sender, and an empty list then ends silently.
            If sender IsNot Nothing AndAlso sender Is btnConsultar Then
                MsgBox("Nenhuma Série do ICMS Selecionada!", MsgBoxStyle.Exclamation + vbOKOnly, "MENSAGEM")
            End If
            Exit Sub
        End If

        LimpaCharts()
        For i As Integer = 0 To lstSIM.Items.Count - 1
            Chart1.Series.Add(lstSIM.Items(i).ToString.Trim)
        Next

        ' The connection is made per query, so the screen opens also where OLE DB cannot be had.
        Dim DB As OleDbConnection = Nothing
        Try
            DB = New OleDbConnection(ConnectionStringSPED)
            Dim cmd As New OleDbCommand(ConsultaSeries(), DB)
            cmd.CommandTimeout = 120
            DB.Open()
            cmd.Parameters.AddWithValue("@CaixaEntrada", CaixaEntrada)
            cmd.Parameters.AddWithValue("@De", Format(txtDe.Value, "yyyyMM"))
            cmd.Parameters.AddWithValue("@Ate", Format(txtAte.Value, "yyyyMM"))
            Dim reader As OleDbDataReader = cmd.ExecuteReader()
            Do While reader.Read()
                For i As Integer = 0 To lstSIM.Items.Count - 1
                    AdicionaSerie(reader("Competencia").ToString.Trim, lstSIM.Items(i).ToString.Trim, Funcoes.MyVal(reader(lstSIM.Items(i).ToString.Trim).ToString.Trim))
                Next
            Loop
            reader.Close()

            For i As Integer = 0 To lstSIM.Items.Count - 1
                Dim Serie As DataVisualization.Charting.Series = Chart1.Series(lstSIM.Items(i).ToString.Trim)
                Serie.ChartType = SeriesChartType(cmbTipoGrafico.Text)
                Serie("BarLabelStyle") = "Center"
                Serie("DrawingStyle") = cmbEstilo.Text
                Serie.IsVisibleInLegend = True
                Serie.IsValueShownAsLabel = True
            Next
            Chart1.ChartAreas("ChartArea1").Area3DStyle.Enable3D = (cmbFormato.Text <> "2D")
            Chart1.Titles.Add(cmbOpcoes.Text)
            Chart1.Titles(0).Font = New Font(Chart1.Titles(0).Font, Drawing.FontStyle.Bold)
        Catch myerror As Data.OleDb.OleDbException
            MsgBox("Erro No Banco de Dados: " & myerror.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            If DB IsNot Nothing AndAlso DB.State = ConnectionState.Open Then DB.Close()
        End Try
    End Sub

    ''' <summary>The point's axis label is the competência (MM/yyyy).</summary>
    Private Sub AdicionaSerie(ByVal Competencia As String, ByVal Serie As String, ByVal Valor As Double)
        Chart1.Series(Serie).Points.AddY(Valor)
        Chart1.Series(Serie).Points(Chart1.Series(Serie).Points.Count - 1).AxisLabel = Competencia
    End Sub

    Private Function SeriesChartType(ByVal Opcao As String) As DataVisualization.Charting.SeriesChartType
        Select Case Opcao
            Case "Linhas" : Return DataVisualization.Charting.SeriesChartType.Line
            Case "Barras" : Return DataVisualization.Charting.SeriesChartType.Bar
            Case "Barras Empilhadas" : Return DataVisualization.Charting.SeriesChartType.StackedBar
            Case "Barras Empilhadas (100)" : Return DataVisualization.Charting.SeriesChartType.StackedBar100
            Case "Area" : Return DataVisualization.Charting.SeriesChartType.Area
        End Select
        Return DataVisualization.Charting.SeriesChartType.Column
    End Function

    Private Sub Combos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoGrafico.SelectedIndexChanged, cmbFormato.SelectedIndexChanged, cmbEstilo.SelectedIndexChanged
        LimpaCharts()
        btnConsultar_Click(cmbOpcoes, e)
    End Sub

    ''' <summary>In the composition, a double click moves a series between the two lists.</summary>
    Private Sub Listas_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstSIM.MouseDoubleClick, lstICMS.MouseDoubleClick
        If cmbOpcoes.Text <> Composicao Then Exit Sub
        Dim Origem As ListBox = CType(sender, ListBox)
        Dim Destino As ListBox = If(Origem Is lstICMS, lstSIM, lstICMS)
        If Origem.SelectedIndex >= 0 Then
            Destino.Items.Add(Origem.Items(Origem.SelectedIndex).ToString)
            Origem.Items.RemoveAt(Origem.SelectedIndex)
            LimpaCharts()
        End If
    End Sub

    ''' <summary>
    ''' A single total is charted at once, with the lists and combos locked; the composition
    ''' unlocks them and waits for the series to be chosen.
    ''' </summary>
    Private Sub cmbOpcoes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOpcoes.SelectedIndexChanged
        LimpaCharts()
        lstICMS.Items.Clear()
        lstSIM.Items.Clear()
        lstSIM.Sorted = True
        For Each Nome As String In Campos.Keys
            If Nome.StartsWith("(ICMS)") Then lstICMS.Items.Add(Nome)
        Next
        Dim EhComposicao As Boolean = (cmbOpcoes.Text = Composicao)
        lstICMS.Enabled = EhComposicao
        lstSIM.Enabled = EhComposicao
        cmbEstilo.Enabled = EhComposicao
        cmbFormato.Enabled = EhComposicao
        cmbTipoGrafico.Enabled = EhComposicao
        cmbEstilo.SelectedIndex = 0
        cmbTipoGrafico.SelectedIndex = 0
        cmbFormato.SelectedIndex = 0

        If Not EhComposicao Then
            lstSIM.Items.Add(cmbOpcoes.Text)
            btnConsultar_Click(cmbOpcoes, e)
        End If
    End Sub
End Class
