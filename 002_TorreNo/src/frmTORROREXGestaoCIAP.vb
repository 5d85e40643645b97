' Declares a Windows Forms form's controls as fields: a tab control with several tab pages, text
' boxes paired with labels, a data grid, and tool strip buttons, labels, a text box, separators
' and menu items, plus two DateTime fields. Every control field is declared WithEvents, so any
' method of the class with a matching Handles clause is attached to that control's events each
' time the field is assigned. The DesignerGenerated attribute marks the class as one the Windows
' Forms designer maintains, and Partial lets further declarations of the same class be combined
' with this one.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTORROREXGestaoCIAP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components owned by the form. It is Nothing until assigned, and because it lacks
    ''' WithEvents no Handles clause can bind to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets other code in the same assembly use these controls directly, so renaming
    ''' a field breaks every Handles clause and outside reference that uses the old name.
    ''' </summary>
    Friend WithEvents tcG125 As System.Windows.Forms.TabControl
    Friend WithEvents tpG125a As System.Windows.Forms.TabPage
    Friend WithEvents tpG126_G130 As System.Windows.Forms.TabPage
    Friend WithEvents txtFolhaLRE As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtNroLRE As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the btn prefix this is a ToolStripButton, so it exists only inside a tool strip and
    ''' raises ToolStrip item events rather than Button events.
    ''' </summary>
    Friend WithEvents btnPrintG110 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportarConteúdoDaGridParaExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtNUM_DA As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents tpG140 As System.Windows.Forms.TabPage
    Friend WithEvents txtUNID As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtQTDE As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents dtgG140 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtVL_ICMS_DIF As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtVL_ICMS_FRT As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtVL_ICMS_OP As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents txtG140COD_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents txtG430NUM_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtVL_ICMS_ST As System.Windows.Forms.TextBox
    Friend WithEvents lblG130_G140 As System.Windows.Forms.Label
    Friend WithEvents lblopcaoCalculo As System.Windows.Forms.Label
    Friend WithEvents lblNroParcApropriarG126 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Despite its btn prefix this is a ToolStripMenuItem, so its Click comes from a menu entry,
    ''' not from a button.
    ''' </summary>
    Friend WithEvents btnLogExclusao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDTFIM As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtDTINI As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ToolStripTextBox and ToolStripLabel here sit inside a tool strip, not directly on the
    ''' form surface.
    ''' </summary>
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblCompetencia As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents mnuModeloD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. Until assigned, each holds
    ''' DateTime's default value, DateTime.MinValue, so any comparison made before assignment sees
    ''' that value.
    ''' </summary>
    Dim DataMinima As DateTime
    Dim CompetenciaInicial As DateTime
End Class
