' Declares part of a Windows form: toolbar controls, an OLE DB reader and transaction held across
' calls, public text settings and two dates.
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.MainModule
Imports System.Drawing.Color

Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports ValdaNo
Imports System.Web
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses react to these items; Friend exposes them to
    ''' the whole assembly.
    ''' </summary>
    Friend WithEvents txtUF_Part As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents tlsIgnoraIntervencao As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnIgnoraIntervencao As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these private fields shared by every method of the form instance.
    ''' </summary>
    Dim RS As OleDbDataReader
    Dim objTran As OleDb.OleDbTransaction

    ''' <summary>
    ''' These are public, so other code can set them on the form instance.
    ''' </summary>
    Public NomeRegraConversaoICMS As String
    Public NomeRegraConversaoIPI As String
    Public CodContribuicaoDefault As String
    Public MinhaCaixaEntradaBaseRelacionaProduto As String

    ''' <summary>
    ''' Until assigned, these dates hold Date.MinValue.
    ''' </summary>
    Dim DataMinima As Date
    Dim CompetenciaInicial As Date

End Class
