' Declares the designer-side half of a Windows Forms window. The constructor runs
' InitializeComponent, and Dispose releases the designer's component container before handing off
' to the base form. Its fields hold list, combo, label, group box and toolbar menu controls, plus
' a helper object, an OleDb connection and an OleDb command.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmComparativoRevisao
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base form's Dispose still runs if disposing the container
        ' throws.
        Try
            ' The container is released only on explicit disposal and only when it was created;
            ' the finalizer path passes False and skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lstBaseSPEDFornecedor As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbRegimeTributario As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUF As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblReferenciaisNaoLocalizados As System.Windows.Forms.Label
    Friend WithEvents lblReferenciaisLocalizados As System.Windows.Forms.Label
    Friend WithEvents lblReferenciaisNaoLocalizadosPerc As System.Windows.Forms.Label
    Friend WithEvents lblReferenciaisLocalizadosPerc As System.Windows.Forms.Label
    Friend WithEvents btnOperarXML As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnImportarXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSalvarImportacao2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnProcessarComparativo2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImprimirRelatorio2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnEstatistica2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbIndAtiv As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label

    ''' <summary>
    ''' These initializers run before the constructor body, so the objects exist before
    ''' InitializeComponent. The connection and command are built without arguments and need their
    ''' settings assigned before use.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
End Class
