' Lists processing tickets in a grid, controls whether each inbox's ticket queue is active or
' paused, and sets the dashboard's timed refresh. btnRefresh_Click checks the filters, takes the
' centralizador and caixa keys from the text after the last hyphen of each combo entry, and passes
' them with a permission clause to TSPED.PopularGrid. It then adds an image column and formats the
' grid by column name. Changing the centralizador, caixa or status combo clears the grid, so old
' rows never appear under new filters. Choosing a caixa reads its queue status, and
' btnStatusFilaTicketTSPED writes the opposite status and reloads it. Double-clicking a row in
' status "Intervenção (4)" points the shared ConnectionStringDB at that row's centralizador, opens
' the import form modally, and then refreshes.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Drawing

Partial Public Class frmAppFilasTSped
    Inherits System.Windows.Forms.Form

#Region "CentralizadorProducao"

    ''' <summary>
    ''' Validation runs before any query, and each failed check exits with a message. A nonzero
    ''' ticket number overrides the status and document-type filters.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        grpLOG.Visible = False

        DataGridView1.Columns.Clear()
        tabGRID.Text = "GRID"

        ' The two hide-error toggles only mean something for status 5. For any other status they
        ' are unchecked as well as disabled, so a leftover check cannot filter a later result.
        If cmbStatus.Text = "Erro Processamento (5)" Then
            btnEsconderErrosDeDados.Enabled = True
            btnEsconderErrosDeExecucaoNoServidor.Enabled = True
        Else
            btnEsconderErrosDeDados.Checked = False
            btnEsconderErrosDeExecucaoNoServidor.Checked = False
            btnEsconderErrosDeDados.Enabled = False
            btnEsconderErrosDeExecucaoNoServidor.Enabled = False
        End If

        ' Val returns 0 for blank or non-numeric text. At least one document type must be ticked
        ' unless a ticket number is given, because a ticket search ignores the checkboxes.
        If Not chkFiltroECF.Checked And
           Not chkFiltroXMLEnt.Checked And
           Not chkFiltroXMLSai.Checked And
           Not chkFiltroSAT.Checked And
           Not chkFiltroNFC.Checked And
            Val(txtTicket.Text) = 0 Then
            MsgBox("Selecione Pelo Menos uma Opção de Documento", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' "  /  /" is the text of an empty date mask. If either field has been typed in, both must
        ' be valid dates.
        If Not txtDe.Text = "  /  /" Or Not txtAte.Text = "  /  /" Then

            If Not IsDate(txtDe.Text) Then
                MsgBox("Data Inicio do Período Inválida!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
            If Not IsDate(txtAte.Text) Then
                MsgBox("Data Final do Período Inválida!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            ' Dates are compared as fixed-width yyyyMMdd strings, which sort the same way as the
            ' dates themselves. An equal start and end passes.
            If Format(CDate(txtAte.Text), "yyyyMMdd") < Format((CDate(txtDe.Text)), "yyyyMMdd") Then
                MsgBox("Data Final do Período Deve Ser Igual ou Maior a Data Inicial!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        Dim CentralizadorPK As String = ""
        Dim CaixaEntradaPK As String = ""

        If Not cmbCentralizador.Text = "<Todos>" Then
            ' The key is the text after the last hyphen, so "A-B-12" gives "12", and text with no
            ' hyphen gives the whole string. A caixa key is only taken when a specific
            ' centralizador is chosen; otherwise both keys stay empty.
            CentralizadorPK = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)

            If Not cmbCaixaEntrada.Text = "<Todos>" Then
                CaixaEntradaPK = cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1)
            End If
        End If

        If Not Val(txtTicket.Text) = 0 Then
            cmbStatus.SelectedIndex = cmbStatus.FindStringExact("<Todos>")
            chkFiltroECF.Checked = False
            chkFiltroXMLEnt.Checked = False
            chkFiltroXMLSai.Checked = False
            chkFiltroSAT.Checked = False
            chkFiltroNFC.Checked = False
        End If

        Dim TSPED As New TORROREXFuncoes.TSPED

        Dim WHERE_Caixa_Saida_PERMISSAO As String = ""
        ' The clause starts empty, and whatever ListaCaixaEntradaPermissoes leaves in it is passed
        ' on as the last argument of PopularGrid.
        TSPED.ListaCaixaEntradaPermissoes(ConnectionStringDB2, UsuarioLogin, AdminUser, WHERE_Caixa_Saida_PERMISSAO)

        TSPED.PopularGrid(ConnectionStringDB2,
                          DataGridView1,
                          chkFiltroECF.Checked,
                          chkFiltroXMLEnt.Checked,
                          chkFiltroXMLSai.Checked,
                          chkFiltroSAT.Checked,
                          chkFiltroNFC.Checked,
                          txtDe.Text,
                          txtAte.Text,
                          cmbStatus.Text,
                          txtMinutos.Text,
                          CentralizadorPK,
                          CaixaEntradaPK,
                          PerfilUsuario,
                          cmbCentralizador,
                          txtTicket.Text,
                          txtFiltroNumero.Text.Trim,
                          txtFiltroNroFabricacao.Text.Trim,
                          WHERE_Caixa_Saida_PERMISSAO)

        ' FormataDataGridView looks up columns by name, so formatting only runs when PopularGrid
        ' produced columns. The image column is added last but shown first.
        If DataGridView1.Columns.Count > 0 Then
            Dim col As New DataGridViewImageColumn()
            col.Name = "Imagem"
            col.HeaderText = "Fila"
            DataGridView1.Columns.Add(col)
            DataGridView1.Columns("Imagem").DisplayIndex = 0

            FormataDataGridView()
            PopularImagensDataGridView()

        End If

        ' The grid is rebuilt, so any hide-error toggle that is still checked must be applied
        ' again to the new rows.
        If cmbStatus.Text = "Erro Processamento (5)" Then
            btnEsconderErrosDeDados.Enabled = True
            btnEsconderErrosDeExecucaoNoServidor.Enabled = True
            If btnEsconderErrosDeDados.Checked Or
                btnEsconderErrosDeExecucaoNoServidor.Checked Then
                btnEsconderErrosProcessamento_CheckedChanged(sender, e)
            End If

        End If

        ' AllowUserToAddRows is turned off during formatting, so the count has no blank new-row
        ' placeholder.
        tabGRID.Text = "GRID  (" & DataGridView1.Rows.Count & " Linhas)"

    End Sub

    ''' <summary>
    ''' Every name used here must exist in the columns PopularGrid creates, or the indexer throws.
    ''' </summary>
    Private Sub FormataDataGridView()

        With DataGridView1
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

        ' These columns are hidden but keep their values, and the double-click handler reads the
        ' keys and COD_MOD from them.
        DataGridView1.Columns("CentralizadorPK").Visible = False
        DataGridView1.Columns("CaixaEntradaPK").Visible = False
        DataGridView1.Columns("COD_MOD").Visible = False
        DataGridView1.Columns("StatusFilaTicketTSPED").Visible = False

        ' A frozen DataGridView column also freezes every column shown to its left, including the
        ' "Imagem" column at display index 0.
        DataGridView1.Columns("CaixaEntrada").Frozen = True

        DataGridView1.DefaultCellStyle.NullValue = ""

        For c As Integer = 0 To DataGridView1.ColumnCount - 1
            If c = DataGridView1.ColumnCount - 1 Then
                DataGridView1.Columns(c).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                DataGridView1.Columns(c).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False

        Dim AlternatingRowColorsStyle As New DataGridViewCellStyle()
        AlternatingRowColorsStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = AlternatingRowColorsStyle

        DataGridView1.MultiSelect = False
        If Not cmbStatus.Text = "<Todos>" Then
            ' ACEITA SELEÇÃO DE MAIS DE UMA LINHA AO MESMO TEMPO
            DataGridView1.MultiSelect = True
        End If

        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        DataGridView1.RowHeadersVisible = True

    End Sub

    ''' <summary>
    ''' The caixa list is reloaded for the key after the last hyphen. Setting SelectedIndex
    ''' afterwards raises cmbCaixaEntrada_SelectedIndexChanged if the index actually changes, and
    ''' that handler refreshes the queue status display.
    ''' </summary>
    Private Sub cmbCentralizador_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCentralizador.SelectedIndexChanged

        DataGridView1.Columns.Clear()
        tabGRID.Text = "GRID"

        Dim TSPED As New TORROREXFuncoes.TSPED

        TSPED.PopularCaixaEntrada(ConnectionStringDB2, UsuarioLogin, AdminUser, cmbCaixaEntrada, cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1), True)

        ' With exactly two entries the second is picked automatically. Any other count falls back
        ' to the first entry.
        If cmbCaixaEntrada.Items.Count = 2 Then
            cmbCaixaEntrada.SelectedIndex = 1
        Else
            cmbCaixaEntrada.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbCaixaEntrada_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaixaEntrada.SelectedIndexChanged

        DataGridView1.Columns.Clear()
        tabGRID.Text = "GRID"

        pbxStatus.Image = Nothing
        pbxStatus.Tag = ""
        btnStatusFilaTicketTSPED.Visible = False
        btnStatusFilaTicketTSPED.Text = ""
        sepEnviarStatusAndamento.Visible = False
        btnEnviarStatusAndamento.Visible = False

        If cmbCaixaEntrada.Text = "<Todos>" Or cmbCaixaEntrada.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim CentralizadorPK As String = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
        Dim CaixaEntradaPK As String = cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1)

        Dim TSPED As New TORROREXFuncoes.TSPED
        Dim StatusFilaTicketTSPED As String

        StatusFilaTicketTSPED = TSPED.StatusFilaTicketTSPED(ConnectionStringDB2, CentralizadorPK, CaixaEntradaPK)

        ' Only "P" counts as paused. Any other return value, including an empty one, shows green,
        ' stores "A" in the Tag, and offers "Parar".
        If StatusFilaTicketTSPED = "P" Then
            pbxStatus.Image = pbxVermelho.Image
            pbxStatus.Tag = "P"
            btnStatusFilaTicketTSPED.Text = "Ativar"
        Else
            pbxStatus.Image = pbxVerde.Image
            pbxStatus.Tag = "A"
            btnStatusFilaTicketTSPED.Text = "Parar"
        End If

        pbxStatus.Enabled = True

        ' The status is always shown, but the toggle button only becomes visible for users that
        ' pass UsuarioHomologacaoInterna.
        If Funcoes.UsuarioHomologacaoInterna(My.Settings.UsuarioLogin) Then
            btnStatusFilaTicketTSPED.Visible = True
        End If

    End Sub



    ''' <summary>
    ''' Every cell in a row gets that row's processing log as its tooltip, so the error text appears
    ''' wherever the pointer rests. The handler runs each time a cell is formatted for display.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        Dim gridCell As DataGridViewCell = DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex)
        gridCell.ToolTipText = DataGridView1.Rows(e.RowIndex).Cells("LogResultadoProcessamento").Value.ToString()

    End Sub

    ''' <summary>
    ''' The grid is cleared so rows loaded under the previous status are not shown next to the new
    ''' selection.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged

        DataGridView1.Columns.Clear()
        tabGRID.Text = "GRID"

    End Sub

    ''' <summary>
    ''' RowEnter is handled too, so keyboard navigation also updates the log box. The box is cleared
    ''' before the index check, which leaves it empty for header clicks where RowIndex is -1.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter, DataGridView1.CellClick

        txtLOG.Text = ""

        If e.RowIndex < 0 Then Exit Sub

        txtLOG.Text = DataGridView1.Rows(e.RowIndex).Cells("LogResultadoProcessamento").Value.ToString.Trim

    End Sub

    ''' <summary>
    ''' The button caption chosen by cmbCaixaEntrada_SelectedIndexChanged decides the action:
    ''' "Ativar" writes "A" and "Parar" writes "P".
    ''' </summary>
    Private Sub btnStatusFilaTicketTSPED_Click(sender As System.Object, e As System.EventArgs) Handles btnStatusFilaTicketTSPED.Click

        If Not My.Settings.HabilitarFilaTSPED = "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para Esta Funcionalidade", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim StatusFilaTicketTSPED As String = ""
        Dim Texto As String = ""
        Dim Pergunta As String = ""
        If btnStatusFilaTicketTSPED.Text = "Ativar" Then
            StatusFilaTicketTSPED = "A"
            Texto = "Deseja ATIVAR a Fila desta Caixa de Entrada para que os Tickets sejam Disponibilizados Imediatamente para Integração?"
            Pergunta = "Confirma a ATIVAÇÃO ?"
        ElseIf btnStatusFilaTicketTSPED.Text = "Parar" Then
            StatusFilaTicketTSPED = "P"
            Texto = "Deseja PARAR a Fila desta Caixa de Entrada para que os Tickets Não Sejam Integrados Imediatamente assim que abertos?"
            Pergunta = "Confirma a PARADA ?"
        End If

        ' Any other caption, such as the empty text set when no caixa is chosen, leaves the status
        ' empty and nothing is written.
        If StatusFilaTicketTSPED.Trim.Length = 0 Then
            MsgBox("Não Há Ação a Ser Executada!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Two separate confirmations are required, and both default to No, so pressing Enter twice
        ' never changes the queue.
        If MsgBox(Texto, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        If MsgBox(Pergunta, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim CentralizadorPK As String = cmbCentralizador.Text.Split("-")(cmbCentralizador.Text.Split("-").Length - 1)
        Dim CaixaEntradaPK As String = cmbCaixaEntrada.Text.Split("-")(cmbCaixaEntrada.Text.Split("-").Length - 1)

        Dim TSPED As New TORROREXFuncoes.TSPED

        TSPED.AlteraStatusFilaTicketTSPED(ConnectionStringDB2, StatusFilaTicketTSPED, CentralizadorPK, CaixaEntradaPK)
        ' Calling the caixa handler reads the status back from the database and flips the
        ' indicator and button caption.
        cmbCaixaEntrada_SelectedIndexChanged(cmbCaixaEntrada, e)

    End Sub

    ''' <summary>
    ''' Allowed values are 2 to 9 minutes. Text such as "10", "" or "x" is replaced with the saved
    ''' setting. That assignment raises this handler again with the valid value, which then passes
    ''' through.
    ''' </summary>
    Private Sub txtMinutosAutoRefreshDashTicketTSPED_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtMinutosAutoRefreshDashTicketTSPED.TextChanged
        If Val(txtMinutosAutoRefreshDashTicketTSPED.Text) < 2 Or Val(txtMinutosAutoRefreshDashTicketTSPED.Text) > 9 Then
            txtMinutosAutoRefreshDashTicketTSPED.Text = My.Settings.MinutosAutoRefreshDashTicketTSPED
        End If
        My.Settings.MinutosAutoRefreshDashTicketTSPED = txtMinutosAutoRefreshDashTicketTSPED.Text
        ResetTimerDashBoard()
    End Sub

    Private Sub chkHabilitarAutoRefreshDashTicketTSPED_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkHabilitarAutoRefreshDashTicketTSPED.CheckedChanged
        ' The flag is stored as "S" or "N", matching the other settings flags.
        My.Settings.HabilitarAutoRefreshDashTicketTSPED = IIf(chkHabilitarAutoRefreshDashTicketTSPED.Checked, "S", "N")
        ResetTimerDashBoard()
    End Sub

    ''' <summary>
    ''' The timer is always stopped first, so a new interval never combines with a pending tick. It
    ''' restarts only while auto-refresh is checked; otherwise the label shows "-0-".
    ''' </summary>
    Private Sub ResetTimerDashBoard()

        TimerDashboard.Stop()
        TimerDashboard.Enabled = False

        lblProximaExecucao.Text = "-0-"
        If chkHabilitarAutoRefreshDashTicketTSPED.Checked Then
            ' For a value of 5, the label shows the time five minutes from now and the interval
            ' becomes 5 × 60000 = 300000 ms.
            lblProximaExecucao.Text = Format(DateAdd(DateInterval.Minute, Val(txtMinutosAutoRefreshDashTicketTSPED.Text), Now), "HH:mm:ss")
            TimerDashboard.Interval = Val(txtMinutosAutoRefreshDashTicketTSPED.Text) * 60000
            TimerDashboard.Enabled = True
            TimerDashboard.Start()
        End If
        AtualizaMsgStatusDashboard()
    End Sub

    ''' <summary>
    ''' An explicit message wins; otherwise the label reflects the auto-refresh mode.
    ''' </summary>
    Private Sub AtualizaMsgStatusDashboard(Optional Mensagem As String = "")
        If Mensagem.Trim.Length > 0 Then
            lblMsgStatus.Text = Mensagem
        Else
            If chkHabilitarAutoRefreshDashTicketTSPED.Checked Then
                lblMsgStatus.Text = "Aguardando..."
            Else
                lblMsgStatus.Text = "Refesh Manual."
            End If
        End If
        ' DoEvents repaints the label straight away, even when the caller keeps the UI thread busy
        ' afterwards.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Each tick runs the dashboard refresh handler. The timer keeps its interval and fires again
    ''' until ResetTimerDashBoard stops it.
    ''' </summary>
    Private Sub TimerDashboard_Tick(sender As System.Object, e As System.EventArgs) Handles TimerDashboard.Tick

        btnRefreshDashboard_Click(sender, e)

    End Sub

#End Region


    ''' <summary>
    ''' Only rows listed under "Intervenção (4)" open the import form. For any other status, a
    ''' double-click just shows the log group.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        If e.RowIndex < 0 Then Exit Sub

        If cmbStatus.Text = "Intervenção (4)" Then

            If Not My.Settings.PermMovimento = "S" Then
                MsgBox("Seu Usuário Não Possui Permissão Para a Funcionalidade de Escrituração dos Documentos do ZALSALIX." & vbCrLf & vbCrLf &
                       "Funcionalidade Indisponível!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            Dim CentralizadorPK As String = DataGridView1.Rows(e.RowIndex).Cells("CentralizadorPK").Value.ToString.Trim
            Dim CaixaEntradaPK As String = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntradaPK").Value.ToString.Trim
            Dim DataMovimento As String = DataGridView1.Rows(e.RowIndex).Cells("DataMovimento").Value.ToString.Trim
            Dim COD_MOD As String = DataGridView1.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString.Trim
            ' Only the first character of the operation type is kept and passed to the form as
            ' TicketIND_OPER.
            Dim IND_OPER As String = DataGridView1.Rows(e.RowIndex).Cells("IND_OPER").Value.ToString.Trim.Substring(0, 1)
            Dim TSPED As New TORROREXFuncoes.TSPED

            ' An empty connection string means the centralizador could not be used, and the
            ' handler stops before touching ConnectionStringDB.
            Dim MySettingsConnectionStringCENTRALIZADOR As String = TSPED.RemontarStringConexaoComCentralizador(ConnectionStringDB2, UsuarioLogin, CentralizadorPK)
            If MySettingsConnectionStringCENTRALIZADOR.Trim.Length = 0 Then
                MsgBox("Centralizador/Caixa de Entrada Não Localizado ou com Status Bloqueado/Cancelado", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            ' The shared ConnectionStringDB is replaced before CadProd and CaixaEntrada are built,
            ' and it keeps this value after the handler ends.
            ConnectionStringDB = MySettingsConnectionStringCENTRALIZADOR

            Dim CadProdWS As New CadProd
            ' If either record lookup returns False, the handler exits without opening the form.
            If Not CadProdWS.SelectRegistro(CaixaEntradaPK) Then
                Exit Sub
            End If

            Dim frm As New frmTurboSpedImpMovDOC

            frm.WorkStation = frmGadgetMenu.lblWorkstation.Text
            frm.DefaulUsoNFEntrada = CadProdWS.DefaulUsoNFEntrada
            frm.IndAtivSPEDFederal = CadProdWS.IndAtivSPEDFederal
            frm.OptanteSimplesNacional = "N"
            frm.CaixaEntrada = CaixaEntradaPK
            frm.GCD = CadProdWS.GCD

            Dim CaixaEntradaWS As New TORROREXFuncoes.CaixaEntrada(ConnectionStringDB2, ConnectionStringDB)
            CaixaEntradaWS.DB.ConnectionString = ConnectionStringDB
            CaixaEntradaWS.Identificacao = frm.CaixaEntrada
            If Not CaixaEntradaWS.SelectRegistro() Then
                Exit Sub
            End If

            frm.RegimeTributario = CadProdWS.RegimeTributario
            frm.NomeCaixaEntrada = CadProdWS.NomeCaixaEntrada
            frm.NomeRegraConversaoICMS = CadProdWS.NomeRegraConversaoICMS
            frm.NomeRegraConversaoIPI = CadProdWS.NomeRegraConversaoIPI
            frm.CodContribuicaoDefault = CadProdWS.CodContribuicao
            frm.MinhaCaixaEntradaBaseRelacionaProduto = CadProdWS.CaixaEntradaBaseRelacionaProduto
            frm.MySettingsUsuarioLogin = UsuarioLogin
            frm.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDB
            frm.ConnectionStringSPED = ConnectionStringSPED
            frm.TSPED = "S"
            frm.INV = INV

            frm.WSProducaoPRD = WSProducaoPRD
            frm.COD_AJ_APUR = CaixaEntradaWS.COD_AJ_APUR_11
            frm.COD_AJ_APUR_ENTRADA = CaixaEntradaWS.COD_AJ_APUR_12
            frm.COD_AJ_APUR_13 = CaixaEntradaWS.COD_AJ_APUR_13
            frm.IndAtiv = CaixaEntradaWS.IndAtiv
            frm.UF = CaixaEntradaWS.UF
            frm.COD_AJ_APUR_19 = CaixaEntradaWS.COD_AJ_APUR_19
            frm.PRD = PRD
            frm.COD_AJ_APUR_36 = CaixaEntradaWS.COD_AJ_APUR_36
            frm.COD_AJ_APUR_37 = CaixaEntradaWS.COD_AJ_APUR_37
            frm.WSProducaoPRD = WSProducaoPRD
            frm.TicketDataMovimento = CDate(DataMovimento)
            frm.TicketModeloDocumento = COD_MOD
            frm.TicketIND_OPER = IND_OPER
            frm.TicketCaptionTela = DataGridView1.Rows(e.RowIndex).Cells("CaixaEntrada").Value.ToString.Trim
            ' ShowDialog blocks until the import form closes. The grid is then reloaded through
            ' btnRefresh_Click, which runs the same filter validation again.
            frm.ShowDialog()

            btnRefresh_Click(sender, e)
        Else
            grpLOG.Visible = True
        End If

    End Sub
End Class
