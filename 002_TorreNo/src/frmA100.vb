' A Windows Forms form whose designer-generated half declares its input controls (address fields,
' combo boxes, a document value box, a participant button, a file dialog, and a status strip with
' a progress bar and an options menu) together with the per-instance state the form keeps. The
' constructor wires up the controls, and Dispose releases the component container before handing
' off to the base form.
Imports TORROREXFuncoes
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmA100
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs, so nothing may touch them
    ''' before this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees that the base form's cleanup runs even if disposing the
        ' component container throws.
        Try
            ' When disposing is False (finalizer path), other managed objects are left alone; the
            ' Nothing check covers a form with no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, any Handles clause follows the field, so assigning a different control to
    ''' it moves the handlers as well.
    ''' </summary>
    Friend WithEvents txtIE As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCOD_PART As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents cmbUF As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtNro As System.Windows.Forms.TextBox
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocial As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtVL_DOC As System.Windows.Forms.TextBox
    Friend WithEvents cmdParticipante As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cmbCOD_ATIV_ECON As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnImportar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkFiltrarParticipantesErrados As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Field initializers run before the constructor body, so this helper exists before
    ''' InitializeComponent runs.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' This editing control is created on its own and is not attached to any grid here.
    ''' </summary>
    Dim cmbEdit As New DataGridViewComboBoxEditingControl
    Dim UF As String = ""
    Dim Perfil As String = ""
    ''' <summary>
    ''' With no initializer, this flag starts as False.
    ''' </summary>
    Public modoBackground As Boolean
    Dim CaixaEntradaBaseRelacionaProduto As String = ""
    ''' <summary>
    ''' These Public fields can be set by the creating code before the form is shown.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public RegimeTributario As String = ""
    Public InscricaoMunicipal As String = ""
    Public CodigoCidadeCaixaEntrada As String = ""
    Public TSPED As String = ""
    Public GGETX As String = ""
    ''' <summary>
    ''' Each name in a multi-name Dim gets its own initializer, so all eight start as empty strings
    ''' rather than Nothing.
    ''' </summary>
    Dim _COD_ITEM As String = "", _DESCR_COMPL As String = "", _CST_PIS As String = "", _ALIQ_PIS As String = ""
    Dim _CST_COFINS As String = "", _ALIQ_COFINS As String = "", _COD_CTA As String = "", _NAT_BC_CRED As String = ""

End Class
