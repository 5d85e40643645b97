' Declares a Windows Forms window whose state is a set of labels, text boxes, picture boxes,
' toolstrip items and a rich text box, plus public fields that outside code can fill before or
' after showing it. Construction runs InitializeComponent and also creates one helper object from
' the TORROREXFuncoes library for each form instance. Teardown goes through Dispose, which frees
' the components container and then the base form. The public strings mostly start as empty text,
' but the four CaixaEntrada name, phone, UF and city-code fields start as Nothing.
' OperacaoProibida starts True and ValorSaldo starts at zero.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDarfIPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The only work done here is the InitializeComponent call, so any other setup of the controls
    ''' declared below has to happen in that call or after the constructor returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block guarantees the base form is disposed even if freeing the component
        ' container throws, so the window handle and child controls are still released.
        Try
            ' disposing is True only on an explicit Dispose call, so managed components are freed
            ' only then and never from the finalizer path. The Nothing check covers a form that
            ' never created its container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last so the base form's teardown sees the container already released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared Friend, so other code in the same assembly can read and set them
    ''' directly. WithEvents lets Handles clauses bind to them, and assigning a new control to a
    ''' field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These IPI-suffixed labels mirror the unsuffixed lblValorTotal, lblValor, lblDataVencimento,
    ''' lblCPFCNPJ and lblCompetencia further down, so the form carries two parallel sets of the
    ''' same fields.
    ''' </summary>
    Friend WithEvents lblValorTotalIPI As System.Windows.Forms.Label
    Friend WithEvents lblValorIPI As System.Windows.Forms.Label
    Friend WithEvents lblDataVencimentoIPI As System.Windows.Forms.Label
    Friend WithEvents lblCPFCNPJIPI As System.Windows.Forms.Label
    Friend WithEvents lblCompetenciaIPI As System.Windows.Forms.Label
    ''' <summary>
    ''' Juros and multa are editable TextBoxes rather than labels, so these two values can be typed
    ''' in, unlike the other values, which sit in labels.
    ''' </summary>
    Friend WithEvents txtValorJurosIPI As System.Windows.Forms.TextBox
    Friend WithEvents txtValorMultaIPI As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The refresh button is a ToolStripButton and BtnVizualizarDarfs is a ToolStripMenuItem, so
    ''' each raises Click through a toolstrip rather than as a standalone Button.
    ''' </summary>
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtnVizualizarDarfs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents Pctb1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtOberservacoes As System.Windows.Forms.TextBox
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents txt6 As System.Windows.Forms.TextBox
    Friend WithEvents txt7 As System.Windows.Forms.TextBox
    Friend WithEvents txt8 As System.Windows.Forms.TextBox
    Friend WithEvents txt9 As System.Windows.Forms.TextBox
    Friend WithEvents txt10 As System.Windows.Forms.TextBox
    Friend WithEvents txt11 As System.Windows.Forms.TextBox
    Friend WithEvents txt12 As System.Windows.Forms.TextBox
    Friend WithEvents txt13 As System.Windows.Forms.TextBox
    Friend WithEvents txt14 As System.Windows.Forms.TextBox
    Friend WithEvents txt15 As System.Windows.Forms.TextBox
    Friend WithEvents txt17 As System.Windows.Forms.TextBox
    Friend WithEvents txt18 As System.Windows.Forms.TextBox
    Friend WithEvents txt19 As System.Windows.Forms.TextBox
    Friend WithEvents txt20 As System.Windows.Forms.TextBox
    Friend WithEvents txt21 As System.Windows.Forms.TextBox
    Friend WithEvents txt22 As System.Windows.Forms.TextBox
    Friend WithEvents txt23 As System.Windows.Forms.TextBox
    Friend WithEvents txt24 As System.Windows.Forms.TextBox
    Friend WithEvents lbl02 As System.Windows.Forms.Label
    Friend WithEvents lbl02Desc As System.Windows.Forms.Label
    Friend WithEvents lbl03 As System.Windows.Forms.Label
    Friend WithEvents lbl03Desc As System.Windows.Forms.Label
    Friend WithEvents lbl04 As System.Windows.Forms.Label
    Friend WithEvents lbl04Desc As System.Windows.Forms.Label
    Friend WithEvents lbl05 As System.Windows.Forms.Label
    Friend WithEvents lbl05Desc As System.Windows.Forms.Label
    Friend WithEvents lbl06 As System.Windows.Forms.Label
    Friend WithEvents lbl06Desc As System.Windows.Forms.Label
    Friend WithEvents lbl07 As System.Windows.Forms.Label
    Friend WithEvents lbl07Desc As System.Windows.Forms.Label
    Friend WithEvents lbl08 As System.Windows.Forms.Label
    Friend WithEvents lbl08Desc As System.Windows.Forms.Label
    Friend WithEvents lbl09 As System.Windows.Forms.Label
    Friend WithEvents lbl09Desc As System.Windows.Forms.Label
    Friend WithEvents lbl10 As System.Windows.Forms.Label
    Friend WithEvents lbl10Desc As System.Windows.Forms.Label
    Friend WithEvents lbl11 As System.Windows.Forms.Label
    Friend WithEvents lbl11Desc As System.Windows.Forms.Label
    Friend WithEvents lbl13 As System.Windows.Forms.Label
    Friend WithEvents lbl12 As System.Windows.Forms.Label
    Friend WithEvents lbl01 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCodReceita As System.Windows.Forms.Label
    Friend WithEvents lblCompetencia As System.Windows.Forms.Label
    Friend WithEvents lblCPFCNPJ As System.Windows.Forms.Label
    Friend WithEvents lblDataVencimento As System.Windows.Forms.Label
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents lblValorTotal As System.Windows.Forms.Label
    Friend WithEvents txtValorMulta As System.Windows.Forms.TextBox
    Friend WithEvents txtValorJuros As System.Windows.Forms.TextBox
    Friend WithEvents lblNomeTelefone As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblNomeTelefoneIPI As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The barcode field is a RichTextBox, unlike the four plain TextBox blocks that follow it.
    ''' </summary>
    Friend WithEvents txtCodigoBarraIPI As System.Windows.Forms.RichTextBox
    Friend WithEvents txtBloco4IPI As System.Windows.Forms.TextBox
    Friend WithEvents txtBloco3IPI As System.Windows.Forms.TextBox
    Friend WithEvents txtBloco2IPI As System.Windows.Forms.TextBox
    Friend WithEvents txtBloco1IPI As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label59 As System.Windows.Forms.Label

    ''' <summary>
    ''' A new instance is created with each form, so any state it holds is not shared between two
    ''' open forms.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' Both connection strings default to empty text, so code that uses them before a caller
    ''' assigns them gets an empty string rather than Nothing.
    ''' </summary>
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    ''' <summary>
    ''' CaixaEntrada and CaixaEntradaMatriz are separate fields that start empty and are public, so
    ''' a caller can give them different values.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public CaixaEntradaMatriz As String = ""
    ''' <summary>
    ''' The due date is kept as a String, not a Date, so any date arithmetic needs a parse first,
    ''' and the default empty text does not parse.
    ''' </summary>
    Public DataVencimento As String = ""
    ''' <summary>
    ''' Decimal keeps currency amounts exact, for example 0.1 plus 0.2 is exactly 0.3, where Double
    ''' would drift.
    ''' </summary>
    Public Valor As Decimal = 0
    ''' <summary>
    ''' These four fields have no initializer, so unlike their neighbours they are Nothing until
    ''' assigned, and string methods called on them before then throw NullReferenceException.
    ''' </summary>
    Public CaixaEntradaNome As String
    Public CaixaEntradaFone As String
    Public CaixaEntradaUF As String
    Public CaixaEntradaCodigoCidade As String
    Public TSPED As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    ''' <summary>
    ''' This private flag starts True, so a new form begins in the prohibited state until code in
    ''' this class clears it.
    ''' </summary>
    Dim OperacaoProibida As Boolean = True
    ''' <summary>
    ''' ValorSaldo is private and starts at zero, separate from the public Valor that callers can
    ''' set.
    ''' </summary>
    Dim ValorSaldo As Decimal = 0

End Class
