' Declares the controls and data-access fields of a Windows Forms window that works with taxes:
' grid columns for suspension details of the PIS, IPI and ISS taxes, combo-box columns that pick
' an option per tax, buttons and labels for totals, and a grid of yearly revenue. Every control
' field is WithEvents, so handlers bind to it through Handles clauses and follow it when the field
' is reassigned. The OleDb transaction, reader and SQL text are fields rather than locals, so
' their state outlives any single method call.
Imports TorreNo.Funcoes
Imports System.Data.OleDb
Imports System.Math
Imports System.Globalization.CultureInfo
Imports TorreNo.TORROREXMonitorFuncoes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCalculoSimplesNacional
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' IPI and ISS each have Motivo, Processo, Vara, UF, CodigoCidade and ComDeposito columns, all
    ''' plain text. The PIS set here starts at Vara.
    ''' </summary>
    Friend WithEvents rOpcaoPISSuspensaoVara As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoPISSuspensaoUF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoPISSuspensaoCodigoCidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoPISSuspensaoComDeposito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoIPISuspensaoMotivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoIPISuspensaoProcesso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoIPISuspensaoVara As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoIPISuspensaoUF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoIPISuspensaoCodigoCidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoIPISuspensaoComDeposito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoISSSuspensaoMotivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoISSSuspensaoProcesso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoISSSuspensaoVara As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoISSSuspensaoUF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoISSSuspensaoCodigoCidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rOpcaoISSSuspensaoComDeposito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rCodigoRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' MotivSusp, UF and Munic are combo-box columns. A cell value missing from the column's item
    ''' list raises the grid's DataError event when the cell is displayed.
    ''' </summary>
    Friend WithEvents MotivSusp As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents NumProc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vara As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UF As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Munic As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' A check-box column holds Boolean or tri-state values, so any value put into it must convert
    ''' to True or False.
    ''' </summary>
    Friend WithEvents Deposito As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents rCodRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rImpostoSusp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnCalcularTotais As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTotalReceitas As System.Windows.Forms.Label
    ''' <summary>
    ''' ChkSemSt and ChkComSt are RadioButtons. When both sit in the same container, checking one
    ''' clears the other.
    ''' </summary>
    Friend WithEvents ChkSemSt As System.Windows.Forms.RadioButton
    Friend WithEvents ChkComSt As System.Windows.Forms.RadioButton
    Friend WithEvents UFr As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Municipior As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents BaseCalculo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' There is one combo-box column per tax, from COFINS through ISS. Each one follows the same
    ''' item-list rule as the combo columns above.
    ''' </summary>
    Friend WithEvents OpcaoCofins As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colCSLL As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colICMS As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colINSS As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colIRPJ As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colPIS As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colIPI As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colISS As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CodRegistro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aliq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotImposto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDetalhamento As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFaturamento As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' lblTotalAnual and lblTotalReceitas are plain Labels, so any total they show is text written
    ''' by code, not bound data.
    ''' </summary>
    Friend WithEvents lblTotalAnual As System.Windows.Forms.Label
    Friend WithEvents dtgFaturamentoAnual As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' These fields are public, so any code holding a reference to the form can set them, for
    ''' example before showing it.
    ''' </summary>
    Public CaixaEntrada As String
    Public MySettingsEstaServidorHistorico As String
    Public MySettingsUsuarioLogin As String

    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the three fields below.
    ''' </summary>
    Dim DataSet As DataSet
    ''' <summary>
    ''' While this transaction is pending on its connection, every OleDbCommand run on that
    ''' connection must have its Transaction property set to it, or executing the command throws.
    ''' </summary>
    Private objTran As OleDbTransaction
    ''' <summary>
    ''' An open OleDbDataReader occupies its connection until it is closed, so close it before
    ''' another command runs on the same connection.
    ''' </summary>
    Private RS As OleDbDataReader
    Private SQL As String
End Class
