' Declares a Windows Forms window with export, print, new-item, delete and log controls, a helper
' object, and public string fields that start empty and can be set by other code. The constructor
' builds the controls through InitializeComponent, and Dispose releases the component container
' before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class R2010
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-visual components so Dispose can release them together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnExportar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExportarExcel As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNovoItem As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuLogsR2010 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcluirReg As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Each form instance creates its own helper object when it is constructed.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Public ConnectionStringCENTRALIZADOR As String = ""
    Public ConnectionStringMYGASGER As String = ""
    Public CaixaEntrada As String = ""
    Public MySettingsUsuarioLogin As String = ""
    Public GCD As String = ""
    Public TipoServico As String = ""
    Public MySettingsNomeCentralizador As String = ""
    Public MySettingsCentralizador As String = ""
    Public CarregaID As String = ""
    Public CNPJPrestador As String = ""
    Dim IDAntigo As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips the container when disposal comes from the finalizer or nothing was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
