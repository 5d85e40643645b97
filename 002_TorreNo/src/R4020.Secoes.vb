Partial Public Class R4020
    Inherits System.Windows.Forms.Form

    ' The payments (idePgto) of the beneficiary, the payment details (infoPgto) of each, the
    ' lawyers (ideAdv) of the court process of a detail and its payment abroad (infoPgtoExt), in
    ' the way of their sister sections (infoProcRet, infoProcJud, retencoes): a grid section
    ' keeps its rows in the grid and the grid in the event's tables; a one-row section keeps
    ' its fields.

#Region "Grades"

    ''' <summary>Adds a column bound to the data column of the same name (hidden when Oculta).</summary>
    Private Shared Sub AdicionaColuna(ByVal Grade As DataGridView, ByVal Nome As String, ByVal Cabecalho As String, ByVal Oculta As Boolean)
        Grade.Columns.Add(Nome, Cabecalho)
        Grade.Columns(Nome).DataPropertyName = Nome
        Grade.Columns(Nome).Visible = Not Oculta
    End Sub

    ''' <summary>Adds a list column showing the item text and keeping its code.</summary>
    Private Shared Sub AdicionaColunaLista(ByVal Grade As DataGridView, ByVal Coluna As DataGridViewComboBoxColumn, ByVal Nome As String, ByVal Cabecalho As String)
        Coluna.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        Coluna.Name = Nome
        Coluna.HeaderText = Cabecalho
        Coluna.DisplayMember = "getText"
        Coluna.ValueMember = "getValue"
        Coluna.DataPropertyName = Nome
        Grade.Columns.Add(Coluna)
    End Sub

    Private Shared Sub LimpaGrade(ByVal Grade As DataGridView, ByVal ParamArray Chaves() As String)
        Grade.DataSource = Nothing
        Grade.Rows.Clear()
        Grade.Columns.Clear()
        For Each Chave As String In Chaves
            AdicionaColuna(Grade, Chave, Chave.Replace("_", " "), True)
        Next
    End Sub

    Private Sub CriarColunasDataGridIdePgto()
        LimpaGrade(DataGridIdePgto, "Sequencial")
        Dim Natureza As New DataGridViewComboBoxColumn
        Dim Listas As New TORROREXFuncoes.R4020Funcoes
        Listas.CriaComboNatRend(Natureza, Nothing)
        AdicionaColunaLista(DataGridIdePgto, Natureza, "natRend", "Código da natureza do rendimento")
        AdicionaColuna(DataGridIdePgto, "observ", "Observações", False)
        FormataGrid(DataGridIdePgto, False)
    End Sub

    Private Sub CriarColunasDataGridInfoPgto()
        LimpaGrade(DataGridInfoPgto, "Sequencial", "Sequencial_idePgto")
        AdicionaColuna(DataGridInfoPgto, "dtFG", "Data do fato gerador", False)
        AdicionaColuna(DataGridInfoPgto, "vlrBruto", "Valor bruto", False)
        Dim FciScp As New DataGridViewComboBoxColumn
        CriaComboIndFciScp(FciScp, Nothing)
        AdicionaColunaLista(DataGridInfoPgto, FciScp, "indFciScp", "Indicativo de FCI/SCP")
        AdicionaColuna(DataGridInfoPgto, "nrInscFciScp", "CNPJ do FCI/SCP", False)
        AdicionaColuna(DataGridInfoPgto, "percSCP", "Percentual do rendimento auferido pela SCP", False)
        AdicionaColuna(DataGridInfoPgto, "indJud", "Decisão judicial", False)
        AdicionaColuna(DataGridInfoPgto, "paisResidExt", "País de residência no exterior", False)
        FormataGrid(DataGridInfoPgto, False)
    End Sub

    Private Sub CriarColunasDataGridIdeAdv_InfoProcJud()
        LimpaGrade(DataGridIdeAdv_InfoProcJud, "Sequencial", "Sequencial_idePgto", "Sequencial_infoPgto")
        Dim TipoInscricao As New DataGridViewComboBoxColumn
        CriaComboTpInscAdv(TipoInscricao, Nothing)
        AdicionaColunaLista(DataGridIdeAdv_InfoProcJud, TipoInscricao, "tpInscAdv", "Tipo de inscrição do advogado")
        AdicionaColuna(DataGridIdeAdv_InfoProcJud, "nrInscAdv", "Número de inscrição do advogado", False)
        AdicionaColuna(DataGridIdeAdv_InfoProcJud, "vlrAdv", "Valor da despesa com o advogado", False)
        FormataGrid(DataGridIdeAdv_InfoProcJud, False)
    End Sub

    ''' <summary>Fills the grid with the rows of the table, column by column of the same name.</summary>
    Private Shared Sub PreencheGrade(ByVal Grade As DataGridView, ByVal Tabelas As DataSet)
        Grade.Rows.Clear()
        If Tabelas Is Nothing OrElse Tabelas.Tables.Count = 0 Then Exit Sub
        For Each Registro As DataRow In Tabelas.Tables(0).Rows
            Dim Nova As DataGridViewRow = Grade.Rows(Grade.Rows.Add())
            For Each Coluna As DataGridViewColumn In Grade.Columns
                If Registro.Table.Columns.Contains(Coluna.Name) Then Nova.Cells(Coluna.Name).Value = Registro(Coluna.Name).ToString.Trim
            Next
        Next
    End Sub

    ''' <summary>The field of the first row of the table ("" when there is none).</summary>
    Private Shared Function Primeira(ByVal Tabelas As DataSet, ByVal Coluna As String) As String
        If Tabelas Is Nothing OrElse Tabelas.Tables.Count = 0 OrElse Tabelas.Tables(0).Rows.Count = 0 Then Return ""
        If Not Tabelas.Tables(0).Columns.Contains(Coluna) Then Return ""
        Return Tabelas.Tables(0).Rows(0)(Coluna).ToString.Trim
    End Function

