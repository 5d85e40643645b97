''' <summary>The Simples Nacional rate of 2018 on, as the calculation screen works it out for each revenue row.</summary>
Public Class FederalReinfSimplesNacionalTests

    ''' <summary>Annex I, second bracket (180.000,01 to 360.000,00): 7,30 % less 5.940,00, with the share of each tax.</summary>
    Private Shared Function FaixaAnexoI() As DataRow
        Dim Tabela As New DataTable
        For Each Coluna As String In New String() {"Aliquota", "Deducao", "IRPJ", "CSLL", "COFINS", "PIS", "CPP", "ICMS", "IPI", "ISS"}
            Tabela.Columns.Add(Coluna, GetType(Double))
        Next
        Return Tabela.Rows.Add(7.3, 5940, 5.5, 3.5, 12.74, 2.76, 41.5, 34, 0, 0)
    End Function

    <Fact>
    Public Sub CalculaAliquota2018_ReceitaComICMSPorSubstituicao_TiraAParteDoICMSDaAliquotaEfetiva()
        ' (300.000 x 7,30 % - 5.940) / 300.000 = 5,32 %; without ICMS's 34 %: 3,5112 %.
        Dim Aliquota As Double = TorreNo.CalculoSimplesNacional.CalculaAliquota2018(300000, FaixaAnexoI(), New String() {"ICMS"})
        Assert.Equal(3.5112, Aliquota, 6)
    End Sub

    <Fact>
    Public Sub CalculaAliquota2018_SemTributoExcluido_DaAAliquotaEfetivaDaFaixa()
        Assert.Equal(5.32, TorreNo.CalculoSimplesNacional.CalculaAliquota2018(300000, FaixaAnexoI(), New String() {}), 6)
    End Sub

    <Fact>
    Public Sub CalculaAliquota2018_DeducaoMaiorQueOImpostoNominal_NaoFicaNegativa()
        ' A revenue below the bracket (50.000 x 7,30 % = 3.650 < 5.940) gives no negative rate.
        Assert.Equal(0.0, TorreNo.CalculoSimplesNacional.CalculaAliquota2018(50000, FaixaAnexoI(), New String() {"PIS"}))
    End Sub

    ''' <summary>
    ''' The calculation screens hold OleDb fields, which Mono cannot create: this runs Form's
    ''' constructor and the screen's own InitializeComponent alone.
    ''' </summary>
    Private Shared Function TelaSemConexao(Of T As Form)() As T
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(T)), T)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(T).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Return Tela
    End Function

    Private Shared Sub Chama(ByVal Tela As Form, ByVal Metodo As String, ParamArray Argumentos As Object())
        Tela.GetType.GetMethod(Metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Argumentos)
    End Sub

    ''' <summary>Refusing to edit the revenue of the last month of the grid keeps the edit cancelled.</summary>
    <Fact>
    Public Sub Faturamento_RecusaEditarAUltimaLinha_CancelaAEdicao()
        Dim Tela = TelaSemConexao(Of TorreNo.frmCalculoSimplesNacional)()
        Try
            Dim Grade = CType(Tela.Controls.Find("dtgFaturamento", True)(0), DataGridView)
            Grade.Columns.Add("Valor", "Valor")
            Grade.Rows.Add("100,00")
            Grade.Rows.Add("200,00")
            Dim Edicao As New DataGridViewCellCancelEventArgs(0, 1)
            Using Respostas As New RespostasMensagens(DialogResult.No)
                Chama(Tela, "dtgFaturamento_CellBeginEdit", Grade, Edicao)
                Assert.Single(Respostas.Mensagens)
            End Using
            Assert.True(Edicao.Cancel)
        Finally
            Tela.Dispose()
        End Try
    End Sub

    ''' <summary>Continuar with an activity that lists options asks for one when none is checked.</summary>
    <Fact>
    Public Sub Calculo2018_ContinuarSemMarcarAOpcaoDaAtividade_PedeAOpcao()
        Dim Tela = TelaSemConexao(Of TorreNo.frmCalculoSimplesNacional2018)()
        Try
            CType(Tela.Controls.Find("rdbAnexoI", True)(0), RadioButton).Checked = True
            Using Respostas As New RespostasMensagens(DialogResult.OK)
                Chama(Tela, "btnContinuar_Click", Tela, EventArgs.Empty)
                Assert.Equal({"Selecione uma das opções da atividade."}, Respostas.Mensagens)
            End Using
        Finally
            Tela.Dispose()
        End Try
    End Sub

End Class
