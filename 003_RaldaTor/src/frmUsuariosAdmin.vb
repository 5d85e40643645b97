' Holds the instance state and the control fields for a Windows Forms screen. Construction first
' runs the field initializers, including two helper objects, the second built from the login
' setting, and then builds the layout through InitializeComponent. The public flags, the CPF
' string and the grid row index can be read and set from other classes. Dispose releases the
' designer component container and then lets the base form tear down its window and child
' controls.
Imports crysreport

Imports RalvaNia.UsuariosWS
Imports System.Collections.Generic
Imports System.Net.Mail


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUsuariosAdmin
    Inherits System.Windows.Forms.Form

#Region "Variáveis"

    ''' <summary>
    ''' A new helper instance is created for every form instance, so separate open copies of this
    ''' screen share no state through it.
    ''' </summary>
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' The login is read from My.Settings once, when the form is constructed, so changing that
    ''' setting later does not affect an instance that already exists.
    ''' </summary>
    Dim ADM As New TORROREXFuncoes.Seguranca(My.Settings.UsuarioLogin)
    ''' <summary>
    ''' Private and starting empty, so anything that reads it before it is assigned sees "" rather
    ''' than Nothing.
    ''' </summary>
    Dim TelaOrigem As String = ""
    ''' <summary>
    ''' Public and False by default, so other classes can switch this mode on after constructing the
    ''' form.
    ''' </summary>
    Public OperandoUsuarioTemplate As Boolean = False
    Public SelecionarUsuarioTemplate As Boolean = False 'Método para quando estiver chamando a tela de um outro form e não desejar usar os botões da tela
    ''' <summary>
    ''' Starts empty rather than Nothing, so string comparisons on it are valid before any CPF is
    ''' assigned.
    ''' </summary>
    Public CPFUsuarioTemplate As String = ""
    ''' <summary>
    ''' Starts as an empty string and is private to this form.
    ''' </summary>
    Dim ListaContextoCentralizadores As String = ""
    ''' <summary>
    ''' Public and zero-based by default, matching DataGridView row indexing, so row 0 is the
    ''' starting value until a caller or handler changes it.
    ''' </summary>
    Public LinhaGrid As Integer = 0
    ''' <summary>
    ''' Private and empty until some code of the form assigns it, so checks made before any
    ''' assignment see "".
    ''' </summary>
    Dim Acao As String = ""

#End Region

    ''' <summary>
    ''' In Visual Basic the field initializers above run before the body of this constructor, so
    ''' both helper objects already exist when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if releasing the component container
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, and managed objects are
            ' left alone; the container can also be Nothing when no components were registered.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and disposes its child controls, so the
            ' controls declared below need no disposal here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new object to one
    ''' of these fields moves those handlers to the new object; Friend makes the fields reachable
    ''' from other code in the same assembly.
    ''' </summary>
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents gp As System.Windows.Forms.GroupBox
    Friend WithEvents lblCPF As System.Windows.Forms.Label
    Friend WithEvents txtCPF As System.Windows.Forms.TextBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents lblSenha As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents btnEnviarEmail As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstNao As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstSim As System.Windows.Forms.ListView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnRefreshPermissao As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnLocalizarGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents cmbLocalidade As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCaixaEntrada As System.Windows.Forms.Button
    ''' <summary>
    ''' This tab control is declared together with four TabPage fields: tbPermissoesCentral,
    ''' tbPermissaoCentral2, tbPermissaoCentral3 and tbPermissoesVisaoSAT.
    ''' </summary>
    Friend WithEvents tcPermissoes As System.Windows.Forms.TabControl
    Friend WithEvents tbPermissoesCentral As System.Windows.Forms.TabPage
    Friend WithEvents chkMarcarNFEImpSPED As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubirXMLAdHoc As System.Windows.Forms.CheckBox
    Friend WithEvents chkVerSenha As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcluirArquivoECF As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrocarStatusNFE As System.Windows.Forms.CheckBox
    Friend WithEvents chkConvSintegra As System.Windows.Forms.CheckBox
    Friend WithEvents chkAbaSPED As System.Windows.Forms.CheckBox
    Friend WithEvents tbPermissaoCentral2 As System.Windows.Forms.TabPage
    Friend WithEvents chkNaoPodeImprimirDANFE As System.Windows.Forms.CheckBox
    Friend WithEvents txtCfopBloqueio As System.Windows.Forms.TextBox
    Friend WithEvents chkBloqueioAplicacao As System.Windows.Forms.CheckBox
    Friend WithEvents chkDigitarProdutoRelacionado As System.Windows.Forms.CheckBox
    Friend WithEvents tbPermissaoCentral3 As System.Windows.Forms.TabPage
    Friend WithEvents chkRespeitaDataLimite As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkManifestacaoOperNaoRealizada As System.Windows.Forms.CheckBox
    Friend WithEvents chkManifestacaoDesconhecimento As System.Windows.Forms.CheckBox
    Friend WithEvents chkManifestacaoConfirmacao As System.Windows.Forms.CheckBox
    Friend WithEvents chkManifestacaoCiencia As System.Windows.Forms.CheckBox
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
    Friend WithEvents btnManutencaoEspecial As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstTelasTemplate As System.Windows.Forms.ListBox
    Friend WithEvents cmbShadowCenter As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents pnlShadowCenter As System.Windows.Forms.Panel
    Friend WithEvents chkNaoValidarPorResponsabilidade As System.Windows.Forms.CheckBox
    Friend WithEvents tbPermissoesVisaoSAT As System.Windows.Forms.TabPage
    Friend WithEvents chkRelatorioQuebraSequencial As System.Windows.Forms.CheckBox
    Friend WithEvents chkImprimir As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtalhoInexistente As System.Windows.Forms.CheckBox
    Friend WithEvents chkRecalcularMapa As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncluiDesativadas As System.Windows.Forms.CheckBox
    Friend WithEvents chkDownloadContingenciaSAT As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcluirChavesRecibos As System.Windows.Forms.CheckBox
    Friend WithEvents chkSalvarChavesRecibos As System.Windows.Forms.CheckBox
    Friend WithEvents chkInformarRecibo As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsultarSefaz As System.Windows.Forms.CheckBox
    Friend WithEvents chkExcel As System.Windows.Forms.CheckBox
    Friend WithEvents btntodos As System.Windows.Forms.Button
    Friend WithEvents btnlimpar As System.Windows.Forms.Button
    ''' <summary>
    ''' The last control field; its name begins with "ckb", unlike the "chk" check boxes above, so
    ''' searches by prefix need both forms.
    ''' </summary>
    Friend WithEvents ckbIgnorarIntervencao As System.Windows.Forms.CheckBox

End Class