#End Region

#Region "Gravação"

    Private Function NovoR4020Funcoes() As TORROREXFuncoes.R4020Funcoes
        Dim R4020 As New TORROREXFuncoes.R4020Funcoes
        R4020.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        R4020.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        R4020.CaixaEntrada = CaixaEntrada
        R4020.Ano = dtpGeracao.Value.Year
        R4020.Mes = dtpGeracao.Value.Month
        R4020.ID = txtID.Text.Trim
        R4020.Usuario = MySettingsUsuarioLogin
        Return R4020
    End Function

    Private Sub GravaLogSecao(ByVal R4020 As TORROREXFuncoes.R4020Funcoes, ByVal Descricao As String, ByVal Acao As String)
        Dim funcoesREINF As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
        funcoesREINF.GravaLogREINF(R4020.SQL, "TELA R-4020", MySettingsUsuarioLogin, "R4020", Descricao, R4020.ID, Acao)
        ExigirSalvarEventoGeral = True
    End Sub

    ''' <summary>
    ''' Applies the section's action to its grid (SecaoReinf.AplicaNaGrade); then the grid is kept
    ''' (after I and A) and the change logged.
    ''' </summary>
    Private Function SalvarLinhaSecao(ByVal Grade As DataGridView, ByVal Acao As String, ByVal Chaves As Dictionary(Of String, String), ByVal Campos As Dictionary(Of String, String),
                                      ByVal Unico As String, ByVal Salva As Action(Of TORROREXFuncoes.R4020Funcoes),
                                      ByVal Exclui As Action(Of TORROREXFuncoes.R4020Funcoes, DataGridViewRow), ByVal Descricao As String) As Boolean
        Try
            Dim R4020 As TORROREXFuncoes.R4020Funcoes = NovoR4020Funcoes()
            If Not AplicaNaGrade(Grade, Acao, Chaves, Campos, Unico, AddressOf ProximoSequencialGrid, Sub(Linha) Exclui(R4020, Linha), Descricao) Then Return False
            If Acao <> "E" Then Salva(R4020)
            GravaLogSecao(R4020, Descricao, Acao)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

#End Region

