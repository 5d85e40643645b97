Partial Class frmTORROREXDivergenciasICMSRelatorios
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnICMSSTEstadual_InterEstadual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFEEF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuStatusNFCs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNCFImportado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCNaoImportado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSituacaoDoNFCs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCRegular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCXMLCancelamento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCCancelado As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents optNFCQuebraSeq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSAT_EscrituracaoVsCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSAT As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNFC_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFC_EscrituracaoVsCadastro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSerieNFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtSerieNFC As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnChaveAcessoNFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtChaveAcessoNFC As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnNFsVendasCarne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVeiculosUsados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTipoItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtAte As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents mnuNotasVendaPJ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFsLimiteCredito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnConsultaNFEEventosSaidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNfEventosRecusa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptDataDeEmissaoComplemento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptDataDeEntradaComplemento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSSTEstadualInterEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSSTEstadualInterEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptNFsVendasCarneEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptNFsVendasCarneEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptNFsLimiteCreditoEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptNFsLimiteCreditoEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptAnaliseICMSProprioEmissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptAnaliseICMSProprioEntrada As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNFCInutilizadas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDifal_872015 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpDifal_872015Emissao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpDifal_872015Entrada As System.Windows.Forms.ToolStripMenuItem

End Class
