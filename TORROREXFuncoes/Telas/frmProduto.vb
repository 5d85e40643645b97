''' <summary>
''' Cadastro de produtos da caixa de entrada (tabela Produtos da base SPED): pesquisa por
''' descrição, código, EAN ou NCM, inclusão, alteração e exclusão na grade. Sem a permissão de
''' cadastro de produtos (MySettingsPermCadastroProdutos "S"), ou na base histórica, a tela só
''' consulta. Com MySettingsValidaNCM "S" o NCM gravado tem de existir na matriz de NCM.
''' </summary>
Public Class frmProduto

    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsClassificarSolicitacao As String = ""
    Public MySettingsAtenderSolicitacao As String = ""
    Public MySettingsCriarProdutosCAT As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""
    Public PRD As String = "N"
    Public INTE As String = "N"
    Public TSPED As String = "N"
    Public INV As String = "N"
    Public WSProducaoPRD As String = ""
    Public EstaServidorHistorico As String = "N"
    Public TelaOrigemNaoMenu As String = ""
    Public Centralizador As String = ""
    Public CaixaEntrada As String = ""
    Public CaixaEntradaUF As String = ""
    Public IndAtiv As String = ""
    Public NomeCaixaEntrada As String = ""
    Public RelacionarProdutosNaoCadastrados As String = "N"
    Public ValorFiltro As String = ""
    Public OpcaoFiltroProduto As String = ""

    ' Um produto novo que a tela de pesquisa de produtos (frmPRD) pede para cadastrar já preenchido.
    Friend NovoProduto As DataRow

    Friend Shared ReadOnly Colunas() As String = {"CB", "Descricao", "Apelido", "capitulo", "item", "UnidadeEstoque", "TipoItem", "CodigoServico",
                                                 "ProdutoEssencial", "ContaContabil", "ContaContabilEntradas", "ProdutoReferencialSPED", "Desativado"}
    Private Dados As DataTable

    Private ReadOnly Property PodeAlterar As Boolean
        Get
            Return MySettingsPermCadastroProdutos = "S" AndAlso EstaServidorHistorico <> "S"
        End Get
    End Property

    Private Sub frmProduto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DataGridView1.AutoGenerateColumns = False
        btnNovo.Enabled = PodeAlterar
        btnSalvar.Enabled = PodeAlterar
        btnExcluir.Enabled = PodeAlterar
        DataGridView1.ReadOnly = Not PodeAlterar
        Select Case OpcaoFiltroProduto
            Case "P" : cmbOpcaoFiltro.SelectedIndex = 1
            Case "E" : cmbOpcaoFiltro.SelectedIndex = 2
            Case "N" : cmbOpcaoFiltro.SelectedIndex = 3
            Case Else : cmbOpcaoFiltro.SelectedIndex = 0
        End Select
        txtPesquisa.Text = ValorFiltro
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub
        If ValorFiltro.Trim.Length <> 0 OrElse NovoProduto IsNot Nothing Then Pesquisar()
        If NovoProduto IsNot Nothing AndAlso Dados IsNot Nothing AndAlso PodeAlterar Then
            Dim Nova As DataRow = Dados.NewRow
            For Each Coluna As DataColumn In NovoProduto.Table.Columns
                If Dados.Columns.Contains(Coluna.ColumnName) Then Nova(Coluna.ColumnName) = NovoProduto(Coluna)
            Next
            Dados.Rows.InsertAt(Nova, 0)
            AjustarChave()
        End If
    End Sub

    ''' <summary>A consulta dos produtos pela opção de pesquisa escolhida (0 descrição, 1 código, 2 EAN, 3 NCM).</summary>
    Public Shared Function MontaConsulta(ByVal Opcao As Integer, ByVal Texto As String, ByVal Valores As List(Of Object)) As String
        Dim SQL As String = "SELECT Produto, " & String.Join(", ", Colunas) & " FROM Produtos (NOLOCK) WHERE "
        Dim Valor As String = If(Texto, "").Trim
        Valores.Clear()
        Select Case Opcao
            Case 1
                SQL &= "Produto LIKE ?"
                Valores.Add(Valor & "%")
            Case 2
                SQL &= "CB = ?"
                Valores.Add(Valor)
            Case 3
                SQL &= "capitulo + item LIKE ?"
                Valores.Add(Valor.Replace(".", "") & "%")
            Case Else
                SQL &= "UPPER(Descricao) LIKE ?"
                Valores.Add("%" & Valor.ToUpper & "%")
        End Select
        Return SQL & " ORDER BY Produto"
    End Function

    Private Sub Pesquisar()
        Try
            Dim Valores As New List(Of Object)
            Dados = AcessoBanco.Consultar(ConnectionStringSPED, MontaConsulta(cmbOpcaoFiltro.SelectedIndex, txtPesquisa.Text, Valores), Valores.ToArray)
            Dados.PrimaryKey = New DataColumn() {Dados.Columns("Produto")}
            DataGridView1.DataSource = Dados
            AjustarChave()
        Catch ex As Exception
            MsgBox("Erro ao Pesquisar os Produtos: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub AjustarChave()
        For Each Linha As DataGridViewRow In DataGridView1.Rows
            Dim Item As DataRowView = TryCast(Linha.DataBoundItem, DataRowView)
            If Item IsNot Nothing Then Linha.Cells("colProduto").ReadOnly = (Item.Row.RowState <> DataRowState.Added)
        Next
    End Sub

    ''' <summary>O que impede gravar o produto da linha ("" quando nada impede).</summary>
    Public Shared Function ConsistenciaProduto(ByVal Linha As DataRow) As String
        Dim Produto As String = Linha("Produto").ToString.Trim
        If Produto.Length = 0 Then Return "Código do Produto Não Informado"
        If Linha("Descricao").ToString.Trim.Length = 0 Then Return "Descrição Não Informada (" & Produto & ")"
        Dim NCM As String = Linha("capitulo").ToString.Trim & Linha("item").ToString.Trim
        If NCM.Length <> 0 AndAlso Not (NCM.Length = 8 AndAlso NCM.All(AddressOf Char.IsDigit)) Then Return "NCM Inválido: " & NCM & " (" & Produto & ")"
        Dim EAN As String = Linha("CB").ToString.Trim
        If EAN.Length <> 0 AndAlso (TORROREXMonitorFuncoes.CalculaDigitoEAN(EAN) = "" OrElse Not EAN.EndsWith(TORROREXMonitorFuncoes.CalculaDigitoEAN(EAN))) Then
            Return "EAN Inválido: " & EAN & " (" & Produto & ")"
        End If
        Dim TipoItem As String = Linha("TipoItem").ToString.Trim
        If TipoItem.Length <> 0 AndAlso Array.IndexOf(New String() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "99"}, TipoItem) < 0 Then
            Return "Tipo do Item Inválido: " & TipoItem & " (" & Produto & ")"
        End If
        Return ""
    End Function

    Private Function NCMExisteNaMatriz(ByVal Capitulo As String, ByVal Item As String) As Boolean
        Return AcessoBanco.Consultar(MySettingsConnectionStringMYGASGER, "SELECT 1 FROM EFDMatrizNCM (NOLOCK) WHERE capitulo = ? AND item = ?", Capitulo, Item).Rows.Count <> 0
    End Function

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If Dados IsNot Nothing AndAlso Dados.GetChanges() IsNot Nothing Then
            If MsgBox("Existem Alterações Não Salvas. Deseja Descartá-las?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        End If
        If ConnectionStringSPED.Trim.Length <> 0 Then Pesquisar()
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
        Nova("ProdutoEssencial") = "N"
        Nova("Desativado") = "N"
        Dados.Rows.InsertAt(Nova, 0)
        AjustarChave()
        DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("colProduto")
        DataGridView1.BeginEdit(True)
    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        If Dados Is Nothing Then Exit Sub
        DataGridView1.EndEdit()
        Me.BindingContext(Dados).EndCurrentEdit()
        Try
            For Each Linha As DataRow In Dados.Rows
                If Linha.RowState <> DataRowState.Added AndAlso Linha.RowState <> DataRowState.Modified Then Continue For
                Dim Erro As String = ConsistenciaProduto(Linha)
                If Erro.Length = 0 AndAlso MySettingsValidaNCM = "S" AndAlso Linha("capitulo").ToString.Trim.Length <> 0 _
                   AndAlso Not NCMExisteNaMatriz(Linha("capitulo").ToString.Trim, Linha("item").ToString.Trim) Then
                    Erro = "NCM Não Existe na Matriz de NCM: " & Linha("capitulo").ToString.Trim & Linha("item").ToString.Trim & " (" & Linha("Produto").ToString.Trim & ")"
                End If
                If Erro.Length <> 0 Then
                    MsgBox(Erro, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
            Next
            ManutencaoTabela.Gravar(ConnectionStringSPED, "Produtos", Dados, New String() {"Produto"}, Colunas)
            AjustarChave()
            MsgBox("Produtos Salvos!", MsgBoxStyle.Information, "MENSAGEM")
        Catch ex As Exception
            MsgBox("Erro No Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim Item As DataRowView = TryCast(DataGridView1.CurrentRow.DataBoundItem, DataRowView)
        If Item Is Nothing Then Exit Sub
        If MsgBox("Deseja Excluir o Produto " & Item("Produto").ToString & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then Exit Sub
        Item.Row.Delete()
        btnSalvar_Click(sender, e)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
