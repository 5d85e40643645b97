' Partial half of a Windows Forms alerts window that declares its labels, panel, grid, picture
' boxes, buttons and timer, plus a helper object and a set of interval values. The controls are
' WithEvents fields, so handlers in the class can attach with Handles clauses. The constructor
' calls InitializeComponent, which creates and lays out these controls; before it runs, the fields
' are Nothing. Dispose releases the components container, then the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAlertas
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing if no control registered with a container. When disposing
            ' is False the call comes from finalization, so managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base form's cleanup still runs even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblP5_P As System.Windows.Forms.Label
    Friend WithEvents lblP7_P As System.Windows.Forms.Label
    Friend WithEvents lblTPend_P As System.Windows.Forms.Label
    Friend WithEvents lblRev_P As System.Windows.Forms.Label
    Friend WithEvents lblTicket As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the txt prefix this is a Label, so it only displays text and takes no user input.
    ''' </summary>
    Friend WithEvents txtTicket As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlCadastrosAbertos As System.Windows.Forms.Panel
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents btnVisualizar As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can update these labels
    ''' directly.
    ''' </summary>
    Friend WithEvents TimerIMPC As System.Windows.Forms.Timer
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtRefSemFedSefaz As System.Windows.Forms.Label
    Friend WithEvents pctIMPC_NCM As System.Windows.Forms.PictureBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblIMPC_P As System.Windows.Forms.Label
    Friend WithEvents lblIMPC As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtTNaoEncon_Vermelho As System.Windows.Forms.Label
    Friend WithEvents txtTNaoEncon_Amarelo As System.Windows.Forms.Label
    Friend WithEvents txtTNaoEncon_Verde As System.Windows.Forms.Label
    Friend WithEvents txtTNaoEncon As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtTPendIMPC_Verde As System.Windows.Forms.Label
    Friend WithEvents txtTPendIMPC As System.Windows.Forms.Label
    Friend WithEvents txtTPendIMPC_Vermelho As System.Windows.Forms.Label
    Friend WithEvents txtTPendIMPC_Amarelo As System.Windows.Forms.Label
    Friend WithEvents pctIMPC_EAN As System.Windows.Forms.PictureBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCenariosParadosIC As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtCenariosParadosIG As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtTRefIMPC_Vermelho As System.Windows.Forms.Label
    Friend WithEvents txtTRefIMPC_Amarelo As System.Windows.Forms.Label
    Friend WithEvents txtTRefIMPC_Verde As System.Windows.Forms.Label
    Friend WithEvents txtTRefIMPC As System.Windows.Forms.Label

    ''' <summary>
    ''' Created with each form instance because the field initializer runs before the constructor
    ''' body.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' If these serve as Timer.Interval values, which count milliseconds, 1200000 is 20 minutes,
    ''' 300000 is 5 and 120000 is 2.
    ''' </summary>
    Dim TempoTimer1 As Integer = 1200000
    Dim TempoTimer3 As Integer = 1200000
    Dim TempoTimer5 As Integer = 1200000
    Dim TempoTimer7 As Integer = 1200000
    Dim TempoTimer8 As Integer = 300000
    Dim TempoTimer9 As Integer = 300000
    Dim TempoTimerPend As Integer = 120000
    Dim TempoTimerREV As Integer = 1200000
    Dim TempoIMC As Integer = 1200000

    ''' <summary>
    ''' Field initializers above run after the base constructor and before InitializeComponent, so
    ''' Funcoes and the interval values are ready when the controls are built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
