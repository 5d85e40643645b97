' Declares, as one part of a partial Windows Forms class, the controls of a form whose monitor tab
' repeats one layout for four sets named Amarelo, Vermelho, Verde and Azul. Each set has a group
' box, a picture box, a data grid, a chart and labels. Every control is a WithEvents field, so
' event handlers in the class can attach to it through Handles clauses. A Windows Forms timer is
' declared alongside the panels.
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAppFilasTSped_Preto
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Filter inputs are declared in the same class as the monitor panels, and Friend access lets
    ''' other code in the assembly read these text boxes directly.
    ''' </summary>
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroNumero As System.Windows.Forms.TextBox
    Friend WithEvents lblRevisaoStatusIntervencao As System.Windows.Forms.Label
    Friend WithEvents lblQtdeAntes As System.Windows.Forms.Label
    Friend WithEvents tabMonitor As System.Windows.Forms.TabPage
    Friend WithEvents pctMonAmarelo As System.Windows.Forms.PictureBox
    Friend WithEvents txtMonAmarelo1Ativa As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtMonAmarelo1Parada As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMonAmarelo2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The colour sets share one naming pattern (grpMon, pctMon, DataGridView, Chart and txtMon
    ''' with 1Ativa, 1Parada and 2), so adding or renaming a set means keeping its group box, grid,
    ''' chart and label fields consistent with the others.
    ''' </summary>
    Friend WithEvents DataGridViewAmarelo As System.Windows.Forms.DataGridView
    Friend WithEvents grpMonAmarelo As System.Windows.Forms.GroupBox
    Friend WithEvents grpMonVermelho As System.Windows.Forms.GroupBox
    Friend WithEvents pctMonVermelho As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewVermelho As System.Windows.Forms.DataGridView
    Friend WithEvents txtMonVermelho1Ativa As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtMonVermelho2 As System.Windows.Forms.Label
    Friend WithEvents txtMonVermelho1Parada As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents grpMonVerde As System.Windows.Forms.GroupBox
    Friend WithEvents pctMonVerde As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewVerde As System.Windows.Forms.DataGridView
    Friend WithEvents txtMonVerde1Ativa As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtMonVerde2 As System.Windows.Forms.Label
    Friend WithEvents txtMonVerde1Parada As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents grpMonAzul As System.Windows.Forms.GroupBox
    Friend WithEvents pctMonAzul As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewAzul As System.Windows.Forms.DataGridView
    Friend WithEvents txtMonAzul1Ativa As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtMonAzul2 As System.Windows.Forms.Label
    Friend WithEvents txtMonAzul1Parada As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so handlers attached to it can
    ''' update these grids, labels and charts without marshalling across threads.
    ''' </summary>
    Friend WithEvents TimerDashboardMonitor As System.Windows.Forms.Timer
    ''' <summary>
    ''' Chart comes from System.Windows.Forms.DataVisualization.Charting, the namespace the Charting
    ''' import at the top brings into scope.
    ''' </summary>
    Friend WithEvents ChartAmarelo As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ChartVerde As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ChartAzul As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ChartVermelho As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTicket As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFiltrarCx As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' chkCongelar is an ordinary CheckBox, so its Checked state can be read by any code in the
    ''' class, including timer handlers.
    ''' </summary>
    Friend WithEvents chkCongelar As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPassarCorretos As System.Windows.Forms.ToolStripMenuItem

#Region "PROPRIEDADES"

#End Region

End Class
