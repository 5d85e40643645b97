''' <summary>
''' The service invoice screen (002's menu, 003's menu, 009's robot) and the manual invoice entry
''' screen: shown without a database, and the robot's import of the external view's rows.
''' </summary>
Public Class NotasServicoTests

    <Fact>
    Public Sub TelaNotasServico_AbreNoMesCorrenteEEdicaoSoComPermissao()
        Using Tela As New TorreNo.frmNFServico
            Tela.CaixaEntrada = "12345678000199"
            Tela.MySettingsPermNotaServico = "N"
            Tela.Show()
            Application.DoEvents()

            Assert.Equal(Format(Now, "yyyy"), Controle(Of TextBox)(Tela, "txtAno").Text)
            Assert.Equal(Format(Now, "MM"), Controle(Of TextBox)(Tela, "txtMes").Text)
            Assert.StartsWith("0-", Controle(Of ComboBox)(Tela, "cmbTipoOperacao").Text)
            Assert.False(Controle(Of Button)(Tela, "btnNovo").Enabled)
            Assert.False(Controle(Of Button)(Tela, "btnSalvar").Enabled)
            Assert.False(Controle(Of Button)(Tela, "btnExcluir").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TelaNotasServico_SalvarSemNotaEscolhidaPedeUmaNota()
        Using Tela As New TorreNo.frmNFServico
            Tela.MySettingsPermNotaServico = "S"
            Tela.Show()
            Application.DoEvents()
            Assert.True(Controle(Of Button)(Tela, "btnSalvar").Enabled)

            Using Respostas As New RespostasMensagens()
                Controle(Of Button)(Tela, "btnSalvar").PerformClick()
                Assert.Equal("Selecione uma Nota na Lista ou Clique em Novo", Assert.Single(Respostas.Mensagens))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The rows of one note of the view are its items; a note lacking an item column stops before
    ''' any database object is made, and its error goes to the log with the company and the number.
    ''' </summary>
    <Fact>
    Public Sub ImportaViewConsinco_NotaComErroVaiParaOLogComEmpresaENumero()
        Dim PathLog As String = AppDomain.CurrentDomain.BaseDirectory & "LogErrosImportacaoConsinco.txt"
        IO.File.Delete(PathLog)
        Dim Notas As New DataTable("Notas")
        For Each Coluna As String In {"ANO", "MES", "CAIXAENTRADA", "IND_OPER", "COD_PART", "COD_SIT", "SER", "SUB", "NUM_DOC", "DESC_COMPL"}
            Notas.Columns.Add(Coluna)
        Next
        Notas.Rows.Add("2024", "05", "12345678000199", "0", "11222333000144", "00", "A", "", "123", "Consultoria")
        Notas.Rows.Add("2024", "05", "12345678000199", "0", "11222333000144", "00", "A", "", "123", "Consultoria, parte 2")
        Try
            Using Tela As New TorreNo.frmNFServico
                Tela.CaixaEntrada = "12345678000199"
                Tela.NomeCaixaEntrada = "EMPRESA TESTE"
                Tela.BaseSPED = False
                Tela.DataGridView1.DataSource = Notas
                Tela.ImportaViewConsinco()
            End Using

            Dim Linhas() As String = IO.File.ReadAllLines(PathLog)
            ' The two rows are the items of one note, so one line for the note.
            Dim Linha As String = Assert.Single(Linhas)
            Assert.StartsWith("Empresa: 12345678000199 - EMPRESA TESTE | Nota: 123 | Erro: ", Linha)
        Finally
            IO.File.Delete(PathLog)
        End Try
    End Sub

    <Fact>
    Public Sub TelaNF1Entrada_AbreComOMesCorrenteETodosOsModelos()
        Using Tela As New TorreNo.frmNF1Entrada
            Tela.CaixaEntrada = "12345678000199"
            Tela.Show()
            Application.DoEvents()

            Assert.Equal(New Date(Now.Year, Now.Month, 1), Controle(Of DateTimePicker)(Tela, "dtpDataInicio").Value.Date)
            Assert.Equal(New Date(Now.Year, Now.Month, Date.DaysInMonth(Now.Year, Now.Month)), Controle(Of DateTimePicker)(Tela, "dtpDataFinal").Value.Date)
            Assert.Equal("<todos>", Controle(Of ComboBox)(Tela, "cmbModelo").Text)
            Assert.True(Controle(Of RadioButton)(Tela, "rbEntrada").Checked)

            Using Respostas As New RespostasMensagens()
                Controle(Of Button)(Tela, "btnSalvar").PerformClick()
                Assert.Equal("Selecione uma Nota na Lista ou Clique em Novo", Assert.Single(Respostas.Mensagens))
            End Using
        End Using
    End Sub

    Private Shared Function Controle(Of T As Control)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.Controls.Find(Nome, True)(0), T)
    End Function

    ''' <summary>Answers (OK) each message box opened on this thread, keeping its text.</summary>
    Private NotInheritable Class RespostasMensagens
        Implements IDisposable

        Public ReadOnly Mensagens As New List(Of String)
        Private ReadOnly Relogio As New Timer With {.Interval = 100}

        Public Sub New()
            AddHandler Relogio.Tick, AddressOf Responde
            Relogio.Start()
        End Sub

        Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
            For Each Caixa As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Caixa.GetType.Name <> "MessageBoxForm" Then Continue For
                Dim Campo = Caixa.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Mensagens.Add(If(Campo Is Nothing, "", CStr(Campo.GetValue(Caixa))))
                Caixa.DialogResult = DialogResult.OK
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

    ' The consistency checks of the manual invoice (NF1Entrada), which the screen and 009's robot run
    ' before saving.

    ''' <summary>
    ''' NF1Entrada holds an OleDb connection as a field, which Mono cannot create: the invoice is made
    ''' without its initializers, its text fields empty as they start, and the library's Funcoes.
    ''' </summary>
    Private Shared Function NotaNF1SemConexao() As TorreNo.NF1Entrada
        Dim Nota = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TorreNo.NF1Entrada)), TorreNo.NF1Entrada)
        For Each Campo In GetType(TorreNo.NF1Entrada).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            If Campo.FieldType Is GetType(String) Then Campo.SetValue(Nota, "")
        Next
        GetType(TorreNo.NF1Entrada).GetField("Funcoes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Nota, New TORROREXMonitorFuncoes)
        Return Nota
    End Function

    ''' <summary>The item grid with the invoice's own columns and one item, its cells given as name, value.</summary>
    Private Shared Function GradeNF1(ByVal Nota As TorreNo.NF1Entrada, ByVal ParamArray Celulas() As String) As DataGridView
        Dim Grade As New DataGridView
        Nota.CriaColunasDataGridItens(Grade)
        Dim Linha As DataGridViewRow = Grade.Rows(Grade.Rows.Add())
        For i As Integer = 0 To Celulas.Length - 1 Step 2
            Linha.Cells(Celulas(i)).Value = Celulas(i + 1)
        Next
        Return Grade
    End Function

    ''' <summary>On model 08 each item carries the invoice's CFOP; spaces around the header's CFOP do not make it diverge.</summary>
    <Fact>
    Public Sub NF1Entrada_Modelo08_CFOPDoCabecalhoComEspacosNaoDiverge()
        Dim Nota As TorreNo.NF1Entrada = NotaNF1SemConexao()
        Nota.ModeloDocumento = "08" : Nota.CFOP = "1353 " : Nota.UF = "SP"
        Dim Grade As DataGridView = GradeNF1(Nota, "TipoItem", "P", "OrigemMercadoria", "0", "CodigoProduto", "FRETE", "NCM", "00",
                                             "Tributacao", "00", "Descricao", "FRETE", "Unidade", "UN", "CFOPItem", "1353", "ICMS", "12",
                                             "Qtde", "1", "ValUni", "150,00", "ValTot", "150,00", "ValorICMSSubs", "0")

        Assert.Equal("", Nota.ConsistenciasItensGeral(Grade, "SP", "1"))
    End Sub

    ''' <summary>The carrier's plate UF must be a whole UF: "S" is the start of SC, SE and SP, none of them.</summary>
    <Fact>
    Public Sub NF1Entrada_Cabecalho_UFDaPlacaSoComAPrimeiraLetraEInvalida()
        Dim Nota As TorreNo.NF1Entrada = NotaNF1SemConexao()
        With Nota
            .Serie = "1" : .Numero = "120" : .CNPJCPFEmitente = "11.222.333/0001-81" : .CnpjCpf = "11222333000181" : .IE = "ISENTO"
            .ModeloDocumento = "01" : .NaturezaOperacao = "COMPRA" : .CFOP = "1102"
            .DataEmissao = "02/05/2024" : .DataEntradaSaida = "03/05/2024" : .DataEntradaSaidaApuracao = "03/05/2024"
            .RazaoSocial = "FORNECEDOR LTDA" : .Endereco = "RUA DAS FLORES" : .Nro = "10" : .Bairro = "CENTRO" : .Cidade = "SAO PAULO"
            .UF = "SP" : .CodigoCidade = "3550308" : .CodigoPais = "1058" : .Pais = "BRASIL"
            .TotalProduto = "100,00" : .ValorTotal = "100,00" : .EmitenteTransp = "X" : .PlacaTransp = "ABC1234" : .UFPlaca = "S"
        End With
        Dim UFs As New ComboBox With {.BindingContext = New BindingContext}
        TORROREXMonitorFuncoes.CriaComboUF(UFs, False)

        Assert.Equal("UF da Placa do Transportador Inválido|", Nota.ConsistenciasHeaderGeral(UFs))
        Nota.UFPlaca = "sp"
        Assert.Equal("", Nota.ConsistenciasHeaderGeral(UFs))
    End Sub

    ''' <summary>An item whose origin cell was never edited gets the "not informed" message, as an empty one does.</summary>
    <Fact>
    Public Sub NF1Entrada_ItemComOrigemNuncaEditada_PedeAOrigem()
        Dim Nota As TorreNo.NF1Entrada = NotaNF1SemConexao()
        Nota.ModeloDocumento = "01" : Nota.CFOP = "1102" : Nota.UF = "SP"
        Dim Grade As DataGridView = GradeNF1(Nota, "TipoItem", "P", "CodigoProduto", "123", "NCM", "12345678", "Tributacao", "00",
                                             "Descricao", "PARAFUSO", "Unidade", "UN", "CFOPItem", "1102", "ICMS", "18",
                                             "Qtde", "10", "ValUni", "1,50", "ValTot", "15,00", "ValorICMSSubs", "0")

        Assert.Equal("Origem Mercadoria do Item: 01 Não Informada|", Nota.ConsistenciasItensGeralVIEW(Grade, "SP"))
    End Sub

End Class
