''' <summary>
''' Pesquisa genérica de código e descrição numa das tabelas de cadastro (Tabela): municípios,
''' CNAE, NCM, produtos referenciais, coleção de produtos, feriados, participantes e bens do ativo.
''' O texto de DescricaoDefault abre a pesquisa já feita; a linha escolhida volta em
''' SelecionadoCodigo e SelecionadoDescricao (vazios quando nada é escolhido).
''' </summary>
Public Class frm99

    Public Tabela As String = ""
    Public ConnectionStringDB As String = ""
    Public UF As String = ""
    Public CaixaEntrada As String = ""
    Public DescricaoDefault As String = ""
    Public TelaOrigem As String = ""
    Public InstrucaoComplementarRevisaoCadastro As String = ""
    Public RestringeVisaoNCMPermissoesUsuario As String = ""
    Public flagColecaoProdutosByDescricao As Boolean = False
    Public flagColecaoProdutosByNCM As Boolean = False
    Public TAGs As String = ""
    Public RestringirVigenciaParaEFDMatrizProdutos As Boolean = False

    Public SelecionadoCodigo As String = ""
    Public SelecionadoDescricao As String = ""

    ''' <summary>
    ''' A consulta de Codigo e Descricao da tabela pesquisada, filtrada por Texto (parte da
    ''' descrição, ou do código) e pelos campos da tela; os valores dos "?" vão em Valores.
    ''' </summary>
    Public Function MontaConsulta(ByVal Texto As String, ByVal Valores As List(Of Object)) As String
        Dim Pesquisa As String = "%" & If(Texto, "").Trim.ToUpper & "%"
        Dim SQL As String
        Valores.Clear()
        Select Case Tabela.Trim.ToUpper
            Case "RFDMUNICIPIO", "TORROREXMUNICIPIO"
                SQL = "SELECT Codigo, Descricao = Cidade FROM " & Tabela.Trim & " (NOLOCK) WHERE UPPER(Cidade) LIKE ?"
                Valores.Add(Pesquisa)
                If UF.Trim.Length <> 0 Then
                    SQL &= " AND UF = ?"
                    Valores.Add(UF.Trim)
                End If
                SQL &= " ORDER BY Cidade"
            Case "EFDMATRIZCNAE"
                SQL = "SELECT Codigo = CNAE, Descricao FROM EFDMatrizCNAE (NOLOCK) WHERE (UPPER(Descricao) LIKE ? OR CNAE LIKE ?) ORDER BY CNAE"
                Valores.Add(Pesquisa) : Valores.Add(Pesquisa)
            Case "EFDMATRIZNCM"
                SQL = "SELECT Codigo = capitulo + item, Descricao FROM EFDMatrizNCM (NOLOCK) WHERE (UPPER(Descricao) LIKE ? OR capitulo + item LIKE ?)"
                Valores.Add(Pesquisa) : Valores.Add(Pesquisa)
                SQL &= TORROREXMonitorFuncoes.AdicionarClausulaPermissaoCapituloUsuario(RestringeVisaoNCMPermissoesUsuario, "capitulo")
                SQL &= " ORDER BY capitulo, item"
            Case "EFDMATRIZPRODUTOS"
                SQL = "SELECT Codigo = Produto, Descricao = ISNULL(Marca, '') FROM EFDMatrizProdutos (NOLOCK) WHERE Produto LIKE ?"
                Valores.Add(If(Texto, "").Trim & "%")
                If TAGs.Trim.Length <> 0 Then
                    SQL &= " AND UPPER(ISNULL(Marca, '')) LIKE ?"
                    Valores.Add("%" & TAGs.Trim.ToUpper & "%")
                End If
                If RestringirVigenciaParaEFDMatrizProdutos Then SQL &= " AND DataHoraMudanca IS NULL"
                SQL &= " ORDER BY Produto"
            Case "COLECAO_PRODUTOS_ITWORKS"
                SQL = "SELECT Codigo = EAN, Descricao FROM COLECAO_PRODUTOS_ITWORKS (NOLOCK) WHERE "
                If flagColecaoProdutosByNCM Then
                    SQL &= "NCM LIKE ?"
                    Valores.Add(If(Texto, "").Trim & "%")
                Else
                    SQL &= "UPPER(Descricao) LIKE ?"
                    Valores.Add(Pesquisa)
                End If
                SQL &= " ORDER BY Descricao"
            Case "TORROREXMATRIZFERIADOS"
                SQL = "SELECT DISTINCT Codigo = f.CodigoCidade, Descricao = m.Cidade FROM TORROREXMatrizFeriados f (NOLOCK)" &
                      " INNER JOIN TORROREXMatrizMunicipio m (NOLOCK) ON (m.Codigo = f.CodigoCidade) WHERE UPPER(m.Cidade) LIKE ? ORDER BY m.Cidade"
                Valores.Add(Pesquisa)
            Case "PARTICIPANTE"
                SQL = "SELECT Codigo = CNPJCPF, Descricao = RazaoSocial FROM Participante (NOLOCK) WHERE (UPPER(RazaoSocial) LIKE ? OR CNPJCPF LIKE ?) ORDER BY RazaoSocial"
                Valores.Add(Pesquisa) : Valores.Add(Pesquisa)
            Case "CADASTROATIVOIMOBILIZADO"
                SQL = "SELECT Codigo = CodigoBem, Descricao FROM CadastroAtivoImobilizado (NOLOCK) WHERE CaixaEntrada = ? AND (UPPER(Descricao) LIKE ? OR CodigoBem LIKE ?) ORDER BY CodigoBem"
                Valores.Add(CaixaEntrada.Trim) : Valores.Add(Pesquisa) : Valores.Add(Pesquisa)
            Case Else
                Throw New ArgumentException("Tabela Não Prevista Para Pesquisa: " & Tabela)
        End Select
        Return SQL
    End Function

    Private Sub frm99_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SelecionadoCodigo = ""
        SelecionadoDescricao = ""
        DataGridView1.AutoGenerateColumns = False
        lblInstrucao.Text = InstrucaoComplementarRevisaoCadastro
        Me.Text = "Pesquisa - " & Tabela
        txtPesquisa.Text = DescricaoDefault
        If ConnectionStringDB.Trim.Length <> 0 AndAlso (DescricaoDefault.Trim.Length <> 0 OrElse TAGs.Trim.Length <> 0) Then Pesquisar()
    End Sub

    Private Sub frm99_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Vindo da busca por CEP, a cidade achada basta quando só uma corresponde.
        If TelaOrigem = "CEP" AndAlso DataGridView1.Rows.Count = 1 Then Selecionar()
    End Sub

    Private Sub Pesquisar()
        Try
            Dim Valores As New List(Of Object)
            Dim SQL As String = MontaConsulta(txtPesquisa.Text, Valores)
            DataGridView1.DataSource = AcessoBanco.Consultar(ConnectionStringDB, SQL, Valores.ToArray)
        Catch ex As Exception
            MsgBox("Erro na Pesquisa: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    Private Sub Selecionar()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        SelecionadoCodigo = Convert.ToString(DataGridView1.CurrentRow.Cells("colCodigo").Value).Trim
        SelecionadoDescricao = Convert.ToString(DataGridView1.CurrentRow.Cells("colDescricao").Value).Trim
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        Pesquisar()
    End Sub

    Private Sub txtPesquisa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPesquisa.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Pesquisar()
        End If
    End Sub

    Private Sub btnSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecionar.Click
        Selecionar()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then Selecionar()
    End Sub

End Class
