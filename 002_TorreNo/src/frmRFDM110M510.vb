<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRFDM110M510
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that methods in other parts of this partial class can
    ''' attach to its events with Handles clauses. Assigning a new control to one of these fields at
    ''' run time moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents gbM515 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A DateTimePicker always holds a date in its Value property, so it cannot show that no
    ''' adjustment date was entered.
    ''' </summary>
    Friend WithEvents txtDT_OPER_AJ_M515 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtINFO_COMPL_M515 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtM515COD_CTA As System.Windows.Forms.TextBox
    Friend WithEvents txtDESC_AJ_M515 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtDET_ALIQ_M515 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtDET_BC_CRED_M515 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ComboBox returns its selected item as an Object, so code that reads it must convert the
    ''' selection itself.
    ''' </summary>
    Friend WithEvents cmbM515CST_COFINS As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtDET_VALOR_AJ_M515 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents dgvM515 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Separators only draw divider lines. The order of the toolbar's Items collection, not the
    ''' order of these fields, sets where each button appears.
    ''' </summary>
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcelM115 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcelM515 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcel_M110 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcel_M510 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' An unassigned Date holds Date.MinValue, which is 1 January of year 1 at midnight. That value
    ''' looks like a real date to code that does not check for it.
    ''' </summary>
    Public Competencia As Date

End Class
