' Declares the state of a Windows Forms form: menu items wired through WithEvents, one OLE DB
' connection, command, reader and SQL string held at form level, and public strings and flags for
' connection strings and context settings. The constructor builds the controls through
' InitializeComponent, and Dispose releases the components container before the base form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container released by Dispose; the null check there covers the case where it was never
    ''' created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind menu click handlers to these fields.
    ''' </summary>
    Friend WithEvents optRelExclusaoICMS_DivergenciaBC_Calc_vs_ValorEscr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optRelExclusaoICMS_DivergenciaVl_Calc_vs_BC_Escr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optRelNCM_EscrituracaoVsCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optNFEntradasComCreditoProdutoEssencial As System.Windows.Forms.ToolStripMenuItem

    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The connection, command and reader live at form level, so they are reused across queries
    ''' rather than created per query.
    ''' </summary>
    Dim DB As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim RS As OleDb.OleDbDataReader
    Dim SQL As String = ""
    Dim OperacaoProibida As Boolean = False

    ''' <summary>
    ''' Public fields start empty or False, so a setting never assigned reads as an empty string or
    ''' False.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeCaixaEntrada As String = ""
    Public UF As String = ""
    Public IndAtiv As String = ""
    Public MySettingsEstaServidorHistorico As String = ""
    Public MySettingsExercicioEscolhido As String = ""
    Public TSPED As String = ""
    Public BaseSPED As Boolean = False
    Public MySettingsConnectionStringMYGASGER As String = ""
    Public MySettingsConnectionStringCENTRALIZADOR As String = ""
    Public MySettingsUsuarioLogin As String = ""

    Public RegimeTributario As String = ""
    Private PegaCaptionBotao As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form dispose even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal, not on the finalizer path where
            ' disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
