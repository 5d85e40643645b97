' Declares the state and controls of a Windows Forms window for simulating tax values. It holds a
' database connection, command, data adapter and DataSet, plus fields for the issuer's state code,
' activity and tax regime. Its text boxes cover the per-item ICMS-ST and FCP-ST figures and the
' invoice totals. The constructor calls InitializeComponent, which creates the controls and
' assigns them to the WithEvents fields. Dispose releases the designer's component container
' before the base form is disposed.
Imports System.Data.OleDb
Imports System.Web
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports HtmlAgilityPack

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RaldaTorSimuladorTributario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These public strings start empty rather than Nothing, so string operations on them are valid
    ''' before any caller sets them.
    ''' </summary>
    Public CaixaEntrada As String = ""
    Public ProdutoReferencialSPED As String = ""

    ''' <summary>
    ''' This starts empty, so DB2 has no connection string until one is assigned.
    ''' </summary>
    Public MySettingsConnectionStringMYGASGER As String = ""
    ''' <summary>
    ''' The connection and command are created once per form instance and shared by the class's
    ''' methods rather than built per query.
    ''' </summary>
    Dim DB2 As New OleDbConnection
    Dim cmd2 As New OleDbCommand
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes


    Dim NomeCaixaEntrada As String


    ''' <summary>
    ''' These fields get the default Nothing or False until code assigns them, so readers must allow
    ''' for that state.
    ''' </summary>
    Dim UFEmit As String
    Dim IndAtiv As String
    Dim OpSimplesNacional As String
    Dim RegimeTrib As String
    Dim RegimeEspecialICMS As Boolean
    Dim RegimeEspecialICMS2 As Boolean


    ''' <summary>
    ''' The DataSet is created once per form, so its tables keep their rows until they are cleared
    ''' or replaced.
    ''' </summary>
    Dim DataSet As New DataSet
    Dim dtAdapter As New OleDbDataAdapter

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent runs, so it must run
    ''' before any control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the components throws.
        Try
            ' When disposing is False the call comes from finalization, and managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, Handles clauses stay bound to whichever control
    ''' instance is assigned to them.
    ''' </summary>
    Friend WithEvents btnAliquotaFCPST As System.Windows.Forms.Button
    Friend WithEvents btnAliquotaICMSST As System.Windows.Forms.Button
    Friend WithEvents btnBaseICMSST As System.Windows.Forms.Button
    Friend WithEvents btnRBICMSST As System.Windows.Forms.Button
    Friend WithEvents btnMVAIVA As System.Windows.Forms.Button
    Friend WithEvents txtValorTotalOperacao As System.Windows.Forms.TextBox
    Friend WithEvents txtValorICMSST As System.Windows.Forms.TextBox
    Friend WithEvents txtSTFCP As System.Windows.Forms.TextBox
    Friend WithEvents txtSubtotalST As System.Windows.Forms.TextBox
    Friend WithEvents txtAliquotaFCPST As System.Windows.Forms.TextBox
    Friend WithEvents txtAliquotaICMSST As System.Windows.Forms.TextBox
    Friend WithEvents txtBaseICMSST As System.Windows.Forms.TextBox
    Friend WithEvents txtRBICMSST As System.Windows.Forms.TextBox
    Friend WithEvents txtMVAIVA As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' These text boxes hold the invoice-level totals, separate from the single-item substitution
    ''' fields above.
    ''' </summary>
    Friend WithEvents txtTotalNF As System.Windows.Forms.TextBox
    Friend WithEvents txtOutrasDespNF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalIPINF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalDescontoNF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalSeguroNF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalICMSSTFCPNF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalFreteNF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalProdutosNF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalICMSSTNF As System.Windows.Forms.TextBox
    Friend WithEvents txtBaseICMSSTNF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalICMSFCPNF As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalICMSNF As System.Windows.Forms.TextBox
    Friend WithEvents txtBaseCalculoNF As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents btnCalcular As System.Windows.Forms.Button

End Class
