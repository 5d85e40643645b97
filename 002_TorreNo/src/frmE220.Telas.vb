''' <summary>
''' The screen helpers of frmE220 that its handlers call (LimpaTela, TrataCamposChave, Consistencias,
''' FormataDataGridView) and the handlers of the E250 section, the UF and code combos, the competence
''' and the participant fields.
''' </summary>
Partial Public Class frmE220

    Private Sub FormataDataGridView(ByRef dgv As DataGridView)
        With dgv
            Select Case .Name
                Case "dtgE220"
                    Cabecalho(dgv, "COD_AJ_APUR", "Código Ajuste")
                    Cabecalho(dgv, "DESCR_COMPL_AJ", "Descrição Complementar")
                    Cabecalho(dgv, "VL_AJ_APUR", "Valor Ajuste", True)
                Case "dtgE230"
                    Cabecalho(dgv, "NUM_DA", "Número DA")
                    Cabecalho(dgv, "NUM_PROC", "Número Processo")
                    Cabecalho(dgv, "PROCESSO", "Processo")
                Case "dtgE240"
                    Cabecalho(dgv, "COD_PART", "Código Participante")
                    Cabecalho(dgv, "COD_MOD", "Código Modelo")
                    Cabecalho(dgv, "NUM_DOC", "Número Documento")
                    Cabecalho(dgv, "DT_DOC", "Data Documento")
                    Cabecalho(dgv, "VL_AJ_ITEM", "Valor Ajuste", True)
                Case "dtgE250"
                    Cabecalho(dgv, "COD_OR", "Código Obrigação")
                    Cabecalho(dgv, "VL_OR", "Valor Obrigação", True)
                    Cabecalho(dgv, "DT_VCTO", "Data Vencimento")
                    Cabecalho(dgv, "NUM_PROC", "Número Processo")
            End Select
        End With

        For i As Integer = 0 To dgv.ColumnCount - 1
            If i = dgv.ColumnCount - 1 Then
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Else
                dgv.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        dgv.DefaultCellStyle.NullValue = ""
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.False

        With dgv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            Dim dgvCellStyle1 As New DataGridViewCellStyle
            dgvCellStyle1.BackColor = Color.FromArgb(216, 228, 248)
            .AlternatingRowsDefaultCellStyle = dgvCellStyle1
            .MultiSelect = False
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
        End With
    End Sub

    Private Shared Sub Cabecalho(ByVal dgv As DataGridView, ByVal Coluna As String, ByVal Texto As String, Optional ByVal Valor As Boolean = False)
        If Not dgv.Columns.Contains(Coluna) Then Exit Sub
        dgv.Columns(Coluna).HeaderText = Texto
        If Valor Then
            dgv.Columns(Coluna).DefaultCellStyle.Format = "###,###,##0.00"
            dgv.Columns(Coluna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
    End Sub

    ''' <summary>
    ''' True only when every check of the section passes; stops at the first failure with its
    ''' message. An unknown section gives True.
    ''' </summary>
    Private Function Consistencias(ByVal Tabela As String) As Boolean
        Consistencias = False
        Select Case Tabela
            Case "E220"
                If cmbE220UF.Text.Trim.Length = 0 Then
                    MsgBox("(220) UF é obrigatória", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If cmbE220CodigoAjuste.Text.Length = 0 Then
                    MsgBox("(220) Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE220VlrAjuste.Text.Length = 0 Then
                    MsgBox("(220) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "E230"
                If txtE230NroDA.Text.Length = 0 And txtE230NroProcesso.Text.Length = 0 Then
                    MsgBox("(230) Número do Documento de Arrecadação ou do Processo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Me.dtpCompetencia.Value.Year <= 2022 And txtE230NroProcesso.Text.Length > 15 Then
                    MsgBox("(230) Número do Processo deve possuir no máximo 15 caracteres", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "E240"
                If txtE240Participante.Text = "" Then
                    MsgBox("(240) Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Not IsNumeric(txtE240Participante.Text) Then
                    MsgBox("(240) CNPJ/CPF do Participante Inválido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If cmbE240Modelo.Text.Trim.Length = 0 Then
                    MsgBox("(240) Modelo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE240NroDoc.Text.Length = 0 Then
                    MsgBox("(240) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Not IsDate(dtpE240DtDoc.Text) Then
                    MsgBox("(240) Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE240VlrAjuste.Text.Length = 0 Then
                    MsgBox("(240) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE240CHV_DOC.Text.Length = 0 And Mid(cmbE240Modelo.Text, 1, 2) = "55" Then
                    MsgBox("(240) Chave do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "E250"
                If cmbE250Obrigacao.Text.Trim.Length = 0 Then
                    MsgBox("(250) Obrigações do ICMS ST a Recolher é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If cmbE250UF.Text.Trim.Length = 0 Then
                    MsgBox("(250) UF é obrigatória", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE250VlrObrigacao.Text.Length = 0 Then
                    MsgBox("(250) Valor da Obrigação a Recolher é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Not IsDate(dtpE250DtVencimento.Text) Then
                    MsgBox("(250) Data do Vencimento da Obrigação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE250CodigoReceita.Text.Trim.Length = 0 Then
                    MsgBox("(250) Código da Receita é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Me.dtpCompetencia.Value.Year <= 2022 And txtE250NroProcesso.Text.Length > 15 Then
                    MsgBox("(250) Número do Processo deve possuir no máximo 15 caracteres", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
        End Select
        Consistencias = True
    End Function

    ''' <summary>Clears the fields of one section and disables its delete button.</summary>
    Private Sub LimpaTela(ByVal Tabela As String)
        Select Case Tabela
            Case "E220"
                cmbE220CodigoAjuste.SelectedIndex = -1
                txtE220DescricaoComplementar.Text = ""
                txtE220VlrAjuste.Text = ""
                btnE220Excluir.Enabled = False
            Case "E230"
                cmbE230iOrigem.SelectedIndex = -1
                txtE230NroDA.Text = ""
                txtE230NroProcesso.Text = ""
                txtE230Processo.Text = ""
                txtE230Complemento.Text = ""
                btnE230Excluir.Enabled = False
            Case "E240"
                cmbE240Modelo.SelectedIndex = -1
                txtE240Participante.Text = ""
                txtE240Serie.Text = ""
                txtE240Sub.Text = ""
                txtE240NroDoc.Text = ""
                txtE240CHV_DOC.Text = ""
                txtE240Item.Text = ""
                txtE240VlrAjuste.Text = ""
                btnE240Excluir.Enabled = False
            Case "E250"
                lblSequencial.Text = ""
                cmbE250Obrigacao.SelectedIndex = -1
                cmbE250iOrigem.SelectedIndex = -1
                cmbCodigoRecEFDICMS.SelectedIndex = -1
                txtE250VlrObrigacao.Text = ""
                txtE250CodigoReceita.Text = ""
                txtE250NroProcesso.Text = ""
                txtE250Processo.Text = ""
                txtE250Complemento.Text = ""
                btnE250Excluir.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Unlocks the key fields of the section, then locks them again when Desabilita is True (a saved
    ''' record is shown).
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Tabela As String, ByVal Desabilita As Boolean)
        Dim Campos As Control() = {}
        Select Case Tabela
            Case "E220" : Campos = New Control() {dtpCompetencia, cmbE220UF, cmbE220CodigoAjuste}
            Case "E230" : Campos = New Control() {dtpCompetencia, txtE230NroDA}
            Case "E240" : Campos = New Control() {dtpCompetencia, txtE240Participante, cmbE240Modelo, txtE240Serie, txtE240Sub, txtE240NroDoc, txtE240Item}
            Case "E250" : Campos = New Control() {dtpCompetencia, cmbE250Obrigacao, cmbE250UF}
        End Select
        For Each Campo As Control In Campos
            Campo.Enabled = Not Desabilita
        Next
    End Sub

    '*****************************************************************************************************************************************************
    '*  REGISTRO E250 - OBRIGAÇÕES DO ICMS ST A RECOLHER
    '*****************************************************************************************************************************************************
    Private Sub btnE250Refresh_Click(sender As System.Object, e As System.EventArgs) Handles btnE250Refresh.Click
        LimpaTela("E250")
        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        e220.PopulaGridE250(dtgE250, Format(dtpCompetencia.Value.Month, "00"), Format(dtpCompetencia.Value.Year, "0000"))
        If dtgE250.RowCount > 0 Then
            FormataDataGridView(dtgE250)
        End If
    End Sub

    Private Sub dtgE250_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgE250.CellEnter
        If e.RowIndex < 0 Then Exit Sub

        gpE250.Enabled = True
        Acao = "A"
        LimpaTela("E250")

        Dim e220 As New E220(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        With e220
            .MES = Format(dtpCompetencia.Value.Month, "00")
            .ANO = dtpCompetencia.Value.Year
            .COD_OR = dtgE250.Rows(e.RowIndex).Cells("COD_OR").Value.ToString()
            .UF = dtgE250.Rows(e.RowIndex).Cells("UF").Value.ToString()
            .Sequencial = dtgE250.Rows(e.RowIndex).Cells("Sequencial").Value.ToString()
            If Not .SelectRegistroE250() Then
                Exit Sub
            End If

            lblSequencial.Text = .Sequencial
            SelecionaPeloInicio(cmbE250Obrigacao, .COD_OR)
            SelecionaPeloInicio(cmbE250iOrigem, .IND_PROC)
            SelecionaPeloInicio(cmbCodigoRecEFDICMS, .COD_REC_EFD)
            cmbE250UF.Text = .UF
            txtE250VlrObrigacao.Text = .VL_OR
            If IsDate(.DT_VCTO) Then dtpE250DtVencimento.Value = CDate(.DT_VCTO)
            txtE250CodigoReceita.Text = .COD_REC
            txtE250NroProcesso.Text = .NUM_PROC
            txtE250Processo.Text = .PROCESSO
            txtE250Complemento.Text = .TXT_COMPL

            btnE250Excluir.Enabled = True
            TrataCamposChave("E250", True)
        End With
    End Sub

    ''' <summary>Selects the first item whose text starts with Codigo; leaves the combo as it is when none does.</summary>
    Private Shared Sub SelecionaPeloInicio(ByVal Combo As ComboBox, ByVal Codigo As String)
        If Codigo Is Nothing OrElse Codigo.Trim.Length = 0 Then Exit Sub
        For i As Integer = 0 To Combo.Items.Count - 1
            If Combo.GetItemText(Combo.Items(i)).StartsWith(Codigo.Trim) Then
                Combo.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    '*****************************************************************************************************************************************************
    '*  UF, CÓDIGO DE AJUSTE E COMPETÊNCIA
    '*****************************************************************************************************************************************************
    ''' <summary>The adjustment codes offered are those of the UF chosen.</summary>
    Private Sub cmbE220UF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbE220UF.SelectedIndexChanged
        CarregaCodigosAjuste()
    End Sub

    Private Sub CarregaCodigosAjuste()
        If cmbE220UF.Text.Trim.Length = 0 Then Exit Sub
        Dim oDados As New TORROREXFuncoes.DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oDados.CriaTabela8Digitos(cmbE220CodigoAjuste, cmbE220UF.Text.Trim, "E220")
        Funcoes.RemoveCodigosNaoAplicaveis(cmbE220CodigoAjuste, FiltroC3, FiltroC4)
    End Sub

    ''' <summary>Opening the code list with a UF chosen and no codes loaded yet loads them.</summary>
    Private Sub cmbE220CodigoAjuste_Click(sender As Object, e As EventArgs) Handles cmbE220CodigoAjuste.Click
        If cmbE220CodigoAjuste.Items.Count = 0 Then CarregaCodigosAjuste()
    End Sub

    ''' <summary>Tells which field of the ICMS ST assessment (E210) the chosen code adds to.</summary>
    Private Sub cmbE220CodigoAjuste_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbE220CodigoAjuste.SelectedIndexChanged
        If Not cmbE220CodigoAjuste.Focused Or cmbE220CodigoAjuste.Text.Trim.Length = 0 Then Exit Sub
        Dim Campo As String = ApuracaoICMS.CampoDoAjusteApuracao(Mid(cmbE220CodigoAjuste.Text, 1, 8))
        If Campo.EndsWith("_ST") Then
            MsgBox("ATENÇÃO: O valor do Ajuste será somado:" + vbCrLf + " -> ao campo (" + Campo + ")" + vbCrLf + " -> na Apuração 'ICMS - Substituição Tributária'", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            MsgBox("ATENÇÃO: O Lançamento com esse Código de Ajuste Selecionado não tem efeito direto na Apuração do ICMS - Substituição Tributária, Sendo Meramente de caráter Informativo no Arquivo SPED.", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub

    ''' <summary>E250 takes the UF of the E220 when none is chosen for it yet.</summary>
    Private Sub cmbE250UF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbE250UF.SelectedIndexChanged
        If cmbE250UF.Text.Trim.Length = 0 And cmbE220UF.Text.Trim.Length > 0 And cmbE250UF.Focused Then cmbE250UF.Text = cmbE220UF.Text
    End Sub

    ''' <summary>
    ''' A new competence is checked against the open period (TSPED) and its records are loaded.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(sender As Object, e As EventArgs) Handles dtpCompetencia.ValueChanged
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        OperacaoProibida = False
        If TSPED = "S" Then
            Dim clsTSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            Dim vPermitir As String = ""
            Dim vStatusCompetencia As String = ""
            Dim vMensagemRet As String = ""
            Dim vCmpDtIni As String = ""
            clsTSPEDCompetencia.RetornarStatusCompetencia(CaixaEntrada, Format(dtpCompetencia.Value.Year, "0000"), Format(dtpCompetencia.Value.Month, "00"), vPermitir, vStatusCompetencia, vMensagemRet, vCmpDtIni)
            If vStatusCompetencia <> "A" Then
                OperacaoProibida = True
                MsgBox("Competência " + dtpCompetencia.Text + " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        End If

        btnE220Refresh_Click(sender, e)
        btnE250Refresh_Click(sender, e)
    End Sub

    '*****************************************************************************************************************************************************
    '*  PARTICIPANTE E CÓDIGO DE RECEITA
    '*****************************************************************************************************************************************************
    Private Sub lnkCadParticipante_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCadParticipante.LinkClicked
        Dim frm As New TORROREXFuncoes.frmTORROREXParticipante
        frm.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        frm.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        frm.MySettingsIDCentralizador = MySettingsIDCentralizador
        frm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        frm.EstaServidorHistorico = MySettingsEstaServidorHistorico
        frm.Text = "(SPED) - Cadastro de Participantes -    (" & CaixaEntrada & ")"
        frm.CaixaEntrada = CaixaEntrada
        frm.ConnectionStringSPED = ConnectionStringSPED
        frm.PromptNomePassado = ""
        frm.ModoPrompt = True
        frm.ShowDialog()
        If frm.PromptCodigoRetorno.Trim.Length <> 0 Then
            txtE240Participante.Text = frm.PromptCodigoRetorno.Trim
            txtE240Participante_LostFocus(sender, e)
        End If
    End Sub

    ''' <summary>A participant code that is not registered is refused and cleared.</summary>
    Private Sub txtE240Participante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE240Participante.LostFocus
        If txtE240Participante.Text.Trim.Length = 0 Then Exit Sub
        Dim objParticipante As New TORROREXFuncoes.Participante(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        If objParticipante.SelectItem(txtE240Participante.Text.Trim).Trim.Length = 0 Then
            MsgBox("CÓDIGO DO PARTICIPANTE inválido!", MsgBoxStyle.Information, "MENSAGEM")
            txtE240Participante.Text = ""
        End If
    End Sub

    ''' <summary>The revenue code typed selects the EFD revenue code that starts with it.</summary>
    Private Sub txtE250CodigoReceita_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtE250CodigoReceita.LostFocus
        SelecionaPeloInicio(cmbCodigoRecEFDICMS, txtE250CodigoReceita.Text)
    End Sub

End Class
