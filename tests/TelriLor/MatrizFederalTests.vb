''' <summary>
''' The federal matrix screen (without its database) with a row of the test's own in its grid: the
''' check of a rate typed in a cell, and the NCM lists read from a sheet when a second reading is
''' declined.
''' </summary>
Public Class MatrizFederalTests

    ''' <summary>
    ''' The screen holds OleDb fields, which Mono cannot create; this runs Form's constructor and the
    ''' screen's own InitializeComponent alone (so its Load, which searches the database, is not
    ''' joined), and takes off the row-enter handler, which reads the referential from the database.
    ''' </summary>
    Private Shared Function AbreComLinha() As TelriLor.frmMatrizFederal
        Dim Tela = TelaSemConexao(Of TelriLor.frmMatrizFederal)()
        Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView1")
        GetType(DataGridView).GetEvent("RowEnter").RemoveEventHandler(Grid, [Delegate].CreateDelegate(GetType(DataGridViewCellEventHandler), Tela, "DataGridView1_RowEnter"))
        Dim Linhas As New DataTable
        For Each Coluna As String In New String() {"Produto", "VigenciaInicioPK", "FlagSalvar", "FlagProducao", "VigenciaInicio", "VigenciaFinal", "IPI"}
            Linhas.Columns.Add(Coluna)
        Next
        Linhas.Rows.Add("22030000", "01/01/2024", "N", "S", "01/01/2024", "31/12/2099", "6.50")
        Grid.AllowUserToAddRows = False
        Grid.DataSource = Linhas
        Tela.Show()
        Application.DoEvents()
        Return Tela
    End Function

    ''' <summary>Types a value in the IPI cell and ends the edit as leaving the cell does.</summary>
    Private Shared Function Digita(ByVal Grid As DataGridView, ByVal Valor As String) As Boolean
        Grid.CurrentCell = Grid.Rows(0).Cells("IPI")
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Valor
        Return Grid.EndEdit()
    End Function

    <Fact>
    Public Sub AliquotaNegativa_ERecusadaComAviso_EAPositivaEAceita()
        Dim Tela = AbreComLinha()
        Try
            Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView1")
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Assert.False(Digita(Grid, "-5"))
                Assert.Contains("maior que zero", String.Join("|", Respostas.Mensagens))
            End Using
            Grid.CancelEdit()
            Grid.EndEdit()
            Assert.Equal("6.50", Grid.Rows(0).Cells("IPI").Value.ToString)

            Assert.True(Digita(Grid, "5"))
            Assert.Equal(5.0, TORROREXMonitorFuncoes.MyVal(Grid.Rows(0).Cells("IPI").Value))
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ColarSemCelulaSelecionada_NaoFazNada()
        Dim Tela = AbreComLinha()
        Try
            Dim Grid As DataGridView = Membro(Of DataGridView)(Tela, "DataGridView1")
            Tela.ActiveControl = Grid
            Grid.ClearSelection()
            GetType(TelriLor.frmMatrizFederal).GetMethod("Form_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, New Object() {Tela, New KeyEventArgs(Keys.Control Or Keys.V)})
            Assert.Equal("6.50", Grid.Rows(0).Cells("IPI").Value.ToString)
        Finally
            Tela.Close()
            Tela.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A list read before stands in Grade with its mark in Campo; the button is clicked again, a file
    ''' is chosen and the reading declined: the mark must not stay over an empty grid.
    ''' </summary>
    Private Shared Sub LeituraRecusada(ByVal Grade As String, ByVal Campo As String, ByVal Botao As String)
        Dim Tela = AbreComLinha()
        Dim Planilha As String = IO.Path.GetTempFileName()
        Try
            Dim Lista As New DataTable
            Lista.Columns.Add("NCM")
            Lista.Rows.Add("22030000")
            Membro(Of DataGridView)(Tela, Grade).DataSource = Lista
            Membro(Of TextBox)(Tela, Campo).Text = "<multiplos>"
            Using Respostas As New RespostasMensagens(DialogResult.No) With {.ArquivoSalvar = Planilha}
                GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Membro(Of Button)(Tela, Botao), New Object() {EventArgs.Empty})
                Assert.Contains("Importar", String.Join("|", Respostas.Mensagens))
            End Using
            Assert.Equal(0, Membro(Of DataGridView)(Tela, Grade).Rows.Count)
            Assert.Equal("", Membro(Of TextBox)(Tela, Campo).Text)
        Finally
            Tela.Close()
            Tela.Dispose()
            IO.File.Delete(Planilha)
        End Try
    End Sub

    <Fact>
    Public Sub Desconsiderar_SegundaLeituraRecusada_TiraAMarca()
        LeituraRecusada("DataGridView3", "txtNCMDesconsiderar", "btnDesconsiderar")
    End Sub

    <Fact>
    Public Sub Multiplos_SegundaLeituraRecusada_TiraAMarca()
        LeituraRecusada("DataGridView2", "txtNCM", "btnMultiplos")
    End Sub

End Class
