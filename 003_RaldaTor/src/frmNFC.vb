' Windows form holding designer-declared controls for an NFC screen plus public string and flag
' fields that callers set before or while the form runs. The constructor builds the controls, and
' Dispose releases the designer component container before handing off to the base form.
Imports TORROREXFuncoes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNFC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor only calls InitializeComponent, so every public field below starts from its
    ''' declared default.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' Components are released only on an explicit dispose, not from finalization, and only
            ' when a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents cmbIND_FRT As ComboBox
    Friend WithEvents grpPorResponsabilidade As System.Windows.Forms.GroupBox
    Friend WithEvents btnConfirmarOperacaoPorResponsabilidade As System.Windows.Forms.Button
    Friend WithEvents btnCancelamentoPorResponsabilidade As System.Windows.Forms.Button
    Friend WithEvents ChkPorResponsabilidade As System.Windows.Forms.CheckBox
    Friend WithEvents BarraStatus As StatusStrip
    Friend WithEvents lblStatusProgressBar As ToolStripProgressBar
    Friend WithEvents btnProdEfetivado As ToolStripButton
    Friend WithEvents RelatórioGerencialNFCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator

    ''' <summary>
    ''' Each form instance creates its own Funcoes object when it is constructed.
    ''' </summary>
    Dim Funcoes As New TORROREXMonitorFuncoes()
    Public WorkStation As String = ""
    Public Identificacao As String = ""
    Public NomeIdentificacao As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""
    ''' <summary>
    ''' Yes/no settings such as this one and GCD are strings defaulting to "N" rather than Booleans.
    ''' </summary>
    Public ImportarNotasBarradasProxDiaUtil As String = "N"
    Public GCD As String = "N"
    ''' <summary>
    ''' This defaults to a single space, not an empty string.
    ''' </summary>
    Public GCDDataValidade As String = " "
    Public CodigoAcesso As String = ""
    Public Manifestacao As String = ""
    Public FiltroRazaoSocial As String = ""
    Public ChaveEspecifica As String = ""
    Public ProdutoEfetivado As String = ""
    Public ProcEmi As String = ""
    Public TSPED As String = ""
    Public vUF As String = ""
    Public OptanteSimplesNacional As String = "3"
    Public VisaoSit As Boolean = False
    Public dataNFC As Date
    Public SerieEspecifico As String = ""
    Private NumeroEspecifico As String = ""
    ''' <summary>
    ''' Nothing until assigned, since no transaction is opened in this class.
    ''' </summary>
    Private objTran As System.Data.OleDb.OleDbTransaction

End Class
