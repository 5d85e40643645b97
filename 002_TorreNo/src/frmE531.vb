''' <summary>
''' Windows form that lists, adds, changes and deletes E531 records belonging to one parent
''' adjustment (COD_AJ, IND_AJ, NUM_DOC) in the month and year held in Mes and ANO, all of which the
''' caller sets before the form loads. Each action builds a fresh E531 object from the four
''' connection strings, copies the parent key and the screen fields into it and calls one of its
''' methods. Acao ties the steps together: New sets "I", entering a grid row loads that record and
''' sets "A", and Save picks insert or update from it. Save and Delete both finish by reloading the
''' grid through the Refresh handler.
''' </summary>
Public Class frmE531

#Region "Variáveis Form"

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date
    Public CompetenciaHerdada As String = ""
    ''' <summary>
    ''' Holding "S" blocks New, Save and Delete with a message; Refresh and row selection still
    ''' work.
    ''' </summary>
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    ''' <summary>
    ''' When True, Save and Delete stop with a message before any validation runs.
    ''' </summary>
    Public OperacaoProibida As Boolean = False
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    ''' <summary>
    ''' "I" or "A"; if Save runs with any other value, nothing is written but the grid is still
    ''' reloaded.
    ''' </summary>
    Public Acao As String = ""
    Public UF As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public SPEDX As String = ""
    Public TSPED As String = ""
    Public GGETX As String = ""

    Dim StatusCorrente As String = ""
    Dim StatusCorrenteFederal As String = ""

    ''' <summary>
    ''' ANO, Mes and the three fields below form the parent key copied into every E531 object this
    ''' form creates, so they must be set before Load.
    ''' </summary>
    Public ANO As String = ""
    Public Mes As String = ""
    Public IND_AJ As String = ""
    Public COD_AJ As String = ""
    Public NUM_DOC As String = ""


#End Region

