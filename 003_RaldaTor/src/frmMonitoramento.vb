' Shows a monitoring grid that flags stale document activity per inbox, with a drill-down list of
' devices for one inbox. btnRefresh_Click runs the stored procedure with @Funcao 'G' to fill
' DataGridView1. FormataGridCaixaEntrada then adds a status image column and hides helper columns,
' and PopularImagensDataGridViewCaixaEntrada colors cells by comparing elapsed times with the
' thresholds kept in My.Settings. Double-clicking an ECF or SAT cell runs the same procedure with
' 'E' or 'S' to fill DataGridView2 inside pnlEquipamentos. The threshold panel edits and saves
' those settings, then refreshes. Both queries share one connection, command and SQL field, which
' each handler opens and closes itself.
Imports System.Data.OleDb
Imports TORROREXFuncoes
Public Class frmMonitoramento

    ''' <summary>
    ''' Helper object from the imported library; only its aspas method is used here, on every value
    ''' placed into the SQL text.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' Connection, command, reader and SQL text are shared by both query handlers; each one resets
    ''' the connection string and command text before use.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String = ""

    ''' <summary>
    ''' Remembers which drill-down ("E" or "S") last filled DataGridView2, so a header click there
    ''' can reapply the matching colors.
    ''' </summary>
    Dim FuncaoEquipamento As String = ""

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' The threshold panel is placed at a fixed spot and hidden until btnPropriedadesTempo is
        ' clicked.
        Me.CenterToScreen()

        pnlPropriedadesTempo.Visible = False
        pnlPropriedadesTempo.Left = 730
        pnlPropriedadesTempo.Top = 360

        ' A minimum of 1 matches the defaults seeded in btnPropriedadesTempo_Click, which replace
        ' any threshold that Val reads as 0.
        txtTempoECF.Minimum = 1
        txtTempoNFES.Minimum = 1
        txtTempoNFEE.Minimum = 1
        txtTempoSAT.Minimum = 1
        txtTempoNFC.Minimum = 1

        ' The sender here is the form, so the name test at the end of btnPropriedadesTempo_Click
        ' fails and the panel stays hidden. Only the defaults and the spinner values are loaded,
        ' before the first query reads the thresholds.
        Call btnPropriedadesTempo_Click(Me, e)
        Call btnRefresh_Click(Me, e)

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click

        ' Resets the caption of the menu button that opens this form, since the form is about to
        ' close.
        frmMenu.btnMonitoramento.ToolTipText = "Mostrar Monitoramento"

        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Try

            ' Any open drill-down is hidden, because the inbox rows it belongs to are about to be
            ' replaced.
            pnlEquipamentos.Visible = False

            Me.Cursor = Cursors.WaitCursor
            ' DoEvents lets the wait cursor and the hidden panel paint before the query blocks the
            ' UI thread.
            System.Windows.Forms.Application.DoEvents()

            ' Clearing the columns drops the unbound Imagem column added by the last formatting
            ' pass, so each refresh adds it exactly once.
            DataGridView1.Columns.Clear()

            DB.ConnectionString = My.Settings.ConnectionStringDB
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "Exec TORROREXMonitorZALSALIX "
            SQL += "@Funcao = 'G',"
            SQL += "@Centralizador = " & Funcoes.aspas(My.Settings.IDCentralizador)

            ' A timeout of 0 makes the command wait for the procedure without limit.
            cmd.CommandTimeout = 0
            cmd.CommandText = SQL

            Dim ds As New DataSet
            Dim da As New OleDb.OleDbDataAdapter

            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            Dim dv As New DataView(ds.Tables(0))

            DataGridView1.DataSource = dv

            ' Formatting reads columns by name, so it is skipped when the result set has no
            ' columns.
            If DataGridView1.Columns.Count > 0 Then

                Call FormataGridCaixaEntrada()

            End If

        Catch oleDBEx As OleDbException

            MsgBox("Aviso do Banco de Dados: " & oleDBEx.Message, vbExclamation, "MENSAGEM")

        Catch ex As Exception

            MsgBox("Mensagem do Processamento: " & ex.Message, vbExclamation, "MENSAGEM")

        Finally

            ' Runs on success and on failure alike, so the shared connection is closed and the
            ' cursor restored before the next query.
            If DB.State = ConnectionState.Open Then DB.Close()

            Me.Cursor = Cursors.Default
            System.Windows.Forms.Application.DoEvents()

        End Try


    End Sub

    Private Sub FormataGridCaixaEntrada()

        ' The status image column is unbound and so has no data;
        ' PopularImagensDataGridViewCaixaEntrada fills it per row, and DisplayIndex 0 moves it to
        ' the left edge.
        Dim colImagem As New DataGridViewImageColumn
        colImagem.Name = "Imagem"
        colImagem.HeaderText = ""
        DataGridView1.Columns.Add(colImagem)

        DataGridView1.Columns("Imagem").DisplayIndex = 0
        DataGridView1.Columns("Imagem").HeaderText = "STATUS"
        DataGridView1.Columns("Imagem").Width = 50

        DataGridView1.Columns("CaixaEntrada").HeaderText = "Caixa Entrada"
        DataGridView1.Columns("CaixaEntrada").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("CaixaEntrada").Width = 95

        DataGridView1.Columns("Nome").HeaderText = "Nome"
        DataGridView1.Columns("Nome").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns("Nome").Width = 265

        ' The header shows the threshold with its unit, singular only when Val gives at most 1:
        ' "1" gives "(em 1 dia)", "3" gives "(em 3 dias)". ECF is counted in days and the other
        ' four in hours.
        DataGridView1.Columns("DataHoraECF").HeaderText = "Última ECF " & vbLf & "(em " & My.Settings.TempoMonitorECF & IIf(Val(My.Settings.TempoMonitorECF) > 1, " dias", " dia") & ")"
        DataGridView1.Columns("DataHoraECF").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraECF").Width = 100

        DataGridView1.Columns("DataHoraNFES").HeaderText = "Última NFE Saida" & vbLf & "(em " & My.Settings.TempoMonitorNFES & IIf(Val(My.Settings.TempoMonitorNFES) > 1, " horas", " hora") & ")"
        DataGridView1.Columns("DataHoraNFES").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraNFES").Width = 100

        DataGridView1.Columns("DataHoraNFEE").HeaderText = "Última NFE Entrada" & vbLf & "(em " & My.Settings.TempoMonitorNFEE & IIf(Val(My.Settings.TempoMonitorNFEE) > 1, " horas", " hora") & ")"
        DataGridView1.Columns("DataHoraNFEE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraNFEE").Width = 100

        DataGridView1.Columns("DataHoraSAT").HeaderText = "Última SAT" & vbLf & "(em " & My.Settings.TempoMonitorSAT & IIf(Val(My.Settings.TempoMonitorSAT) > 1, " horas", " hora") & ")"
        DataGridView1.Columns("DataHoraSAT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraSAT").Width = 100

        DataGridView1.Columns("DataHoraNFC").HeaderText = "Última NFC-e" & vbLf & "(em " & My.Settings.TempoMonitorNFC & IIf(Val(My.Settings.TempoMonitorNFC) > 1, " horas", " hora") & ")"
        DataGridView1.Columns("DataHoraNFC").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns("DataHoraNFC").Width = 100

        ' These columns carry the flags and elapsed times read by
        ' PopularImagensDataGridViewCaixaEntrada, so they stay in the grid but hidden.
        DataGridView1.Columns("ECF").Visible = False
        DataGridView1.Columns("BAK").Visible = False
        DataGridView1.Columns("NFC").Visible = False
        DataGridView1.Columns("TempoDecorridoECF").Visible = False
        DataGridView1.Columns("TempoDecorridoNFES").Visible = False
        DataGridView1.Columns("TempoDecorridoNFEE").Visible = False
        DataGridView1.Columns("TempoDecorridoSAT").Visible = False
        DataGridView1.Columns("TempoDecorridoNFC").Visible = False
        DataGridView1.Columns("CorECF").Visible = False
        DataGridView1.Columns("CorNFES").Visible = False
        DataGridView1.Columns("CorNFEE").Visible = False
        DataGridView1.Columns("CorSAT").Visible = False
        DataGridView1.Columns("CorNFC").Visible = False

        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        DataGridView1.ScrollBars = ScrollBars.Both
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.AllowUserToResizeRows = False
        DataGridView1.MultiSelect = False
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        DataGridView1.RowHeadersVisible = False
        DataGridView1.AllowUserToOrderColumns = False

        ' Colors and images are applied last, after the grid settings, so they rest on the final
        ' row set.
        Call PopularImagensDataGridViewCaixaEntrada()

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        ' The previous drill-down is hidden first, so a double-click that ends up ignored leaves
        ' nothing stale on screen.
        pnlEquipamentos.Visible = False

        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            Exit Sub
        End If

        FuncaoEquipamento = ""

        ' Only the ECF and SAT timestamp columns open a device list; any other column leaves
        ' FuncaoEquipamento empty and returns below.
        If DataGridView1.Columns(e.ColumnIndex).Name = "DataHoraECF" Then

            FuncaoEquipamento = "E"

        ElseIf DataGridView1.Columns(e.ColumnIndex).Name = "DataHoraSAT" Then

            FuncaoEquipamento = "S"

        End If

        If FuncaoEquipamento.Trim.Length = 0 Then
            Exit Sub
        End If

        ' An empty timestamp cell, or a DBNull one, whose ToString is empty, has no devices to
        ' show, so the panel stays closed.
        If DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim.Length = 0 Then
            Exit Sub
        End If

        ' The inbox code is shown on the panel and also sent as @CaixaEntrada; lblNome shows a
        ' loading text until the query finishes.
        lblCaixaEntrada.Text = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntrada").Value.ToString.Trim
        lblNome.Text = "Carregando ..."

        Me.Cursor = Cursors.WaitCursor
        pnlEquipamentos.Visible = True
        System.Windows.Forms.Application.DoEvents()

        Try

            DataGridView2.Columns.Clear()

            DB.ConnectionString = My.Settings.ConnectionStringDB
            cmd.Connection = DB

            If DB.State = ConnectionState.Closed Then
                DB.Open()
            End If

            SQL = "Exec TORROREXMonitorZALSALIX "
            ' Same procedure as the refresh, now with the drill-down function letter and the
            ' selected inbox added as parameters.
            SQL += "@Funcao = " & Funcoes.aspas(FuncaoEquipamento) & ","
            SQL += "@Centralizador = " & Funcoes.aspas(My.Settings.IDCentralizador) & ","
            SQL += "@CaixaEntrada = " & Funcoes.aspas(lblCaixaEntrada.Text.Trim)

            cmd.CommandTimeout = 0
            cmd.CommandText = SQL

            Dim ds As New DataSet
            Dim da As New OleDb.OleDbDataAdapter

            da.SelectCommand = cmd
            da.Fill(ds, "Tabela")

            Dim dv As New DataView(ds.Tables(0))

            ' DataGridView2 was cleared above, so FormataGridEquipamentos adds its Imagem column
            ' to a fresh set of bound columns.
            DataGridView2.DataSource = dv

            If DataGridView1.Columns.Count > 0 Then

                Call FormataGridEquipamentos(FuncaoEquipamento)

            End If

        Catch oleDBEx As OleDbException

            MsgBox("Aviso do Banco de Dados: " & oleDBEx.Message, vbExclamation, "MENSAGEM")

        Catch ex As Exception

            MsgBox("Mensagem do Processamento: " & ex.Message, vbExclamation, "MENSAGEM")

        Finally

            If DB.State = ConnectionState.Open Then DB.Close()

            Me.Cursor = Cursors.Default
            System.Windows.Forms.Application.DoEvents()

        End Try

        ' Set after the Finally block, so the real inbox name replaces "Carregando ..." even when
        ' the query fails.
        lblNome.Text = DataGridView1.Rows(e.RowIndex).Cells("Nome").Value.ToString.Trim

    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick

        ' A header click sorts the bound grid, and the status images and colors are then applied
        ' again to the reordered rows.
        Call PopularImagensDataGridViewCaixaEntrada()

    End Sub

    Private Sub PopularImagensDataGridViewCaixaEntrada()

        ' Each row starts green with Exibir True. A timestamp turns red, and the row gets image 0
        ' instead of image 2, when its enable flag is "S" and its elapsed time is above its
        ' threshold. With BAK "S", TempoDecorridoNFES "30" and TempoMonitorNFES "24": 30 > 24
        ' gives red and image 0.
        For Each row As DataGridViewRow In DataGridView1.Rows

            If row.IsNewRow = False Then

                Dim Exibir As Boolean = True

                If row.Cells("ECF").Value.ToString.Trim = "S" And (Val(row.Cells("TempoDecorridoECF").Value.ToString.Trim) > Val(My.Settings.TempoMonitorECF)) Then
                    Exibir = False
                    row.Cells("DataHoraECF").Style.ForeColor = Color.Red
                Else
                    row.Cells("DataHoraECF").Style.ForeColor = Color.Green
                End If

                ' The BAK flag governs both NF-e columns, saída and entrada, each against its own
                ' threshold.
                If row.Cells("BAK").Value.ToString.Trim = "S" And (Val(row.Cells("TempoDecorridoNFES").Value.ToString.Trim) > Val(My.Settings.TempoMonitorNFES)) Then
                    Exibir = False
                    row.Cells("DataHoraNFES").Style.ForeColor = Color.Red
                Else
                    row.Cells("DataHoraNFES").Style.ForeColor = Color.Green
                End If

                If row.Cells("BAK").Value.ToString.Trim = "S" And (Val(row.Cells("TempoDecorridoNFEE").Value.ToString.Trim) > Val(My.Settings.TempoMonitorNFEE)) Then
                    Exibir = False
                    row.Cells("DataHoraNFEE").Style.ForeColor = Color.Red
                Else
                    row.Cells("DataHoraNFEE").Style.ForeColor = Color.Green
                End If

                ' The NFC flag governs both the SAT and the NFC-e columns.
                If row.Cells("NFC").Value.ToString.Trim = "S" And (Val(row.Cells("TempoDecorridoSAT").Value.ToString.Trim) > Val(My.Settings.TempoMonitorSAT)) Then
                    Exibir = False
                    row.Cells("DataHoraSAT").Style.ForeColor = Color.Red
                Else
                    row.Cells("DataHoraSAT").Style.ForeColor = Color.Green
                End If

                If row.Cells("NFC").Value.ToString.Trim = "S" And (Val(row.Cells("TempoDecorridoNFC").Value.ToString.Trim) > Val(My.Settings.TempoMonitorNFC)) Then
                    Exibir = False
                    row.Cells("DataHoraNFC").Style.ForeColor = Color.Red
                Else
                    row.Cells("DataHoraNFC").Style.ForeColor = Color.Green
                End If

                If Exibir = False Then
                    row.Cells("Imagem").Value = ImageList1.Images(0)
                Else
                    row.Cells("Imagem").Value = ImageList1.Images(2)
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds the device grid much like the inbox grid; the mode letter picks the header texts, and
    ''' both modes share the Equipamento and UltimaDataHora column names.
    ''' </summary>
    Private Sub FormataGridEquipamentos(ByVal FuncaoEquipamento As String)

        Dim colImagem As New DataGridViewImageColumn
        colImagem.Name = "Imagem"
        colImagem.HeaderText = ""
        DataGridView2.Columns.Add(colImagem)

        DataGridView2.Columns("Imagem").DisplayIndex = 0
        DataGridView2.Columns("Imagem").HeaderText = "STATUS"
        DataGridView2.Columns("Imagem").Width = 50

        If FuncaoEquipamento = "E" Then

            DataGridView2.Columns("Equipamento").HeaderText = "Nro Fabricação ECF"
            DataGridView2.Columns("Equipamento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.Columns("Equipamento").Width = 95

            ' Unlike the inbox grid, the unit here is always plural: ECF in days, SAT in hours.
            DataGridView2.Columns("UltimaDataHora").HeaderText = "Última ECF " & vbLf & "(em " & My.Settings.TempoMonitorECF & " dias)"
            DataGridView2.Columns("UltimaDataHora").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.Columns("UltimaDataHora").Width = 100

        ElseIf FuncaoEquipamento = "S" Then

            DataGridView2.Columns("Equipamento").HeaderText = "Equipamento SAT"
            DataGridView2.Columns("Equipamento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.Columns("Equipamento").Width = 95

            DataGridView2.Columns("UltimaDataHora").HeaderText = "Último SAT" & vbLf & "(em " & My.Settings.TempoMonitorSAT & " horas)"
            DataGridView2.Columns("UltimaDataHora").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.Columns("UltimaDataHora").Width = 100

        End If

        ' These columns are hidden but kept, because the coloring pass reads TempoDecorrido.
        DataGridView2.Columns("TempoDecorrido").Visible = False
        DataGridView2.Columns("CorEquipamento").Visible = False

        ' Every column except Imagem fills the remaining width, so the image column keeps its
        ' 50-pixel width.
        For i As Integer = 0 To DataGridView2.ColumnCount - 1
            DataGridView2.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            If DataGridView2.Columns(i).Name <> "Imagem" Then
                If i = DataGridView2.ColumnCount - 1 Then
                    DataGridView2.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Else
                    DataGridView2.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                End If
            End If
        Next

        DataGridView2.ScrollBars = ScrollBars.Both
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AllowUserToDeleteRows = False
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.AllowUserToResizeRows = False
        DataGridView2.MultiSelect = False
        DataGridView2.ReadOnly = True
        DataGridView2.SelectionMode = DataGridViewSelectionMode.CellSelect
        DataGridView2.RowHeadersVisible = False
        DataGridView2.AllowUserToOrderColumns = False

        Call PopularImagensDataGridViewEquipamentos(FuncaoEquipamento)

    End Sub

    Private Sub PopularImagensDataGridViewEquipamentos(ByVal FuncaoEquipamento As String)

        ' One threshold applies per mode: ECF days for "E", SAT hours for "S". A DBNull elapsed
        ' time stays green. Elapsed 5 with TempoMonitorSAT "1" gives red and image 0.
        For Each row As DataGridViewRow In DataGridView2.Rows

            If row.IsNewRow = False Then

                Dim Exibir As Boolean = True

                If FuncaoEquipamento = "E" Then

                    If Not IsDBNull(row.Cells("TempoDecorrido").Value) AndAlso row.Cells("TempoDecorrido").Value > Val(My.Settings.TempoMonitorECF) Then
                        Exibir = False
                        row.Cells("UltimaDataHora").Style.ForeColor = Color.Red
                    Else
                        row.Cells("UltimaDataHora").Style.ForeColor = Color.Green
                    End If

                ElseIf FuncaoEquipamento = "S" Then

                    If Not IsDBNull(row.Cells("TempoDecorrido").Value) AndAlso row.Cells("TempoDecorrido").Value > Val(My.Settings.TempoMonitorSAT) Then
                        Exibir = False
                        row.Cells("UltimaDataHora").Style.ForeColor = Color.Red
                    Else
                        row.Cells("UltimaDataHora").Style.ForeColor = Color.Green
                    End If

                End If

                If Exibir = False Then
                    row.Cells("Imagem").Value = ImageList1.Images(0)
                Else
                    row.Cells("Imagem").Value = ImageList1.Images(2)
                End If

            End If

        Next

    End Sub

    Private Sub DataGridView2_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView2.ColumnHeaderMouseClick

        ' Uses the stored mode, because a header click has no way to know which drill-down filled
        ' the grid.
        Call PopularImagensDataGridViewEquipamentos(FuncaoEquipamento)

    End Sub

    Private Sub btnPropriedadesTempo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropriedadesTempo.Click

        ' The drill-down is hidden so it cannot show devices checked against thresholds that are
        ' about to change.
        Call btnFecharEquipamentos_Click(sender, e)

        ' A setting that Val reads as 0, blank or non-numeric, falls back to a default (1 day for
        ' ECF, 24 hours for both NF-e, 1 hour for SAT and NFC-e). This keeps the spinners at or
        ' above their minimum of 1.
        If Val(My.Settings.TempoMonitorECF) = 0 Then
            My.Settings.TempoMonitorECF = "1"
        End If

        If Val(My.Settings.TempoMonitorNFES) = 0 Then
            My.Settings.TempoMonitorNFES = "24"
        End If

        If Val(My.Settings.TempoMonitorNFEE) = 0 Then
            My.Settings.TempoMonitorNFEE = "24"
        End If

        If Val(My.Settings.TempoMonitorSAT) = 0 Then
            My.Settings.TempoMonitorSAT = "1"
        End If

        If Val(My.Settings.TempoMonitorNFC) = 0 Then
            My.Settings.TempoMonitorNFC = "1"
        End If

        txtTempoECF.Value = Val(My.Settings.TempoMonitorECF)
        txtTempoNFES.Value = Val(My.Settings.TempoMonitorNFES)
        txtTempoNFEE.Value = Val(My.Settings.TempoMonitorNFEE)
        txtTempoSAT.Value = Val(My.Settings.TempoMonitorSAT)
        txtTempoNFC.Value = Val(My.Settings.TempoMonitorNFC)

        ' Only a real click on the button opens the panel; the call from Form1_Load passes the
        ' form as sender and only loads values.
        If sender.name = "btnPropriedadesTempo" Then Call HabilitarObjetos(False)

    End Sub

    ''' <summary>
    ''' Disables the grid and the main buttons while the threshold panel is open, so the panel works
    ''' like a modal editor until OK or Cancel calls this with True.
    ''' </summary>
    Private Sub HabilitarObjetos(ByVal habilitar As Boolean)

        DataGridView1.Enabled = habilitar
        btnSair.Enabled = habilitar
        btnRefresh.Enabled = habilitar

        If habilitar = False Then

            pnlPropriedadesTempo.Visible = True

        Else

            pnlPropriedadesTempo.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Cancel closes the panel without saving, and the next opening reloads the spinners from the
    ''' stored settings.
    ''' </summary>
    Private Sub btnPropriedadesTempoCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropriedadesTempoCancel.Click

        Call HabilitarObjetos(True)

    End Sub

    Private Sub btnPropriedadesTempoOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPropriedadesTempoOK.Click

        ' The spinner values are stored as the settings' text and persisted with Save. The refresh
        ' then rebuilds the headers and colors with the new thresholds.
        My.Settings.TempoMonitorECF = txtTempoECF.Value
        My.Settings.TempoMonitorNFES = txtTempoNFES.Value
        My.Settings.TempoMonitorNFEE = txtTempoNFEE.Value
        My.Settings.TempoMonitorSAT = txtTempoSAT.Value
        My.Settings.TempoMonitorNFC = txtTempoNFC.Value

        My.Settings.Save()

        Call HabilitarObjetos(True)

        Call btnRefresh_Click(sender, e)

    End Sub

    Private Sub btnFecharEquipamentos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFecharEquipamentos.Click
        pnlEquipamentos.Visible = False
    End Sub
End Class
