''' <summary>
''' The protocols and taxes screen (without its database): the two UF filters of an agreement when
''' the protocol grid has no current row, the state typed in the UF filter, the product dates of the
''' referentials grid and the Enter key in the UF products search box.
''' </summary>
Public Class TORROREXMatrizProtocolosImpostosTests

    ''' <summary>The screen without its database; the UF grid gets one row.</summary>
    Private Shared Function TelaComUmaUF() As TelriLor.TORROREXMatrizProtocolosImpostos
        Dim Tela = TelaSemConexao(Of TelriLor.TORROREXMatrizProtocolosImpostos)()
        Membro(Of DataGridView)(Tela, "DataGridView3").Columns.Add("UFOrigem", "UFOrigem")
        Membro(Of DataGridView)(Tela, "DataGridView3").Rows.Add("SP")
        Return Tela
    End Function

    Private Shared Sub Clica(ByVal Tela As Form, ByVal Nome As String)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Membro(Of Button)(Tela, Nome), New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub FiltroUf_SemProtocolo_PedeOProtocoloEGuardaAGrid()
        Dim Tela = TelaComUmaUF()
        Try
            Membro(Of TextBox)(Tela, "txtPesquisaUf").Text = "SP"
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Clica(Tela, "btnFiltroUf")
                Assert.Contains("Selecionar um Protocolo", String.Join("|", Respostas.Mensagens))
            End Using
            Assert.Equal(1, Membro(Of DataGridView)(Tela, "DataGridView3").ColumnCount)
        Finally
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FiltroUFsDoAcordo_SemProtocolo_GuardaAGrid()
        Dim Tela = TelaComUmaUF()
        Try
            Membro(Of ComboBox)(Tela, "cmbUFOrigemUF").Text = "SP"
            Clica(Tela, "Button1")
            Assert.Equal(1, Membro(Of DataGridView)(Tela, "DataGridView3").ColumnCount)
        Finally
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FiltroUf_UFDigitada_EntraNaConsulta()
        Dim Tela = TelaComFuncoes()
        Try
            Membro(Of DataGridView)(Tela, "DataGridView3").Columns.Add("UFOrigem", "UFOrigem")
            Membro(Of DataGridView)(Tela, "DataGridView3").Rows.Add("SP")
            Dim Protocolos As DataGridView = Membro(Of DataGridView)(Tela, "dtgProtocolos")
            For Each Coluna As String In New String() {"Protocolo", "VigenciaInicio", "TipoAcordo"}
                Protocolos.Columns.Add(Coluna, Coluna)
            Next
            Protocolos.Rows.Add("ICMS 41/08", "01/01/2024", "P")
            Protocolos.CurrentCell = Protocolos.Rows(0).Cells(0)
            Membro(Of TextBox)(Tela, "txtPesquisaUf").Text = "MG"
            ' The query is built in SQL and then goes to the database, which is not here.
            Assert.ThrowsAny(Of Exception)(Sub() Clica(Tela, "btnFiltroUf"))
            Assert.Contains("(UFOrigem = ? OR UFDestino = ?)", Membro(Of String)(Tela, "SQL"))
        Finally
            Tela.Dispose()
        End Try
    End Sub

    ''' <summary>The screen without its database, given its Funcoes.</summary>
    Private Shared Function TelaComFuncoes() As TelriLor.TORROREXMatrizProtocolosImpostos
        Dim Tela = TelaSemConexao(Of TelriLor.TORROREXMatrizProtocolosImpostos)()
        GetType(TelriLor.TORROREXMatrizProtocolosImpostos).GetField("Funcoes", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Tela, New TORROREXFuncoes.TORROREXMonitorFuncoes)
        Return Tela
    End Function

    <Fact>
    Public Sub Referenciais_VoltarAoPrimeiroProduto_TrazAsVigenciasDele()
        Dim Tela = TelaComFuncoes()
        Try
            Dim Produtos As New DataTable
            For Each Coluna As String In New String() {"Produto", "VigenciaInicioProduto", "VigenciaFinalProduto"}
                Produtos.Columns.Add(Coluna)
            Next
            Produtos.Rows.Add("22021000", "01/03/2024", "30/06/2024")
            Produtos.Rows.Add("22030000", "01/01/2024", "31/12/2024")
            Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView4")
            Grid.BindingContext = New BindingContext()
            Grid.AllowUserToAddRows = False
            Grid.DataSource = Produtos
            Grid.CurrentCell = Grid.Rows(1).Cells(0)
            Grid.CurrentCell = Grid.Rows(0).Cells(0)

            Assert.Equal(#3/1/2024#, Membro(Of DateTimePicker)(Tela, "txtVigenciaInicioRef").Value.Date)
            Assert.Equal(#6/30/2024#, Membro(Of DateTimePicker)(Tela, "txtVigenciaFinalRef").Value.Date)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PesquisaProdutosDaUF_EnterSemUFSelecionada_Avisa()
        Dim Tela = TelaComFuncoes()
        Try
            Dim Caixa As TextBox = Membro(Of TextBox)(Tela, "txtPesquisarProdutoDatagridView8")
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Caixa, New Object() {New KeyPressEventArgs(ChrW(13))})
                Assert.Contains("Seleção no Grid UFs", String.Join("|", Respostas.Mensagens))
            End Using
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

End Class
