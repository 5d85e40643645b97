' Declares the controls of a Windows form and the state its other methods share: context-menu
' items, a legend panel, a panel with two date pickers and two buttons, and folder and file
' dialogs. It also declares one OleDb connection, command and adapter, a SQL string, and public
' fields that outside code can assign. The constructor builds the controls, and the Dispose
' override releases the designer's component container before the base form is disposed.
Imports System.Web
Imports System.Data.OleDb
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports HtmlAgilityPack
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports RalvaNia
Imports RalvaNia.frmMonitor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMonitorCentralSATVisaoSit2
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in this partial class attach to these controls through
    ''' Handles clauses, and Friend exposes them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents sepAtalhoInexistente As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAtalhoInexistente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSalvarChavesRecibos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExcluirChavesRecibos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInformarRecibo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlLegenda2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ckbFiltroProtocolo As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCalcSAT As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAteSAT As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDeSAT As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnCalcMapaSAT As System.Windows.Forms.Button
    Friend WithEvents btnCancelarCalcSAT As System.Windows.Forms.Button
    Friend WithEvents btnDownloadContingenciaSAT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnAdHoc_ProtocoloSAT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog

    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The connection, command and adapter are created once per form instance and shared by every
    ''' method of the form, and nothing here opens the connection.
    ''' </summary>
    Private DB As New System.Data.OleDb.OleDbConnection
    Private cmd As New System.Data.OleDb.OleDbCommand
    Private RS As New System.Data.OleDb.OleDbDataAdapter
    Private SQL As String
    ''' <summary>
    ''' These public fields start as empty strings or False rather than Nothing, so code reading
    ''' them needs no null check.
    ''' </summary>
    Public Identificacao As String = ""
    Public VindoTelaTodasCompetencias As Boolean = False
    Public ChaveConsultaSATSefaz As String = ""

    Public UF As String = ""
    Public RegimeEspecialICMS2 As String = "N"
    ''' <summary>
    ''' These fields have no initializer, so the strings start as Nothing, the integers as 0 and the
    ''' Boolean as False.
    ''' </summary>
    Private NomeCaixaEntrada As String
    Private DataMovimento As String
    Private NSerie As String
    Private LinhaCorrente As Integer
    Private ColunaCorrente As Integer
    Private VisaoTodasCaixasEntrada As Boolean
    Private Versao As String = "V"
    Private Movimento As String = ""
    Public GrupoEconomico As String = ""

    ''' <summary>
    ''' VB runs the field initializers above before this body, so Funcoes and the OleDb objects
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if components.Dispose throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects must
            ' not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
