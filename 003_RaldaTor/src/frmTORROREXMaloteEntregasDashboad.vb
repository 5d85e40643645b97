''' <summary>
''' Builds a monthly delivery dashboard: it sums five colour counts over all centralizer rows, shows
''' four of them against a shared bar maximum, and lists centralizers and inboxes in two linked
''' grids. On load the centralizer combo is filled, optionally locked to a preset, and a refresh
''' runs. Changing the month, centralizer or inbox clears the screen through LimpaTela, so data
''' stays hidden until the refresh button is pressed again. Entering a centralizer row filters the
''' inbox grid, and the colour checkboxes filter the centralizer grid. Two buttons open detail forms
''' for the current inbox row, passing on the connection settings, Ano and Mes.
''' </summary>
Public Class frmTORROREXMaloteEntregasDashboad
    ''' <summary>
    ''' Used here only for its aspas call, which quotes the centralizer value in the inbox grid's
    ''' row filter.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Set by the caller before the form loads; only its first 35 characters are matched as a
    ''' prefix against the combo entries.
    ''' </summary>
    Public FiltroCentralizador As String = ""
    Public MySettingsConnectionStringDB2 As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public MySettingsAdminUser As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsCaixasEntradasRestritas As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsPermGestaoCompetencia As String = ""
    Public TipoClienteGestaoEmalote As String = ""

    ''' <summary>
    ''' Never assigned in this form, so the TSPEDMalote constructor in the refresh always gets the
    ''' value it was declared with.
    ''' </summary>
    Private ConnectionStringDB As String = ""
    Private CentralizadorSelecionado As String = ""
    Private CaixaEntradaSelecionada As String = ""
    Public TSPED As String = ""


    ''' <summary>
    ''' Four-digit year and two-digit month, filled only by txtCompetencia_ValueChanged and passed
    ''' to the refresh and to the entregas detail form.
    ''' </summary>
    Private Ano As String = ""
    Private Mes As String = ""

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompetencia.Left = 1040
        txtCompetencia.Top = 3

        ' Builds a day-first "01/MM/yyyy" string, so the result depends on the current culture
        ' reading day before month.
        txtCompetencia.Value = CDate("01/" & Format(Now, "MM/yyyy"))

        Dim Dados As New TORROREXFuncoes.TSPED
        Call Dados.PopularCentralizadores(MySettingsConnectionStringDB2, MySettingsUsuarioLogin, cmbCentralizador, True, "")
        ' Setting the index raises SelectedIndexChanged, which fills the inbox combo before any
        ' refresh runs.
        cmbCentralizador.SelectedIndex = 0
        ' A combo left with a single entry is taken as no permitted centralizer, and the form
        ' closes.
        If cmbCentralizador.Items.Count = 1 Then
            MsgBox("Usuário Não tem Permissões de Acesso!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Call Me.Close()
        Else
            If FiltroCentralizador.Trim.Length <> 0 Then
                ' FindString is a prefix match that returns -1 when nothing matches, which sends
                ' control to the closing branch below.
                cmbCentralizador.SelectedIndex = cmbCentralizador.FindString(Mid(FiltroCentralizador, 1, 35))
                If cmbCentralizador.SelectedIndex = -1 Then
                    MsgBox("Centralizador Não Possui Caixas de Entrada Configuradas para TurboSped", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MENSAGEM")
                    Call Me.Close()
                    Exit Sub
                Else
                    ' Locked so the dashboard cannot leave the centralizer the caller asked for.
                    cmbCentralizador.Enabled = False
                End If
            End If
            ' The first load is started by calling the refresh handler directly, with the load's
            ' event arguments.
            Call btnRefresh_Click(btnRefresh, e)
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Call Me.Close()
        Call Me.Dispose()
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The screen is cleared first, so a failed query below leaves empty grids rather than
        ' stale ones.
        Call LimpaTela()
        CentralizadorSelecionado = ""
        CaixaEntradaSelecionada = ""
        If cmbCentralizador.Text <> "<Todos>" Then
            ' Keeps the text after the last hyphen, untrimmed; "Name - 12" gives " 12".
            CentralizadorSelecionado = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
            If cmbCaixaEntrada.Text <> "<Todos>" Then
                CaixaEntradaSelecionada = cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1)
            End If
        End If
        ' Lets the cleared screen repaint before the query blocks the UI thread.
        System.Windows.Forms.Application.DoEvents()
        Try
            barAzul.Value = 0
            barAmarelo.Value = 0
            barVerde.Value = 0
            barVermelho.Value = 0

            Dim QtdeAzul As Integer = 0
            Dim QtdeAmarelo As Integer = 0
            Dim QtdeVerde As Integer = 0
            Dim QtdeVermelho As Integer = 0
            Dim QtdeLaranja As Integer = 0

            Dim TotalCaixas As Long = 0
            Dim dt As New DataTable
            Dim dtCaixasEntrada As New DataTable
            Dim Malote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringDB2, ConnectionStringDB)
            ' Fills dt with centralizer rows carrying the colour count columns, and
            ' dtCaixasEntrada with inbox rows, for the month in Ano and Mes.
            Call Malote.RefreshDashBoardMaloteEntregas(MySettingsConnectionStringDB2, MySettingsPerfilUsuario, dt, dtCaixasEntrada, Ano, Mes, cmbCentralizador)
            For I As Integer = 0 To dt.Rows.Count - 1
                ' Val reads the leading number of the trimmed text and gives 0 for empty or
                ' non-numeric cells.
                QtdeAzul += Val(dt.Rows(I)("Azul").ToString.Trim)
                QtdeAmarelo += Val(dt.Rows(I)("Amarelo").ToString.Trim)
                QtdeVerde += Val(dt.Rows(I)("Verde").ToString.Trim)
                QtdeVermelho += Val(dt.Rows(I)("Vermelho").ToString.Trim)
                QtdeLaranja += Val(dt.Rows(I)("Laranja").ToString.Trim)
            Next
            ' Laranja is left out of the total, yet barLaranja shares this maximum unless its own
            ' count exceeds the sum of the other four, when that count is its maximum. For example,
            ' with 3 blue, 1 yellow, 2 green and 4 red the total is 10, and 5 orange fills half the bar.
            TotalCaixas = QtdeAzul + QtdeAmarelo + QtdeVerde + QtdeVermelho
            ' With no rows, the total is 0 and every bar gets a zero maximum with a zero value.
            barAzul.Maximum = TotalCaixas
            barAmarelo.Maximum = TotalCaixas
            barVerde.Maximum = TotalCaixas
            barVermelho.Maximum = TotalCaixas
            barLaranja.Maximum = Math.Max(TotalCaixas, QtdeLaranja)


            barAzul.Value = QtdeAzul
            barAmarelo.Value = QtdeAmarelo
            barVerde.Value = QtdeVerde
            barVermelho.Value = QtdeVermelho
            barLaranja.Value = QtdeLaranja

            ' The labels are read back from the bars, so they always show what the bars hold.
            txtAzul.Text = "(" & barAzul.Value & ")"
            txtAmarelo.Text = "(" & barAmarelo.Value & ")"
            txtVerde.Text = "(" & barVerde.Value & ")"
            txtVermelho.Text = "(" & barVermelho.Value & ")"
            txtLaranja.Text = "(" & barLaranja.Value & ")"

            ' Binding through DataViews lets the checkbox and row-enter filters change RowFilter
            ' later without another query.
            Dim viw1 As New DataView(dtCaixasEntrada)
            DataGridView2.DataSource = viw1
            ' FormataGrid is skipped when the table produced no columns, since it indexes columns
            ' by name.
            If DataGridView2.Columns.Count <> 0 Then Call FormataGrid(DataGridView2)

            Dim viw As New DataView(dt)
            DataGridView1.DataSource = viw
            If DataGridView1.Columns.Count <> 0 Then Call FormataGrid(DataGridView1)

        Catch ex As Exception
            ' Any failure during loading or binding ends in this message box, with the screen left
            ' as cleared.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
        End Try
    End Sub
    Private Sub cmbCentralizador_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCentralizador.SelectedIndexChanged
        Dim Dados As New TORROREXFuncoes.TSPED
        ' The inbox combo is loaded for the centralizer code after the last hyphen of the
        ' centralizer text.
        Call Dados.PopularCaixaEntrada(MySettingsConnectionStringDB2, MySettingsUsuarioLogin, MySettingsAdminUser, cmbCaixaEntrada, cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1), True)
        ' With exactly two entries the second one is selected, otherwise the first.
        If cmbCaixaEntrada.Items.Count = 2 Then
            cmbCaixaEntrada.SelectedIndex = 1
        Else
            cmbCaixaEntrada.SelectedIndex = 0
        End If
    End Sub
    Private Sub cmbCaixaEntrada_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        Call LimpaTela()
        ' Both paths end the handler here, so choosing an inbox only clears the screen.
        If cmbCaixaEntrada.Text = "<Todos>" Or cmbCaixaEntrada.Text.Trim.Length = 0 Then Exit Sub

    End Sub
    Private Sub txtCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        Call LimpaTela()
        ' Month 7 becomes "07"; the screen is cleared because the shown figures belong to the
        ' previous month.
        Ano = Format(txtCompetencia.Value.Year, "0000")
        Mes = Format(txtCompetencia.Value.Month, "00")
    End Sub
