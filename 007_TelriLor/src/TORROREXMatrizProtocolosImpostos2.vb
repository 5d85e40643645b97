' Declares the controls of a Windows Form: three data grids, labels, two group boxes, buttons, a
' text box, and a toolbar holding buttons, labels, a text box and two combo boxes. It also
' declares two fields that any method of the form can share: an OleDb data reader and an integer.
' The OleDb import is what lets the reader field be typed without qualification.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TORROREXMatrizProtocolosImpostos2
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control is declared WithEvents, any method with a Handles clause for it
    ''' receives its events, and assigning a new control to the field moves those handlers to the
    ''' new control.
    ''' </summary>
    Friend WithEvents DataGridView14 As System.Windows.Forms.DataGridView
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView15 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' ToolStrip items show only once they are added to a ToolStrip's Items collection.
    ''' </summary>
    Friend WithEvents ToolStrip8 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel17 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel18 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBox5 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel19 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBox6 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView16 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' An OleDb reader is forward-only and keeps its connection busy until it is closed, so no
    ''' other command can run on that connection while this one is open.
    ''' </summary>
    Private RS As OleDbDataReader

    ''' <summary>
    ''' Form-level rather than local, so its value persists between method calls instead of
    ''' resetting each time.
    ''' </summary>
    Private i As Integer

End Class
