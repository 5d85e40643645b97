' Partial Windows Forms class declaring the form's controls and a set of public fields that start
' empty or False. The constructor only runs InitializeComponent, so callers may assign these
' fields after creating the form.
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRFDM220M620
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSairM615 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmbCST_PIS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCST_COFINS As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The public string fields start as empty strings, except MySettingsUsuarioLogin, which starts
    ''' as Nothing.
    ''' </summary>
    Public Ano As String = ""
    Public Mes As String = ""
    Public CaixaEntradaMatriz As String = ""
    Public CaixaEntrada As String = ""
    Public HouveRegSalvo As Boolean = False
    Public RegimeTributario As String = ""
    Public OperacaoProibida As Boolean = False
    Public TSPED As String = ""
    Public MySettingsUsuarioLogin As String
    Dim Acao As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
