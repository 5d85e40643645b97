' A Windows Forms window that declares labels and text boxes for PIS, COFINS and IPI data, a
' helper object and a filter form, and a few string fields for state. The constructor builds the
' controls. Dispose releases the shared components container and then hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MatrizConsultaFederal
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to a
    ''' field moves those handlers with it.
    ''' </summary>
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtLeiIPI As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTIpi As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTPISLP As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTPIS As System.Windows.Forms.TextBox
    Friend WithEvents txtLPresCOFINSAliq As System.Windows.Forms.TextBox
    Friend WithEvents txtLRealCOFINSAliqSaida As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTCOFINSSaidaLP As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTCOFINSSaida As System.Windows.Forms.TextBox
    Friend WithEvents txtNatRecCOFINS As System.Windows.Forms.TextBox
    Friend WithEvents txtLPresPISAliq As System.Windows.Forms.TextBox
    Friend WithEvents txtLRealPISAliqSaida As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTPISSaidaLP As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTPISSaida As System.Windows.Forms.TextBox
    Friend WithEvents txtNatRecPIS As System.Windows.Forms.TextBox
    Friend WithEvents txtLeiCOFINS As System.Windows.Forms.TextBox
    Friend WithEvents txtLeiPIS As System.Windows.Forms.TextBox
    Friend WithEvents txtLRealCOFINSAliq As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTCOFINSLP As System.Windows.Forms.TextBox
    Friend WithEvents txtCSTCOFINS As System.Windows.Forms.TextBox
    Friend WithEvents txtLRealPISAliq As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both objects are created for each form instance as field initializers, before the
    ''' constructor body calls InitializeComponent.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim FormFiltro As New TORROREXFuncoes.frmSuperFiltro

    Dim Acao As String = ""
    Dim ArrAliquotaICMS As String = ""
    Dim i As Integer

    ''' <summary>
    ''' These public fields start as empty strings and can be set by any code holding the form
    ''' instance.
    ''' </summary>
    Public lblWorkstation As String = ""
    Public FiltroNCMTelaReadOnly As String = ""
    Public FiltroUFTelaReadOnly As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when no container was created. When disposing is False the
            ' call comes from the finalizer, where managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base form is disposed even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
