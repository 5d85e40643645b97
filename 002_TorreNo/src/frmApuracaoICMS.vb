Imports System.Data.OleDb
Imports TORROREXFuncoes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control in this class is a Friend WithEvents field, reachable from any code in the
    ''' same assembly. The field is Nothing until an instance is assigned. Each method declared with
    ''' a Handles clause on the field is attached to whatever instance it currently holds, so
    ''' assigning a new control moves those handlers to the new one.
    ''' </summary>
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String, so any sum or comparison of the values shown in these boxes
    ''' needs an explicit conversion first. Decimal.Parse throws on text that is not a valid number,
    ''' while Decimal.TryParse returns False and leaves the result at zero.
    ''' </summary>
    Friend WithEvents txtVL_SLD_CREDOR_TRANSPORTAR_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_TOT_DEBITOS_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtVL_OUT_DEB_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_RECOL_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtVL_TOT_DED_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents txtVL_SLD_DEV_ANT_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    ''' <summary>
    ''' Renaming any of these controls in the designer renames its field, and any Handles clause or
    ''' code that still uses the old name stops compiling, so search for each exact name before
    ''' changing it.
    ''' </summary>
    Friend WithEvents txtTD_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtTC_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents txtVL_TOT_CREDITOS_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_SLD_CRED_ANT_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents txtVL_OUT_CRED_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents txtSC_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtVL_TOT_CRED_FCP, txtVL_TOT_DEB_FCP, txtVL_OUT_CRED_FCP and txtVL_OUT_DEB_FCP are declared
    ''' apart from one another, so search for all four when changing how this group of boxes is
    ''' filled.
    ''' </summary>
    Friend WithEvents txtVL_TOT_CRED_FCP As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The DIFAL recolhimento group mirrors grpRecolhimento. Its names are not uniform: some use an
    ''' underscore before DIFAL (btnExcluir_DIFAL, btnAdicionar_DIFAL) and some do not
    ''' (btnLimparDIFAL). Match each spelling exactly when wiring handlers.
    ''' </summary>
    Friend WithEvents grpRecolhimentoDIFAL As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A Click handler receives sender as Object, so a handler shared by several of these buttons
    ''' must cast sender to Button to tell which one fired.
    ''' </summary>
    Friend WithEvents btnExcluir_DIFAL As System.Windows.Forms.Button
    Friend WithEvents btnLimparDIFAL As System.Windows.Forms.Button
    Friend WithEvents btnAdicionar_DIFAL As System.Windows.Forms.Button
    Friend WithEvents txtValor_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label148 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DataGridView can raise selection and cell events while its rows are still being filled, so
    ''' a handler on this grid may run before its data is complete.
    ''' </summary>
    Friend WithEvents dtgE316 As System.Windows.Forms.DataGridView
    Friend WithEvents btnSalvar_DIFAL As System.Windows.Forms.Button
    ''' <summary>
    ''' With no item chosen, SelectedIndex is -1 and SelectedItem is Nothing, so code that reads
    ''' this combo must handle that case before it uses the value.
    ''' </summary>
    Friend WithEvents cmbCOD_OR_DIFAL As System.Windows.Forms.ComboBox
    Friend WithEvents txtCOD_REC_DIFAL As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    ''' <summary>
    ''' This picker always holds a date, like the other due date pickers.
    ''' </summary>
    Friend WithEvents txtDT_VCTO_DIFAL As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' If the combo's DropDownStyle allows typing, Text can differ from every listed item, so read
    ''' SelectedItem when a listed choice is required.
    ''' </summary>
    Friend WithEvents cmbUF_DIFAL As System.Windows.Forms.ComboBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtVL_TOT_DEB_FCP As System.Windows.Forms.TextBox
    ''' <summary>
    ''' BtnGAREICMS starts with an upper-case B, unlike the other buttons. VB names are not
    ''' case-sensitive, so a Handles clause matches the field under either spelling.
    ''' </summary>
    Friend WithEvents BtnGAREICMS As System.Windows.Forms.Button
    ''' <summary>
    ''' A ToolStripMenuItem does not raise Click while it is disabled, so the Enabled flag is enough
    ''' to block its action.
    ''' </summary>
    Friend WithEvents btnConferenciaST_IPI_Saidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents txtVL_OUT_CRED_FCP As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtVL_OUT_DEB_FCP As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox3 to TextBox7 keep their generated names and are declared out of order (3, 5, 4, 6,
    ''' 7), so their order here tells you nothing about their place on the form.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    ''' <summary>
    ''' A LinkLabel reports a click through LinkClicked, and its LinkLabelLinkClickedEventArgs names
    ''' the link that was chosen.
    ''' </summary>
    Friend WithEvents lnkVL_OUT_CRED_FCP As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkVL_OUT_DEB_FCP As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' Enabled and Visible on a GroupBox apply to every child control inside it, so hiding or
    ''' disabling this box also blocks input to its contents.
    ''' </summary>
    Friend WithEvents gbDetalhamentoIPI As System.Windows.Forms.GroupBox
    Friend WithEvents btnExcelIPI As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The dialog's SelectedPath is only meaningful when ShowDialog returns DialogResult.OK. If the
    ''' user cancels, it keeps whatever value it held before.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnImprimirApuracaoIPI As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' SelectedIndexChanged also fires when code sets SelectedTab or SelectedIndex, so a handler on
    ''' it runs on switches made from code as well as by the user.
    ''' </summary>
    Friend WithEvents TabDetalhamentoIPI As System.Windows.Forms.TabControl
    Friend WithEvents TabIPIEntrada As System.Windows.Forms.TabPage
    Friend WithEvents dtgIPIEntrada As System.Windows.Forms.DataGridView
    Friend WithEvents TabIPISaidas As System.Windows.Forms.TabPage
    Friend WithEvents lblIPI As System.Windows.Forms.Label
    Friend WithEvents dtgIPISaida As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' This item is declared WithEvents like the other menu items, so a method can attach to its
    ''' Click event through a Handles clause.
    ''' </summary>
    Friend WithEvents btnImplantarSaldoCredorICMSDifal As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Date is a value type, so these fields start at Date.MinValue rather than Nothing. A null
    ''' check cannot tell "not set" apart from that value; compare against Date.MinValue instead.
    ''' </summary>
    Private DataMinima As Date
    Private CompetenciaInicial As Date
    ''' <summary>
    ''' As a String field, CLAS_ESTAB_IND starts as Nothing. Calling an instance method such as Trim
    ''' on it before it is assigned throws NullReferenceException.
    ''' </summary>
    Private CLAS_ESTAB_IND As String

    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Private AddLinha As Boolean

    ''' <summary>
    ''' Like DataMinima, these Date fields start at Date.MinValue until assigned. A period left
    ''' unset therefore reads as that minimum date, not as missing.
    ''' </summary>
    Public PeriodoDe As Date
    ''' <summary>
    ''' PeriodoDe and PeriodoAte are Public, so any caller may set them in any order. Nothing in
    ''' these declarations requires PeriodoDe to fall on or before PeriodoAte, so any such check has
    ''' to be made where they are read.
    ''' </summary>
    Public PeriodoAte As Date

End Class
