Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    ' Saving, deleting and choosing in the sections of R4010.Secoes.vb, and the look-ups of the
    ' registrations typed there, in the way of their sister sections (detDed and its
    ' beneficiaries, infoPgtoExt, infoReemb): a grid section keeps its rows in the grid and the
    ' grid in the event's tables; a one-row section (infoRRA, infoProcJud) keeps its fields.

    Private Function NovoR4010Funcoes() As TORROREXFuncoes.R4010Funcoes
        Dim R4010 As New TORROREXFuncoes.R4010Funcoes
        R4010.ConnectionStringCENTRALIZADOR = ConnectionStringCENTRALIZADOR
        R4010.ConnectionStringMYGASGER = ConnectionStringMYGASGER
        R4010.CaixaEntrada = CaixaEntrada
        R4010.Ano = dtpGeracao.Value.Year
        R4010.Mes = dtpGeracao.Value.Month
        R4010.ID = txtID.Text.Trim
        R4010.Usuario = MySettingsUsuarioLogin
        Return R4010
    End Function

    Private Sub GravaLogSecao(ByVal R4010 As TORROREXFuncoes.R4010Funcoes, ByVal Descricao As String, ByVal Acao As String)
        Dim funcoesREINF As New TORROREXFuncoes.TORROREXReinfPrincipalFuncoes("", "", CaixaEntrada, ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)
        funcoesREINF.GravaLogREINF(R4010.SQL, "TELA R-4010", MySettingsUsuarioLogin, "R4010", Descricao, R4010.ID, Acao)
        ExigirSalvarEventoGeral = True
    End Sub

    ''' <summary>
    ''' Applies the section's action to its grid (SecaoReinf.AplicaNaGrade); then the grid is kept
    ''' (after I and A) and the change logged.
    ''' </summary>
    Private Function SalvarLinhaSecao(ByVal Grade As DataGridView, ByVal Acao As String, ByVal Chaves As Dictionary(Of String, String), ByVal Campos As Dictionary(Of String, String),
                                      ByVal Unico As String, ByVal Salva As Action(Of TORROREXFuncoes.R4010Funcoes),
                                      ByVal Exclui As Action(Of TORROREXFuncoes.R4010Funcoes, DataGridViewRow), ByVal Descricao As String) As Boolean
        Try
            Dim R4010 As TORROREXFuncoes.R4010Funcoes = NovoR4010Funcoes()
            If Not AplicaNaGrade(Grade, Acao, Chaves, Campos, Unico, AddressOf ProximoSequencialGrid, Sub(Linha) Exclui(R4010, Linha), Descricao) Then Return False
            If Acao <> "E" Then Salva(R4010)
            GravaLogSecao(R4010, Descricao, Acao)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    ''' <summary>A registration typed (CNPJ of 14 digits, CPF of 11) must be a registered participant; otherwise it is cleared.</summary>
    Private Sub VerificaParticipante(ByVal Campo As TextBox, ByVal Tamanho As Integer)
        Try
            If Campo.Text.Trim.Length = Tamanho Then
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

    ''' <summary>The length of the registration of the kind chosen in the list ("1" CNPJ: 14; else CPF: 11).</summary>
    Private Shared Function TamanhoInscricao(ByVal Tipo As ComboBox) As Integer
        Return If(If(Tipo.SelectedValue, "").ToString = "1", 14, 11)
    End Function

    Private Sub txtcnpjOrigRecurso_LostFocus(sender As Object, e As EventArgs) Handles txtcnpjOrigRecurso_InfoRRA.LostFocus, txtcnpjOrigRecurso_infoProcJud.LostFocus
        VerificaParticipante(DirectCast(sender, TextBox), 14)
    End Sub

    Private Sub txtcpfDep_DedSusp_LostFocus(sender As Object, e As EventArgs) Handles txtcpfDep_DedSusp.LostFocus
        VerificaParticipante(txtcpfDep_DedSusp, 11)
    End Sub

    Private Sub txtnrInscAdv_LostFocus(sender As Object, e As EventArgs) Handles txtnrInscAdv_InfoProcJud.LostFocus, txtnrInscAdv_InfoRRA.LostFocus
        VerificaParticipante(DirectCast(sender, TextBox), TamanhoInscricao(If(sender Is txtnrInscAdv_InfoRRA, cmbtpInscAdv_InfoRRA, cmbtpInscAdv_InfoProcJud)))
    End Sub

    Private Sub txtnrInsc_InfoReembDep_LostFocus(sender As Object, e As EventArgs) Handles txtnrInsc_InfoReembDep.LostFocus
        VerificaParticipante(txtnrInsc_InfoReembDep, TamanhoInscricao(cmbtpInsc_InfoReembDep))
    End Sub

