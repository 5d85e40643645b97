' Partial Windows Forms class that keeps the form's shared state and releases its designer
' components on disposal. Public fields start as empty strings, False, or "00" for OrigemTela, so
' other code can set them before the form uses them. The private fields hold a helper object,
' holiday data and date limits.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmE111
    Inherits System.Windows.Forms.Form

#Region "01-Definição Variaveis de escopo da classe"

    ''' <summary>
    ''' A new helper instance is created with each form, before the constructor body runs.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private Feriado As Feriados
    Private DataMinima As Date
    Private CompetenciaInicial As Date

    Public CompetenciaHerdada As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public FiltroC3 As String = ""
    Public FiltroC4 As String = ""
    Public OperacaoProibida As Boolean = False
    Public ConnectionStringSPED As String = ""
    Public CaixaEntrada As String = ""
    Public NomeCaixaEntrada As String = ""
    Public Acao As String = ""
    Public UF As String = ""
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public OrigemTela As String = "00"
    Public TSPED As String = ""
    Public CX_Data_Vencimento As String = ""

    Dim StatusCorrente As String = ""
    Dim StatusCorrenteFederal As String = ""

#End Region

    ''' <summary>
    ''' Controls exist only after InitializeComponent, so any setup that touches them must come
    ''' after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reše sobrescrever o método Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing components throws. Components are
        ' released only when disposing is True.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
