' Drives the queue screen's grid of tickets and its per-inbox queue controls. A refresh first
' validates the document filters and date range, then asks a TSPED helper to fill DataGridView1,
' after which FormataDataGridView and PopularImagensDataGridView restyle it. Picking a centralizer
' reloads the inbox list, and picking an inbox reads that inbox's queue status into pbxStatus and
' the start/stop button. Changing a filter combo clears the grid, so stale rows are never shown
' against new filters. Double-clicking a row in the "Intervenção (4)" status opens the bookkeeping
' dialog for that ticket and refreshes the grid when it closes.
Imports System.Data.SqlClient
Imports System.ComponentModel

Partial Public Class frmAppFilasTSped_Preto
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the grid from the current filters, so every filter and date check has to pass
    ''' before PopularGrid runs; the grid columns are cleared up front so a failed check leaves an
    ''' empty grid rather than old rows.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        grpLOG.Visible = False
        DataGridView1.Columns.Clear()
        tabGRID.Text = "GRID"
        ' The two hide-error toggles only apply to the processing-error status; for any other
        ' status they are unchecked and disabled so they cannot filter a grid they do not belong
        ' to.
        If cmbStatus.Text = "Erro Processamento (5)" Then
            btnEsconderErrosDeDados.Enabled = True
            btnEsconderErrosDeExecucaoNoServidor.Enabled = True
        Else
            btnEsconderErrosDeDados.Checked = False
            btnEsconderErrosDeExecucaoNoServidor.Checked = False
            btnEsconderErrosDeDados.Enabled = False
            btnEsconderErrosDeExecucaoNoServidor.Enabled = False
        End If

        ' A ticket number on its own is enough to search, so the "no document type" warning only
        ' fires when every document checkbox is off and the ticket field evaluates to zero.
        If chkFiltroECF.Checked = False And chkFiltroXMLEnt.Checked = False And chkFiltroXMLSai.Checked = False And chkFiltroSAT.Checked = False And chkFiltroNFC.Checked = False And Val(txtTicket.Text) = 0 Then
            MsgBox("Selecione Pelo Menos uma Opção de Documento", vbExclamation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If


        ' "  /  /" is the text of an empty date mask, so the range is validated only when at least
        ' one end has been typed; once one end is filled, both must be real dates.
        If txtDe.Text <> "  /  /" Or txtAte.Text <> "  /  /" Then
            If IsDate(txtDe.Text) = False Then
                MsgBox("Data Inicio do Período Inválida!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            ElseIf IsDate(txtAte.Text) = False Then
                MsgBox("Data Final do Período Inválida!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            ElseIf (Format(CDate(txtAte.Text), "yyyyMMdd") < Format(CDate(txtDe.Text), "yyyyMMdd")) Then
                MsgBox("Data Final do Período Deve Ser Igual ou Maior a Data Inicial!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If
        End If


        Dim WorkStation As String = ""
        Dim CaixaEntrada As String = ""
        ' Combo entries carry their key after the last dash, e.g. "Matriz-WS01" splits into
        ' "Matriz" and "WS01" and yields "WS01"; text with no dash is used whole. The inbox is
        ' narrowed only when a specific centralizer is also chosen.
        If cmbCentralizador.Text <> "<Todos>" Then
            WorkStation = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
            If cmbCaixaEntrada.Text <> "<Todos>" Then
                CaixaEntrada = cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1)
            End If
        End If

        If Val(txtTicket.Text) <> 0 Then
            cmbStatus.SelectedIndex = cmbStatus.FindStringExact("<Todos>")

            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False
        End If

        Dim objetoTSped As New TORROREXFuncoes.TSPED

        ' Starts empty, goes through ListaCaixaEntradaPermissoes for the logged-in user, and is
        ' then handed to PopularGrid as its last argument.
        Dim ConnectionStringPermissoes As String = ""
        objetoTSped.ListaCaixaEntradaPermissoes(ConnectionStringDB2, UsuarioLogin, AdminUser, ConnectionStringPermissoes)

        'popular gid
        objetoTSped.PopularGrid(ConnectionStringDB2, DataGridView1, chkFiltroECF.Checked, chkFiltroXMLEnt.Checked, chkFiltroXMLSai.Checked, chkFiltroSAT.Checked, chkFiltroNFC.Checked, txtDe.Text, txtAte.Text, cmbStatus.Text, txtMinutos.Text, WorkStation, CaixaEntrada, PerfilUsuario, cmbCentralizador, txtTicket.Text, txtFiltroNumero.Text.Trim(), txtFiltroNroFabricacao.Text.Trim(), ConnectionStringPermissoes)

        ' The extra columns and the formatting are added only when PopularGrid produced columns,
        ' because FormataDataGridView looks columns up by name and would fail on an empty grid.
        If DataGridView1.Columns.Count > 0 Then
            Dim Imagem As New DataGridViewImageColumn
            Imagem.Name = "Imagem"
            Imagem.HeaderText = "Fila"
            DataGridView1.Columns.Add(Imagem)
            ' The image column is appended after the data columns, so DisplayIndex 0 is needed to
            ' show it first.
            DataGridView1.Columns("Imagem").DisplayIndex = 0

            FormataDataGridView()
            PopularImagensDataGridView()
        End If

        ' The grid has just been rebuilt with every row, so any hide-error toggle that is still
        ' checked is applied again to the new rows.
        If cmbStatus.Text = "Erro Processamento (5)" Then
            btnEsconderErrosDeDados.Enabled = True
            btnEsconderErrosDeExecucaoNoServidor.Enabled = True
            If btnEsconderErrosDeDados.Checked = True Or btnEsconderErrosDeExecucaoNoServidor.Checked = True Then
                btnEsconderErrosProcessamento_CheckedChanged(sender, e)
            End If
        End If


        ' The tab caption shows the loaded row count, e.g. "GRID  (42 Linhas)"; the handlers that
        ' clear the grid reset it to "GRID".
        tabGRID.Text = "GRID  (" & DataGridView1.Rows.Count & " Linhas)"

    End Sub


    ''' <summary>
    ''' Expects the column names produced by PopularGrid; a missing name makes Columns(name) return
    ''' Nothing and the property assignment throw. The PK and model columns are hidden but kept,
    ''' because the double-click handler reads them.
    ''' </summary>
    Private Sub FormataDataGridView()

        Dim dgvt = DataGridView1
        With dgvt
            .Columns("DataHoraCriacaoTicket").HeaderText = "Criação"
            .Columns("DataHoraSolicitacao").HeaderText = "Solicitação"
            .Columns("TipoArquivo").HeaderText = "Tipo Docto"
            .Columns("IND_OPER").HeaderText = "Tipo de Operação"
            .Columns("Centralizador").HeaderText = "Centralizador"
            .Columns("CaixaEntrada").HeaderText = "CaixaEntrada"
            .Columns("DataMovimento").HeaderText = "Data Movimento"
            .Columns("NroFabricacao").HeaderText = "NroFabricação"
            .Columns("SeqRecepcao").HeaderText = "Seq."
            .Columns("CNPJCPFEmitente").HeaderText = "Emitente"
            .Columns("Numero").HeaderText = "Número"
            .Columns("Serie").HeaderText = "Série"
            .Columns("DataHoraInicioProcessamento").HeaderText = "Inicio Importação"
            .Columns("DataHoraFinalProcessamento").HeaderText = "Final Importação"
            .Columns("QtdeInvervencao").HeaderText = "Qtde Intervenção"
            .Columns("LogResultadoProcessamento").HeaderText = "Mensagem Erro Processamento"
            .Columns("RoboTicketTSPED").HeaderText = "RobôTicketTSPED"



        End With
        DataGridView1.Columns("CentralizadorPK").Visible = False
        DataGridView1.Columns("CaixaEntradaPK").Visible = False
        DataGridView1.Columns("COD_MOD").Visible = False
        DataGridView1.Columns("StatusFilaTicketTSPED").Visible = False


        ' Freezing the inbox column keeps it and the columns left of it in view while the wide log
        ' columns scroll horizontally.
        DataGridView1.Columns("CaixaEntrada").Frozen = True

        ' Null cells are displayed as empty text instead of the grid's default null display.
        DataGridView1.DefaultCellStyle.NullValue = ""


        For i = 0 To DataGridView1.ColumnCount - 1
            If i = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        ' The grid is a read-only view of the queue; rows are never added, deleted or resized by
        ' hand.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim UnlockedStyle = New DataGridViewCellStyle()
        UnlockedStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = UnlockedStyle

        DataGridView1.MultiSelect = False
        If cmbStatus.Text <> "<Todos>" Then
            DataGridView1.MultiSelect = True
        End If

        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        DataGridView1.RowHeadersVisible = True

    End Sub


    ''' <summary>
    ''' Clears the grid and refills the inbox combo for the chosen centralizer, keyed by the text
    ''' after its last dash. The final argument True is passed to PopularCaixaEntrada for this list.
    ''' </summary>
    Private Sub cmbCentralizador_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCentralizador.SelectedIndexChanged
        'carrega caixas de entrada disponiveis para o centralizador selecionado
        DataGridView1.Columns.Clear()
        tabGRID.Text = "GRID"

        Dim objetoTSped As New TORROREXFuncoes.TSPED
        objetoTSped.PopularCaixaEntrada(ConnectionStringDB2, UsuarioLogin, AdminUser, cmbCaixaEntrada, cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1), True)
        ' When the refilled list holds exactly two entries, the second is picked automatically;
        ' otherwise the first is picked. Either assignment can raise
        ' cmbCaixaEntrada_SelectedIndexChanged, which reads the queue status.
        If cmbCaixaEntrada.Items.Count = 2 Then
            cmbCaixaEntrada.SelectedIndex = 1
        Else
            cmbCaixaEntrada.SelectedIndex = 0
        End If

    End Sub

    Private Sub cmbCaixaEntrada_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged
        DataGridView1.Columns.Clear()
        tabGRID.Text = "GRID"
        pbxStatus.Image = Nothing
        pbxStatus.Tag = ""
        btnStatusFilaTicketTSPED.Visible = False
        btnStatusFilaTicketTSPED.Text = ""

        sepEnviarStatusAndamento.Visible = False
        btnEnviarStatusAndamento.Visible = False

        If cmbCaixaEntrada.Text = "<Todos>" Or cmbCaixaEntrada.Text.Trim().Length = 0 Then
            Exit Sub
        End If

        Dim WorkStation As String
        Dim CaixaEntrada As String

        WorkStation = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
        CaixaEntrada = cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1)

        Dim objetoTSped As New TORROREXFuncoes.TSPED

        ' Only "P" is treated as stopped (red, button offers "Ativar"); any other value, including
        ' an empty one, shows the queue as active (green, button offers "Parar"). The tag keeps
        ' the same letter for later reads.
        Dim stsFila As String = objetoTSped.StatusFilaTicketTSPED(ConnectionStringDB2, WorkStation, CaixaEntrada)
        If stsFila = "P" Then
            pbxStatus.Image = pbxVermelho.Image
            pbxStatus.Tag = "P"
            btnStatusFilaTicketTSPED.Text = "Ativar"
        Else
            pbxStatus.Image = pbxVerde.Image
            pbxStatus.Tag = "A"
            btnStatusFilaTicketTSPED.Text = "Parar"
        End If

        pbxStatus.Enabled = True

        ' The start/stop button becomes visible only for users that UsuarioHomologacaoInterna
        ' accepts, even though the status image is shown to everyone.
        If Funcoes.UsuarioHomologacaoInterna(My.Settings.UsuarioLogin) = True Then
            btnStatusFilaTicketTSPED.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Gives every cell of a row the row's processing log as its tooltip, so the error can be read
    ''' by hovering anywhere on the row. Header cells have index -1 and are skipped.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        Dim Cell = DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex)
        Cell.ToolTipText = DataGridView1.Rows(e.RowIndex).Cells("LogResultadoProcessamento").Value.ToString()

    End Sub

    ''' <summary>
    ''' A new status makes the loaded rows stale, so the grid is cleared until the next refresh.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStatus.SelectedIndexChanged
        DataGridView1.Columns.Clear()
        tabGRID.Text = "GRID"

    End Sub

    ''' <summary>
    ''' Also wired to RowEnter, so the log box follows keyboard navigation as well as clicks; a
    ''' header click clears the box and stops.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter, DataGridView1.CellClick
        txtLOG.Text = ""
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        txtLOG.Text = DataGridView1.Rows(e.RowIndex).Cells("LogResultadoProcessamento").Value.ToString.Trim

    End Sub
    ''' <summary>
    ''' The action comes from the button caption set by cmbCaixaEntrada_SelectedIndexChanged:
    ''' "Ativar" sends "A", "Parar" sends "P", and any other caption does nothing.
    ''' </summary>
    Private Sub btnStatusFilaTicketTSPED_Click(sender As Object, e As EventArgs) Handles btnStatusFilaTicketTSPED.Click
        If My.Settings.HabilitarFilaTSPED <> "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para Esta Funcionalidade", vbExclamation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        Dim AcaoStatus As String = ""
        Dim MensagemConfirma As String = ""
        Dim MensagemConfirma2 As String = ""
        If btnStatusFilaTicketTSPED.Text = "Ativar" Then
            AcaoStatus = "A"
            MensagemConfirma = "Deseja ATIVAR a Fila desta Caixa de Entrada para que os Tickets sejam Disponibilizados Imediatamente para Integração?"
            MensagemConfirma2 = "Confirma a ATIVAÇÃO ?"
        ElseIf btnStatusFilaTicketTSPED.Text = "Parar" Then
            AcaoStatus = "P"
            MensagemConfirma = "Deseja PARAR a Fila desta Caixa de Entrada para que os Tickets Não Sejam Integrados Imediatamente assim que abertos?"
            MensagemConfirma2 = "Confirma a PARADA ?"
        End If

        If AcaoStatus.Trim.Length = 0 Then
            MsgBox("Não Há Ação a Ser Executada!", vbExclamation + vbOKOnly, "MENSAGEM")
            Exit Sub
        End If

        ' Two confirmations are needed, each defaulting to No, so pressing Enter twice cannot
        ' change the queue.
        If MsgBox(MensagemConfirma, vbQuestion + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then
            Exit Sub
        End If
        If MsgBox(MensagemConfirma2, vbQuestion + vbYesNo + vbDefaultButton2, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim WorkStation As String = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
        Dim CaixaEntrada As String = cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1)


        Dim objetoTSped As New TORROREXFuncoes.TSPED
        objetoTSped.AlteraStatusFilaTicketTSPED(ConnectionStringDB2, AcaoStatus, WorkStation, CaixaEntrada)

        ' Re-running the inbox handler reads the status back from the database, so the indicator
        ' and caption show the stored value rather than the one just requested.
        cmbCaixaEntrada_SelectedIndexChanged(cmbCaixaEntrada, e)

    End Sub

    ''' <summary>
    ''' Only whole minutes from 2 to 9 are accepted; anything else is replaced by the saved setting.
    ''' That replacement raises this handler again, which stops once the text is in range, so the
    ''' saved value must itself be in range.
    ''' </summary>
    Private Sub txtMinutosAutoRefreshDashTicketTSPED_TextChanged(sender As Object, e As EventArgs) Handles txtMinutosAutoRefreshDashTicketTSPED.TextChanged
        If Val(txtMinutosAutoRefreshDashTicketTSPED.Text) < 2 Or Val(txtMinutosAutoRefreshDashTicketTSPED.Text) > 9 Then
            txtMinutosAutoRefreshDashTicketTSPED.Text = My.Settings.MinutosAutoRefreshDashTicketTSPED
        End If
        My.Settings.MinutosAutoRefreshDashTicketTSPED = txtMinutosAutoRefreshDashTicketTSPED.Text
        ResetTimerDashBoard()
    End Sub

    Private Sub chkHabilitarAutoRefreshDashTicketTSPED_CheckedChanged(sender As Object, e As EventArgs) Handles chkHabilitarAutoRefreshDashTicketTSPED.CheckedChanged
        My.Settings.HabilitarAutoRefreshDashTicketTSPED = IIf(chkHabilitarAutoRefreshDashTicketTSPED.Checked = True, "S", "N")
        ResetTimerDashBoard()
    End Sub
    ''' <summary>
    ''' Always stops the timer first, so a changed interval or a cleared checkbox never leaves an
    ''' old countdown running.
    ''' </summary>
    Private Sub ResetTimerDashBoard()

        TimerDashboard.Stop()
        TimerDashboard.Enabled = False

        lblProximaExecucao.Text = "-0-"

        If chkHabilitarAutoRefreshDashTicketTSPED.Checked = True Then
            ' The label shows when the next refresh is due, e.g. 5 minutes after 10:00:00 shows
            ' "10:05:00", and the interval becomes 5 × 60000 = 300000 ms.
            lblProximaExecucao.Text = Format(DateAdd(DateInterval.Minute, Val(txtMinutosAutoRefreshDashTicketTSPED.Text), Now), "HH:mm:ss")
            TimerDashboard.Interval = Val(txtMinutosAutoRefreshDashTicketTSPED.Text) * 60000  'valor informado na tela esta em minutos. no timer tem que estar em milesimos de segundos
            TimerDashboard.Enabled = True
            TimerDashboard.Start()


        End If

        AtualizaMsgStatusDashboard()
    End Sub
    ''' <summary>
    ''' An explicit message wins; with none, the label falls back to a text that tells whether the
    ''' auto-refresh is on.
    ''' </summary>
    Private Sub AtualizaMsgStatusDashboard(Optional ByVal Mensagem As String = "")
        If Mensagem.Trim.Length <> 0 Then
            lblMsgStatus.Text = Mensagem
        Else
            If chkHabilitarAutoRefreshDashTicketTSPED.Checked = True Then
                lblMsgStatus.Text = "Aguardando..."
            Else
                lblMsgStatus.Text = "Refesh Manual."
            End If
        End If

        ' Pumps pending window messages so the new label text is painted before any long work that
        ' follows the call.
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Each tick runs the same code as the manual dashboard refresh button.
    ''' </summary>
    Private Sub TimerDashboard_Tick(sender As Object, e As EventArgs) Handles TimerDashboard.Tick
        btnRefreshDashboard_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Only rows listed under the "Intervenção (4)" status open the bookkeeping dialog; in any
    ''' other status a double-click only reveals the log panel.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If cmbStatus.Text = "Intervenção (4)" Then
            If My.Settings.PermMovimento <> "S" Then
                MsgBox("Seu Usuário Não Possui Permissão Para a Funcionalidade de Escrituração dos Documentos do ZALSALIX." & vbCrLf & vbCrLf & "Funcionalidade Indisponível!", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            End If

            ' The hidden PK columns supply the keys, and only the first character of the operation
            ' type is passed on.
            Dim WorkStation As String = DataGridView1.Rows(e.RowIndex).Cells("CentralizadorPK").Value.ToString.Trim
            Dim CaixaEntrada As String = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntradaPK").Value.ToString.Trim
            Dim DataMovimento As String = DataGridView1.Rows(e.RowIndex).Cells("DataMovimento").Value.ToString.Trim
            Dim ModelodDocumento As String = DataGridView1.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString.Trim
            Dim IND_OPER As String = DataGridView1.Rows(e.RowIndex).Cells("IND_OPER").Value.ToString.Trim.Substring(0, 1)

            Dim objTicketSped As New TORROREXFuncoes.TSPED


            ' An empty result means the centralizer could not be reached under the rules of
            ' RemontarStringConexaoComCentralizador. Otherwise the value replaces the form-wide
            ' ConnectionStringDB, which the objects below then read.
            Dim ConnectionString As String = objTicketSped.RemontarStringConexaoComCentralizador(ConnectionStringDB2, UsuarioLogin, WorkStation)

            If ConnectionString.Trim.Length = 0 Then
                MsgBox("Centralizador/Caixa de Entrada Não Localizado ou com Status Bloqueado/Cancelado", vbExclamation + vbOKOnly, "MENSAGEM")
                Exit Sub
            Else
                ConnectionStringDB = ConnectionString
            End If

            'começa a preparar os dados para chamar a tela de escrituração
            Dim objetoCadProd As New CadProd
            ' Both the product registration and the inbox record must load; if either lookup fails
            ' the dialog is not opened.
            If objetoCadProd.SelectRegistro(CaixaEntrada) = False Then
                Exit Sub
            End If

            Dim FormImportarMovimentos As New frmTurboSpedImpMovDOC
            FormImportarMovimentos.WorkStation = frmGadgetMenu.lblWorkstation.Text


            FormImportarMovimentos.DefaulUsoNFEntrada = objetoCadProd.DefaulUsoNFEntrada
            FormImportarMovimentos.IndAtivSPEDFederal = objetoCadProd.IndAtivSPEDFederal

            FormImportarMovimentos.OptanteSimplesNacional = "N"
            FormImportarMovimentos.CaixaEntrada = CaixaEntrada
            FormImportarMovimentos.GCD = objetoCadProd.GCD

            'carrega dados adicionais do registro pai selecionado
            Dim objetoCaixaEntrada As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            ' The object is built with both connection strings, and its DB connection is then
            ' pointed explicitly at the centralizer string resolved above.
            objetoCaixaEntrada.DB.ConnectionString = ConnectionStringDB
            objetoCaixaEntrada.Identificacao = FormImportarMovimentos.CaixaEntrada

            If objetoCaixaEntrada.SelectRegistro() = False Then
                Exit Sub
            End If
            FormImportarMovimentos.RegimeTributario = objetoCadProd.RegimeTributario
            FormImportarMovimentos.NomeCaixaEntrada = objetoCadProd.NomeCaixaEntrada
            FormImportarMovimentos.NomeRegraConversaoICMS = objetoCadProd.NomeRegraConversaoICMS
            FormImportarMovimentos.NomeRegraConversaoIPI = objetoCadProd.NomeRegraConversaoIPI
            FormImportarMovimentos.CodContribuicaoDefault = objetoCadProd.CodContribuicao
            FormImportarMovimentos.MinhaCaixaEntradaBaseRelacionaProduto = objetoCadProd.CaixaEntradaBaseRelacionaProduto

            FormImportarMovimentos.MySettingsUsuarioLogin = UsuarioLogin
            FormImportarMovimentos.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            FormImportarMovimentos.ConnectionStringSPED = ConnectionStringSPED
            ' "S" tells the bookkeeping dialog that it was opened from a queue ticket; the Ticket*
            ' values below preset its date, model, operation and caption.
            FormImportarMovimentos.TSPED = "S"
            FormImportarMovimentos.INV = INV
            FormImportarMovimentos.WSProducaoPRD = WSProducaoPRD


            FormImportarMovimentos.COD_AJ_APUR = objetoCaixaEntrada.COD_AJ_APUR_11
            FormImportarMovimentos.COD_AJ_APUR_ENTRADA = objetoCaixaEntrada.COD_AJ_APUR_12
            FormImportarMovimentos.COD_AJ_APUR_13 = objetoCaixaEntrada.COD_AJ_APUR_13
            FormImportarMovimentos.IndAtiv = objetoCaixaEntrada.IndAtiv
            FormImportarMovimentos.UF = objetoCaixaEntrada.UF
            FormImportarMovimentos.COD_AJ_APUR_19 = objetoCaixaEntrada.COD_AJ_APUR_19
            FormImportarMovimentos.PRD = PRD
            FormImportarMovimentos.COD_AJ_APUR_36 = objetoCaixaEntrada.COD_AJ_APUR_36
            FormImportarMovimentos.COD_AJ_APUR_37 = objetoCaixaEntrada.COD_AJ_APUR_37
            FormImportarMovimentos.WSProducaoPRD = WSProducaoPRD

            ' CDate converts the grid's movement-date text, so a value that is not a date throws
            ' here before the dialog opens.
            FormImportarMovimentos.TicketDataMovimento = CDate(DataMovimento)
            FormImportarMovimentos.TicketModeloDocumento = ModelodDocumento
            FormImportarMovimentos.TicketIND_OPER = IND_OPER
            FormImportarMovimentos.TicketCaptionTela = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntrada").Value.ToString.Trim

            FormImportarMovimentos.ShowDialog()

            ' The dialog may have changed tickets, so the grid is reloaded with the current
            ' filters once it closes.
            btnRefresh_Click(sender, e)
        Else
            grpLOG.Visible = True
        End If

    End Sub
End Class