#Region "Pagamentos (idePgto)"

    Private Sub btnNovoIdePgto_Click(sender As Object, e As EventArgs) Handles btnNovoIdePgto.Click
        txtSequencial_idePgto.Text = ""
        cmbnatRend.SelectedIndex = 0
        txtobserv.Text = ""
        cmbnatRend.Enabled = True
        DataGridInfoPgto.Rows.Clear()
        btnNovoInfoPgto_Click(sender, e)
        grpInfoPgto.Enabled = False
        AcaoIdePgto = "I"
    End Sub

    ''' <summary>Chooses the payment: its fields, then its payment details from the event's tables.</summary>
    Private Sub DataGridIdePgto_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridIdePgto.CellClick
        If DataGridIdePgto.SelectedRows.Count = 0 OrElse DataGridIdePgto.CurrentRow Is Nothing Then Exit Sub
        btnNovoIdePgto_Click(sender, Nothing)
        Dim Linha As DataGridViewRow = DataGridIdePgto.CurrentRow
        txtSequencial_idePgto.Text = Celula(Linha, "Sequencial")
        cmbnatRend.SelectedValue = Celula(Linha, "natRend")
        txtobserv.Text = Celula(Linha, "observ")
        AcaoIdePgto = "A"
        cmbnatRend.Enabled = False
        grpInfoPgto.Enabled = True
        Try
            Dim R4020 As TORROREXFuncoes.R4020Funcoes = NovoR4020Funcoes()
            R4020.BuscaRegistrosIDR4020InfoPgto(txtSequencial_idePgto.Text)
            PreencheGrade(DataGridInfoPgto, R4020.DataSetInfoPgto)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Function SalvarAlteracaoIdePgto() As Boolean
        If AcaoIdePgto <> "E" AndAlso If(cmbnatRend.SelectedValue, "").ToString = "" Then
            MsgBox("Informe o Código da natureza do rendimento!", vbInformation, "ATENÇÃO")
            Return False
        End If
        Return SalvarLinhaSecao(DataGridIdePgto, AcaoIdePgto, New Dictionary(Of String, String),
            New Dictionary(Of String, String) From {{"natRend", If(cmbnatRend.SelectedValue, "").ToString}, {"observ", txtobserv.Text.Trim}},
            "natRend", Sub(R) R.SalvaGridR4020IdePgto(DataGridIdePgto),
            Sub(R, L) R.ExcluiRegistrosIDR4020IdePgto(Celula(L, "Sequencial")),
            "Identificação do rendimento")
    End Function

    Private Sub btnSalvarIdePgto_Click(sender As Object, e As EventArgs) Handles btnSalvarIdePgto.Click
        If SalvarAlteracaoIdePgto() Then btnNovoIdePgto_Click(sender, e)
    End Sub

    Private Sub btnExcluirIdePgto_Click(sender As Object, e As EventArgs) Handles btnExcluirIdePgto.Click
        AcaoIdePgto = "E"
        If SalvarAlteracaoIdePgto() Then btnNovoIdePgto_Click(sender, e)
    End Sub

#End Region

#Region "Detalhes do pagamento (infoPgto)"

    ''' <summary>Empties the detail's fields for a new one; its sections wait until one is chosen.</summary>
    Private Sub btnNovoInfoPgto_Click(sender As Object, e As EventArgs) Handles btnNovoInfoPgto.Click
        txtSequencial_infoPgto.Text = ""
        dtpdtFG.Value = dtpGeracao.Value
        txtvlrBruto.Text = ""
        cmbindFciScp.SelectedIndex = 0
        txtnrInscFciScp.Text = ""
        txtpercSCP.Text = ""
        chkindJud.Checked = False
        txtpaisResidExt.Text = ""
        dtpdtFG.Enabled = True
        For Each Campo As TextBox In {txtvlrBaseIR_retencoes, txtvlrIR_retencoes, txtvlrBaseAgreg_retencoes, txtvlrAgreg_retencoes, txtvlrBaseCSLL_retencoes,
                                      txtvlrCSLL_retencoes, txtvlrBaseCofins_retencoes, txtvlrCofins_retencoes, txtvlrBasePP_retencoes, txtvlrPP_retencoes,
                                      txtnrProc_infoProcJud, txtcnpjOrigRecurso_infoProcJud, txtdesc_infoProcJud, txtvlrDespCustas_infoProcJud, txtvlrDespAdvogados_infoProcJud}
            Campo.Text = ""
        Next
        cmbindOrigRec_infoProcJud.SelectedIndex = 0
        LimpaInfoPgtoExt()
        DataGridInfoProcRet.Rows.Clear()
        DataGridIdeAdv_InfoProcJud.Rows.Clear()
        grpRetencoes.Enabled = False
        grpInfoProcRet.Enabled = False
        grpInfoProcJud.Enabled = False
        grpInfoPgtoExt.Enabled = False
        AcaoInfoPgto = "I"
    End Sub

    ''' <summary>Chooses the detail: its fields, then its retentions, processes, court process, lawyers and payment abroad.</summary>
    Private Sub DataGridInfoPgto_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridInfoPgto.CellClick
        If DataGridInfoPgto.SelectedRows.Count = 0 OrElse DataGridInfoPgto.CurrentRow Is Nothing Then Exit Sub
        btnNovoInfoPgto_Click(sender, Nothing)
        Dim Linha As DataGridViewRow = DataGridInfoPgto.CurrentRow
        Try
            txtSequencial_infoPgto.Text = Celula(Linha, "Sequencial")
            If Celula(Linha, "dtFG") <> "" Then dtpdtFG.Value = CDate(Celula(Linha, "dtFG"))
            txtvlrBruto.Text = Celula(Linha, "vlrBruto")
            cmbindFciScp.SelectedValue = Celula(Linha, "indFciScp")
            txtnrInscFciScp.Text = Celula(Linha, "nrInscFciScp")
            txtpercSCP.Text = Celula(Linha, "percSCP")
            chkindJud.Checked = Celula(Linha, "indJud") = "S"
            txtpaisResidExt.Text = Celula(Linha, "paisResidExt")
            AcaoInfoPgto = "A"
            dtpdtFG.Enabled = False
            grpRetencoes.Enabled = True
            grpInfoProcRet.Enabled = True
            grpInfoProcJud.Enabled = True
            grpInfoPgtoExt.Enabled = True

            Dim R4020 As TORROREXFuncoes.R4020Funcoes = NovoR4020Funcoes()
            R4020.BuscaRegistrosIDR4020SecoesInfoPgto(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text)
            For Each Campo As TextBox In {txtvlrBaseIR_retencoes, txtvlrIR_retencoes, txtvlrBaseAgreg_retencoes, txtvlrAgreg_retencoes, txtvlrBaseCSLL_retencoes,
                                          txtvlrCSLL_retencoes, txtvlrBaseCofins_retencoes, txtvlrCofins_retencoes, txtvlrBasePP_retencoes, txtvlrPP_retencoes}
                Campo.Text = Primeira(R4020.DataSetRetencoes, Campo.Name.Substring(3).Replace("_retencoes", ""))
            Next
            PreencheGrade(DataGridInfoProcRet, R4020.DataSetInfoProcRet)
            txtnrProc_infoProcJud.Text = Primeira(R4020.DataSetInfoProcJud, "nrProc")
            If Primeira(R4020.DataSetInfoProcJud, "indOrigRec") <> "" Then cmbindOrigRec_infoProcJud.SelectedValue = Primeira(R4020.DataSetInfoProcJud, "indOrigRec")
            txtcnpjOrigRecurso_infoProcJud.Text = Primeira(R4020.DataSetInfoProcJud, "cnpjOrigRecurso")
            txtdesc_infoProcJud.Text = Primeira(R4020.DataSetInfoProcJud, "desc")
            txtvlrDespCustas_infoProcJud.Text = Primeira(R4020.DataSetInfoProcJud, "vlrDespCustas")
            txtvlrDespAdvogados_infoProcJud.Text = Primeira(R4020.DataSetInfoProcJud, "vlrDespAdvogados")
            PreencheGrade(DataGridIdeAdv_InfoProcJud, R4020.DataSetIdeAdv)
            cmbindNIF_InfoPgtoExt.SelectedValue = Primeira(R4020.DataSetInfoPgtoExt, "indNIF")
            cmbrelFontPg_InfoPgtoExt.SelectedValue = Primeira(R4020.DataSetInfoPgtoExt, "relFontPg")
            cmbfrmTribut_InfoPgtoExt.SelectedValue = Primeira(R4020.DataSetInfoPgtoExt, "frmTribut")
            For Each Campo As TextBox In CamposTextoInfoPgtoExt()
                Campo.Text = Primeira(R4020.DataSetInfoPgtoExt, Campo.Name.Substring(3).Replace("_InfoPgtoExt", ""))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Function SalvarAlteracaoInfoPgto() As Boolean
        If AcaoInfoPgto <> "E" AndAlso Funcoes.MyVal(txtvlrBruto.Text) = 0 Then
            MsgBox("Informe o Valor bruto!", vbInformation, "ATENÇÃO")
            Return False
        End If
        Return SalvarLinhaSecao(DataGridInfoPgto, AcaoInfoPgto,
            New Dictionary(Of String, String) From {{"Sequencial_idePgto", txtSequencial_idePgto.Text}},
            New Dictionary(Of String, String) From {{"dtFG", Format(dtpdtFG.Value, "dd/MM/yyyy")}, {"vlrBruto", txtvlrBruto.Text.Trim},
                                                    {"indFciScp", If(cmbindFciScp.SelectedValue, "").ToString}, {"nrInscFciScp", txtnrInscFciScp.Text.Trim},
                                                    {"percSCP", txtpercSCP.Text.Trim}, {"indJud", If(chkindJud.Checked, "S", "N")}, {"paisResidExt", txtpaisResidExt.Text.Trim}},
            "", Sub(R) R.SalvaGridR4020InfoPgto(DataGridInfoPgto),
            Sub(R, L) R.ExcluiRegistrosIDR4020InfoPgto(Celula(L, "Sequencial_idePgto"), Celula(L, "Sequencial")),
            "Informações do pagamento")
    End Function

    Private Sub btnSalvarInfoPgto_Click(sender As Object, e As EventArgs) Handles btnSalvarInfoPgto.Click
        If SalvarAlteracaoInfoPgto() Then btnNovoInfoPgto_Click(sender, e)
    End Sub

    Private Sub btnExcluirInfoPgto_Click(sender As Object, e As EventArgs) Handles btnExcluirInfoPgto.Click
        AcaoInfoPgto = "E"
        If SalvarAlteracaoInfoPgto() Then btnNovoInfoPgto_Click(sender, e)
    End Sub

#End Region

#Region "Advogados do processo judicial (ideAdv)"

    Private Sub DataGridIdeAdv_InfoProcJud_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridIdeAdv_InfoProcJud.CellClick
        If DataGridIdeAdv_InfoProcJud.SelectedRows.Count = 0 OrElse DataGridIdeAdv_InfoProcJud.CurrentRow Is Nothing Then Exit Sub
        Dim Linha As DataGridViewRow = DataGridIdeAdv_InfoProcJud.CurrentRow
        cmbtpInscAdv_InfoProcJud.SelectedValue = Celula(Linha, "tpInscAdv")
        txtnrInscAdv_InfoProcJud.Text = Celula(Linha, "nrInscAdv")
        txtvlrAdv_InfoProcJud.Text = Celula(Linha, "vlrAdv")
        AcaoIdeAdv_InfoProcJud = "A"
        cmbtpInscAdv_InfoProcJud.Enabled = False
        txtnrInscAdv_InfoProcJud.Enabled = False
    End Sub

    Private Function SalvarAlteracaoIdeAdv_InfoProcJud() As Boolean
        If AcaoIdeAdv_InfoProcJud <> "E" AndAlso txtnrInscAdv_InfoProcJud.Text.Trim.Length = 0 Then
            MsgBox("Informe o Número de inscrição do advogado!", vbInformation, "ATENÇÃO")
            Return False
        End If
        Return SalvarLinhaSecao(DataGridIdeAdv_InfoProcJud, AcaoIdeAdv_InfoProcJud,
            New Dictionary(Of String, String) From {{"Sequencial_idePgto", txtSequencial_idePgto.Text}, {"Sequencial_infoPgto", txtSequencial_infoPgto.Text}},
            New Dictionary(Of String, String) From {{"tpInscAdv", If(cmbtpInscAdv_InfoProcJud.SelectedValue, "").ToString}, {"nrInscAdv", txtnrInscAdv_InfoProcJud.Text.Trim},
                                                    {"vlrAdv", txtvlrAdv_InfoProcJud.Text.Trim}},
            "nrInscAdv", Sub(R) R.SalvaGridR4020IdeAdv(DataGridIdeAdv_InfoProcJud),
            Sub(R, L) R.ExcluiRegistrosIDR4020IdeAdv(Celula(L, "Sequencial_idePgto"), Celula(L, "Sequencial_infoPgto"), Celula(L, "Sequencial")),
            "Advogado do processo judicial")
    End Function

    Private Sub btnSalvarIdeAdv_InfoProcJud_Click(sender As Object, e As EventArgs) Handles btnSalvarIdeAdv_InfoProcJud.Click
        If SalvarAlteracaoIdeAdv_InfoProcJud() Then btnNovoIdeAdv_InfoProcJud_Click(sender, e)
    End Sub

    Private Sub btnExcluirIdeAdv_InfoProcJud_Click(sender As Object, e As EventArgs) Handles btnExcluirIdeAdv_InfoProcJud.Click
        AcaoIdeAdv_InfoProcJud = "E"
        If SalvarAlteracaoIdeAdv_InfoProcJud() Then btnNovoIdeAdv_InfoProcJud_Click(sender, e)
    End Sub

#End Region

#Region "Pagamento no exterior (infoPgtoExt)"

    ''' <summary>The text fields of the payment abroad, in the order of its columns after the lists (nifBenef, then endExt).</summary>
    Private Function CamposTextoInfoPgtoExt() As TextBox()
        Return {txtnifBenef_InfoPgtoExt, txtdscLograd_InfoPgtoExt, txtnrLograd_InfoPgtoExt, txtcomplem_InfoPgtoExt, txtbairro_InfoPgtoExt,
                txtcidade_InfoPgtoExt, txtestado_InfoPgtoExt, txtcodPostal_InfoPgtoExt, txttelef_InfoPgtoExt}
    End Function

    Private Sub LimpaInfoPgtoExt()
        cmbindNIF_InfoPgtoExt.SelectedIndex = 0
        cmbrelFontPg_InfoPgtoExt.SelectedIndex = 0
        cmbfrmTribut_InfoPgtoExt.SelectedIndex = 0
        For Each Campo As TextBox In CamposTextoInfoPgtoExt()
            Campo.Text = ""
        Next
        AcaoInfoPgtoExt = "I"
    End Sub

    ''' <summary>Keeps ("I") or deletes ("E") the payment abroad of the chosen payment detail.</summary>
    Private Function SalvarAlteracaoInfoPgtoExt() As Boolean
        If AcaoInfoPgtoExt <> "E" Then
            For Each Lista In {New With {.Campo = cmbindNIF_InfoPgtoExt, .Nome = "Indicativo do NIF"},
                               New With {.Campo = cmbrelFontPg_InfoPgtoExt, .Nome = "Relação da fonte pagadora com o beneficiário"},
                               New With {.Campo = cmbfrmTribut_InfoPgtoExt, .Nome = "Forma de tributação"}}
                If If(Lista.Campo.SelectedValue, "").ToString = "" Then
                    MsgBox("Informe o(a) " & Lista.Nome & "!", vbInformation, "ATENÇÃO")
                    Return False
                End If
            Next
        End If
        Try
            Dim R4020 As TORROREXFuncoes.R4020Funcoes = NovoR4020Funcoes()
            If AcaoInfoPgtoExt = "E" Then
                R4020.ExcluiRegistrosIDR4020InfoPgtoExt(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text)
            Else
                Dim Valores As New List(Of Object) From {cmbindNIF_InfoPgtoExt.SelectedValue.ToString, txtnifBenef_InfoPgtoExt.Text.Trim,
                                                        cmbrelFontPg_InfoPgtoExt.SelectedValue.ToString, cmbfrmTribut_InfoPgtoExt.SelectedValue.ToString}
                Valores.AddRange(CamposTextoInfoPgtoExt.Skip(1).Select(Function(c) CObj(c.Text.Trim)))
                R4020.SalvaR4020InfoPgtoExt(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text, Valores.ToArray)
            End If
            GravaLogSecao(R4020, "Informações de pagamento a residente no exterior " & If(AcaoInfoPgtoExt = "E", "excluídas", "incluídas/alteradas") & " manualmente", AcaoInfoPgtoExt)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    Private Sub btnSalvarInfoPgtoExt_Click(sender As Object, e As EventArgs) Handles btnSalvarInfoPgtoExt.Click
        AcaoInfoPgtoExt = "I"
        If SalvarAlteracaoInfoPgtoExt() Then MsgBox("Pagamento no exterior salvo com sucesso!", MsgBoxStyle.Information, "MENSAGEM")
    End Sub

    Private Sub btnExcluirInfoPgtoExt_Click(sender As Object, e As EventArgs) Handles btnExcluirInfoPgtoExt.Click
        AcaoInfoPgtoExt = "E"
        If SalvarAlteracaoInfoPgtoExt() Then LimpaInfoPgtoExt()
    End Sub

#End Region

End Class
