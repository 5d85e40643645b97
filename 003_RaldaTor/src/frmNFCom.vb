' Holds the control fields and string settings of a Windows Forms form whose text boxes, combo
' boxes and check box carry subscriber, tax total, referenced-note and Emitente address values.
' The controls are declared WithEvents, so handlers written with Handles clauses bind to them
' automatically. The public string fields start empty and can be assigned by any caller after the
' form is constructed. The constructor only runs InitializeComponent, which creates the controls
' before anything uses them.
Imports System.IO.File
Imports System.Net.Mail
Imports System.Xml.Serialization
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNFCom
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets other code in the same assembly reach these controls directly. Assigning
    ''' a new control to a WithEvents field moves any Handles-clause handler onto that new control.
    ''' </summary>
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtIdentificacaoAssinante As System.Windows.Forms.TextBox
    Friend WithEvents chkIndicadorServicoPrePago As System.Windows.Forms.CheckBox
    Friend WithEvents txtTotalFCP As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCOFINSRetido As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPISRetido As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTotalFUNTTEL As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTotalFUST As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTotalProduto As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTotalOutros As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbMotivoSubstituicaoNFReferenciada As System.Windows.Forms.ComboBox
    Friend WithEvents txtModeloNFReferenciada As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtComplementoEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoCidadeEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJCPFEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtCidadeEmitente As System.Windows.Forms.TextBox
    Friend WithEvents cmbUFEmitente As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtCEPEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtBairroEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtNroEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtEnderecoEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocialEmitente As System.Windows.Forms.TextBox

#Region "Variaveis Locais"

    ''' <summary>
    ''' The field initializer creates this once for each form instance and runs before the
    ''' constructor body, so it already exists before InitializeComponent builds the controls.
    ''' </summary>
    Dim Funcoes As TORROREXFuncoes.TORROREXMonitorFuncoes = New TORROREXFuncoes.TORROREXMonitorFuncoes
    ''' <summary>
    ''' These public fields default to empty strings rather than Nothing, so comparing or
    ''' concatenating them works even if a caller never sets them.
    ''' </summary>
    Public WorkStation As String = ""
    Public Identificacao As String = ""
    Public NomeIdentificacao As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""
    Public TSPED As String = ""
    Public FiltroRazaoSocial As String = ""
    Public ChaveEspecifica As String = ""
    Public ProdutoEfetivado As String = ""
    Public SerieEspecifico As String = ""
    ''' <summary>
    ''' Unlike SerieEspecifico, this value is Private, so only code inside the form class can read
    ''' or set it.
    ''' </summary>
    Private NumeroEspecifico As String = ""

#End Region

    ''' <summary>
    ''' InitializeComponent must run here before any control field is touched, because until it does
    ''' every WithEvents control field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
