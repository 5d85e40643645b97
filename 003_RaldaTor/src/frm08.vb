' Holds the designer-side declarations of a Windows Forms window: its menu items, separators, a
' grid, a list box and a combo box, plus strings and flags for connection, server, tax-rule and
' export settings that other code fills in after construction. Construction first runs the field
' initializers, including a host-name lookup, and then the constructor calls InitializeComponent.
' Dispose releases the components container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm08
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the container
        ' throws, so the form's own cleanup is never skipped.
        Try
            ' Only an explicit Dispose call (disposing True) touches the container; on the
            ' finalizer path it is skipped, and it is also skipped while components is still
            ' Nothing.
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
    ''' WithEvents lets handler methods attach to these controls through Handles clauses, and Friend
    ''' scope makes them reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents mnuDenegadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNotasChaveReferenciada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bEmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNotasManuais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNFeCTe_Val As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFCInutilizadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRelReferenciadaEmitente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridFaturas As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRelAuxFaturamentoSAT_Novo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRelAuxFaturamentoSAT_Novo_Totais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuFiltrosSATs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstFiltrosSATs As System.Windows.Forms.ListBox
    Friend WithEvents btnRelGruposPagamentos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrupoPgtoCompleto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGrupoPgtoDivergencias As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its menu-item style name, this field is typed as a separator, as is
    ''' ToolStripMenuItem15 below, so code expecting a clickable item with a Click handler cannot
    ''' use either.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFiltrarPorDataDeEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFiltrarPorDataDeSaida As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FiltrarUsoConsumoAtivo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbFiltroUsoItem As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNfeDevolucaoICMSST_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSST_DataEmissao_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSST_DataEntrada_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImprimirRelatorioSimplificadoCreditosApropriarCIAP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNotasEmitidasSaidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Saidas As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Created once per form instance as a field initializer, before the constructor body calls
    ''' InitializeComponent.
    ''' </summary>
    Private Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes

    ''' <summary>
    ''' These public settings start as empty strings rather than Nothing, so comparisons and
    ''' concatenations work before a caller assigns them.
    ''' </summary>
    Public Identificacao As String = ""
    Public ConnectionStringSPED As String = ""
    Public NomeDatabaseSPED As String = ""

    ''' <summary>
    ''' Unlike the public settings, these private strings have no initializer and hold Nothing until
    ''' assigned.
    ''' </summary>
    Private CaixaEntradaNome As String
    Private CaixaEntradaIE As String
    Private CaixaEntradaCidade As String
    Private CaixaEntradaUF As String
    Private CaixaEntradaFone As String
    Private CaixaEntradaEndereco As String
    Private CaixaEntradaNro As String
    Private CaixaEntradaComplemento As String
    Private CaixaEntradaBairro As String
    Private CaixaEntradaCEP As String
    Private CaixaEntradaContato As String

    Private NomeRegraConversaoICMSSN As String
    Private NomeRegraConversaoICMS As String
    Private NomeRegraConversaoIPI As String
    Private NomeRegraConversaoPISCOFINS As String
    Public RegraConversaoCadProdutos As String

    Private AliqPISDefault As String
    Private AliqCOFINSDefault As String

    Private IPServidorTOTALCONTROL As String = ""
    Private NomeDatabaseTOTALCONTROL As String = ""
    ''' <summary>
    ''' Resolved during construction from the local machine name; if the lookup throws, the
    ''' exception escapes New and no form instance is created.
    ''' </summary>
    Private NomeComputador As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName)
    Public BAK As String = "" 'Servidor Backup >> APENAS PARA EFEITOS DE TESTE
    Public PRD As String = "" 'Servidor Produção
    Public INTE As String = "" 'Servidor INTEGRADORA
    Public TSPED As String = "" 'Servidor Final  SPED
    Public OrigemCliente As String = "" 'Tipo de licença do Cliente.
    Private ConnectionStringTOTALCONTROL As String = ""

    Private vTipoArmazenagemECF As String
    Private vTemECF As Boolean

    Private NomeSimplificadoXML As Boolean = False 'Verifica se deverá ser exportado o XML com nome Simplificado (Somente Chave da NFE.XML)
    Private GerarXMLEventos As Boolean = False
    Private GerarXMLConsultaEmit As Boolean = False

    Private OptanteSimplesNacional As String = "3"
    Private vTORROREXWeb As Boolean = False
    Public DefaulUsoNFEntrada As String = ""
    Private modoBackGround As Boolean = False
    Public IndAtiv As String = ""

    ''' <summary>
    ''' The field initializers above have already run when this body starts; the declared controls
    ''' stay Nothing until InitializeComponent runs, so any code touching them must come after this
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