#Region "FUNCOES"
    ''' <summary>
    ''' Rechecking the boxes raises their CheckedChanged handler while the grid is unbound, so no
    ''' filter is applied then.
    ''' </summary>
    Private Sub LimpaTela()
        barAzul.Value = 0
        barAmarelo.Value = 0
        barVerde.Value = 0
        barVermelho.Value = 0
        barLaranja.Value = 0

        txtAzul.Text = "(" & barAzul.Value & ")"
        txtAmarelo.Text = "(" & barAmarelo.Value & ")"
        txtVerde.Text = "(" & barVerde.Value & ")"
        txtVermelho.Text = "(" & barVermelho.Value & ")"
        txtLaranja.Text = "(" & barLaranja.Value & ")"

        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing

        DataGridView2.Columns.Clear()
        DataGridView2.DataSource = Nothing

        chkAzul.Checked = True
        chkAmarelo.Checked = True
        chkVerde.Checked = True
        chkVermelho.Checked = True
        chkLaranja.Checked = True
    End Sub
    ''' <summary>
    ''' chkCor is the box that raised the event. If all four are unchecked it is rechecked, which
    ''' raises the handler once more with one box checked.
    ''' </summary>
    Private Sub AplicarFiltrosCentralizador(ByRef chkCor As CheckBox)
        If chkAzul.Checked = False And chkAmarelo.Checked = False And chkVerde.Checked = False And chkVermelho.Checked = False Then
            MsgBox("Obrigatório pelo Menos uma Opção de Filtro de Cores", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            chkCor.Checked = True
            System.Windows.Forms.Application.DoEvents()
            Exit Sub
        End If

        Dim Filtro As String = ""
        ' Each checked colour adds an OR clause, and chkLaranja takes no part in this filter.
        If chkAzul.Checked = True Then Filtro += "OR Azul <> 0 "
        If chkAmarelo.Checked = True Then Filtro += "OR Amarelo <> 0 "
        If chkVerde.Checked = True Then Filtro += "OR Verde <> 0 "
        If chkVermelho.Checked = True Then Filtro += "OR Vermelho <> 0 "

        ' Strips the leading "OR "; with blue and green checked the filter becomes "Azul <> 0 OR
        ' Verde <> 0".
        Filtro = Mid(Filtro, 4, Filtro.Length).Trim
        Dim dv As New System.Data.DataView
        ' Null while the grid is unbound, as it is after LimpaTela, in which case no filter is
        ' set.
        dv = CType(DataGridView1.DataSource, DataView)
        If dv Is Nothing = False Then dv.RowFilter = Filtro
    End Sub
    Private Sub AplicarFiltrosCaixaEntrada(ByVal Centralizador As String)
        If Centralizador.Trim.Length = 0 Then Exit Sub
        Dim dv As New System.Data.DataView
        dv = CType(DataGridView2.DataSource, DataView)
        ' Shows only inbox rows whose Centralizador equals the quoted value.
        If dv Is Nothing = False Then dv.RowFilter = "Centralizador = " & Funcoes.aspas(Centralizador)
    End Sub
    Private Sub chkAzul_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAzul.CheckedChanged, chkVermelho.CheckedChanged, chkVerde.CheckedChanged, chkAmarelo.CheckedChanged
        ' The sender is cast to CheckBox implicitly, so only checkbox events may reach this
        ' handler.
        Call AplicarFiltrosCentralizador(sender)
    End Sub
    ''' <summary>
    ''' Chooses the column set by the control's name. Each named column must exist in the bound
    ''' table, or the indexer throws.
    ''' </summary>
    Private Sub FormataGrid(ByRef DataGrid As DataGridView)

        With DataGrid
            .DefaultCellStyle.NullValue = ""
            If .Name = "DataGridView1" Then
                .Columns("QtdeAberto").Visible = False
                .Columns("QtdeFechado").Visible = False
                .Columns("Nome").HeaderText = "Nome Centralizador"
                .Columns("QtdCxProblemas").HeaderText = "Qtde Cx. Entradas Docs Pendentes"

            ElseIf .Name = "DataGridView2" Then
                .Columns("NomeCaixaEntrada").HeaderText = "Nome Caixa Entrada"
                .Columns("DataProcessamento").HeaderText = "Última Análise"
                .Columns("DataLimite").HeaderText = "Data Limite"
                .Columns("Situacao").HeaderText = "Situação do e-Malote"
                .Columns("QtdeStatusN").HeaderText = "Qtde Docs Pendentes"
                .Columns("QtdeStatusS").HeaderText = "Qtde Docs OK"
            End If
            For I As Integer = 0 To .ColumnCount - 1
                If I = .ColumnCount - 1 Then
                    .Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Else
                    .Columns(I).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                End If
            Next
            .DefaultCellStyle.WrapMode = DataGridViewTriState.False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            Dim style As New DataGridViewCellStyle
            ' Light blue for alternate rows.
            style.BackColor = Color.FromArgb(CType(216, Byte), CType(228, Byte), CType(248, Byte))
            .AlternatingRowsDefaultCellStyle = style
            .MultiSelect = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Read-only, single full-row selection without row headers.
            .RowHeadersVisible = False
        End With

    End Sub
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' An index of -1 does not refer to a data row, so it is ignored.
        If e.RowIndex = -1 Then Exit Sub
        ' Binding the grid can also enter its first row, which filters the inbox grid right away.
        Dim Centralizador As String = DataGridView1.Rows(e.RowIndex).Cells("Centralizador").Value.ToString.Trim

        If Centralizador.Trim.Length = 0 Then Exit Sub
        Call AplicarFiltrosCaixaEntrada(Centralizador)
    End Sub
    Private Sub btnVisualizarMalote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarMalote.Click
        ' Both detail buttons act on the current row of the inbox grid, not on the combo
        ' selection.
        If DataGridView2.CurrentRow Is Nothing = True Then Exit Sub
        Dim Centralizador As String = DataGridView2.CurrentRow.Cells("Centralizador").Value.ToString.Trim
        Dim CaixaEntrada As String = DataGridView2.CurrentRow.Cells("CaixaEntrada").Value.ToString.Trim
        Dim NomeCaixaEntrada As String = DataGridView2.CurrentRow.Cells("NomeCaixaEntrada").Value.ToString.Trim


        If CaixaEntrada.Trim.Length = 0 Or Centralizador.Trim.Length = 0 Then Exit Sub
        Dim Dados As New TORROREXFuncoes.TSPED
        ' Builds the connection string that the detail form gets as its
        ' MySettingsConnectionStringDB, from the row's centralizer and the user login.
        Dim NovaConnStr As String = Dados.RemontarStringConexaoComCentralizador(MySettingsConnectionStringDB2, MySettingsUsuarioLogin, Centralizador)
        Dim Malote As New frmTORROREXMaloteEntregas
        ' The title gets the inbox combo text, which may differ from the inbox in the selected
        ' grid row.
        Malote.Text = Malote.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        Malote.CaixaEntrada = CaixaEntrada
        Malote.NomeCaixaEntrada = NomeCaixaEntrada
        Malote.Centralizador = Centralizador
        Malote.MySettingsConnectionStringDB2 = MySettingsConnectionStringDB2
        Malote.MySettingsConnectionStringDB = NovaConnStr
        Malote.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Malote.MySettingsAdminUser = MySettingsAdminUser
        Malote.MySettingsCaixasEntradasRestritas = MySettingsCaixasEntradasRestritas
        Malote.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        Malote.TSPED = TSPED
        ' OrigemDashboard marks that this detail form was opened from the dashboard.
        Malote.OrigemDashboard = True
        Malote.MySettingsPermGestaoCompetencia = MySettingsPermGestaoCompetencia
        Malote.Ano = Ano
        Malote.Mes = Mes
        Malote.TipoClienteGestaoEmalote = TipoClienteGestaoEmalote
        ' Opened modally, so the dashboard waits until the detail form closes.
        Malote.ShowDialog()

    End Sub

#End Region


    Private Sub btnAtalhoFichaTecnica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtalhoFichaTecnica.Click
        If DataGridView2.CurrentRow Is Nothing = True Then Exit Sub

        ' Built with an empty second connection string and used only for the permission check
        ' below.
        Dim Malote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringDB2, "")

        ' TipoClienteGestaoEmalote comes from the caller; when it is blank the technical sheet is
        ' not opened.
        If TipoClienteGestaoEmalote.Trim.Length = 0 Then
            MsgBox("Perfil de Processo Operacional e-Malote Não Configurado para a Caixa de Entrada no Contrato!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If

        If Malote.PossuiPerfilCadastroFichaTecnicaGestaoProcessos(TipoClienteGestaoEmalote, MySettingsUsuarioLogin, MySettingsPerfilUsuario) = False Then
            MsgBox("Seu Perfil de Usuário Não Possui Permissão de Acesso a esta Funcionalidade!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Sub
        End If
        Dim Centralizador As String = DataGridView2.CurrentRow.Cells("Centralizador").Value.ToString.Trim
        Dim CaixaEntrada As String = DataGridView2.CurrentRow.Cells("CaixaEntrada").Value.ToString.Trim
        Dim NomeCaixaEntrada As String = DataGridView2.CurrentRow.Cells("NomeCaixaEntrada").Value.ToString.Trim


        If CaixaEntrada.Trim.Length = 0 Or Centralizador.Trim.Length = 0 Then Exit Sub
        Dim Dados As New TORROREXFuncoes.TSPED

        Dim NovaConnStr As String = Dados.RemontarStringConexaoComCentralizador(MySettingsConnectionStringDB2, MySettingsUsuarioLogin, Centralizador)

        ' Takes the same centralizer, inbox and rebuilt connection as the entregas form, but gets
        ' no month.
        Dim FichaTecnica As New frmTORROREXMalote
        FichaTecnica.Text = FichaTecnica.Text & "  (" & cmbCaixaEntrada.Text.Trim & ")"
        FichaTecnica.Centralizador = Centralizador
        FichaTecnica.CaixaEntrada = CaixaEntrada
        FichaTecnica.NomeCaixaEntrada = NomeCaixaEntrada
        FichaTecnica.MySettingsConnectionStringDB2 = MySettingsConnectionStringDB2
        FichaTecnica.MySettingsConnectionStringDB = NovaConnStr
        FichaTecnica.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        FichaTecnica.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        ' Atalho "Entregas" tells the technical sheet form that it was reached from this
        ' dashboard.
        FichaTecnica.Atalho = "Entregas"
        FichaTecnica.TSPED = TSPED
        FichaTecnica.ShowDialog()
    End Sub


End Class
