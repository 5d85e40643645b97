''' <summary>
''' Windows form that lists the documents of one inbox's e-Malote for one month, and lets the user
''' confirm a document's validation, close the e-Malote or reopen it. The caller fills the public
''' fields (inbox, connection strings, login, permission flags and, when OrigemDashboard is True,
''' Ano and Mes) before showing it; Load sets the competence picker and then runs btnRefresh_Click,
''' which rebuilds the grid through TSPEDMalote.PopularGridMaloteEntregas. Entering a row fills the
''' detail boxes and decides which action buttons are shown or enabled. Each action calls
''' TSPEDMalote with the shared CaixaEntrada, Ano and Mes and then runs the refresh again, so the
''' grid always reflects the stored state.
''' </summary>
Public Class frmTORROREXMaloteEntregas
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' These three are passed into PopularGridMaloteEntregas on every refresh; only
    ''' EmailNotificacaoTSPED is read back afterwards, to fill the notification label.
    ''' </summary>
    Dim EmailNotificacaoTSPED As String = ""
    Dim descCentralizador As String = ""
    Dim descCaixaEntrada As String = ""
    ''' <summary>
    ''' Recomputed on each refresh from whether DataHoraAssinatura parses as a date; btnFechar_Click
    ''' refuses to close while it is False.
    ''' </summary>
    Dim ClienteAssinado As Boolean = False

    ''' <summary>
    ''' Ano and Mes are sent to every TSPEDMalote call; when the picker sets them they are a
    ''' four-digit year and a two-digit month.
    ''' </summary>
    Public Ano As String = ""
    Public Mes As String = ""
    Public OrigemDashboard As Boolean = False

    ''' <summary>
    ''' The permission flags below count as set only when equal to "S":
    ''' MySettingsPermGestaoCompetencia must be "S" to close or reopen, and
    ''' MySettingsEstaServidorHistorico set to "S" blocks every write action.
    ''' </summary>
    Public MySettingsPermGestaoCompetencia As String = ""
    Public Centralizador As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public MySettingsConnectionStringDB2 As String = ""
    Public MySettingsConnectionStringDB As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsAdminUser As String = ""
    Public MySettingsCaixasEntradasRestritas As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public TSPED As String = ""
    ''' <summary>
    ''' Must be non-blank for the ficha técnica shortcut, which also checks it against the user's
    ''' login and profile.
    ''' </summary>
    Public TipoClienteGestaoEmalote As String = ""

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblCaixaEntrada.Text = CaixaEntrada
        lblNomeCaixaEntrada.Text = NomeCaixaEntrada

        txtCompetencia.Left = 125
        txtCompetencia.Top = 3

        TipbtnAtalhoFichaTecnica.SetToolTip(btnAtalhoFichaTecnica, "Atalho para Ficha Tecnica")

        ' Outside the dashboard the picker defaults to day 01 of the current month; in both
        ' branches, assigning Value raises ValueChanged when the date changes, and that handler is
        ' what writes Ano and Mes from the picker.
        If OrigemDashboard = False Then
            txtCompetencia.Value = "01/" & Format(Now, "MM/yyyy")
        Else
            txtCompetencia.Value = "01/" & Me.Mes & "/" & Me.Ano
            ' Coming from the dashboard, the month is fixed by the caller and the user cannot
            ' change it.
            txtCompetencia.Enabled = False
        End If

        ' Load finishes with a refresh so the grid is filled as soon as the form opens.
        Me.btnRefresh_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Clearing the columns first keeps the unbound Imagem column added below from being
        ' duplicated on repeated refreshes.
        LimpaTela()

        Try
            Dim TORROREXMaloteEntregas As New TORROREXFuncoes.TSPEDMalote(Me.MySettingsConnectionStringDB2, Me.MySettingsConnectionStringDB)

            TORROREXMaloteEntregas.PopularGridMaloteEntregas(Me.EmailNotificacaoTSPED, Me.descCentralizador, Me.descCaixaEntrada, Me.DataGridView1, Me.Centralizador, Me.CaixaEntrada, Me.Ano, Me.Mes)

            ' Any value that does not parse as a date, such as an empty string, counts as not
            ' signed.
            If Not IsDate(TORROREXMaloteEntregas.DataHoraAssinatura) Then
                Me.ClienteAssinado = False
            Else
                Me.ClienteAssinado = True
            End If

            Me.lblEmailNotificacaoTSPED.Text = Me.EmailNotificacaoTSPED

            ' The complementary address comes only from the first row's hidden column and is
            ' appended after a semicolon, so "A" and "B" show as "A;B"; an empty grid or a blank
            ' value leaves the label unchanged.
            If Not Me.DataGridView1.Rows.Count = 0 Then
                If Not Me.DataGridView1.Rows(0).Cells("EmailNotificacaoComplementar").Value.ToString.Trim.Length = 0 Then
                    Me.lblEmailNotificacaoTSPED.Text = Me.lblEmailNotificacaoTSPED.Text & ";" & Me.DataGridView1.Rows(0).Cells("EmailNotificacaoComplementar").Value.ToString.Trim
                End If
            End If

            ' Layout runs only when the load produced columns; every column name used below must
            ' exist in the result, or the lookup throws and the Catch shows the message.
            If Not Me.DataGridView1.Columns.Count = 0 Then
                Dim ImageColumn As New DataGridViewImageColumn()
                ImageColumn.Name = "Imagem"
                ImageColumn.HeaderText = ""

                DataGridView1.Columns.Add(ImageColumn)
                ' The image column is appended after the data columns, so DisplayIndex 0 is needed
                ' to show it first.
                DataGridView1.Columns("Imagem").DisplayIndex = 0

                ' Must run after the Imagem column exists, because it writes an image into that
                ' cell of every row.
                PopularImagensDataGridView()

                With DataGridView1
                    .Columns("Imagem").HeaderText = "Status"
                    .Columns("Imagem").Width = 55
                    .Columns("Descricao").HeaderText = "Documento"
                    .Columns("Descricao").Width = 220
                    .Columns("DataLimite").HeaderText = "Data Limite"
                    .Columns("DataLimite").Width = 95
                    .Columns("DiasAtrazo").HeaderText = "Dias de Atrazo"
                    .Columns("DiasAtrazo").Width = 75
                    .Columns("DataProcessamento").HeaderText = "Última Análise"
                    .Columns("DataProcessamento").Width = 105
                    .Columns("UsuarioProcessamento").HeaderText = "Usuário Última Análise"
                    .Columns("UsuarioProcessamento").Width = 100
                    .Columns("Situacao").HeaderText = "Situação Atual do e-Malote"
                    .Columns("Situacao").Width = 115
                    .Columns("UsuarioSituacao").HeaderText = "Usuário Responsável Última Situação"
                    .Columns("UsuarioSituacao").Width = 150
                    .Columns("DataHoraSituacao").HeaderText = "Data Hora Última Situação"
                    .Columns("DataHoraSituacao").Width = 165
                End With

                ' These columns are hidden, not removed, because RowEnter, the image selection and
                ' the e-mail label still read their values.
                DataGridView1.Columns("CaixaEntrada").Visible = False
                DataGridView1.Columns("TipoDoc").Visible = False
                DataGridView1.Columns("Status").Visible = False
                DataGridView1.Columns("Detalhamento").Visible = False
                DataGridView1.Columns("StatusComplemento").Visible = False
                DataGridView1.Columns("Ocorrencias").Visible = False
                DataGridView1.Columns("EmailNotificacaoComplementar").Visible = False

                DataGridView1.DefaultCellStyle.NullValue = ""
            End If

            ' Grid behaviour below is applied even when no columns were returned.
            Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False

            Me.DataGridView1.AllowUserToAddRows = False
            Me.DataGridView1.AllowUserToDeleteRows = False

            Me.DataGridView1.AllowUserToResizeColumns = True
            Me.DataGridView1.AllowUserToResizeRows = False

            Dim CorAlterna As New DataGridViewCellStyle()
            ' Light blue background on every other row.
            CorAlterna.BackColor = Color.FromArgb(216, 228, 248)
            DataGridView1.AlternatingRowsDefaultCellStyle = CorAlterna

            Me.DataGridView1.MultiSelect = False
            Me.DataGridView1.ReadOnly = True

            Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Me.DataGridView1.RowHeadersVisible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the grid and the detail area and hides both close and reopen buttons until a row is
    ''' entered again.
    ''' </summary>
    Private Sub LimpaTela()
        Me.DataGridView1.Columns.Clear()
        Me.btnReabrir.Visible = False
        Me.btnFechar.Visible = False
        Me.txtStatusComplemento.Text = ""
        Me.txtOcorrencias.Text = ""
        Me.lblEmailNotificacaoTSPED.Text = ""
    End Sub

    ''' <summary>
    ''' Changing the month clears the grid without reloading it; the new Ano and Mes are used only
    ''' when refresh or an action runs, e.g. month 3 is stored as "03".
    ''' </summary>
    Private Sub txtCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        LimpaTela()

        Me.Ano = Format(Me.txtCompetencia.Value.Year, "0000")
        Me.Mes = Format(Me.txtCompetencia.Value.Month, "00")
    End Sub

    ''' <summary>
    ''' Each row entry first resets the buttons and detail boxes, so nothing from the previous row
    ''' survives; a RowIndex of -1 or an empty grid leaves them reset.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        Me.btnReabrir.Visible = False
        Me.btnFechar.Visible = False
        Me.txtStatusComplemento.Text = ""
        Me.txtOcorrencias.Text = ""

        If Me.DataGridView1.Rows.Count = 0 Then
            Exit Sub
        End If

        If e.RowIndex = -1 Then
            Exit Sub
        End If

        Me.txtStatusComplemento.Text = Me.DataGridView1.Rows(e.RowIndex).Cells("StatusComplemento").Value.ToString.Trim
        Me.txtOcorrencias.Text = Me.DataGridView1.Rows(e.RowIndex).Cells("Ocorrencias").Value.ToString.Trim

        ' Confirmation is enabled for a row whose StatusComplemento contains "Aguardando
        ' Validação" while Situacao is "Aberto", or for any ISS row whatever its status.
        If Me.txtStatusComplemento.Text.Contains("Aguardando Validação") And Me.DataGridView1.Rows(e.RowIndex).Cells("Situacao").Value.ToString.Trim = "Aberto" Then
            Me.btnConfirmarValidacao.Enabled = True
        ElseIf Me.DataGridView1.Rows(e.RowIndex).Cells("TipoDoc").Value.ToString.Trim = "ISS" Then
            Me.btnConfirmarValidacao.Enabled = True
        Else
            Me.btnConfirmarValidacao.Enabled = False
        End If

        ' Case-insensitive check on Situacao: exactly one of the two buttons ends visible, reopen
        ' for "Fechado" rows and close for any other value.
        If Me.DataGridView1.Rows(e.RowIndex).Cells("Situacao").Value.ToString.Trim.ToUpper = "Fechado".ToUpper Then
            Me.btnReabrir.Visible = True
        Else
            Me.btnFechar.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Despite the name, returns True when closing must be blocked: it scans every row for one
    ''' still "Aguardando Validação" with Situacao "Aberto" and lists each such Descricao in one
    ''' warning. It uses exact equality after Trim, unlike the Contains test in RowEnter. The
    ''' parameter shadows the form's own grid field.
    ''' </summary>
    Private Function HabilitaBtnConfirmarValidacao(ByRef DataGridView1 As DataGridView) As Boolean
        Dim MostrarMsg As Boolean = False
        Dim msg As String = "O Malote ainda não pode ser Fechado! " + ControlChars.NewLine
        msg += " Os Documentos Abaixo precisam da Confirmação da Validação :" + ControlChars.NewLine
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells("StatusComplemento").Value.ToString.Trim = "Aguardando Validação" And DataGridView1.Rows(i).Cells("Situacao").Value.ToString.Trim = "Aberto" Then
                MostrarMsg = True
                msg += DataGridView1.Rows(i).Cells("Descricao").Value.ToString.Trim + ControlChars.NewLine
            End If
        Next

        If MostrarMsg Then
            MsgBox(msg, MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        Return MostrarMsg
    End Function

    ''' <summary>
    ''' Checks run in order: historical database, permission, non-empty grid, then Situacao of the
    ''' first row only, and finally a Yes/No confirmation; any failure stops before the database is
    ''' touched.
    ''' </summary>
    Private Sub btnReabrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReabrir.Click

        If Me.MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Me.MySettingsPermGestaoCompetencia = "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para Esta Funcionalidade", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Não Existe Nenhum e-Malote na Grid Para Reabertura!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Me.DataGridView1.Rows(0).Cells("Situacao").Value.ToString.Trim.ToUpper = "Fechado".ToUpper Then
            MsgBox("e-Malote Não  Se Encontra Fechado para ser Reaberto!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Efetuar a Reabertura do e-Malote ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            Dim TORROREXClienteMaloteEntregas As New TORROREXFuncoes.TSPEDMalote(Me.MySettingsConnectionStringDB2, Me.MySettingsConnectionStringDB)

            TORROREXClienteMaloteEntregas.ReabrirMaloteEntregas(Me.CaixaEntrada, Me.Ano, Me.Mes, Me.MySettingsUsuarioLogin)
            MsgBox("Reabertura Processado Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")

            ' Reloading shows the reopened state and recomputes ClienteAssinado.
            Me.btnRefresh_Click(Me.btnRefresh, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Order of tests matters: a document awaiting validation on an open e-Malote gets image 3 even
    ''' if Status is not "OK"; otherwise image 0 marks any Status other than "OK" and image 2 marks
    ''' "OK".
    ''' </summary>
    Private Sub PopularImagensDataGridView()
        For Each r As DataGridViewRow In DataGridView1.Rows
            If Not r.IsNewRow Then
                If r.Cells("StatusComplemento").Value.ToString.Contains("Aguardando Validação") And r.Cells("Situacao").Value.ToString.Trim = "Aberto" Then
                    r.Cells("Imagem").Value = ImageList1.Images(3)
                ElseIf Not r.Cells("Status").Value.ToString.Trim = "OK" Then
                    r.Cells("Imagem").Value = ImageList1.Images(0)
                Else
                    r.Cells("Imagem").Value = ImageList1.Images(2)
                End If
            End If
        Next
    End Sub

    Private Sub btnAtalhoFichaTecnica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtalhoFichaTecnica.Click
        Dim RFDTSPEDMalote As New TORROREXFuncoes.TSPEDMalote(MySettingsConnectionStringDB2, MySettingsConnectionStringDB)

        ' A blank profile stops here before the user-permission query runs.
        If Me.TipoClienteGestaoEmalote.Trim.Length = 0 Then
            MsgBox("Perfil de Processo Operacional e-Malote Não Configurado para a Caixa de Entrada no Contrato!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not RFDTSPEDMalote.PossuiPerfilCadastroFichaTecnicaGestaoProcessos(Me.TipoClienteGestaoEmalote, Me.MySettingsUsuarioLogin, Me.MySettingsPerfilUsuario) Then
            MsgBox("Seu Perfil de Usuário Não Possui Permissão de Acesso a esta Funcionalidade!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' Opens the ficha técnica form modally with this form's inbox, connection and login
        ' context; Atalho "Entregas" tells it where it was opened from.
        Dim frm As New frmTORROREXMalote()
        frm.Text = frm.Text + "   (" + Me.CaixaEntrada + ")"
        frm.Centralizador = Me.Centralizador
        frm.CaixaEntrada = Me.CaixaEntrada
        frm.NomeCaixaEntrada = Me.NomeCaixaEntrada
        frm.MySettingsConnectionStringDB2 = Me.MySettingsConnectionStringDB2
        frm.MySettingsConnectionStringDB = Me.MySettingsConnectionStringDB
        frm.MySettingsUsuarioLogin = Me.MySettingsUsuarioLogin
        frm.MySettingsEstaServidorHistorico = Me.MySettingsEstaServidorHistorico
        frm.Atalho = "Entregas"
        frm.TSPED = Me.TSPED
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works on SelectedRows(0), which the single full-row selection set in refresh makes the
    ''' current row.
    ''' </summary>
    Private Sub btnConfirmarValidacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirmarValidacao.Click

        If Me.MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("Não há linhas na Grid!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim TipoDoc As String = Me.DataGridView1.SelectedRows(0).Cells("TipoDoc").Value.ToString.Trim
        Dim TORROREXClienteMaloteEntregas As New TORROREXFuncoes.TSPEDMalote(Me.MySettingsConnectionStringDB2, Me.MySettingsConnectionStringDB)

        ' The rejection fires only when all three tests fail, so a row that is awaiting
        ' validation, or open, or of type ISS, goes on.
        If Not Me.DataGridView1.SelectedRows(0).Cells("StatusComplemento").Value.ToString.Trim.ToUpper = "Aguardando Validação".ToUpper And Not Me.DataGridView1.SelectedRows(0).Cells("Situacao").Value.ToString.Trim.ToUpper = "Aberto".ToUpper And Not TipoDoc = "ISS" Then
            MsgBox("Esse Documento Não Obriga Confirmação que foi Validado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        ' EFDC, EFDI, GIA and ISS skip this generic question because each asks its own below.
        If Not TipoDoc = "EFDC" And Not TipoDoc = "EFDI" And Not TipoDoc = "GIA" And Not TipoDoc = "ISS" Then

            If MsgBox("Deseja confirmar Validação do Documento - " + Me.DataGridView1.SelectedRows(0).Cells("Descricao").Value.ToString.Trim + " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If

        End If

        Try
            Dim Descricao As String = Me.DataGridView1.SelectedRows(0).Cells("Descricao").Value.ToString.Trim
            Dim Mensagem As String
            Dim NumProtocolo As String = ""

            ' The wording says "Recibo" for GIA and "Protocolo" for every other type.
            Mensagem = "É necessario a informar o " & IIf(TipoDoc = "GIA", "Recibo", "Protocolo") & " para confirmar a Validadação do Documento " & Descricao & "." & vbNewLine
            Mensagem += "Deseja informar o " & IIf(TipoDoc = "GIA", "Recibo", "Protocolo") & " agora ?"

            ' For EFDC, EFDI and GIA the number is typed by the user; cancelling the InputBox
            ' returns an empty string, which the check after this block rejects.
            If TipoDoc = "EFDC" Or TipoDoc = "EFDI" Then
                If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Número do Protocolo") = MsgBoxResult.No Then
                    Exit Sub
                End If

                NumProtocolo = InputBox("Informe o Número do Protocolo :", "Número do Protocolo")

            ElseIf TipoDoc = "GIA" Then
                If MsgBox(Mensagem, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Número do Recibo") = MsgBoxResult.No Then
                    Exit Sub
                End If

                NumProtocolo = InputBox("Informe o Número do Protocolo :", "Número do Protocolo")

            ElseIf TipoDoc = "INTF" Then
                Me.txtStatusComplemento.Text = Me.txtStatusComplemento.Text
                ' For INTF the number is the text before the first "|" of StatusComplemento, so
                ' "123|abc" gives "123"; text without "|" is used whole.
                NumProtocolo = Me.txtStatusComplemento.Text.Split("|"c)(0)

            ElseIf TipoDoc = "ISS" Then
                If MsgBox("Deseja Confirmar a validação da Guia de ISS?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' ISS is processed here with an empty number and then still goes through
                ' ConfirmarValidacaoMaloteEntrega below with NumProtocolo empty.
                TORROREXClienteMaloteEntregas.ProcessarMaloteEntrega(Me.CaixaEntrada, Me.Ano, Me.Mes, "ISS", "", Me.MySettingsUsuarioLogin)
            End If

            ' Only EFDC, EFDI and GIA require a number; other types reach the confirmation call
            ' with whatever NumProtocolo holds, possibly empty.
            If NumProtocolo.Trim.Length = 0 And (TipoDoc = "EFDC" Or TipoDoc = "EFDI" Or TipoDoc = "GIA") Then

                MsgBox("Numero do " & IIf(TipoDoc = "GIA", "Recibo", "Protocolo") & " Invalido!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            TORROREXClienteMaloteEntregas.ConfirmarValidacaoMaloteEntrega(Me.CaixaEntrada, Me.Ano, Me.Mes, TipoDoc, NumProtocolo)

            Me.btnRefresh_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>
    ''' Closing requires, in order: a non-historical connection, permission "S", a signed ficha
    ''' técnica from the last refresh, and no document still awaiting validation.
    ''' </summary>
    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        If Me.MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Me.MySettingsPermGestaoCompetencia = "S" Then
            MsgBox("Seu Usuário Não Possui Permissão Para Esta Funcionalidade", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Me.ClienteAssinado Then
            MsgBox("Cadastro da Ficha Técnica Operacional de Cliente Não Está Assinado Eletronicamente!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim DataHora As String
        Dim Situacao As String = ""
        Dim msg As String = ""

        If Me.HabilitaBtnConfirmarValidacao(Me.DataGridView1) Then
            Exit Sub
        Else
            Situacao = "F"
            msg = "Fechamento Processado Com Sucesso!"
        End If

        Dim TORROREXClienteMaloteEntregas As New TORROREXFuncoes.TSPEDMalote(Me.MySettingsConnectionStringDB2, Me.MySettingsConnectionStringDB)

        Try
            ' The timestamp comes from TSPEDMalote and is passed with the whole grid, so every
            ' listed document is saved with situation "F" and the same date and time.
            DataHora = TORROREXClienteMaloteEntregas.PegarTimeStampDataHoraProcessamento()

            TORROREXClienteMaloteEntregas.SalvarFechamentoMaloteEntregas(Me.DataGridView1, Me.CaixaEntrada, Me.Ano, Me.Mes, DataHora, Situacao, Me.MySettingsUsuarioLogin)
            MsgBox(msg, MsgBoxStyle.Exclamation, "MENSAGEM")

            Me.btnRefresh_Click(Me.btnRefresh, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub
End Class
