''' <summary>
''' The NF-e events screen (frmNFEEventos): the listings it prints from its grid.
''' </summary>
Public Class InicioNFEEventosTests

    ''' <summary>
    ''' The screen holds an OleDbConnection field, whose constructor throws under Mono; this runs
    ''' Form's constructor and the screen's own InitializeComponent alone.
    ''' </summary>
    Private Shared Function TelaSemConexao() As TorreNo.frmNFEEventos
        Dim Tela = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(TorreNo.frmNFEEventos)), TorreNo.frmNFEEventos)
        GetType(Form).GetConstructor(Type.EmptyTypes).Invoke(Tela, Nothing)
        GetType(TorreNo.frmNFEEventos).GetMethod("InitializeComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tela, Nothing)
        Return Tela
    End Function

    ''' <summary>A control of the screen (Friend WithEvents), by its name.</summary>
    Private Shared Function Membro(Of T)(ByVal Tela As Form, ByVal Nome As String) As T
        Return CType(Tela.GetType.GetProperty(Nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Tela), T)
    End Function

    <Fact>
    Public Sub RelCancelamentos_DataDeEntradaNaoTomaONomeDoParticipante()
        Dim Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
        Try
            Dim Tela = TelaSemConexao()
            Tela.CaixaEntrada = "0001"
            Tela.CaixaEntradaNome = "LOJA"
            Dim Eventos As New DataTable
            For Each Coluna In {"SER", "NUM_DOC", "COD_PART", "R150_PART_NOME", "R150_PART_UF", "CNPJCPFEmitente", "RazaoSocialEmitente", "UFEmitente",
                                "VL_DOC", "COD_SIT", "DT_DOC", "DataHoraEvento", "DataHoraConsultaEventoRobo", "DataEntradaMercadoria",
                                "UsuarioDaManifestacao", "CodigoDoEvento", "DescricaoEvento"}
                Eventos.Columns.Add(Coluna)
            Next
            Eventos.Rows.Add("1", "1234", "12345678000199", "Fornecedor Ltda", "SP", "12345678000199", "Fornecedor Ltda", "SP",
                             "100,00", "00", "", "", "", "05/03/2024", "", "110111", "Cancelamento")
            Dim Dtg = Membro(Of DataGridView)(Tela, "dtg")
            Dtg.BindingContext = New BindingContext()
            Dtg.AllowUserToAddRows = False
            Dtg.DataSource = Eventos

            Dim Linhas As DataTable = Nothing
            Using Respostas As New RespostasMensagens(DialogResult.Yes)
                Using Visor As New FechaVisualizador(Sub(v) Linhas = CType(v.Controls.OfType(Of CrystalDecisions.Windows.Forms.CrystalReportViewer)().Single().Controls.OfType(Of DataGridView)().Single().DataSource, DataTable))
                    Tela.RelCancelamentos()
                End Using
            End Using

            Dim Linha As DataRow = Assert.Single(Linhas.Rows.Cast(Of DataRow))
            Assert.Equal("FORNECEDOR LTDA", Linha("R150_PART_NOME"))
            Assert.Equal("05/03/2024", Linha("DataEntradaMercadoria"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Cultura
        End Try
    End Sub

    ''' <summary>Closes each report viewer opened modally on this thread, handing it over first.</summary>
    Private NotInheritable Class FechaVisualizador
        Implements IDisposable

        Private ReadOnly Relogio As New Timer With {.Interval = 100}
        Private ReadOnly AoAbrir As Action(Of TorreNo.rptViewer)

        Public Sub New(ByVal AoAbrir As Action(Of TorreNo.rptViewer))
            Me.AoAbrir = AoAbrir
            AddHandler Relogio.Tick, AddressOf Fecha
            Relogio.Start()
        End Sub

        Private Sub Fecha(ByVal sender As Object, ByVal e As EventArgs)
            For Each Visor In Application.OpenForms.OfType(Of TorreNo.rptViewer)().ToArray()
                If Not Visor.Modal Then Continue For
                AoAbrir(Visor)
                Visor.DialogResult = DialogResult.OK
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Relogio.Stop()
            Relogio.Dispose()
        End Sub
    End Class

End Class
