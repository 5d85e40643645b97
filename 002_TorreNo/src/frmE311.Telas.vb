''' <summary>
''' The screen helpers of frmE311 that its handlers call (LimpaTela, TrataCamposChave, Consistencias,
''' fOrigemTela) and the handlers of the legend, the E313 report, the UF and code combos, the
''' competence and the origin field.
''' </summary>
Partial Public Class frmE311

    ''' <summary>
    ''' True only when every check of the section passes; stops at the first failure with its
    ''' message. An unknown section gives True.
    ''' </summary>
    Private Function Consistencias(ByVal Tabela As String) As Boolean
        Consistencias = False
        Select Case Tabela
            Case "E311"
                If cmbE311UF.Text.Trim.Length = 0 Then
                    MsgBox("(311) UF é obrigatória", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If cmbE311CodigoAjuste.Text.Length = 0 Then
                    MsgBox("(311) Código do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE311VlrAjuste.Text.Length = 0 Then
                    MsgBox("(311) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Mid(cmbE311CodigoAjuste.Text, 7, 2) = "99" And txtFundamentacaoLegalParaGIA.Text.Length = 0 Then
                    MsgBox("(311) Preencher Fundamentação Legal", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "E313"
                If txtE313Participante.Text = "" Then
                    MsgBox("(313) Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Not IsNumeric(txtE313Participante.Text) Then
                    MsgBox("(313) CNPJ/CPF do Participante Inválido", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If cmbE313Modelo.Text.Trim.Length = 0 Then
                    MsgBox("(313) Modelo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE313NroDoc.Text.Length = 0 Then
                    MsgBox("(313) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Not IsDate(dtpE313DtDoc.Text) Then
                    MsgBox("(313) Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE313VlrAjuste.Text.Length = 0 Then
                    MsgBox("(313) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
            Case "E316"
                If cmbE316Obrigacao.Text.Trim.Length = 0 Then
                    MsgBox("(316) Obrigações do ICMS a Recolher é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE316VlrObrigacao.Text.Length = 0 Then
                    MsgBox("(316) Valor da Obrigação a Recolher é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Not IsDate(dtpE316DtVencimento.Text) Then
                    MsgBox("(316) Data do Vencimento da Obrigação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If txtE316CodigoReceita.Text.Trim.Length = 0 Then
                    MsgBox("(316) Código da Receita é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
                If Me.dtpCompetencia.Value.Year <= 2022 And txtE316NroProcesso.Text.Length > 15 Then
                    MsgBox("(316) Número do Processo deve possuir no máximo 15 caracteres", MsgBoxStyle.Information, "MENSAGEM")
                    Exit Function
                End If
        End Select
        Consistencias = True
    End Function

    ''' <summary>Clears the fields of one section and disables its delete button.</summary>
    Private Sub LimpaTela(ByVal Tabela As String)
        Select Case Tabela
            Case "E311"
                cmbE311CodigoAjuste.SelectedIndex = -1
                txtE311DescricaoComplementar.Text = ""
                txtFundamentacaoLegalParaGIA.Text = ""
                txtE311VlrAjuste.Text = ""
                txtOrigemTela.Text = ""
                txtE311VlrAjuste.Enabled = True
                btnE311Excluir.Enabled = False
            Case "E313"
                cmbIND_OPER.SelectedIndex = -1
                cmbE313Modelo.SelectedIndex = -1
                txtE313Participante.Text = ""
                txtE313Serie.Text = ""
                txtE313Sub.Text = ""
                txtE313NroDoc.Text = ""
                txtE313NUM_ITEM.Text = ""
                txtE313Item.Text = ""
                txtE313VlrAjuste.Text = ""
                btnE313Excluir.Enabled = False
            Case "E316"
                lblSequencial.Text = ""
                cmbE316Obrigacao.SelectedIndex = -1
                cmbE316iOrigem.SelectedIndex = -1
                txtE316VlrObrigacao.Text = ""
                txtE316CodigoReceita.Text = ""
                txtE316NroProcesso.Text = ""
                txtE316Processo.Text = ""
                txtE316Complemento.Text = ""
                txtCHV_DOCe.Text = ""
                btnE316Excluir.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Unlocks the key fields of the section, then locks them again when Desabilita is True (a saved
    ''' record is shown).
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Tabela As String, ByVal Desabilita As Boolean)
        Dim Campos As Control() = {}
        Select Case Tabela
            Case "E311" : Campos = New Control() {dtpCompetencia, cmbE311UF, cmbE311CodigoAjuste}
            Case "E313" : Campos = New Control() {dtpCompetencia, txtE313Participante, cmbE313Modelo, cmbIND_OPER, txtE313Serie, txtE313Sub, txtE313NroDoc, txtE313Item, txtE313NUM_ITEM}
            Case "E316" : Campos = New Control() {dtpCompetencia, cmbE316Obrigacao, cmbE316UF}
        End Select
        For Each Campo As Control In Campos
            Campo.Enabled = Not Desabilita
        Next
    End Sub

    ''' <summary>
    ''' True for the origins whose adjustments the system generates (11 to 26 except 14 and 20),
    ''' which are not edited by hand. Exact text match.
    ''' </summary>
    Private Function fOrigemTela(ByVal iOrigemTela As String) As Boolean
        Return Array.IndexOf("11,12,13,15,16,17,18,19,21,22,23,24,25,26".Split(","c), iOrigemTela) >= 0
    End Function

    Private Sub btnHelpLegenda_Click(sender As Object, e As EventArgs) Handles btnHelpLegenda.Click
        Dim Msg As String = ""
        Msg += vbCrLf & "I - AUTOMÁTICOS GERADOS NO MOMENTO DA IMPORTAÇÂO" & vbCrLf
        Msg += vbCrLf & "11 a 13 - Ajustes Gerados na Importação (AUTOM.)"
        Msg += vbCrLf & vbCrLf
        Msg += vbCrLf & "II - AUTOMÁTICOS GERADOS NA TELA DE DIVERGENCIA DO ICMS" & vbCrLf
        Msg += vbCrLf & "15 a 26 - Ajustes da Diferença de Alíquota e do FCP (AUTOM.)"
        Msg += vbCrLf & vbCrLf
        Msg += vbCrLf & "III - MANUAIS NESTA TELA"
        Msg += vbCrLf & "000 - Ajustes Lançados Nesta Tela"
        MsgBox(Msg, MsgBoxStyle.Information, "LEGENDA CÓDIGOS DESCRIÇÂO")
    End Sub

    ''' <summary>Prints the E313 documents of the adjustment with the CFOP of each item (report rpt_E113, same layout).</summary>
    Private Sub btnRelE313_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelE313.Click
        If dtgE313.Rows.Count <= 0 Then Exit Sub

        Dim DtsRelatorio As New Relatorio.DTE113DataTable
        DtsRelatorio.Namespace = "DTE113"
        Dim oE311 As New E311(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim DsRel As New DataSet
        oE311.COD_AJ_APUR = Mid(cmbE311CodigoAjuste.Text, 1, 8)
        oE311.Busca_CFOP(DsRel, Format(dtpCompetencia.Value.Month, "00"), CStr(dtpCompetencia.Value.Year))
        If DsRel.Tables.Count = 0 Then Exit Sub

        Try
            For Each Linha As DataRow In DsRel.Tables(0).Rows
                Dim Row As Relatorio.DTE113Row = DtsRelatorio.NewDTE113Row
                Row.COD_PART = Linha("COD_PART").ToString
                Row.COD_MOD = Linha("COD_MOD").ToString
                Row.SER = Linha("SER").ToString
                Row.SUBE113 = Linha("SUB").ToString
                Row.NUM_DOC = Linha("NUM_DOC").ToString
                Row.DT_DOC = Format(CDate(Linha("DT_DOC").ToString), "dd/MM/yyyy")
                Row.COD_ITEM = Linha("COD_ITEM").ToString
                Row.NUM_ITEM = Linha("NUM_ITEM").ToString
                Row.CFOP_ITEM = Linha("CFOP").ToString
                Row.VL_AJ_ITEM = CDec(Funcoes.MyVal(Linha("VL_AJ_ITEM")))
                DtsRelatorio.Rows.Add(Row)
            Next

            Dim Dts As New DataSet
            Dts.Tables.Add(DtsRelatorio)
            Dim Rpt As New rpt_E113()
            Rpt.SetDataSource(Dts)
            Rpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & NomeCaixaEntrada.Replace("'", "").Trim & " (" & CaixaEntrada.Trim & ")'"
            Rpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"
            Rpt.DataDefinition.FormulaFields("COD_AJ_APUR").Text = "'" & cmbE311CodigoAjuste.Text.Replace("'", "") & "'"
            Dim Fr As New rptViewer
            Fr.rptDocument = Rpt
            Fr.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ERRO")
        End Try
    End Sub

    ''' <summary>The legal basis is typed only for the codes ending in "99"; the report of documents shows for a chosen code.</summary>
    Private Sub cmbE311CodigoAjuste_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbE311CodigoAjuste.SelectedIndexChanged
        txtFundamentacaoLegalParaGIA.Enabled = (Mid(cmbE311CodigoAjuste.Text, 7, 2) = "99")
        btnRelE313.Visible = cmbE311CodigoAjuste.Text.Trim.Length > 0
    End Sub

    ''' <summary>The adjustment codes offered are those of the UF chosen by the user.</summary>
    Private Sub cmbE311UF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbE311UF.SelectedIndexChanged
        If Not cmbE311UF.Focused Or cmbE311UF.Text.Trim.Length = 0 Then Exit Sub
        Dim DadosSPED17 As New TORROREXFuncoes.DadosSPED(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        DadosSPED17.CriaTabela8Digitos(cmbE311CodigoAjuste, cmbE311UF.Text.Trim, "E311")
        Funcoes.RemoveCodigosNaoAplicaveis(cmbE311CodigoAjuste, FiltroC3, FiltroC4)
    End Sub

    ''' <summary>A new competence is checked against the open period (TSPED) and its records are loaded.</summary>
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

        btnE311Refresh_Click(sender, e)
        btnE316Refresh_Click(sender, e)
    End Sub

    ''' <summary>A typed origin must be a number; it is kept with three digits ("5" becomes "005").</summary>
    Private Sub txtOrigemTela_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrigemTela.LostFocus
        btnE311Salvar.Enabled = True
        If txtOrigemTela.Enabled = False Then Exit Sub
        If txtOrigemTela.Text.Trim.Length = 0 Or Not IsNumeric(txtOrigemTela.Text) Then
            MsgBox("(311) Código para a Descrição deve ser numérico", MsgBoxStyle.Information, "MENSAGEM")
            btnE311Salvar.Enabled = False
            Exit Sub
        End If
        txtOrigemTela.Text = Format(Val(txtOrigemTela.Text), "000")
    End Sub

End Class
