' Holds the form's constructor, its string settings and its Dispose override. Each setting starts
' as an empty string rather than Nothing.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes

Partial Public Class frmNF3e
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public WorkStation As String = ""
    Public Identificacao As String = ""
    Public NomeIdentificacao As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""
    Public TSPED As String = ""
    Public FiltroRazaoSocial As String = ""
    Public ChaveEspecifica As String = ""
    Public ProdutoEfetivado As String = ""
    Public SerieEspecifico As String = ""
    Dim NumeroEspecifico As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose (disposing True) and only if the
            ' container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
