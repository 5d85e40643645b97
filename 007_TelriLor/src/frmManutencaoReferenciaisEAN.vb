Partial Public Class frmManutencaoReferenciaisEAN

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' One connection and one command are created with the form and shared by its code.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim objTran As OleDb.OleDbTransaction

    Dim PrimeiroActivate As Boolean = True

    Dim flagCopiandoEAN As Boolean = False

    ''Variáveis usadas para localização do NCM em outras telas.
    Public DashboardCampo As String = ""
    Public DashboardFiltroEAN As String = ""

    ''Variáveis usadas para continuar a solicitação iniciada em outras telas.
    Public SolicitacaoRetornoNCM As String = ""
    Public SolicitacaoRetornoProdutoReferencialSPED As String = ""

    ''Variáveis para auxílio desta tela.
    Private LimpouReferencialAtribuidoPorEngano As Boolean = False
    Private BotaoRetornar As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
