''' <summary>
''' Escolha do produto cadastrado (tabela Produtos da base SPED) a relacionar com o item do
''' documento do fabricante: lista os produtos que atendem aos filtros dados (EAN, EAN tributável,
''' NCM, parte da descrição) e devolve o escolhido em SelecionadoCodigoProduto. Com permissão de
''' cadastro, o produto que falta pode ser cadastrado já com os dados do item do fabricante (Atalho...).
''' </summary>
Public Class frmPRD

    Public ConnectionStringDB2 As String = ""
    Public ConnectionStringDBCentralizador As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""
    Public Identificacao As String = ""
    Public PRD As String = "N"
    Public MySettingsPRD As String = "N"
    Public TSPED As String = "N"
    Public INV As String = "N"
    Public WSProducaoPRD As String = ""
    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsClassificarSolicitacao As String = ""
    Public MySettingsAtenderSolicitacao As String = ""
    Public MySettingsCriarProdutosCAT As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public EstaServidorHistorico As String = "N"
    Public NomeCentralizador As String = ""
    Public NomeCaixaEntrada As String = ""
    Public IndAtiv As String = ""
    Public AtalhoNCMFabricante As String = ""
    Public AtalhoEANFabricante As String = ""
    Public AtalhoDescricaoFabricante As String = ""
    Public AtalhoUnidadeFabricante As String = ""
    Public AtalhoPLUdaGrid As String = ""
    Public FiltroEAN As String = ""
    Public FiltroEANTrib As String = ""
    Public FiltroNCM As String = ""
    Public FiltroDesc As String = ""

    Public SelecionadoCodigoProduto As String = ""

    ''' <summary>
    ''' A consulta dos produtos que atendem a todos os filtros preenchidos; o EAN tributável é
    ''' procurado também entre os códigos de barras adicionais (ProdutosCB).
    ''' </summary>
    Public Function MontaConsulta(ByVal Valores As List(Of Object)) As String
        Valores.Clear()
        Dim SQL As String = "SELECT p.Produto, p.CB, p.Descricao, NCM = ISNULL(p.capitulo, '') + ISNULL(p.item, ''), p.UnidadeEstoque FROM Produtos p (NOLOCK) WHERE ISNULL(p.Desativado, 'N') = 'N'"
        If FiltroEAN.Trim.Length <> 0 Then
            SQL &= " AND p.CB = ?"
            Valores.Add(FiltroEAN.Trim)
        End If
        If FiltroEANTrib.Trim.Length <> 0 Then
            SQL &= " AND (p.CB = ? OR EXISTS (SELECT 1 FROM ProdutosCB c (NOLOCK) WHERE c.Produto = p.Produto AND c.CB = ?))"
            Valores.Add(FiltroEANTrib.Trim) : Valores.Add(FiltroEANTrib.Trim)
        End If
        If FiltroNCM.Trim.Length <> 0 Then
            SQL &= " AND ISNULL(p.capitulo, '') + ISNULL(p.item, '') = ?"
            Valores.Add(FiltroNCM.Trim.Replace(".", ""))
        End If
        If txtFiltroDesc.Text.Trim.Length <> 0 Then
            SQL &= " AND UPPER(p.Descricao) LIKE ?"
            Valores.Add("%" & txtFiltroDesc.Text.Trim.ToUpper & "%")
        End If
        Return SQL & " ORDER BY p.Descricao"
    End Function

    Private Sub frmPRD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SelecionadoCodigoProduto = ""
        DataGridView1.AutoGenerateColumns = False
        txtFiltroDesc.Text = FiltroDesc
        lblFabricante.Text = "Item do Fabricante: " & AtalhoDescricaoFabricante & "   EAN: " & AtalhoEANFabricante & "   NCM: " & AtalhoNCMFabricante & "   Unidade: " & AtalhoUnidadeFabricante
        btnCadastrar.Enabled = (MySettingsPermCadastroProdutos = "S" AndAlso EstaServidorHistorico <> "S")
        If ConnectionStringSPED.Trim.Length <> 0 Then Pesquisar()
    End Sub

    Private Sub Pesquisar()
        Try
            Dim Valores As New List(Of Object)
            DataGridView1.DataSource = AcessoBanco.Consultar(ConnectionStringSPED, MontaConsulta(Valores), Valores.ToArray)
        Catch ex As Exception
            MsgBox("Erro ao Pesquisar os Produtos: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>O produto novo preenchido com os dados do item do fabricante.</summary>
    Public Function ProdutoDoFabricante() As DataRow
        Dim Tabela As New DataTable
        For Each Coluna As String In New String() {"Produto", "CB", "Descricao", "capitulo", "item", "UnidadeEstoque"}
            Tabela.Columns.Add(Coluna, GetType(String))
        Next
        Dim NCM As String = AtalhoNCMFabricante.Trim.Replace(".", "")
        Dim Linha As DataRow = Tabela.NewRow
        Linha("Produto") = AtalhoPLUdaGrid.Trim
        Linha("CB") = AtalhoEANFabricante.Trim
        Linha("Descricao") = AtalhoDescricaoFabricante.Trim.ToUpper
        Linha("capitulo") = Mid(NCM, 1, 4)
        Linha("item") = Mid(NCM, 5, 4)
        Linha("UnidadeEstoque") = AtalhoUnidadeFabricante.Trim.ToUpper
        Tabela.Rows.Add(Linha)
        Return Linha
    End Function

    Private Sub btnCadastrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCadastrar.Click
        Dim Tela As New frmProduto
        Tela.MySettingsDigitarProdutoRelacionado = MySettingsDigitarProdutoRelacionado
        Tela.MySettingsPermSincronizacaoCad = MySettingsPermSincronizacaoCad
        Tela.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        Tela.MySettingsIDCentralizador = MySettingsIDCentralizador
        Tela.MySettingsNomeCentralizador = NomeCentralizador
        Tela.MySettingsConnectionStringMYGASGER = ConnectionStringDB2
        Tela.MySettingsConnectionStringCENTRALIZADOR = ConnectionStringDBCentralizador
        Tela.MySettingsPermCadastroProdutos = MySettingsPermCadastroProdutos
        Tela.MySettingsValidaNCM = MySettingsValidaNCM
        Tela.MySettingsPerfilUsuario = MySettingsPerfilUsuario
        Tela.ConnectionStringSPED = ConnectionStringSPED
        Tela.NomeDatabaseSPED = NomeDatabaseSPED
        Tela.EstaServidorHistorico = EstaServidorHistorico
        Tela.CaixaEntrada = Identificacao
        Tela.NomeCaixaEntrada = NomeCaixaEntrada
        Tela.IndAtiv = IndAtiv
        Tela.PRD = PRD
        Tela.TSPED = TSPED
        Tela.INV = INV
        Tela.WSProducaoPRD = WSProducaoPRD
        Tela.Text = Tela.Text & " -    (" & Identificacao & ")"
        Tela.OpcaoFiltroProduto = "P"
        Tela.ValorFiltro = AtalhoPLUdaGrid.Trim
        Tela.NovoProduto = ProdutoDoFabricante()
        Tela.ShowDialog()
        If ConnectionStringSPED.Trim.Length <> 0 Then Pesquisar()
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        If ConnectionStringSPED.Trim.Length <> 0 Then Pesquisar()
    End Sub

    Private Sub Selecionar()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        SelecionadoCodigoProduto = Convert.ToString(DataGridView1.CurrentRow.Cells("colProduto").Value).Trim
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecionar.Click
        Selecionar()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then Selecionar()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
