' Handles the editing side of the E111 to E116 grids on this form: per-table input validation,
' clearing and locking of the edit panels, grid layout, loading an E116 row into its panel, and
' the automatic E116 observations dialog. Consistencias, LimpaTela and TrataCamposChave each
' branch on the same table code strings ("E111", "E112", "E113", "E115", "E116"), so a new table
' needs a matching Case in all three. dtgE116_CellEnter shows the usual order: LimpaTela clears
' the panel, the record is read through TORROREXFuncoes.E111, the controls are filled, and
' TrataCamposChave locks the key fields. The settings and connection strings this form holds are
' copied onto each dialog it opens.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class frmE111
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the observations dialog modally with this form's box identifier and connection
    ''' settings. Only when that dialog reports a changed observation does it warn about
    ''' recalculation, reload the CaixaEntrada record and open the ICMS apportionment dialog.
    ''' </summary>
    Private Sub btnObservacoesAjustesE116Automaticos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnObservacoesAjustesE116Automaticos.Click
        Dim FRM As New TORROREXObservacoesAjustesE116Automaticos

        ' The title gains the box identifier in parentheses, so for an identifier 123 it ends with
        ' " -    (123)".
        FRM.Text = FRM.Text & " -    (" & Me.CaixaEntrada & ")"
        FRM.CaixaEntrada = Me.CaixaEntrada
        FRM.ConnectionStringSPED = Me.ConnectionStringSPED
        FRM.MySettingsConnectionStringMYGASGER = Me.MySettingsConnectionStringMYGASGER
        FRM.MySettingsConnectionStringCENTRALIZADOR = Me.MySettingsConnectionStringCENTRALIZADOR
        FRM.MySettingsEstaServidorHistorico = Me.MySettingsEstaServidorHistorico
        FRM.MySettingsExercicioEscolhido = Me.MySettingsExercicioEscolhido

        ' ShowDialog blocks until the dialog closes, so the change flag below is read only after
        ' the user has finished editing.
        FRM.ShowDialog()

        If FRM.HouveAlteracaoEmAlgumaObservacao Then
            MsgBox("Houve alteração nas Observações, por favor, Recalcule a Apuração de ICMS!", MsgBoxStyle.Exclamation, "MENSAGEM")

            ' The local CaixaEntrada object shadows the form member of the same name.
            ' Me.CaixaEntrada is the identifier, and unqualified CaixaEntrada below is this
            ' object.
            Dim CaixaEntrada As New TORROREXFuncoes.CaixaEntrada(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR)

            ' The connection string is set to CENTRALIZADOR before SelectRegistro runs, so the box
            ' record is looked up in that database.
            CaixaEntrada.DB.ConnectionString = Me.MySettingsConnectionStringCENTRALIZADOR
            CaixaEntrada.Identificacao = Me.CaixaEntrada

            ' When the box record is not found, the method returns without opening the
            ' apportionment dialog, even though the recalculation warning has already been shown.
            If Not CaixaEntrada.SelectRegistro() Then
                Exit Sub
            End If


            Dim Apuracao As New frmApuracaoICMS()

            Apuracao.Text = "Apuração de Impostos ICMS/IPI (E100/E210/E310) -    (" & Me.CaixaEntrada & ")"
            Apuracao.CaixaEntrada = Me.CaixaEntrada
            Apuracao.ConnectionStringSPED = Me.ConnectionStringSPED
            Apuracao.NomeCaixaEntrada = Me.NomeCaixaEntrada
            ' IE, the block G period criterion, due date, revenue code and the ST flag come from
            ' the reloaded box record. The remaining values are copied from this form.
            Apuracao.IE = CaixaEntrada.IE
            Apuracao.CriterioPeriodoCalculoBlocoG = CaixaEntrada.CriterioPeriodoCalculoBlocoG
            Apuracao.Dt_vencimento = CaixaEntrada.Dt_vencimento
            Apuracao.Cod_Receita = CaixaEntrada.Cod_Receita
            Apuracao.MySettingsConnectionStringMYGASGER = Me.MySettingsConnectionStringMYGASGER
            Apuracao.MySettingsConnectionStringCENTRALIZADOR = Me.MySettingsConnectionStringCENTRALIZADOR
            Apuracao.MySettingsUsuarioLogin = Me.MySettingsUsuarioLogin
            Apuracao.MySettingsNomeUsuarioLogin = Diversos.UsuarioNome
            Apuracao.MySettingsExercicioEscolhido = Me.MySettingsExercicioEscolhido
            Apuracao.MySettingsEstaServidorHistorico = Me.MySettingsEstaServidorHistorico
            Apuracao.TSPED = TSPED
            Apuracao.IncluirSTLivroFiscal = CaixaEntrada.IncluirSTLivroFiscal
            ' The wait cursor is set and DoEvents lets it repaint before the modal dialog takes
            ' over. It is restored once the dialog closes.
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            Apuracao.ShowDialog()
            Me.Cursor = Cursors.Default

        End If


    End Sub

    ''' <summary>
    ''' Fills the E116 edit panel from the grid row being entered, puts the form in mode "A", and
    ''' locks the key fields so the loaded record's key cannot be changed.
    ''' </summary>
    Private Sub dtgE116_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE116.CellEnter
        Dim i As Integer
        Dim r As Integer

        ' A negative RowIndex comes from the header row, so it loads nothing.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        gpE116.Enabled = True
        ' Acao is set before the record is read, so it already holds "A" even when the lookup
        ' below fails.
        Me.Acao = "A"

        ' Clearing first means a failed lookup leaves an empty panel with Excluir disabled,
        ' instead of values from the previous row.
        LimpaTela("E116")

        Dim E111 As New TORROREXFuncoes.E111(Me.MySettingsConnectionStringMYGASGER, Me.MySettingsConnectionStringCENTRALIZADOR, Me.ConnectionStringSPED, Me.CaixaEntrada)

        ' The month is formatted with two digits, so March gives "03". The year is assigned as a
        ' number.
        E111.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        E111.ANO = Me.dtpCompetencia.Value.Year
        ' COD_OR and Sequencial from the grid row, together with MES and ANO, select the E116
        ' record.
        E111.COD_OR = dtgE116.Rows(e.RowIndex).Cells("COD_OR").Value.ToString
        E111.Sequencial = dtgE116.Rows(e.RowIndex).Cells("Sequencial").Value.ToString
        ' When no record is found, the method exits after LimpaTela. The panel is then enabled but
        ' empty, and the key fields are not locked.
        If Not E111.SelectRegistroE116() Then
            Exit Sub
        End If

        lblSequencial.Text = E111.Sequencial.Trim()
        txtE116CodigoReceita.Text = E111.COD_REC
        dtpE116DtVencimento.Text = E111.DT_VCTO
        txtE116Complemento.Text = E111.TXT_COMPL
        txtE116NroProcesso.Text = E111.NUM_PROC
        txtE116Processo.Text = E111.PROCESSO
        txtE116VlrObrigacao.Text = E111.VL_OR

        ' The origin combo is matched on the first character of each item's text, so an item text
        ' starting "1" matches IND_PROC "1". The first match wins, and with no match the selection
        ' stays at -1 from LimpaTela.
        For i = 0 To Me.cmbE116iOrigem.Items.Count - 1
            If Mid(Me.cmbE116iOrigem.Items.Item(i).ToString, 1, 1) = E111.IND_PROC Then
                Me.cmbE116iOrigem.SelectedIndex = i
                Exit For
            End If
        Next

        ' The obligation combo is matched the same way on a three-character prefix compared with
        ' COD_OR. With no match it stays unselected.
        For r = 0 To Me.cmbE116Obrigacao.Items.Count - 1
            If Mid(Me.cmbE116Obrigacao.Items.Item(r).ToString, 1, 3) = E111.COD_OR Then
                Me.cmbE116Obrigacao.SelectedIndex = r
                Exit For
            End If
        Next

        btnE116Excluir.Enabled = True

        ' True locks the competência picker and the obligation combo, because they identify the
        ' loaded record.
        TrataCamposChave("E116", True)

    End Sub

    ''' <summary>
    ''' Sets Portuguese headers and number formats for the columns of the grid whose Name matches a
    ''' Case. It then applies the same sizing, colours and read-only selection settings to any grid.
    ''' The named columns must exist in the grid's data, because Columns("name") on a missing column
    ''' gives Nothing and setting HeaderText on it then fails. A grid with an unlisted name gets
    ''' only the common layout.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            Select Case .Name
                Case "dtgE111"
                    .Columns("COD_AJ_APUR").HeaderText = "Código Ajuste"
                    .Columns("OrigemTela").HeaderText = "Código Descrição"
                    .Columns("VL_AJ_APUR").HeaderText = "Valor Ajuste"
                    ' The format "###,###,##0.00" shows 1234.5 as 1,234.50 with the current
                    ' culture's separators, and shows 0 as 0.00.
                    .Columns("VL_AJ_APUR").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_AJ_APUR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case "dtgE112"
                    .Columns("NUM_DA").HeaderText = "Número DA"
                    .Columns("NUM_PROC").HeaderText = "Número Processo"
                    .Columns("PROCESSO").HeaderText = "Processo"
                Case "dtgE113"
                    .Columns("COD_PART").HeaderText = "Código Participante"
                    .Columns("COD_MOD").HeaderText = "Código Modelo"
                    .Columns("NUM_DOC").HeaderText = "Número Documento"
                    .Columns("DT_DOC").HeaderText = "Data Documento"
                    .Columns("VL_AJ_ITEM").HeaderText = "Valor Ajuste"
                    .Columns("VL_AJ_ITEM").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_AJ_ITEM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case "dtgE115"
                    .Columns("COD_INF_ADIC").HeaderText = "Código Informação"
                    .Columns("VL_INF_ADIC").HeaderText = "Valor Informação"
                Case "dtgE116"
                    .Columns("COD_OR").HeaderText = "Código Obrigação"
                    .Columns("VL_OR").HeaderText = "Valor Obrigação"
                    .Columns("VL_OR").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_OR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("DT_VCTO").HeaderText = "Data Vencimento"
                    .Columns("NUM_PROC").HeaderText = "Número Processo"
            End Select
        End With

        Dim i As Integer

        ' The last column takes the remaining width and the others size to their displayed cells.
        ' A grid with no columns skips the loop.
        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        ' Null cells display as an empty string rather than a placeholder.
        dgv.DefaultCellStyle.NullValue = ""


        ' Wrapping is turned off, so long text is cut off in the cell rather than making rows
        ' taller, and row resizing is disabled as well.
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        With dgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False

            Dim dgvCellStyle1 As New DataGridViewCellStyle

            ' Alternating rows use the light blue RGB(216, 228, 248).
            dgvCellStyle1.BackColor = Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
            .AlternatingRowsDefaultCellStyle = dgvCellStyle1

            .MultiSelect = False
            ' The grid is read-only, with single full-row selection and no row headers. Editing
            ' happens in the panel fields, which are filled from the selected row.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
        End With


    End Sub

    ''' <summary>
    ''' Checks the panel fields for the given table in a fixed order and stops at the first failed
    ''' rule. It shows that rule's message and returns False, otherwise it returns True. Any table
    ''' code without a Case passes with no checks.
    ''' </summary>
    Private Function Consistencias(ByVal Tabela As String) As Boolean

        ' Starting at False means each Exit Function below returns a failure without setting it
        ' again.
        Consistencias = False
        Select Case Tabela
            Case "E111"
                If cmbE111CodigoAjuste.Text.Length = 0 Then
                    MsgBox("(111) Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE111VlrAjuste.Text.Length = 0 Then
                    MsgBox("(111) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE111DescricaoComplementar.Text.Length = 0 Then
                    MsgBox("(111) Descrição Complementar é obrigatória", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                ' Characters 7 and 8 of the adjustment code decide whether a legal basis is
                ' required, so "SP029999" gives "99" and needs Fundamentação Legal.
                If Mid(cmbE111CodigoAjuste.Text, 7, 2) = "99" Then
                    If txtFundamentacaoLegalParaGIA.Text.Length = 0 Then
                        MsgBox("(111) Preencher Fundamentação Legal", MsgBoxStyle.Information, "MENSAGEM")
                        Exit Function
                    End If
                End If

                ' These eight-character code prefixes require the electronic visa. Trim makes a
                ' value of only spaces count as empty.
                If Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP000220" Or
                    Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP000221" Or
                    Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP000223" Or
                    Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020740" Or
                    Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020741" Or
                    Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020744" Or
                    Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020745" Or
                    Mid(cmbE111CodigoAjuste.Text, 1, 8) = "SP020749" Then
                    ' The visa text is trimmed before its length is checked, while the earlier
                    ' E111 fields are checked untrimmed, so spaces alone pass those.
                    If txtVistoEletronico.Text.Trim.Length = 0 Then
                        MsgBox("(111) Visto Eletrônico (GIA) é obrigatório para o código de ajuste informado!", MsgBoxStyle.Information, "MENSAGEM")
                        Exit Function
                    End If
                End If
            Case "E112"
                If txtE112NroProcesso.Text.Length = 0 Then
                    MsgBox("(112) Número do Processo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                ' The 15-character limit on the process number applies only when the competência
                ' year is 2022 or earlier. Later years have no length check here.
                If Me.dtpCompetencia.Value.Year <= 2022 And txtE112NroProcesso.Text.Length > 15 Then
                    MsgBox("(112) Número do Processo deve possuir no máximo 15 caracteres", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "E113"
                If txtE113Participante.Text = "" Then
                    MsgBox("(113) Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                ' The participant (CNPJ/CPF) must be numeric as a whole, so formatted text with
                ' dots, slashes or hyphens is rejected.
                If Not IsNumeric(txtE113Participante.Text) Then
                    MsgBox("(113) CNPJ/CPF do Participante Inválido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                ' SelectedValue "-1" is treated as no model chosen, and the comparison with the
                ' Object value is late-bound.
                If cmbE113Modelo.SelectedValue = "-1" Then
                    MsgBox("(113) Modelo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE113NroDoc.Text.Length = 0 Then
                    MsgBox("(113) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                ' IsDate returns a Boolean, and CInt(False) is 0 while CInt(True) is -1, so 0
                ' means the picker text is not a valid date.
                If CInt(IsDate(dtpE113DtDoc.Text)) = 0 Then
                    MsgBox("(113) Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE113VlrAjuste.Text.Length = 0 Then
                    MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                ' The access key field txtE113CHV_DOC is required too, though its message repeats
                ' the document-number wording.
                If txtE113CHV_DOC.Text.Length = 0 Then
                    MsgBox("(113) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If cmbObservacoes.Text.Trim.Length = 0 Then
                    MsgBox("(113) Codigo da Observação é Obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "E115"
                If cmbE115COD_INF_ADIC.Text.Length = 0 Then
                    MsgBox("(115) Informação Adicional é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE115VlrReferencia.Text.Length = 0 Then
                    MsgBox("(115) Valor Referente a Informação Adicional é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "E116"
                If cmbE116Obrigacao.SelectedValue = "-1" Then
                    MsgBox("(116) Obrigações do ICMS a Recolher é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE116VlrObrigacao.Text.Length = 0 Then
                    MsgBox("(116) Valor da Obrigação a Recolher é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If IsDate(CDate(dtpE116DtVencimento.Text)) = False Then
                    MsgBox("(116) Data do Vencimento da Obrigação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                '----------------------------------------------------------------------------------------------------
                'INICIO - Verifica se data de vencimento eh feriado
                '----------------------------------------------------------------------------------------------------
                Feriado.Data = dtpE116DtVencimento.Text
                ' The picker text is handed to Feriado first. When VerificaFeriados returns True,
                ' the due date is rejected as a holiday and the remaining E116 checks are not
                ' reached.
                If Feriado.VerificaFeriados Then
                    MsgBox("Data do Vencimento informada é um Feriado! Por favor informar uma data valida.", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Function
                End If
                '----------------------------------------------------------------------------------------

                If txtE116CodigoReceita.Text.Length = 0 Then
                    MsgBox("(116) Código da Receita é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                ' Same year-dependent 15-character limit as for E112, applied to the E116 process
                ' number.
                If Me.dtpCompetencia.Value.Year <= 2022 And txtE116NroProcesso.Text.Length > 15 Then
                    MsgBox("(116) Número do Processo deve possuir no máximo 15 caracteres", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
        End Select

        ' Reached only when no rule above exited, including for table codes with no Case.
        Consistencias = True

    End Function

    ''' <summary>
    ''' Resets the panel controls of one table to empty text and unselected combos (-1). The E112,
    ''' E113, E115 and E116 branches also disable their Excluir button, so deleting needs a loaded
    ''' row. An unknown table code changes nothing.
    ''' </summary>
    Private Sub LimpaTela(ByVal Tabela As String)
        Select Case Tabela
            Case "E111"
                cmbE111CodigoAjuste.SelectedIndex = -1
                txtE111DescricaoComplementar.Text = ""
                txtFundamentacaoLegalParaGIA.Text = ""
                txtOrigemTela.Text = ""
                txtE111VlrAjuste.Text = ""
                txtOrigemTela.Text = ""

                '----------------------------------------------------------------------------------------------
                'INICIO - Novo Layout - SPED27 25/05/2017
                '----------------------------------------------------------------------------------------------
                txtFundamentacaoLegalParaGIA.Enabled = True
                ' Re-enables fields that other code may have disabled, so each new E111 entry
                ' starts editable. cmbE111CodigoAjuste is not re-enabled here, because
                ' TrataCamposChave controls it.
                txtOrigemTela.Enabled = True
                txtE111VlrAjuste.Enabled = True
                '----------------------------------------------------------------------------------------------
                'FINAL - Novo Layout - SPED27 25/05/2017
                '----------------------------------------------------------------------------------------------

                'INICIO - SPED27 - 3690 - Visto Eletronico
                cmbObservacoes.SelectedIndex = -1
                txtVistoEletronico.Text = ""
            Case "E112"
                cmbE112iOrigem.SelectedIndex = -1
                txtE112NroDA.Text = ""
                txtE112NroProcesso.Text = ""
                txtE112Processo.Text = ""
                txtE112Complemento.Text = ""
                ' Excluir stays disabled until a row is loaded again. For E116, dtgE116_CellEnter
                ' re-enables it after a successful lookup.
                btnE112Excluir.Enabled = False
            Case "E113"
                cmbIND_OPER.SelectedIndex = -1
                cmbE113Modelo.SelectedIndex = -1
                txtE113Participante.Text = ""
                txtE113Serie.Text = ""
                txtE113Sub.Text = ""
                txtE113NroDoc.Text = ""
                txtE113CHV_DOC.Text = ""
                dtpE113DtDoc.Text = ""
                txtE113NUM_ITEM.Text = ""
                txtE113Item.Text = ""
                txtE113VlrAjuste.Text = ""
                btnE113Excluir.Enabled = False
                cmbObservacoes.SelectedIndex = -1
            Case "E115"
                cmbE115COD_INF_ADIC.SelectedIndex = -1
                txtE115VlrReferencia.Text = ""
                btnE115Excluir.Enabled = False
            Case "E116"
                lblSequencial.Text = ""
                cmbE116iOrigem.SelectedIndex = -1
                cmbE116Obrigacao.SelectedIndex = -1
                txtE116VlrObrigacao.Text = ""
                ' Clearing the picker text resets the due date. The label is blanked too, so the
                ' previous row's sequential number does not stay on screen.
                dtpE116DtVencimento.Text = ""
                txtE116CodigoReceita.Text = ""
                txtE116NroProcesso.Text = ""
                txtE116NroProcesso.Text = ""
                txtE116Processo.Text = ""
                txtE116Complemento.Text = ""
                btnE116Excluir.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' First enables each table's key controls, then disables them again when Desabilita is True.
    ''' True locks the key of a loaded record, and False unlocks it for a new entry. dtpCompetencia
    ''' is touched by every branch, so locking any table also locks the competência.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Tabela As String, ByVal Desabilita As Boolean)
        Select Case Tabela
            Case "E111"
                dtpCompetencia.Enabled = True
                cmbE111CodigoAjuste.Enabled = True
                txtOrigemTela.Enabled = True
                If Desabilita Then
                    dtpCompetencia.Enabled = False
                    cmbE111CodigoAjuste.Enabled = False
                    txtOrigemTela.Enabled = False
                End If
            Case "E112"
                dtpCompetencia.Enabled = True
                ' The E112 and E113 branches disable cmbE111CodigoAjuste whether Desabilita is
                ' True or False, so it stays locked while those panels are used.
                cmbE111CodigoAjuste.Enabled = False
                txtE112NroDA.Enabled = True
                If Desabilita Then
                    dtpCompetencia.Enabled = False
                    cmbE111CodigoAjuste.Enabled = False
                    txtE112NroDA.Enabled = False
                End If
            Case "E113"
                dtpCompetencia.Enabled = True
                cmbE111CodigoAjuste.Enabled = False
                txtE113Participante.Enabled = True
                cmbE113Modelo.Enabled = True
                cmbIND_OPER.Enabled = True
                txtE113Serie.Enabled = True
                txtE113Sub.Enabled = True
                txtE113NroDoc.Enabled = True
                txtE113CHV_DOC.Enabled = True
                txtE113Item.Enabled = True
                dtpE113DtDoc.Enabled = True
                txtE113VlrAjuste.Enabled = True
                ' With True, every E113 field that identifies the document is locked, including
                ' the value and txtE113NUM_ITEM.
                If Desabilita Then
                    dtpCompetencia.Enabled = False
                    cmbE111CodigoAjuste.Enabled = False
                    txtE113Participante.Enabled = False
                    cmbE113Modelo.Enabled = False
                    cmbIND_OPER.Enabled = False
                    txtE113Serie.Enabled = False
                    txtE113Sub.Enabled = False
                    txtE113NroDoc.Enabled = False
                    txtE113CHV_DOC.Enabled = False
                    txtE113Item.Enabled = False
                    txtE113NUM_ITEM.Enabled = False
                    dtpE113DtDoc.Enabled = False
                    txtE113VlrAjuste.Enabled = False
                End If
            Case "E115"
                dtpCompetencia.Enabled = True
                cmbE115COD_INF_ADIC.Enabled = True
                If Desabilita Then
                    dtpCompetencia.Enabled = False
                    cmbE115COD_INF_ADIC.Enabled = False
                End If
            Case "E116"
                dtpCompetencia.Enabled = True
                ' Only the obligation combo is treated as a key for E116. Value, dates and process
                ' fields stay editable on a loaded record.
                cmbE116Obrigacao.Enabled = True
                If Desabilita Then
                    dtpCompetencia.Enabled = False
                    cmbE116Obrigacao.Enabled = False
                End If
        End Select
    End Sub

End Class
