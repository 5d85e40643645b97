' Declares the designer half of a Windows Forms window: the control fields it holds, the cleanup
' of its component container, and a constructor that calls InitializeComponent. Every control is a
' Friend WithEvents field, so handlers elsewhere in the class can bind with Handles clauses, and
' other code in the assembly can reach the controls directly. Next to the controls are one helper
' object and a set of public string fields. These start empty and any caller can fill them. On
' construction the base form runs first, then the field initializers, then InitializeComponent.
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports System.Data.SqlClient


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNFSE
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form teardown run even if disposing the container throws.
        ' Skipping MyBase.Dispose would leave the window handle and other base resources
        ' unreleased.
        Try
            ' Managed children are released only when disposing is True, which means Dispose was
            ' called explicitly. On the finalizer path (False), other managed objects may already
            ' be finalized. The Nothing check covers a form where no designer component needed a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Reassigning a WithEvents field detaches any Handles-bound handlers from the old instance and
    ''' attaches them to the new one. So a control swapped at runtime keeps its event wiring, but
    ''' code holding a reference to the old control loses it.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A ToolStripComboBox wraps a standard ComboBox. Members it does not expose directly, such as
    ''' some list settings, are reached through its ComboBox property.
    ''' </summary>
    Friend WithEvents cmbTipoOperacao As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents sepOrigemInformacao As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents btnWSSaoPaulo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnWSSaoPauloEmitidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnWSSaoPauloRecebidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDeducoes As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtCSLL_RET As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtIRRF_RET As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtINSS_RET As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCredito As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtValorISSRetido As System.Windows.Forms.TextBox
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoServico As System.Windows.Forms.TextBox
    Friend WithEvents btnCodigoServico As System.Windows.Forms.Button
    Friend WithEvents lblCodigoServicoDesc As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDiscriminacao As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPCC As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtAliqServico As System.Windows.Forms.TextBox
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCalcular As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtSER As System.Windows.Forms.TextBox
    ''' <summary>
    ''' RadioButtons exclude each other only when they share the same parent container. Moving one
    ''' of this pair into a different GroupBox would let both be checked at once.
    ''' </summary>
    Friend WithEvents optISSRetidoN As System.Windows.Forms.RadioButton
    Friend WithEvents optISSRetidoS As System.Windows.Forms.RadioButton
    Friend WithEvents txtCEP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoVerificacao As System.Windows.Forms.TextBox
    Friend WithEvents grpCodigoVerificacao As System.Windows.Forms.GroupBox
    Friend WithEvents lblValorTotalRecebido As System.Windows.Forms.Label
    Friend WithEvents txtValorTotalRecebido As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Created once per form instance by a field initializer. In VB this runs after MyBase.New and
    ''' before the rest of the constructor, so the object already exists when InitializeComponent
    ''' builds the controls. Each frmNFSE gets its own instance, and nothing here shares it between
    ''' forms.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Private and initialised to "", so code in this class can test it with string comparisons
    ''' without guarding against Nothing. Only members of the class can change it.
    ''' </summary>
    Private NumeroEspecifico As String = ""

    ''' <summary>
    ''' These are plain public fields, not properties. Each starts as "" so readers get an empty
    ''' string rather than Nothing when no caller assigned a value. Assigning one after the form has
    ''' loaded raises no event and updates no control; only code that reads the field again sees the
    ''' change.
    ''' </summary>
    Public MySettingsUsuarioLogin As String = ""
    Public CaixaEntrada As String = ""
    Public Centralizador As String = ""
    Public InscricaoMunicipal As String = ""
    Public CodigoCidadeCX As String = ""
    Public GCD As String = ""
    Public MySettingsIDCentralizador As String = ""
    Public MySettingsPathNFeXML As String = ""
    Public OpcaoCertificadoPublico As String = ""
    Public MySettingsCertificadoSerial As String = ""
    Public Workstation As String = ""
    Public PRD As String = ""
    Public TSPED As String = ""

    ''' <summary>
    ''' MyBase.New must come first so the Form's own state exists before anything else runs.
    ''' InitializeComponent follows the field initializers, so any code placed before it would find
    ''' every control field still Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
