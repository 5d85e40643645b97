Partial Public Class R4010
    Inherits System.Windows.Forms.Form

    ' The lists, grids and "new" steps of the sections of the payment the other pieces call for:
    ' the deductions suspended by a process (dedSusp) and their pension beneficiaries, the lawyers
    ' of the accumulated income (infoRRA), and the dependants of a health plan with their
    ' reimbursements (infoDependPl, infoReembDep). Each follows its sister section of the same
    ' shape (detDed, ideAdv of infoProcJud, infoReemb).

#Region "Listas"

    ''' <summary>Origin of the resources of the process (indOrigRec): own resources or third parties'.</summary>
    Private Sub CriaComboIndOrigRec(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("1 - Recursos do próprio declarante", "1")
        combo.add("2 - Recursos de terceiros", "2")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    ''' <summary>Kind of process of the accumulated income (tpProcRRA).</summary>
    Private Sub CriaComboTpProcRRA(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("1 - Administrativo", "1")
        combo.add("2 - Judicial", "2")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

    ''' <summary>Kind of registration of the lawyer (tpInscAdv).</summary>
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

    ''' <summary>Kind of registration of the provider of a reimbursed service (tpInsc).</summary>
    Private Sub CriaComboTpInsc(ByRef combogrid As DataGridViewComboBoxColumn, ByRef combobox As ComboBox)
        Dim combo As New TORROREXFuncoes.ComboItem
        combo.add("1 - CNPJ", "1")
        combo.add("2 - CPF", "2")
        If Not combogrid Is Nothing Then
            combo.BindComboBoxCell(combogrid)
        ElseIf Not combobox Is Nothing Then
            combo.Bind(combobox)
        End If
    End Sub

#End Region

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

    Private Shared Sub LimpaGrade(ByVal Grade As DataGridView)
        Grade.DataSource = Nothing
        Grade.Rows.Clear()
        Grade.Columns.Clear()
    End Sub

    Private Sub CriarColunasDataGridBenefPen_DedSusp()
        LimpaGrade(DataGridBenefPen_DedSusp)
        For Each Chave As String In {"Sequencial", "Sequencial_idePgto", "Sequencial_infoPgto", "Sequencial_infoProcRet", "Sequencial_dedSusp"}
            AdicionaColuna(DataGridBenefPen_DedSusp, Chave, Chave.Replace("_", " "), True)
        Next
        AdicionaColuna(DataGridBenefPen_DedSusp, "cpfDep", "CPF do dependente/beneficiário", False)
        AdicionaColuna(DataGridBenefPen_DedSusp, "vlrDepenSusp", "Valor da dedução suspensa", False)
        FormataGrid(DataGridBenefPen_DedSusp, False)
    End Sub

    Private Sub CriarColunasDataGridIdeAdv_InfoRRA()
        LimpaGrade(DataGridIdeAdv_InfoRRA)
        For Each Chave As String In {"Sequencial", "Sequencial_idePgto", "Sequencial_infoPgto"}
            AdicionaColuna(DataGridIdeAdv_InfoRRA, Chave, Chave.Replace("_", " "), True)
        Next
        Dim TipoInscricao As New DataGridViewComboBoxColumn
        CriaComboTpInscAdv(TipoInscricao, Nothing)
        AdicionaColunaLista(DataGridIdeAdv_InfoRRA, TipoInscricao, "tpInscAdv", "Tipo de inscrição do advogado")
        AdicionaColuna(DataGridIdeAdv_InfoRRA, "nrInscAdv", "Número de inscrição do advogado", False)
        AdicionaColuna(DataGridIdeAdv_InfoRRA, "vlrAdv", "Valor da despesa com o advogado", False)
        FormataGrid(DataGridIdeAdv_InfoRRA, False)
    End Sub

    Private Sub CriarColunasDataGridInfoReembDep()
        LimpaGrade(DataGridInfoReembDep)
        For Each Chave As String In {"Sequencial", "Sequencial_ideOpSaude", "Sequencial_infoDependPl"}
            AdicionaColuna(DataGridInfoReembDep, Chave, Chave.Replace("_", " "), True)
        Next
        Dim TipoInscricao As New DataGridViewComboBoxColumn
        CriaComboTpInsc(TipoInscricao, Nothing)
        AdicionaColunaLista(DataGridInfoReembDep, TipoInscricao, "tpInsc", "Tipo de inscrição Prestador")
        AdicionaColuna(DataGridInfoReembDep, "nrInsc", "Inscrição do prestador", False)
        AdicionaColuna(DataGridInfoReembDep, "vlrReemb", "Valor do reembolso", False)
        AdicionaColuna(DataGridInfoReembDep, "vlrReembAnt", "Valor do reembolso relativo a anos anteriores", False)
        FormataGrid(DataGridInfoReembDep, False)
    End Sub

#End Region

#Region "Novo"

    ''' <summary>Empties the suspended deduction's fields for a new one; its beneficiaries wait until one is chosen.</summary>
    Private Sub btnNovoDedSusp_Click(sender As Object, e As EventArgs) Handles btnNovoDedSusp.Click
        txtSequencial_dedSusp.Text = ""
        cmbindTpDeducao.SelectedIndex = 0
        txtvlrDedSusp.Text = ""
        cmbindTpDeducao.Enabled = True
        DataGridBenefPen_DedSusp.Rows.Clear()
        grpBenefPen_DedSusp.Enabled = False
        AcaoDedSusp = "I"
    End Sub

    Private Sub btnNovoBenefPen_DedSusp_Click(sender As Object, e As EventArgs) Handles btnNovoBenefPen_DedSusp.Click
        txtcpfDep_DedSusp.Text = ""
        txtvlrDepenSusp_DedSusp.Text = ""
        txtcpfDep_DedSusp.Enabled = True
        AcaoBenefPen_DedSusp = "I"
    End Sub

    Private Sub btnNovoIdeAdv_InfoRRA_Click(sender As Object, e As EventArgs) Handles btnNovoIdeAdv_InfoRRA.Click
        cmbtpInscAdv_InfoRRA.SelectedIndex = 0
        txtnrInscAdv_InfoRRA.Text = ""
        txtvlrAdv_InfoRRA.Text = ""
        cmbtpInscAdv_InfoRRA.Enabled = True
        txtnrInscAdv_InfoRRA.Enabled = True
        AcaoIdeAdv_InfoRRA = "I"
    End Sub

    ''' <summary>Empties the dependant's fields for a new one; the reimbursements wait until one is chosen.</summary>
    Private Sub btnNovoInfoDependPl_Click(sender As Object, e As EventArgs) Handles btnNovoInfoDependPl.Click
        txtSequencial_infoDependPl.Text = ""
        txtcpfDep_InfoDependPl.Text = ""
        txtvlrSaude_InfoDependPl.Text = ""
        txtcpfDep_InfoDependPl.Enabled = True
        DataGridInfoReembDep.Rows.Clear()
        grpInfoReembDep.Enabled = False
        AcaoInfoDependPl = "I"
    End Sub

    Private Sub btnNovoInfoReembDep_Click(sender As Object, e As EventArgs) Handles btnNovoInfoReembDep.Click
        cmbtpInsc_InfoReembDep.SelectedIndex = 0
        txtnrInsc_InfoReembDep.Text = ""
        txtvlrReemb_InfoReembDep.Text = ""
        txtvlrReembAnt_InfoReembDep.Text = ""
        cmbtpInsc_InfoReembDep.Enabled = True
        txtnrInsc_InfoReembDep.Enabled = True
        AcaoInfoReembDep = "I"
    End Sub

#End Region

    ''' <summary>Puts the suspended deduction of the current row into its fields (its kind stays fixed while it is edited) and lists its beneficiaries.</summary>
    Private Sub CarregarDedSuspSelecionado()
        Try
            txtSequencial_dedSusp.Text = DataGridDedSusp.CurrentRow.Cells("Sequencial").Value.ToString.Trim
            cmbindTpDeducao.SelectedValue = DataGridDedSusp.CurrentRow.Cells("indTpDeducao").Value.ToString.Trim
            txtvlrDedSusp.Text = DataGridDedSusp.CurrentRow.Cells("vlrDedSusp").Value.ToString.Trim
            AcaoDedSusp = "A"
            cmbindTpDeducao.Enabled = False
            CarregarBenefPen_DedSusp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM")
        End Try
    End Sub

End Class
