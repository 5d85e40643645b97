' Shows a monthly e-Malote dashboard. Four progress bars total the Azul, Amarelo, Verde and
' Vermelho counts of every centralizador row, and two grids list centralizadores and their caixas
' de entrada. Form_Load fills the centralizador combo, which cascades into the caixa de entrada
' combo, and then runs btnRefresh_Click to load data for the month held in Ano/Mes. Those two
' fields come from the competence picker. Grids are bound through DataViews, so the colour
' checkboxes and the centralizador row selection narrow the grids with RowFilter instead of
' querying again. The two buttons open child forms modally for the selected caixa de entrada and
' pass on the public settings fields the caller filled in.
Imports TORROREXFuncoes

Public Class frmTORROREXMaloteDashboad
    '-----------------------------------------------------------------------
    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The public fields are meant to be set by the caller before the form loads; most are only
    ''' read here and copied onto the child forms.
    ''' </summary>
    Public ChaveConsultaSATSefaz As String = ""
    Public FiltroCentralizador As String = "" 'Usado quando o login nao for administrador

    Public MySettingsConnectionStringDB2 As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public MySettingsAdminUser As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsCaixasEntradasRestritas As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public SPK As String = ""
    Public DataInicioEnvioXML As String = ""
    Public TipoClienteGestaoEmalote As String = ""
    ''' <summary>
    ''' String field; in Form_Load and the button handlers it is hidden by locals of type
    ''' TORROREXFuncoes.TSPED that share its name.
    ''' </summary>
    Public TSPED As String = ""
    Public MySettingsPermGestaoProcesso As String = ""
    Private ConnectionStringDB As String = ""
    ''' <summary>
    ''' Set by btnRefresh_Click from the text after the last "-" of each combo, and cleared at the
    ''' start of every refresh.
    ''' </summary>
    Dim CentralizadorSelecionado As String = ""
    Dim CaixaEntradaSelecionada As String = ""
    ''' <summary>
    ''' Ano and Mes are filled only by txtCompetencia_ValueChanged, then read by the refresh and
    ''' forwarded to frmTORROREXMaloteDocumentos.
    ''' </summary>
    Dim Ano As String = ""
    Dim Mes As String = ""
    '-----------------------------------------------------------------------

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompetencia.Left = 1040
        txtCompetencia.Top = 3

        ' Jumps to the first day of the current month. The string is parsed by the current
        ' culture, so "01" is the day only where the day comes first. The change raises
        ' ValueChanged, which is what fills Ano and Mes before the first refresh.
        txtCompetencia.Value = "01/" & Format(Now, "MM/yyyy")

        Dim TSPED As New TORROREXFuncoes.TSPED
        ' Selecting index 0 on the next line raises cmbCentralizador_SelectedIndexChanged, which
        ' loads the caixa de entrada combo for that entry.
        TSPED.PopularCentralizadores(MySettingsConnectionStringDB2, MySettingsUsuarioLogin, cmbCentralizador, True, "")
        cmbCentralizador.SelectedIndex = 0

        ' A single item is treated as no access: the list holds one entry besides the
        ' centralizadores the login can see.
        If cmbCentralizador.Items.Count = 1 Then
            MsgBox("Usuário Não tem Permissões de Acesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If

        If FiltroCentralizador.Trim.Length <> 0 Then
            ' FindString returns the first item whose text starts with the first 35 characters of
            ' the filter, or -1 when none does.
            cmbCentralizador.SelectedIndex = cmbCentralizador.FindString(Mid(FiltroCentralizador, 1, 35))
            If cmbCentralizador.SelectedIndex = -1 Then
                MsgBox("Centralizador Não Possui Caixas de Entrada Configuradas para TurboSped", MsgBoxStyle.Exclamation, "MENSAGEM")
                Me.Close()
                Exit Sub
            End If
            cmbCentralizador.Enabled = False
        End If

        ' Called directly, so the dashboard opens already loaded for the default month.
        btnRefresh_Click(btnRefresh, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LimpaTela()
        CentralizadorSelecionado = ""
        CaixaEntradaSelecionada = ""

        If cmbCentralizador.Text <> "<Todos>" Then
            ' Keeps the text after the last "-". For example, "Loja Centro - 0012" gives " 0012",
            ' with the leading space kept, and text without "-" is kept whole.
            CentralizadorSelecionado = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
            If cmbCaixaEntrada.Text <> "<Todos>" Then
                CaixaEntradaSelecionada = cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1)
            End If
        End If

        ' Lets the cleared bars and grids repaint before the blocking data load below.
        Application.DoEvents()


        Try
            ' Zeroing first means the bars stay empty if the load below throws.
            barAzul.Value = 0
            barAmarelo.Value = 0
            barVerde.Value = 0
            barVermelho.Value = 0

            Dim QtdeAzul As Integer = 0
            Dim QtdeAmarelo As Integer = 0
            Dim QtdeVerde As Integer = 0
            Dim QtdeVermelho As Integer = 0
            Dim TotaldeMalotes As Long = 0
            Dim dtDadosCentralizadores As New DataTable
            Dim dtDadosEntradas As New DataTable
            Dim TSPEDMalote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringDB2, ConnectionStringDB)
            ' Fills both DataTables for the month in Ano/Mes. The later loop and FormataGrid
            ' expect columns such as Azul, Vermelho and NomeCaixaEntrada to be present.
            TSPEDMalote.RefreshDashBoardMalote(MySettingsConnectionStringDB2, MySettingsPerfilUsuario, dtDadosCentralizadores, dtDadosEntradas, Ano, Mes, cmbCentralizador)

            'SOMANDO AS COLUNAS PARA CALCULAR OS VALORES DA BARRA DE PROGRESSO DO INICIO
            For I As Integer = 0 To dtDadosCentralizadores.Rows.Count - 1
                ' Val returns 0 for text with no leading number, so empty or DBNull cells (""
                ' after ToString) add nothing.
                QtdeAzul += Val(dtDadosCentralizadores.Rows(I).Item("Azul").ToString.Trim)
                QtdeAmarelo += Val(dtDadosCentralizadores.Rows(I).Item("Amarelo").ToString.Trim)
                QtdeVerde += Val(dtDadosCentralizadores.Rows(I).Item("Verde").ToString.Trim)
                QtdeVermelho += Val(dtDadosCentralizadores.Rows(I).Item("Vermelho").ToString.Trim)
            Next
            'SOMANDO AS COLUNAS PARA CALCULAR OS VALORES DA BARRA DE PROGRESSO DO FIM

            'DEFINIÇÃO DOS VALORES MÁXIMOS DA BARRA DE PROGRESSO DO INÍCIO
            TotaldeMalotes = QtdeAzul + QtdeAmarelo + QtdeVerde + QtdeVermelho

            ' All four bars share the total as their maximum, so each shows its colour's share.
            ' With Azul 5, Amarelo 3, Verde 10 and Vermelho 2, the maximum is 20 and the blue bar
            ' fills 25%. Assigning the Long total to the Integer Maximum throws above
            ' Int32.MaxValue, which lands in the Catch.
            barAzul.Maximum = TotaldeMalotes
            barAmarelo.Maximum = TotaldeMalotes
            barVerde.Maximum = TotaldeMalotes
            barVermelho.Maximum = TotaldeMalotes
            'DEFINIÇÃO DOS VALORES MÁXIMOS DA BARRA DE PROGRESSO DO FIM

            barAzul.Value = QtdeAzul
            barAmarelo.Value = QtdeAmarelo
            barVerde.Value = QtdeVerde
            barVermelho.Value = QtdeVermelho

            ' The labels read back from the bars, so they show what was actually set.
            txtAzul.Text = "(" & barAzul.Value & ")"
            txtAmarelo.Text = "(" & barAmarelo.Value & ")"
            txtVerde.Text = "(" & barVerde.Value & ")"
            txtVermelho.Text = "(" & barVermelho.Value & ")"

            Dim dvEntradas As DataView
            dvEntradas = New DataView(dtDadosEntradas)
            ' Binding a DataView rather than the table lets AplicarFiltrosCaixaEntrada cast
            ' DataSource back and set RowFilter.
            DataGridView2.DataSource = dvEntradas

            ' FormataGrid addresses columns by name, so it is skipped when the table came back
            ' without columns.
            If DataGridView2.Columns.Count <> 0 Then
                FormataGrid(DataGridView2)
            End If

            'CAIXAS DE ENTRADAS ID=1 DO INICIO
            Dim dv As DataView
            dv = New DataView(dtDadosCentralizadores)
            ' Binding DataGridView1 can raise RowEnter for its first row, whose handler filters
            ' DataGridView2 through its DataView; that is why DataGridView2 is bound first.
            DataGridView1.DataSource = dv

            If DataGridView1.Columns.Count <> 0 Then
                FormataGrid(DataGridView1) 'Ajustes do grid nas colunas
            End If
            'CAIXAS DE ENTRADAS ID=1 DO FIM

        Catch ex As Exception
            ' Also catches a missing column in FormataGrid, because that call runs inside this
            ' Try.
            MsgBox("Erro ao Carregar os Dados do Dashboard: " & ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
        End Try

    End Sub

    Private Sub cmbCentralizador_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCentralizador.SelectedIndexChanged
        'Popula Caixas de Entradas Para Selecao
        Dim TSPED As New TORROREXFuncoes.TSPED
        ' Passes the text after the last "-" of the centralizador; when the text has no "-", the
        ' whole text is passed.
        TSPED.PopularCaixaEntrada(MySettingsConnectionStringDB2, MySettingsUsuarioLogin, MySettingsAdminUser, cmbCaixaEntrada, cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1), True)
        ' Two items mean one real caixa de entrada plus the leading entry, so that caixa is
        ' preselected; otherwise the leading entry is used.
        If cmbCaixaEntrada.Items.Count = 2 Then
            cmbCaixaEntrada.SelectedIndex = 1
        Else
            cmbCaixaEntrada.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Changing the caixa de entrada only clears the screen; data reloads only through
    ''' btnRefresh_Click.
    ''' </summary>
    Private Sub cmbCaixaEntrada_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        'PASSOU POR AQUI PORQUE O COMBO PREENCHE COM TODOS! LIMPAR ANTES DE PREENCHER O COMBO
        LimpaTela()
        If cmbCaixaEntrada.Text = "<Todos>" Or cmbCaixaEntrada.Text.Trim.Length() = 0 Then
            Exit Sub
        End If
    End Sub

    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        ' Shown data belongs to the previous month, so it is cleared until the next refresh.
        LimpaTela()
        ' Zero-padded formats keep Ano at four digits and Mes at two; for example, month 3 becomes
        ' "03".
        Ano = Format(txtCompetencia.Value.Year, "0000")
        Mes = Format(txtCompetencia.Value.Month, "00")
    End Sub

    ''' <summary>
    ''' Resets bars, labels, grids and checkboxes to the state before a load.
    ''' </summary>
    Private Sub LimpaTela()
        barAzul.Value = 0
        barAmarelo.Value = 0
        barVerde.Value = 0
        barVermelho.Value = 0

        txtAzul.Text = "(" & barAzul.Value & ")"
        txtAmarelo.Text = "(" & barAmarelo.Value & ")"
        txtVerde.Text = "(" & barVerde.Value & ")"
        txtVermelho.Text = "(" & barVermelho.Value & ")"

        ' Clearing the columns makes the next binding generate fresh columns, so FormataGrid works
        ' on the new schema.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing
        DataGridView2.Columns.Clear()
        DataGridView2.DataSource = Nothing

        ' The grids are unbound before the boxes are rechecked. Any CheckedChanged raised here
        ' runs AplicarFiltrosCentralizador, which then finds no DataView and leaves it alone; a
        ' box already checked raises nothing.
        chkAzul.Checked = True
        chkAmarelo.Checked = True
        chkVerde.Checked = True
        chkVermelho.Checked = True

    End Sub

    ''' <summary>
    ''' Receives the checkbox whose CheckedChanged fired, passed as sender.
    ''' </summary>
    Private Sub AplicarFiltrosCentralizador(ByRef chkCor As CheckBox)
        If chkAzul.Checked = False And
           chkAmarelo.Checked = False And
           chkVerde.Checked = False And
           chkVermelho.Checked = False Then
            MsgBox("Obrigatório pelo Menos uma Opção de Filtro de Cores", vbExclamation, "MENSAGEM")
            ' Re-checking the box just cleared raises CheckedChanged again. That run sees one box
            ' checked and rebuilds the filter, so this call can simply exit.
            chkCor.Checked = True
            Application.DoEvents()
            Exit Sub
        End If

        Dim Filtro As String = ""

        If chkAzul.Checked Then
            ' Each checked colour adds an "OR" clause. For example, Azul and Verde give "OR Azul
            ' <> 0 OR Verde <> 0 ".
            Filtro &= "OR Azul <> 0 "
        End If
        If chkAmarelo.Checked Then
            Filtro &= "OR Amarelo <> 0 "
        End If
        If chkVerde.Checked Then
            Filtro &= "OR Verde <> 0 "
        End If
        If chkVermelho.Checked Then
            Filtro &= "OR Vermelho <> 0 "
        End If

        ' Mid from position 4 drops the leading "OR ", so the example becomes "Azul <> 0 OR Verde
        ' <> 0".
        Filtro = Mid(Filtro, 4, Filtro.Length).Trim

        Dim dv As New DataView
        ' DataSource is read back as the DataView set in btnRefresh_Click; after LimpaTela it is
        ' Nothing and no filter is applied.
        dv = DataGridView1.DataSource
        If Not dv Is Nothing Then
            dv.RowFilter = Filtro
        End If
    End Sub

    ''' <summary>
    ''' Limits DataGridView2 to the caixas de entrada of one centralizador by filtering its bound
    ''' view; no new query runs.
    ''' </summary>
    Private Sub AplicarFiltrosCaixaEntrada(ByVal Centralizador As String)

        If Centralizador.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim dv As New DataView
        dv = DataGridView2.DataSource
        If Not dv Is Nothing Then
            ' Compares the Centralizador column with the value as returned by Funcoes.aspas.
            dv.RowFilter = "Centralizador = " & Funcoes.aspas(Centralizador)
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all four colour boxes, and sender is the box that changed.
    ''' </summary>
    Private Sub chkAzul_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAzul.CheckedChanged, chkAmarelo.CheckedChanged, chkVerde.CheckedChanged, chkVermelho.CheckedChanged
        AplicarFiltrosCentralizador(sender)
    End Sub


#Region "FUNÇÕES CONFIGURACAO GRIDS"
    ''' <summary>
    ''' Chooses settings by the grid's Name. Indexing a column that is not in the bound table gives
    ''' Nothing and throws on the property set.
    ''' </summary>
    Private Sub FormataGrid(ByRef DataGrid As DataGridView)
        ' DBNull cells display as blank instead of the default text.
        DataGrid.DefaultCellStyle.NullValue = ""
        'EXIBICAO DAS COLUNAS INICIO
        If DataGrid.Name = "DataGridView1" Then

            DataGrid.Columns("QtdeAberto").Visible = False
            DataGrid.Columns("QtdeFechado").Visible = False

            DataGrid.Columns("Nome").HeaderText = "Nome Centralizador"
            DataGrid.Columns("QtdCxProblemas").HeaderText = "Qtde Cx. Entradas Docs Pendentes"

        ElseIf DataGrid.Name = "DataGridView2" Then

            DataGrid.Columns("NomeCaixaEntrada").HeaderText = "Nome Caixa Entrada"
            DataGrid.Columns("DataProcessamento").HeaderText = "Última Análise"
            DataGrid.Columns("DataLimite").HeaderText = "Data Limite"
            DataGrid.Columns("Situacao").HeaderText = "Situação do e-Malote"
            DataGrid.Columns("SPK").HeaderText = "SPK"
            DataGrid.Columns("QtdeStatusN").HeaderText = "Qtde Docs Pendentes"
            DataGrid.Columns("QtdeStatusS").HeaderText = "Qtde Docs OK"
        End If
        'EXIBICAO DAS COLUNAS FIM

        'AJUSTE DA LARGURA DE TODAS AS COLUNAS
        For col As Integer = 0 To DataGrid.ColumnCount - 1
            If col = DataGrid.ColumnCount - 1 Then 'ultima coluna
                DataGrid.Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGrid.Columns(col).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGrid.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        DataGrid.AllowUserToAddRows = False 'REMOVER ULTIMA LINHA VAZIA DO GRID
        DataGrid.AllowUserToDeleteRows = False
        DataGrid.AllowUserToResizeColumns = True
        DataGrid.AllowUserToResizeRows = False
        Dim dvd As New DataGridViewCellStyle
        dvd.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        DataGrid.AlternatingRowsDefaultCellStyle = dvd
        DataGrid.MultiSelect = False
        ' Read-only full-row selection makes CurrentRow the row the two buttons read their values
        ' from.
        DataGrid.ReadOnly = True
        DataGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGrid.RowHeadersVisible = False 'retirar primeira coluna do grid


    End Sub
#End Region

#Region "EVENTO LISTA OS MALOTES NO GRID"
    ''' <summary>
    ''' Entering a centralizador row narrows DataGridView2 to that centralizador's caixas de
    ''' entrada.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' RowIndex is -1 for the header row.
        If e.RowIndex = -1 Then Exit Sub
        ' DBNull gives "" through ToString, which the check below turns into an early exit.
        Dim Centralizador As String = DataGridView1.Rows(e.RowIndex).Cells("Centralizador").Value.ToString.Trim

        If Centralizador.Trim.Length = 0 Then
            Exit Sub
        End If
        AplicarFiltrosCaixaEntrada(Centralizador)
    End Sub
