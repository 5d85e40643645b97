' Part of a Windows Forms form that holds its shared state: a helper object, one OLE DB connection
' and command, SQL text, and a mode flag that starts at "I". It also exposes public flags and
' strings for the Sefaz access path.
Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand

    Dim SQL As String = ""
    Dim IncUpd As String = "I"
    Dim Acao As String = ""

    ''' <summary>
    ''' Callers set these public fields before showing the form. Saving stays allowed unless a
    ''' caller clears it.
    ''' </summary>
    Public AcessoPelaSefaz As Boolean = False
    Public SalvouDadosProtocolosAcessandoPelaSefaz As Boolean = False
    Public PermiteSalvarDados_AcessoPelaSefaz As Boolean = True
    Public PesquisaNCM_AcessoPelaSefaz As String = ""
    Public UFDestino_AcessoPelaSefaz As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block lets the base form dispose even if disposing the designer components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
