' Partial Windows Forms class holding a database connection and command, the SQL text and mode
' strings, and public year and month strings, plus the construction and disposal of the form's
' components.
Partial Public Class TORROREXMatrizProtocolosImpostos
    Inherits System.Windows.Forms.Form

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim SQL As String = ""
    Dim IncUpd As String = "I"
    Dim Acao As String = ""

    Public ImpostoSolicitacaoAno As String = "", ImpostoSolicitacaoMes As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if freeing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
