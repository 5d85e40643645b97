' Part of a Windows Forms form: it declares the form's menu items, labels and toolbar text box,
' plus shared state for database access (an OLE DB connection, command and transaction), several
' flags, and public string fields that the caller can set. The constructor calls
' InitializeComponent. Dispose releases the designer's component container before the base form's
' own cleanup.
Imports System.Data.OleDb
Imports TORROREXFuncoes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmManutencaoReferenciaisEAN2
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário chamando o Dispose
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit dispose, not during finalization, and
            ' only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents optExcluirImpostoCerto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTOP As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnMoverParaSolicitacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuReplicarReferencialParaTodasLinhas As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnMenuReplicarReferencialParaTodasLinhas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblQtdeNCMGrid As System.Windows.Forms.Label
    Friend WithEvents labelSeguimento As System.Windows.Forms.Label
    Friend WithEvents labelCEST As System.Windows.Forms.Label
    Friend WithEvents lblDescricaoMotivo As System.Windows.Forms.Label
    Friend WithEvents lblSegmento As System.Windows.Forms.Label
    Friend WithEvents lblCEST As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnMoverParaSolicitacao_EANInvalido As System.Windows.Forms.ToolStripMenuItem

    Dim Funcoes As New TORROREXMonitorFuncoes
    ''' <summary>
    ''' The connection and command are created along with the form, but objTran stays Nothing until
    ''' a transaction is assigned.
    ''' </summary>
    Dim DB As New OleDbConnection
    Dim cmd As New OleDbCommand
    Dim objTran As OleDbTransaction
    Dim PrimeiroActivate As Boolean = True
    Dim flagCopiandoEAN As Boolean = False

    'Guarda o que veio do Dashboard
    Public DashboardCampo As String = ""
    ''' <summary>
    ''' These default to empty strings, so a caller that never sets them leaves them empty rather
    ''' than Nothing.
    ''' </summary>
    Public DashboardFiltroEAN As String = ""
    Public SolicitacaoRetornoNCM As String = ""
    Public SolicitacaoRetornoProdutoReferencialSPED As String = ""

    Private LimpouReferencialAtribuidoPorEngano As Boolean = False

#Region "Eventos Principais Controle Tela"

    Private BotaoRetornar As Boolean = False
    ''' <summary>
    ''' Starts at -1, which no grid row index can take.
    ''' </summary>
    Private LinhaAnteriordtgEAN As Integer = -1

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
