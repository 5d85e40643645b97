' Partial form class that declares the form's tool strip items, grid, status controls and dialogs,
' overrides Dispose to release its component container, and holds a few form-level fields for a
' holiday object, an OleDb data reader and several dates.
Imports ValdaNoLib
Imports TORROREXFuncoes
Imports TORROREXFuncoes.Funcoes
Imports System.Data.OleDb
Imports TORROREXFuncoes.StringFuncoes
Imports TORROREXFuncoes.Criptografia
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTORROREXDivergenciasICMSCreditoOutorgado
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Form disposal still runs even if releasing the component
        ' container throws.
        Try
            ' Components are released only on explicit disposal, because during finalization other
            ' managed objects may already be gone; the container can also be Nothing when no
            ' component needed it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call lets Form release its window handle and dispose its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses attach to these controls' events, and Friend
    ''' exposes the controls to the rest of the assembly.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbTipoDocumento As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtNroNF As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnProdutosAtalho As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Unlike txtAte, which is a ToolStripTextBox, txtDe is an ordinary TextBox placed directly on
    ''' the form.
    ''' </summary>
    Friend WithEvents txtDe As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtAte As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnReprocessarTicket As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnGerarEstornoE113 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnGerarPlanilhaExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtg2 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCreditoOutorgado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDivergenciaCreditoOutorgado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCreditoOutorgadoComMediaNoFaturamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTotolCreditoOutorgado As System.Windows.Forms.Label
    Friend WithEvents txtRegrasCreditoOutorgado As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Class-level Dim fields are Private; Feriado and RS stay Nothing until assigned, and the Date
    ''' fields start at Date.MinValue.
    ''' </summary>
    Dim Feriado As Feriados
    Dim RS As OleDbDataReader
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date

    ''' <summary>
    ''' These two dates are Public fields, so code outside the form can read or set them, and they
    ''' hold Date.MinValue until assigned.
    ''' </summary>
    Public VigenciaInicialCreditoOutorgado As Date
    Public VigenciaFinalCreditoOutorgado As Date

End Class
