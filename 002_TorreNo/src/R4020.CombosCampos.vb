Partial Public Class R4020
    Inherits System.Windows.Forms.Form

    ' Members the R-4020 code calls that no piece of the form holds, written after the
    ' R-4010 screen's ones (the same layout of the event and its groups).

    Private Sub CriaComboIndRetif(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("1 - Arquivo original", "1")
        combo.add("2 - Arquivo de retificação", "2")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    Private Sub CriaComboIsenImun(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("", "")
        combo.add("1 - Instituição de educação e de assistência social sem fins lucrativos", "1")
        combo.add("2 - Instituição de caráter filantrópico, recreativo, cultural, científico e associações civis", "2")
        combo.add("3 - Beneficiário com isenção/imunidade de IR, CSLL, Cofins e PIS/Pasep", "3")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    Private Sub CriaComboIndFciScp(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("", "")
        combo.add("1 - FCI - Fundo ou clube de investimento", "1")
        combo.add("2 - SCP - Sociedade em conta de participação", "2")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    Private Sub CriaComboTpInscAdv(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("1 - CNPJ", "1")
        combo.add("2 - CPF", "2")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    Private Sub CriaComboIndNIF(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("", "")
        combo.add("1 - Beneficiário com NIF", "1")
        combo.add("2 - Beneficiário dispensado do NIF", "2")
        combo.add("3 - País não exige NIF", "3")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    Private Sub CriaComboRelFontPg(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("", "")
        combo.add("500 - A fonte pagadora é matriz da beneficiária no exterior", "500")
        combo.add("510 - A fonte pagadora é filial, sucursal ou agência de beneficiária no exterior", "510")
        combo.add("520 - A fonte pagadora é controlada ou coligada da beneficiária no exterior", "520")
        combo.add("530 - A fonte pagadora é controladora ou coligada da beneficiária no exterior", "530")
        combo.add("540 - A fonte pagadora e a beneficiária no exterior estão sob controle societário ou administrativo comum", "540")
        combo.add("550 - A fonte pagadora e a beneficiária no exterior têm participação societária no capital de uma terceira pessoa jurídica", "550")
        combo.add("560 - A fonte pagadora ou a beneficiária no exterior mantém contrato de exclusividade como agente, distribuidor ou concessionário", "560")
        combo.add("570 - As partes mantêm outra relação de vínculo", "570")
        combo.add("900 - Não há relação entre a fonte pagadora e a beneficiária no exterior", "900")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    Private Sub CriaComboFrmTribut(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("", "")
        combo.add("10 - Retenção do IRRF - alíquota padrão", "10")
        combo.add("11 - Retenção do IRRF - alíquota da tabela progressiva", "11")
        combo.add("12 - Retenção do IRRF - alíquota diferenciada (países com tributação favorecida)", "12")
        combo.add("13 - Retenção do IRRF - alíquota limitada conforme cláusula em convênio", "13")
        combo.add("30 - Retenção do IRRF - outras hipóteses", "30")
        combo.add("40 - Não retenção do IRRF - isenção estabelecida em convênio", "40")
        combo.add("41 - Não retenção do IRRF - isenção prevista em lei interna", "41")
        combo.add("42 - Não retenção do IRRF - alíquota zero prevista em lei interna", "42")
        combo.add("43 - Não retenção do IRRF - pagamento antecipado do imposto", "43")
        combo.add("44 - Não retenção do IRRF - medida judicial", "44")
        combo.add("50 - Não retenção do IRRF - outras hipóteses", "50")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    Private Sub FormataGrid(ByVal DataGridView1 As DataGridView, Optional SelecaoMultiLinhas As Boolean = False)
        DataGridView1.DefaultCellStyle.NullValue = ""
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        For j = 0 To DataGridView1.Columns.Count - 1
            If j = DataGridView1.Columns.Count - 1 Then DataGridView1.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill _
                   Else DataGridView1.Columns(j).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Next
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = True
        DataGridView1.AllowUserToResizeRows = False
        Dim defaultCellStyle As New DataGridViewCellStyle()
        defaultCellStyle.BackColor = Color.FromArgb(216, 228, 248)
        DataGridView1.AlternatingRowsDefaultCellStyle = defaultCellStyle
        DataGridView1.MultiSelect = SelecaoMultiLinhas
        DataGridView1.ReadOnly = True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.RowHeadersVisible = False
    End Sub

    ''' <summary>The highest Sequencial of the grid plus 1; 0 for an empty grid.</summary>
    Public Function ProximoSequencialGrid(ByVal grid As DataGridView) As Integer
        Try
            If grid.Rows.Count = 0 Then Return 0
            Dim SequencialMaximoTela As Integer = 0
            For Each item As DataGridViewRow In grid.Rows
                Dim AtualSequencial As Integer = item.Cells("Sequencial").Value.ToString
                If AtualSequencial > SequencialMaximoTela Then SequencialMaximoTela = AtualSequencial
            Next
            Return SequencialMaximoTela + 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>A new event: new ID, the period of the competence, empty beneficiary and groups.</summary>
    Public Sub LimpaTela()
        BuscaID()
        cmbIndRetif.SelectedIndex = 0
        txtnrRecibo.Text = ""
        dtpperApur.Value = dtpGeracao.Value
        txttpInsc.Text = "1 - CNPJ"
        txttpInscEstab.Text = "1 - CNPJ"

        txtcnpjBenef.Text = ""
        lblnmBenef.Text = ""
        txtIdeEvtAdic.Text = ""
        cmbisenImun.SelectedIndex = 0

        CriarColunasDataGridInfoProcRet()
        CriarColunasDataGridIdePgto()
        CriarColunasDataGridInfoPgto()
        CriarColunasDataGridIdeAdv_InfoProcJud()

        grpInfoPgto.Enabled = False
        grpRetencoes.Enabled = False
        grpInfoProcRet.Enabled = False
        grpInfoProcJud.Enabled = False
        grpInfoPgtoExt.Enabled = False

        btnNovoInfoProcRet_Click(Nothing, Nothing)
        btnNovoIdeAdv_InfoProcJud_Click(Nothing, Nothing)

        TabControlIdePgto.SelectedTab = TabPageIdePgto
    End Sub

    ''' <summary>
    ''' Looks up the beneficiary of the CNPJ (14 digits, or 18 with its separators) and shows
    ''' its name; any other length clears the beneficiary. CarregaEventoSelecionado calls it
    ''' by this name.
    ''' </summary>
    Private Sub txtcpfBenef_LostFocus(sender As Object, e As EventArgs) Handles txtcnpjBenef.LostFocus
        Try
            If txtcnpjBenef.Text.Trim.Length >= 14 And txtcnpjBenef.Text.Trim.Length <= 18 Then
                Dim participante As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)
                lblnmBenef.Text = participante.SelectItem(txtcnpjBenef.Text)
            Else
                lblnmBenef.Text = String.Empty
                txtcnpjBenef.Text = String.Empty
                txtIdeEvtAdic.Text = String.Empty
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub cmbIndRetif_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIndRetif.SelectedIndexChanged
        Try
            If cmbIndRetif.SelectedValue Is Nothing Then Exit Sub
            If cmbIndRetif.SelectedValue.ToString = "2" Then
                Dim NroRecibo As String = ""
                Dim queryReinf As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes(GCD, IDCentralizador, CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
                queryReinf.BuscaNroReciboRetif(NroRecibo, txtID.Text, dtpGeracao.Value.Year, dtpGeracao.Value.Month)
                If Not NroRecibo.Trim = "" Then
                    txtnrRecibo.Text = NroRecibo.Trim
                    BuscaID()
                End If
            Else
                txtnrRecibo.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>Shows a typed value with two decimals in the current culture ("1.234,50").</summary>
    Private Sub txtValor_LostFocus(sender As Object, e As EventArgs) Handles _
        txtpercSCP.LostFocus, txtvlrAdv_InfoProcJud.LostFocus, txtvlrAgreg_retencoes.LostFocus, txtvlrBaseAgreg_retencoes.LostFocus,
        txtvlrBaseCSLL_retencoes.LostFocus, txtvlrBaseCofins_retencoes.LostFocus, txtvlrBaseIR_retencoes.LostFocus, txtvlrBasePP_retencoes.LostFocus,
        txtvlrBaseSuspCSLL.LostFocus, txtvlrBaseSuspCofins.LostFocus, txtvlrBaseSuspIR.LostFocus, txtvlrBaseSuspPP.LostFocus, txtvlrBruto.LostFocus,
        txtvlrCSLL_retencoes.LostFocus, txtvlrCofins_retencoes.LostFocus, txtvlrDepCSLL.LostFocus, txtvlrDepCofins.LostFocus, txtvlrDepIR.LostFocus,
        txtvlrDepPP.LostFocus, txtvlrDespAdvogados_infoProcJud.LostFocus, txtvlrDespCustas_infoProcJud.LostFocus, txtvlrIR_retencoes.LostFocus,
        txtvlrNCSLL.LostFocus, txtvlrNCofins.LostFocus, txtvlrNIR.LostFocus, txtvlrNPP.LostFocus, txtvlrPP_retencoes.LostFocus
        Try
            Dim Val As TextBox = sender
            Val.Text = Format(Funcoes.MyVal(Val.Text), "n2")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    ''' <summary>Only a CNPJ of 14 characters of a known participant stays in the field.</summary>
    Private Sub txtnrInsc_LostFocus(sender As Object, e As EventArgs) Handles txtnrInscFciScp.LostFocus, txtnrInscAdv_InfoProcJud.LostFocus
        Dim Campo As TextBox = sender
        Try
            If Campo.Text.Trim.Length = 14 Then
                Dim Participante As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringCENTRALIZADOR)
                If Participante.SelectItem(Campo.Text).Length = 0 Then
                    MsgBox("Participante não localizado", MsgBoxStyle.Information, "MENSAGEM")
                    Campo.Text = String.Empty
                End If
            Else
                Campo.Text = String.Empty
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnSalvarRetencoes_Click(sender As Object, e As EventArgs) Handles btnSalvarRetencoes.Click
        AcaoRetencoes = "I"
        If SalvarAlteracaoRetencoes() Then
            MsgBox("Retenções salvas com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub

    Private Sub btnExcluirRetencoes_Click(sender As Object, e As EventArgs) Handles btnExcluirRetencoes.Click
        For Each Campo As TextBox In {txtvlrBaseIR_retencoes, txtvlrIR_retencoes, txtvlrBaseAgreg_retencoes, txtvlrAgreg_retencoes, txtvlrBaseCSLL_retencoes,
                                      txtvlrCSLL_retencoes, txtvlrBaseCofins_retencoes, txtvlrCofins_retencoes, txtvlrBasePP_retencoes, txtvlrPP_retencoes}
            Campo.Text = ""
        Next
        AcaoRetencoes = "E"
        If SalvarAlteracaoRetencoes() Then
            MsgBox("Retenções excluídas com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
        End If
    End Sub

    ''' <summary>
    ''' Saves ("I") or clears ("E") the judicial-decision group of the payment in the two
    ''' sequential text boxes; False when an exception is caught.
    ''' </summary>
    Private Function SalvarAlteracaoInfoProcJud() As Boolean
        Try
            Dim vR4020Funcoes As New TORROREXFuncoes.R4020Funcoes
            vR4020Funcoes.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
            vR4020Funcoes.ConnectionStringMYGASGER = ConnectionStringMYGASGER
            vR4020Funcoes.CaixaEntrada = CaixaEntrada
            vR4020Funcoes.Ano = dtpGeracao.Value.Year
            vR4020Funcoes.Mes = dtpGeracao.Value.Month
            vR4020Funcoes.ID = txtID.Text.Trim
            vR4020Funcoes.Usuario = MySettingsUsuarioLogin
            Dim RetornoSalva As String = ""
            If AcaoInfoProcJud = "I" Then
                vR4020Funcoes.infoProcJud_nrProc = txtnrProc_infoProcJud.Text.Trim
                vR4020Funcoes.infoProcJud_indOrigRec = If(cmbindOrigRec_infoProcJud.SelectedValue, "").ToString
                vR4020Funcoes.infoProcJud_cnpjOrigRecurso = txtcnpjOrigRecurso_infoProcJud.Text.Trim
                vR4020Funcoes.infoProcJud_desc = txtdesc_infoProcJud.Text.Trim
                vR4020Funcoes.infoProcJud_vlrDespCustas = txtvlrDespCustas_infoProcJud.Text.Trim
                vR4020Funcoes.infoProcJud_vlrDespAdvogados = txtvlrDespAdvogados_infoProcJud.Text.Trim
                RetornoSalva = "Informações complementares - decisão judicial incluída/alterada manualmente"
            ElseIf AcaoInfoProcJud = "E" Then
                RetornoSalva = "Informações complementares - decisão judicial excluída manualmente"
            End If
            vR4020Funcoes.SalvaR4020InfoProcJud(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text)
            Dim vTORROREXReinf As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
            vTORROREXReinf.GravaLogREINF(vR4020Funcoes.SQL, "TELA R-4020", MySettingsUsuarioLogin, "R4020", RetornoSalva, vR4020Funcoes.ID, AcaoInfoProcJud)
            ExigirSalvarEventoGeral = True
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    Private Sub btnNovoIdeAdv_InfoProcJud_Click(sender As Object, e As EventArgs) Handles btnNovoIdeAdv_InfoProcJud.Click
        cmbtpInscAdv_InfoProcJud.SelectedIndex = 0
        txtnrInscAdv_InfoProcJud.Text = ""
        txtvlrAdv_InfoProcJud.Text = ""
        cmbtpInscAdv_InfoProcJud.Enabled = True
        txtnrInscAdv_InfoProcJud.Enabled = True
        AcaoIdeAdv_InfoProcJud = "I"
    End Sub

End Class
