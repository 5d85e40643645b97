''' <summary>
''' The SEFAZ matrix screen (without its database) with rows of the test's own in its grid: the
''' popup copies to the other UF of a referential, the segment boxes button and the referential
''' filter of broken periods in the search.
''' </summary>
Public Class MatrizSefazTests

    ''' <summary>The screen without its database; its grid gets three periods: one referential in SP
    ''' and RJ, another in RJ.</summary>
    Private Shared Function AbreComLinhas() As TelriLor.frmMatrizSefaz
        Dim Tela = TelaSemConexao(Of TelriLor.frmMatrizSefaz)()
        Dim Linhas As New DataTable
        For Each Coluna As String In New String() {"Produto", "UF", "VigenciaInicioPK", "FlagSalvar", "FlagProducao", "VigenciaInicio", "VigenciaFinal", "OBS", "CEST", "CSTBenefEspSaida0", "CSTBenefEspEntradaInd"}
            Linhas.Columns.Add(Coluna)
        Next
        Linhas.Rows.Add("22021000", "SP", "01/01/2024", "N", "S", "01/01/2024", "31/12/2099", "ST conforme protocolo", "0300100")
        Linhas.Rows.Add("22021000", "RJ", "01/01/2024", "N", "S", "01/01/2024", "31/12/2099", "", "")
        Linhas.Rows.Add("22030000", "RJ", "01/01/2024", "N", "S", "01/01/2024", "31/12/2099", "cerveja", "0302100")
        Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView1")
        ' Entering a row reads the referential's descriptions from the database; that handler is
        ' taken off so the rows can be walked here.
        GetType(DataGridView).GetEvent("RowEnter").RemoveEventHandler(Grid, [Delegate].CreateDelegate(GetType(DataGridViewCellEventHandler), Tela, "DataGridView1_RowEnter"))
        Grid.BindingContext = New BindingContext()
        Grid.AllowUserToAddRows = False
        Grid.DataSource = New BindingSource With {.DataSource = Linhas}
        Return Tela
    End Function

    Private Shared Sub Clica(ByVal Botao As Button)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Botao, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CopiarObservacao_LevaAObservacaoAsOutrasUFDoReferencial()
        Dim Tela = AbreComLinhas()
        Try
            Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView1")
            Membro(Of ToolStripButton)(Tela, "btnEditar").PerformClick()
            Grid.CurrentCell = Grid.Rows(0).Cells("OBS")
            Membro(Of ToolStripMenuItem)(Tela, "btnCopiarObservaçãoParaOutrasUFDoReferencial").PerformClick()

            Assert.Equal("ST conforme protocolo", Grid.Rows(1).Cells("OBS").Value.ToString)
            Assert.Equal("S", Grid.Rows(1).Cells("FlagSalvar").Value.ToString)
            ' Another referential keeps its own observation.
            Assert.Equal("cerveja", Grid.Rows(2).Cells("OBS").Value.ToString)
            Assert.Equal("N", Grid.Rows(2).Cells("FlagSalvar").Value.ToString)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CopiarCEST_ForaDoModoDeEdicao_NaoCopiaEAvisa()
        Dim Tela = AbreComLinhas()
        Try
            Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView1")
            Grid.CurrentCell = Grid.Rows(0).Cells("CEST")
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Membro(Of ToolStripMenuItem)(Tela, "btnCopiarCESTSaidaDoReferencial").PerformClick()
                Assert.Contains("Modo de Edição", String.Join("|", Respostas.Mensagens))
            End Using
            Assert.Equal("", Grid.Rows(1).Cells("CEST").Value.ToString)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CSTBenefEspSaida0Digitado_VaiTambemParaAEntradaDaIndustria()
        Dim Tela = AbreComLinhas()
        Try
            Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView1")
            Tela.Show()
            Membro(Of ToolStripButton)(Tela, "btnEditar").PerformClick()
            Grid.CurrentCell = Grid.Rows(0).Cells("CSTBenefEspSaida0")
            Grid.BeginEdit(True)
            Grid.EditingControl.Text = "40"
            Assert.True(Grid.EndEdit())
            Assert.Equal("40", Grid.Rows(0).Cells("CSTBenefEspEntradaInd").Value.ToString)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BotaoChk_DesmarcaEMarcaAsCaixasDosSegmentos()
        Dim Tela = TelaSemConexao(Of TelriLor.frmMatrizSefaz)()
        Try
            Dim Botao As Button = Membro(Of Button)(Tela, "btnchk")
            Dim Caixas = New String() {"chkIndustria", "chkAtacado", "chkVarejo", "chkIndustriaInter", "chkAtacadoInter", "chkVarejoInter"}
            Clica(Botao)
            Assert.All(Caixas, Sub(Nome) Assert.False(Membro(Of CheckBox)(Tela, Nome).Checked))
            Assert.Equal("Checked", Botao.Text)
            Clica(Botao)
            Assert.All(Caixas, Sub(Nome) Assert.True(Membro(Of CheckBox)(Tela, Nome).Checked))
            Assert.Equal("Unchecked", Botao.Text)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FiltroData_VigenciasQuebradas_NaoPedeData()
        Dim Tela = TelaSemConexao(Of TelriLor.frmMatrizSefaz)()
        Try
            Dim Filtro As ToolStripComboBox = Membro(Of ToolStripComboBox)(Tela, "cmbFiltroData")
            Filtro.Items.AddRange(New Object() {"<nenhum>", "Vigencia Quebradas, Truncada ou Ausente"})
            Filtro.SelectedIndex = 1
            Dim Metodo = GetType(TelriLor.frmMatrizSefaz).GetMethod("FiltroDataSQL", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim Condicao As String = CStr(Metodo.Invoke(Tela, New Object() {Nothing}))
            Assert.Contains("f.VigenciaFinal is null", Condicao)
            Assert.Contains("p.VigenciaInicio = dateadd(day, 1, f.VigenciaFinal)", Condicao)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

End Class
