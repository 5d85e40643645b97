Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRFDDivergencias
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one detaches the handlers
    ''' bound through Handles clauses from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbTipoDocumento As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtNroNF As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOpcoes As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optPisCofins_SAT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGerarPlanilhaExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MnuSituacaoDoSATs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATXMLDeCancelamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATRegular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATCancelado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optSATQuebraDeSequencial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnQuebraSeqSPED As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCFOP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCFOP As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnCFOPNao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCFOPNAO As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnProdutoFiltro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtProdutoFiltro As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLimparFiltros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents dtpCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents optXMLEscrituracao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optXML_VERSUS_Escrituracao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optPisCofins_ECF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dtg As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbTipoRelatorio As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCSTCAD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCSTCAD As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnCSTXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCSTXML As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optNFC_EscrituracaoVsCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents MnuRelDivergenciaExclusaoICMS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optRelNCM_EscrituracaoVsCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optNFEntradasComCreditoProdutoEssencial As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These module-level fields are private to the form, and each form instance gets its own
    ''' connection and command. One form therefore shares them across all of its queries.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    ''' <summary>
    ''' No reader is created here, so RS stays Nothing until a command is executed.
    ''' </summary>
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String = ""
    ''' <summary>
    ''' This starts False for every new form instance.
    ''' </summary>
    Dim OperacaoProibida As Boolean = False

    ''' <summary>
    ''' These public fields all start as empty strings rather than Nothing, and they are meant to be
    ''' set from outside the form.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeCaixaEntrada As String = ""
    Public UF As String = ""
    Public IndAtiv As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public TSPED As String = ""
    ''' <summary>
    ''' This starts False, so until a caller changes it, code reading it sees no SPED base.
    ''' </summary>
    Public BaseSPED As Boolean = False
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""

    Public RegimeTributario As String = ""
    ''' <summary>
    ''' This is private and starts empty, unlike the public settings above.
    ''' </summary>
    Private PegaCaptionBotao As String = ""

    ''' <summary>
    ''' Any code that touches the controls must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only when called from Dispose(), not during finalization,
            ' and is skipped when it is still Nothing, which is its value until something is added
            ' to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is still torn down even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