#End Region


    ''' <summary>
    ''' Opens the document form for the caixa de entrada in the selected DataGridView2 row.
    ''' </summary>
    Private Sub btnVisualizarMalote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarMalote.Click
        If DataGridView2.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Dim Caixa As String

        Dim Centralizador As String = DataGridView2.CurrentRow.Cells("Centralizador").Value.ToString.Trim
        Dim CaixaEntrada As String = DataGridView2.CurrentRow.Cells("CaixaEntrada").Value.ToString.Trim
        Dim NomeCaixaEntrada As String = DataGridView2.CurrentRow.Cells("NomeCaixaEntrada").Value.ToString.Trim

        If CaixaEntrada.Trim.Length = 0 Or Centralizador.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim TSPED As New TSPED
        ' Builds a connection string for the row's centralizador; the child form gets it as
        ' MySettingsConnectionStringDB, while MySettingsConnectionStringDB2 is passed unchanged.
        Caixa = TSPED.RemontarStringConexaoComCentralizador(MySettingsConnectionStringDB2, MySettingsUsuarioLogin, Centralizador)

        Dim frm As New frmTORROREXMaloteDocumentos
        frm.Text = frm.Text & "   (" & cmbCaixaEntrada.Text.Trim & ")"
        frm.CaixaEntrada = CaixaEntrada
        frm.NomeCaixaEntrada = NomeCaixaEntrada
        frm.Centralizador = Centralizador
        frm.ChaveConsultaSATSefaz = ChaveConsultaSATSefaz
        frm.MySettingsConnectionStringDB2 = MySettingsConnectionStringDB2
        frm.MySettingsConnectionStringDB = Caixa 'AQUI PASSA A CONEXAO DA CAIXA
        frm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        frm.MySettingsAdminUser = MySettingsAdminUser
        frm.MySettingsCaixasEntradasRestritas = MySettingsCaixasEntradasRestritas
        frm.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        frm.DataInicioEnvioXML = DataInicioEnvioXML
        frm.MySettingsPermGestaoProcesso = MySettingsPermGestaoProcesso
        frm.SPK = SPK
        ' Me.TSPED is the string field, not the local TSPED object created above.
        frm.TSPED = Me.TSPED
        frm.OrigemDashboard = True
        frm.Ano = Ano
        frm.Mes = Mes
        frm.TipoClienteGestaoEmalote = TipoClienteGestaoEmalote
        ' Modal; the dashboard is not reloaded when the child form closes.
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens frmTORROREXMalote on its "DocumentosExigidos" shortcut for the selected caixa de
    ''' entrada, after checking the process profile and the user's permission.
    ''' </summary>
    Private Sub btnAtalhoFichaTecnica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtalhoFichaTecnica.Click
        If DataGridView2.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim Caixa As String

        Dim Centralizador As String = DataGridView2.CurrentRow.Cells("Centralizador").Value.ToString.Trim
        Dim CaixaEntrada As String = DataGridView2.CurrentRow.Cells("CaixaEntrada").Value.ToString.Trim
        Dim NomeCaixaEntrada As String = DataGridView2.CurrentRow.Cells("NomeCaixaEntrada").Value.ToString.Trim

        If CaixaEntrada.Trim.Length = 0 Or Centralizador.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim TSPED As New TSPED
        Caixa = TSPED.RemontarStringConexaoComCentralizador(MySettingsConnectionStringDB2, MySettingsUsuarioLogin, Centralizador)

        ' Created with an empty second connection string and used only for the permission check
        ' below.
        Dim NovoTSPEDMalote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringDB2, "")
        Dim frm As frmTORROREXMalote

        ' Without TipoClienteGestaoEmalote the permission lookup has no profile to check, so the
        ' method stops here.
        If TipoClienteGestaoEmalote.Trim.Length = 0 Then
            MsgBox("Perfil de Processo Operacional e-Malote Não Configurado para a Caixa de Entrada no Contrato!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        'Nao possui fichas tecnicas ou o usuario não tem permissão de acesso a esta funcionalidade
        If NovoTSPEDMalote.PossuiPerfilCadastroFichaTecnicaGestaoProcessos(TipoClienteGestaoEmalote, _
                                                                           MySettingsUsuarioLogin, _
                                                                           MySettingsPerfilUsuario) = False Then
            MsgBox("Seu Perfil de Usuário Não Possui Permissão de Acesso a esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        frm = New frmTORROREXMalote
        frm.Text = frm.Text & "  (" & cmbCaixaEntrada.Text.Trim & ")"
        frm.Centralizador = Centralizador
        frm.CaixaEntrada = CaixaEntrada
        frm.NomeCaixaEntrada = NomeCaixaEntrada
        frm.MySettingsConnectionStringDB2 = MySettingsConnectionStringDB2
        frm.MySettingsConnectionStringDB = Caixa 'AQUI PASSA A CONEXAO DA CAIXA
        frm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        frm.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        frm.Atalho = "DocumentosExigidos"
        ' As in btnVisualizarMalote_Click, this is the string field, not the local TSPED object.
        frm.TSPED = Me.TSPED
        frm.ShowDialog()
    End Sub


End Class
