' A Windows Forms screen that lists and maintains, for one month, document records with situation
' 4 ("Denegadas") or 5 ("Inutilizadas"): participant, series, number, access key and date. Every
' action builds a new RFDNFeDenegadasClass from the connection strings and the public fields,
' copies the screen values into it, and calls PopulaGrid, SelectRegistro, IncluirRegistro,
' AlterarRegistro or ExcluirRegistro. Acao holds the mode: Novo sets "I", entering a grid cell
' sets "A", and Salvar branches on it. The caller must fill Ano, Mes and the connection fields
' before the form loads, because Load derives the date range from them.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports RaldaTor

Public Class frmRFDNFeDenegadas
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Ano and Mes are joined as "01/" &amp; Mes &amp; "/" &amp; Ano and read by CDate under the
    ''' current culture, so Mes must be the month number and Ano the year. LimpaTela, Load and
    ''' CellEnter all depend on this.
    ''' </summary>
    Public Ano As String = ""
    Public Mes As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringSPED As String = ""
    ''' <summary>
    ''' Defaults to "N" and is copied unchanged into every RFDNFeDenegadasClass this form creates.
    ''' </summary>
    Public TSPED As String = "N"
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    ''' <summary>
    ''' "I" means insert and "A" means alter. With any other value Salvar saves nothing but still
    ''' refreshes the grid.
    ''' </summary>
    Public Acao As String = ""
    ''' <summary>
    ''' When this is "65", the participant field and its link stay disabled, and Consistencias does
    ''' not require a participant code.
    ''' </summary>
    Public COD_MOD As String = ""
    Private Sub frmRFDNFeDenegadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbCOD_SIT.Items.Clear()
        cmbCOD_SIT.Items.Add("4-Denegadas")
        cmbCOD_SIT.Items.Add("5-Inutilizadas")

        ' The edit group stays locked until Novo is pressed or a grid row is entered.
        gp.Enabled = False
        LimpaTela()

        txtDia.MinDate = CDate("01/" & Mes & "/" & Ano)
        ' Limits the picker to the loaded month. MinDate is day 1, and MaxDate is one month later
        ' minus one day: for Mes "02" in a non-leap year, that is the 28th.
        txtDia.MaxDate = txtDia.MinDate.AddMonths(1).AddDays(-1)

        If COD_MOD = "65" Then
            txtCOD_PART.Enabled = False
            lnkCadParticipante.Enabled = False
        End If
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        ' Acao is set before the check, so it stays "I" even when no situation has been chosen.
        Acao = "I"
        If cmbCOD_SIT.Text.Length = 0 Then
            MsgBox("campo Situação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            ' Opens the list so the user can choose the missing situation right away.
            cmbCOD_SIT.DroppedDown = True
        Else
            gp.Enabled = True
            LimpaTela()
            txtCOD_PART.Focus()
            ' Passing True enables the key fields, despite the parameter's name, so a new record's
            ' key can be typed.
            TrataCamposChave(True)
        End If
    End Sub
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If Not Consistencias() Then
            Exit Sub
        End If
        ' The record is deleted on any answer other than No; with YesNo buttons, that means only
        ' Yes.
        If Not MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            ' The record is identified only by month, year, the key fields and the situation. The
            ' date is not sent.
            Dim objRFDNFeDenegadasClass As New RFDNFeDenegadasClass(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada, MySettingsUsuarioLogin)
            objRFDNFeDenegadasClass.MES = Mes
            objRFDNFeDenegadasClass.ANO = Ano
            objRFDNFeDenegadasClass.COD_PART = txtCOD_PART.Text.Trim()
            objRFDNFeDenegadasClass.SER = txtSER.Text.Trim()
            objRFDNFeDenegadasClass.NUM_DOC = txtNUM_DOC.Text.Trim()
            ' The combo text's first character gives the code: "4-Denegadas" yields "4".
            objRFDNFeDenegadasClass.COD_SIT = Mid(cmbCOD_SIT.Text, 1, 1)
            objRFDNFeDenegadasClass.CHV_NFE = txtCHV_NFE.Text.Trim()
            objRFDNFeDenegadasClass.TSPED = TSPED
            objRFDNFeDenegadasClass.COD_MOD = COD_MOD

            If Not objRFDNFeDenegadasClass.ExcluirRegistro Then
                MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If

            ' The grid is reloaded whether the delete worked or not. The situation check there
            ' always passes, because Consistencias already required it.
            btnRefresh_Click(sender, e)
        End If
    End Sub
    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Not Consistencias() Then
            Exit Sub
        End If
        If Not MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Dim objRFDNFeDenegadasClass As New RFDNFeDenegadasClass(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada, MySettingsUsuarioLogin)

            objRFDNFeDenegadasClass.MES = Mes
            objRFDNFeDenegadasClass.ANO = Ano
            ' The year and month of the picked date are zero-padded: month 3 becomes "03". Because
            ' the picker is bounded to the loaded month, these normally equal Ano and Mes.
            objRFDNFeDenegadasClass.NovoAno = Format(txtDia.Value.Year, "0000")
            objRFDNFeDenegadasClass.NovoMes = Format(txtDia.Value.Month, "00")
            objRFDNFeDenegadasClass.DT_DOC = txtDia.Value
            objRFDNFeDenegadasClass.COD_PART = txtCOD_PART.Text.Trim()
            objRFDNFeDenegadasClass.SER = txtSER.Text.Trim()
            objRFDNFeDenegadasClass.NUM_DOC = txtNUM_DOC.Text.Trim()
            objRFDNFeDenegadasClass.COD_SIT = Mid(cmbCOD_SIT.Text, 1, 1)
            objRFDNFeDenegadasClass.CHV_NFE = txtCHV_NFE.Text.Trim()
            ' Situation 4 stores an empty import stamp, and situation 5 stores today's date. IIf
            ' evaluates both branches and returns Object.
            objRFDNFeDenegadasClass.DataHoraImportacao = IIf(Mid(cmbCOD_SIT.Text, 1, 1) = "4", "", Now.Date)
            objRFDNFeDenegadasClass.TSPED = TSPED
            objRFDNFeDenegadasClass.COD_MOD = COD_MOD

            If Acao = "I" Then
                If Not objRFDNFeDenegadasClass.IncluirRegistro(Me.MySettingsUsuarioLogin) Then
                    MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            ElseIf Acao = "A" Then
                If Not objRFDNFeDenegadasClass.AlterarRegistro() Then
                    MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                End If
            End If
            btnRefresh_Click(sender, e)

            ' After saving, the group is locked again and the key fields are re-enabled for the
            ' next Novo.
            gp.Enabled = False
            TrataCamposChave(True)

        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid for the month, filtered by situation, TSPED and COD_MOD. Formatting runs
    ''' only when rows came back, since FormataDataGridView looks columns up by name.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If cmbCOD_SIT.Text.Length = 0 Then
            MsgBox("campo Situação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        gp.Enabled = False
        Dim objRFDNFeDenegadasClass As New RFDNFeDenegadasClass(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada, MySettingsUsuarioLogin)

        objRFDNFeDenegadasClass.MES = Mes
        objRFDNFeDenegadasClass.ANO = Ano
        objRFDNFeDenegadasClass.COD_SIT = Mid(cmbCOD_SIT.Text, 1, 1)
        objRFDNFeDenegadasClass.TSPED = TSPED
        objRFDNFeDenegadasClass.COD_MOD = COD_MOD
        objRFDNFeDenegadasClass.PopulaGrid(dtg)

        If dtg.RowCount > 0 Then
            FormataDataGridView(dtg)
        End If
    End Sub

    ''' <summary>
    ''' Runs on every cell entry, including entries the grid makes itself after PopulaGrid. Each
    ''' entry reloads the row's record into the form in alter mode. Header cells have RowIndex -1
    ''' and are ignored.
    ''' </summary>
    Private Sub dtg_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtg.CellEnter
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        gp.Enabled = True
        Acao = "A"
        ' Key fields are disabled, so an alteration cannot change the record's identity.
        TrataCamposChave(False)
        LimpaTela()

        Dim objRFDNFeDenegadasClass As New RFDNFeDenegadasClass(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada, MySettingsUsuarioLogin)

        objRFDNFeDenegadasClass.MES = Mes
        objRFDNFeDenegadasClass.ANO = Ano
        ' The key, situation and Status are read from the named grid columns, so the loaded data
        ' must contain these columns.
        objRFDNFeDenegadasClass.COD_PART = dtg.Rows(e.RowIndex).Cells("COD_PART").Value.ToString()
        objRFDNFeDenegadasClass.SER = dtg.Rows(e.RowIndex).Cells("SER").Value.ToString()
        objRFDNFeDenegadasClass.NUM_DOC = dtg.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString()
        objRFDNFeDenegadasClass.COD_SIT = dtg.Rows(e.RowIndex).Cells("COD_SIT").Value.ToString()
        objRFDNFeDenegadasClass.Status = dtg.Rows(e.RowIndex).Cells("Status").Value.ToString()
        objRFDNFeDenegadasClass.TSPED = TSPED
        objRFDNFeDenegadasClass.COD_MOD = COD_MOD

        ' When the lookup fails, the fields stay as LimpaTela left them, while the group remains
        ' enabled in mode "A".
        If Not objRFDNFeDenegadasClass.SelectRegistro Then
            Exit Sub
        End If
        ' The matching combo item is found by its first character. Setting SelectedIndex raises
        ' SelectedIndexChanged, which enables or disables the key box.
        For i As Integer = 0 To cmbCOD_SIT.Items.Count - 1
            If Mid(cmbCOD_SIT.Items(i).ToString(), 1, 1) = objRFDNFeDenegadasClass.COD_SIT Then
                cmbCOD_SIT.SelectedIndex = i
                Exit For
            End If
        Next

        txtCOD_PART.Text = objRFDNFeDenegadasClass.COD_PART
        ' Reuses the lost-focus handler to fill the participant description. If the lookup finds
        ' nothing, that handler clears the code.
        txtCOD_PART_LostFocus(sender, e)
        txtSER.Text = objRFDNFeDenegadasClass.SER
        txtNUM_DOC.Text = objRFDNFeDenegadasClass.NUM_DOC
        txtCHV_NFE.Text = objRFDNFeDenegadasClass.CHV_NFE
        ' The date is first reset to day 1 of the month, then replaced by DT_DOC when it parses as
        ' a date. DT_DOC must fall inside the picker's month range, or setting Value fails.
        txtDia.Value = CDate("01/" & Mes & "/" & Ano)
        If IsDate(objRFDNFeDenegadasClass.DT_DOC) Then
            txtDia.Value = CDate(objRFDNFeDenegadasClass.DT_DOC)
        End If
    End Sub

    ''' <summary>
    ''' Every column named here must exist in the grid's data, or the lookup fails. The grid is made
    ''' read-only, single-select and full-row, with light-blue alternating rows.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            'Set the column header names.
            .Columns("Status").HeaderText = "Status"
            .Columns("IND_OPER").HeaderText = "IND_OPER"
            .Columns("IND_EMIT").HeaderText = "IND_EMIT"
            .Columns("COD_PART").HeaderText = "COD_PART"
            .Columns("COD_MOD").HeaderText = "COD_MOD"
            .Columns("COD_SIT").HeaderText = "COD_SIT"
            .Columns("SER").HeaderText = "SER"
            .Columns("NUM_DOC").HeaderText = "NUM_DOC"
            .Columns("CHV_NFE").HeaderText = "CHV_NFE"
            .Columns("DataHoraImportacao").HeaderText = "DataHoraImportacao"
        End With
        For i As Integer = 0 To dgv.ColumnCount - 1
            ' Each column sizes itself to the cells currently displayed.
            dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next


        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim dgvStyle2 As New DataGridViewCellStyle()
        dgvStyle2.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = dgvStyle2
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False
    End Sub
    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, after showing a message
    ''' and focusing the field. It returns True only when every check passes.
    ''' </summary>
    Private Function Consistencias() As Boolean
        Consistencias = False
        If cmbCOD_SIT.Text.Length = 0 Then
            MsgBox("campo Situação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            Exit Function
        End If

        If Mid(cmbCOD_SIT.Text, 1, 1) = "4" Then
            If txtCHV_NFE.Text.Length = 0 Then
                MsgBox("Chave NFe é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                txtCHV_NFE.Focus()
                Exit Function
            End If
            ' Only keys shorter than 44 characters are rejected. A 43-character key fails here,
            ' while 44 or more passes.
            If txtCHV_NFE.Text.Length < 44 Then
                MsgBox("Chave NFe é obrigatório ter 44 caracteres", MsgBoxStyle.Information, "MENSAGEM")
                txtCHV_NFE.Focus()
                Exit Function
            End If
        End If
        ' The participant is required except for model "65", where the field is disabled.
        If txtCOD_PART.Text.Length = 0 And Not COD_MOD = "65" Then
            MsgBox("Código do Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            txtCOD_PART.Focus()
            Exit Function
        End If
        If txtNUM_DOC.Text.Length = 0 Then
            MsgBox("Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            txtNUM_DOC.Focus()
            Exit Function
        End If

        If txtSER.Text.Length = 0 Then
            MsgBox("Série é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
            txtSER.Focus()
            Exit Function
        End If

        Consistencias = True
    End Function
    ''' <summary>
    ''' Clears the entry fields and the participant description, and sets the date back to day 1 of
    ''' the loaded month. The situation combo is left as it is.
    ''' </summary>
    Private Sub LimpaTela()
        txtCOD_PART.Text = ""
        txtCHV_NFE.Text = ""
        txtNUM_DOC.Text = ""
        txtSER.Text = ""
        txtDia.Value = CDate("01/" & Mes & "/" & Ano)
        lblCOD_PART.Text = ""

    End Sub
    ''' <summary>
    ''' True enables the key fields and False disables them. For model "65", the participant field
    ''' and link stay disabled either way.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal [Desabilita] As Boolean)
        txtNUM_DOC.Enabled = Desabilita
        txtCOD_PART.Enabled = Desabilita
        lnkCadParticipante.Enabled = Desabilita
        txtSER.Enabled = Desabilita
        If COD_MOD = "65" Then
            txtCOD_PART.Enabled = False
            lnkCadParticipante.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' An empty code is skipped. Otherwise the label gets the description that
    ''' Participante.SelectItem returns, and an empty result is treated as an invalid code and
    ''' clears the field.
    ''' </summary>
    Private Sub txtCOD_PART_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOD_PART.LostFocus
        If txtCOD_PART.Text.Trim.Length = 0 Then
            Exit Sub
        End If

        Dim objParticipante As New TORROREXFuncoes.Participante(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        lblCOD_PART.Text = objParticipante.SelectItem(txtCOD_PART.Text.Trim)

        If lblCOD_PART.Text.Trim.Length = 0 Then
            MsgBox("CÓDIGO DO PARTICIPANTE inválido!", MsgBoxStyle.Information, "MENSAGEM")
            txtCOD_PART.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens the participant register modally in prompt mode. If it returns a code, the code is put
    ''' in the field and validated through the lost-focus handler.
    ''' </summary>
    Private Sub lnkCadParticipante_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCadParticipante.LinkClicked
        Dim frmTORROREXParticipante As New TORROREXFuncoes.frmTORROREXParticipante()
        'Propriedades da TELA
        frmTORROREXParticipante.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        frmTORROREXParticipante.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        frmTORROREXParticipante.MySettingsIDCentralizador = MySettingsIDCentralizador
        frmTORROREXParticipante.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        frmTORROREXParticipante.EstaServidorHistorico = MySettingsEstaServidorHistorico
        frmTORROREXParticipante.Text = "(SPED) - Cadastro de Participantes -    (" & CaixaEntrada & ")"
        frmTORROREXParticipante.CaixaEntrada = CaixaEntrada
        frmTORROREXParticipante.ConnectionStringSPED = ConnectionStringSPED
        frmTORROREXParticipante.PromptNomePassado = ""
        frmTORROREXParticipante.ModoPrompt = True
        ' ShowDialog blocks until the register closes, so PromptCodigoRetorno is read after the
        ' user has chosen.
        frmTORROREXParticipante.ShowDialog()
        If Not frmTORROREXParticipante.PromptCodigoRetorno.Trim.Length = 0 Then
            txtCOD_PART.Text = frmTORROREXParticipante.PromptCodigoRetorno.Trim
            txtCOD_PART_LostFocus(sender, e)
        End If
        frmTORROREXParticipante.Dispose()
    End Sub

    Private Sub cmbCOD_SIT_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCOD_SIT.SelectedIndexChanged
        txtCHV_NFE.Enabled = True
        ' Situation 5 disables the key box. Disabling does not clear its text, so a key typed
        ' earlier is still sent on save.
        If Mid(cmbCOD_SIT.Text, 1, 1) = "5" Then
            txtCHV_NFE.Enabled = False
        End If
    End Sub
End Class
