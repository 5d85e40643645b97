' Declares the fields and lifetime handling of a Windows Forms form whose controls show company
' identification data and month-by-month gross revenue, split into a company column and an
' establishment column with a total for each. Controls are held as WithEvents fields so that
' handlers elsewhere in the partial class can attach to them with Handles clauses. Form-level
' OleDb objects (connection, command, adapter, reader and a transaction slot) are shared by every
' method of the form. Public string fields, all empty by default, let outside code pass in
' connection strings and settings values. The constructor builds the controls first, and Dispose
' releases the component container before the base form.
Imports Microsoft.VisualBasic
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeclan2
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A ToolStrip button; being WithEvents, its Click can be handled declaratively.
    ''' </summary>
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefone2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtIE2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocial2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJ2 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblAno2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Twelve labels, one per month from Jan to Dez with Portuguese abbreviations, for the company
    ''' column; the April label ends in Abri, not Abr.
    ''' </summary>
    Friend WithEvents lblReceitaBrutaEmpNov As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpDez As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpSet As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpOut As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpAgo As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpJul As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpJun As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpAbri As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpMai As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpMar As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpFev As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEmpJan As System.Windows.Forms.Label
    ''' <summary>
    ''' The same twelve months for the establishment column, matched to the company labels by
    ''' suffix.
    ''' </summary>
    Friend WithEvents lblReceitaBrutaEstabNov As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabDez As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabSet As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabOut As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabAgo As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabJul As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabJun As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabAbri As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabMai As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabMar As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabFev As System.Windows.Forms.Label
    Friend WithEvents lblReceitaBrutaEstabJan As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' These labels only display totals; no summing happens in this part of the class.
    ''' </summary>
    Friend WithEvents lblTotalReceitaBrutaEmp As System.Windows.Forms.Label
    Friend WithEvents lblTotalReceitaBrutaEstab As System.Windows.Forms.Label
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnAlterar As System.Windows.Forms.Button

   Dim Funcoes As New TORROREXMonitorFuncoes
   ''' <summary>
   ''' One connection object serves the whole form. It starts with no connection string, so one must
   ''' be assigned before Open or OleDb throws.
   ''' </summary>
   Dim DB As New OleDb.OleDbConnection
   Dim cmd As New OleDbCommand
   ''' <summary>
   ''' Stays Nothing until a transaction is begun. While one is pending, OleDb requires
   ''' cmd.Transaction to reference it, or commands on the connection fail.
   ''' </summary>
   Dim objTran As OleDbTransaction
   ''' <summary>
   ''' Not created here, so it is Nothing until some method assigns a DataSet.
   ''' </summary>
   Dim DataSet As DataSet
   Dim RS As OleDbDataReader
   Dim dtAdapter As New OleDbDataAdapter
   Dim SQL As String = ""

   ''' <summary>
   ''' Empty-string defaults keep concatenation into SQL or paths from meeting Nothing when a caller
   ''' sets no value.
   ''' </summary>
   Public MySettingsEstaServidorHistorico As String = ""
   Public MySettingsExercicioEscolhido As String = ""
   Public MySettingsUsuarioLogin As String = ""
   Public ConnectionStringDB As String = ""
   Public ConnectionStringSPED As String = ""
   Public ConnectionStringCENTRALIZADOR As String = ""
   Public ConnectionStringMyGASGER As String = ""
   Public CaixaEntradaNome As String = ""
   Public CaixaEntrada As String = ""
   Public CaixaEntradaEndereco As String = ""
   Public CaixaEntradaNumero As String = ""
   Public CaixaEntradaBairro As String = ""
   Public CaixaEntradaCidade As String = ""
   Public CaixaEntradaUF As String = ""
   Public CaixaEntradaIE As String = ""
   Public TSPED As String = ""

   ''' <summary>
   ''' Year and month are kept as strings, empty until a method fills them.
   ''' </summary>
   Dim ANO As String = ""
   Dim MES As String = ""

   ''' <summary>
   ''' Created once per form instance. OleDbDataAdapter.Fill appends rows, so refilling without
   ''' Clear accumulates old data.
   ''' </summary>
   Dim DTRelatorioFaturamento As New DataTable

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, since the fields stay
    ''' Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' Disposing the container only when disposing is True keeps managed cleanup off the
            ' finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
