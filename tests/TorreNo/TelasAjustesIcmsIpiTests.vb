''' <summary>
''' The screens that the ICMS/IPI assessment and the main menu open over a data class that
''' stands: E530 (IPI assessment adjustments), D737 (adjustments of the NFCom documents, with
''' their D735 observation), the REINF R-2055 event and the REINF event management, without a
''' database: what the screen hands to its data class and the rules Salvar checks first.
''' </summary>
Public Class TelasAjustesIcmsIpiTests

    Public Sub New()
        ' The program runs in the Brazilian locale (decimal comma, day-first dates).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    Private Shared Function Abre(Of T As {Form, New})(ByVal Tela As T) As T
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    Private Shared Function Controle(Of C As Control)(ByVal Tela As Form, ByVal Nome As String) As C
        Return CType(Tela.Controls.Find(Nome, True).Single, C)
    End Function

    Private Shared Function Chama(ByVal Tela As Form, ByVal Metodo As String, ParamArray Argumentos As Object()) As Object
        Return Tela.GetType.GetMethod(Metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Tela, Argumentos)
    End Function

    ''' <summary>A data class made without its OleDb fields (Mono has no OLE DB).</summary>
    Private Shared Function SemBanco(Of T)() As T
        Return CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(T)), T)
    End Function

    <Fact>
    Public Sub E530_AbreNoMesDaApuracaoEEntregaAoRegistroOsCodigosDosCombos()
        Dim Tela As TorreNo.frmE530 = Abre(New TorreNo.frmE530 With {.CaixaEntrada = "12345678000195", .CompetenciaHerdada = "01/07/2023"})
        Try
            CType(Controle(Of ToolStrip)(Tela, "ts").Items("btnNovo"), ToolStripButton).PerformClick()
            Assert.True(Controle(Of GroupBox)(Tela, "gp").Enabled)
            Controle(Of ComboBox)(Tela, "cmbIND_AJ").SelectedIndex = 1
            Controle(Of ComboBox)(Tela, "cmbIND_DOC").SelectedIndex = 4
            Controle(Of TextBox)(Tela, "txtCOD_AJ").Text = "101"
            Controle(Of TextBox)(Tela, "txtVL_AJ").Text = "1.250,40"

            Dim Registro As TorreNo.E530 = CType(Chama(Tela, "PreencheRegistro", SemBanco(Of TorreNo.E530)()), TorreNo.E530)
            Assert.Equal({"2023", "07", "1", "9", "101", "1.250,40"}, {Registro.ANO, Registro.MES, Registro.IND_AJ, Registro.IND_DOC, Registro.COD_AJ, Registro.VL_AJ})
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub E530_Salvar_PedeCodigoDeTresCaracteresValorEDescricao()
        Dim Tela As TorreNo.frmE530 = Abre(New TorreNo.frmE530 With {.CompetenciaHerdada = "01/07/2023"})
        Try
            Controle(Of ComboBox)(Tela, "cmbIND_AJ").SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txtCOD_AJ").Text = "10"
            Assert.Equal("Informe o Código do Ajuste (3 Caracteres)!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtCOD_AJ").Text = "010"
            Assert.Equal("Informe o Valor do Ajuste!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtVL_AJ").Text = "5,00"
            Controle(Of ComboBox)(Tela, "cmbIND_DOC").SelectedIndex = 0
            Assert.Equal("Informe a Descrição do Ajuste!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtDESCR_AJ").Text = "Estorno"
            Assert.Equal("", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub D737_EntregaAoLancamentoODocumentoAObservacaoEOAjusteComOrigemManual()
        Dim Tela As TorreNo.frmGerarD737 = Abre(New TorreNo.frmGerarD737 With {.CaixaEntrada = "12345678000195"})
        Try
            Controle(Of DateTimePicker)(Tela, "dtpCompetencia").Value = New Date(2024, 3, 1)
            Controle(Of ComboBox)(Tela, "cmbIND_OPER").SelectedIndex = 1
            Controle(Of ComboBox)(Tela, "cmbIND_EMIT").SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txtCOD_MOD").Text = "62"
            Controle(Of TextBox)(Tela, "txtNUM_DOC").Text = " 1234 "
            Controle(Of TextBox)(Tela, "txtCOD_OBS").Text = "OBS01"
            Controle(Of TextBox)(Tela, "txtCOD_AJ_APUR").Text = "SP50000001"
            Controle(Of TextBox)(Tela, "txtVL_ICMS").Text = "18,00"

            Dim Lancamento As TorreNo.D735 = CType(Chama(Tela, "PreencheLancamento", SemBanco(Of TorreNo.D735)()), TorreNo.D735)
            Assert.Equal({"2024", "03", "0", "1", "0", "62", "1234", "OBS01", "SP50000001", "18,00"},
                         {Lancamento.Ano, Lancamento.Mes, Lancamento.OrigemTela, Lancamento.IND_OPER, Lancamento.IND_EMIT, Lancamento.COD_MOD, Lancamento.NUM_DOC, Lancamento.COD_OBS, Lancamento.COD_AJ_APUR, Lancamento.VL_ICMS})
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub D737_Salvar_PedeObservacaoItemECodigoDeDezCaracteres()
        Dim Tela As TorreNo.frmGerarD737 = Abre(New TorreNo.frmGerarD737)
        Try
            Controle(Of ComboBox)(Tela, "cmbIND_OPER").SelectedIndex = 0
            Controle(Of ComboBox)(Tela, "cmbIND_EMIT").SelectedIndex = 1
            Controle(Of TextBox)(Tela, "txtCOD_MOD").Text = "62"
            Controle(Of TextBox)(Tela, "txtCOD_SIT").Text = "00"
            Controle(Of TextBox)(Tela, "txtNUM_DOC").Text = "77"
            Assert.Equal("Informe o Código da Observação (D735)!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtCOD_OBS").Text = "OBS01"
            Assert.Equal("Informe o Item do Documento!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtNUM_ITEM").Text = "1"
            Controle(Of TextBox)(Tela, "txtCOD_ITEM").Text = "SERV01"
            Controle(Of TextBox)(Tela, "txtCOD_AJ_APUR").Text = "SP5000"
            Assert.Equal("Informe o Código do Ajuste (10 Caracteres)!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtCOD_AJ_APUR").Text = "SP50000001"
            Assert.Equal("Informe o Valor do ICMS ou Outros Valores!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtVL_OUTROS").Text = "3,50"
            Assert.Equal("", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub D737_ObservacaoJaListadaNaoEhIncluidaDeNovo()
        Dim Tela As TorreNo.frmGerarD737 = Abre(New TorreNo.frmGerarD737)
        Try
            Dim Tabela As New DataTable
            Tabela.Columns.Add("COD_OBS")
            Tabela.Columns.Add("TXT_COMPL")
            Tabela.Rows.Add("OBS01 ", "Texto")
            Controle(Of DataGridView)(Tela, "dtgD735").DataSource = Tabela
            Application.DoEvents()
            Assert.True(CBool(Chama(Tela, "ObservacaoListada", "OBS01")))
            Assert.False(CBool(Chama(Tela, "ObservacaoListada", "OBS02")))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R2055_Novo_MontaOIDEEntregaAoEventoOContribuinteEOProdutor()
        Dim Tela As TorreNo.R2055 = Abre(New TorreNo.R2055 With {.CaixaEntrada = "12345678000195"})
        Try
            Controle(Of DateTimePicker)(Tela, "dtpperApur").Value = New Date(2024, 5, 1)
            CType(Controle(Of ToolStrip)(Tela, "ts").Items("btnNovo"), ToolStripButton).PerformClick()
            Controle(Of ComboBox)(Tela, "cmbtpInscProd").SelectedIndex = 1
            Controle(Of TextBox)(Tela, "txtnrInscProd").Text = "123.456.789-09"
            Controle(Of TextBox)(Tela, "txtvlrBruto").Text = "1500,5"

            Dim Evento As TORROREXFuncoes.R2055Funcoes = CType(Chama(Tela, "PreencheEvento", New TORROREXFuncoes.R2055Funcoes), TORROREXFuncoes.R2055Funcoes)
            Assert.Equal(34, Evento.ID.Length)
            Assert.StartsWith("112345678000000", Evento.ID)
            Assert.Equal({"2024-05", "1", "12345678000195", "1", "2", "12345678909", "1", "1500,50"},
                         {Evento.perApur, Evento.indRetif, Evento.nrInscAdq, Evento.tpInscAdq, Evento.tpInscProd, Evento.nrInscProd, Evento.detAquis, Evento.vlrBruto})
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub R2055_Salvar_PedeNovoInscricaoDoTamanhoDoTipoEValorBruto()
        Dim Tela As TorreNo.R2055 = Abre(New TorreNo.R2055 With {.CaixaEntrada = "12345678000195"})
        Try
            Assert.Equal("Clique em Novo ou Selecione um Evento na Lista!", Chama(Tela, "Consistencias"))
            CType(Controle(Of ToolStrip)(Tela, "ts").Items("btnNovo"), ToolStripButton).PerformClick()
            Controle(Of ComboBox)(Tela, "cmbtpInscProd").SelectedIndex = 0
            Controle(Of TextBox)(Tela, "txtnrInscProd").Text = "12345678909"
            Assert.Equal("Inscrição do Produtor Inválida!", Chama(Tela, "Consistencias"))
            Controle(Of ComboBox)(Tela, "cmbtpInscProd").SelectedIndex = 1
            Assert.Equal("Informe o Valor Bruto da Aquisição!", Chama(Tela, "Consistencias"))
            Controle(Of TextBox)(Tela, "txtvlrBruto").Text = "10,00"
            Assert.Equal("", Chama(Tela, "Consistencias"))
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReinfPrincipal_OfereceOsEventosGuardadosESemConexaoNaoLista()
        Dim Tela As TorreNo.TORROREXReinfPrincipal = Abre(New TorreNo.TORROREXReinfPrincipal With {.CaixaEntrada = "12345678000195"})
        Try
            Dim Eventos As ComboBox = Controle(Of ComboBox)(Tela, "cmbEvento")
            Assert.Equal("R-1000", Eventos.Text)
            Assert.Contains("R-2055", Eventos.Items.Cast(Of String))
            Eventos.SelectedItem = "R-2010"
            Assert.Equal(0, Controle(Of DataGridView)(Tela, "dtg").Rows.Count)
            Assert.Equal("", Controle(Of Label)(Tela, "lblTotais").Text)
        Finally
            Tela.Close()
        End Try
    End Sub

    <Fact>
    Public Sub E531_Salvar_PedeOIndicadorDaOperacao()
        ' The Load lists the documents of the adjustment and reports that the base cannot be read.
        Using Respostas As New RespostasMensagens(DialogResult.No)
            Dim Tela As TorreNo.frmE531 = Abre(New TorreNo.frmE531 With {.CaixaEntrada = "12345678000195", .ANO = "2023", .Mes = "07"})
            Try
                Dim Botoes = Controle(Of ToolStrip)(Tela, "tsE531").Items
                CType(Botoes("btnE531Novo"), ToolStripButton).PerformClick()
                Controle(Of TextBox)(Tela, "txtE531Participante").Text = "12345678000195"
                Controle(Of ComboBox)(Tela, "cmbE531Modelo").SelectedIndex = 0
                Controle(Of TextBox)(Tela, "txtE531NroDoc").Text = "123"
                Controle(Of TextBox)(Tela, "txtE531VlrAjuste").Text = "10,00"
                Respostas.Mensagens.Clear()
                CType(Botoes("btnE531Salvar"), ToolStripButton).PerformClick()
                Assert.Equal({"Indicador da Operação é obrigatório"}, Respostas.Mensagens)

                Respostas.Mensagens.Clear()
                Controle(Of ComboBox)(Tela, "cmbIND_OPER").SelectedIndex = 1
                CType(Botoes("btnE531Salvar"), ToolStripButton).PerformClick()
                Assert.Equal({"Deseja Salvar o Registro?"}, Respostas.Mensagens)
            Finally
                Tela.Close()
            End Try
        End Using
    End Sub

End Class
