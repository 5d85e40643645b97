' Holds the form's shared string settings, all starting empty, builds its controls when
' constructed, and releases its component container and base form resources on disposal.
Partial Public Class frmCTE
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' Each public setting starts as an empty string rather than Nothing, so reading one before it
    ''' is assigned gives "".
    ''' </summary>
    Public WorkStation As String = ""
    Public Identificacao As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""

    Public BAK As String = ""
    Public INTE As String = ""
    Public PRD As String = ""
    Public TSPED As String = ""
    Public INV As String = ""
    Public WSProducaoPRD As String = ""
    Public INTENativ As String = ""
    Public GCD As String = ""

    Public RelacionarProdutosNaoCadastrados As String = ""
    Public ImportarNotasBarradasProxDiaUtil As String = ""
    Public RevalidarNotasJaImportadasTSPED As String = ""

    Dim NumeroEspecifico As String = ""

    Dim FiltroRazaoSocial As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are disposed only on an explicit Dispose call (disposing True) and only
            ' if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