#Region "Deduções suspensas (dedSusp) e seus beneficiários"

    Private Function SalvarAlteracaoDedSusp() As Boolean
        If AcaoDedSusp <> "E" Then
            If If(cmbindTpDeducao.SelectedValue, "").ToString = "" Then
                MsgBox("Informe o Indicativo do tipo de dedução!", vbInformation, "ATENÇÃO")
                Return False
            End If
            If Funcoes.MyVal(txtvlrDedSusp.Text) = 0 Then
                MsgBox("Valor da dedução com exigibilidade suspensa deve ser maior que zero!", vbInformation, "ATENÇÃO")
                Return False
            End If
        End If
        Return SalvarLinhaSecao(DataGridDedSusp, AcaoDedSusp,
            New Dictionary(Of String, String) From {{"Sequencial_idePgto", txtSequencial_idePgto.Text}, {"Sequencial_infoPgto", txtSequencial_infoPgto.Text}, {"Sequencial_infoProcRet", txtSequencial_infoProcRet.Text}},
            New Dictionary(Of String, String) From {{"indTpDeducao", If(cmbindTpDeducao.SelectedValue, "").ToString}, {"vlrDedSusp", txtvlrDedSusp.Text.Trim}},
            "indTpDeducao", Sub(R) R.SalvaGridR4010DedSusp(DataGridDedSusp),
            Sub(R, L) R.ExcluiRegistrosIDR4010DedSusp(Celula(L, "Sequencial_idePgto"), Celula(L, "Sequencial_infoPgto"), Celula(L, "Sequencial_infoProcRet"), Celula(L, "Sequencial")),
            "Dedução com exigibilidade suspensa")
    End Function

    Private Sub btnSalvarDedSusp_Click(sender As Object, e As EventArgs) Handles btnSalvarDedSusp.Click
        If SalvarAlteracaoDedSusp() Then btnNovoDedSusp_Click(sender, e)
    End Sub

    Private Sub btnExcluirDedSusp_Click(sender As Object, e As EventArgs) Handles btnExcluirDedSusp.Click
        AcaoDedSusp = "E"
        If SalvarAlteracaoDedSusp() Then btnNovoDedSusp_Click(sender, e)
    End Sub

    ''' <summary>The beneficiaries of the suspended deduction just chosen, from the event's tables.</summary>
    Private Sub CarregarBenefPen_DedSusp()
        Dim R4010 As TORROREXFuncoes.R4010Funcoes = NovoR4010Funcoes()
        R4010.BuscaRegistrosIDR4010DedSuspBenefPen(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text, txtSequencial_infoProcRet.Text, txtSequencial_dedSusp.Text)
        For Each Linha As DataRow In R4010.DataSetDedSuspBenefPen.Tables(0).Rows
            Dim Nova As DataGridViewRow = DataGridBenefPen_DedSusp.Rows(DataGridBenefPen_DedSusp.Rows.Add())
            For Each Coluna As DataGridViewColumn In DataGridBenefPen_DedSusp.Columns
                If Linha.Table.Columns.Contains(Coluna.Name) Then Nova.Cells(Coluna.Name).Value = Linha(Coluna.Name).ToString.Trim
            Next
        Next
    End Sub

    Private Function SalvarAlteracaoBenefPen_DedSusp() As Boolean
        If AcaoBenefPen_DedSusp <> "E" Then
            If txtcpfDep_DedSusp.Text.Trim.Length = 0 Then
                MsgBox("Informe o Número do CPF do dependente/beneficiário da pensão alimentícia!", vbInformation, "ATENÇÃO")
                Return False
            End If
            If Funcoes.MyVal(txtvlrDepenSusp_DedSusp.Text) = 0 Then
                MsgBox("Valor da dedução relativa a dependentes ou a pensão alimentícia deve ser maior que zero!", vbInformation, "ATENÇÃO")
                Return False
            End If
        End If
        Return SalvarLinhaSecao(DataGridBenefPen_DedSusp, AcaoBenefPen_DedSusp,
            New Dictionary(Of String, String) From {{"Sequencial_idePgto", txtSequencial_idePgto.Text}, {"Sequencial_infoPgto", txtSequencial_infoPgto.Text},
                                                    {"Sequencial_infoProcRet", txtSequencial_infoProcRet.Text}, {"Sequencial_dedSusp", txtSequencial_dedSusp.Text}},
            New Dictionary(Of String, String) From {{"cpfDep", txtcpfDep_DedSusp.Text.Trim}, {"vlrDepenSusp", txtvlrDepenSusp_DedSusp.Text.Trim}},
            "cpfDep", Sub(R) R.SalvaGridR4010DedSuspBenefPen(DataGridBenefPen_DedSusp),
            Sub(R, L) R.ExcluiRegistrosIDR4010DedSuspBenefPen(Celula(L, "Sequencial_idePgto"), Celula(L, "Sequencial_infoPgto"), Celula(L, "Sequencial_infoProcRet"), Celula(L, "Sequencial_dedSusp"), Celula(L, "Sequencial")),
            "Beneficiário da dedução suspensa")
    End Function

    Private Sub DataGridBenefPen_DedSusp_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridBenefPen_DedSusp.CellClick
        If DataGridBenefPen_DedSusp.SelectedRows.Count = 0 OrElse DataGridBenefPen_DedSusp.CurrentRow Is Nothing Then Exit Sub
        txtcpfDep_DedSusp.Text = Celula(DataGridBenefPen_DedSusp.CurrentRow, "cpfDep")
        txtvlrDepenSusp_DedSusp.Text = Celula(DataGridBenefPen_DedSusp.CurrentRow, "vlrDepenSusp")
        AcaoBenefPen_DedSusp = "A"
        txtcpfDep_DedSusp.Enabled = False
    End Sub

    Private Sub btnSalvarBenefPen_DedSusp_Click(sender As Object, e As EventArgs) Handles btnSalvarBenefPen_DedSusp.Click
        If SalvarAlteracaoBenefPen_DedSusp() Then btnNovoBenefPen_DedSusp_Click(sender, e)
    End Sub

    Private Sub btnExcluirBenefPen_DedSusp_Click(sender As Object, e As EventArgs) Handles btnExcluirBenefPen_DedSusp.Click
        AcaoBenefPen_DedSusp = "E"
        If SalvarAlteracaoBenefPen_DedSusp() Then btnNovoBenefPen_DedSusp_Click(sender, e)
    End Sub

#End Region

#Region "Rendimentos recebidos acumuladamente (infoRRA) e processo judicial (infoProcJud)"

    Private Function SalvarAlteracaoInfoRRA(ByVal Excluir As Boolean) As Boolean
        Try
            If Not Excluir AndAlso txtnrProcRRA_InfoRRA.Text.Trim.Length = 0 Then
                MsgBox("Informe o Número do processo/requerimento administrativo/judicial!", vbInformation, "ATENÇÃO")
                Return False
            End If
            Dim R4010 As TORROREXFuncoes.R4010Funcoes = NovoR4010Funcoes()
            If Excluir Then
                R4010.ExcluiRegistrosIDR4010InfoRRA(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text)
                DataGridIdeAdv_InfoRRA.Rows.Clear()
            Else
                R4010.SalvaR4010InfoRRA(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text,
                    {If(cmbtpProcRRA_InfoRRA.SelectedValue, "").ToString, txtnrProcRRA_InfoRRA.Text.Trim, If(cmbindOrigRec_InfoRRA.SelectedValue, "").ToString,
                     txtdescRRA_InfoRRA.Text.Trim, txtqtdMesesRRA_InfoRRA.Text.Trim, txtcnpjOrigRecurso_InfoRRA.Text.Trim,
                     txtvlrDespCustas_InfoRRA.Text.Trim, txtvlrDespAdvogados_InfoRRA.Text.Trim})
            End If
            AcaoInfoRRA = If(Excluir, "E", "I")
            GravaLogSecao(R4010, "Rendimentos recebidos acumuladamente " & If(Excluir, "excluídos", "incluídos/alterados") & " manualmente", AcaoInfoRRA)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    Private Sub btnSalvarInfoRRA_Click(sender As Object, e As EventArgs) Handles btnSalvarInfoRRA.Click
        SalvarAlteracaoInfoRRA(False)
    End Sub

    Private Sub btnExcluirInfoRRA_Click(sender As Object, e As EventArgs) Handles btnExcluirInfoRRA.Click
        If Not SalvarAlteracaoInfoRRA(True) Then Exit Sub
        cmbtpProcRRA_InfoRRA.SelectedIndex = 0
        cmbindOrigRec_InfoRRA.SelectedIndex = 0
        For Each Campo As TextBox In {txtnrProcRRA_InfoRRA, txtdescRRA_InfoRRA, txtqtdMesesRRA_InfoRRA, txtcnpjOrigRecurso_InfoRRA, txtvlrDespCustas_InfoRRA, txtvlrDespAdvogados_InfoRRA}
            Campo.Text = ""
        Next
        btnNovoIdeAdv_InfoRRA_Click(sender, e)
    End Sub

    Private Function SalvarAlteracaoIdeAdv_InfoRRA() As Boolean
        If AcaoIdeAdv_InfoRRA <> "E" Then
            If txtnrInscAdv_InfoRRA.Text.Trim.Length = 0 Then
                MsgBox("Informe o Número de inscrição do advogado!", vbInformation, "ATENÇÃO")
                Return False
            End If
        End If
        Return SalvarLinhaSecao(DataGridIdeAdv_InfoRRA, AcaoIdeAdv_InfoRRA,
            New Dictionary(Of String, String) From {{"Sequencial_idePgto", txtSequencial_idePgto.Text}, {"Sequencial_infoPgto", txtSequencial_infoPgto.Text}},
            New Dictionary(Of String, String) From {{"tpInscAdv", If(cmbtpInscAdv_InfoRRA.SelectedValue, "").ToString}, {"nrInscAdv", txtnrInscAdv_InfoRRA.Text.Trim}, {"vlrAdv", txtvlrAdv_InfoRRA.Text.Trim}},
            "nrInscAdv", Sub(R) R.SalvaGridR4010InfoRRAIdeAdv(DataGridIdeAdv_InfoRRA),
            Sub(R, L) R.ExcluiRegistrosIDR4010InfoRRAIdeAdv(Celula(L, "Sequencial_idePgto"), Celula(L, "Sequencial_infoPgto"), Celula(L, "Sequencial")),
            "Advogado dos rendimentos recebidos acumuladamente")
    End Function

    Private Sub DataGridIdeAdv_InfoRRA_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridIdeAdv_InfoRRA.CellClick
        If DataGridIdeAdv_InfoRRA.SelectedRows.Count = 0 OrElse DataGridIdeAdv_InfoRRA.CurrentRow Is Nothing Then Exit Sub
        cmbtpInscAdv_InfoRRA.SelectedValue = Celula(DataGridIdeAdv_InfoRRA.CurrentRow, "tpInscAdv")
        txtnrInscAdv_InfoRRA.Text = Celula(DataGridIdeAdv_InfoRRA.CurrentRow, "nrInscAdv")
        txtvlrAdv_InfoRRA.Text = Celula(DataGridIdeAdv_InfoRRA.CurrentRow, "vlrAdv")
        AcaoIdeAdv_InfoRRA = "A"
        cmbtpInscAdv_InfoRRA.Enabled = False
        txtnrInscAdv_InfoRRA.Enabled = False
    End Sub

    Private Sub btnSalvarIdeAdv_InfoRRA_Click(sender As Object, e As EventArgs) Handles btnSalvarIdeAdv_InfoRRA.Click
        If SalvarAlteracaoIdeAdv_InfoRRA() Then btnNovoIdeAdv_InfoRRA_Click(sender, e)
    End Sub

    Private Sub btnExcluirIdeAdv_InfoRRA_Click(sender As Object, e As EventArgs) Handles btnExcluirIdeAdv_InfoRRA.Click
        AcaoIdeAdv_InfoRRA = "E"
        If SalvarAlteracaoIdeAdv_InfoRRA() Then btnNovoIdeAdv_InfoRRA_Click(sender, e)
    End Sub

    Private Function SalvarAlteracaoInfoProcJud(ByVal Excluir As Boolean) As Boolean
        Try
            If Not Excluir AndAlso txtnrProc_infoProcJud.Text.Trim.Length = 0 Then
                MsgBox("Informe o Número do processo judicial!", vbInformation, "ATENÇÃO")
                Return False
            End If
            Dim R4010 As TORROREXFuncoes.R4010Funcoes = NovoR4010Funcoes()
            If Excluir Then
                R4010.ExcluiRegistrosIDR4010InfoProcJud(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text)
                DataGridIdeAdv_InfoProcJud.Rows.Clear()
            Else
                R4010.SalvaR4010InfoProcJud(txtSequencial_idePgto.Text, txtSequencial_infoPgto.Text,
                    {txtnrProc_infoProcJud.Text.Trim, If(cmbindOrigRec_infoProcJud.SelectedValue, "").ToString, txtcnpjOrigRecurso_infoProcJud.Text.Trim,
                     txtdesc_infoProcJud.Text.Trim, txtvlrDespCustas_infoProcJud.Text.Trim, txtvlrDespAdvogados_infoProcJud.Text.Trim})
            End If
            AcaoInfoProcJud = If(Excluir, "E", "I")
            GravaLogSecao(R4010, "Informações de processo judicial " & If(Excluir, "excluídas", "incluídas/alteradas") & " manualmente", AcaoInfoProcJud)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
            Return False
        End Try
    End Function

    Private Sub btnSalvarInfoProcJud_Click(sender As Object, e As EventArgs) Handles btnSalvarInfoProcJud.Click
        SalvarAlteracaoInfoProcJud(False)
    End Sub

    Private Sub btnExcluirInfoProcJud_Click(sender As Object, e As EventArgs) Handles btnExcluirInfoProcJud.Click
        If Not SalvarAlteracaoInfoProcJud(True) Then Exit Sub
        cmbindOrigRec_infoProcJud.SelectedIndex = 0
        For Each Campo As TextBox In {txtnrProc_infoProcJud, txtcnpjOrigRecurso_infoProcJud, txtdesc_infoProcJud, txtvlrDespCustas_infoProcJud, txtvlrDespAdvogados_infoProcJud}
            Campo.Text = ""
        Next
        btnNovoIdeAdv_InfoProcJud_Click(sender, e)
    End Sub

#End Region

#Region "Dependentes do plano de saúde (infoDependPl) e seus reembolsos (infoReembDep)"

    Private Function SalvarAlteracaoInfoDependPl() As Boolean
        If AcaoInfoDependPl <> "E" AndAlso txtcpfDep_InfoDependPl.Text.Trim.Length = 0 Then
            MsgBox("Informe o CPF do dependente!", vbInformation, "ATENÇÃO")
            Return False
        End If
        Return SalvarLinhaSecao(DataGridInfoDependPl, AcaoInfoDependPl,
            New Dictionary(Of String, String) From {{"Sequencial_ideOpSaude", txtSequencial_ideOpSaude.Text}},
            New Dictionary(Of String, String) From {{"cpfDep", txtcpfDep_InfoDependPl.Text.Trim}, {"vlrSaude", txtvlrSaude_InfoDependPl.Text.Trim}},
            "cpfDep", Sub(R) R.SalvaGridR4010InfoDependPl(DataGridInfoDependPl),
            Sub(R, L) R.ExcluiRegistrosIDR4010InfoDependPl(Celula(L, "Sequencial_ideOpSaude"), Celula(L, "Sequencial")),
            "Dependente do plano de saúde")
    End Function

    ''' <summary>Chooses the dependant: its fields, then its reimbursements from the event's tables.</summary>
    Private Sub DataGridInfoDependPl_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridInfoDependPl.CellClick
        If DataGridInfoDependPl.SelectedRows.Count = 0 OrElse DataGridInfoDependPl.CurrentRow Is Nothing Then Exit Sub
        btnNovoInfoDependPl_Click(sender, Nothing)
        Dim Linha As DataGridViewRow = DataGridInfoDependPl.CurrentRow
        txtSequencial_infoDependPl.Text = Celula(Linha, "Sequencial")
        txtcpfDep_InfoDependPl.Text = Celula(Linha, "cpfDep")
        txtvlrSaude_InfoDependPl.Text = Celula(Linha, "vlrSaude")
        AcaoInfoDependPl = "A"
        txtcpfDep_InfoDependPl.Enabled = False
        grpInfoReembDep.Enabled = True
        btnNovoInfoReembDep_Click(sender, Nothing)
        Try
            Dim R4010 As TORROREXFuncoes.R4010Funcoes = NovoR4010Funcoes()
            R4010.BuscaRegistrosIDR4010InfoReembDep(Celula(Linha, "Sequencial_ideOpSaude"), txtSequencial_infoDependPl.Text)
            For Each Reembolso As DataRow In R4010.DataSetInfoReembDep.Tables(0).Rows
                Dim Nova As DataGridViewRow = DataGridInfoReembDep.Rows(DataGridInfoReembDep.Rows.Add())
                For Each Coluna As DataGridViewColumn In DataGridInfoReembDep.Columns
                    If Reembolso.Table.Columns.Contains(Coluna.Name) Then Nova.Cells(Coluna.Name).Value = Reembolso(Coluna.Name).ToString.Trim
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

    Private Sub btnSalvarInfoDependPl_Click(sender As Object, e As EventArgs) Handles btnSalvarInfoDependPl.Click
        If SalvarAlteracaoInfoDependPl() Then btnNovoInfoDependPl_Click(sender, e)
    End Sub

    Private Sub btnExcluirInfoDependPl_Click(sender As Object, e As EventArgs) Handles btnExcluirInfoDependPl.Click
        AcaoInfoDependPl = "E"
        If SalvarAlteracaoInfoDependPl() Then btnNovoInfoDependPl_Click(sender, e)
    End Sub

    Private Function SalvarAlteracaoInfoReembDep() As Boolean
        If AcaoInfoReembDep <> "E" Then
            If txtnrInsc_InfoReembDep.Text.Trim.Length = 0 Then
                MsgBox("Informe a Inscrição do prestador!", vbInformation, "ATENÇÃO")
                Return False
            End If
            If Funcoes.MyVal(txtvlrReemb_InfoReembDep.Text) = 0 AndAlso Funcoes.MyVal(txtvlrReembAnt_InfoReembDep.Text) = 0 Then
                MsgBox("Informe o Valor do reembolso!", vbInformation, "ATENÇÃO")
                Return False
            End If
        End If
        Return SalvarLinhaSecao(DataGridInfoReembDep, AcaoInfoReembDep,
            New Dictionary(Of String, String) From {{"Sequencial_ideOpSaude", txtSequencial_ideOpSaude.Text}, {"Sequencial_infoDependPl", txtSequencial_infoDependPl.Text}},
            New Dictionary(Of String, String) From {{"tpInsc", If(cmbtpInsc_InfoReembDep.SelectedValue, "").ToString}, {"nrInsc", txtnrInsc_InfoReembDep.Text.Trim},
                                                    {"vlrReemb", txtvlrReemb_InfoReembDep.Text.Trim}, {"vlrReembAnt", txtvlrReembAnt_InfoReembDep.Text.Trim}},
            "nrInsc", Sub(R) R.SalvaGridR4010InfoReembDep(DataGridInfoReembDep),
            Sub(R, L) R.ExcluiRegistrosIDR4010InfoReembDep(Celula(L, "Sequencial_ideOpSaude"), Celula(L, "Sequencial_infoDependPl"), Celula(L, "Sequencial")),
            "Reembolso do dependente")
    End Function

    Private Sub DataGridInfoReembDep_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridInfoReembDep.CellClick
        If DataGridInfoReembDep.SelectedRows.Count = 0 OrElse DataGridInfoReembDep.CurrentRow Is Nothing Then Exit Sub
        Dim Linha As DataGridViewRow = DataGridInfoReembDep.CurrentRow
        cmbtpInsc_InfoReembDep.SelectedValue = Celula(Linha, "tpInsc")
        txtnrInsc_InfoReembDep.Text = Celula(Linha, "nrInsc")
        txtvlrReemb_InfoReembDep.Text = Celula(Linha, "vlrReemb")
        txtvlrReembAnt_InfoReembDep.Text = Celula(Linha, "vlrReembAnt")
        AcaoInfoReembDep = "A"
        cmbtpInsc_InfoReembDep.Enabled = False
        txtnrInsc_InfoReembDep.Enabled = False
    End Sub

    Private Sub btnSalvarInfoReembDep_Click(sender As Object, e As EventArgs) Handles btnSalvarInfoReembDep.Click
        If SalvarAlteracaoInfoReembDep() Then btnNovoInfoReembDep_Click(sender, e)
    End Sub

    Private Sub btnExcluirInfoReembDep_Click(sender As Object, e As EventArgs) Handles btnExcluirInfoReembDep.Click
        AcaoInfoReembDep = "E"
        If SalvarAlteracaoInfoReembDep() Then btnNovoInfoReembDep_Click(sender, e)
    End Sub

#End Region

End Class
