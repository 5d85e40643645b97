' The form's monitor and dashboard handlers live here, all working through the combo selections
' and TORROREXFuncoes.TSPED. Clicking a quantity bar selects the matching centralizador and caixa
' de entrada in the combos, sets the intervention status and every file-type filter, and reruns
' the main grid refresh. The four-server dashboard (amarelo, azul, verde, vermelho) is rebuilt
' from an eight-table DataSet plus a chart table, either by double-clicking a monitor picture or
' on each timer tick unless frozen. The timer is held off while a rebuild runs. Other handlers
' process status-7 tickets selected in the grid, repaint row icons after sorting, and regex-filter
' the caixa de entrada combo against the full list kept in its Tag.
Imports TORROREXFuncoes
Imports ValdaNo.Utilitarios
Imports System.Data.SqlClient

Partial Public Class frmAppFilasTSped_Preto
    Inherits System.Windows.Forms.Form

#Region " MÉTODOS "

    ''' <summary>
    ''' Shared handler for barQT1 to barQT10: each bar's Tag must hold "caixa|centralizador", for
    ''' example "45|12", which becomes porCaixaEntrada "45" and porCentralizador "12".
    ''' </summary>
    Private Sub barTop10_Click(sender As Object, e As EventArgs) Handles barQT1.Click, barQT2.Click, barQT3.Click, barQT4.Click, barQT5.Click, barQT6.Click, barQT7.Click, barQT8.Click, barQT9.Click, barQT10.Click

        Dim porCaixaEntrada As String, porCentralizador As String

        ' A bar whose Value is 0 has nothing to open, so the click is ignored before the cursor
        ' changes.
        If sender.Value = 0 Then
            Exit Sub
        End If

        Try

            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor paint before the searches and the refresh start.
            Application.DoEvents()

            ' A Tag without "|" makes index 1 fail here; the exception is caught below and only
            ' shown in a message box.
            porCaixaEntrada = sender.TAG.ToString.Split("|")(0)
            porCentralizador = sender.TAG.ToString.Split("|")(1)

            Dim cxLocalizada As Boolean = False
            ' Combo items are compared by the text after their last "-", so an item "Matriz-12"
            ' matches centralizador "12". The centralizador is selected first, then the caixa de
            ' entrada is searched in whatever items that combo holds at that point.
            For i = 0 To Me.cmbCentralizador.Items.Count - 1

                '..adicionar o item selecionado no combo de centralizador.
                If Me.cmbCentralizador.Items(i).ToString.Split("-")(Me.cmbCentralizador.Items(i).ToString.Split("-").Length - 1) = porCentralizador Then
                    Me.cmbCentralizador.SelectedIndex = i
                    '.. sinalizar que ja localizou o centralizador.
                    cxLocalizada = True
                    Exit For
                End If

            Next

            '.. caso nao tenha localizado-se entao eh porque o usuario nao possui premissao de acesso para visualizar o centralizador/caixa de entrada
            If Not cxLocalizada Then
                ' An item the user cannot see is absent from the combo, so failing to find it is
                ' reported as missing access; the throw skips every later step, including the
                ' refresh.
                Throw New Exception("Voce Não Tem Acesso a Este Centralizador")
            End If

            ' The same flag is reused for the second search, so it must be reset or a found
            ' centralizador would hide a missing caixa de entrada.
            cxLocalizada = False
            For i = 0 To Me.cmbCaixaEntrada.Items.Count - 1

                '..adicionar o item selecionado no combo de Caixa de entrada.
                If Me.cmbCaixaEntrada.Items(i).ToString.Split("-")(Me.cmbCaixaEntrada.Items(i).ToString.Split("-").Length - 1) = porCaixaEntrada Then
                    Me.cmbCaixaEntrada.SelectedIndex = i
                    '.. sinalizar que ja localizou a caixa de entrada.
                    cxLocalizada = True
                    Exit For
                End If

            Next

            '.. caso nao tenha localizado-se entao eh porque o usuario nao possui premissao de acesso para visualizar o centralizador/caixa de entrada
            If Not cxLocalizada Then
                Throw New Exception("Voce Não Tem Acesso a Esta Caixa de Entrada")
            End If

            ' FindString returns -1 when the text is absent, which leaves the status combo with no
            ' selection instead of failing.
            cmbStatus.SelectedIndex = cmbStatus.FindString("Intervenção (4)")

            ' All five file-type filters are switched on so the refresh is not narrowed by earlier
            ' filter choices.
            chkFiltroECF.Checked = True
            chkFiltroXMLEnt.Checked = True
            chkFiltroXMLSai.Checked = True
            chkFiltroSAT.Checked = True
            chkFiltroNFC.Checked = True

            ' The refresh runs with the combos and filters just set, so it must come after all of
            ' the assignments above.
            Me.btnRefresh_Click(Me.btnRefresh, e)

            Me.TabControl1.SelectedTab = tabGRID

        Catch ex As Exception
            ' Both access messages and unexpected errors land here and are shown as information,
            ' not as errors.
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        Finally
            ' Finally restores the cursor whether the drill-down succeeded or failed.
            Me.Cursor = Cursors.Default
            Application.DoEvents()
        End Try

    End Sub

    Private Sub btnFecharLog_Click(sender As System.Object, e As System.EventArgs) Handles btnFecharLog.Click
        Me.grpLOG.Visible = False
    End Sub

    Private Sub btnEnviarStatusAndamento_Click(sender As System.Object, e As System.EventArgs) Handles btnEnviarStatusAndamento.Click

    End Sub

