' Declares the controls of a Windows Forms form as the designer-generated half of the partial
' class frmCTE; the code that creates, lays out and handles these controls lives in the other part
' of the same class. Every control is a Friend WithEvents field, so other code in the assembly can
' reach it, and event handlers can attach to it through Handles clauses. The fields fall into
' parallel sets of labels and text boxes for the Destinatario, TomadorOutros and Recebedor
' parties, a set of ICMS value boxes, and toolbar, status bar and dialog controls.
Imports Microsoft.Win32.Registry

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation can be assigned; like any
    ''' reference field it holds Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Destinatario fields cover only RazaoSocial and Suframa, unlike the full address sets
    ''' that follow.
    ''' </summary>
    Friend WithEvents txtRazaoSocialDestinatario As System.Windows.Forms.TextBox
    Friend WithEvents txtSuframaDestinatario As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox10 starts the TomadorOutros set; its text boxes mirror the Recebedor set under
    ''' GroupBox11 field for field, so a field added to one party usually needs its counterpart in
    ''' the other.
    ''' </summary>
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtFoneTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtPaisTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoPaisTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox5 carries no descriptive name, so its role has to be found from the code that uses it
    ''' rather than from its name.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents txtComplementoTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoCidadeTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents txtIETomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    ''' <summary>
    ''' A single box holds either CNPJ or CPF, so any code that reads it must tell the two apart
    ''' itself.
    ''' </summary>
    Friend WithEvents txtCNPJCPFTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtCidadeTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtCEPTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents txtBairroTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtNroTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents txtEnderecoTomadorOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocialTomadorOutros As System.Windows.Forms.TextBox
    ''' <summary>
    ''' GroupBox11 starts the Recebedor set, with the same order of fields as the TomadorOutros set
    ''' above.
    ''' </summary>
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtFoneRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents txtPaisRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoPaisRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox21 sits in the same position in this set as TextBox5 does in the TomadorOutros set.
    ''' </summary>
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents txtComplementoRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoCidadeRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents txtIERecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJCPFRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtCidadeRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtCEPRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents txtBairroRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents txtNroRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents txtEnderecoRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocialRecebedor As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These text boxes hold the ICMS and value figures as plain text, so any arithmetic on them
    ''' needs a parse step first.
    ''' </summary>
    Friend WithEvents txtCSTICMS As System.Windows.Forms.TextBox
    Friend WithEvents txtValorPrestacao As System.Windows.Forms.TextBox
    Friend WithEvents txtBaseICMS As System.Windows.Forms.TextBox
    Friend WithEvents txtValorReceber As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents txtValorICMS As System.Windows.Forms.TextBox
    Friend WithEvents txtValorCreditoOutorgado As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With WithEvents, a Handles clause on this field stays bound even when a new ComboBox is
    ''' assigned, because VB moves the handlers to the new instance.
    ''' </summary>
    Friend WithEvents cmbTipoServico As System.Windows.Forms.ComboBox
    Friend WithEvents tabReferenciadas As System.Windows.Forms.TabPage
    Friend WithEvents txtNFEReferenciadas As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripComboBox hosts a ComboBox inside a ToolStrip, so item lists and selection are
    ''' reached through it like a normal combo box.
    ''' </summary>
    Friend WithEvents cmbGrid As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BarraStatus As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' Despite its lbl prefix, this is a ToolStripProgressBar, so it is driven through Value,
    ''' Minimum and Maximum and has no Text to set like a label.
    ''' </summary>
    Friend WithEvents lblStatusProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnManifestarEventoDesacordo As System.Windows.Forms.Button
    ''' <summary>
    ''' Despite its btn prefix, this is a ToolStripMenuItem, so its action is raised through its
    ''' Click event as a menu entry.
    ''' </summary>
    Friend WithEvents btnExportarCTE As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A FolderBrowserDialog returns the chosen folder in SelectedPath only when ShowDialog returns
    ''' DialogResult.OK, so callers must check that result before reading the path.
    ''' </summary>
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog

    'Guarda o WorkStation do Micro
    'Guarda a identificação de quem está logando no sistema

End Class