#Region "Botões Incluir/Alterar/Excluir/Atualizar"

    Private Sub btnE531Novo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE531Novo.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
        Else
            ' LimpaTela also disables Delete, so a new record cannot be deleted until it is saved
            ' and selected again from the grid.
            Acao = "I"
            gpE531.Enabled = True
            LimpaTela()
            txtE531Participante.Focus()
            ' False unlocks every field, including the key fields that stay locked while an
            ' existing row is shown.
            TrataCamposChave(False)
        End If

    End Sub
    Private Sub btnE531Salvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE531Salvar.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
        Else
            If OperacaoProibida = True Then
                MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            Else
                ' Validation runs before the confirmation prompt, so the user is only asked once
                ' every required field is filled.
                If Consistencias() = False Then Exit Sub
                If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

                Dim Base As New E531(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                Base.Mes = Mes
                Base.Ano = ANO
                Base.COD_AJ = COD_AJ
                Base.IND_AJ = IND_AJ
                Base.NUM_DOC = NUM_DOC
                Base.E531_COD_PART = txtE531Participante.Text
                ' Keeps only the code prefix of the combo text, e.g. "55- Nota Fiscal Eletrônica"
                ' gives "55".
                Base.E531_COD_MOD = Mid(cmbE531Modelo.Text, 1, 2)
                Base.E531_SER = txtE531Serie.Text
                Base.E531_SUB = txtE531Sub.Text
                Base.E531_NUM_DOC = txtE531NroDoc.Text
                Base.E531_CHV_DOC = txtE531CHV_DOC.Text
                Base.E531_DT_DOC = dtpE531DtDoc.Text
                ' The item code is cut to its first 60 characters before it is stored.
                Base.E531_COD_ITEM = Mid(txtE531Item.Text, 1, 60)
                ' Val reads leading digits only, so "12" gives 12, "3a" gives 3 and an empty box
                ' gives 0.
                Base.E531_NUM_ITEM = Val(txtE531NUM_ITEM.Text)
                Base.E531_VL_AJ_ITEM = txtE531VlrAjuste.Text
                ' Consistencias has already rejected index -1, so this is "0" or "1".
                Base.E531_IND_OPER = cmbIND_OPER.SelectedIndex.ToString

                Try
                    If Acao = "I" Then
                        Base.IncluirRegistroE531()
                    ElseIf Acao = "A" Then
                        Base.AlterarRegistroE531()
                    End If
                Catch ex As Exception
                    ' On failure the sub returns before the refresh, leaving the group enabled and
                    ' the typed values in place for correction.
                    MsgBox("Reconstituição Não Efetuada do Registro E531! Refaça o Processamento!" & vbCrLf & " Erro ao Incluir: Nota E/OU Item não Existente", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                    Exit Sub
                End Try
                ' Refresh clears the fields and reloads the grid, so the saved row appears with
                ' the others.
                btnE531Refresh_Click(sender, e)
                gpE531.Enabled = False
                TrataCamposChave(True)
            End If
        End If

    End Sub
    Private Sub btnE531Excluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE531Excluir.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
        Else
            If OperacaoProibida = True Then
                MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
                Exit Sub
            Else
                ' Delete requires the same full validation as Save, so every field must still hold
                ' a valid value.
                If Consistencias() = False Then Exit Sub
                If MsgBox("Deseja Excluir o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub

                Dim Base As New E531(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                Base.Mes = Mes
                Base.Ano = ANO
                Base.COD_AJ = COD_AJ
                Base.IND_AJ = IND_AJ
                Base.NUM_DOC = NUM_DOC
                Base.E531_COD_PART = txtE531Participante.Text
                Base.E531_COD_MOD = (Mid(cmbE531Modelo.Text, 1, 2))
                Base.E531_SER = txtE531Serie.Text
                Base.E531_SUB = txtE531Sub.Text
                Base.E531_NUM_DOC = txtE531NroDoc.Text
                Base.E531_CHV_DOC = txtE531CHV_DOC.Text
                ' Unlike Save, the item code is not truncated and the item number is passed as the
                ' raw text rather than through Val.
                Base.E531_COD_ITEM = txtE531Item.Text
                Base.E531_NUM_ITEM = Me.txtE531NUM_ITEM.Text
                Base.E531_IND_OPER = Me.cmbIND_OPER.SelectedIndex.ToString

                Try
                    Base.ExcluirRegistroE531(False)
                Catch ex As Exception
                    MsgBox("Reconstituição Não Efetuada do Registro E531! Refaça o Processamento!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
                End Try
                ' The grid is reloaded even when the delete raised an error, since the Catch does
                ' not exit.
                btnE531Refresh_Click(sender, e)
            End If
        End If

    End Sub
    Private Sub btnE531Refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE531Refresh.Click

        ' Clearing first means the edit fields are always empty after a reload, whichever row the
        ' grid selects.
        LimpaTela()
        Dim Base As New E531(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Base.COD_AJ = COD_AJ
        Base.IND_AJ = IND_AJ
        Base.NUM_DOC = NUM_DOC
        ' Only rows for the parent key set above and the given month and year are loaded.
        Base.PopulaGridE531(dtgE531, Mes, ANO)

        ' Formatting looks columns up by name, so it is skipped when no rows were returned.
        If dtgE531.RowCount > 0 Then
            FormataDataGridView(dtgE531)
        End If

    End Sub

#End Region

#Region "Rotinas Extras"

    ''' <summary>
    ''' Besides emptying every input, this disables Delete; only a successful row load turns it back
    ''' on.
    ''' </summary>
    Private Sub LimpaTela()

        Me.cmbIND_OPER.SelectedIndex = -1
        Me.cmbE531Modelo.SelectedIndex = -1
        Me.txtE531Participante.Text = ""
        Me.txtE531Serie.Text = ""
        Me.txtE531Sub.Text = ""
        Me.txtE531NroDoc.Text = ""
        Me.txtE531CHV_DOC.Text = ""
        Me.dtpE531DtDoc.Text = ""
        Me.txtE531NUM_ITEM.Text = ""
        Me.txtE531Item.Text = ""
        Me.txtE531VlrAjuste.Text = ""
        btnE531Excluir.Enabled = False

    End Sub
    ''' <summary>
    ''' Every field is first enabled and then all are disabled when Desabilita is True, so the call
    ''' always leaves all fields in the same state.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)

        Me.txtE531Participante.Enabled = True
        Me.cmbE531Modelo.Enabled = True
        Me.cmbIND_OPER.Enabled = True
        Me.txtE531Serie.Enabled = True
        Me.txtE531Sub.Enabled = True
        Me.txtE531NroDoc.Enabled = True
        Me.txtE531CHV_DOC.Enabled = True
        Me.txtE531Item.Enabled = True
        Me.txtE531NUM_ITEM.Enabled = True
        Me.dtpE531DtDoc.Enabled = True
        Me.txtE531VlrAjuste.Enabled = True

        If Desabilita = True Then
            Me.txtE531Participante.Enabled = False
            Me.cmbE531Modelo.Enabled = False
            Me.cmbIND_OPER.Enabled = False
            Me.txtE531Serie.Enabled = False
            Me.txtE531Sub.Enabled = False
            Me.txtE531NroDoc.Enabled = False
            Me.txtE531CHV_DOC.Enabled = False
            Me.txtE531Item.Enabled = False
            Me.txtE531NUM_ITEM.Enabled = False
            Me.dtpE531DtDoc.Enabled = False
            Me.txtE531VlrAjuste.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows its message and returns False; True
    ''' is set only after every check passes.
    ''' </summary>
    Private Function Consistencias() As Boolean

        Consistencias = False
        If txtE531Participante.Text = "" Then
            MsgBox("Participante é obrigatório", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If
        ' Only values that parse as numbers pass, so "12345678000190" is accepted but a value
        ' containing "/" is rejected.
        If Not IsNumeric(txtE531Participante.Text) Then
            MsgBox("CNPJ/CPF do Participante Inválido", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If
        If cmbE531Modelo.SelectedIndex = -1 Then
            MsgBox("Modelo é obrigatório", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If
        If cmbIND_OPER.SelectedIndex = -1 Then
            MsgBox("Indicador da Operação é obrigatório", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If
        If txtE531NroDoc.Text.Length = 0 Then
            MsgBox("Número do Documento é obrigatório", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If
        ' VB's True is -1, so -IsDate gives 1 for a valid date and 0 otherwise, and this branch
        ' runs only when the text is not a date.
        If -IsDate(dtpE531DtDoc.Text) = 0 Then
            MsgBox("Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If
        If txtE531VlrAjuste.Text.Length = 0 Then
            MsgBox("Valor do Ajuste é obrigatório", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If
        ' The document key is required only for model "55"; model "01" may leave it blank.
        If txtE531CHV_DOC.Text.Length = 0 And Mid(cmbE531Modelo.Text, 1, 2) = "55" Then
            MsgBox("Chave do Documento é obrigatório", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "MENSAGEM")
            Exit Function
        End If

        Consistencias = True

    End Function
    ''' <summary>
    ''' Expects columns with these E531_ names in the grid's data, so a result missing any of them
    ''' would fail here.
    ''' </summary>
    Private Sub FormataDataGridView(ByRef dgv As System.Windows.Forms.DataGridView)

        dgv.Columns("E531_COD_PART").HeaderText = "Código Participante"
        dgv.Columns("E531_COD_MOD").HeaderText = "Código Modelo"
        dgv.Columns("E531_NUM_DOC").HeaderText = "Número Documento"
        dgv.Columns("E531_SER").HeaderText = "Série"
        dgv.Columns("E531_DT_DOC").HeaderText = "Data Documento"
        dgv.Columns("E531_VL_AJ_ITEM").HeaderText = "Valor Ajuste"
        ' A value of 1234.5 is shown as 1,234.50, using the group and decimal separators of the
        ' current culture.
        dgv.Columns("E531_VL_AJ_ITEM").DefaultCellStyle.Format = "###,###,##0.00"
        dgv.Columns("E531_VL_AJ_ITEM").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Every column sizes to its displayed cells except the last, which fills the remaining
        ' width.
        For i As Integer = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next
        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToDeleteRows = False
        dgv.AllowUserToResizeColumns = True
        dgv.AllowUserToResizeRows = False
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.FromArgb(CType((CType(216, Byte)), Integer), CType((CType(228, Byte)), Integer), CType((CType(248, Byte)), Integer))
        dgv.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        dgv.MultiSelect = False
        ' The grid is read-only; edits go through the fields above and the Save button.
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.RowHeadersVisible = False

    End Sub

#End Region

#Region "REGISTRO - CARGA INICIAL"

    ''' <summary>
    ''' Each model entry starts with its two-character code, which Save, Delete and row loading
    ''' extract with Mid.
    ''' </summary>
    Private Sub frmE531_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbE531Modelo.Items.Clear()
        cmbE531Modelo.Items.Add("01- Nota Fiscal")
        cmbE531Modelo.Items.Add("55- Nota Fiscal Eletrônica")
        ' Fields stay locked until the user presses New or selects a row.
        Me.TrataCamposChave(True)
        ' The refresh handler does not use its sender or event arguments, so Nothing is passed.
        btnE531Refresh_Click(Nothing, Nothing)

    End Sub
    Private Sub dtgE531_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE531.CellEnter

        ' A negative row index is a header cell, which holds no record.
        If e.RowIndex < 0 Then Exit Sub
        dtgE531.Enabled = True
        ' Acao is set before the load so that a later Save updates this record instead of
        ' inserting one.
        Acao = "A"
        LimpaTela()

        Dim Base As New E531(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Base.COD_AJ = COD_AJ
        Base.IND_AJ = IND_AJ
        Base.NUM_DOC = NUM_DOC
        Base.Mes = Mes
        Base.Ano = ANO
        ' The key read from the grid is participant, model, series, document number, item code and
        ' item number; a null cell in any of these would throw on ToString.
        Base.E531_COD_PART = dtgE531.Rows(e.RowIndex).Cells("E531_COD_PART").Value.ToString
        Base.E531_COD_MOD = dtgE531.Rows(e.RowIndex).Cells("E531_COD_MOD").Value.ToString
        Base.E531_SER = dtgE531.Rows(e.RowIndex).Cells("E531_SER").Value.ToString
        Base.E531_NUM_DOC = dtgE531.Rows(e.RowIndex).Cells("E531_NUM_DOC").Value.ToString
        Base.E531_COD_ITEM = dtgE531.Rows(e.RowIndex).Cells("E531_COD_ITEM").Value.ToString
        Base.E531_NUM_ITEM = dtgE531.Rows(e.RowIndex).Cells("E531_NUM_ITEM").Value.ToString

        ' If no record matches, the fields stay cleared and Delete stays disabled from LimpaTela.
        If Not Base.SelectRegistroE531 Then
            Exit Sub
        End If

        txtE531Participante.Text = Base.E531_COD_PART
        txtE531Serie.Text = Base.E531_SER
        txtE531Sub.Text = Base.E531_SUB
        txtE531NroDoc.Text = Base.E531_NUM_DOC
        txtE531CHV_DOC.Text = Base.E531_CHV_DOC
        txtE531Item.Text = Base.E531_COD_ITEM
        txtE531NUM_ITEM.Text = Base.E531_NUM_ITEM
        dtpE531DtDoc.Text = Base.E531_DT_DOC
        txtE531VlrAjuste.Text = Base.E531_VL_AJ_ITEM
        ' "0" selects the first indicator and any other value selects the second.
        Me.cmbIND_OPER.SelectedIndex = IIf(Base.E531_IND_OPER = "0", 0, 1)

        ' Finds the combo entry whose two-character prefix equals the stored model; with no match
        ' the combo stays unselected.
        For i As Integer = 0 To cmbE531Modelo.Items.Count - 1
            If Mid(cmbE531Modelo.Items(i).ToString, 1, 2) = Base.E531_COD_MOD Then
                cmbE531Modelo.SelectedIndex = i
                Exit For
            End If
        Next

        ' Delete is enabled only here, after a row has loaded, and the fields are locked so the
        ' loaded values are shown read-only.
        btnE531Excluir.Enabled = True
        TrataCamposChave(True)

    End Sub

#End Region

End Class
