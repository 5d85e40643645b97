''' <summary>
''' The asset register's start (opened by frmTORROREXGestaoCIAP with its context and settings),
''' its asset list and the field rules its handlers call.
''' </summary>
Partial Public Class frmTORROREXGestaoBens

    ''' <summary>True while the CIAP month of the calling screen is closed: no change is saved.</summary>
    Public OperacaoProibida As Boolean
    Public MySettingsUsuarioLogin As String = ""
    Public PRD As String = ""
    Public CaixaEntradaUF As String = ""
    Public CaixaEntradaNome As String = ""
    Public MySettingsDigitarProdutoRelacionado As String = ""
    Public MySettingsPermSincronizacaoCad As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsPermCadastroProdutos As String = ""
    Public MySettingsValidaNCM As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsPerfilUsuario As String = ""
    Public MySettingsClassificarSolicitacao As String = ""
    Public MySettingsAtenderSolicitacao As String = ""
    Public MySettingsCriarProdutosCAT As String = ""
    Public INV As String = ""
    Public INTE As String = ""
    Public TSPED As String = ""
    Public WSProducaoPRD As String = ""
    Public IndAtiv As String = ""

    ''' <summary>
    ''' Set by btnSalvar when the user agrees to discard the next month's calculation of an asset
    ''' appropriated in the open month.
    ''' </summary>
    Private AlteracaoExclusaoBemJaCalculadoNaProximaCompetencia As Boolean

    ''' <summary>Movement types of G125 (SPED EFD ICMS/IPI), "code - description".</summary>
    Private Shared ReadOnly TiposMovimento() As String = {
        "SI - Saldo inicial de bens imobilizados",
        "IM - Imobilização de bem individual",
        "IA - Imobilização em andamento - componente",
        "CI - Conclusão de imobilização em andamento - bem resultante",
        "MC - Imobilização oriunda do ativo circulante",
        "BA - Baixa do bem - fim do período de apropriação",
        "AT - Alienação ou transferência do bem",
        "PE - Perecimento, extravio ou deterioração do bem",
        "OT - Outras saídas do imobilizado"}

    Public Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String)
        InitializeComponent()
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringSPED = _ConnectionStringSPED
        Funcoes = New TORROREXFuncoes.TORROREXMonitorFuncoes
    End Sub

    Private Sub frmTORROREXGestaoBens_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ddlTipo.Items.Clear()
        ddlTipo.Items.AddRange({"1 - Bem", "2 - Componente"})
        cmbTipoMovimento.Items.Clear()
        cmbTipoMovimento.Items.AddRange(TiposMovimento)
        cmbFiltroTipoMovimento.Items.Clear()
        cmbFiltroTipoMovimento.Items.Add("<Todos>")
        cmbFiltroTipoMovimento.Items.AddRange(TiposMovimento)
        cmbFiltroTipoMovimento.SelectedIndex = 0
        cmbG130IND_EMIT.Items.Clear()
        cmbG130IND_EMIT.Items.AddRange({"0 - Emissão própria", "1 - Terceiros"})
        cmbG130COD_MOD.Items.Clear()
        cmbG130COD_MOD.Items.AddRange({"01 - Nota Fiscal", "1B - Nota Fiscal Avulsa", "04 - Nota Fiscal de Produtor", "55 - Nota Fiscal Eletrônica", "65 - Nota Fiscal de Consumidor Eletrônica"})

        ' The open CIAP month decides whether an asset appropriated in it may still be changed.
        Try
            Dim Competencia As String = New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada).RetornaPrimeiraCompetenciaAberta()
            If IsDate(Competencia) Then CompetenciaCIAPAberta = CDate(Competencia)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try

        LimpaTela()
        LiberaCampos(False)
        btnRefresh_Click(btnRefresh, EventArgs.Empty)
    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>Lists the inbox's assets, filtered by the last movement type chosen in the tool bar.</summary>
    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        Try
            Dim Bens As New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            Bens.CaixaEntrada = CaixaEntrada
            Bens.PopulaGridBens(DataGridView1, cmbFiltroTipoMovimento.Text, ckbSomenteMovimento.Checked, New DataSet)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>Enables or locks the asset's fields and the save and delete buttons.</summary>
    Private Sub LiberaCampos(ByVal Libera As Boolean)
        For Each Grupo As Control In {gp0300, gp0305, gp0600, gpG125, gpG126, gpG130G140, gpG140}
            Grupo.Enabled = Libera
        Next
        btnSalvar.Enabled = Libera
        btnExcluir.Enabled = Libera
        If Libera Then cmbTipoMovimento_SelectedIndexChanged(cmbTipoMovimento, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The document of the asset (G130/G140) is written only for the movements IM, IA, MC and AT
    ''' (btnSalvar), so its fields are open only for them.
    ''' </summary>
    Private Sub cmbTipoMovimento_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTipoMovimento.SelectedIndexChanged
        Dim ComDocumento As Boolean = {"IM", "IA", "MC", "AT"}.Contains(Mid(cmbTipoMovimento.Text, 1, 2))
        gpG130G140.Enabled = ComDocumento And gp0300.Enabled
        gpG140.Enabled = ComDocumento And gp0300.Enabled
    End Sub

    Private Sub txtG130COD_PART_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtG130COD_PART.LostFocus
        If txtG130COD_PART.Text.Trim.Length() = 0 Then
            lblCOD_PART.Text = ""
            Exit Sub
        End If
        Dim Itens As New TORROREXFuncoes.Participante(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        lblCOD_PART.Text = Itens.SelectItem(txtG130COD_PART.Text.Trim())
        If lblCOD_PART.Text.Trim.Length() = 0 Then
            MsgBox("CÓDIGO DO PARTICIPANTE inválido!", MsgBoxStyle.Information, "MENSAGEM")
            txtG130COD_PART.Text = ""
        End If
    End Sub

    Private Sub txtG130COD_ITEM_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtG130COD_ITEM.LostFocus
        If txtG130COD_ITEM.Text.Trim.Length() = 0 Then
            lblCOD_ITEM.Text = ""
            Exit Sub
        End If
        Dim Itens As New TORROREXFuncoes.Produtos(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        Dim Inv As String = ""
        Dim CEST As String = ""
        Dim Svr As String = ""
        lblCOD_ITEM.Text = Itens.SelectItem(txtG130COD_ITEM.Text.Trim(), False, Inv, CEST, False, Svr)
        If lblCOD_ITEM.Text.Trim.Length() = 0 Then
            MsgBox("CÓDIGO DO ITEM inválido!", MsgBoxStyle.Information, "MENSAGEM")
            txtG130COD_ITEM.Text = ""
        End If
    End Sub

    ''' <summary>Whether Mes/Ano lies within the inbox's CIAP validity (RFDCaixaEntrada).</summary>
    Private Function VerificaVigenciaCIAP(ByVal Mes As String, ByVal Ano As String) As Boolean
        Dim Vigencia As New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Return Vigencia.CompetenciaNaVigencia(New Date(CInt(Ano), CInt(Mes), 1))
    End Function

End Class
