''' <summary>
''' Cadastro de participantes (tabela Participante da base SPED da caixa de entrada, ou do
''' centralizador quando a tela não recebe a base SPED): pesquisa por CNPJ/CPF ou razão social,
''' inclusão, alteração e exclusão na grade. Em ModoPrompt a tela também serve de pesquisa: o
''' participante escolhido volta nos campos Prompt...Retorno.
''' </summary>
Public Class frmTORROREXParticipante

    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsPathNFeXML As String = ""
    Public EstaServidorHistorico As String = "N"
    Public GCD As String = ""
    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public TSPED As String = "N"
    Public ModoPrompt As Boolean = False
    Public PromptNomePassado As String = ""

    Public PromptCodigoRetorno As String = ""
    Public PromptRAZAOSOCIALRetorno As String = ""
    Public PromptPARTENDERECORetorno As String = ""
    Public PromptPARTNUMRetorno As String = ""
    Public PromptPARTBAIRRORetorno As String = ""
    Public PromptPARTCODMUNRetorno As String = ""
    Public PromptPARTCODPAISRetorno As String = ""
    Public PromptPARTIERetorno As String = ""
    Public PromptPARTSUFRAMARetorno As String = ""
    Public PromptPARTCOMPLRetorno As String = ""
    Public PromptPARTUFRetorno As String = ""

    Private Shared ReadOnly Colunas() As String = {"RazaoSocial", "IE", "UF", "CodigoCidade", "Cidade", "Endereco", "Nro", "Complemento", "Bairro", "CEP", "CodigoPais", "Pais", "Suframa", "Telefone"}
    Private Dados As DataTable

    ''' <summary>A base onde está o cadastro: a do SPED, ou a do centralizador quando não foi dada.</summary>
    Private ReadOnly Property Conexao As String
        Get
            If ConnectionStringSPED.Trim.Length <> 0 Then Return ConnectionStringSPED
            Return MySettingsConnectionStringCENTRALIZADOR
        End Get
    End Property

    Private Sub frmTORROREXParticipante_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DataGridView1.AutoGenerateColumns = False
        btnSelecionar.Visible = ModoPrompt
        Dim SomenteLeitura As Boolean = (EstaServidorHistorico = "S")
        btnNovo.Enabled = Not SomenteLeitura
        btnSalvar.Enabled = Not SomenteLeitura
        btnExcluir.Enabled = Not SomenteLeitura
        DataGridView1.ReadOnly = SomenteLeitura
        txtPesquisa.Text = PromptNomePassado
        If Conexao.Trim.Length <> 0 Then Pesquisar()
    End Sub

    Private Sub Pesquisar()
        Try
            Dim Texto As String = "%" & txtPesquisa.Text.Trim.ToUpper & "%"
            Dim SQL As String = "SELECT CNPJCPF, " & String.Join(", ", Colunas) & " FROM Participante (NOLOCK)" &
                                " WHERE (UPPER(RazaoSocial) LIKE ? OR CNPJCPF LIKE ?) ORDER BY RazaoSocial"
            Dados = AcessoBanco.Consultar(Conexao, SQL, Texto, Texto)
            Dados.PrimaryKey = New DataColumn() {Dados.Columns("CNPJCPF")}
            DataGridView1.DataSource = Dados
            AjustarChave()
        Catch ex As Exception
            MsgBox("Erro ao Pesquisar os Participantes: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>O CNPJ/CPF de um participante gravado não muda; só o de uma linha nova é digitado.</summary>
    Private Sub AjustarChave()
        For Each Linha As DataGridViewRow In DataGridView1.Rows
            Dim Item As DataRowView = TryCast(Linha.DataBoundItem, DataRowView)
            If Item IsNot Nothing Then Linha.Cells("colCNPJCPF").ReadOnly = (Item.Row.RowState <> DataRowState.Added)
        Next
    End Sub

    ''' <summary>O que impede gravar o participante da linha ("" quando nada impede).</summary>
    Public Shared Function ConsistenciaParticipante(ByVal Linha As DataRow) As String
        Dim CNPJCPF As String = Linha("CNPJCPF").ToString.Trim
        Dim UF As String = Linha("UF").ToString.Trim.ToUpper
        Dim IE As String = Linha("IE").ToString.Trim.ToUpper
        If CNPJCPF.Length = 0 Then Return "CNPJ/CPF Não Informado"
        If Not TORROREXMonitorFuncoes.ValidaCNPJ_CPF(CNPJCPF) Then Return "CNPJ/CPF Inválido: " & CNPJCPF
        If Linha("RazaoSocial").ToString.Trim.Length = 0 Then Return "Razão Social Não Informada (" & CNPJCPF & ")"
        If UF.Length <> 0 AndAlso Not TORROREXMonitorFuncoes.ValidaUF(UF) Then Return "UF Inválida: " & UF & " (" & CNPJCPF & ")"
        If IE.Length <> 0 AndAlso IE <> "ISENTO" AndAlso UF.Length <> 0 AndAlso Not TORROREXMonitorFuncoes.ValidaIE(IE, UF) Then Return "Inscrição Estadual Inválida: " & IE & " (" & CNPJCPF & ")"
        Return ""
    End Function

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If Dados IsNot Nothing AndAlso Dados.GetChanges() IsNot Nothing Then
            If MsgBox("Existem Alterações Não Salvas. Deseja Descartá-las?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        End If
        Pesquisar()
    End Sub

    Private Sub txtPesquisa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPesquisa.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btnPesquisar_Click(sender, e)
        End If
    End Sub

    Private Sub btnNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovo.Click
        If Dados Is Nothing Then Exit Sub
        Dim Nova As DataRow = Dados.NewRow
        Nova("CodigoPais") = "1058"
        Nova("Pais") = "BRASIL"
        Dados.Rows.InsertAt(Nova, 0)
        AjustarChave()
        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("colCNPJCPF")
        DataGridView1.BeginEdit(True)
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Dados Is Nothing Then Exit Sub
        DataGridView1.EndEdit()
        Me.BindingContext(Dados).EndCurrentEdit()
        For Each Linha As DataRow In Dados.Rows
            If Linha.RowState = DataRowState.Added OrElse Linha.RowState = DataRowState.Modified Then
                Dim Erro As String = ConsistenciaParticipante(Linha)
                If Erro.Length <> 0 Then
                    MsgBox(Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
            End If
        Next
        Try
            ManutencaoTabela.Gravar(Conexao, "Participante", Dados, New String() {"CNPJCPF"}, Colunas)
            AjustarChave()
            MsgBox("Participantes Salvos!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Item As DataRowView = TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        If Item Is Nothing Then Exit Sub
        If MsgBox("Deseja Excluir o Participante " & Item("CNPJCPF").ToString & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Item.Row.Delete()
        btnSalvar_Click(sender, e)
    End Sub

    ''' <summary>Devolve o participante da linha nos campos Prompt...Retorno e fecha a tela.</summary>
    Public Sub RetornarParticipante(ByVal Linha As DataRow)
        PromptCodigoRetorno = Linha("CNPJCPF").ToString.Trim
        PromptRAZAOSOCIALRetorno = Linha("RazaoSocial").ToString.Trim
        PromptPARTENDERECORetorno = Linha("Endereco").ToString.Trim
        PromptPARTNUMRetorno = Linha("Nro").ToString.Trim
        PromptPARTBAIRRORetorno = Linha("Bairro").ToString.Trim
        PromptPARTCODMUNRetorno = Linha("CodigoCidade").ToString.Trim
        PromptPARTCODPAISRetorno = Linha("CodigoPais").ToString.Trim
        PromptPARTIERetorno = Linha("IE").ToString.Trim
        PromptPARTSUFRAMARetorno = Linha("Suframa").ToString.Trim
        PromptPARTCOMPLRetorno = Linha("Complemento").ToString.Trim
        PromptPARTUFRetorno = Linha("UF").ToString.Trim
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecionar.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Item As DataRowView = TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        If Item Is Nothing OrElse Item.Row.RowState = DataRowState.Added Then
            MsgBox("Salve o Participante Antes de Selecioná-lo", MsgBoxStyle.Exclamation, "MENSAGEM")
            Exit Sub
        End If
        RetornarParticipante(Item.Row)
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If ModoPrompt AndAlso e.RowIndex >= 0 Then btnSelecionar_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
