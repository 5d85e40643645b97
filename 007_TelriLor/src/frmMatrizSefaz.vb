' Declares part of a Windows Forms window: its disposal override, the controls it raises events
' from, and the private and public fields that hold helper objects, database objects, query text
' and status flags. The constructor calls InitializeComponent. Dispose releases the component
' container only when disposing is True, then always hands off to the base form. The public string
' fields start empty and can be set by other code.
Imports System.ComponentModel
Imports System.DirectoryServices
Imports System.Data.OleDb

Imports System.text

Imports System.Math

Imports System.Runtime.InteropServices
Imports System.Diagnostics
Imports System.Security.Principal

Imports TelriLor.ConexaoEXT_ImpostoSefaz
Imports TORROREXFuncoes.ConexaoBD


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMatrizSefaz
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing when no designer component was added, and it is skipped
        ' when disposing is False (finalizer path), where other managed objects should not be
        ' touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in every case, after the container, so the form's own resources are
        ' released even when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls, and assigning a new
    ''' object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtNCM As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents btnCopyPasteUF As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblDataHoraRevisaoIntegral As System.Windows.Forms.Label
    Friend WithEvents lblBebida As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCopiarObservaçãoParaOutrasUFDoReferencial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVarejo As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtacado As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndustria As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIndustriaInter As System.Windows.Forms.CheckBox
    Friend WithEvents chkVarejoInter As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtacadoInter As System.Windows.Forms.CheckBox
    Friend WithEvents btnchk As System.Windows.Forms.Button
    Friend WithEvents btnCopiarCESTSaidaDoReferencial As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtpData As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnCopiarSegmentoDoReferencial As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Field initializers run when New is called and before InitializeComponent, so each form
    ''' instance gets its own helper and filter objects.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Private FormFiltro As New TORROREXFuncoes.frmSuperFiltro
    Private Acao As String = ""
    ' variaveis MatrizSefaz

    Private ArrAliquotaICMS As String = ""

    Private pesquisasefaz As Byte
    Private importsefaz As Byte
    ''' <summary>
    ''' One connection, command, reader and SQL string are shared by the whole form instance rather
    ''' than created for each query.
    ''' </summary>
    Private DB As New OleDbConnection
    Private cmd As New OleDbCommand
    Private RS As OleDbDataReader
    Private SQL As String = ""

    Public lblWorkstation As String = ""
    Public FiltroNCMTelaReadOnly As String = ""
    Public FiltroUFTelaReadOnly As String = ""
    Public ImpostoSolicitacaoAno As String = ""
    Public ImpostoSolicitacaoMes As String = ""

    Private IgnoraValueChange As Integer = 1
    ''' <summary>
    ''' Both flags start False for each new form instance.
    ''' </summary>
    Private SalvouDadosProtocolosAcessandoPelaSefaz As Boolean = False
    Private ValidacaoDoProtocoloJaApresentada As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
