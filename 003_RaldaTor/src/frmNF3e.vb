Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.Odbc
Imports System.Math
Imports System.Object
Imports Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports HtmlAgilityPack
Imports System.Xml.Serialization
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNF3e
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the form's controls as fields, and every one of them is Friend WithEvents. Friend
    ''' lets other code in the same assembly reach them directly, and WithEvents lets methods of
    ''' this class bind to their events with Handles clauses. By name, the fields form four groups:
    ''' a referenced-note number with a reason combo, an emitter address block, a consumer-unit
    ''' block, and a run of tax total text boxes, each next to a label.
    ''' </summary>
    Friend WithEvents txtNumeroNF6Referenciada As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    ''' <summary>
    ''' A WithEvents field is Nothing until a control is assigned to it. Assigning a different
    ''' control moves any Handles-bound handlers from the old instance to the new one, so replacing
    ''' a control at run time keeps its handlers.
    ''' </summary>
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtComplementoEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoCidadeEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJCPFEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtCidadeEmitente As System.Windows.Forms.TextBox
    ''' <summary>
    ''' cmbUFEmitente is the only ComboBox among the emitter address fields. Code reading it can use
    ''' Text or the selected item, while its neighbours expose only Text.
    ''' </summary>
    Friend WithEvents cmbUFEmitente As System.Windows.Forms.ComboBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtCEPEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtBairroEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtNroEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtEnderecoEmitente As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents txtRazaoSocialEmitente As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The order in which these fields are declared sets neither on-screen position, parent
    ''' container nor tab order. This combo belongs by name with txtNumeroNF6Referenciada even
    ''' though it is declared after the emitter block.
    ''' </summary>
    Friend WithEvents cmbMotivoSubstituicaoNF6Referenciada As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The consumer-unit block mixes combos with free-text boxes such as txtNomeUC and
    ''' txtIdentificacaoAcesso.
    ''' </summary>
    Friend WithEvents cmbClasseConsumo As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtNomeUC As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoAcessante As System.Windows.Forms.ComboBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents txtIdentificacaoAcesso As System.Windows.Forms.TextBox
    Friend WithEvents cmbGrupoTensao As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoFaseLigacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmbSubClasseConsumo As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents cmbModalidadeTarifa As System.Windows.Forms.ComboBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtIdentificacaoCodigoCliente As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Because these total boxes are Friend, other forms in the assembly can write their Text
    ''' directly. Such a write still raises TextChanged on the box.
    ''' </summary>
    Friend WithEvents txtTotalFCPST As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTotalFCP As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCOFINSRetido As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPISRetido As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCOFINS As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPIS As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label

End Class
