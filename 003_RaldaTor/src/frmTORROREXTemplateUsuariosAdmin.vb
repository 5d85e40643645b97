' Declares a Windows Forms form together with its control fields, its construction and disposal,
' and the per-instance state it holds. The constructor runs InitializeComponent so the WithEvents
' control fields are assigned before anything uses them. Dispose releases the designer's component
' container and then always hands off to the base form. Besides the controls, each instance
' creates its own helper objects and string fields. It also exposes three public fields that other
' code can set on an instance to pass in a user-template mode, a selection flag and a CPF.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTORROREXTemplateUsuariosAdmin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control fields below stay Nothing until InitializeComponent assigns them, so code that
    ''' runs before this call would get a null reference when it touches a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Managed components are released only on the explicit disposing path. When called
            ' from finalization (disposing False), or when no container was created, this step is
            ' skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last so the base form tears down its handle and child controls after the
            ' container is gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new control to one of
    ''' these fields moves the handlers to that control, and the old one stops raising them.
    ''' </summary>
    Friend WithEvents cmbUF As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCEP As System.Windows.Forms.TextBox
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents txtBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCRC As System.Windows.Forms.TextBox
    Friend WithEvents tbLog As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents cmbGestaoCompetencia As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkTicketCompetenciaFechada As System.Windows.Forms.CheckBox
    Friend WithEvents btnPermissaoTelas As System.Windows.Forms.Button
    Friend WithEvents chkPermGestaoProcesso As System.Windows.Forms.CheckBox
    Friend WithEvents chkPermMovimento As System.Windows.Forms.CheckBox
    Friend WithEvents chkPermNotaServico As System.Windows.Forms.CheckBox
    Friend WithEvents tbCAT As System.Windows.Forms.TabPage
    Friend WithEvents chkClassificarSolicitacao As System.Windows.Forms.CheckBox
    Friend WithEvents chkCriarProdutosCAT As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtenderSolicitacao As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcluirNF1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtFAX As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJContabilista As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' Toolbar buttons are ToolStripButton items, not Button controls, so their Click events come
    ''' from the ToolStrip that hosts them.
    ''' </summary>
    Friend WithEvents btnRetornar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbLocalidade As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chkDownloadContingenciaSAT As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcluirChavesRecibos As System.Windows.Forms.CheckBox
    Friend WithEvents chkSalvarChavesRecibos As System.Windows.Forms.CheckBox
    Friend WithEvents chkInformarRecibo As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsultarSefaz As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcel As System.Windows.Forms.CheckBox
    Friend WithEvents chkRelatorioQuebraSequencial As System.Windows.Forms.CheckBox
    Friend WithEvents chkImprimir As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtalhoInexistente As System.Windows.Forms.CheckBox
    Friend WithEvents chkRecalcularMapa As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncluiDesativadas As System.Windows.Forms.CheckBox
    Friend WithEvents btnlimpar As System.Windows.Forms.Button
    Friend WithEvents btntodos As System.Windows.Forms.Button

#Region "Funções"

    ''' <summary>
    ''' Field initializers run for each new form, so every instance gets its own helper object
    ''' rather than a shared one.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' My.Settings.UsuarioLogin is read when this form is constructed. A change to the setting
    ''' afterwards does not reach an instance that already exists.
    ''' </summary>
    Dim ADM As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string comparisons and concatenation on it
    ''' don't need a null check.
    ''' </summary>
    Dim TelaOrigem As String = ""
    Dim ListaContextoCentralizadores As String = ""
    Dim Acao As String = ""

    ''' <summary>
    ''' Defaults to False. Being Public, it lets the creating code switch the instance into template
    ''' operation after New and before the form is shown.
    ''' </summary>
    Public OperandoUsuarioTemplate As Boolean = False
    Public SelecionarUsuarioTemplate As Boolean = False
    ''' <summary>
    ''' Empty by default; it is meaningful only when a caller assigns it alongside the template
    ''' flags above.
    ''' </summary>
    Public CPFUsuarioTemplate As String = ""


#End Region

End Class