#End Region

    Private Sub btnRevisaoStatusIntervencao_Click(sender As System.Object, e As System.EventArgs) Handles btnRevisaoStatusIntervencao.Click

        ' Nothing runs unless the user confirms.
        If MsgBox("Executar ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim objTSPED As New TORROREXFuncoes.TSPED
        ' All the work is done by TSPED.RevisarStatusIntervencao, which receives the DB2
        ' connection string, the login, and this form's progress bar and label.
        objTSPED.RevisarStatusIntervencao(ConnectionStringDB2, UsuarioLogin, Me.barRevisaoStatusIntervencao, Me.lblRevisaoStatusIntervencao)

    End Sub

#Region "GRID PRINCIPAL"

    ''' <summary>
    ''' Sets each grid row's icon from its queue status: "P" gets image 0 and any other value gets
    ''' image 2.
    ''' </summary>
    Private Sub PopularImagensDataGridView()

        For Each linha As DataGridViewRow In Me.DataGridView1.Rows

            ' The placeholder new row has no data cells to read, so it is skipped.
            If linha.IsNewRow Then Continue For

            If linha.Cells("StatusFilaTicketTSPED").Value.ToString.Trim = "P" Then
                linha.Cells("Imagem").Value = ImageList1.Images(0)
            Else
                linha.Cells("Imagem").Value = ImageList1.Images(2)
            End If

        Next


    End Sub

    ''' <summary>
    ''' Re-run after every sort so each row's icon again matches its own StatusFilaTicketTSPED
    ''' value.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As System.EventArgs) Handles DataGridView1.Sorted

        Me.PopularImagensDataGridView()

    End Sub

    ''' <summary>
    ''' Guards run in a fixed order: a selection, movement permission, the cancellation status, a
    ''' specific centralizador and caixa de entrada, then user confirmation. Any failed guard exits
    ''' without touching the database.
    ''' </summary>
    Private Sub btnProcessarCancelamento_Click(sender As System.Object, e As System.EventArgs) Handles btnProcessarCancelamento.Click

        If Me.DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Tickets Selecionados na GRID para Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The permission comes from the user setting PermMovimento; only "S" allows processing.
        If My.Settings.PermMovimento <> "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para a Funcionalidade de Escrituração dos Documentos do ZALSALIX." & vbCrLf & vbCrLf & _
                   "Funcionalidade Indisponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Processing is allowed only when the grid was loaded with status "Remover Escrituração
        ' (7)", compared by the combo's exact text.
        If Me.cmbStatus.Text <> "Remover Escrituração (7)" Then
            MsgBox("Tickets Não Estão Selecionados com o Status 'Cancelamento'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.cmbCentralizador.Text = "<Todos>" Or Me.cmbCaixaEntrada.Text = "<Todos>" Then
            MsgBox("Selecione Especificamente um Centralizador e uma Caixa de Entrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Efetuar o Processamento dos Tickets Selecionados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        ' Both keys come from the first selected row only and are used for the whole batch passed
        ' below.
        Dim CentralizadorPK As String = Me.DataGridView1.SelectedRows(0).Cells("CentralizadorPK").Value.ToString.Trim
        Dim CaixaEntradaPK As String = Me.DataGridView1.SelectedRows(0).Cells("CaixaEntradaPK").Value.ToString.Trim

        '.. remontar a stringconexao completa contendo senha
        Dim objRemontarStringConexaoComCentralizador As New TORROREXFuncoes.TSPED
        Dim StringConexaoComSenha As String = objRemontarStringConexaoComCentralizador.RemontarStringConexaoComCentralizador(ConnectionStringDB2, UsuarioLogin, CentralizadorPK)

        ' An empty connection string means the centralizador was not found or is blocked or
        ' cancelled, so processing stops before any ticket is touched.
        If StringConexaoComSenha.Trim.Length = 0 Then
            MsgBox("Centralizador/Caixa de Entrada Não Localizado ou com Status Bloqueado/Cancelado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The whole grid is passed, so ProcessarTicketsStatus7 gets the current selection along
        ' with the rebuilt connection string and caixa de entrada key.
        objRemontarStringConexaoComCentralizador.ProcessarTicketsStatus7(Me.DataGridView1, StringConexaoComSenha, CaixaEntradaPK, ConnectionStringDB2, UsuarioLogin)

        ' Reloads the grid so processed tickets show their new state.
        Me.btnRefresh_Click(sender, e)

    End Sub

#End Region

#Region "DASHBOARD MONITOR"

    ''' <summary>
    ''' Rebuilds all four server panels, both on double-click of a monitor picture and from the
    ''' timer tick.
    ''' </summary>
    Private Sub pctMon_DoubleClick(sender As Object, e As EventArgs) Handles pctMonAmarelo.DoubleClick, pctMonVermelho.DoubleClick, pctMonVerde.DoubleClick, pctMonAzul.DoubleClick

        '..durante o refresh da dashboard desativar o timer
        Me.TimerDashboardMonitor.Stop()
        ' The timer is held off so no tick starts another rebuild while this one runs.
        Me.TimerDashboardMonitor.Enabled = False

        Try

            ' Each counter is reset to "0" and each grid is unbound first, so a count missing from
            ' the new result shows zero rather than a stale value.
            Me.txtMonAmarelo1Parada.Text = "0" : Me.txtMonAmarelo1Ativa.Text = "0" : Me.txtMonAmarelo2.Text = "0"
            Me.DataGridViewAmarelo.Columns.Clear()
            Me.DataGridViewAmarelo.DataSource = Nothing

            Me.txtMonAzul1Parada.Text = "0" : Me.txtMonAzul1Ativa.Text = "0" : Me.txtMonAzul2.Text = "0"
            Me.DataGridViewAzul.Columns.Clear()
            Me.DataGridViewAzul.DataSource = Nothing

            Me.txtMonVerde1Parada.Text = "0" : Me.txtMonVerde1Ativa.Text = "0" : Me.txtMonVerde2.Text = "0"
            Me.DataGridViewVerde.Columns.Clear()
            Me.DataGridViewVerde.DataSource = Nothing

            Me.txtMonVermelho1Parada.Text = "0" : Me.txtMonVermelho1Ativa.Text = "0" : Me.txtMonVermelho2.Text = "0"
            Me.DataGridViewVermelho.Columns.Clear()
            Me.DataGridViewVermelho.DataSource = Nothing

            Dim objDataSet As New DataSet
            Dim objDataSetTSPED As New TORROREXFuncoes.TSPED
            ' Fills objDataSet for the current profile and combo selections. Tables 0 to 3 hold
            ' counts and tables 4 to 7 hold grid rows, in the order amarelo, azul, verde,
            ' vermelho.
            Call objDataSetTSPED.RefreshDashBoardMonitor(objDataSet, ConnectionStringDB2, PerfilUsuario, Me.cmbCentralizador, Me.cmbCaixaEntrada)

            ' Status "1" rows split into PARADA and ATIVA counts, while a Status "2" row fills the
            ' single second counter. If two rows hit the same box, the later row's Qtde overwrites
            ' the earlier one.
            For i = 0 To objDataSet.Tables(0).Rows.Count - 1
                If objDataSet.Tables(0).Rows(i).Item("Status").ToString.Trim = "1" Then

                    If objDataSet.Tables(0).Rows(i).Item("StatusFilaTicketTSPED").ToString.Trim = "PARADA" Then

                        Me.txtMonAmarelo1Parada.Text = objDataSet.Tables(0).Rows(i).Item("Qtde").ToString.Trim

                    ElseIf objDataSet.Tables(0).Rows(i).Item("StatusFilaTicketTSPED").ToString.Trim = "ATIVA" Then

                        Me.txtMonAmarelo1Ativa.Text = objDataSet.Tables(0).Rows(i).Item("Qtde").ToString.Trim

                    End If

                ElseIf objDataSet.Tables(0).Rows(i).Item("Status").ToString.Trim = "2" Then
                    Me.txtMonAmarelo2.Text = objDataSet.Tables(0).Rows(i).Item("Qtde").ToString.Trim
                End If
            Next

            For i = 0 To objDataSet.Tables(1).Rows.Count - 1
                If objDataSet.Tables(1).Rows(i).Item("Status").ToString.Trim = "1" Then

                    If objDataSet.Tables(1).Rows(i).Item("StatusFilaTicketTSPED").ToString.Trim = "PARADA" Then
                        Me.txtMonAzul1Parada.Text = objDataSet.Tables(1).Rows(i).Item("Qtde").ToString.Trim
                    ElseIf objDataSet.Tables(1).Rows(i).Item("StatusFilaTicketTSPED").ToString.Trim = "ATIVA" Then
                        Me.txtMonAzul1Ativa.Text = objDataSet.Tables(1).Rows(i).Item("Qtde").ToString.Trim
                    End If

                ElseIf objDataSet.Tables(1).Rows(i).Item("Status").ToString.Trim = "2" Then
                    Me.txtMonAzul2.Text = objDataSet.Tables(1).Rows(i).Item("Qtde").ToString.Trim
                End If
            Next

            For i = 0 To objDataSet.Tables(2).Rows.Count - 1
                If objDataSet.Tables(2).Rows(i).Item("Status").ToString.Trim = "1" Then

                    If objDataSet.Tables(2).Rows(i).Item("StatusFilaTicketTSPED").ToString.Trim = "PARADA" Then
                        Me.txtMonVerde1Parada.Text = objDataSet.Tables(2).Rows(i).Item("Qtde").ToString.Trim
                    ElseIf objDataSet.Tables(2).Rows(i).Item("StatusFilaTicketTSPED").ToString.Trim = "ATIVA" Then
                        Me.txtMonVerde1Ativa.Text = objDataSet.Tables(2).Rows(i).Item("Qtde").ToString.Trim
                    End If

                ElseIf objDataSet.Tables(2).Rows(i).Item("Status").ToString.Trim = "2" Then
                    Me.txtMonVerde2.Text = objDataSet.Tables(2).Rows(i).Item("Qtde").ToString.Trim
                End If
            Next

            For i = 0 To objDataSet.Tables(3).Rows.Count - 1
                If objDataSet.Tables(3).Rows(i).Item("Status").ToString.Trim = "1" Then

                    If objDataSet.Tables(3).Rows(i).Item("StatusFilaTicketTSPED").ToString.Trim = "PARADA" Then
                        Me.txtMonVermelho1Parada.Text = objDataSet.Tables(3).Rows(i).Item("Qtde").ToString.Trim
                    ElseIf objDataSet.Tables(3).Rows(i).Item("StatusFilaTicketTSPED").ToString.Trim = "ATIVA" Then
                        Me.txtMonVermelho1Ativa.Text = objDataSet.Tables(3).Rows(i).Item("Qtde").ToString.Trim
                    End If

                ElseIf objDataSet.Tables(3).Rows(i).Item("Status").ToString.Trim = "2" Then
                    Me.txtMonVermelho2.Text = objDataSet.Tables(3).Rows(i).Item("Qtde").ToString.Trim
                End If
            Next

            ' Each detail table is bound to its server's grid by position, so the order of the
            ' tables must match the order of the grids.
            Me.DataGridViewAmarelo.DataSource = objDataSet.Tables(4)
            Me.DataGridViewAzul.DataSource = objDataSet.Tables(5)
            Me.DataGridViewVerde.DataSource = objDataSet.Tables(6)
            Me.DataGridViewVermelho.DataSource = objDataSet.Tables(7)

            ' Formatting must follow binding, because it renames and hides generated columns; an
            ' empty grid with no columns is left as is.
            Me.FormataGridDashboardMonitor(Me.DataGridViewAmarelo)
            Me.FormataGridDashboardMonitor(Me.DataGridViewAzul)
            Me.FormataGridDashboardMonitor(Me.DataGridViewVerde)
            Me.FormataGridDashboardMonitor(Me.DataGridViewVermelho)

            Dim objDataTable As New DataTable
            ' The chart table comes from a separate call with the same profile and combo filters.
            Call objDataSetTSPED.RefreshDashBoardMonitorGrafico(objDataTable, ConnectionStringDB2, PerfilUsuario, Me.cmbCentralizador, Me.cmbCaixaEntrada)

            ' Each chart is cleared and its "Qtde" series recreated before points are added.
            ' Amarelo is formatted first because the other charts copy their title font from its
            ' title.
            Me.FormataChart(ChartAmarelo)
            Me.FormataChart(ChartAzul)
            Me.FormataChart(ChartVerde)
            Me.FormataChart(ChartVermelho)
            ' Rows are routed by SERVIDOR. Unknown names are ignored, and a second row for the
            ' same server appends six more points to its chart.
            For i = 0 To objDataTable.Rows.Count - 1
                If objDataTable.Rows(i).Item("SERVIDOR").ToString.Trim = "AMARELO" Then
                    Me.PopulaValoresChart(ChartAmarelo, objDataTable.Rows(i))
                ElseIf objDataTable.Rows(i).Item("SERVIDOR").ToString.Trim = "AZUL" Then
                    Me.PopulaValoresChart(ChartAzul, objDataTable.Rows(i))
                ElseIf objDataTable.Rows(i).Item("SERVIDOR").ToString.Trim = "VERDE" Then
                    Me.PopulaValoresChart(ChartVerde, objDataTable.Rows(i))
                ElseIf objDataTable.Rows(i).Item("SERVIDOR").ToString.Trim = "VERMELHO" Then
                    Me.PopulaValoresChart(ChartVermelho, objDataTable.Rows(i))
                End If
            Next

        Catch ex As Exception
            ' Any error ends the rebuild quietly with partly filled panels; Finally still restarts
            ' the timer.
            Exit Sub
        Finally
            '..apos o refresh da dashboard reativar o timer
            Me.TimerDashboardMonitor.Enabled = True
            Me.TimerDashboardMonitor.Start()
        End Try

    End Sub

    ''' <summary>
    ''' Adds six points from Qtde1 to Qtde6, labelled from -30' to -05' in five-minute steps, so the
    ''' oldest value sits leftmost. It needs the "Qtde" series created by FormataChart.
    ''' </summary>
    Private Sub PopulaValoresChart(ByRef Chart1 As DataVisualization.Charting.Chart, ByRef Registro As DataRow)

        Chart1.Series("Qtde").Points.AddY(Registro.Item("Qtde1"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-30'"

        Chart1.Series("Qtde").Points.AddY(Registro.Item("Qtde2"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-25'"

        Chart1.Series("Qtde").Points.AddY(Registro.Item("Qtde3"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-20'"

        Chart1.Series("Qtde").Points.AddY(Registro.Item("Qtde4"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-15'"

        Chart1.Series("Qtde").Points.AddY(Registro.Item("Qtde5"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-10'"

        Chart1.Series("Qtde").Points.AddY(Registro.Item("Qtde6"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-05'"

    End Sub

    Private Sub FormataChart(ByRef Chart1 As DataVisualization.Charting.Chart)

        '..limpar um eventual resquício de Valor do autovalue
        Chart1.ResetAutoValues()

        '..Limpar qualquer título/série
        Chart1.Series.Clear()

        '..Efetuar a customização do gráfico 3D
        Chart1.ChartAreas("ChartArea1").Area3DStyle.Enable3D = False

        '..Titulo
        Chart1.Titles.Clear()
        Chart1.Series.Add("Qtde")
        Chart1.Titles.Clear()
        Chart1.Titles.Add("Ult 30 min")
        ' The font is read from ChartAmarelo's first title. Because Amarelo is formatted first,
        ' that title already exists when the other charts are formatted.
        Chart1.Titles(0).Font = New Font(Me.ChartAmarelo.Titles(0).Font, FontStyle.Bold)

    End Sub

    ''' <summary>
    ''' Expects the columns COD_MOD, DataHoraInicioProcessamento, Tipo, Servidor and RoboTicketTSPED
    ''' in every bound table. It renames two of them, hides three, and makes the grid read-only with
    ''' alternating row colour.
    ''' </summary>
    Private Sub FormataGridDashboardMonitor(ByRef DataGridViewDashboard As DataGridView)

        If DataGridViewDashboard.Columns.Count = 0 Then Exit Sub

        DataGridViewDashboard.Columns("COD_MOD").HeaderText = "MOD"
        DataGridViewDashboard.Columns("DataHoraInicioProcessamento").HeaderText = "Inicio Proc."

        DataGridViewDashboard.Columns("Tipo").Visible = False
        DataGridViewDashboard.Columns("Servidor").Visible = False
        DataGridViewDashboard.Columns("RoboTicketTSPED").Visible = False

        DataGridViewDashboard.DefaultCellStyle.NullValue = ""

        '..formatacao
        For i As Integer = 0 To DataGridViewDashboard.ColumnCount - 1
            ' Only the last column fills the remaining width; the others size to their displayed
            ' cells.
            If i = DataGridViewDashboard.ColumnCount - 1 Then
                DataGridViewDashboard.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridViewDashboard.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridViewDashboard.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        DataGridViewDashboard.AllowUserToAddRows = False
        DataGridViewDashboard.AllowUserToDeleteRows = False
        DataGridViewDashboard.AllowUserToResizeColumns = True
        DataGridViewDashboard.AllowUserToResizeRows = False
        Dim CorLinhaParAlternada As New DataGridViewCellStyle
        CorLinhaParAlternada.BackColor = Color.FromArgb(&HD8, &HE4, &HF8)
        DataGridViewDashboard.AlternatingRowsDefaultCellStyle = CorLinhaParAlternada

        DataGridViewDashboard.MultiSelect = False
        DataGridViewDashboard.ReadOnly = True
        DataGridViewDashboard.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        DataGridViewDashboard.RowHeadersVisible = False

    End Sub

    ''' <summary>
    ''' Automatic refresh; while chkCongelar is checked the dashboard keeps its current figures.
    ''' </summary>
    Private Sub TimerDashboardMonitor_Tick(sender As Object, e As EventArgs) Handles TimerDashboardMonitor.Tick

        If Me.chkCongelar.Checked Then Exit Sub

        ' Reuses the double-click rebuild, which also stops and restarts this timer around its
        ' work.
        Call pctMon_DoubleClick(sender, e)

    End Sub

#End Region

#Region "FILTRAR CAIXAS DE ENTRADA"

    '..Filtrar entre as caixas de entrada
    Private Sub btnFiltrarCx_Click(sender As Object, e As System.EventArgs) Handles btnFiltrarCx.Click

        ' InputBox returns an empty string on Cancel, so Cancel and blank input both leave the
        ' list unchanged.
        Dim str As String = InputBox("Digite Texto:", "FILTRAR CAIXAS DE ENTRADA")
        If str.Trim.Length = 0 Then
            Exit Sub
        End If

        '..aplicar o filtro
        Dim EROne As System.Text.RegularExpressions.Regex = Nothing
        Try
            ' The text is used as a case-insensitive regular expression; an invalid pattern raises
            ' ArgumentException and is reported without clearing the combo.
            EROne = New System.Text.RegularExpressions.Regex(str, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Catch ex As ArgumentException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try

        '..Declarações...
        Dim cxs As New List(Of String)

        '..Carregar os items
        cxs = Me.cmbCaixaEntrada.Tag

        '..Limpar os itens do ComboCaixasEntrada...
        Me.cmbCaixaEntrada.Items.Clear()

        '..Varre e revarre os items atuais...
        For Each strItemdeacerto As String In cxs
            Dim EXMatch As System.Text.RegularExpressions.Match
            EXMatch = EROne.Match(strItemdeacerto)
            ' An item is kept when the pattern matches anywhere in it, so "sp" keeps "Loja-SP-10".
            If Not EXMatch.Value = "" Then Me.cmbCaixaEntrada.Items.Add(strItemdeacerto)
        Next

    End Sub

#End Region

End Class
