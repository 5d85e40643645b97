' Lists the tax competencies (year and month per inbox) in a grid and lets the user open or close
' the federal, Sefaz and CIAP status of the selected row. Form_Load runs a cleanup call, reads the
' CIAP option to lay out the panels, fills the grid through btnRefresh_Click and enables buttons
' from GestaoCompetencia. Each refresh rebuilds the grid and then runs DestacarProblemas, which
' paints red any row whose calculation dates trail its integration dates. The close handlers read
' that red colour as their chronology check, so painting must follow every repopulation. Each open
' or close validates the row, asks for confirmation, calls TSPEDCompetencia and refreshes on
' success.
Imports TORROREXFuncoes

Public Class frmGestaoCompTurboSped
    ''' <summary>
    ''' Used only for the documentary non-conformity check that runs before each close.
    ''' </summary>
    Private Funcoes As New TORROREXMonitorFuncoes()

    ''' <summary>
    ''' Passed as the user argument to every open and close call on TSPEDCompetencia.
    ''' </summary>
    Public UsuarioLogin As String = ""
    ''' <summary>
    ''' Builds each TSPEDCompetencia instance and is also handed to the non-conformity check and to
    ''' G110.
    ''' </summary>
    Public ConnectionStringDB As String = ""
    ''' <summary>
    ''' Read only when building G110 in the CIAP close path.
    ''' </summary>
    Public ConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' When "S", all three open/close handlers stop at their first line with a message.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    ''' <summary>
    ''' When "S", federal open and close skip the requirement that characters 9 to 12 of the inbox
    ''' code be "0001".
    ''' </summary>
    Public ConsiderarComoMatrizFederal As String = "N"
    ''' <summary>
    ''' "S" enables all four federal and Sefaz buttons, "A" only the two open buttons, "F" only the
    ''' two close buttons; any other value leaves all four disabled. The CIAP buttons are not
    ''' touched by this setting.
    ''' </summary>
    Public GestaoCompetencia As String = ""
    Public OptanteSimplesNacional As String = ""
    ''' <summary>
    ''' Overwritten in Form_Load from VerificaCIAP, so a value set by the caller is discarded; it
    ''' drives panel layout and CIAP column visibility.
    ''' </summary>
    Public OptanteCIAP As String = ""

    ''' <summary>
    ''' The order matters: OptanteCIAP must be set before btnRefresh_Click, because the refresh
    ''' reads it to show or hide the CIAP columns.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Limpando competência futura sem movimento
        Dim C As New TSPEDCompetencia(ConnectionStringDB)
        ' Runs before the grid is filled so the first load shows the data after this cleanup.
        C.ExcluirCompetenciaFuturaSemMovimento()

        ' The boolean is turned into "S" or "N" because the rest of the form compares this value
        ' as a string.
        Dim B As Boolean = C.VerificaCIAP
        If B = True Then
            OptanteCIAP = "S"
        Else
            OptanteCIAP = "N"
        End If

        ' Default layout has no CIAP panel, with the federal and Sefaz panels at X 193 and 629;
        ' when CIAP applies, both move 181 pixels left (to 12 and 448) to make room for the CIAP
        ' panel.
        pnlCIAP.Visible = False
        pnlFederal.Location = New Point(193, 439)
        pnlSefaz.Location = New Point(629, 439)
        If OptanteCIAP.Trim <> "N" Then
            ' The CIAP panel is shown but disabled; only DataGridView1_CellClick enables it, and
            ' only for a row whose CIAP column is not "N".
            pnlCIAP.Enabled = False
            pnlCIAP.Visible = True
            pnlFederal.Location = New Point(12, 439)
            pnlSefaz.Location = New Point(448, 439)
        End If

        ' Called directly with the load event's sender and arguments; the refresh handler ignores
        ' both.
        Call btnRefresh_Click(sender, e)

        ' All four buttons start disabled, and the branches below enable only those allowed by
        ' GestaoCompetencia.
        btnFederalAbrir.Enabled = False
        btnFederalFechar.Enabled = False
        btnSefazAbrir.Enabled = False
        btnSefazFechar.Enabled = False
        If GestaoCompetencia = "S" Then
            btnFederalAbrir.Enabled = True
            btnFederalFechar.Enabled = True
            btnSefazAbrir.Enabled = True
            btnSefazFechar.Enabled = True
        ElseIf GestaoCompetencia = "A" Then
            btnFederalAbrir.Enabled = True
            btnSefazAbrir.Enabled = True
        ElseIf GestaoCompetencia = "F" Then
            btnFederalFechar.Enabled = True
            btnSefazFechar.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Close followed by Dispose releases the form right away.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
        Return
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a new TSPEDCompetencia, relabels and hides columns, sets grid
    ''' behaviour and finally paints the problem rows.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        Dim C As New TSPEDCompetencia(ConnectionStringDB)
        C.PopularGrid(DataGridView1)
        ' Zero columns means nothing was bound, so formatting and highlighting are skipped;
        ' otherwise every column named below must exist or the lookup throws.
        If DataGridView1.Columns.Count <> 0 Then
            With DataGridView1

                ' Hidden from view but still read by the Sefaz handler and the cell click to
                ' decide CIAP behaviour.
                .Columns.Item("CIAP").Visible = False

                .Columns.Item("Mes").HeaderText = "Mês"
                .Columns.Item("Status").HeaderText = "Status Federal"
                .Columns.Item("DataHoraUltimoStatus").HeaderText = "Data/Hora Status Federal"
                .Columns.Item("UsuarioUltimoStatus").HeaderText = "Usuário Status Federal"

                .Columns.Item("StatusSefaz").HeaderText = "Status Sefaz"
                .Columns.Item("DataHoraUltimoStatusSefaz").HeaderText = "Data/Hora Status Sefaz"
                .Columns.Item("UsuarioUltimoStatusSefaz").HeaderText = "Usuário Status Sefaz"

                .Columns.Item("StatusCIAP").HeaderText = "Status CIAP"
                .Columns.Item("DataHoraUltimoStatusCIAP").HeaderText = "Data/Hora Status CIAP"
                .Columns.Item("UsuarioUltimoStatusCIAP").HeaderText = "Usuário Status CIAP"

                .Columns.Item("DataHoraBloqueioFilaTicket").HeaderText = "Data/Hora Bloqueio Fila Ticket"

                ' Hidden, yet the close handlers read it: together with DataHoraBloqueioFilaTicket
                ' it decides whether the ticket queue blocks a close.
                .Columns.Item("TicketTSPEDAberturaTicket").Visible = False

                .Columns.Item("DtUltIntegracaoXMLEnt").HeaderText = "Última Integracao XML Entrada"
                .Columns.Item("DtUltIntegracaoXMLSai").HeaderText = "Última Integracao XML Saída"
                .Columns.Item("DtUltIntegracaoNFEnt").HeaderText = "Última Integracao Mod 1 Entrada"
                .Columns.Item("DtUltIntegracaoNFSai").HeaderText = "Última Integracao Mod 1 Saída"
                .Columns.Item("DtUltIntegracaoCTEEnt").HeaderText = "Última Integracao CTE Entrada"
                .Columns.Item("DtUltIntegracaoCTESai").HeaderText = "Última Integracao CTE Saída"
                .Columns.Item("DtUltIntegracaoECF").HeaderText = "Última Integracao ECF/SAT"

                .Columns.Item("DtUltApuracaoPISCOFINS").HeaderText = "Último Cálculo Federal"
                .Columns.Item("DtUltApuracaoICMS").HeaderText = "Último Cálculo Sefaz"
                .Columns.Item("DtUltCalculoLivroICMS").HeaderText = "Último Cálculo Livros"

                ' CIAP status columns follow the option read in Form_Load: "N" hides them, any
                ' other value shows them.
                If OptanteCIAP = "N" Then
                    .Columns.Item("StatusCIAP").Visible = False
                    .Columns.Item("DataHoraUltimoStatusCIAP").Visible = False
                    .Columns.Item("UsuarioUltimoStatusCIAP").Visible = False
                Else
                    .Columns.Item("StatusCIAP").Visible = True
                    .Columns.Item("DataHoraUltimoStatusCIAP").Visible = True
                    .Columns.Item("UsuarioUltimoStatusCIAP").Visible = True
                End If

                ' Every column sizes to all its cells except the last, which sizes to the
                ' displayed cells only.
                For i = 0 To DataGridView1.ColumnCount - 1
                    If i = DataGridView1.ColumnCount - 1 Then
                        DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    Else
                        DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    End If
                Next

            End With

            ' Empty values display as blank text.
            DataGridView1.DefaultCellStyle.NullValue = ""
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            DataGridView1.AllowUserToAddRows = False
            DataGridView1.AllowUserToDeleteRows = False
            DataGridView1.AllowUserToResizeColumns = True
            DataGridView1.AllowUserToResizeRows = False
            Dim aa As New DataGridViewCellStyle()
            aa.BackColor = Color.FromArgb(216, 228, 248)
            DataGridView1.AlternatingRowsDefaultCellStyle = aa
            ' With MultiSelect off and full-row selection, SelectedRows holds at most one row,
            ' which the handlers rely on through SelectedRows(0).
            DataGridView1.MultiSelect = False
            DataGridView1.ReadOnly = True
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView1.RowHeadersVisible = False

            ' Must run after the grid is filled, because the red colour it sets is the only record
            ' of the chronology check that the close handlers consult.
            Call DestacarProblemas()

        End If

    End Sub

    ''' <summary>
    ''' For each row, compares the last calculation dates with the last integration dates and turns
    ''' the row text red when the federal or Sefaz calculation is out of order.
    ''' </summary>
    Private Sub DestacarProblemas()

        Dim DtUltApuracaoPISCOFINS As String
        Dim DtUltApuracaoICMS As String
        Dim DtUltCalculoLivroICMS As String

        Dim DtUltIntegracaoXMLEnt As String
        Dim DtUltIntegracaoXMLSai As String

        Dim DtUltIntegracaoNFEnt As String
        Dim DtUltIntegracaoNFSai As String

        Dim DtUltIntegracaoCTEEnt As String
        Dim DtUltIntegracaoCTESai As String

        Dim DtUltIntegracaoECF As String

        For i As Integer = 0 To DataGridView1.Rows.Count - 1

            ' Integration dates default to 1900-01-01 so an empty integration cell converts to an
            ' early date that no calculation date falls below.
            DtUltIntegracaoXMLEnt = "1900-01-01"
            DtUltIntegracaoXMLSai = "1900-01-01"

            DtUltIntegracaoNFEnt = "1900-01-01"
            DtUltIntegracaoNFSai = "1900-01-01"

            DtUltIntegracaoCTEEnt = "1900-01-01"
            DtUltIntegracaoCTESai = "1900-01-01"
            DtUltIntegracaoECF = "1900-01-01"

            ' Calculation dates default to empty, which the checks below read as never calculated.
            DtUltApuracaoPISCOFINS = ""
            DtUltApuracaoICMS = ""
            DtUltCalculoLivroICMS = ""

            ' A blank cell keeps the default set above; only non-blank trimmed text replaces it.
            If DataGridView1.Rows(i).Cells("DtUltIntegracaoXMLEnt").Value.ToString.Trim.Length <> 0 Then
                DtUltIntegracaoXMLEnt = DataGridView1.Rows(i).Cells("DtUltIntegracaoXMLEnt").Value.ToString.Trim
            End If
            If DataGridView1.Rows(i).Cells("DtUltIntegracaoXMLSai").Value.ToString.Trim.Length <> 0 Then
                DtUltIntegracaoXMLSai = DataGridView1.Rows(i).Cells("DtUltIntegracaoXMLSai").Value.ToString.Trim
            End If

            If DataGridView1.Rows(i).Cells("DtUltIntegracaoNFEnt").Value.ToString.Trim.Length <> 0 Then
                DtUltIntegracaoNFEnt = DataGridView1.Rows(i).Cells("DtUltIntegracaoNFEnt").Value.ToString.Trim
            End If
            If DataGridView1.Rows(i).Cells("DtUltIntegracaoNFSai").Value.ToString.Trim.Length <> 0 Then
                DtUltIntegracaoNFSai = DataGridView1.Rows(i).Cells("DtUltIntegracaoNFSai").Value.ToString.Trim
            End If

            If DataGridView1.Rows(i).Cells("DtUltIntegracaoCTEEnt").Value.ToString.Trim.Length <> 0 Then
                DtUltIntegracaoCTEEnt = DataGridView1.Rows(i).Cells("DtUltIntegracaoCTEEnt").Value.ToString.Trim
            End If
            If DataGridView1.Rows(i).Cells("DtUltIntegracaoCTESai").Value.ToString.Trim.Length <> 0 Then
                DtUltIntegracaoCTESai = DataGridView1.Rows(i).Cells("DtUltIntegracaoCTESai").Value.ToString.Trim
            End If

            If DataGridView1.Rows(i).Cells("DtUltIntegracaoECF").Value.ToString.Trim.Length <> 0 Then
                DtUltIntegracaoECF = DataGridView1.Rows(i).Cells("DtUltIntegracaoECF").Value.ToString.Trim
            End If

            If DataGridView1.Rows(i).Cells("DtUltApuracaoPISCOFINS").Value.ToString.Trim.Length <> 0 Then
                DtUltApuracaoPISCOFINS = DataGridView1.Rows(i).Cells("DtUltApuracaoPISCOFINS").Value.ToString.Trim
            End If
            If DataGridView1.Rows(i).Cells("DtUltApuracaoICMS").Value.ToString.Trim.Length <> 0 Then
                DtUltApuracaoICMS = DataGridView1.Rows(i).Cells("DtUltApuracaoICMS").Value.ToString.Trim
            End If
            If DataGridView1.Rows(i).Cells("DtUltCalculoLivroICMS").Value.ToString.Trim.Length <> 0 Then
                DtUltCalculoLivroICMS = DataGridView1.Rows(i).Cells("DtUltCalculoLivroICMS").Value.ToString.Trim
            End If

            ' Federal is flagged only when a PIS/COFINS calculation exists and is older than any
            ' of the seven integration dates. Example: calculation on day 10 and an entry XML
            ' integration on day 12 of the same month gives 10 < 12, so the row turns red. An
            ' empty calculation date never flags federal.
            Dim NcFederal As Boolean = False
            If DtUltApuracaoPISCOFINS.Trim.Length <> 0 Then
                If CDate(DtUltApuracaoPISCOFINS) < CDate(DtUltIntegracaoXMLEnt) _
                Or CDate(DtUltApuracaoPISCOFINS) < CDate(DtUltIntegracaoXMLSai) _
                Or CDate(DtUltApuracaoPISCOFINS) < CDate(DtUltIntegracaoNFEnt) _
                Or CDate(DtUltApuracaoPISCOFINS) < CDate(DtUltIntegracaoNFSai) _
                Or CDate(DtUltApuracaoPISCOFINS) < CDate(DtUltIntegracaoCTEEnt) _
                Or CDate(DtUltApuracaoPISCOFINS) < CDate(DtUltIntegracaoCTESai) _
                Or CDate(DtUltApuracaoPISCOFINS) < CDate(DtUltIntegracaoECF) Then
                    NcFederal = True
                End If
            End If

            ' Sefaz is stricter: a missing ICMS calculation or a missing books calculation flags
            ' the row, as does a books calculation older than the ICMS calculation. Only when all
            ' three pass is the ICMS calculation compared with the integration dates. The empty
            ' checks must come first, because CDate on an empty string throws.
            Dim NcSefaz As Boolean = False
            If DtUltApuracaoICMS.Trim.Length = 0 Then
                NcSefaz = True
            ElseIf DtUltCalculoLivroICMS.Trim.Length = 0 Then
                NcSefaz = True
            ElseIf CDate(DtUltCalculoLivroICMS) < CDate(DtUltApuracaoICMS) Then
                NcSefaz = True
            ElseIf CDate(DtUltApuracaoICMS) < CDate(DtUltIntegracaoXMLEnt) _
            Or CDate(DtUltApuracaoICMS) < CDate(DtUltIntegracaoXMLSai) _
            Or CDate(DtUltApuracaoICMS) < CDate(DtUltIntegracaoNFEnt) _
            Or CDate(DtUltApuracaoICMS) < CDate(DtUltIntegracaoNFSai) _
            Or CDate(DtUltApuracaoICMS) < CDate(DtUltIntegracaoCTEEnt) _
            Or CDate(DtUltApuracaoICMS) < CDate(DtUltIntegracaoCTESai) _
            Or CDate(DtUltApuracaoICMS) < CDate(DtUltIntegracaoECF) Then
                NcSefaz = True
            End If

            ' Red text is the single outcome of this check; rows that pass keep their existing
            ' colour.
            If NcFederal Or NcSefaz Then
                DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Red
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shared by the federal open and close buttons; sender.name, resolved by late binding, picks
    ''' the branch.
    ''' </summary>
    Private Sub btnFederalAbrirFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFederalAbrir.Click, btnFederalFechar.Click

        ' Connections to the history database cannot change competencies.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return
        End If

        ' The grid allows only one selected row, so any count other than 1 means nothing is
        ' selected.
        If DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Nenhuma Competência Selecionada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Inbox, year and month identify the competency for every check and data call that
        ' follows.
        Dim Cx As String = DataGridView1.SelectedRows(0).Cells.Item("CaixaEntrada").Value.ToString.Trim
        Dim Ano As String = DataGridView1.SelectedRows(0).Cells.Item("Ano").Value.ToString.Trim
        Dim Mes As String = DataGridView1.SelectedRows(0).Cells.Item("Mes").Value.ToString.Trim

        Dim Msg As String = ""
        Dim Msg2 As String = ""
        ' Opening is allowed only from status "F"; the confirmation warns that later competencies
        ' open too.
        If sender.name = "btnFederalAbrir" Then
            If DataGridView1.SelectedRows(0).Cells.Item("Status").Value.ToString.Trim <> "F" Then
                MsgBox("Selecione uma Competência Com Status Federal Fechado", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            Msg = "ATENÇÃO: Todas as Competências Posteriores Serão Abertas Também." & vbNewLine & vbNewLine
            Msg2 = "Deseja Abrir a Competência Selecionada ?"
        ElseIf sender.name = "btnFederalFechar" Then
            If DataGridView1.SelectedRows(0).Cells.Item("Status").Value.ToString.Trim <> "A" Then
                MsgBox("Selecione uma Competência Com Status Federal Aberto", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            ' The red colour set by DestacarProblemas blocks the close until the dates are back in
            ' order.
            If DataGridView1.SelectedRows(0).DefaultCellStyle.ForeColor = Color.Red Then
                MsgBox("Competência Possui Não Conformidade na Cronologia. Corrija!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            ' The close is blocked only when the ticket column is not "P" and no block date is
            ' recorded; either "P" or a block date lets it go on.
            If DataGridView1.SelectedRows(0).Cells.Item("TicketTSPEDAberturaTicket").Value.ToString.Trim <> "P" _
                    And DataGridView1.SelectedRows(0).Cells.Item("DataHoraBloqueioFilaTicket").Value.ToString.Trim.Length = 0 Then
                MsgBox("Fila de Bloqueio dos Tickets de Importação Automática Está em Aberto. Impossível Fechar Competência!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            'Checando nâo conformidades documentais 
            Dim ChecaPeriodoCompetencia As String = "S"
            ' The federal check passes "F" with both flags True; any returned text is shown in
            ' frmMsg and the close is aborted.
            Dim StrNaoConformidade As String = Funcoes.TrazInfoDocumentosNaoConformidade(True, True, "F", Cx, Ano, Mes, ChecaPeriodoCompetencia, ConnectionStringDB)
            If StrNaoConformidade.Trim.Length <> 0 Then
                Dim frmMsgEdit As New frmMsg
                frmMsgEdit.TituloTela = "NÃO CONFORMIDADE DOS DOCUMENTOS PARA O PROCESSAMENTO"
                frmMsgEdit.Texto = StrNaoConformidade
                frmMsgEdit.ShowDialog()
                MsgBox("Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            Msg = "ATENÇÃO: Todas as Competências Anteriores que Estiverem Abertas Serão Fechadas Também." & vbNewLine & vbNewLine
            Msg2 = "Deseja Fechar a Competência Selecionada ?"
        End If

        ' Applies to both open and close: characters 9 to 12 of the inbox code must be "0001"
        ' unless ConsiderarComoMatrizFederal is "S". A code shorter than 9 characters gives an
        ' empty Mid result and is refused. This runs after the status checks and before the
        ' confirmation.
        If Mid(Cx, 9, 4) <> "0001" Then
            If ConsiderarComoMatrizFederal <> "S" Then
                MsgBox("Selecione Uma Caixa de Entrada que seja a Matriz", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        ' Msg carries the cascade warning and Msg2 the question; answering No leaves the data
        ' untouched.
        If MsgBox(Msg & Msg2, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim C As New TSPEDCompetencia(ConnectionStringDB)
        If sender.name = "btnFederalAbrir" Then
            ' A False result ends the handler without refreshing the grid.
            If C.AbrirCompetenciaFederal(Cx, Ano, Mes, UsuarioLogin) = False Then
                Exit Sub
            End If
        ElseIf sender.name = "btnFederalFechar" Then

            ' Federal close runs first; if it fails, FecharCompetenciaNFServico is not called.
            If C.FecharCompetenciaFederal(Cx, Ano, Mes, UsuarioLogin) = False Then
                Exit Sub
            End If
            'AQUI FECHAR O NFSERVICO
            If C.FecharCompetenciaNFServico(Cx, Ano, Mes, UsuarioLogin) = False Then
                Exit Sub
            End If
        End If

        ' btnRefresh is passed as sender; the refresh handler does not use it.
        btnRefresh_Click(btnRefresh, e)
    End Sub

    ''' <summary>
    ''' Mirrors the federal handler for the Sefaz status, adding CIAP rules on close and cascading
    ''' to CIAP on open.
    ''' </summary>
    Private Sub btnSefazAbrirFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSefazAbrir.Click, btnSefazFechar.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return
        End If

        If DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Nenhuma Competência Selecionada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Cx As String = DataGridView1.SelectedRows(0).Cells.Item("CaixaEntrada").Value.ToString.Trim
        Dim Ano As String = DataGridView1.SelectedRows(0).Cells.Item("Ano").Value.ToString.Trim
        Dim Mes As String = DataGridView1.SelectedRows(0).Cells.Item("Mes").Value.ToString.Trim

        Dim Msg As String = ""
        Dim Msg2 As String = ""
        ' Opening requires status "F"; closing requires "A", a row not painted red and a ticket
        ' queue that is blocked.
        If sender.name = "btnSefazAbrir" Then
            If DataGridView1.SelectedRows(0).Cells.Item("StatusSefaz").Value.ToString.Trim <> "F" Then
                MsgBox("Selecione uma Competência Com Status Sefaz Fechado", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            Msg = "ATENÇÃO: Todas as Competências Posteriores Serão Abertas Também." & vbNewLine & vbNewLine
            Msg2 = "Deseja Abrir a Competência Selecionada ?"
        ElseIf sender.name = "btnSefazFechar" Or sender.name = "btnSefazFechar" Then
            If DataGridView1.SelectedRows(0).Cells.Item("StatusSefaz").Value.ToString.Trim <> "A" Then
                MsgBox("Selecione uma Competência Com Status Sefaz Aberto", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            If DataGridView1.SelectedRows(0).DefaultCellStyle.ForeColor = Color.Red Then
                MsgBox("Competência Possui Não Conformidade na Cronologia. Corrija!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            If DataGridView1.SelectedRows(0).Cells.Item("TicketTSPEDAberturaTicket").Value.ToString.Trim <> "P" _
                    And DataGridView1.SelectedRows(0).Cells.Item("DataHoraBloqueioFilaTicket").Value.ToString.Trim.Length = 0 Then
                MsgBox("Fila de Bloqueio dos Tickets de Importação Automática Está em Aberto. Impossível Fechar Competência!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            ' For rows whose CIAP column is not "N", the CIAP competency must already be "F"
            ' before Sefaz can close.
            If DataGridView1.SelectedRows(0).Cells.Item("CIAP").Value.ToString.Trim <> "N" Then
                If DataGridView1.SelectedRows(0).Cells.Item("StatusCIAP").Value.ToString.Trim <> "F" Then
                    MsgBox("A competência do CIAP está aberta na competência selecionada! Para realizar o fechamento da Competência Sefaz, o CIAP precisa estar com a Competência fechada.", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
            End If

            'Checando nâo conformidades documentais 
            Dim Servicos As Boolean = True
            Dim Itens As Boolean = True
            Dim ChecaPeriodoCompetencia As String = "S"
            ' Unlike the federal check, this one passes "S" as the third argument.
            Dim StrNaoConformidade As String = Funcoes.TrazInfoDocumentosNaoConformidade(Itens, Servicos, "S", Cx, Ano, Mes, ChecaPeriodoCompetencia, ConnectionStringDB)
            If StrNaoConformidade.Trim.Length <> 0 Then
                Dim frmMsgEdit As New frmMsg
                frmMsgEdit.TituloTela = "NÃO CONFORMIDADE DOS DOCUMENTOS PARA O PROCESSAMENTO"
                frmMsgEdit.Texto = StrNaoConformidade
                frmMsgEdit.ShowDialog()
                MsgBox("Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            Msg = "ATENÇÃO: Todas as Competências Anteriores que Estiverem Abertas Serão Fechadas Também." & vbNewLine & vbNewLine
            Msg2 = "Deseja Fechar a Competência Selecionada ?"
        End If

        If MsgBox(Msg & Msg2, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim C As New TSPEDCompetencia(ConnectionStringDB)
        If sender.name = "btnSefazAbrir" Then
            ' Sefaz opens first, then CIAP when the row uses it; a failed Sefaz open skips the
            ' CIAP open and the refresh.
            If C.AbrirCompetenciaSefaz(Cx, Ano, Mes, UsuarioLogin) = False Then
                Exit Sub
            End If
            ' Reads CurrentRow rather than SelectedRows(0); with full-row single selection these
            ' normally point at the same row.
            If Me.DataGridView1.CurrentRow.Cells("CIAP").Value <> "N" Then
                If C.AbrirCompetenciaCIAP(Cx, Ano, Mes, UsuarioLogin) = False Then
                    Exit Sub
                End If
            End If
        ElseIf sender.name = "btnSefazFechar" Then
            ' On close, CIAP is closed here only for rows whose CIAP value is "N"; for other rows
            ' the earlier check already required CIAP to be "F".
            If C.FecharCompetenciaSefaz(Cx, Ano, Mes, UsuarioLogin) = False Then
                Exit Sub
            End If
            If Me.DataGridView1.CurrentRow.Cells("CIAP").Value = "N" Then
                If C.FecharCompetenciaCIAP(Cx, Ano, Mes, UsuarioLogin) = False Then
                    Exit Sub
                End If
            End If
        End If
        ' The grid refreshes only when every call above returned True.
        btnRefresh_Click(btnRefresh, e)

    End Sub

    ''' <summary>
    ''' Opens or closes the CIAP status of the selected row; unlike the federal handler there is no
    ''' check of the inbox code.
    ''' </summary>
    Private Sub btnCIAPAbrirFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCIAPAbrir.Click, btnCIAPFechar.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Return
        End If

        If DataGridView1.SelectedRows.Count <> 1 Then
            MsgBox("Nenhuma Competência Selecionada", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim Cx As String = DataGridView1.SelectedRows(0).Cells.Item("CaixaEntrada").Value.ToString.Trim
        Dim Ano As String = DataGridView1.SelectedRows(0).Cells.Item("Ano").Value.ToString.Trim
        Dim Mes As String = DataGridView1.SelectedRows(0).Cells.Item("Mes").Value.ToString.Trim

        Dim Msg As String = ""
        Dim Msg2 As String = ""
        If sender.name = "btnCIAPAbrir" Then
            If DataGridView1.SelectedRows(0).Cells.Item("StatusCIAP").Value.ToString.Trim <> "F" Then
                MsgBox("Selecione uma Competência Com Status CIAP Fechado", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            ' CIAP can open only while Sefaz is open, matching the Sefaz close that requires CIAP
            ' to be closed first.
            If DataGridView1.SelectedRows(0).Cells.Item("StatusSefaz").Value.ToString.Trim <> "A" Then
                MsgBox("Para realizar a abertura do CIAP é necessário que a competência Sefaz esteja aberta.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            Msg = "ATENÇÃO: Todas as Competências Posteriores Serão Abertas Também." & vbNewLine & vbNewLine
            Msg2 = "Deseja Abrir a Competência Selecionada ?"
        ElseIf sender.name = "btnCIAPFechar" Or sender.name = "btnCIAPFechar" Then
            If DataGridView1.SelectedRows(0).Cells.Item("StatusCIAP").Value.ToString.Trim <> "A" Then
                MsgBox("Selecione uma Competência Com Status CIAP Aberto", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            ' Closing uses the same chronology, ticket queue and documentary checks as the Sefaz
            ' close.
            If DataGridView1.SelectedRows(0).DefaultCellStyle.ForeColor = Color.Red Then
                MsgBox("Competência Possui Não Conformidade na Cronologia. Corrija!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            If DataGridView1.SelectedRows(0).Cells.Item("TicketTSPEDAberturaTicket").Value.ToString.Trim <> "P" _
                    And DataGridView1.SelectedRows(0).Cells.Item("DataHoraBloqueioFilaTicket").Value.ToString.Trim.Length = 0 Then
                MsgBox("Fila de Bloqueio dos Tickets de Importação Automática Está em Aberto. Impossível Fechar Competência!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            'Checando nâo conformidades documentais 
            Dim Servicos As Boolean = True
            Dim Itens As Boolean = True

            ' Same arguments as the Sefaz check, with "S" for the competency-period flag written
            ' inline.
            Dim StrNaoConformidade As String = Funcoes.TrazInfoDocumentosNaoConformidade(Itens, Servicos, "S", Cx, Ano, Mes, "S", ConnectionStringDB)
            If StrNaoConformidade.Trim.Length <> 0 Then
                Dim frmMsgEdit As New frmMsg
                frmMsgEdit.TituloTela = "NÃO CONFORMIDADE DOS DOCUMENTOS PARA O PROCESSAMENTO"
                frmMsgEdit.Texto = StrNaoConformidade
                frmMsgEdit.ShowDialog()
                MsgBox("Processamento Interrompido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            'Verificando se possui apuração
            Dim RegistroG110 As New G110(ConnectionStringMYGASGER, ConnectionStringDB, ConnectionStringDB, Cx)
            RegistroG110.MES = Mes
            RegistroG110.ANO = Ano
            RegistroG110.CaixaEntrada = Cx

            ' A False result from SelectRegistroG110 is treated as no CIAP calculation for the
            ' period, and the close is refused.
            If RegistroG110.SelectRegistroG110() = False Then
                MsgBox("CIAP não calculado na competência selecionada. Realize o cálculo antes do fechamento da competência.", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If


            Msg = "ATENÇÃO: Todas as Competências Anteriores que Estiverem Abertas Serão Fechadas Também." & vbNewLine & vbNewLine
            Msg2 = "Deseja Fechar a Competência Selecionada ?"
        End If

        If MsgBox(Msg & Msg2, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim C As New TSPEDCompetencia(ConnectionStringDB)
        If sender.name = "btnCIAPAbrir" Then
            ' Each data call must return True for the grid to refresh at the end.
            If C.AbrirCompetenciaCIAP(Cx, Ano, Mes, UsuarioLogin) = False Then
                Exit Sub
            End If
        ElseIf sender.name = "btnCIAPFechar" Then
            If C.FecharCompetenciaCIAP(Cx, Ano, Mes, UsuarioLogin) = False Then
                Exit Sub
            End If
        End If
        btnRefresh_Click(btnRefresh, e)

    End Sub

    ''' <summary>
    ''' The only place the CIAP panel gets enabled: it follows the hidden CIAP column of the clicked
    ''' row. Keyboard navigation does not raise CellClick, so the panel state reflects the last
    ''' clicked row.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Nothing selected leaves the panel state as it was.
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub

        If DataGridView1.CurrentRow.Cells("CIAP").Value <> "N" Then
            pnlCIAP.Enabled = True
        Else
            pnlCIAP.Enabled = False
        End If
    End Sub
End Class
