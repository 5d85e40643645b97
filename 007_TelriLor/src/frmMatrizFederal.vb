' Holds the form's control fields, its OleDb connection, command and reader fields, and public
' string fields that outside code can assign. The constructor only builds the controls through
' InitializeComponent. Dispose frees the component container before the base form.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblBebida As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDescricaoCapitulo As System.Windows.Forms.Label
    Friend WithEvents lblDescricaoItem As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOBS As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Public and initialised to an empty string, so code outside the form can assign it.
    ''' </summary>
    Public lblWorkstation As String = ""

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim FormFiltro As New TORROREXFuncoes.frmSuperFiltro
    Dim Acao As String = ""

    ''' <summary>
    ''' Kept at form level, so one connection, command and reader belong to each form instance.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim RS As OleDbDataReader
    Dim SQL As String = ""
    Dim pesquisafederal As Byte
    Public FiltroNCMTelaReadOnly As String = ""
    Public ImpostoSolicitacaoAno As String = ""
    Public ImpostoSolicitacaoMes As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped when no container was created; runs only when disposing is True, not during
        ' finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called last, after the container is freed.
        MyBase.Dispose(disposing)
    End Sub
End Class
