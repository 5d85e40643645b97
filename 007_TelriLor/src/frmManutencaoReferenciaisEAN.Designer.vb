<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManutencaoReferenciaisEAN
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label111 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbFiltroDetalhes As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbFiltroOrigem As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtFiltroValor As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents dgvDetalhes As System.Windows.Forms.DataGridView
    Friend WithEvents dgvEAN As System.Windows.Forms.DataGridView
    Friend WithEvents sepRetornar As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRetornar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmbFiltros As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMudanca As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblQtdeEANAtribSalvar As System.Windows.Forms.Label
    Friend WithEvents lblQtdeEANGrid As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bntAtribuirReferencial As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAlterarDescricao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcluirGrid As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvDicas As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnConsultaFederal As System.Windows.Forms.Button
    Friend WithEvents btnConsultaSefaz As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAtribuicaoReferencialLote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkIgnorarMultiplosReferenciais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvUF As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblUF As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblOBS As System.Windows.Forms.Label
    Friend WithEvents lblTIPI As System.Windows.Forms.Label
    Friend WithEvents btnExplorarReferenciais As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImportarFiltroPlanilha As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtContendo As System.Windows.Forms.TextBox
    Friend WithEvents txtNaoContendo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbAndOr As System.Windows.Forms.ComboBox
    Friend WithEvents btnAplicar As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents optExistentesSolicitacoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNaoExistentesSolicitacoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optExcluirImpostoCerto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTOP As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnMoverParaSolicitacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuReplicarReferencialParaTodasLinhas As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnMenuReplicarReferencialParaTodasLinhas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblQtdeNCMGrid As System.Windows.Forms.Label

End Class
