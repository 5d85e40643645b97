Partial Class frmMatrizConsultaSefaz
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuColar = New System.Windows.Forms.ToolStripMenuItem()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFiltros = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAdicionar = New System.Windows.Forms.ToolStripButton()
        Me.btnCopyPasteUF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEditar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsistir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnUploadExcel = New System.Windows.Forms.ToolStripButton()
        Me.btnAplicarParaProducao = New System.Windows.Forms.ToolStripButton()
        Me.mnuPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopiarReferencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDuplicarLinha = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCopiarObservaçãoParaOutrasUFDoReferencial = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCEST = New System.Windows.Forms.TextBox()
        Me.txtArtigoCreditoOutorgado = New System.Windows.Forms.TextBox()
        Me.txtCreditoOutorgado = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFlagSalvar = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDataHoraRevisaoIntegral = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtVigenciaFinal = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDataVigenciaInicio = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqEfetiva = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtobs = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.lblProduto = New System.Windows.Forms.Label()
        Me.cmbuf = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabIndustria = New System.Windows.Forms.TabPage()
        Me.GroupIndustriaInter = New System.Windows.Forms.GroupBox()
        Me.txtCSTBenefEspSaida0InterEst_cBenef = New System.Windows.Forms.TextBox()
        Me.txtSaidaCST0InterEst_cBenef = New System.Windows.Forms.TextBox()
        Me.Label282 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSaidaCST0InterEst = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtICMSReducOpeInterIndReduc6InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndAliq6InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndReduc5InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndAliq5InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndReduc4InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndAliq4InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndReduc3InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndAliq3InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndReduc2InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndAliq2InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndReduc1InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterIndAliq1InterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspEntradaIndInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetIntFCPInterEst = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspEntradaIndInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetIntInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducBenefEspEntradaIndInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeIntFCPInterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspEntradaIndInterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTIndInterEst = New System.Windows.Forms.TextBox()
        Me.txtArtigoInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSValorPautaOpeIntInterEst = New System.Windows.Forms.TextBox()
        Me.txtCargaLiquidaIndInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspSaida0InterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMS0InterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMSFCP0InterEst = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspSaida0InterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducaoBenefEsp0InterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqFCP0InterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaida0InterEst = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.GroupIndustriaEst = New System.Windows.Forms.GroupBox()
        Me.Label285 = New System.Windows.Forms.Label()
        Me.Label284 = New System.Windows.Forms.Label()
        Me.Label283 = New System.Windows.Forms.Label()
        Me.txtSaidaCSTECF0_cBenef = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaida0_cBenef = New System.Windows.Forms.TextBox()
        Me.txtSaidaCST0_cBenef = New System.Windows.Forms.TextBox()
        Me.txtICMSValorPautaOpeInt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSaidaCST0 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtIVAReduzidoAjustado7 = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustado7 = New System.Windows.Forms.TextBox()
        Me.txtIVAReduzidoImp = New System.Windows.Forms.TextBox()
        Me.txtIVAReduzidoAjustado = New System.Windows.Forms.TextBox()
        Me.Label266 = New System.Windows.Forms.Label()
        Me.Label265 = New System.Windows.Forms.Label()
        Me.Label264 = New System.Windows.Forms.Label()
        Me.Label263 = New System.Windows.Forms.Label()
        Me.txtCargaLiquidaInd = New System.Windows.Forms.TextBox()
        Me.Label262 = New System.Windows.Forms.Label()
        Me.txtCargaMediaInd = New System.Windows.Forms.TextBox()
        Me.Label261 = New System.Windows.Forms.Label()
        Me.txtSaidaICMSAliqConsFinalReducao0 = New System.Windows.Forms.TextBox()
        Me.Label260 = New System.Windows.Forms.Label()
        Me.txtLeiBenefEspEntradaInd = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetInt = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpenIntFCP = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspEntradaInd = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqFinalOpeInt = New System.Windows.Forms.TextBox()
        Me.txtICMSReducBenefEspEntradaInd = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInt = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeIntFCP = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeInt = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspEntradaInd = New System.Windows.Forms.TextBox()
        Me.txtCSTInd = New System.Windows.Forms.TextBox()
        Me.txtArtigo = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustadoImp = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustado = New System.Windows.Forms.TextBox()
        Me.txtIVAReduzidoOpeInt = New System.Windows.Forms.TextBox()
        Me.txtIVAOpenInt = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspSaida0 = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMS0 = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMSFCP0 = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspSaida0 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqECF0 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducaoBenefEsp0 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducao0 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqFCP0 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliq0 = New System.Windows.Forms.TextBox()
        Me.txtSaidaCSTECF0 = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaida0 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TabAtacado = New System.Windows.Forms.TabPage()
        Me.GroupAtacadoInter = New System.Windows.Forms.GroupBox()
        Me.Label287 = New System.Windows.Forms.Label()
        Me.Label286 = New System.Windows.Forms.Label()
        Me.txtCSTBenefEspSaida2InterEst_cBenef = New System.Windows.Forms.TextBox()
        Me.txtSaidaCST2InterEst_cBenef = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcReduc6InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcAliq6InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcReduc5InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcAliq5InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcReduc4InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcAliq4InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcReduc3InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcAliq3InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcReduc2InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcAliq2InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcReduc1InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAtcAliq1InterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspEntradaAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetIntFCPAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspEntradaAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetIntAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducBenefEspEntradaAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeIntFCPAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspEntradaAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtArtigoAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSValorPautaOpeIntAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtCargaLiquidaAtcInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspSaida2InterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMS2InterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMSFCP2InterEst = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspSaida2InterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducaoBenefEsp2InterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqFCP2InterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaida2InterEst = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.txtSaidaCST2InterEst = New System.Windows.Forms.TextBox()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.GroupAtacadoEst = New System.Windows.Forms.GroupBox()
        Me.Label290 = New System.Windows.Forms.Label()
        Me.Label289 = New System.Windows.Forms.Label()
        Me.Label288 = New System.Windows.Forms.Label()
        Me.txtSaidaCSTECF2_cBenef = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaida2_cBenef = New System.Windows.Forms.TextBox()
        Me.txtSaidaCST2_cBenef = New System.Windows.Forms.TextBox()
        Me.txtIVAReduzidoAjustadoAtc7 = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustadoAtc7 = New System.Windows.Forms.TextBox()
        Me.txtIVAReduzidoImpAtc = New System.Windows.Forms.TextBox()
        Me.Label273 = New System.Windows.Forms.Label()
        Me.Label272 = New System.Windows.Forms.Label()
        Me.Label271 = New System.Windows.Forms.Label()
        Me.txtIVAReduzidoAjustadoAtc = New System.Windows.Forms.TextBox()
        Me.Label270 = New System.Windows.Forms.Label()
        Me.txtIVAReduzidoAtc = New System.Windows.Forms.TextBox()
        Me.Label269 = New System.Windows.Forms.Label()
        Me.txtCargaLiquidaAtc = New System.Windows.Forms.TextBox()
        Me.Label268 = New System.Windows.Forms.Label()
        Me.txtCargaMediaAtc = New System.Windows.Forms.TextBox()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.txtSaidaICMSAliqConsFinalReducao2 = New System.Windows.Forms.TextBox()
        Me.Label256 = New System.Windows.Forms.Label()
        Me.txtLeiBenefEspEntradaAtc = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetIntAtc = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpeIntFCPAtc = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspEntradaAtc = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqFinalOpeIntAtc = New System.Windows.Forms.TextBox()
        Me.txtICMSReducBenefEspEntradaAtc = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeIntAtc = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeIntFCPAtc = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeIntAtc = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspEntradaAtc = New System.Windows.Forms.TextBox()
        Me.txtCSTAtc = New System.Windows.Forms.TextBox()
        Me.txtArtigoAtc = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustadoImpAtc = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustadoAtc = New System.Windows.Forms.TextBox()
        Me.txtICMSValorPautaOpeIntAtc = New System.Windows.Forms.TextBox()
        Me.txtIVAOpeIntAtc = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspSaida2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMS2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMSFCP2 = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspSaida2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqECF2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducaoBenefEsp2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducao2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqFCP2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliq2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaCSTECF2 = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaida2 = New System.Windows.Forms.TextBox()
        Me.txtSaidaCST2 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TabVarejo = New System.Windows.Forms.TabPage()
        Me.GroupVarejoInter = New System.Windows.Forms.GroupBox()
        Me.Label292 = New System.Windows.Forms.Label()
        Me.Label291 = New System.Windows.Forms.Label()
        Me.txtCSTBenefEspSaidaInterEst_cBenef = New System.Windows.Forms.TextBox()
        Me.txtSaidaCSTInterEst_cBenef = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspSaidaInterEst = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspSaidaInterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaidaInterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaCSTInterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMSREInterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaCSTREInterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqECFREInterEst = New System.Windows.Forms.TextBox()
        Me.Label257 = New System.Windows.Forms.Label()
        Me.Label258 = New System.Windows.Forms.Label()
        Me.Label259 = New System.Windows.Forms.Label()
        Me.txtICMSReducOpeInterVarReduc6InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarAliq6InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarReduc5InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarAliq5InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarReduc4InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarAliq4InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarReduc3InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarAliq3InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarReduc2InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarAliq2InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarReduc1InterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterVarAliq1InterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspEntradaVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetIntFCPVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspEntradaVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetIntVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducBenefEspEntradaVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeIntFCPVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspEntradaVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtCSTVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtArtigoVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSValorPautaOpeIntVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtCargaLiquidaVarInterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMSInterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMSFCPInterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducaoBenefEspInterEst = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqFCPInterEst = New System.Windows.Forms.TextBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.Label228 = New System.Windows.Forms.Label()
        Me.Label230 = New System.Windows.Forms.Label()
        Me.Label232 = New System.Windows.Forms.Label()
        Me.Label233 = New System.Windows.Forms.Label()
        Me.Label234 = New System.Windows.Forms.Label()
        Me.Label243 = New System.Windows.Forms.Label()
        Me.Label244 = New System.Windows.Forms.Label()
        Me.Label246 = New System.Windows.Forms.Label()
        Me.Label247 = New System.Windows.Forms.Label()
        Me.Label248 = New System.Windows.Forms.Label()
        Me.Label249 = New System.Windows.Forms.Label()
        Me.Label250 = New System.Windows.Forms.Label()
        Me.Label252 = New System.Windows.Forms.Label()
        Me.Label254 = New System.Windows.Forms.Label()
        Me.Label255 = New System.Windows.Forms.Label()
        Me.GroupVarejoEst = New System.Windows.Forms.GroupBox()
        Me.Label295 = New System.Windows.Forms.Label()
        Me.Label294 = New System.Windows.Forms.Label()
        Me.Label293 = New System.Windows.Forms.Label()
        Me.txtSaidaCSTECF_cBenef = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaida_cBenef = New System.Windows.Forms.TextBox()
        Me.txtSaidaCST_cBenef = New System.Windows.Forms.TextBox()
        Me.txtIVAReduzidoAjustadoVar7 = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustadoVar7 = New System.Windows.Forms.TextBox()
        Me.Label281 = New System.Windows.Forms.Label()
        Me.Label280 = New System.Windows.Forms.Label()
        Me.txtReduzidoImpVar = New System.Windows.Forms.TextBox()
        Me.Label279 = New System.Windows.Forms.Label()
        Me.txtIVAReduzidoAjustadoVar = New System.Windows.Forms.TextBox()
        Me.Label278 = New System.Windows.Forms.Label()
        Me.txtIVAReduzidoVar = New System.Windows.Forms.TextBox()
        Me.Label277 = New System.Windows.Forms.Label()
        Me.txtCargaLiquidaVar = New System.Windows.Forms.TextBox()
        Me.Label276 = New System.Windows.Forms.Label()
        Me.txtCargaMediaVar = New System.Windows.Forms.TextBox()
        Me.Label275 = New System.Windows.Forms.Label()
        Me.txtSaidaICMSAliqConsFinalReducao = New System.Windows.Forms.TextBox()
        Me.Label274 = New System.Windows.Forms.Label()
        Me.txtSaidaLeiICMSRE = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtSaidaICMSAliqECFRE = New System.Windows.Forms.TextBox()
        Me.txtSaidaCSTRE = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.txtLeiBenefEspEntradaVar = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpetIntVar = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpeIntFCPVar = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspEntradaVar = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqFinalOpenIntVar = New System.Windows.Forms.TextBox()
        Me.txtICMSReducBenefEspEntradaVar = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpenIntVar = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeIntFCPVar = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpenIntVar = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspEntradaVar = New System.Windows.Forms.TextBox()
        Me.txtCSTVar = New System.Windows.Forms.TextBox()
        Me.txtArtigoVar = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustadoImpVar = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustadoVar = New System.Windows.Forms.TextBox()
        Me.txtICMSValorPautaOpeIntVar = New System.Windows.Forms.TextBox()
        Me.txtIVAOpeIntVar = New System.Windows.Forms.TextBox()
        Me.txtLeiBenefEspSaida = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMS = New System.Windows.Forms.TextBox()
        Me.txtSaidaLeiICMSFCP = New System.Windows.Forms.TextBox()
        Me.txtAliqBenefEspSaida = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqECF = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducaoBenefEsp = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqReducao = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliqFCP = New System.Windows.Forms.TextBox()
        Me.txtSaidaICMSAliq = New System.Windows.Forms.TextBox()
        Me.txtSaidaCSTECF = New System.Windows.Forms.TextBox()
        Me.txtCSTBenefEspSaida = New System.Windows.Forms.TextBox()
        Me.txtSaidaCST = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.TabInterEstadual = New System.Windows.Forms.TabPage()
        Me.GroupInter = New System.Windows.Forms.GroupBox()
        Me.txtIVAAjustadoImpConfaz = New System.Windows.Forms.TextBox()
        Me.txtIVAAjustadoConfaz = New System.Windows.Forms.TextBox()
        Me.txtIVAConfaz = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterReduc6 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAliq6 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterReduc5 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAliq5 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterReduc4 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAliq4 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterReduc3 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAliq3 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterReduc2 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAliq2 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterReduc1 = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterAliq1 = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSOpeInterEst = New System.Windows.Forms.TextBox()
        Me.txtLeiICMSConfaz = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqOpeInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSReducOpeInterEst = New System.Windows.Forms.TextBox()
        Me.txtICMSAliqConfaz = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        Me.mnuPopup.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabIndustria.SuspendLayout()
        Me.GroupIndustriaInter.SuspendLayout()
        Me.GroupIndustriaEst.SuspendLayout()
        Me.TabAtacado.SuspendLayout()
        Me.GroupAtacadoInter.SuspendLayout()
        Me.GroupAtacadoEst.SuspendLayout()
        Me.TabVarejo.SuspendLayout()
        Me.GroupVarejoInter.SuspendLayout()
        Me.GroupVarejoEst.SuspendLayout()
        Me.TabInterEstadual.SuspendLayout()
        Me.GroupInter.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator1.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(46, 19)
        Me.ToolStripMenuItem2.Text = "Copiar"
        Me.ToolStripMenuItem2.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(39, 19)
        Me.ToolStripMenuItem4.Text = "Colar"
        Me.ToolStripMenuItem4.Visible = False
        '
        'mnuCopiar
        '
        Me.mnuCopiar.Margin = New System.Windows.Forms.Padding(100, 500, 0, 0)
        Me.mnuCopiar.Name = "mnuCopiar"
        Me.mnuCopiar.Padding = New System.Windows.Forms.Padding(0)
        Me.mnuCopiar.Size = New System.Drawing.Size(105, 20)
        Me.mnuCopiar.Text = "Copiar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 6)
        '
        'mnuColar
        '
        Me.mnuColar.Name = "mnuColar"
        Me.mnuColar.Padding = New System.Windows.Forms.Padding(0)
        Me.mnuColar.Size = New System.Drawing.Size(105, 20)
        Me.mnuColar.Text = "Colar"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.btnPesquisar, Me.ToolStripSeparator7, Me.btnFiltros, Me.ToolStripSeparator13, Me.btnAdicionar, Me.btnCopyPasteUF, Me.ToolStripSeparator8, Me.btnEditar, Me.ToolStripSeparator10, Me.btnConsistir, Me.ToolStripSeparator14, Me.btnSalvar, Me.ToolStripSeparator11, Me.btnExcluir, Me.ToolStripSeparator6, Me.btnExportExcel, Me.btnUploadExcel, Me.btnAplicarParaProducao})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1235, 25)
        Me.ToolStrip.TabIndex = 9
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnPesquisar
        '
        Me.btnPesquisar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPesquisar.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(23, 22)
        Me.btnPesquisar.Text = "ToolStripButton1"
        Me.btnPesquisar.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'btnFiltros
        '
        Me.btnFiltros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFiltros.Image = My.Resources.Resources.Filter2HS
        Me.btnFiltros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFiltros.Name = "btnFiltros"
        Me.btnFiltros.Size = New System.Drawing.Size(23, 22)
        Me.btnFiltros.Text = "ToolStripButton1"
        Me.btnFiltros.ToolTipText = "Filtros"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'btnAdicionar
        '
        Me.btnAdicionar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAdicionar.Image = My.Resources.Resources.AddTableHS
        Me.btnAdicionar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(23, 22)
        Me.btnAdicionar.Text = "ToolStripButton1"
        Me.btnAdicionar.ToolTipText = "Adicionar Registros"
        '
        'btnCopyPasteUF
        '
        Me.btnCopyPasteUF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCopyPasteUF.Image = My.Resources.Resources.CopyHS
        Me.btnCopyPasteUF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCopyPasteUF.Name = "btnCopyPasteUF"
        Me.btnCopyPasteUF.Size = New System.Drawing.Size(23, 22)
        Me.btnCopyPasteUF.Text = "Copiar Referencial da UF para NOVA UF"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'btnEditar
        '
        Me.btnEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEditar.Image = My.Resources.Resources.EditInformationHS
        Me.btnEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(23, 22)
        Me.btnEditar.Text = "ToolStripButton1"
        Me.btnEditar.ToolTipText = "Editar Registros"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'btnConsistir
        '
        Me.btnConsistir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsistir.Image = My.Resources.Resources.CheckGrammarHS
        Me.btnConsistir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsistir.Name = "btnConsistir"
        Me.btnConsistir.Size = New System.Drawing.Size(23, 22)
        Me.btnConsistir.Text = "ToolStripButton1"
        Me.btnConsistir.ToolTipText = "Consistir Registro da GRID"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton1"
        Me.btnSalvar.ToolTipText = "Salvar Registros"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluir
        '
        Me.btnExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluir.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluir.Text = "ToolStripButton1"
        Me.btnExcluir.ToolTipText = "Excluir Registro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'btnExportExcel
        '
        Me.btnExportExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExportExcel.Image = My.Resources.Resources.excel
        Me.btnExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExportExcel.Text = "ToolStripButton2"
        Me.btnExportExcel.ToolTipText = "Exportar do Excel"
        '
        'btnUploadExcel
        '
        Me.btnUploadExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnUploadExcel.Image = My.Resources.Resources.FillUpHS
        Me.btnUploadExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUploadExcel.Name = "btnUploadExcel"
        Me.btnUploadExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnUploadExcel.Text = "ToolStripButton1"
        Me.btnUploadExcel.ToolTipText = "Importar do Excel"
        '
        'btnAplicarParaProducao
        '
        Me.btnAplicarParaProducao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAplicarParaProducao.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnAplicarParaProducao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAplicarParaProducao.Name = "btnAplicarParaProducao"
        Me.btnAplicarParaProducao.Size = New System.Drawing.Size(23, 22)
        Me.btnAplicarParaProducao.Text = "Aplicar Para Produção"
        '
        'mnuPopup
        '
        Me.mnuPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopiarReferencial, Me.ToolStripMenuItem1, Me.mnuDuplicarLinha, Me.ToolStripMenuItem3, Me.btnCopiarObservaçãoParaOutrasUFDoReferencial})
        Me.mnuPopup.Name = "mnuPopup"
        Me.mnuPopup.Size = New System.Drawing.Size(332, 82)
        '
        'mnuCopiarReferencial
        '
        Me.mnuCopiarReferencial.Name = "mnuCopiarReferencial"
        Me.mnuCopiarReferencial.Size = New System.Drawing.Size(331, 22)
        Me.mnuCopiarReferencial.Text = "Copiar Referencial"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(328, 6)
        '
        'mnuDuplicarLinha
        '
        Me.mnuDuplicarLinha.Name = "mnuDuplicarLinha"
        Me.mnuDuplicarLinha.Size = New System.Drawing.Size(331, 22)
        Me.mnuDuplicarLinha.Text = "Duplicar Linha Selecionada"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(328, 6)
        '
        'btnCopiarObservaçãoParaOutrasUFDoReferencial
        '
        Me.btnCopiarObservaçãoParaOutrasUFDoReferencial.Name = "btnCopiarObservaçãoParaOutrasUFDoReferencial"
        Me.btnCopiarObservaçãoParaOutrasUFDoReferencial.Size = New System.Drawing.Size(331, 22)
        Me.btnCopiarObservaçãoParaOutrasUFDoReferencial.Text = "Copiar Observação para outras UF do Referencial"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.txtCEST)
        Me.GroupBox1.Controls.Add(Me.txtArtigoCreditoOutorgado)
        Me.GroupBox1.Controls.Add(Me.txtCreditoOutorgado)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblFlagSalvar)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lblDataHoraRevisaoIntegral)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtVigenciaFinal)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtDataVigenciaInicio)
        Me.GroupBox1.Controls.Add(Me.txtICMSAliqEfetiva)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtobs)
        Me.GroupBox1.Controls.Add(Me.Label121)
        Me.GroupBox1.Controls.Add(Me.Label120)
        Me.GroupBox1.Controls.Add(Me.lblProduto)
        Me.GroupBox1.Controls.Add(Me.cmbuf)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(6, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1212, 61)
        Me.GroupBox1.TabIndex = 133
        Me.GroupBox1.TabStop = False
        '
        'txtCEST
        '
        Me.txtCEST.Location = New System.Drawing.Point(997, 11)
        Me.txtCEST.Name = "txtCEST"
        Me.txtCEST.Size = New System.Drawing.Size(88, 20)
        Me.txtCEST.TabIndex = 262
        Me.txtCEST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtArtigoCreditoOutorgado
        '
        Me.txtArtigoCreditoOutorgado.Location = New System.Drawing.Point(850, 37)
        Me.txtArtigoCreditoOutorgado.Name = "txtArtigoCreditoOutorgado"
        Me.txtArtigoCreditoOutorgado.Size = New System.Drawing.Size(69, 20)
        Me.txtArtigoCreditoOutorgado.TabIndex = 7
        '
        'txtCreditoOutorgado
        '
        Me.txtCreditoOutorgado.Location = New System.Drawing.Point(559, 37)
        Me.txtCreditoOutorgado.Name = "txtCreditoOutorgado"
        Me.txtCreditoOutorgado.Size = New System.Drawing.Size(122, 20)
        Me.txtCreditoOutorgado.TabIndex = 6
        Me.txtCreditoOutorgado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(687, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(155, 13)
        Me.Label2.TabIndex = 157
        Me.Label2.Text = "Artigo Crédito Outorgado :"
        '
        'lblFlagSalvar
        '
        Me.lblFlagSalvar.AutoSize = True
        Me.lblFlagSalvar.Location = New System.Drawing.Point(1172, 18)
        Me.lblFlagSalvar.Name = "lblFlagSalvar"
        Me.lblFlagSalvar.Size = New System.Drawing.Size(30, 13)
        Me.lblFlagSalvar.TabIndex = 156
        Me.lblFlagSalvar.Text = "S/N"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1092, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 155
        Me.Label6.Text = "FlagSalvar :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDataHoraRevisaoIntegral
        '
        Me.lblDataHoraRevisaoIntegral.Location = New System.Drawing.Point(1075, 40)
        Me.lblDataHoraRevisaoIntegral.Name = "lblDataHoraRevisaoIntegral"
        Me.lblDataHoraRevisaoIntegral.Size = New System.Drawing.Size(118, 13)
        Me.lblDataHoraRevisaoIntegral.TabIndex = 150
        Me.lblDataHoraRevisaoIntegral.Text = "dd/MM/yyyy HH:mm:ss"
        Me.lblDataHoraRevisaoIntegral.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(943, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 13)
        Me.Label8.TabIndex = 149
        Me.Label8.Text = "Última Revisão Integral"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVigenciaFinal
        '
        Me.txtVigenciaFinal.Location = New System.Drawing.Point(605, 11)
        Me.txtVigenciaFinal.Name = "txtVigenciaFinal"
        Me.txtVigenciaFinal.Size = New System.Drawing.Size(100, 20)
        Me.txtVigenciaFinal.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(511, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Vigencia Final :"
        '
        'txtDataVigenciaInicio
        '
        Me.txtDataVigenciaInicio.Location = New System.Drawing.Point(409, 11)
        Me.txtDataVigenciaInicio.Name = "txtDataVigenciaInicio"
        Me.txtDataVigenciaInicio.Size = New System.Drawing.Size(92, 20)
        Me.txtDataVigenciaInicio.TabIndex = 2
        '
        'txtICMSAliqEfetiva
        '
        Me.txtICMSAliqEfetiva.Location = New System.Drawing.Point(830, 11)
        Me.txtICMSAliqEfetiva.Name = "txtICMSAliqEfetiva"
        Me.txtICMSAliqEfetiva.Size = New System.Drawing.Size(69, 20)
        Me.txtICMSAliqEfetiva.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(717, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Aliquota Efetiva :"
        '
        'txtobs
        '
        Me.txtobs.Location = New System.Drawing.Point(56, 37)
        Me.txtobs.Name = "txtobs"
        Me.txtobs.Size = New System.Drawing.Size(375, 20)
        Me.txtobs.TabIndex = 5
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(11, 40)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(40, 13)
        Me.Label121.TabIndex = 5
        Me.Label121.Text = "OBS :"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(296, 18)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(107, 13)
        Me.Label120.TabIndex = 4
        Me.Label120.Text = "VigenciaInicioPK:"
        '
        'lblProduto
        '
        Me.lblProduto.AutoSize = True
        Me.lblProduto.Location = New System.Drawing.Point(85, 18)
        Me.lblProduto.Name = "lblProduto"
        Me.lblProduto.Size = New System.Drawing.Size(64, 13)
        Me.lblProduto.TabIndex = 3
        Me.lblProduto.Text = "lblProduto"
        '
        'cmbuf
        '
        Me.cmbuf.FormattingEnabled = True
        Me.cmbuf.Location = New System.Drawing.Point(235, 11)
        Me.cmbuf.Name = "cmbuf"
        Me.cmbuf.Size = New System.Drawing.Size(50, 21)
        Me.cmbuf.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Referencial :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(199, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "UF :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(437, 40)
        Me.Label31.Name = "Label31"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()

    End Sub

End Class
