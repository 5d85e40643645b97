' Drives the dashboard side of the ticket-queue form. Clicking one of the ten quantity bars sets
' the centralizer and inbox combos from the bar's Tag, chooses status "Intervenção (4)", turns on
' every document filter, and opens the refreshed grid. A double-click on a monitor picture, or
' each timer tick, reloads the four colored panels from one TSPED call: counters, detail grids and
' six-point charts. All of these share the current cmbCentralizador and cmbCaixaEntrada
' selections. The timer is stopped during each reload and restarted in Finally, and
' cmbCaixaEntrada.Tag supplies the full inbox list that the regex filter narrows.
Imports TORROREXFuncoes

Partial Public Class frmAppFilasTSped
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sender is late-bound, so the bar's Value and Tag are read at run time. Tag must read
    ''' "IDCaixaEntrada|CodCentralizador": a Tag of "15|3" selects inbox "15" under centralizer "3".
    ''' A Tag without "|" throws IndexOutOfRange, and the Catch shows that as a message.
    ''' </summary>
    Private Sub barTop10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles barQT1.Click, barQT2.Click, barQT3.Click, barQT4.Click, barQT5.Click, barQT6.Click, barQT7.Click, barQT8.Click, barQT9.Click, barQT10.Click

        'VERIFICACAO DE TAG ZERO
        If sender.Value = 0 Then Exit Sub

        Try

            ' DoEvents lets the wait cursor paint before the combo searches and the grid refresh
            ' block the UI thread.
            Me.Cursor = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()

            Dim IDCaixaEntrada As String = sender.TAG.ToString.Split("|")(0)
            Dim CodCentralizador As String = sender.TAG.ToString.Split("|")(1)

            Dim Achou As Boolean = False

            ' The first loop only runs once the Tag has been parsed without error. The inbox
            ' search then runs against whatever cmbCaixaEntrada holds after the centralizer
            ' selection below.
            For I = 0 To cmbCentralizador.Items.Count - 1

                ' Items are matched on the text after their last "-", so an item "Loja Centro-3"
                ' matches code "3". An item with no "-" is compared whole, and the first match
                ' wins.
                If cmbCentralizador.Items.Item(I).ToString.Split("-")(cmbCentralizador.Items.Item(I).ToString.Split("-").Length - 1) = CodCentralizador Then
                    cmbCentralizador.SelectedIndex = I
                    Achou = True
                    Exit For
                End If

            Next

            ' Thrown rather than shown directly, so the Catch displays it and Finally still
            ' restores the cursor.
            If Not Achou Then Throw New Exception("Voce Não Tem Acesso a Este Centralizador")

            ' Reset so a centralizer hit cannot count as an inbox hit.
            Achou = False

            For I = 0 To cmbCaixaEntrada.Items.Count - 1
                If cmbCaixaEntrada.Items.Item(I).ToString.Split("-")(cmbCaixaEntrada.Items.Item(I).ToString.Split("-").Length - 1) = IDCaixaEntrada Then
                    cmbCaixaEntrada.SelectedIndex = I
                    Achou = True
                    Exit For
                End If
            Next

            If Not Achou Then Throw New Exception("Voce Não Tem Acesso a Esta Caixa de Entrada")

            ' FindString returns -1 when no item starts with this text, and SelectedIndex -1
            ' leaves no status selected.
            Me.cmbStatus.SelectedIndex = cmbStatus.FindString("Intervenção (4)")

            ' All five document-type filters are forced on, so filters the user unchecked earlier
            ' cannot hide tickets from the bar's count.
            Me.chkFiltroECF.Checked = True
            Me.chkFiltroXMLEnt.Checked = True
            Me.chkFiltroXMLSai.Checked = True
            Me.chkFiltroSAT.Checked = True
            Me.chkFiltroNFC.Checked = True

            ' Refresh runs with the new selections before the grid tab is shown, so the tab opens
            ' on loaded data.
            btnRefresh_Click(btnRefresh, e)
            TabControl1.SelectedTab = tabGRID

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")

        Finally

            ' Runs on success and on error alike, so the cursor never stays on wait.
            Me.Cursor = Cursors.Default
            System.Windows.Forms.Application.DoEvents()

        End Try
    End Sub

    Private Sub btnFecharLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFecharLog.Click
        grpLOG.Visible = False
    End Sub

    Private Sub btnEnviarStatusAndamento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnviarStatusAndamento.Click

    End Sub

    Private Sub btnRevisaoStatusIntervencao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRevisaoStatusIntervencao.Click

        ' Answering No skips the call, and any other answer proceeds.
        If MsgBox("Executar ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim objTs As New TSPED
        ' The progress bar and label are handed to TSPED so it can report progress on this form
        ' while it revises.
        objTs.RevisarStatusIntervencao(ConnectionStringDB2, UsuarioLogin, barRevisaoStatusIntervencao, lblRevisaoStatusIntervencao)

    End Sub

    ''' <summary>
    ''' Sets each row's icon from its status: "P" gets image 0, and every other value, including
    ''' empty, gets image 2. The new-row placeholder is skipped because it has no status value.
    ''' </summary>
    Private Sub PopularImagensDataGridView()

        Dim linha As System.Windows.Forms.DataGridViewRow

        For Each linha In DataGridView1.Rows
            If Not linha.IsNewRow Then

                If linha.Cells("StatusFilaTicketTSPED").Value.ToString.Trim = "P" Then
                    linha.Cells("Imagem").Value = ImageList1.Images.Item(0)
                Else
                    linha.Cells("Imagem").Value = ImageList1.Images.Item(2)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Re-applied after every sort so each row's icon keeps matching that row's status.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        PopularImagensDataGridView()
    End Sub

    Private Sub btnProcessarCancelamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessarCancelamento.Click

        ' Checks run in this order: a selection exists, the permission setting is "S", the status
        ' combo is exactly the removal status, and a specific centralizer and inbox are chosen.
        ' Only then is the user asked to confirm.
        If DataGridView1.SelectedRows.Count = 0 Then
            MsgBox("Não Existem Tickets Selecionados na GRID para Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not My.Settings.PermMovimento = "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para a Funcionalidade de Escrituração dos Documentos do ZALSALIX." & vbCrLf & vbCrLf & "Funcionalidade Indisponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' The comparison is exact text, so any other spelling of the status combo item blocks
        ' processing.
        If Not cmbStatus.Text = "Remover Escrituração (7)" Then
            MsgBox("Tickets Não Estão Selecionados com o Status 'Cancelamento'", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If cmbCentralizador.Text = "<Todos>" Or cmbCaixaEntrada.Text = "<Todos>" Then
            MsgBox("Selecione Especificamente um Centralizador e uma Caixa de Entrada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Efetuar o Processamento dos Tickets Selecionados?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

        Dim PKCEntralizador, PKCaixaEntrada, CONEXAO As String

        ' Both keys come from the first selected row only. All other selected rows are processed
        ' with this same connection and inbox key.
        PKCEntralizador = DataGridView1.SelectedRows.Item(0).Cells("CentralizadorPK").Value.ToString.Trim()
        PKCaixaEntrada = DataGridView1.SelectedRows.Item(0).Cells("CaixaEntradaPK").Value.ToString.Trim()

        Dim objTSPED As New TSPED
        CONEXAO = objTSPED.RemontarStringConexaoComCentralizador(ConnectionStringDB2, UsuarioLogin, PKCEntralizador)

        ' An empty string is how RemontarStringConexaoComCentralizador signals that the
        ' centralizer was not found or is blocked or cancelled.
        If CONEXAO.Trim.Length = 0 Then
            MsgBox("Centralizador/Caixa de Entrada Não Localizado ou com Status Bloqueado/Cancelado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        objTSPED.ProcessarTicketsStatus7(DataGridView1, CONEXAO, PKCaixaEntrada, ConnectionStringDB2, UsuarioLogin)

        ' Reloads the grid so processed tickets reflect their new state.
        Call btnRefresh_Click(sender, e)

    End Sub

    Private Sub pctMon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles pctMonAmarelo.DoubleClick, pctMonVermelho.DoubleClick, pctMonVerde.DoubleClick, pctMonAzul.DoubleClick

        ' The timer is stopped so ticks cannot re-enter while this long reload runs. It is
        ' restarted in Finally.
        TimerDashboardMonitor.Stop()
        TimerDashboardMonitor.Enabled = False

        Try

            ' Every counter is reset to "0" first, so a status absent from the result shows zero
            ' instead of the previous value.
            Me.txtMonAmarelo1Parada.Text = "0"
            Me.txtMonAmarelo1Ativa.Text = "0"
            Me.txtMonAmarelo2.Text = "0"

            ' Columns are cleared before unbinding so the next DataSource regenerates columns from
            ' the new table's schema.
            Me.DataGridViewAmarelo.Columns.Clear()
            Me.DataGridViewAmarelo.DataSource = Nothing

            Me.txtMonAzul1Parada.Text = "0"
            Me.txtMonAzul1Ativa.Text = "0"
            Me.txtMonAzul2.Text = "0"

            Me.DataGridViewAzul.Columns.Clear()
            Me.DataGridViewAzul.DataSource = Nothing

            Me.txtMonVerde1Parada.Text = "0"
            Me.txtMonVerde1Ativa.Text = "0"
            Me.txtMonVerde2.Text = "0"

            Me.DataGridViewVerde.Columns.Clear()
            Me.DataGridViewVerde.DataSource = Nothing

            Me.txtMonVermelho1Parada.Text = "0"
            Me.txtMonVermelho1Ativa.Text = "0"
            Me.txtMonVermelho2.Text = "0"

            Me.DataGridViewVermelho.Columns.Clear()
            Me.DataGridViewVermelho.DataSource = Nothing

            Dim DTMONITOR As New DataSet
            Dim objTsped As New TSPED
            ' Fills DTMONITOR with eight tables in a fixed order. Tables 0 to 3 hold counts for
            ' yellow, blue, green and red, and tables 4 to 7 hold the matching detail rows.
            objTsped.RefreshDashBoardMonitor(DTMONITOR, ConnectionStringDB2, PerfilUsuario, cmbCentralizador, cmbCaixaEntrada)

            'PREENCHER A GRID
            For A As Integer = 0 To DTMONITOR.Tables(0).Rows.Count - 1

                ' Status "1" splits into PARADA and ATIVA counters, and status "2" fills the
                ' single inactive counter. For example, Status=1, StatusFilaTicketTSPED=PARADA,
                ' Qtde=12 sets txtMonAmarelo1Parada to "12". Other values are ignored, and a
                ' repeated combination overwrites the earlier one.
                If DTMONITOR.Tables(0).Rows(A).Item("Status").ToString.Trim = "1" Then 'ISL ATIVO

                    If DTMONITOR.Tables(0).Rows(A).Item("StatusFilaTicketTSPED").ToString.Trim = "PARADA" Then
                        txtMonAmarelo1Parada.Text = DTMONITOR.Tables(0).Rows(A).Item("Qtde").ToString.Trim()
                    ElseIf DTMONITOR.Tables(0).Rows(A).Item("StatusFilaTicketTSPED").ToString.Trim = "ATIVA" Then
                        txtMonAmarelo1Ativa.Text = DTMONITOR.Tables(0).Rows(A).Item("Qtde").ToString.Trim()
                    End If

                ElseIf DTMONITOR.Tables(0).Rows(A).Item("Status").ToString.Trim = "2" Then 'ISL INATIVO
                    txtMonAmarelo2.Text = DTMONITOR.Tables(0).Rows(A).Item("Qtde").ToString.Trim()
                End If
            Next

            For A As Integer = 0 To DTMONITOR.Tables(1).Rows.Count - 1

                If DTMONITOR.Tables(1).Rows(A).Item("Status").ToString.Trim = "1" Then 'ISL ATIVO

                    If DTMONITOR.Tables(1).Rows(A).Item("StatusFilaTicketTSPED").ToString.Trim = "PARADA" Then
                        txtMonAzul1Parada.Text = DTMONITOR.Tables(1).Rows(A).Item("Qtde").ToString.Trim()
                    ElseIf DTMONITOR.Tables(1).Rows(A).Item("StatusFilaTicketTSPED").ToString.Trim = "ATIVA" Then
                        txtMonAzul1Ativa.Text = DTMONITOR.Tables(1).Rows(A).Item("Qtde").ToString.Trim()
                    End If

                ElseIf DTMONITOR.Tables(1).Rows(A).Item("Status").ToString.Trim = "2" Then 'ISL INATIVO
                    txtMonAzul2.Text = DTMONITOR.Tables(1).Rows(A).Item("Qtde").ToString.Trim()
                End If
            Next

            For A As Integer = 0 To DTMONITOR.Tables(2).Rows.Count - 1

                If DTMONITOR.Tables(2).Rows(A).Item("Status").ToString.Trim = "1" Then 'ISL ATIVO

                    If DTMONITOR.Tables(2).Rows(A).Item("StatusFilaTicketTSPED").ToString.Trim = "PARADA" Then
                        txtMonVerde1Parada.Text = DTMONITOR.Tables(2).Rows(A).Item("Qtde").ToString.Trim()
                    ElseIf DTMONITOR.Tables(2).Rows(A).Item("StatusFilaTicketTSPED").ToString.Trim = "ATIVA" Then
                        txtMonVerde1Ativa.Text = DTMONITOR.Tables(2).Rows(A).Item("Qtde").ToString.Trim()
                    End If

                ElseIf DTMONITOR.Tables(2).Rows(A).Item("Status").ToString.Trim = "2" Then 'ISL INATIVO
                    txtMonVerde2.Text = DTMONITOR.Tables(2).Rows(A).Item("Qtde").ToString.Trim()
                End If
            Next

            For A As Integer = 0 To DTMONITOR.Tables(3).Rows.Count - 1

                If DTMONITOR.Tables(3).Rows(A).Item("Status").ToString.Trim = "1" Then 'ISL ATIVO

                    If DTMONITOR.Tables(3).Rows(A).Item("StatusFilaTicketTSPED").ToString.Trim = "PARADA" Then
                        txtMonVermelho1Parada.Text = DTMONITOR.Tables(3).Rows(A).Item("Qtde").ToString.Trim()
                    ElseIf DTMONITOR.Tables(3).Rows(A).Item("StatusFilaTicketTSPED").ToString.Trim = "ATIVA" Then
                        txtMonVermelho1Ativa.Text = DTMONITOR.Tables(3).Rows(A).Item("Qtde").ToString.Trim()
                    End If

                ElseIf DTMONITOR.Tables(3).Rows(A).Item("Status").ToString.Trim = "2" Then 'ISL INATIVO
                    txtMonVermelho2.Text = DTMONITOR.Tables(3).Rows(A).Item("Qtde").ToString.Trim()
                End If
            Next

            ' Tables 4 to 7 are bound in the same color order as the counters.
            DataGridViewAmarelo.DataSource = DTMONITOR.Tables(4)
            DataGridViewAzul.DataSource = DTMONITOR.Tables(5)
            DataGridViewVerde.DataSource = DTMONITOR.Tables(6)
            DataGridViewVermelho.DataSource = DTMONITOR.Tables(7)

            Call FormataGridDashboardMonitor(DataGridViewAmarelo)
            Call FormataGridDashboardMonitor(DataGridViewAzul)
            Call FormataGridDashboardMonitor(DataGridViewVerde)
            Call FormataGridDashboardMonitor(DataGridViewVermelho)

            Dim DTMONITORGRAFICO As New DataTable

            ' Returns one row per server, keyed by SERVIDOR, carrying the six interval counts
            ' Qtde1 to Qtde6.
            objTsped.RefreshDashBoardMonitorGrafico(DTMONITORGRAFICO, ConnectionStringDB2, PerfilUsuario, cmbCentralizador, cmbCaixaEntrada)

            ' Each chart's series is recreated before the points are added, so points do not pile
            ' up across refreshes.
            FormataChart(ChartAmarelo)
            FormataChart(ChartAzul)
            FormataChart(ChartVerde)
            FormataChart(ChartVermelho)

            ' SERVIDOR values other than the four colors are skipped. A second row for the same
            ' color appends six more points to that chart.
            For A As Integer = 0 To DTMONITORGRAFICO.Rows.Count - 1

                If DTMONITORGRAFICO.Rows(A)("SERVIDOR").ToString.Trim = "AMARELO" Then
                    PopulaValoresChart(ChartAmarelo, DTMONITORGRAFICO.Rows(A))
                ElseIf DTMONITORGRAFICO.Rows(A)("SERVIDOR").ToString.Trim = "AZUL" Then
                    PopulaValoresChart(ChartAzul, DTMONITORGRAFICO.Rows(A))
                ElseIf DTMONITORGRAFICO.Rows(A)("SERVIDOR").ToString.Trim = "VERDE" Then
                    PopulaValoresChart(ChartVerde, DTMONITORGRAFICO.Rows(A))
                ElseIf DTMONITORGRAFICO.Rows(A)("SERVIDOR").ToString.Trim = "VERMELHO" Then
                    PopulaValoresChart(ChartVermelho, DTMONITORGRAFICO.Rows(A))
                End If

            Next

        Catch ex As Exception
        Finally

            ' Runs on success and on error. The empty Catch means a failed reload leaves the
            ' panels as far as they got, with no message.
            TimerDashboardMonitor.Enabled = True
            TimerDashboardMonitor.Start()

        End Try
    End Sub

    ''' <summary>
    ''' Appends six points from Qtde1 to Qtde6, oldest first, labelled -30' to -05' in five-minute
    ''' steps; Qtde1 is plotted at -30'. The "Qtde" series must already exist, and FormataChart
    ''' creates it.
    ''' </summary>
    Private Sub PopulaValoresChart(ByRef Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart, ByRef Registro As DataRow)

        Chart1.Series("Qtde").Points.AddY(Registro("Qtde1"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-30'"

        Chart1.Series("Qtde").Points.AddY(Registro("Qtde2"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-25'"

        Chart1.Series("Qtde").Points.AddY(Registro("Qtde3"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-20'"

        Chart1.Series("Qtde").Points.AddY(Registro("Qtde4"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-15'"

        Chart1.Series("Qtde").Points.AddY(Registro("Qtde5"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-10'"

        Chart1.Series("Qtde").Points.AddY(Registro("Qtde6"))
        Chart1.Series("Qtde").Points(Chart1.Series("Qtde").Points.Count - 1).AxisLabel = "-05'"

    End Sub

    Private Sub FormataChart(ByRef Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart)

        ' The series and titles are cleared and rebuilt on every refresh, so each chart holds only
        ' the "Qtde" series and one title.
        Chart1.ResetAutoValues()
        Chart1.Series.Clear()
        Chart1.ChartAreas("ChartArea1").Area3DStyle.Enable3D = False

        Chart1.Titles.Clear()

        Chart1.Series.Add("Qtde")

        Chart1.Titles.Clear()
        Chart1.Titles.Add("Ult 30 min")
        ' The bold font is copied from ChartAmarelo's first title. ChartAmarelo is formatted
        ' first, so that title exists when the other charts run.
        Chart1.Titles.Item(0).Font = New System.Drawing.Font(ChartAmarelo.Titles.Item(0).Font, FontStyle.Bold)

    End Sub

    Private Sub FormataGridDashboardMonitor(ByRef DataGridViewDashboard As System.Windows.Forms.DataGridView)

        ' An unbound or column-less grid is left as is, because the column lookups below need the
        ' bound names.
        If DataGridViewDashboard.Columns.Count = 0 Then Exit Sub

        ' The detail tables must contain COD_MOD, DataHoraInicioProcessamento, Tipo, Servidor and
        ' RoboTicketTSPED, since these lookups are by name.
        DataGridViewDashboard.Columns("COD_MOD").HeaderText = "MOD"
        DataGridViewDashboard.Columns("DataHoraInicioProcessamento").HeaderText = "Inicio Proc."

        DataGridViewDashboard.Columns("Tipo").Visible = False
        DataGridViewDashboard.Columns("Servidor").Visible = False
        DataGridViewDashboard.Columns("RoboTicketTSPED").Visible = False

        '#TRATAMENTO DE DADOS NULOS
        DataGridViewDashboard.DefaultCellStyle.NullValue = ""

        '#AjustarPercentualLargura
        For cont As Integer = 0 To DataGridViewDashboard.ColumnCount - 1

            ' Only the last column fills the leftover width. The others size to their displayed
            ' cells, so the grid has no blank strip on the right.
            If cont = DataGridViewDashboard.ColumnCount - 1 Then
                DataGridViewDashboard.Columns.Item(cont).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                DataGridViewDashboard.Columns.Item(cont).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If

        Next

        DataGridViewDashboard.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]

        '#GRID
        DataGridViewDashboard.AllowUserToAddRows = False
        DataGridViewDashboard.AllowUserToDeleteRows = False
        DataGridViewDashboard.AllowUserToResizeColumns = True
        DataGridViewDashboard.AllowUserToResizeRows = False

        '#INTERCALAR LINHA AZUL
        Dim styl As New DataGridViewCellStyle
        ' This light blue is applied to every other row to set alternating rows apart.
        styl.BackColor = Color.FromArgb(216, 228, 248)
        DataGridViewDashboard.AlternatingRowsDefaultCellStyle = styl

        '#CONFIGURACAO DA SELECAO DA LINHA
        DataGridViewDashboard.MultiSelect = False
        ' The dashboard grids are view-only, with one row selected at a time and no row header
        ' column.
        DataGridViewDashboard.ReadOnly = True
        DataGridViewDashboard.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.RowHeaderSelect
        DataGridViewDashboard.RowHeadersVisible = False

    End Sub

    Private Sub TimerDashboardMonitor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDashboardMonitor.Tick
        ' While "congelar" is checked, ticks do nothing and the panels keep their last values. The
        ' timer itself keeps running.
        If chkCongelar.Checked Then Exit Sub
        ' Reuses the double-click reload, which also stops and restarts this timer.
        pctMon_DoubleClick(sender, e)
    End Sub

    Private Sub btnFiltrarCx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltrarCx.Click

        ' Blank or whitespace input leaves the list unchanged.
        Dim TEXTO As String = InputBox("Digite Texto:", "FILTRAR CAIXAS DE ENTRADA", "")
        If TEXTO.Trim.Length = 0 Then Exit Sub

        Dim pattern As System.Text.RegularExpressions.Regex = Nothing
        Try
            ' The text is used as a case-insensitive regular expression, so "loja|cd" keeps
            ' entries containing either word. An invalid pattern is reported and nothing changes.
            pattern = New System.Text.RegularExpressions.Regex(TEXTO, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Catch ex As ArgumentException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Exit Sub
        End Try
        Dim Restos As New List(Of String)

        ' The unfiltered list is read from Tag, so each filter starts from every inbox entry
        ' instead of the last filtered result.
        Restos = cmbCaixaEntrada.Tag

        ' Clearing the items also drops the current selection before the matches are re-added in
        ' their original order.
        cmbCaixaEntrada.Items.Clear()

        For Each Linha As String In Restos

            Dim item2 As System.Text.RegularExpressions.Match = pattern.Match(Linha)
            ' A zero-length match counts as no match. A pattern like "x*" therefore drops an entry
            ' whose first match is empty, even if "x" appears later in it.
            If item2.Value <> "" Then
                cmbCaixaEntrada.Items.Add(Linha)
            End If

        Next

    End Sub
End Class
