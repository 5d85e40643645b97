' Partial form part holding the constructor, disposal and form-level state: New builds the
' designer controls, Dispose releases the components container before the base form, and each
' field starts empty, False or as a new object.
Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, and only when the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer

#Region " Funções/Rotinas "

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private ListaDesbloqueioInsercao As String = ""
    Private ListaConfirmacao As String = ""
    Private ListaIDConfirmacao As String = ""
    Private ListaEmailConfirmacao As String = ""
    Private EmailAnterior As String = ""
    Private DataSetCNAE As New DataSet
    Public TipoUsuario As String = ""
    Public ListaCaixaEntrada As String = ""

#Region " Private Variables Area "
    Private RegimeTributarioAlterado As Boolean = False
    Private CarregandoDadosCaixaEntrada As Boolean = False
#End Region

#End Region

End Class
