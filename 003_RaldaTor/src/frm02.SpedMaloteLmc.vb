Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the registration of the inboxes: fills the UF, product-code rule and adjustment-code
    ''' combos (the E111 adjustment codes of RFDCodAjusteE111, value the code's id, as the selected
    ''' inbox sets them) and lists the inboxes (btnRefresh).
    ''' </summary>
    Private Sub frm02_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        pnlDeduzirICMSdePISCOFINS.Visible = False
        CriaComboUF(cmbUF, True)
        PopularComboRegraConversaoCadProdutos()
        PopularComboRegraConversaoCadProdutosSaida()
        PopularCombosDeduzirICMSdePisConfins()
        Try
            Dim Codigos As New DataTable("CodAjuste")
            Dim Adaptador As New OleDb.OleDbDataAdapter("select CodigoAjuste, Descricao = COD_AJ_APUR + ' - ' + isnull(DescricaoPropria,'') from RFDCodAjusteE111 with (nolock) order by COD_AJ_APUR",
                                                  My.Settings.ConnectionStringDB)
            Adaptador.Fill(Codigos)
            For n As Integer = 11 To 54
                Dim Achados() As Control = Me.Controls.Find("cmbCodAjuste_" & n, True)
                If Achados.Length = 0 Then Continue For
                Dim Combo As ComboBox = CType(Achados(0), ComboBox)
                Combo.DisplayMember = "Descricao"
                Combo.ValueMember = "CodigoAjuste"
                Combo.DataSource = Codigos.Copy
                Combo.SelectedIndex = -1
            Next
        Catch ex As Exception
            MsgBox("Erro ao Carregar os Códigos de Ajuste: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
            Exit Sub
        End Try
        Try
            btnRefresh_Click(sender, e)
        Catch ex As Exception
            MsgBox("Erro ao Listar as Caixas de Entrada: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        End Try
    End Sub

    ''' <summary>
    ''' The rules by which the product code of a note item is taken when the item has none set
    ''' (GeraNovaContabilizacaoNF.TrataProdutoConformeRegra): "1" the supplier's code, "2" the EAN
    ''' (the supplier's code when there is no EAN). The value is saved as the rule's code.
    ''' </summary>
    Friend Shared Function RegrasConversaoCadProdutos() As DataTable
        Dim Tabela As New DataTable("Regras")
        Tabela.Columns.Add("Codigo", GetType(String))
        Tabela.Columns.Add("Descricao", GetType(String))
        Tabela.Rows.Add("1", "1 - Código do Produto do Fornecedor")
        Tabela.Rows.Add("2", "2 - EAN (sem EAN, Código do Produto do Fornecedor)")
        Return Tabela
    End Function

    ''' <summary>Exports to a spreadsheet the change log of the tab chosen in TcLog.</summary>
    Private Sub btnExportarLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportarLog.Click
        Dim Grid As DataGridView = Nothing
        If TcLog.SelectedTab IsNot Nothing Then Grid = TcLog.SelectedTab.Controls.OfType(Of DataGridView)().FirstOrDefault()
        If Grid Is Nothing OrElse Grid.Rows.Count = 0 Then
            MsgBox("Não Há Registros de Log Para Exportar", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ExportToExcel(Grid, "", False, False)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The exclusion of the ICMS from the PIS/COFINS base is set on its own panel of the federal
    ''' tab: the button brings it over the tab, Voltar puts it away, Salvar puts it away and saves
    ''' the inbox with the options chosen.
    ''' </summary>
    Private Sub btnDeduzirICMSdePisConfins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeduzirICMSdePisConfins.Click
        pnlDeduzirICMSdePISCOFINS.Location = New Point(0, 0)
        pnlDeduzirICMSdePISCOFINS.Visible = True
        pnlDeduzirICMSdePISCOFINS.BringToFront()
    End Sub

    Private Sub btnVoltarDeduzirICMSdePisConfins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVoltarDeduzirICMSdePisConfins.Click
        pnlDeduzirICMSdePISCOFINS.Visible = False
    End Sub

    Private Sub btnOKDeduzirICMSdePisConfins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOKDeduzirICMSdePisConfins.Click
        pnlDeduzirICMSdePISCOFINS.Visible = False
        btnSalvar_Click(btnSalvar, e)
    End Sub

    Private Sub PopularComboRegraConversaoCadProdutos()
        cmbRegraConversaoCadProdutos.DisplayMember = "Descricao"
        cmbRegraConversaoCadProdutos.ValueMember = "Codigo"
        cmbRegraConversaoCadProdutos.DataSource = RegrasConversaoCadProdutos()
    End Sub

    Private Sub PopularComboRegraConversaoCadProdutosSaida()
        cmbRegraConversaoCadProdutosSaida.DisplayMember = "Descricao"
        cmbRegraConversaoCadProdutosSaida.ValueMember = "Codigo"
        cmbRegraConversaoCadProdutosSaida.DataSource = RegrasConversaoCadProdutos()
    End Sub

    ''' <summary>
    ''' Like the other MontaCamposLogAlteracao functions, for the registration data of the inbox:
    ''' compares the stored row with the screen before the save and, when a field differs, writes
    ''' the audit row (old values of the changed fields) of the tab "tabDadosCadastrais".
    ''' </summary>
    Private Function MontaCamposLogAlteracaoDadosCadastrais() As String
        Dim Campos As New List(Of KeyValuePair(Of String, String)) From {
            New KeyValuePair(Of String, String)("Nome", txtNome.Text),
            New KeyValuePair(Of String, String)("Endereco", txtEndereco.Text),
            New KeyValuePair(Of String, String)("Nro", txtNro.Text),
            New KeyValuePair(Of String, String)("Complemento", txtComplemento.Text),
            New KeyValuePair(Of String, String)("Bairro", txtBairro.Text),
            New KeyValuePair(Of String, String)("Cidade", txtCidade.Text),
            New KeyValuePair(Of String, String)("UF", cmbUF.Text),
            New KeyValuePair(Of String, String)("CEP", txtCEP.Text),
            New KeyValuePair(Of String, String)("Telefone", txtTelefone.Text),
            New KeyValuePair(Of String, String)("Contato", txtContato.Text),
            New KeyValuePair(Of String, String)("Email", txtEmail.Text),
            New KeyValuePair(Of String, String)("IE", txtIE.Text),
            New KeyValuePair(Of String, String)("CNAE", txtCNAE.Text),
            New KeyValuePair(Of String, String)("GrupoEconomico", txtGrupoEconomico.Text)}
        Dim Conexao As New OleDb.OleDbConnection(My.Settings.ConnectionStringDB)
        Dim Comando As New OleDb.OleDbCommand("select " & String.Join(", ", Campos.Select(Function(c) c.Key)) & " from TORROREXCaixaEntrada where Identificacao = ?", Conexao)
        Comando.Parameters.AddWithValue("@Identificacao", txtIdentificacao.Text.Trim)
        Dim Dados As New DataTable("CaixaEntrada")
        Dim Adaptador As New OleDb.OleDbDataAdapter(Comando)
        Adaptador.Fill(Dados)
        Dim CamposSalvos As String = ""
        Dim CamposAlterados As String = ""
        For Each Linha As DataRow In Dados.Rows
            For Each Campo As KeyValuePair(Of String, String) In Campos
                Dim Gravado As String = Linha(Campo.Key).ToString.Trim
                CamposSalvos &= Campo.Key & "=" & Gravado & "|"
                If Gravado <> Campo.Value.Trim Then CamposAlterados &= Campo.Key & "=" & Gravado & "|"
            Next
        Next
        If CamposAlterados.Length > 0 Then
            Comando.CommandText = "insert into TORROREXCaixaEntrada_LogAlteracao (Usuario, DataHora, CaixaEntrada, Aba, TodosCamposSalvos, CamposAlterados) values (?, GETDATE(), ?, ?, ?, ?)"
            Comando.Parameters.Clear()
            Comando.Parameters.AddWithValue("@Usuario", My.Settings.UsuarioLogin)
            Comando.Parameters.AddWithValue("@CaixaEntrada", txtIdentificacao.Text.Trim)
            Comando.Parameters.AddWithValue("@Aba", "tabDadosCadastrais")
            Comando.Parameters.AddWithValue("@TodosCamposSalvos", CamposSalvos)
            Comando.Parameters.AddWithValue("@CamposAlterados", CamposAlterados)
            Try
                Conexao.Open()
                Comando.ExecuteNonQuery()
            Finally
                If Conexao.State = ConnectionState.Open Then Conexao.Close()
            End Try
        End If
        Return CamposAlterados
    End Function

    ''' <summary>
    ''' The options of the exclusion of the ICMS from the PIS/COFINS base, per kind of document, as
    ''' the inbox saves them (TORROREXCaixaEntrada.DeduzirICMSdePisConfins*): the last code of each
    ''' list is the one the importers (002 frmTurboSpedImpMovDOC, the PIS/COFINS assessment) read as
    ''' "not applied" (NF-e exits, CT-e exits and returns on entry 3, SAT/NFC and NF-e entries 4,
    ''' ECF 2); entries option 1 takes the XML as reference and SAT/NFC option 3 the registration's
    ''' view (frm02's save checks), options 1 and 2 of SAT/NFC the XML's view.
    ''' </summary>
    Public Shared Function OpcoesDeduzirICMSdePisConfins(ByVal NaoAplicar As String, ByVal ParamArray Descricoes() As String) As DataTable
        Dim Tabela As New DataTable("Opcoes")
        Tabela.Columns.Add("Codigo", GetType(String))
        Tabela.Columns.Add("Descricao", GetType(String))
        For n As Integer = 0 To Descricoes.Length - 1
            Tabela.Rows.Add(CStr(n + 1), CStr(n + 1) & " - " & Descricoes(n))
        Next
        Tabela.Rows.Add(NaoAplicar, NaoAplicar & " - Não Aplicar a Exclusão")
        Return Tabela
    End Function

    Private Sub PopularCombosDeduzirICMSdePisConfins()
        Dim Aplicar As String = "Aplicar a Exclusão"
        Dim Listas As New Dictionary(Of ComboBox, DataTable) From {
            {cmbDeduzirICMSdePisConfinsNFEEntradas, OpcoesDeduzirICMSdePisConfins("4", Aplicar & " - XML como Referência", Aplicar & " - Critério 2", Aplicar & " - Critério 3")},
            {cmbDeduzirICMSdePisConfinsNFESaidas, OpcoesDeduzirICMSdePisConfins("3", Aplicar & " - Critério 1", Aplicar & " - Critério 2")},
            {cmbDeduzirICMSdePisConfinsSATNFC, OpcoesDeduzirICMSdePisConfins("4", Aplicar & " - Visão do XML", Aplicar & " - Visão do XML (Critério 2)", Aplicar & " - Visão do Cadastro")},
            {cmbDeduzirICMSdePisConfinsECF, OpcoesDeduzirICMSdePisConfins("2", Aplicar)},
            {cmbDeduzirICMSdePisConfinsCTESaidas, OpcoesDeduzirICMSdePisConfins("3", Aplicar & " - Critério 1", Aplicar & " - Critério 2")},
            {cmbDeduzirICMSdePisConfinsDevolucoesSaidas, OpcoesDeduzirICMSdePisConfins("3", Aplicar & " - Critério 1", Aplicar & " - Critério 2")},
            {cmbDeduzirICMSdePisConfinsDevolucoesEntradas, OpcoesDeduzirICMSdePisConfins("4", Aplicar & " - Critério 1", Aplicar & " - Critério 2", Aplicar & " - Critério 3")}}
        For Each Item As KeyValuePair(Of ComboBox, DataTable) In Listas
            Item.Key.DisplayMember = "Descricao"
            Item.Key.ValueMember = "Codigo"
            Item.Key.DataSource = Item.Value
        Next
    End Sub

    ''' <summary>
    ''' An option that applies the exclusion opens its validity dates and its CFOP list; the last
    ''' ("not applied") closes them and empties the dates, as the granted-credit dates do.
    ''' </summary>
    Private Sub cmbDeduzirICMSdePisConfinsNFEEntradas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDeduzirICMSdePisConfinsNFEEntradas.SelectedIndexChanged
        AjustaVigenciaDeduzirICMS(cmbDeduzirICMSdePisConfinsNFEEntradas, "4", txtDeduzirICMSdePisConfins_VigenciaInicialEntradas, txtDeduzirICMSdePisConfins_VigenciaFinalEntradas, btnDeduzirICMSdePisConfinsCFOP)
    End Sub

    Private Sub cmbDeduzirICMSdePisConfinsNFESaidas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDeduzirICMSdePisConfinsNFESaidas.SelectedIndexChanged
        AjustaVigenciaDeduzirICMS(cmbDeduzirICMSdePisConfinsNFESaidas, "3", txtDeduzirICMSdePisConfins_VigenciaInicialSaidas, txtDeduzirICMSdePisConfins_VigenciaFinalSaidas, btnDeduzirICMSdePisConfinsCFOPSaidas)
    End Sub

    Private Sub AjustaVigenciaDeduzirICMS(ByVal Combo As ComboBox, ByVal NaoAplicar As String, ByVal txtInicial As MaskedTextBox, ByVal txtFinal As MaskedTextBox, ByVal btnCFOP As Button)
        Dim Aplica As Boolean = Combo.SelectedIndex >= 0 AndAlso CStr(If(Combo.SelectedValue, "")) <> NaoAplicar
        txtInicial.Enabled = Aplica
        txtFinal.Enabled = Aplica
        btnCFOP.Enabled = Aplica
        If Not Aplica Then
            txtInicial.Text = ""
            txtFinal.Text = ""
        End If
    End Sub

    ''' <summary>A validity date is either left blank or a real date (dd/MM/yyyy).</summary>
    Public Shared Function VigenciaValida(ByVal Texto As String) As Boolean
        If Texto.Replace("/", "").Trim.Length = 0 Then Return True
        Return DataVigencia(Texto).HasValue
    End Function

    Private Shared Function DataVigencia(ByVal Texto As String) As Date?
        Dim Data As Date
        If Date.TryParseExact(Texto.Trim, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Data) Then Return Data
        Return Nothing
    End Function

    Private Sub txtDeduzirICMSdePisConfins_Vigencia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeduzirICMSdePisConfins_VigenciaInicialEntradas.LostFocus, txtDeduzirICMSdePisConfins_VigenciaFinalEntradas.LostFocus, txtDeduzirICMSdePisConfins_VigenciaInicialSaidas.LostFocus, txtDeduzirICMSdePisConfins_VigenciaFinalSaidas.LostFocus
        Dim Campo As MaskedTextBox = CType(sender, MaskedTextBox)
        If Not VigenciaValida(Campo.Text) Then
            MsgBox("Data de Vigência Inválida", MsgBoxStyle.Exclamation, "MENSAGEM")
            Campo.Focus()
            Exit Sub
        End If
        For Each Par() As MaskedTextBox In {New MaskedTextBox() {txtDeduzirICMSdePisConfins_VigenciaInicialEntradas, txtDeduzirICMSdePisConfins_VigenciaFinalEntradas},
                                           New MaskedTextBox() {txtDeduzirICMSdePisConfins_VigenciaInicialSaidas, txtDeduzirICMSdePisConfins_VigenciaFinalSaidas}}
            If Array.IndexOf(Par, Campo) >= 0 AndAlso DataVigencia(Par(0).Text).HasValue AndAlso DataVigencia(Par(1).Text).HasValue AndAlso DataVigencia(Par(1).Text).Value < DataVigencia(Par(0).Text).Value Then
                MsgBox("A Vigência Final Não Pode Ser Anterior à Inicial", MsgBoxStyle.Exclamation, "MENSAGEM")
                Campo.Focus()
            End If
        Next
    End Sub

End Class
