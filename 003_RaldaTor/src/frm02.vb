' Declares the controls and four flags of a Windows Forms form. The form pairs a DataGridView
' listing with a ToolStrip of record actions (btnNovo, btnSalvar, btnExcluir, btnRefresh,
' btnAssociar, btnSair) and a TabControl holding the record's fields. TabPage1 groups
' identification, address and contact text boxes with several check boxes. TabPage2 splits Sefaz
' login fields and ISS/RPS settings into two group boxes, and TabPage3 holds chkTORROREXWeb.
' Because frm02 is a partial class, every field here can be used by all of its other declarations.
Imports TORROREXFuncoes
Imports System.Data.SqlClient
Imports System.Windows.Forms.MessageBox
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Math
Imports System.Web

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm02
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-visual components; it stays Nothing until assigned, so any code that
    ''' disposes it must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that handlers written with a Handles clause follow the field:
    ''' assigning a new grid to it detaches them from the old control and attaches them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAssociar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' This field has the same name as the TabControl type, so inside frm02 the bare name
    ''' TabControl means this field, and the type must be written fully qualified wherever it is
    ''' needed.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents panArquivo As System.Windows.Forms.Panel
    ''' <summary>
    ''' These check boxes are independent controls with nothing linking them here, so any rule that
    ''' some of them exclude one another must be enforced by code that reads their Checked values.
    ''' </summary>
    Friend WithEvents chkNFVC As System.Windows.Forms.CheckBox
    Friend WithEvents chkNF1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkECF As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtivo As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTipoArmazenagemECF As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkNotificacao As System.Windows.Forms.CheckBox
    Friend WithEvents txtCodigoAcesso As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtObs As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtContato As System.Windows.Forms.TextBox
    Friend WithEvents txtCEP As System.Windows.Forms.TextBox
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents txtBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents txtIdentificacao As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbCategoriaUsuarioSefaz As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSenhaSefaz As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtUsuarioSefaz As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoServicoISS As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtInscricaoMunicipal As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSerieRPS As System.Windows.Forms.TextBox
    Friend WithEvents txtCodigoCidade As System.Windows.Forms.TextBox
    Friend WithEvents cmbUF As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' btnMunicipio is an ordinary Button beside the UF and city-code boxes, not a ToolStrip item,
    ''' so its Click handling is separate from the toolbar buttons.
    ''' </summary>
    Friend WithEvents btnMunicipio As System.Windows.Forms.Button
    Friend WithEvents txtNro As System.Windows.Forms.TextBox
    Friend WithEvents txtComplemento As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtIE As System.Windows.Forms.TextBox
    Friend WithEvents chkNFE As System.Windows.Forms.CheckBox


    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents chkTORROREXWeb As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Dim at class level makes these four flags Private to frm02 and shared by all of its
    ''' declarations; each starts as False, so any test made before code sets it sees False.
    ''' </summary>
    Dim INTE As Boolean
    Dim GCD As Boolean
    Dim TSPED As Boolean
    Dim SPK As Boolean


    ' Variavel utilizada para controle das caixas de entrada que são carregadas em tela 
    ' [A listagem mudou em função das permissões do usuário]

End Class
