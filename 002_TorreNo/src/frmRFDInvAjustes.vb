' Lists and maintains the inventory adjustment entries of one monthly period for the box held in
' CaixaEntrada, handing every query and write to RFDInvCalculo. Picking a period sets Ano and Mes
' and clears the screen. Refresh fills the grid for that period and the two filter combos.
' Entering a row copies its fields and its Sequencial into the edit boxes, so Editar, Salvar and
' Excluir act on that row, while Novo clears Sequencial for a fresh entry. Salvar validates the
' entry, turns signed amounts into a type flag plus magnitudes, saves, reruns the period
' calculation and then refreshes.
Imports TORROREXFuncoes

Public Class frmRFDInvAjustes


#Region "Variaveis"

    ''' <summary>
    ''' Used here for MyVal, which turns the quantity and value text into numbers for validation and
    ''' formatting.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes()

    ''' <summary>
    ''' Ano and Mes hold the selected period as "yyyy" and "MM" text. They are written only in
    ''' txtCompetencia_ValueChanged and are passed to every RFDInvCalculo call.
    ''' </summary>
    Dim Ano As String = ""
    Dim Mes As String = ""
    Dim TipoES As String = ""

    ''' <summary>
    ''' Key of the grid row last entered. It is passed to SalvarAjuste and ExcluirAjuste and is
    ''' emptied by Novo and by a period change.
    ''' </summary>
    Dim Sequencial As String = ""

    ''' <summary>
    ''' Public, so it can be set from outside the form. Every RFDInvCalculo call receives it to
    ''' scope the data.
    ''' </summary>
    Public CaixaEntrada As String = ""

#End Region


#Region "Tela"

    Private Sub frmRFDInvEditar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.cmbOpcaoProdutos.Items.Clear()
        Me.cmbOpcaoProdutos.Items.Add("<todos>")
        Me.cmbOpcaoProdutos.Items.Add("Existentes no Cadastro")
        Me.cmbOpcaoProdutos.Items.Add("Inexistentes no Cadastro")
        Me.cmbOpcaoProdutos.SelectedIndex = 0

        Me.cmbOperacao.Items.Clear()
        Me.cmbOperacao.Items.Add("<todos>")
        Me.cmbOperacao.Items.Add("Entradas")
        Me.cmbOperacao.Items.Add("Saidas")
        Me.cmbOperacao.SelectedIndex = 0

        ' Formatting to "MM/yyyy" and parsing back keeps only the month and year of today, and
        ' setting the value can raise ValueChanged.
        Me.txtCompetencia.Value = CDate(Format(Now, "MM/yyyy"))

        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Close ends the form. Dispose then frees it, so the instance cannot be shown again.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub LimpaTela()

        Me.txtCOD_ITEM.Text = ""
        Me.txtQTD_Ajustes.Text = ""
        Me.txtVAL_Ajustes.Text = ""
        Me.txtHistorico.Text = ""

        Me.txtCOD_ITEM.Enabled = False
        Me.txtQTD_Ajustes.Enabled = False
        Me.txtVAL_Ajustes.Enabled = False
        Me.txtHistorico.Enabled = False

        ' Dropping the columns as well as the source lets PopulaGridAjustes rebuild the columns on
        ' each refresh.
        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.Columns.Clear()

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' Asks before discarding edits when the Save button's Tag is "PENDENTE". Answering No
        ' leaves the screen untouched.
        If btnSalvar.Tag = "PENDENTE" Then
            If MsgBox("Existem Alterações Não Efetivadas. Deseja Descarta-las ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
                Exit Sub
            End If
        End If

        Me.LimpaTela()

        Me.btnSalvar.Enabled = False
        Me.btnEditar.Enabled = False
        Me.btnExcluir.Enabled = False

        With (New RFDInvCalculo)
            .PopulaGridAjustes(Me.DataGridView1, CaixaEntrada, Ano, Mes, Me.cmbOpcaoProdutos.Text, Me.cmbOperacao.Text)
        End With

        ' Edit and Delete are enabled only when the query returned rows, since both rely on a
        ' selected row's Sequencial.
        If Me.DataGridView1.Rows.Count > 0 Then
            Me.FormataDataGrid()
            btnEditar.Enabled = True
            btnExcluir.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Looks up the columns by name, so the grid must expose COD_ITEM, QTD_Ajustes, VAL_Ajustes,
    ''' Historico and Sequencial. A missing one makes the lookup return Nothing and the property set
    ''' throw.
    ''' </summary>
    Private Sub FormataDataGrid()

        Me.DataGridView1.Columns("COD_ITEM").HeaderText = "Produto"
        Me.DataGridView1.Columns("COD_ITEM").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.DataGridView1.Columns("QTD_Ajustes").HeaderText = "Quantidade"
        Me.DataGridView1.Columns("QTD_Ajustes").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.DataGridView1.Columns("VAL_Ajustes").HeaderText = "Valor do Ajuste"
        Me.DataGridView1.Columns("VAL_Ajustes").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.DataGridView1.Columns("Historico").HeaderText = "Historico"
        Me.DataGridView1.Columns("Historico").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.DataGridView1.Columns("Sequencial").Visible = False

        Me.DataGridView1.DefaultCellStyle.NullValue = ""

        ' Every column, the last included, is sized to its displayed cells.
        For i As Integer = 0 To Me.DataGridView1.ColumnCount - 1
            If i = Me.DataGridView1.ColumnCount - 1 Then
                Me.DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Else
                Me.DataGridView1.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        With Me.DataGridView1
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False

            Dim oStiloAlternado As New DataGridViewCellStyle()
            oStiloAlternado.BackColor = Color.FromArgb(216, 228, 248)
            .AlternatingRowsDefaultCellStyle = oStiloAlternado

            .MultiSelect = False
            ' The grid is read-only, so all edits go through the text boxes below it.
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = True

        End With


    End Sub

    ''' <summary>
    ''' Changing the period invalidates the listed rows and any selected Sequencial, so the screen
    ''' is cleared and every action stays disabled until the next refresh.
    ''' </summary>
    Private Sub txtCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged

        LimpaTela()

        Sequencial = ""
        Me.btnSalvar.Enabled = False
        Me.btnEditar.Enabled = False
        Me.btnExcluir.Enabled = False

        Ano = Format(Me.txtCompetencia.Value.Year, "0000")
        Mes = Format(Me.txtCompetencia.Value.Month, "00")

    End Sub

    Private Sub txtCodItem_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCOD_ITEM.Leave

        ' Only warns when the product has no movement in the period and does not clear the code,
        ' so saving can still proceed.
        If Me.txtCOD_ITEM.Text.Length > 0 Then

            Dim RFDInvCalculo As New RFDInvCalculo

            If Not RFDInvCalculo.SelectCod_ItemAjuste(CaixaEntrada, Ano, Mes, Me.txtCOD_ITEM.Text) Then
                MsgBox("Produto não Existente no Movimento!! (" & Mes & "/" & Ano & ")", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

        End If

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click

        ' Writes are refused on the historical database and on a closed period, as
        ' VerificaStatusMovimento returning True stops the save.
        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        Dim RFDInvCalculo As New RFDInvCalculo

        Dim Cn As New OleDb.OleDbConnection
        Dim Cmd As New OleDb.OleDbCommand

        If RFDInvCalculo.VerificaStatusMovimento(CaixaEntrada, Ano, Mes) Then
            MsgBox("Competência ja esta fechada! Não é possivel realizar Ajustes.", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not Consistencias() Then
            Exit Sub
        End If

        Dim TipoLanc As String
        TipoLanc = ""

        Dim SVAL_Ajustes As String = Format(Funcoes.MyVal(txtVAL_Ajustes.Text), "#0.00")
        Dim SQTD_Ajustes As String = Format(Funcoes.MyVal(txtQTD_Ajustes.Text), "#0.000")

        ' The strings are compared as numbers. A negative quantity or value makes the whole entry
        ' an "S" type, and each negative part is stored as its magnitude. For example, quantity -5
        ' and value 100 give TipoLanc "S", quantity 5 and value 100 with two decimals, while 5 and
        ' 100 give "E".
        If SVAL_Ajustes < 0 Or SQTD_Ajustes < 0 Then
            TipoLanc = "S"

            If SVAL_Ajustes < 0 Then
                SVAL_Ajustes = Format(Funcoes.MyVal(txtVAL_Ajustes.Text), "#0.00") * -1
            End If

            If SQTD_Ajustes < 0 Then
                SQTD_Ajustes = Format(Funcoes.MyVal(txtQTD_Ajustes.Text), "#0.000") * -1
            End If

        Else
            TipoLanc = "E"

        End If

        ' The final argument "A" is passed to SalvarAjuste with each save. The period is
        ' recalculated only after a successful save.
        If Not RFDInvCalculo.SalvarAjuste(CaixaEntrada, Ano, Mes, Sequencial, txtCOD_ITEM.Text, SQTD_Ajustes, SVAL_Ajustes, txtHistorico.Text, TipoLanc, "A") Then
            MsgBox("Ajuste Não Realizado!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If Not RFDInvCalculo.ExecutarCalculo(CaixaEntrada, Ano, Mes) Then
            MsgBox("Processamento Interrompido", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If

        If Cn.State = ConnectionState.Open Then
            Cn.Close()
        End If

        MsgBox("Ajuste Salvo Com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
        btnRefresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Checks run in order and only the first failure is shown. Negative amounts pass, because only
    ''' zero is rejected, and the sign is read later in btnSalvar_Click.
    ''' </summary>
    Private Function Consistencias() As Boolean

        Dim Result As Boolean = False

        If Me.txtCOD_ITEM.Text.Length = 0 Then
            MsgBox("Código do Produto em branco!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf Funcoes.MyVal(txtQTD_Ajustes.Text) = 0 Then
            MsgBox("Quantidade Não Pode Ser Zero!", MsgBoxStyle.Exclamation, "MENSAGEM")
        ElseIf Funcoes.MyVal(txtVAL_Ajustes.Text) = 0 Then
            MsgBox("Valor Não Pode Ser Zero!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            Result = True
        End If

        Return Result

    End Function

    ''' <summary>
    ''' Copies the entered row into the boxes and records its Sequencial, which fixes which entry
    ''' Edit and Delete act on.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

        If Me.DataGridView1.Rows.Count > 0 Then

            Sequencial = Me.DataGridView1.Rows(e.RowIndex).Cells("Sequencial").Value.ToString
            Me.txtCOD_ITEM.Text = Me.DataGridView1.Rows(e.RowIndex).Cells("COD_ITEM").Value.ToString
            Me.txtQTD_Ajustes.Text = Me.DataGridView1.Rows(e.RowIndex).Cells("QTD_Ajustes").Value.ToString
            Me.txtVAL_Ajustes.Text = Me.DataGridView1.Rows(e.RowIndex).Cells("VAL_Ajustes").Value.ToString
            Me.txtHistorico.Text = Me.DataGridView1.Rows(e.RowIndex).Cells("Historico").Value.ToString

        End If

    End Sub

    ''' <summary>
    ''' Clearing Sequencial stops the save from being tied to the last row entered. The product code
    ''' is enabled only here, so an edit cannot change it.
    ''' </summary>
    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click


        Me.txtCOD_ITEM.Text = ""
        Me.txtQTD_Ajustes.Text = ""
        Me.txtVAL_Ajustes.Text = ""
        Me.txtHistorico.Text = ""

        Me.txtCOD_ITEM.Enabled = True
        Me.txtQTD_Ajustes.Enabled = True
        Me.txtVAL_Ajustes.Enabled = True
        Me.txtHistorico.Enabled = True

        Me.txtCOD_ITEM.Focus()

        Sequencial = ""

        Me.btnEditar.Enabled = False
        Me.btnExcluir.Enabled = False
        Me.btnSalvar.Enabled = True

    End Sub

    ''' <summary>
    ''' Unlocks only quantity, value and history. The product and Sequencial of the selected row
    ''' stay as they were for the save.
    ''' </summary>
    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        btnEditar.Enabled = False
        btnExcluir.Enabled = False
        btnSalvar.Enabled = True

        Me.txtQTD_Ajustes.Enabled = True
        Me.txtVAL_Ajustes.Enabled = True
        Me.txtHistorico.Enabled = True
        Me.txtQTD_Ajustes.Focus()

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        If My.Settings.EstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        If MsgBox("Deseja Excluir o Lançamento Selecionado?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = vbNo Then
            Exit Sub
        End If

        Dim RFDInvCalculo As New RFDInvCalculo

        ' Deletes the entry whose Sequencial was captured by the last RowEnter, after the user
        ' confirms. The grid is then reloaded.
        If Not RFDInvCalculo.ExcluirAjuste(CaixaEntrada, Ano, Mes, Sequencial) Then
            MsgBox("Exclusão Não Realizada!", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If

        MsgBox("Exclusão Realizada com Sucesso!", MsgBoxStyle.Exclamation, "MENSAGEM")
        btnRefresh_Click(sender, e)

    End Sub

#End Region

End Class
