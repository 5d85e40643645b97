Partial Class R4010
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R4010))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNovoEvento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcluirEvento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvarEvento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.btnRefreshEventos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEnviarEvento = New System.Windows.Forms.ToolStripButton()
        Me.dtpperApur = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpInfoContrib = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txttpInsc = New System.Windows.Forms.TextBox()
        Me.txtnrInsc = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtnrRecibo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbIndRetif = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txttpInscEstab = New System.Windows.Forms.TextBox()
        Me.txtnrInscEstab = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grpIdeDep = New System.Windows.Forms.GroupBox()
        Me.txtdescrDep = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.cmbrelDep = New System.Windows.Forms.ComboBox()
        Me.btnNovoIdeDep = New System.Windows.Forms.Button()
        Me.btnExcluirIdeDep = New System.Windows.Forms.Button()
        Me.btnSalvarIdeDep = New System.Windows.Forms.Button()
        Me.DataGridIdeDep = New System.Windows.Forms.DataGridView()
        Me.txtcpfDep = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.grpIdeBenef = New System.Windows.Forms.GroupBox()
        Me.lblnmBenef = New System.Windows.Forms.Label()
        Me.txtIdeEvtAdic = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtcpfBenef = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabControlIdePgto = New System.Windows.Forms.TabControl()
        Me.TabPageIdePgto = New System.Windows.Forms.TabPage()
        Me.grpIdePgto = New System.Windows.Forms.GroupBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtSequencial_idePgto = New System.Windows.Forms.TextBox()
        Me.cmbnatRend = New System.Windows.Forms.ComboBox()
        Me.btnNovoIdePgto = New System.Windows.Forms.Button()
        Me.btnExcluirIdePgto = New System.Windows.Forms.Button()
        Me.btnSalvarIdePgto = New System.Windows.Forms.Button()
        Me.DataGridIdePgto = New System.Windows.Forms.DataGridView()
        Me.txtobserv = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grpInfoPgto = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtSequencial_infoPgto = New System.Windows.Forms.TextBox()
        Me.cmbindFciScp = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.chkindJud = New System.Windows.Forms.CheckBox()
        Me.chkindRRA = New System.Windows.Forms.CheckBox()
        Me.chkindDecTerc = New System.Windows.Forms.CheckBox()
        Me.dtpcompFP = New System.Windows.Forms.DateTimePicker()
        Me.txtpaisResidExt = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtvlrIR = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtvlrRendTrib = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtnrInscFciScp = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtpercSCP = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtvlrRendBruto = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.dtpdtFG = New System.Windows.Forms.DateTimePicker()
        Me.btnNovoInfoPgto = New System.Windows.Forms.Button()
        Me.btnExcluirInfoPgto = New System.Windows.Forms.Button()
        Me.btnSalvarInfoPgto = New System.Windows.Forms.Button()
        Me.DataGridInfoPgto = New System.Windows.Forms.DataGridView()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TabPageInfoPgto = New System.Windows.Forms.TabPage()
        Me.TabControlInfoPgto = New System.Windows.Forms.TabControl()
        Me.TabPageDetDed = New System.Windows.Forms.TabPage()
        Me.grpDetDed = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtSequencial_detDed = New System.Windows.Forms.TextBox()
        Me.chkinfoEntid_DetDed = New System.Windows.Forms.CheckBox()
        Me.cmbindTpDeducao_DetDed = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtvlrPatrocFunp_DetDed = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.gtpBenefPen_DetDed = New System.Windows.Forms.GroupBox()
        Me.txtvlrDepen_DetDed = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnNovoBenefPen_DetDed = New System.Windows.Forms.Button()
        Me.btnExcluirBenefPen_DetDed = New System.Windows.Forms.Button()
        Me.btnSalvarBenefPen_DetDed = New System.Windows.Forms.Button()
        Me.DataGridBenefPen_DetDed = New System.Windows.Forms.DataGridView()
        Me.txtcpfDep_DetDed = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtnrInscPrevComp_DetDed = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.btnNovoDetDed = New System.Windows.Forms.Button()
        Me.btnExcluirDetDed = New System.Windows.Forms.Button()
        Me.btnSalvarDetDed = New System.Windows.Forms.Button()
        Me.DataGridDetDed = New System.Windows.Forms.DataGridView()
        Me.txtvlrDeducao_DetDed = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.grpRendIsento = New System.Windows.Forms.GroupBox()
        Me.cmbtpIsencao = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdescRendimento = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.dtpdtLaudo = New System.Windows.Forms.DateTimePicker()
        Me.btnNovoRendIsento = New System.Windows.Forms.Button()
        Me.btnExcluirRendIsento = New System.Windows.Forms.Button()
        Me.btnSalvarRendIsento = New System.Windows.Forms.Button()
        Me.DataGridRendIsento = New System.Windows.Forms.DataGridView()
        Me.txtvlrIsento = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.grpInfoProcRet = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtSequencial_infoProcRet = New System.Windows.Forms.TextBox()
        Me.cmbtpProcRet = New System.Windows.Forms.ComboBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.txtvlrRendSusp = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtvlrCmpAnoAnt = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtvlrCmpAnoCal = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtvlrDepJud = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.grpDedSusp = New System.Windows.Forms.GroupBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtSequencial_dedSusp = New System.Windows.Forms.TextBox()
        Me.grpBenefPen_DedSusp = New System.Windows.Forms.GroupBox()
        Me.txtvlrDepenSusp_DedSusp = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.btnNovoBenefPen_DedSusp = New System.Windows.Forms.Button()
        Me.btnExcluirBenefPen_DedSusp = New System.Windows.Forms.Button()
        Me.btnSalvarBenefPen_DedSusp = New System.Windows.Forms.Button()
        Me.DataGridBenefPen_DedSusp = New System.Windows.Forms.DataGridView()
        Me.txtcpfDep_DedSusp = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cmbindTpDeducao = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.btnNovoDedSusp = New System.Windows.Forms.Button()
        Me.btnExcluirDedSusp = New System.Windows.Forms.Button()
        Me.btnSalvarDedSusp = New System.Windows.Forms.Button()
        Me.DataGridDedSusp = New System.Windows.Forms.DataGridView()
        Me.txtvlrDedSusp = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtvlrNRetido = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtcodSusp = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.btnNovoInfoProcRet = New System.Windows.Forms.Button()
        Me.btnExcluirInfoProcRet = New System.Windows.Forms.Button()
        Me.btnSalvarInfoProcRet = New System.Windows.Forms.Button()
        Me.DataGridInfoProcRet = New System.Windows.Forms.DataGridView()
        Me.txtnrProcRet = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.grpInfoRRA = New System.Windows.Forms.GroupBox()
        Me.btnExcluirInfoRRA = New System.Windows.Forms.Button()
        Me.btnSalvarInfoRRA = New System.Windows.Forms.Button()
        Me.cmbindOrigRec_InfoRRA = New System.Windows.Forms.ComboBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtqtdMesesRRA_InfoRRA = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.cmbtpProcRRA_InfoRRA = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtvlrDespAdvogados_InfoRRA = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtvlrDespCustas_InfoRRA = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtdescRRA_InfoRRA = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtcnpjOrigRecurso_InfoRRA = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtnrProcRRA_InfoRRA = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.grpIdeAdv_InfoRRA = New System.Windows.Forms.GroupBox()
        Me.cmbtpInscAdv_InfoRRA = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtvlrAdv_InfoRRA = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtnrInscAdv_InfoRRA = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.btnNovoIdeAdv_InfoRRA = New System.Windows.Forms.Button()
        Me.btnExcluirIdeAdv_InfoRRA = New System.Windows.Forms.Button()
        Me.btnSalvarIdeAdv_InfoRRA = New System.Windows.Forms.Button()
        Me.DataGridIdeAdv_InfoRRA = New System.Windows.Forms.DataGridView()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.grpInfoProcJud = New System.Windows.Forms.GroupBox()
        Me.btnExcluirInfoProcJud = New System.Windows.Forms.Button()
        Me.btnSalvarInfoProcJud = New System.Windows.Forms.Button()
        Me.grpIdeAdv_InfoProcJud = New System.Windows.Forms.GroupBox()
        Me.cmbtpInscAdv_InfoProcJud = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.txtvlrAdv_InfoProcJud = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtnrInscAdv_InfoProcJud = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.btnNovoIdeAdv_InfoProcJud = New System.Windows.Forms.Button()
        Me.btnExcluirIdeAdv_InfoProcJud = New System.Windows.Forms.Button()
        Me.btnSalvarIdeAdv_InfoProcJud = New System.Windows.Forms.Button()
        Me.DataGridIdeAdv_InfoProcJud = New System.Windows.Forms.DataGridView()
        Me.cmbindOrigRec_infoProcJud = New System.Windows.Forms.ComboBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtvlrDespAdvogados_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtvlrDespCustas_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtdesc_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtcnpjOrigRecurso_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtnrProc_infoProcJud = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.grpInfoPgtoExt = New System.Windows.Forms.GroupBox()
        Me.btnExcluirInfoPgtoExt = New System.Windows.Forms.Button()
        Me.btnSalvarInfoPgtoExt = New System.Windows.Forms.Button()
        Me.txttelef_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtcodPostal_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtestado_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtcidade_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtbairro_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtcomplem_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.cmbindNIF_InfoPgtoExt = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmbfrmTribut_InfoPgtoExt = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtnrLograd_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtdscLograd_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtnifBenef_InfoPgtoExt = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.grpIdeOpSaude = New System.Windows.Forms.GroupBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtSequencial_ideOpSaude = New System.Windows.Forms.TextBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.grpInfoReemb = New System.Windows.Forms.GroupBox()
        Me.cmbtpInscPrestador_InfoReemb = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtvlrReembAnt_InfoReemb = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtvlrReemb_InfoReemb = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.btnNovoInfoReemb = New System.Windows.Forms.Button()
        Me.btnExcluirInfoReemb = New System.Windows.Forms.Button()
        Me.btnSalvarInfoReemb = New System.Windows.Forms.Button()
        Me.DataGridInfoReemb = New System.Windows.Forms.DataGridView()
        Me.txtnrInscPrestador_InfoReemb = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.grpInfoDependPl = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtSequencial_infoDependPl = New System.Windows.Forms.TextBox()
        Me.grpInfoReembDep = New System.Windows.Forms.GroupBox()
        Me.cmbtpInsc_InfoReembDep = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtvlrReembAnt_InfoReembDep = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtvlrReemb_InfoReembDep = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.btnNovoInfoReembDep = New System.Windows.Forms.Button()
        Me.btnExcluirInfoReembDep = New System.Windows.Forms.Button()
        Me.btnSalvarInfoReembDep = New System.Windows.Forms.Button()
        Me.DataGridInfoReembDep = New System.Windows.Forms.DataGridView()
        Me.txtnrInsc_InfoReembDep = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtvlrSaude_InfoDependPl = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnNovoInfoDependPl = New System.Windows.Forms.Button()
        Me.btnExcluirInfoDependPl = New System.Windows.Forms.Button()
        Me.btnSalvarInfoDependPl = New System.Windows.Forms.Button()
        Me.DataGridInfoDependPl = New System.Windows.Forms.DataGridView()
        Me.txtcpfDep_InfoDependPl = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtvlrSaude = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtregANS = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnNovoIdeOpSaude = New System.Windows.Forms.Button()
        Me.btnExcluirIdeOpSaude = New System.Windows.Forms.Button()
        Me.btnSalvarIdeOpSaude = New System.Windows.Forms.Button()
        Me.DataGridIdeOpSaude = New System.Windows.Forms.DataGridView()
        Me.txtnrInscOperadora = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DataGridEventosPagamentos = New System.Windows.Forms.DataGridView()
        Me.dtpGeracao = New System.Windows.Forms.DateTimePicker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpInfoContrib.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpIdeDep.SuspendLayout()
        CType(Me.DataGridIdeDep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIdeBenef.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabControlIdePgto.SuspendLayout()
        Me.TabPageIdePgto.SuspendLayout()
        Me.grpIdePgto.SuspendLayout()
        CType(Me.DataGridIdePgto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInfoPgto.SuspendLayout()
        CType(Me.DataGridInfoPgto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageInfoPgto.SuspendLayout()
        Me.TabControlInfoPgto.SuspendLayout()
        Me.TabPageDetDed.SuspendLayout()
        Me.grpDetDed.SuspendLayout()
        Me.gtpBenefPen_DetDed.SuspendLayout()
        CType(Me.DataGridBenefPen_DetDed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDetDed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        Me.grpRendIsento.SuspendLayout()
        CType(Me.DataGridRendIsento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        Me.grpInfoProcRet.SuspendLayout()
        Me.grpDedSusp.SuspendLayout()
        Me.grpBenefPen_DedSusp.SuspendLayout()
        CType(Me.DataGridBenefPen_DedSusp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridDedSusp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridInfoProcRet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        Me.grpInfoRRA.SuspendLayout()
        Me.grpIdeAdv_InfoRRA.SuspendLayout()
        CType(Me.DataGridIdeAdv_InfoRRA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage12.SuspendLayout()
        Me.grpInfoProcJud.SuspendLayout()
        Me.grpIdeAdv_InfoProcJud.SuspendLayout()
        CType(Me.DataGridIdeAdv_InfoProcJud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage13.SuspendLayout()
        Me.grpInfoPgtoExt.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.grpIdeOpSaude.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.grpInfoReemb.SuspendLayout()
        CType(Me.DataGridInfoReemb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.grpInfoDependPl.SuspendLayout()
        Me.grpInfoReembDep.SuspendLayout()
        CType(Me.DataGridInfoReembDep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridInfoDependPl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridIdeOpSaude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridEventosPagamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.btnNovoEvento, Me.ToolStripSeparator2, Me.btnExcluirEvento, Me.ToolStripSeparator5, Me.btnSalvarEvento, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripTextBox1, Me.btnRefreshEventos, Me.ToolStripSeparator4, Me.btnEnviarEvento})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1211, 25)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnNovoEvento
        '
        Me.btnNovoEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNovoEvento.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoEvento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNovoEvento.Name = "btnNovoEvento"
        Me.btnNovoEvento.Size = New System.Drawing.Size(23, 22)
        Me.btnNovoEvento.Text = "Novo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcluirEvento
        '
        Me.btnExcluirEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcluirEvento.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirEvento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcluirEvento.Name = "btnExcluirEvento"
        Me.btnExcluirEvento.Size = New System.Drawing.Size(23, 22)
        Me.btnExcluirEvento.Text = "Excluir"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvarEvento
        '
        Me.btnSalvarEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarEvento.Image = My.Resources.Resources.saveHS
        Me.btnSalvarEvento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarEvento.Name = "btnSalvarEvento"
        Me.btnSalvarEvento.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarEvento.Text = "Gerar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(66, 25)
        '
        'btnRefreshEventos
        '
        Me.btnRefreshEventos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshEventos.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshEventos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshEventos.Name = "btnRefreshEventos"
        Me.btnRefreshEventos.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshEventos.Text = "Atualizar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnEnviarEvento
        '
        Me.btnEnviarEvento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEnviarEvento.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnEnviarEvento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnviarEvento.Name = "btnEnviarEvento"
        Me.btnEnviarEvento.Size = New System.Drawing.Size(23, 22)
        Me.btnEnviarEvento.Text = "Enviar registros selecionados"
        '
        'dtpperApur
        '
        Me.dtpperApur.CustomFormat = "MM/yyyy"
        Me.dtpperApur.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpperApur.Location = New System.Drawing.Point(437, 38)
        Me.dtpperApur.Name = "dtpperApur"
        Me.dtpperApur.ShowUpDown = True
        Me.dtpperApur.Size = New System.Drawing.Size(65, 20)
        Me.dtpperApur.TabIndex = 3
        Me.dtpperApur.Value = New Date(2018, 4, 5, 0, 0, 0, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtID)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1187, 79)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Informações do ambiente"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(9, 37)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(379, 20)
        Me.txtID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ID"
        '
        'grpInfoContrib
        '
        Me.grpInfoContrib.Controls.Add(Me.Label6)
        Me.grpInfoContrib.Controls.Add(Me.Label5)
        Me.grpInfoContrib.Controls.Add(Me.txttpInsc)
        Me.grpInfoContrib.Controls.Add(Me.txtnrInsc)
        Me.grpInfoContrib.Location = New System.Drawing.Point(8, 91)
        Me.grpInfoContrib.Name = "grpInfoContrib"
        Me.grpInfoContrib.Size = New System.Drawing.Size(1187, 64)
        Me.grpInfoContrib.TabIndex = 29
        Me.grpInfoContrib.TabStop = False
        Me.grpInfoContrib.Text = "Informações do Contribuinte"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(155, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "CNPJ/CPF"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tipo de inscrição"
        '
        'txttpInsc
        '
        Me.txttpInsc.Location = New System.Drawing.Point(9, 34)
        Me.txttpInsc.Name = "txttpInsc"
        Me.txttpInsc.ReadOnly = True
        Me.txttpInsc.Size = New System.Drawing.Size(124, 20)
        Me.txttpInsc.TabIndex = 9
        Me.txttpInsc.Text = "1 - CNPJ"
        '
        'txtnrInsc
        '
        Me.txtnrInsc.Location = New System.Drawing.Point(158, 34)
        Me.txtnrInsc.Name = "txtnrInsc"
        Me.txtnrInsc.ReadOnly = True
        Me.txtnrInsc.Size = New System.Drawing.Size(230, 20)
        Me.txtnrInsc.TabIndex = 11
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtnrRecibo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmbIndRetif)
        Me.GroupBox2.Controls.Add(Me.dtpperApur)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 231)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1187, 76)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informações do Evento"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(434, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Mês/ano das informações"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(174, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Número do recibo do arquivo"
        '
        'txtnrRecibo
        '
        Me.txtnrRecibo.Location = New System.Drawing.Point(177, 38)
        Me.txtnrRecibo.MaxLength = 52
        Me.txtnrRecibo.Name = "txtnrRecibo"
        Me.txtnrRecibo.Size = New System.Drawing.Size(254, 20)
        Me.txtnrRecibo.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Tipo do arquivo"
        '
        'cmbIndRetif
        '
        Me.cmbIndRetif.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndRetif.DropDownWidth = 130
        Me.cmbIndRetif.FormattingEnabled = True
        Me.cmbIndRetif.Location = New System.Drawing.Point(9, 38)
        Me.cmbIndRetif.Name = "cmbIndRetif"
        Me.cmbIndRetif.Size = New System.Drawing.Size(155, 21)
        Me.cmbIndRetif.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(0, 163)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1211, 617)
        Me.TabControl1.TabIndex = 32
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.grpInfoContrib)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1203, 591)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Informações de identificação do evento"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.txttpInscEstab)
        Me.GroupBox5.Controls.Add(Me.txtnrInscEstab)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 161)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1187, 64)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Informações de identificação do estabelecimento"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(155, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 13)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "CNPJ/CPF"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 13)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "Tipo de inscrição"
        '
        'txttpInscEstab
        '
        Me.txttpInscEstab.Location = New System.Drawing.Point(9, 34)
        Me.txttpInscEstab.Name = "txttpInscEstab"
        Me.txttpInscEstab.ReadOnly = True
        Me.txttpInscEstab.Size = New System.Drawing.Size(124, 20)
        Me.txttpInscEstab.TabIndex = 9
        Me.txttpInscEstab.Text = "1 - CNPJ"
        '
        'txtnrInscEstab
        '
        Me.txtnrInscEstab.Location = New System.Drawing.Point(158, 34)
        Me.txtnrInscEstab.Name = "txtnrInscEstab"
        Me.txtnrInscEstab.ReadOnly = True
        Me.txtnrInscEstab.Size = New System.Drawing.Size(230, 20)
        Me.txtnrInscEstab.TabIndex = 11
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grpIdeDep)
        Me.TabPage2.Controls.Add(Me.grpIdeBenef)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1203, 591)
        Me.TabPage2.TabIndex = 4
        Me.TabPage2.Text = "Identificação do beneficiário / dependentes"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grpIdeDep
        '
        Me.grpIdeDep.Controls.Add(Me.txtdescrDep)
        Me.grpIdeDep.Controls.Add(Me.Label85)
        Me.grpIdeDep.Controls.Add(Me.cmbrelDep)
        Me.grpIdeDep.Controls.Add(Me.btnNovoIdeDep)
        Me.grpIdeDep.Controls.Add(Me.btnExcluirIdeDep)
        Me.grpIdeDep.Controls.Add(Me.btnSalvarIdeDep)
        Me.grpIdeDep.Controls.Add(Me.DataGridIdeDep)
        Me.grpIdeDep.Controls.Add(Me.txtcpfDep)
        Me.grpIdeDep.Controls.Add(Me.Label22)
        Me.grpIdeDep.Controls.Add(Me.Label23)
        Me.grpIdeDep.Location = New System.Drawing.Point(8, 74)
        Me.grpIdeDep.Name = "grpIdeDep"
        Me.grpIdeDep.Size = New System.Drawing.Size(1187, 453)
        Me.grpIdeDep.TabIndex = 12
        Me.grpIdeDep.TabStop = False
        Me.grpIdeDep.Text = "Identificação dos dependentes"
        '
        'txtdescrDep
        '
        Me.txtdescrDep.Location = New System.Drawing.Point(590, 38)
        Me.txtdescrDep.MaxLength = 30
        Me.txtdescrDep.Name = "txtdescrDep"
        Me.txtdescrDep.Size = New System.Drawing.Size(246, 20)
        Me.txtdescrDep.TabIndex = 2
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(587, 22)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(135, 13)
        Me.Label85.TabIndex = 47
        Me.Label85.Text = "Descrição da dependência"
        '
        'cmbrelDep
        '
        Me.cmbrelDep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbrelDep.DropDownWidth = 130
        Me.cmbrelDep.FormattingEnabled = True
        Me.cmbrelDep.Location = New System.Drawing.Point(135, 38)
        Me.cmbrelDep.Name = "cmbrelDep"
        Me.cmbrelDep.Size = New System.Drawing.Size(449, 21)
        Me.cmbrelDep.TabIndex = 1
        '
        'btnNovoIdeDep
        '
        Me.btnNovoIdeDep.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoIdeDep.Location = New System.Drawing.Point(1094, 38)
        Me.btnNovoIdeDep.Name = "btnNovoIdeDep"
        Me.btnNovoIdeDep.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoIdeDep.TabIndex = 4
        Me.btnNovoIdeDep.UseVisualStyleBackColor = True
        '
        'btnExcluirIdeDep
        '
        Me.btnExcluirIdeDep.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirIdeDep.Location = New System.Drawing.Point(1156, 38)
        Me.btnExcluirIdeDep.Name = "btnExcluirIdeDep"
        Me.btnExcluirIdeDep.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirIdeDep.TabIndex = 6
        Me.btnExcluirIdeDep.UseVisualStyleBackColor = True
        '
        'btnSalvarIdeDep
        '
        Me.btnSalvarIdeDep.Image = My.Resources.Resources.saveHS
        Me.btnSalvarIdeDep.Location = New System.Drawing.Point(1125, 38)
        Me.btnSalvarIdeDep.Name = "btnSalvarIdeDep"
        Me.btnSalvarIdeDep.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarIdeDep.TabIndex = 5
        Me.btnSalvarIdeDep.UseVisualStyleBackColor = True
        '
        'DataGridIdeDep
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdeDep.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridIdeDep.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridIdeDep.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridIdeDep.Location = New System.Drawing.Point(8, 69)
        Me.DataGridIdeDep.Name = "DataGridIdeDep"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdeDep.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridIdeDep.Size = New System.Drawing.Size(1173, 378)
        Me.DataGridIdeDep.TabIndex = 6
        '
        'txtcpfDep
        '
        Me.txtcpfDep.Location = New System.Drawing.Point(8, 38)
        Me.txtcpfDep.MaxLength = 11
        Me.txtcpfDep.Name = "txtcpfDep"
        Me.txtcpfDep.Size = New System.Drawing.Size(121, 20)
        Me.txtcpfDep.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "CPF dependente"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(133, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(127, 13)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Relação de dependência"
        '
        'grpIdeBenef
        '
        Me.grpIdeBenef.Controls.Add(Me.lblnmBenef)
        Me.grpIdeBenef.Controls.Add(Me.txtIdeEvtAdic)
        Me.grpIdeBenef.Controls.Add(Me.Label97)
        Me.grpIdeBenef.Controls.Add(Me.txtcpfBenef)
        Me.grpIdeBenef.Controls.Add(Me.Label2)
        Me.grpIdeBenef.Location = New System.Drawing.Point(9, 6)
        Me.grpIdeBenef.Name = "grpIdeBenef"
        Me.grpIdeBenef.Size = New System.Drawing.Size(1186, 62)
        Me.grpIdeBenef.TabIndex = 9
        Me.grpIdeBenef.TabStop = False
        Me.grpIdeBenef.Text = "Identificação do beneficiário"
        '
        'lblnmBenef
        '
        Me.lblnmBenef.AutoSize = True
        Me.lblnmBenef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblnmBenef.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblnmBenef.Location = New System.Drawing.Point(136, 35)
        Me.lblnmBenef.Name = "lblnmBenef"
        Me.lblnmBenef.Size = New System.Drawing.Size(127, 13)
        Me.lblnmBenef.TabIndex = 1
        Me.lblnmBenef.Text = "Nome do beneficiário"
        '
        'txtIdeEvtAdic
        '
        Me.txtIdeEvtAdic.Location = New System.Drawing.Point(1059, 32)
        Me.txtIdeEvtAdic.MaxLength = 8
        Me.txtIdeEvtAdic.Name = "txtIdeEvtAdic"
        Me.txtIdeEvtAdic.Size = New System.Drawing.Size(121, 20)
        Me.txtIdeEvtAdic.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtIdeEvtAdic, resources.GetString("txtIdeEvtAdic.ToolTip"))
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(1056, 16)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(115, 13)
        Me.Label97.TabIndex = 39
        Me.Label97.Text = "Ident. evento adicional"
        '
        'txtcpfBenef
        '
        Me.txtcpfBenef.Location = New System.Drawing.Point(9, 32)
        Me.txtcpfBenef.MaxLength = 11
        Me.txtcpfBenef.Name = "txtcpfBenef"
        Me.txtcpfBenef.Size = New System.Drawing.Size(121, 20)
        Me.txtcpfBenef.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "CPF do beneficiário do pagamento"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TabControlIdePgto)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1203, 591)
        Me.TabPage4.TabIndex = 6
        Me.TabPage4.Text = "Identificação do rendimento"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabControlIdePgto
        '
        Me.TabControlIdePgto.Controls.Add(Me.TabPageIdePgto)
        Me.TabControlIdePgto.Controls.Add(Me.TabPageInfoPgto)
        Me.TabControlIdePgto.Location = New System.Drawing.Point(8, 6)
        Me.TabControlIdePgto.Name = "TabControlIdePgto"
        Me.TabControlIdePgto.SelectedIndex = 0
        Me.TabControlIdePgto.Size = New System.Drawing.Size(1187, 580)
        Me.TabControlIdePgto.TabIndex = 72
        '
        'TabPageIdePgto
        '
        Me.TabPageIdePgto.Controls.Add(Me.grpIdePgto)
        Me.TabPageIdePgto.Controls.Add(Me.grpInfoPgto)
        Me.TabPageIdePgto.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIdePgto.Name = "TabPageIdePgto"
        Me.TabPageIdePgto.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageIdePgto.Size = New System.Drawing.Size(1179, 554)
        Me.TabPageIdePgto.TabIndex = 0
        Me.TabPageIdePgto.Text = "Identificação do rendimento"
        Me.TabPageIdePgto.UseVisualStyleBackColor = True
        '
        'grpIdePgto
        '
        Me.grpIdePgto.Controls.Add(Me.Label41)
        Me.grpIdePgto.Controls.Add(Me.txtSequencial_idePgto)
        Me.grpIdePgto.Controls.Add(Me.cmbnatRend)
        Me.grpIdePgto.Controls.Add(Me.btnNovoIdePgto)
        Me.grpIdePgto.Controls.Add(Me.btnExcluirIdePgto)
        Me.grpIdePgto.Controls.Add(Me.btnSalvarIdePgto)
        Me.grpIdePgto.Controls.Add(Me.DataGridIdePgto)
        Me.grpIdePgto.Controls.Add(Me.txtobserv)
        Me.grpIdePgto.Controls.Add(Me.Label17)
        Me.grpIdePgto.Controls.Add(Me.Label4)
        Me.grpIdePgto.Location = New System.Drawing.Point(6, 6)
        Me.grpIdePgto.Name = "grpIdePgto"
        Me.grpIdePgto.Size = New System.Drawing.Size(1167, 217)
        Me.grpIdePgto.TabIndex = 72
        Me.grpIdePgto.TabStop = False
        Me.grpIdePgto.Text = "Identificação do rendimento"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(930, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(189, 13)
        Me.Label41.TabIndex = 49
        Me.Label41.Text = "Sequencial idePgto selecionado"
        Me.Label41.Visible = False
        '
        'txtSequencial_idePgto
        '
        Me.txtSequencial_idePgto.Location = New System.Drawing.Point(1125, 12)
        Me.txtSequencial_idePgto.MaxLength = 15
        Me.txtSequencial_idePgto.Name = "txtSequencial_idePgto"
        Me.txtSequencial_idePgto.Size = New System.Drawing.Size(36, 20)
        Me.txtSequencial_idePgto.TabIndex = 48
        Me.txtSequencial_idePgto.Visible = False
        '
        'cmbnatRend
        '
        Me.cmbnatRend.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbnatRend.DropDownWidth = 130
        Me.cmbnatRend.FormattingEnabled = True
        Me.cmbnatRend.Location = New System.Drawing.Point(9, 38)
        Me.cmbnatRend.Name = "cmbnatRend"
        Me.cmbnatRend.Size = New System.Drawing.Size(754, 21)
        Me.cmbnatRend.TabIndex = 0
        '
        'btnNovoIdePgto
        '
        Me.btnNovoIdePgto.Image = My.Resources.Resources.NewDocumentHS
        Me.btnNovoIdePgto.Location = New System.Drawing.Point(1074, 38)
        Me.btnNovoIdePgto.Name = "btnNovoIdePgto"
        Me.btnNovoIdePgto.Size = New System.Drawing.Size(25, 25)
        Me.btnNovoIdePgto.TabIndex = 2
        Me.btnNovoIdePgto.UseVisualStyleBackColor = True
        '
        'btnExcluirIdePgto
        '
        Me.btnExcluirIdePgto.Image = My.Resources.Resources.DeleteHS
        Me.btnExcluirIdePgto.Location = New System.Drawing.Point(1136, 38)
        Me.btnExcluirIdePgto.Name = "btnExcluirIdePgto"
        Me.btnExcluirIdePgto.Size = New System.Drawing.Size(25, 25)
        Me.btnExcluirIdePgto.TabIndex = 4
        Me.btnExcluirIdePgto.UseVisualStyleBackColor = True
        '
        'btnSalvarIdePgto
        '
        Me.btnSalvarIdePgto.Image = My.Resources.Resources.saveHS
        Me.btnSalvarIdePgto.Location = New System.Drawing.Point(1105, 38)
        Me.btnSalvarIdePgto.Name = "btnSalvarIdePgto"
        Me.btnSalvarIdePgto.Size = New System.Drawing.Size(25, 25)
        Me.btnSalvarIdePgto.TabIndex = 3
        Me.btnSalvarIdePgto.UseVisualStyleBackColor = True
        '
        'DataGridIdePgto
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdePgto.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridIdePgto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
