' Declares, within a designer-generated partial Windows Forms class, the controls the form exposes
' with events, a few public settings that outside code can set, and one private database
' transaction field. No logic runs here: the fields only hold references and values, which stay
' Nothing or False until something assigns them.
Imports System.Web
Imports System.Data.OleDb
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports TORROREXFuncoes.TORROREXMonitorFuncoes.clsObj
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.IO.File
Imports CrystalDecisions.CrystalReports.Engine
Imports HtmlAgilityPack
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports RalvaNia
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNF
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets methods declared with Handles on it receive its events, and
    ''' assigning a new control to the field moves those handlers to that control.
    ''' </summary>
    Friend WithEvents sepBuscarEventosSefazZALSALIXLight As ToolStripSeparator
    Friend WithEvents btnBuscarEventosSefazZALSALIXLight As ToolStripMenuItem
    Friend WithEvents cmbIND_FRT As ComboBox
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents btnCalcularGNRE As ToolStripMenuItem
    Friend WithEvents grpPorResponsabilidade As GroupBox
    Friend WithEvents btnConfirmarOperacaoPorResponsabilidade As Button
    Friend WithEvents btnCancelamentoPorResponsabilidade As Button
    Friend WithEvents ChkPorResponsabilidade As CheckBox
    Friend WithEvents BarraStatus As StatusStrip
    Friend WithEvents lblStatusProgressBar As ToolStripProgressBar
    Friend WithEvents btbInformacoes As ToolStripButton
    Friend WithEvents btnConsultaEmitente As ToolStripMenuItem
    Friend WithEvents grpEventoInsucessoEntrega As GroupBox
    Friend WithEvents txtJustificativaMotivoInsucessoEntrega As TextBox
    Friend WithEvents Label135 As Label
    Friend WithEvents cmbMotivoInsucessoEntrega As ComboBox
    Friend WithEvents Label137 As Label
    Friend WithEvents Label136 As Label
    Friend WithEvents dtpDataHoraTentativaEntrega As DateTimePicker
    Friend WithEvents nudTentativaEntrega As NumericUpDown
    Friend WithEvents Label138 As Label
    Friend WithEvents btnEnviarEventoInsucessoEntrega As Button
    Friend WithEvents btnCancelarEnvioEventoInsucessoEntrega As Button
    Friend WithEvents btnCancelamentoInsucessoEntrega As Button
    Friend WithEvents btnInsucessoEntrega As Button

    ''' <summary>
    ''' Public fields with no initializer start as False, or as Nothing for the string, so any code
    ''' that reads them must handle those defaults.
    ''' </summary>
    Public NFP As Boolean

    Public DefaulUsoNFEntrada As String
    Public FlagCod9999 As Boolean
    Public ObrigatorioProdutoValidacao As Boolean
    Public ObrigatorioDigitarDataApuracao As Boolean

    ''' <summary>
    ''' Dim at class level makes this field private to the class but visible to every part of the
    ''' partial class, and it stays Nothing until a transaction is assigned.
    ''' </summary>
    Dim objTran As OleDbTransaction


End Class
