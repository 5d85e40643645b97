' Declares the controls and state fields of a Windows Forms window, together with its constructor
' and disposal. The window holds a toolbar with three buttons, a tab control with eleven pages,
' eleven DataGridView grids, text boxes, a combo box and ten buttons. Public string fields let
' other code read and set the form's context, while a few private strings hold internal values.
' The constructor builds the controls through InitializeComponent, and Dispose releases the
' component container before the base form is disposed.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm05
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these controls' events. Each field
    ''' holds Nothing until it is assigned, so any use before InitializeComponent runs would throw.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblEAD As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents tab00 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tab01 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tab02 As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tab12 As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tab13 As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tab14 As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tab15 As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tab16 As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tab21 As System.Windows.Forms.DataGridView
    Friend WithEvents txtEAD As System.Windows.Forms.TextBox
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvarE12 As System.Windows.Forms.Button
    Friend WithEvents btnNovoE12 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnFiltrarCOO As System.Windows.Forms.Button
    Friend WithEvents btnLocalizarCOO As System.Windows.Forms.Button
    Friend WithEvents txtlocalizarCOO As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnSalvarE02 As System.Windows.Forms.Button
    Friend WithEvents btnNovoE02 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbFiltroE15 As System.Windows.Forms.ComboBox
    Friend WithEvents txtFiltroCOO As System.Windows.Forms.TextBox
    Friend WithEvents btnGerarE13 As System.Windows.Forms.Button
    Friend WithEvents btnSomar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvarE13 As System.Windows.Forms.Button
    Friend WithEvents btnNovoE13 As System.Windows.Forms.Button
    Friend WithEvents btnCompararE13 As System.Windows.Forms.Button
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tab20 As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tab19 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' This field initializer runs before the constructor body, so the object already exists when
    ''' InitializeComponent runs and when any later handler uses it.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' These two start as empty strings, so string members such as Length can be called on them
    ''' before any assignment.
    ''' </summary>
    Public WorkStation As String = ""
    Public ArquivoFonte As String = ""

    ''' <summary>
    ''' These fields have no initializer and so hold Nothing until assigned. The VB = operator
    ''' treats Nothing as equal to an empty string, but calling a member such as Trim on them would
    ''' throw a NullReferenceException.
    ''' </summary>
    Public Identificacao As String
    Public Modelo As String

    Public DataMovimento As String
    Public DataMovimentoAte As String
    Public SeqRecepcao As String
    Public NroFabricacao As String

    Public NomeCaixaEntrada As String
    Public EnderecoCaixaEntrada As String
    Public IECaixaEntrada As String

    ''' <summary>
    ''' Defaults to False, so any behaviour keyed on it stays off unless other code sets it to True.
    ''' </summary>
    Public FiltroErro10 As Boolean = False
    ''' <summary>
    ''' These private strings start empty and can be changed only from inside this class.
    ''' </summary>
    Private MfAdicional As String = ""
    Private ModeloECF As String = ""
    Private NroUsuario As String = ""

    ''' <summary>
    ''' InitializeComponent must run here, before any control field is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures that MyBase.Dispose still runs even if disposing the container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True). A
            ' container that was never created is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form dispose releases the window handle and the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
