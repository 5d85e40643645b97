' Handles the E313 and E316 panels of the frmE311 form: saving, deleting, refreshing grids and
' loading a grid row into the edit controls. Most handlers build a fresh E311 object from the
' shared connection strings and CaixaEntrada, copy keys and values from the controls or the
' selected grid row into its properties, and call one of its database methods. The form-level Acao
' ("I" insert, "A" alter), set by a New button or by entering a grid cell, decides what Save does,
' so one of those must run before Save. E313 writes are followed by ReconstituiRegistroE311 and a
' refresh of both the E313 and E311 grids, while E316 writes refresh only their own grid.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Imports TORROREXFuncoes.TORROREXDataBase
Imports TORROREXFuncoes.TORROREXString


Partial Public Class frmE311
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The guards run in a fixed order: historical database, no open competência
    ''' (OperacaoProibida), Consistencias for E313, then user confirmation. Any one that fails
    ''' returns before an E311 object is built or the database is touched.
    ''' </summary>
    Private Sub btnE313Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE313Salvar.Click
        ' Only the exact string "S" blocks the action; any other value lets it through.
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("E313") Then
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oE311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oE311.REG = "E113"
        ' The month is formatted to two digits, so March becomes "03", while ANO takes the plain
        ' year number.
        oE311.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        oE311.ANO = Me.dtpCompetencia.Value.Year
        ' Only the first 8 characters of the adjustment combo text form the key, so "ABCD1234 -
        ' text" gives "ABCD1234"; shorter text is kept whole.
        oE311.COD_AJ_APUR = Mid(Me.cmbE311CodigoAjuste.Text, 1, 8)
        oE311.COD_PART = Me.txtE313Participante.Text
        ' The model code is the first two characters of the combo text, matching how CellEnter
        ' looks the item up again.
        oE311.COD_MOD = Mid(Me.cmbE313Modelo.Text, 1, 2)
        oE311.SER = Me.txtE313Serie.Text
        oE311.oSUB = Me.txtE313Sub.Text
        oE311.NUM_DOC = Me.txtE313NroDoc.Text
        oE311.DT_DOC = Me.dtpE313DtDoc.Text
        oE311.COD_ITEM = Mid(Me.txtE313Item.Text, 1, 60)
        ' Val reads the leading number of the text: "12a" gives 12, and empty or non-numeric text
        ' gives 0.
        oE311.NUM_ITEM = Val(Me.txtE313NUM_ITEM.Text)
        oE311.VL_AJ_ITEM = Me.txtE313VlrAjuste.Text
        ' IND_OPER is stored as the combo position in text form, so the first item gives "0" and
        ' the second "1"; with nothing selected it is "-1".
        oE311.IND_OPER = Me.cmbIND_OPER.SelectedIndex.ToString
        oE311.OrigemTela = Me.txtOrigemTela.Text.Trim()
        oE311.UF = Me.cmbE311UF.Text
        oE311.CHV_DOCe = txtCHV_DOCe.Text

        ' Any value of Acao other than "I" or "A" writes nothing, yet the reconstitution and
        ' refreshes below still run.
        If Acao = "I" Then
            ' A failed insert or alter only shows a message; control still goes on to rebuild
            ' E311.
            If Not oE311.IncluirRegistroE313(OrigemTela) Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If Not oE311.AlterarRegistroE313(OrigemTela) Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If
        ' Runs whether or not the write succeeded, using the form-level UF rather than the combo
        ' value. On failure it exits before the refreshes, leaving the panel enabled with its
        ' current values.
        If oE311.ReconstituiRegistroE311("", Mid(Me.cmbE311CodigoAjuste.Text, 1, 8), OrigemTela, UF) = False Then
            MsgBox("Reconstituição Não Efetuada do Registro E311! Refaça o Processamento!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        ' E313 is reloaded before E311 so both grids reflect the rebuilt data; the panel is then
        ' disabled and the key fields reset through TrataCamposChave.
        btnE313Refresh_Click(sender, e)
        btnE311Refresh_Click(sender, e)
        gpE313.Enabled = False
        TrataCamposChave("E313", False)

    End Sub
    ''' <summary>
    ''' Uses the same guard sequence as Save, but the keys to delete come from the selected grid
    ''' row, not from the edit controls.
    ''' </summary>
    Private Sub btnE313Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE313Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("E313") Then
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oE311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' With no selected row, only a message is shown, and the code falls through to the
        ' refreshes.
        If Me.dtgE313.SelectedRows.Count > 0 Then
            oE311.MES = Format(Me.dtpCompetencia.Value.Month, "00")
            oE311.ANO = Me.dtpCompetencia.Value.Year
            ' The row's own COD_AJ_APUR is used as the delete key, while the reconstitution below
            ' uses the code from the combo.
            oE311.COD_AJ_APUR = Me.dtgE313.SelectedRows(0).Cells("COD_AJ_APUR").Value.ToString
            oE311.COD_PART = Me.dtgE313.SelectedRows(0).Cells("COD_PART").Value.ToString
            oE311.COD_MOD = Me.dtgE313.SelectedRows(0).Cells("COD_MOD").Value.ToString
            oE311.SER = Me.dtgE313.SelectedRows(0).Cells("SER").Value.ToString
            oE311.oSUB = Me.dtgE313.SelectedRows(0).Cells("SUB").Value.ToString
            oE311.NUM_DOC = Me.dtgE313.SelectedRows(0).Cells("NUM_DOC").Value.ToString
            oE311.COD_ITEM = Me.dtgE313.SelectedRows(0).Cells("COD_ITEM").Value.ToString
            oE311.NUM_ITEM = Me.dtgE313.SelectedRows(0).Cells("NUM_ITEM").Value.ToString
            oE311.IND_OPER = Me.dtgE313.SelectedRows(0).Cells("IND_OPER").Value.ToString
            oE311.OrigemTela = Me.dtgE313.SelectedRows(0).Cells("OrigemTela").Value.ToString
            oE311.UF = Me.dtgE313.SelectedRows(0).Cells("UF").Value.ToString

            ' A failed delete only shows a message; reconstitution still runs afterwards.
            If Not oE311.ExcluirRegistroE313(False, OrigemTela) Then
                MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
            If oE311.ReconstituiRegistroE311("", Mid(Me.cmbE311CodigoAjuste.Text, 1, 8), OrigemTela, UF) = False Then
                MsgBox("Reconstituição Não Efetuada do Registro E311! Refaça o Processamento!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
        Else
            MsgBox("Nenhuma linha Selecionada para excluisao de E31E!!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        ' Reached after a successful or failed delete and when no row was selected; only a failed
        ' reconstitution skips it.
        btnE313Refresh_Click(sender, e)
        btnE311Refresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Clears the E313 panel, then fills the grid filtered by the adjustment code, OrigemTela text,
    ''' form-level UF and the competence month and year.
    ''' </summary>
    Private Sub btnE313Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE313Refresh.Click
        LimpaTela("E313")
        Dim oE311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oE311.COD_AJ_APUR = Mid(Me.cmbE311CodigoAjuste.Text, 1, 8)
        oE311.OrigemTela = Me.txtOrigemTela.Text.Trim()
        oE311.UF = UF
        oE311.PopulaGridE313(Me.dtgE313, Format(Me.dtpCompetencia.Value.Month, "00"), Me.dtpCompetencia.Value.Year, OrigemTela)
        ' Formatting is skipped when the query returns no rows.
        If dtgE313.RowCount > 0 Then
            FormataDataGridView(Me.dtgE313)
        End If
    End Sub

    ''' <summary>
    ''' Entering any data cell loads that row into the edit controls and switches to alter mode;
    ''' header cells have a row index of -1 and are ignored.
    ''' </summary>
    Private Sub dtg113_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE313.CellEnter
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        gpE313.Enabled = True
        ' Acao and the enabled panel are set before the select, so they remain even when
        ' SelectRegistroE313 returns False and the cleared controls stay empty.
        Acao = "A"
        LimpaTela("E313")
        Dim oE311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oE311.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        oE311.ANO = Me.dtpCompetencia.Value.Year
        oE311.COD_AJ_APUR = Mid(Me.cmbE311CodigoAjuste.Text, 1, 8)
        ' Key values come from the entered row, while month, year and adjustment code come from
        ' the form controls.
        oE311.COD_PART = dtgE313.Rows(e.RowIndex).Cells("COD_PART").Value.ToString
        oE311.COD_MOD = dtgE313.Rows(e.RowIndex).Cells("COD_MOD").Value.ToString
        oE311.SER = dtgE313.Rows(e.RowIndex).Cells("SER").Value.ToString
        oE311.oSUB = dtgE313.Rows(e.RowIndex).Cells("SUB").Value.ToString
        oE311.NUM_DOC = dtgE313.Rows(e.RowIndex).Cells("NUM_DOC").Value.ToString
        oE311.COD_ITEM = dtgE313.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString
        oE311.NUM_ITEM = dtgE313.Rows(e.RowIndex).Cells("NUM_ITEM").Value.ToString
        oE311.OrigemTela = Me.txtOrigemTela.Text.Trim()
        oE311.UF = Me.cmbE311UF.Text
        ' On success the object's properties hold the stored record, and the lines below copy them
        ' into the controls.
        If Not oE311.SelectRegistroE313(OrigemTela) Then
            Exit Sub
        End If
        Me.txtE313Participante.Text = oE311.COD_PART
        Me.txtE313Serie.Text = oE311.SER
        Me.txtE313Sub.Text = oE311.oSUB
        Me.txtE313NroDoc.Text = oE311.NUM_DOC
        Me.txtE313Item.Text = oE311.COD_ITEM
        Me.txtE313NUM_ITEM.Text = oE311.NUM_ITEM
        Me.dtpE313DtDoc.Text = oE311.DT_DOC
        Me.txtE313VlrAjuste.Text = oE311.VL_AJ_ITEM
        ' "0" maps to index 0 and any other value to 1.
        Me.cmbIND_OPER.SelectedIndex = CInt(IIf(oE311.IND_OPER = "0", 0, 1))
        Me.cmbE311UF.SelectedValue = oE311.UF
        '
        For i As Integer = 0 To Me.cmbE313Modelo.Items.Count - 1
            ' Picks the first model item whose two leading characters equal COD_MOD; with no match
            ' the selection is left as it was.
            If Mid(Me.cmbE313Modelo.Items(i).ToString, 1, 2) = oE311.COD_MOD Then
                Me.cmbE313Modelo.SelectedIndex = i
                Exit For
            End If
        Next
        ' This assignment is the one that stands: Val turns "0" into 0 and "1" into 1, and text
        ' with no leading digits gives 0.
        Me.cmbIND_OPER.SelectedIndex = CInt(Val(oE311.IND_OPER))
        btnE313Excluir.Enabled = True
        ' When fOrigemTela is true for the OrigemTela text, the E311 value and OrigemTela boxes
        ' are locked and Delete is disabled again, overriding the enabling just above.
        If fOrigemTela(Me.txtOrigemTela.Text) Then
            Me.txtE311VlrAjuste.Enabled = False
            Me.txtOrigemTela.Enabled = False
            btnE313Excluir.Enabled = False
        End If
        TrataCamposChave("E313", True)
    End Sub

    ''' <summary>
    ''' Only the historical-database guard runs here; the open-competência and consistency checks
    ''' wait for Save.
    ''' </summary>
    Private Sub btnE316Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE316Novo.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        Acao = "I"
        gpE316.Enabled = True
        LimpaTela("E316")
        Me.cmbE316Obrigacao.Focus()
        TrataCamposChave("E316", False)
    End Sub
    ''' <summary>
    ''' Follows the same guard order as the E313 Save, but no E311 reconstitution follows the write.
    ''' </summary>
    Private Sub btnE316Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE316Salvar.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("E316") Then
            Exit Sub
        End If

        If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oE311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oE311.REG = "E116"
        oE311.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        oE311.ANO = Me.dtpCompetencia.Value.Year
        ' The obligation code is the first three characters of the combo text, and IND_PROC below
        ' is the first character of the origin combo.
        oE311.COD_OR = Mid(Me.cmbE316Obrigacao.Text, 1, 3)
        oE311.VL_OR = Me.txtE316VlrObrigacao.Text
        oE311.DT_VCTO = Me.dtpE316DtVencimento.Text
        oE311.COD_REC = Me.txtE316CodigoReceita.Text
        oE311.NUM_PROC = Me.txtE316NroProcesso.Text
        oE311.IND_PROC = Mid(Me.cmbE316iOrigem.Text, 1, 1)
        oE311.PROCESSO = Me.txtE316Processo.Text
        oE311.TXT_COMPL = Me.txtE316Complemento.Text
        ' Sequencial comes from the label that CellEnter fills; for a new record it holds whatever
        ' LimpaTela left.
        oE311.Sequencial = Me.lblSequencial.Text.Trim()
        oE311.UF = Me.cmbE316UF.Text
        oE311.CHV_DOCe = txtCHV_DOCe.Text

        ' As with E313, an Acao other than "I" or "A" writes nothing, and a failed write only
        ' shows a message before the refresh.
        If Acao = "I" Then
            If Not oE311.IncluirRegistroE316 Then
                MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If Not oE311.AlterarRegistroE316 Then
                MsgBox("Alteração Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
            End If
        End If

        btnE316Refresh_Click(sender, e)
        gpE316.Enabled = False
        TrataCamposChave("E316", False)
    End Sub

    ''' <summary>
    ''' The row check comes after the guards and object creation, and the record is identified by
    ''' COD_OR and UF from the row together with the competence month and year.
    ''' </summary>
    Private Sub btnE316Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE316Excluir.Click
        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then
            MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias("E316") Then
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim oE311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oE311.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        oE311.ANO = Me.dtpCompetencia.Value.Year
        ' Unlike the E313 delete, a missing selection returns at once without refreshing the grid.
        If Me.dtgE316.SelectedRows.Count = 0 Then
            MsgBox("Nenhuma linha Selecionada para exclusão de E316!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        oE311.COD_OR = Me.dtgE316.SelectedRows(0).Cells("COD_OR").Value.ToString
        oE311.UF = Me.dtgE316.SelectedRows(0).Cells("UF").Value.ToString

        If Not oE311.ExcluirRegistroE316 Then
            MsgBox("Exclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
        End If

        btnE316Refresh_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Clears the E316 panel and reloads its grid for the competence month and year, which are
    ''' passed both as properties and as arguments. The E311 code, description and value are also
    ''' set on the object before the grid is filled.
    ''' </summary>
    Private Sub btnE316Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE316Refresh.Click
        LimpaTela("E316")
        Dim oE311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oE311.UF = UF
        oE311.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        oE311.ANO = Me.dtpCompetencia.Value.Year
        oE311.COD_AJ_APUR = Mid(Me.cmbE311CodigoAjuste.Text, 1, 8)
        oE311.DESCR_COMPL_AJ = Me.txtE311DescricaoComplementar.Text
        oE311.VL_AJ_APUR = Me.txtE311VlrAjuste.Text
        oE311.PopulaGridE316(Me.dtgE316, Format(Me.dtpCompetencia.Value.Month, "00"), Me.dtpCompetencia.Value.Year)
        ' Formatting is skipped when no rows come back.
        If dtgE316.RowCount > 0 Then
            FormataDataGridView(Me.dtgE316)
        End If
    End Sub

    ''' <summary>
    ''' Loads the entered E316 row into the edit controls and switches to alter mode; header cells
    ''' (row index -1) are ignored.
    ''' </summary>
    Private Sub dtgE316_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE316.CellEnter
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        gpE316.Enabled = True
        Acao = "A"
        LimpaTela("E316")
        Dim oE311 As E311 = New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oE311.MES = Format(Me.dtpCompetencia.Value.Month, "00")
        oE311.ANO = Me.dtpCompetencia.Value.Year
        oE311.COD_OR = Me.dtgE316.Rows(e.RowIndex).Cells("COD_OR").Value.ToString
        ' The UF here comes from the row, and is written to the E316 combo below, which Save
        ' sends back with the row to alter.
        oE311.UF = Me.dtgE316.Rows(e.RowIndex).Cells("UF").Value.ToString.Trim
        ' COD_OR, UF and Sequencial from the row, together with month and year, select the record
        ' to load.
        oE311.Sequencial = Me.dtgE316.Rows(e.RowIndex).Cells("Sequencial").Value.ToString
        If Not oE311.SelectRegistroE316 Then
            Exit Sub
        End If
        Me.lblSequencial.Text = oE311.Sequencial.Trim()
        Me.txtE316CodigoReceita.Text = oE311.COD_REC
        Me.dtpE316DtVencimento.Text = oE311.DT_VCTO
        Me.txtE316Complemento.Text = oE311.TXT_COMPL
        Me.txtE316NroProcesso.Text = oE311.NUM_PROC
        Me.txtE316Processo.Text = oE311.PROCESSO
        Me.txtE316VlrObrigacao.Text = oE311.VL_OR
        Me.cmbE316UF.SelectedValue = oE311.UF
        '
        For i As Integer = 0 To Me.cmbE316iOrigem.Items.Count - 1
            ' Selects the first origin item whose first character equals IND_PROC; with no match
            ' the selection is left unchanged.
            If Mid(Me.cmbE316iOrigem.Items(i).ToString, 1, 1) = oE311.IND_PROC Then
                Me.cmbE316iOrigem.SelectedIndex = i
                Exit For
            End If
        Next
        For i As Integer = 0 To Me.cmbE316Obrigacao.Items.Count - 1
            ' Matches obligation items on their first three characters, the same slice Save stores
            ' in COD_OR.
            If Mid(Me.cmbE316Obrigacao.Items(i).ToString, 1, 3) = oE311.COD_OR Then
                Me.cmbE316Obrigacao.SelectedIndex = i
                Exit For
            End If
        Next
        btnE316Excluir.Enabled = True
        TrataCamposChave("E316", True)
    End Sub

    ''' <summary>
    ''' Chooses header texts and number formats by the grid's Name, then applies shared sizing and
    ''' read-only settings. A grid with another name gets only the shared settings. Each column
    ''' named in its case must exist, since a missing name returns Nothing and the property access
    ''' then throws.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            Select Case .Name
                Case "dtgE311"
                    .Columns("COD_AJ_APUR").HeaderText = "Código Ajuste"
                    .Columns("OrigemTela").HeaderText = "Código Descrição"
                    .Columns("VL_AJ_APUR").HeaderText = "Valor Ajuste"
                    ' The pattern groups thousands and keeps two decimals in the current culture,
                    ' so 1234567.5 shows as 1,234,567.50 under en-US.
                    .Columns("VL_AJ_APUR").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_AJ_APUR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case "dtgE312"
                    .Columns("NUM_DA").HeaderText = "Número DA"
                    .Columns("NUM_PROC").HeaderText = "Número Processo"
                    .Columns("PROCESSO").HeaderText = "Processo"
                Case "dtgE313"
                    .Columns("COD_PART").HeaderText = "Código Participante"
                    .Columns("COD_MOD").HeaderText = "Código Modelo"
                    .Columns("NUM_DOC").HeaderText = "Número Documento"
                    .Columns("DT_DOC").HeaderText = "Data Documento"
                    .Columns("VL_AJ_ITEM").HeaderText = "Valor Ajuste"
                    .Columns("VL_AJ_ITEM").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_AJ_ITEM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Case "dtgE315"
                    .Columns("COD_INF_ADIC").HeaderText = "Código Informação"
                    .Columns("VL_INF_ADIC").HeaderText = "Valor Informação"
                Case "dtgE316"
                    .Columns("COD_OR").HeaderText = "Código Obrigação"
                    .Columns("VL_OR").HeaderText = "Valor Obrigação"
                    .Columns("VL_OR").DefaultCellStyle.Format = "###,###,##0.00"
                    .Columns("VL_OR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("DT_VCTO").HeaderText = "Data Vencimento"
                    .Columns("NUM_PROC").HeaderText = "Número Processo"
            End Select
        End With

        Dim i As Integer
        ' The last column fills the leftover width and the rest size to their displayed cells; a
        ' grid with no columns skips the loop.
        For i = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        ' Null cells show as empty text instead of a null placeholder.
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        ' Alternate rows get a light blue background to make them easier to tell apart.
        Dim alternatingRowsDefaultCellStyle As New DataGridViewCellStyle()
        alternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        dgv.AlternatingRowsDefaultCellStyle = alternatingRowsDefaultCellStyle
        ' Single full-row selection makes SelectedRows(0) the one row the Delete handlers read.
        dgv.MultiSelect = False
        dgv.ReadOnly = True
        dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub

End Class
