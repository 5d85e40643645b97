' Designer-style partial declaration of a Windows Forms window that holds its controls as fields.
' It has filter inputs, toolstrip and menu items, a checkbox and a monitor tab built from four
' parallel colour panels. Each panel has a group box, picture box, grid, chart and status labels,
' and one timer serves them all. Every control is a Friend WithEvents field, so event handlers can
' bind to it with Handles clauses and other code in the same assembly can reach it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAppFilasTSped
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In the usual Windows Forms designer pattern, this container holds non-visual components so
    ''' they are disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtFiltroNumero As System.Windows.Forms.TextBox
    Friend WithEvents lblRevisaoStatusIntervencao As System.Windows.Forms.Label
    Friend WithEvents lblQtdeAntes As System.Windows.Forms.Label
    ''' <summary>
    ''' The Amarelo, Vermelho, Verde and Azul fields that follow repeat the same shape, so a change
    ''' to one colour panel usually has to be mirrored in the other three to keep them consistent.
    ''' </summary>
    Friend WithEvents tabMonitor As System.Windows.Forms.TabPage
    Friend WithEvents pctMonAmarelo As System.Windows.Forms.PictureBox
    Friend WithEvents txtMonAmarelo1Ativa As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtMonAmarelo1Parada As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMonAmarelo2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update the grids,
    ''' charts and labels directly without marshalling through Invoke.
    ''' </summary>
    Friend WithEvents TimerDashboardMonitor As System.Windows.Forms.Timer
    ''' <summary>
    ''' These charts come from System.Windows.Forms.DataVisualization, so the project must reference
    ''' that assembly for the form to build.
    ''' </summary>
    Friend WithEvents ChartAmarelo As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ChartVerde As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ChartAzul As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents ChartVermelho As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTicket As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Toolstrip separators and buttons live on a ToolStrip rather than in the form's Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFiltrarCx As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkCongelar As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This is a ToolStripMenuItem rather than a ComboBox despite its prefix, so it raises Click
    ''' and not SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents cmbPassarCorretos As System.Windows.Forms.ToolStripMenuItem

End Class
