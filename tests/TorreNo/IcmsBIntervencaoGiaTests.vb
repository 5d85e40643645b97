''' <summary>
''' TorreNo, group ICMS-B: the entry CFOP x item-type intervention screen, the GIA
''' other-occurrence dialog with its sub-item store, the rural producer screen, the inventory
''' CFOP screen and the asset register of the CIAP.
''' </summary>
Public Class IcmsBIntervencaoGiaTests

    Private Shared Function Campo(ByVal Tela As Form, ByVal Nome As String) As Control
        Return Tela.Controls.Find(Nome, True).Single()
    End Function

    ''' <summary>A tool-strip button of the screen (Friend WithEvents), by its name.</summary>
    Private Shared Function Botao(ByVal Tela As Form, ByVal Nome As String) As ToolStripButton
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), ToolStripButton)
    End Function

    ''' <summary>
    ''' The screens hold OleDb fields, whose constructor throws under Mono: this runs Form's
    ''' constructor and the screen's InitializeComponent alone (controls and their Handles as the
    ''' program has them), then the screen's Load handler.
    ''' </summary>
    Private Shared Function TelaSemConexao(Of T As Form)(ByVal Load As String, ByVal Prepara As Action(Of T)) As T
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(T)), T)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(T).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Prepara(Tela)
        Tela.Show()
        GetType(T).GetMethod(Load, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, {Tela, EventArgs.Empty})
        Return Tela
    End Function

    Private Shared Function Intervencao() As TorreNo.TORROREXIntervencaoCFOPTipoItem
        Return TelaSemConexao(Of TorreNo.TORROREXIntervencaoCFOPTipoItem)("TORROREXIntervencaoCFOPTipoItem_Load",
            Sub(t)
                t.CaixaEntrada = "12345678000199"
                t.MySettingsConnectionStringSPED = ""
            End Sub)
    End Function

    <Fact>
    Public Sub Intervencao_SalvarUmaRegraChegaAoBanco()
        ' Load lists the rules (no database here: a message); a complete rule passes the checks
        ' and goes to IntervencaoCFOPTipoItem, whose connection Mono cannot create.
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.TORROREXIntervencaoCFOPTipoItem = Intervencao()
            Try
                Assert.True(Tela.Visible)
                Campo(Tela, "cmbCFOP").Text = "1102-Compra para comercialização"
                Campo(Tela, "txtTipoItem").Text = "00"
                Campo(Tela, "txtUsoItem").Text = "1"
                Respostas.Mensagens.Clear()
                Botao(Tela, "btnSalvar").PerformClick()
                Assert.Equal(New NotImplementedException("OleDb is not implemented.").Message, Assert.Single(Respostas.Mensagens))
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("", "00", "1", "Favor Inserir a CFOP.")>
    <InlineData("1102-Compra", "", "1", "Favor Inserir o Tipo Item.")>
    <InlineData("1102-Compra", "0", "1", "É Obrigatório o campo Tipo Item Ter 2 Digitos.")>
    <InlineData("1102-Compra", "00", "", "Favor Inserir o Uso Item.")>
    <InlineData("1102-Compra", "00", "12", "É Obrigatório o campo Uso Item Ter 1 Digito.")>
    Public Sub Intervencao_SalvarConfereOsCampos(ByVal CFOP As String, ByVal TipoItem As String, ByVal UsoItem As String, ByVal Mensagem As String)
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.TORROREXIntervencaoCFOPTipoItem = Intervencao()
            Try
                Campo(Tela, "cmbCFOP").Text = CFOP
                Campo(Tela, "txtTipoItem").Text = TipoItem
                Campo(Tela, "txtUsoItem").Text = UsoItem
                Respostas.Mensagens.Clear()
                Botao(Tela, "btnSalvar").PerformClick()
                Assert.Equal(Mensagem, Assert.Single(Respostas.Mensagens))
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    Private Shared Function Ocorrencia(ByVal C3 As String) As TorreNo.frmGiaOutrasOcorrencias
        Return TelaSemConexao(Of TorreNo.frmGiaOutrasOcorrencias)("frmNFEV_Load",
            Sub(t)
                t.CaixaEntrada = "12345678000199"
                t.Ano = "2024"
                t.Mes = "03"
                t.ValorE110 = "100,00"
                t.Acao = "I"
                t.C3 = C3
                t.CodSubItemRetorno = ""
            End Sub)
    End Function

    <Fact>
    Public Sub GiaOcorrencia_IncluiDevolveOsValoresDoSubItem99()
        ' Including an other occurrence of item 3 returns code 00399 with the typed values.
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim Tela As TorreNo.frmGiaOutrasOcorrencias = Ocorrencia("3")
        Try
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Campo(Tela, "txtValor").Text = "40,00"
                Campo(Tela, "txtFlegal").Text = "Art. 1"
                Campo(Tela, "txtOcorrencia").Text = "Estorno"
                CType(Campo(Tela, "btnSalvar"), Button).PerformClick()
                Assert.Equal("Registro Gravado com Sucesso", Assert.Single(Respostas.Mensagens))
            End Using
            Assert.Equal("00399", Tela.CodSubItemRetorno)
            Assert.Equal("40,00", Tela.ValorRetorno)
            Assert.Equal("Art. 1", Tela.FLegalRetorno)
            Assert.Equal("Estorno", Tela.OcorrenciaRetorno)
            Assert.False(Tela.ConfirmaAlteracao)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

    <Theory>
    <InlineData("0,00", "Art. 1", "Estorno", "Valor Informado deve ser Maior que 0!")>
    <InlineData("150,00", "Art. 1", "Estorno", "Valor Informado é maior que o Saldo á atingir!")>
    <InlineData("40,00", "", "Estorno", "A fundamentação Legal deve estar preenchida!")>
    Public Sub GiaOcorrencia_RecusaValorOuCamposInvalidos(ByVal Valor As String, ByVal FLegal As String, ByVal Texto As String, ByVal Mensagem As String)
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Dim Tela As TorreNo.frmGiaOutrasOcorrencias = Ocorrencia("2")
        Try
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Campo(Tela, "txtValor").Text = Valor
                Campo(Tela, "txtFlegal").Text = FLegal
                Campo(Tela, "txtOcorrencia").Text = Texto
                CType(Campo(Tela, "btnSalvar"), Button).PerformClick()
                Assert.Equal(Mensagem, Assert.Single(Respostas.Mensagens))
            End Using
            Assert.Equal("", Tela.CodSubItemRetorno)
            Assert.True(Tela.Visible)
        Finally
            Tela.Hide()
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

    <Fact>
    Public Sub GiaSubItens_TotalSemBancoNaoDaTotal()
        ' frmGia2 compares this total with E110; when the store cannot be read there is no total.
        Dim SubItens As New TorreNo.TORROREXGiaSubItens("", "12345678000199", "2024", "03")
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Assert.False(SubItens.BuscaValorTotal())
            Assert.Single(Respostas.Mensagens)
        End Using
        Assert.Equal(0D, SubItens.ValorTotal)
    End Sub

    Private Shared Function ProdutorRural(ByVal Respostas As RespostasMensagens) As TorreNo.frmDivergeciasProdutorRuralNovo
        Dim Tela As New TorreNo.frmDivergeciasProdutorRuralNovo
        Tela.CaixaEntrada = "12345678000199"
        Tela.Centralizador = "C1"
        Tela.Show()
        Respostas.Mensagens.Clear()
        Return Tela
    End Function

    Private Shared Function Item(ByVal Tela As Form, ByVal Nome As String) As ToolStripItem
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), ToolStripItem)
    End Function

    ''' <summary>Puts producers into the screen's list, as the refresh would, and selects them all.</summary>
    Private Shared Sub Produtores(ByVal Tela As Form, ByVal ParamArray Linhas()() As String)
        Dim Tabela As New DataTable
        For Each Coluna In {"COD_ITEM", "RazaoSocial", "CPFProdutorRural", "VL_ENTRADA", "ValorItem", "VALOR"}
            Tabela.Columns.Add(Coluna)
        Next
        For Each Linha In Linhas
            Tabela.Rows.Add(Linha)
        Next
        Dim Grade As DataGridView = CType(Campo(Tela, "DataGridView1"), DataGridView)
        Grade.DataSource = Tabela
        Grade.SelectAll()
    End Sub

    <Fact>
    Public Sub ProdutorRural_AbreEAtualizarChegaAoBanco()
        ' The menu's screen opens (its inbox list needs the database: a message) and the refresh
        ' goes to the producers' balance calculation, whose connection Mono cannot create.
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.frmDivergeciasProdutorRuralNovo = ProdutorRural(Respostas)
            Try
                Assert.True(Tela.Visible)
                Assert.Equal(New Date(Now.Year, Now.Month, 1), CType(Campo(Tela, "dtpCompetencia"), DateTimePicker).Value.Date)
                Item(Tela, "btnRefresh").PerformClick()
                Assert.Equal(New NotImplementedException("OleDb is not implemented.").Message, Assert.Single(Respostas.Mensagens))
                Assert.Equal(0, CType(Campo(Tela, "DataGridView1"), DataGridView).Rows.Count)
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ProdutorRural_REINFRecusaProdutorSemCPF()
        ' One selected producer without the producer CPF stops the whole sending.
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.frmDivergeciasProdutorRuralNovo = ProdutorRural(Respostas)
            Try
                Produtores(Tela, {"11111111000111", "SITIO A", "12345678909", "100", "100", "100"}, {"22222222000122", "SITIO B", "", "50", "50", "50"})
                Item(Tela, "mnuREINF").PerformClick()
                Assert.StartsWith("O Produtor SITIO B não possui a informação do CPF", Assert.Single(Respostas.Mensagens))
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ProdutorRural_ExcelPedeUmParticipante()
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.frmDivergeciasProdutorRuralNovo = ProdutorRural(Respostas)
            Try
                Item(Tela, "brtnExcel").PerformClick()
                Assert.Equal("Selecione pelo menos 1 (um) participante para exportar.", Assert.Single(Respostas.Mensagens))
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub InvGestaoCFOP_AtualizarLeOsCFOPsDoBanco()
        ' The filter starts on every CFOP; the refresh sets up both lists (code and description)
        ' and reads the CFOP table, whose connection Mono cannot create.
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As New TorreNo.frmRFDInvGestaoCFOP
            Tela.Show()
            Try
                Dim Filtro As ToolStripComboBox = CType(Item(Tela, "cmbTipoCFOP"), ToolStripComboBox)
                Assert.Equal({"<todas>", "Entradas", "Saídas"}, Filtro.Items.Cast(Of String).ToArray())
                Assert.Equal("<todas>", Filtro.Text)
                Botao(Tela, "btnRefresh").PerformClick()
                Assert.Equal(New NotImplementedException("OleDb is not implemented.").Message, Assert.Single(Respostas.Mensagens))
                For Each Nome In {"lstNaoExiste", "lstExiste"}
                    Dim Lista As ListView = CType(Campo(Tela, Nome), ListView)
                    Assert.Equal({"CFOP", "Descrição"}, Lista.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray())
                Next
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub InvGestaoCFOP_TrocarOFiltroLimpaAsListas()
        Dim Tela As New TorreNo.frmRFDInvGestaoCFOP
        Tela.Show()
        Try
            Dim Existe As ListView = CType(Campo(Tela, "lstExiste"), ListView)
            Dim NaoExiste As ListView = CType(Campo(Tela, "lstNaoExiste"), ListView)
            Existe.Items.Add("1102")
            NaoExiste.Items.Add("5102")
            CType(Item(Tela, "cmbTipoCFOP"), ToolStripComboBox).SelectedIndex = 1
            Assert.Empty(Existe.Items)
            Assert.Empty(NaoExiste.Items)
        Finally
            Tela.Hide()
        End Try
    End Sub

    Private Shared Function Bens(ByVal Respostas As RespostasMensagens) As TorreNo.frmTORROREXGestaoBens
        Dim Tela As New TorreNo.frmTORROREXGestaoBens("", "", "")
        Tela.CaixaEntrada = "12345678000199"
        Tela.Show()
        Respostas.Mensagens.Clear()
        Return Tela
    End Function

    <Fact>
    Public Sub GestaoBens_AbreComOsTiposDeMovimentoETravada()
        ' Opened by the CIAP screen: the Load fills the SPED movement types and lists the assets
        ' (no database here: messages); nothing is editable until an asset is chosen or Novo.
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.frmTORROREXGestaoBens = Bens(Respostas)
            Try
                Assert.True(Tela.Visible)
                Dim Tipos As ComboBox = CType(Campo(Tela, "cmbTipoMovimento"), ComboBox)
                Assert.Equal({"SI", "IM", "IA", "CI", "MC", "BA", "AT", "PE", "OT"}, Tipos.Items.Cast(Of String).Select(Function(t) t.Substring(0, 2)).ToArray())
                Assert.False(Campo(Tela, "gp0300").Enabled)
                Assert.False(Botao(Tela, "btnSalvar").Enabled)
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData(1, True)>
    <InlineData(0, False)>
    Public Sub GestaoBens_DocumentoSoParaIMIAMCAT(ByVal Tipo As Integer, ByVal ComDocumento As Boolean)
        ' btnSalvar writes G130/G140 only for IM, IA, MC and AT, so only they open the document.
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.frmTORROREXGestaoBens = Bens(Respostas)
            Try
                GetType(TorreNo.frmTORROREXGestaoBens).GetMethod("LiberaCampos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, {True})
                CType(Campo(Tela, "cmbTipoMovimento"), ComboBox).SelectedIndex = Tipo
                Assert.Equal(ComDocumento, Campo(Tela, "gpG130G140").Enabled)
                Assert.True(Campo(Tela, "gpG125").Enabled)
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    <Theory>
    <InlineData("01/01/2020", "31/12/2024", 2024, 12, True)>
    <InlineData("01/01/2020", "31/12/2024", 2025, 1, False)>
    <InlineData("15/03/2020", "", 2020, 3, True)>
    <InlineData("15/03/2020", "", 2020, 2, False)>
    <InlineData("", "", 1999, 1, True)>
    Public Sub CIAP_VigenciaPorMes(ByVal Inicio As String, ByVal Fim As String, ByVal Ano As Integer, ByVal Mes As Integer, ByVal Dentro As Boolean)
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Assert.Equal(Dentro, TorreNo.CIAP.DentroDaVigencia(Inicio, Fim, New Date(Ano, Mes, 20)))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

    <Fact>
    Public Sub AjustaBlocoG_SelecionarLevaOItemAoBem()
        ' The chosen document item fills the asset's G130/G140 data and the screen closes.
        Dim Bem = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TorreNo.CIAP)), TorreNo.CIAP)
        Dim Tela As New TorreNo.TORROREXAjustaBlocoG
        Tela.ObjetoCIAP = Bem
        Dim Itens As New DataTable
        For Each Coluna In {"IND_EMIT", "COD_PART", "COD_MOD", "SER", "NUM_DOC", "DT_DOC", "DT_E_S", "CHV_NFE", "C170_NUM_ITEM", "C170_COD_ITEM", "C170_QTD", "C170_UNID", "ValorICMS", "ValorICMS_ST", "ValorFrete"}
            Itens.Columns.Add(Coluna)
        Next
        Itens.Rows.Add("1", "11222333000181", "55", "1", "123", "05/03/2024", "06/03/2024", "3524", "1", "P1", "2", "UN", "180.00", "0", "12.5")
        Itens.Rows.Add("1", "11222333000181", "55", "1", "123", "05/03/2024", "06/03/2024", "3524", "2", "P2", "1", "UN", "90.00", "0", "0")
        Tela.Show()
        Try
            Dim Grade As DataGridView = CType(Campo(Tela, "DataGridView1"), DataGridView)
            Grade.DataSource = Itens
            Grade.ClearSelection()
            Grade.Rows(1).Selected = True
            Tela.btnSelecionar_Click(Nothing, EventArgs.Empty)
            Assert.Equal("2", Bem.NUM_ITEM)
            Assert.Equal("P2", Bem.COD_ITEM)
            Assert.Equal("123", Bem.NUM_DOC)
            Assert.Equal("3524", Bem.CHV_NFE_CTE)
            Assert.Equal(90D, Bem.VL_IMOB_ICMS_OP)
            Assert.False(Tela.Visible)
        Finally
            Tela.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub GestaoCIAP_AbrirConsultaOIgnorarSefazNoBanco()
        ' The menu's CIAP screen starts by asking the inbox whether it ignores Sefaz; that reaches
        ' the connection, which Mono cannot create.
        ' What the Load throws goes to the message loop's handler, as on Windows.
        Dim Tela As New TorreNo.frmTORROREXGestaoCIAP
        Tela.CaixaEntrada = "12345678000199"
        Dim Erros As New List(Of Exception)
        Dim Registra As Threading.ThreadExceptionEventHandler = Sub(s, ev) Erros.Add(ev.Exception)
        AddHandler Application.ThreadException, Registra
        Try
            Tela.Show()
            Dim Erro As Exception = Assert.Single(Erros)
            Assert.IsType(Of NotImplementedException)(Erro)
            Assert.Contains("VerificarSeIgnoraSefaz", Erro.StackTrace)
        Finally
            RemoveHandler Application.ThreadException, Registra
            Tela.Hide()
        End Try
    End Sub

    ''' <summary>Answers each message box opened on this thread, keeping its text.</summary>
    Private NotInheritable Class RespostasMensagens
        Implements IDisposable

        Public ReadOnly Mensagens As New List(Of String)
        Private ReadOnly Relogio As New Timer With {.Interval = 100}
        Private ReadOnly Resposta As DialogResult

        Public Sub New(ByVal Resposta As DialogResult)
            Me.Resposta = Resposta
            AddHandler Relogio.Tick, AddressOf Responde
            Relogio.Start()
        End Sub

        Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Caixa.InvokeRequired OrElse Not Caixa.Modal OrElse Caixa.GetType.Name <> "MessageBoxForm" Then Continue For
                Dim Campo = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Mensagens.Add(If(Campo Is Nothing, "", CStr(Campo.GetValue(Caixa))))
                Caixa.DialogResult = Resposta
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub GestaoBens_OutroBemMostraSuasParcelasPeloSeuMesDeEntrada()
        ' Criterion P: the second asset clicked entered in its immobilization month, so its past
        ' installments show under G125, whatever the asset clicked before held.
        Using Respostas As New RespostasMensagens(DialogResult.OK)
            Dim Tela As TorreNo.frmTORROREXGestaoBens = Bens(Respostas)
            Try
                Tela.CriterioPeriodoCalculoBlocoG = "P"
                Dim Lista As New DataTable
                For Each Coluna In {"CodigoBem", "Tipo", "Descricao", "DataImobilizacaoBem", "CodigoBemPrincipal", "NrParcelasApropriar", "Ultima_ParcelaApropriada", "ParcelaInicial", "TIPO_MOVInicial", "Ultimo_Ano_Calculado", "Ultimo_Mes_Calculado", "UsoCIAPDesde", "DescricaoUsoBem", "VidaUtilMeses", "ContaContabilBem", "CentroCustoBem", "DescricaoCentroCustoBem", "DataInclusaoCentroCustoBem", "Ultimo_TIPO_MOV", "VL_IMOB_ICMS_OP", "VL_IMOB_ICMS_ST", "VL_IMOB_ICMS_FRT", "VL_IMOB_ICMS_DIF", "DT_DOC", "DT_E_S", "VL_PARC_PASS", "VL_TRIB_OC", "VL_TOTAL", "IND_PER_SAI", "VL_PARC_APROP", "SERIE", "NUM_DOC", "COD_PART", "CHV_NFE_CTE", "NUM_ITEM", "COD_ITEM", "NroLRE", "FolhaLRE", "NUM_DA", "QTDE", "UNID", "COD_MOD", "IND_EMIT"}
                    Lista.Columns.Add(Coluna).DefaultValue = ""
                Next
                For Each Bem In {({"000001", "10/01/2024", "100.00"}), ({"000002", "12/03/2024", "250.00"})}
                    Dim Linha As DataRow = Lista.NewRow()
                    Linha("CodigoBem") = Bem(0)
                    Linha("Tipo") = "1"
                    Linha("DataImobilizacaoBem") = "10/03/2024"
                    Linha("DataInclusaoCentroCustoBem") = "10/03/2024"
                    Linha("Ultimo_Ano_Calculado") = "0"
                    Linha("Ultimo_TIPO_MOV") = "SI"
                    Linha("DT_DOC") = Bem(1)
                    Linha("DT_E_S") = Bem(1)
                    Linha("VL_PARC_PASS") = Bem(2)
                    Lista.Rows.Add(Linha)
                Next
                CType(Campo(Tela, "DataGridView1"), DataGridView).DataSource = Lista
                Dim Clique = GetType(TorreNo.frmTORROREXGestaoBens).GetMethod("DataGridView1_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Clique.Invoke(Tela, {Tela, New DataGridViewCellEventArgs(0, 0)})
                Clique.Invoke(Tela, {Tela, New DataGridViewCellEventArgs(0, 1)})

                Assert.Equal(Format(250, "#,0.00"), Campo(Tela, "txtG125VL_PARC_PASS").Text)
                Assert.Equal(Format(0, "#,0.00"), Campo(Tela, "txtG126VL_PARC_PASS").Text)
            Finally
                Tela.Hide()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub GestaoCIAP_SalvarDuasVezesFicaNaCompetencia()
        ' Each save validates first, which puts the competence on its month's last day.
        Dim Tela As New TorreNo.frmTORROREXGestaoCIAP
        Dim Competencia = CType(GetType(TorreNo.frmTORROREXGestaoCIAP).GetProperty("dtpCompetencia", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), DateTimePicker)
        Competencia.Value = New Date(2024, 4, 1)
        Dim Consistencias = GetType(TorreNo.frmTORROREXGestaoCIAP).GetMethod("Consistencias", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.True(CBool(Consistencias.Invoke(Tela, {"G110", "S"})))
        Assert.True(CBool(Consistencias.Invoke(Tela, {"G110", "S"})))
        Assert.Equal(New Date(2024, 4, 30), Competencia.Value.Date)
    End Sub

End Class
