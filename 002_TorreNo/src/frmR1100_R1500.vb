' Declares a Windows Forms form's child controls and the state it carries, and releases its
' component container on disposal. Each control field is declared WithEvents, so methods of the
' class can attach to its events with Handles clauses. Public fields such as the year, month,
' database name and rate strings can be read and assigned from other code that holds the form.
' Every string field starts as an empty string, and the two save flags start True.
Imports TORROREXFuncoes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmR1100_R1500
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only when disposing is True, meaning Dispose was called
            ' explicitly rather than from finalization, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its window handle even if
            ' disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnM500_UtilizarCreditosAutomaticamente As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_M500_Credito_Utilizado_Periodo As System.Windows.Forms.TextBox
    Friend WithEvents txt600VL_TOT_CRED_DESC_ANT As System.Windows.Forms.TextBox
    Friend WithEvents lblM600_VL_TOT_CRED_DESC_ANT As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt600VL_TOT_CONT_NC_PER As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_M600_VL_TOT_CRED_DESC As System.Windows.Forms.Label
    Friend WithEvents txt600VL_TOT_CRED_DESC As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_M600VL_TOT_CONT_NC_PER As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbCodCredCOFINS As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtM500_Disponivel_Utilizacao As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtM500_VL_CRED_DISP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt600VL_TOT_CONT_REC As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblM600_VL_TOT_CONT_REC As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtM100_Utilizar_Credito As System.Windows.Forms.TextBox
    Friend WithEvents txtM500_Utilizar_Credito As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnUtilizarCreditosUltraAutomatico As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txt200VL_OUT_DED_NC As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblVL_OUT_DED_NC As System.Windows.Forms.Label
    Friend WithEvents txt200VL_RET_NC As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblVL_RET_NC As System.Windows.Forms.Label
    Friend WithEvents txt600VL_OUT_DED_NC As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblM600_VL_OUT_DED_NC As System.Windows.Forms.Label
    Friend WithEvents txt600VL_RET_NC As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblM600_VL_RET_NC As System.Windows.Forms.Label

    ''' <summary>
    ''' Created through a field initializer, so each form instance gets its own helper before the
    ''' constructor body runs.
    ''' </summary>
    Private Funcoes As New TORROREXMonitorFuncoes

    ''' <summary>
    ''' String fields start as empty strings rather than Nothing, so string comparisons or
    ''' concatenation on them before assignment do not meet a null reference.
    ''' </summary>
    Public Ano As String = ""
    Public Mes As String = ""
    Public CaixaEntradaMatriz As String = ""
    Public CaixaEntrada As String = ""
    Public OperacaoProibida As Boolean = False
    Public NomeDatabaseSPED As String = ""
    Public Origem As String = ""
    ''' <summary>
    ''' Competencia starts at the default Date value, 1/1/0001, until it is assigned.
    ''' </summary>
    Public Competencia As Date
    Public COD_CRED As String = ""
    Public AliqPIS As String = ""
    Public AliqCOFINS As String = ""
    Public IND_CRED_ORI As String = ""


    ''' <summary>
    ''' Both save flags start True, unlike OperacaoProibida, which starts False.
    ''' </summary>
    Public PISJaFoiSalvo As Boolean = True
    Public COFINSJaFoiSalvo As Boolean = True
    ''' <summary>
    ''' Unlike the neighbouring flags, this one is Private, so only code inside this class can
    ''' change it.
    ''' </summary>
    Private ModoSilencioso As Boolean = False

    Public TSPED As String = ""

    ''' <summary>
    ''' Field initializers run before this body, so Funcoes and all default values already exist
    ''' when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
