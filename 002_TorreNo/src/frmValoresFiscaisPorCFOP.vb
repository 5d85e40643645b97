' Declares the controls of a Windows Forms window and two date fields, with no procedures of its
' own, so these fields carry no behaviour by themselves. WithEvents lets a Handles clause on any
' procedure of the class bind to their events. The controls fall into three groups: an ST entry
' set built around the dtgE250 grid, a DIFAL entry set built around dtgE316 with a block of DIFAL
' and FCP total text boxes and link labels, and a CFOP combo box with a date range, an Excel
' export button and a folder dialog. Because the class is Partial, the compiler merges it with any
' other Partial declaration of frmValoresFiscaisPorCFOP, so field names here must stay unique
' across all of them.
Imports TORROREXFuncoes
Imports RaldaTor
Imports System.Data.SqlClient
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmValoresFiscaisPorCFOP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IContainer groups components so that one Dispose call releases them all; the field is
    ''' Nothing until assigned, so calling Dispose on it before then raises a
    ''' NullReferenceException.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes each control reachable from any code in the assembly and lets
    ''' Handles clauses subscribe to its events; assigning a new control to the field moves those
    ''' subscriptions to the new instance.
    ''' </summary>
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ST controls and the dtgE250 grid follow a text box, combo box and add/clear/delete/save
    ''' button pattern that the DIFAL controls repeat around dtgE316.
    ''' </summary>
    Friend WithEvents txtCOD_REC_ST As System.Windows.Forms.TextBox
    Friend WithEvents cmbCOD_OR_ST As System.Windows.Forms.ComboBox
    Friend WithEvents btnSalvarST As System.Windows.Forms.Button
    Friend WithEvents dtgE250 As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtValorST As System.Windows.Forms.TextBox
    Friend WithEvents btnAdicionarST As System.Windows.Forms.Button
    Friend WithEvents btnLimparST As System.Windows.Forms.Button
    Friend WithEvents btnExcluirST As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The DIFAL entry set differs from the ST set by adding a DateTimePicker, txtDT_VCTO_DIFAL,
    ''' beside its code text box and combo box.
    ''' </summary>
    Friend WithEvents txtDT_VCTO_DIFAL As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents txtCOD_REC_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents cmbCOD_OR_DIFAL As System.Windows.Forms.ComboBox
    Friend WithEvents btnSalvar_DIFAL As System.Windows.Forms.Button
    Friend WithEvents dtgE316 As System.Windows.Forms.DataGridView
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents txtValor_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents btnAdicionar_DIFAL As System.Windows.Forms.Button
    Friend WithEvents btnLimparDIFAL As System.Windows.Forms.Button
    Friend WithEvents btnExcluir_DIFAL As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The text boxes in this block hold DIFAL and FCP values as text; TextBox.Text is a String, so
    ''' any arithmetic on them needs a numeric conversion, and that conversion can fail on empty or
    ''' non-numeric input.
    ''' </summary>
    Friend WithEvents txtVL_TOT_CRED_FCP As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents txtSC_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_OUT_CRED_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents txtVL_SLD_CRED_ANT_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_TOT_CREDITOS_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents txtTC_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtTD_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents txtVL_SLD_DEV_ANT_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtVL_TOT_DED_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_TOT_DEB_FCP As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtVL_RECOL_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_OUT_DEB_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtVL_TOT_DEBITOS_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtDEB_ESP_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' LinkLabel raises LinkClicked when its link area is clicked; these four share their name
    ''' endings with txtVL_TOT_DED_DIFAL, txtDEB_ESP_DIFAL, txtVL_OUT_DEB_DIFAL and
    ''' txtVL_OUT_CRED_DIFAL, which pairs each link with one total text box.
    ''' </summary>
    Friend WithEvents lnkVL_TOT_DED_DIFAL As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDEB_ESP_DIFAL As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkVL_OUT_DEB_DIFAL As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkVL_OUT_CRED_DIFAL As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbUF_DIFAL As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' DateTimePicker.Value is already a DateTime, so the start and end of the range need no
    ''' parsing, unlike the text box totals.
    ''' </summary>
    Friend WithEvents dtpDataIncial As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblDataInicial As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A ToolStripButton raises Click like a Button but is hosted on a ToolStrip;
    ''' ToolStripSeparator3 only draws a divider there.
    ''' </summary>
    Friend WithEvents btnExportarExcel As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' FolderBrowserDialog.ShowDialog returns DialogResult.OK when a folder is chosen, and the
    ''' chosen folder is then read from SelectedPath.
    ''' </summary>
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' ComboBox.SelectedItem is Nothing until a choice is made, and with the DropDown style the
    ''' Text property can hold typed values that are not in Items.
    ''' </summary>
    Friend WithEvents cmbCFOP As System.Windows.Forms.ComboBox
    Friend WithEvents Label98 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level declares a Private field; as a DateTime structure it starts at
    ''' DateTime.MinValue rather than Nothing, so comparisons against it work before any assignment.
    ''' </summary>
    Dim DataMinima As DateTime
    ''' <summary>
    ''' CompetenciaInicial has the same default as DataMinima; being a value type, it is copied on
    ''' assignment, so changing a copy leaves this field unchanged.
    ''' </summary>
    Dim CompetenciaInicial As DateTime

End Class
