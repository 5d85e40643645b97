<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTelriLor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTelriLor))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BarraStatus = New System.Windows.Forms.StatusStrip
        Me.lblWorkstation = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblIPInterno = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblUsuario = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblVersao = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.mnuArquivos = New System.Windows.Forms.ToolStripMenuItem
        Me.btnProdutividadeCAT = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSair = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGestaoMatrizImpostos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuManutencaoMatrizTIPI2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuManutencaoMatrizReferenciais = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTAG = New System.Windows.Forms.ToolStripMenuItem
        Me.btnEscalarReferencias000_001 = New System.Windows.Forms.ToolStripMenuItem
        Me.btnExplorarReferenciais = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuManutencaoMatrizFederal = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuManutencaoMatrizSefaz = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuManutencaoMatrizSefazLote = New System.Windows.Forms.ToolStripMenuItem
        Me.btnManutAliqICMSValidas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuGestaoProtocolos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProtocolos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProtocolosUFs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProtocolosReferenciaias = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAssociarReferenciaisUFs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.CadastroGeralDeProtocolosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CadastroGeralDeProtocolosToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.CadastroCenáriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CadastroCenariosIPIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CadastroCenariosPISCOFINSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametrosCenáriosToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator
        Me.ParametrosCenariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator
        Me.ConsultasDeGestãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnufrmMatrizConsultaRefxUFs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnufrmMatrizConsultaLOG = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.btnReferenciaisSemUF = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator
        Me.btnPautaTemporaria = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNotificacoes = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator
        Me.MnuManutencaoSegmentos = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGestaoColecao = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtribuicoesReferenciais = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtribuicoesReferenciais2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.ConsultaGeralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.btnGestaoMudanca = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCadastrarFLV = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCadastrarEANITworks = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAlertas = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSolicitacoes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAtendimentoSolicitacao3 = New System.Windows.Forms.ToolStripMenuItem
        Me.sepGerarComparativoCadastroCliente = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGerarComparativoCadastroCliente = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuImpostoCerto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImpostoCertoSolicitacao = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTrialContabilidade = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuTORROREXSolicitacoesImposto = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.BarraStatus.SuspendLayout()
        Me.MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'BarraStatus
        '
        Me.BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblWorkstation, Me.lblIPInterno, Me.lblUsuario, Me.lblVersao})
        Me.BarraStatus.Location = New System.Drawing.Point(0, 535)
        Me.BarraStatus.Name = "BarraStatus"
        Me.BarraStatus.Size = New System.Drawing.Size(1161, 24)
        Me.BarraStatus.TabIndex = 28
        Me.BarraStatus.Text = "StatusStrip1"
        '
        'lblWorkstation
        '
        Me.lblWorkstation.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblWorkstation.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblWorkstation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblWorkstation.Name = "lblWorkstation"
        Me.lblWorkstation.Size = New System.Drawing.Size(88, 19)
        Me.lblWorkstation.Text = "lblWorkstation"
        '
        'lblIPInterno
        '
        Me.lblIPInterno.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblIPInterno.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblIPInterno.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblIPInterno.Name = "lblIPInterno"
        Me.lblIPInterno.Size = New System.Drawing.Size(72, 19)
        Me.lblIPInterno.Text = "lblIPInterno"
        '
        'lblUsuario
        '
        Me.lblUsuario.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblUsuario.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblUsuario.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(64, 19)
        Me.lblUsuario.Text = "lblUsuario"
        '
        'lblVersao
        '
        Me.lblVersao.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.lblVersao.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.lblVersao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(58, 19)
        Me.lblVersao.Text = "lblVersao"
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuArquivos, Me.mnuGestaoMatrizImpostos, Me.mnuGestaoColecao, Me.mnuSolicitacoes})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1161, 24)
        Me.MenuStrip.TabIndex = 30
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuArquivos
        '
        Me.mnuArquivos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnProdutividadeCAT, Me.ToolStripMenuItem1, Me.mnuSair})
        Me.mnuArquivos.Name = "mnuArquivos"
        Me.mnuArquivos.Size = New System.Drawing.Size(66, 20)
        Me.mnuArquivos.Text = "&Arquivos"
        '
        'btnProdutividadeCAT
        '
        Me.btnProdutividadeCAT.Name = "btnProdutividadeCAT"
        Me.btnProdutividadeCAT.Size = New System.Drawing.Size(187, 22)
        Me.btnProdutividadeCAT.Text = "Produtividade Equipe"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(184, 6)
        '
        'mnuSair
        '
        Me.mnuSair.Image = My.Resources.Resources.sair
        Me.mnuSair.Name = "mnuSair"
        Me.mnuSair.Size = New System.Drawing.Size(187, 22)
        Me.mnuSair.Text = "&Sair"
        '
        'mnuGestaoMatrizImpostos
        '
        Me.mnuGestaoMatrizImpostos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuManutencaoMatrizTIPI2, Me.ToolStripSeparator1, Me.mnuManutencaoMatrizReferenciais, Me.mnuTAG, Me.btnEscalarReferencias000_001, Me.btnExplorarReferenciais, Me.ToolStripSeparator2, Me.mnuManutencaoMatrizFederal, Me.ToolStripMenuItem13, Me.mnuManutencaoMatrizSefaz, Me.mnuManutencaoMatrizSefazLote, Me.btnManutAliqICMSValidas, Me.ToolStripMenuItem14, Me.MnuGestaoProtocolos, Me.ToolStripSeparator5, Me.ToolStripMenuItem3, Me.ToolStripMenuItem16, Me.ConsultasDeGestãoToolStripMenuItem, Me.ToolStripMenuItem15, Me.btnPautaTemporaria, Me.ToolStripSeparator6, Me.mnuNotificacoes, Me.ToolStripMenuItem21, Me.MnuManutencaoSegmentos})
        Me.mnuGestaoMatrizImpostos.Name = "mnuGestaoMatrizImpostos"
        Me.mnuGestaoMatrizImpostos.Size = New System.Drawing.Size(159, 20)
        Me.mnuGestaoMatrizImpostos.Text = "Gestão da Matriz &Impostos"
        '
        'mnuManutencaoMatrizTIPI2
        '
        Me.mnuManutencaoMatrizTIPI2.Name = "mnuManutencaoMatrizTIPI2"
        Me.mnuManutencaoMatrizTIPI2.Size = New System.Drawing.Size(371, 22)
        Me.mnuManutencaoMatrizTIPI2.Text = "Manutenção Tabela TIPI (Matriz de NCMs)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(368, 6)
        '
        'mnuManutencaoMatrizReferenciais
        '
        Me.mnuManutencaoMatrizReferenciais.Image = My.Resources.Resources.AddTableHS
        Me.mnuManutencaoMatrizReferenciais.Name = "mnuManutencaoMatrizReferenciais"
        Me.mnuManutencaoMatrizReferenciais.Size = New System.Drawing.Size(371, 22)
        Me.mnuManutencaoMatrizReferenciais.Text = "Manutenção Matriz Referenciais"
        '
        'mnuTAG
        '
        Me.mnuTAG.Image = My.Resources.Resources.AddTableHS
        Me.mnuTAG.Name = "mnuTAG"
        Me.mnuTAG.Size = New System.Drawing.Size(371, 22)
        Me.mnuTAG.Text = "Manutenção Tabela de TAGs"
        '
        'btnEscalarReferencias000_001
        '
        Me.btnEscalarReferencias000_001.Name = "btnEscalarReferencias000_001"
        Me.btnEscalarReferencias000_001.Size = New System.Drawing.Size(371, 22)
        Me.btnEscalarReferencias000_001.Text = "Renomear Referenciais"
        '
        'btnExplorarReferenciais
        '
        Me.btnExplorarReferenciais.Name = "btnExplorarReferenciais"
        Me.btnExplorarReferenciais.Size = New System.Drawing.Size(371, 22)
        Me.btnExplorarReferenciais.Text = "Explorar Referenciais"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(368, 6)
        '
        'mnuManutencaoMatrizFederal
        '
        Me.mnuManutencaoMatrizFederal.Image = My.Resources.Resources.AddTableHS
        Me.mnuManutencaoMatrizFederal.Name = "mnuManutencaoMatrizFederal"
        Me.mnuManutencaoMatrizFederal.Size = New System.Drawing.Size(371, 22)
        Me.mnuManutencaoMatrizFederal.Text = "Manutenção Matriz Impostos Federais"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(368, 6)
        '
        'mnuManutencaoMatrizSefaz
        '
        Me.mnuManutencaoMatrizSefaz.Image = My.Resources.Resources.AddTableHS
        Me.mnuManutencaoMatrizSefaz.Name = "mnuManutencaoMatrizSefaz"
        Me.mnuManutencaoMatrizSefaz.Size = New System.Drawing.Size(371, 22)
        Me.mnuManutencaoMatrizSefaz.Text = "Manutenção Matriz Impostos Sefaz"
        '
        'mnuManutencaoMatrizSefazLote
        '
        Me.mnuManutencaoMatrizSefazLote.Image = My.Resources.Resources.AddTableHS
        Me.mnuManutencaoMatrizSefazLote.Name = "mnuManutencaoMatrizSefazLote"
        Me.mnuManutencaoMatrizSefazLote.Size = New System.Drawing.Size(371, 22)
        Me.mnuManutencaoMatrizSefazLote.Text = "Manutenção Matriz Impostos Sefaz - em LOTE"
        '
        'btnManutAliqICMSValidas
        '
        Me.btnManutAliqICMSValidas.Image = My.Resources.Resources.AddTableHS
        Me.btnManutAliqICMSValidas.Name = "btnManutAliqICMSValidas"
        Me.btnManutAliqICMSValidas.Size = New System.Drawing.Size(371, 22)
        Me.btnManutAliqICMSValidas.Text = "Manutenção Matriz de Aliquotas ICMS Validas das UFs"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(368, 6)
        '
        'MnuGestaoProtocolos
        '
        Me.MnuGestaoProtocolos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProtocolos, Me.mnuProtocolosUFs, Me.mnuProtocolosReferenciaias, Me.mnuAssociarReferenciaisUFs, Me.ToolStripSeparator4, Me.CadastroGeralDeProtocolosToolStripMenuItem, Me.CadastroGeralDeProtocolosToolStripMenuItem2})
        Me.MnuGestaoProtocolos.Name = "MnuGestaoProtocolos"
        Me.MnuGestaoProtocolos.Size = New System.Drawing.Size(371, 22)
        Me.MnuGestaoProtocolos.Text = "Manutenção Protocolos"
        '
        'mnuProtocolos
        '
        Me.mnuProtocolos.Name = "mnuProtocolos"
        Me.mnuProtocolos.Size = New System.Drawing.Size(283, 22)
        Me.mnuProtocolos.Text = "Cadastro de Protocolos"
        '
        'mnuProtocolosUFs
        '
        Me.mnuProtocolosUFs.Name = "mnuProtocolosUFs"
        Me.mnuProtocolosUFs.Size = New System.Drawing.Size(283, 22)
        Me.mnuProtocolosUFs.Text = "Cadastro de UFs ref. Protocolos"
        '
        'mnuProtocolosReferenciaias
        '
        Me.mnuProtocolosReferenciaias.Name = "mnuProtocolosReferenciaias"
        Me.mnuProtocolosReferenciaias.Size = New System.Drawing.Size(283, 22)
        Me.mnuProtocolosReferenciaias.Text = "Cadastro de Referenciais ref. Protocolos"
        '
        'mnuAssociarReferenciaisUFs
        '
        Me.mnuAssociarReferenciaisUFs.Name = "mnuAssociarReferenciaisUFs"
        Me.mnuAssociarReferenciaisUFs.Size = New System.Drawing.Size(283, 22)
        Me.mnuAssociarReferenciaisUFs.Text = "Protocolos - Associar Referencias a UFs"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(280, 6)
        '
        'CadastroGeralDeProtocolosToolStripMenuItem
        '
        Me.CadastroGeralDeProtocolosToolStripMenuItem.Name = "CadastroGeralDeProtocolosToolStripMenuItem"
        Me.CadastroGeralDeProtocolosToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.CadastroGeralDeProtocolosToolStripMenuItem.Text = "Cadastro Geral de Protocolos"
        '
        'CadastroGeralDeProtocolosToolStripMenuItem2
        '
        Me.CadastroGeralDeProtocolosToolStripMenuItem2.Name = "CadastroGeralDeProtocolosToolStripMenuItem2"
        Me.CadastroGeralDeProtocolosToolStripMenuItem2.Size = New System.Drawing.Size(283, 22)
        Me.CadastroGeralDeProtocolosToolStripMenuItem2.Text = "Cadastro Geral de Protocolos - Novo"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(368, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CadastroCenáriosToolStripMenuItem, Me.CadastroCenariosIPIToolStripMenuItem, Me.CadastroCenariosPISCOFINSToolStripMenuItem, Me.ParametrosCenáriosToolStripMenuItem, Me.ParametrosCenariosToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(371, 22)
        Me.ToolStripMenuItem3.Text = "Manutenção Cenários"
        '
        'CadastroCenáriosToolStripMenuItem
        '
        Me.CadastroCenáriosToolStripMenuItem.Name = "CadastroCenáriosToolStripMenuItem"
        Me.CadastroCenáriosToolStripMenuItem.ShowShortcutKeys = False
        Me.CadastroCenáriosToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.CadastroCenáriosToolStripMenuItem.Text = "Cadastro de Cenários ICMS"
        '
        'CadastroCenariosIPIToolStripMenuItem
        '
        Me.CadastroCenariosIPIToolStripMenuItem.Name = "CadastroCenariosIPIToolStripMenuItem"
        Me.CadastroCenariosIPIToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.CadastroCenariosIPIToolStripMenuItem.Text = "Cadastro de Cenários IPI"
        '
        'CadastroCenariosPISCOFINSToolStripMenuItem
        '
        Me.CadastroCenariosPISCOFINSToolStripMenuItem.Name = "CadastroCenariosPISCOFINSToolStripMenuItem"
        Me.CadastroCenariosPISCOFINSToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.CadastroCenariosPISCOFINSToolStripMenuItem.Text = "Cadastro de Cenários PIS/COFINS"
        '
        'ParametrosCenáriosToolStripMenuItem
        '
        Me.ParametrosCenáriosToolStripMenuItem.Name = "ParametrosCenáriosToolStripMenuItem"
        Me.ParametrosCenáriosToolStripMenuItem.Size = New System.Drawing.Size(248, 6)
        '
        'ParametrosCenariosToolStripMenuItem
        '
        Me.ParametrosCenariosToolStripMenuItem.Name = "ParametrosCenariosToolStripMenuItem"
        Me.ParametrosCenariosToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.ParametrosCenariosToolStripMenuItem.Text = "Cadastro de Parâmetros"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(368, 6)
        '
        'ConsultasDeGestãoToolStripMenuItem
        '
        Me.ConsultasDeGestãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnufrmMatrizConsultaRefxUFs, Me.mnufrmMatrizConsultaLOG, Me.ToolStripMenuItem6, Me.btnReferenciaisSemUF})
        Me.ConsultasDeGestãoToolStripMenuItem.Name = "ConsultasDeGestãoToolStripMenuItem"
        Me.ConsultasDeGestãoToolStripMenuItem.Size = New System.Drawing.Size(371, 22)
        Me.ConsultasDeGestãoToolStripMenuItem.Text = "Consultas de Gestão"
        '
        'mnufrmMatrizConsultaRefxUFs
        '
        Me.mnufrmMatrizConsultaRefxUFs.Image = My.Resources.Resources.AddTableHS
        Me.mnufrmMatrizConsultaRefxUFs.Name = "mnufrmMatrizConsultaRefxUFs"
        Me.mnufrmMatrizConsultaRefxUFs.Size = New System.Drawing.Size(410, 22)
        Me.mnufrmMatrizConsultaRefxUFs.Text = "Consultar Referenciais Inexistentes a UFs"
        '
        'mnufrmMatrizConsultaLOG
        '
        Me.mnufrmMatrizConsultaLOG.Image = My.Resources.Resources.AddTableHS
        Me.mnufrmMatrizConsultaLOG.Name = "mnufrmMatrizConsultaLOG"
        Me.mnufrmMatrizConsultaLOG.Size = New System.Drawing.Size(410, 22)
        Me.mnufrmMatrizConsultaLOG.Text = "Consultar Log de Alteração da Matriz de Impostos Federal/Sefaz"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(407, 6)
        '
        'btnReferenciaisSemUF
        '
        Me.btnReferenciaisSemUF.Name = "btnReferenciaisSemUF"
        Me.btnReferenciaisSemUF.Size = New System.Drawing.Size(410, 22)
        Me.btnReferenciaisSemUF.Text = "Referenciais no Cadastro de Clientes com UF Inexistente"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(368, 6)
        '
        'btnPautaTemporaria
        '
        Me.btnPautaTemporaria.Name = "btnPautaTemporaria"
        Me.btnPautaTemporaria.Size = New System.Drawing.Size(371, 22)
        Me.btnPautaTemporaria.Text = "Tabela Pauta Universal"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(368, 6)
        '
        'mnuNotificacoes
        '
        Me.mnuNotificacoes.Name = "mnuNotificacoes"
        Me.mnuNotificacoes.Size = New System.Drawing.Size(371, 22)
        Me.mnuNotificacoes.Text = "Manutenção de Notificações && Mensagens aos Usuários"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(368, 6)
        '
        'MnuManutencaoSegmentos
        '
        Me.MnuManutencaoSegmentos.Name = "MnuManutencaoSegmentos"
        Me.MnuManutencaoSegmentos.Size = New System.Drawing.Size(371, 22)
        Me.MnuManutencaoSegmentos.Text = "Manutenção Matriz Segmento"
        '
        'mnuGestaoColecao
        '
        Me.mnuGestaoColecao.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAtribuicoesReferenciais, Me.mnuAtribuicoesReferenciais2, Me.ToolStripMenuItem10, Me.ConsultaGeralToolStripMenuItem, Me.ToolStripMenuItem9, Me.btnGestaoMudanca, Me.ToolStripMenuItem4, Me.mnuCadastrarFLV, Me.mnuCadastrarEANITworks, Me.ToolStripMenuItem5, Me.btnAlertas})
        Me.mnuGestaoColecao.Name = "mnuGestaoColecao"
        Me.mnuGestaoColecao.Size = New System.Drawing.Size(117, 20)
        Me.mnuGestaoColecao.Text = "Gestão da Coleção"
        '
        'mnuAtribuicoesReferenciais
        '
        Me.mnuAtribuicoesReferenciais.Name = "mnuAtribuicoesReferenciais"
        Me.mnuAtribuicoesReferenciais.Size = New System.Drawing.Size(282, 22)
        Me.mnuAtribuicoesReferenciais.Text = "Atribuições de Referenciais"
        '
        'mnuAtribuicoesReferenciais2
        '
        Me.mnuAtribuicoesReferenciais2.Name = "mnuAtribuicoesReferenciais2"
        Me.mnuAtribuicoesReferenciais2.Size = New System.Drawing.Size(282, 22)
        Me.mnuAtribuicoesReferenciais2.Text = "Atribuições de Referenciais -  VERSÃO 2"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(279, 6)
        '
        'ConsultaGeralToolStripMenuItem
        '
        Me.ConsultaGeralToolStripMenuItem.Name = "ConsultaGeralToolStripMenuItem"
        Me.ConsultaGeralToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.ConsultaGeralToolStripMenuItem.Text = "Consulta Geral da Coleção"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(279, 6)
        '
        'btnGestaoMudanca
        '
        Me.btnGestaoMudanca.Name = "btnGestaoMudanca"
        Me.btnGestaoMudanca.Size = New System.Drawing.Size(282, 22)
        Me.btnGestaoMudanca.Text = "Gestão de Mudança"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(279, 6)
        '
        'mnuCadastrarFLV
        '
        Me.mnuCadastrarFLV.Name = "mnuCadastrarFLV"
        Me.mnuCadastrarFLV.Size = New System.Drawing.Size(282, 22)
        Me.mnuCadastrarFLV.Text = "Cadastrar FLV"
        '
        'mnuCadastrarEANITworks
        '
        Me.mnuCadastrarEANITworks.Name = "mnuCadastrarEANITworks"
        Me.mnuCadastrarEANITworks.Size = New System.Drawing.Size(282, 22)
        Me.mnuCadastrarEANITworks.Text = "Cadastrar Produtos EAN ITWorks"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(279, 6)
        '
        'btnAlertas
        '
        Me.btnAlertas.Name = "btnAlertas"
        Me.btnAlertas.Size = New System.Drawing.Size(282, 22)
        Me.btnAlertas.Text = "ALERTAS"
        '
        'mnuSolicitacoes
        '
        Me.mnuSolicitacoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAtendimentoSolicitacao3, Me.sepGerarComparativoCadastroCliente, Me.mnuGerarComparativoCadastroCliente, Me.ToolStripMenuItem12, Me.mnuImpostoCerto, Me.ToolStripSeparator3, Me.MnuTORROREXSolicitacoesImposto})
        Me.mnuSolicitacoes.Name = "mnuSolicitacoes"
        Me.mnuSolicitacoes.Size = New System.Drawing.Size(81, 20)
        Me.mnuSolicitacoes.Text = "Solicitações"
        '
        'mnuAtendimentoSolicitacao3
        '
        Me.mnuAtendimentoSolicitacao3.Name = "mnuAtendimentoSolicitacao3"
        Me.mnuAtendimentoSolicitacao3.Size = New System.Drawing.Size(368, 22)
        Me.mnuAtendimentoSolicitacao3.Text = "Solicitação dos Clientes - VERSAO 3"
        '
        'sepGerarComparativoCadastroCliente
        '
        Me.sepGerarComparativoCadastroCliente.Name = "sepGerarComparativoCadastroCliente"
        Me.sepGerarComparativoCadastroCliente.Size = New System.Drawing.Size(365, 6)
        '
        'mnuGerarComparativoCadastroCliente
        '
        Me.mnuGerarComparativoCadastroCliente.Image = My.Resources.Resources.PrintHS
        Me.mnuGerarComparativoCadastroCliente.Name = "mnuGerarComparativoCadastroCliente"
        Me.mnuGerarComparativoCadastroCliente.Size = New System.Drawing.Size(368, 22)
        Me.mnuGerarComparativoCadastroCliente.Text = "Gerar Comparativo Cadastro Cliente Original x Revisado"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(365, 6)
        '
        'mnuImpostoCerto
        '
        Me.mnuImpostoCerto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImpostoCertoSolicitacao, Me.ToolStripMenuItem20, Me.mnuTrialContabilidade})
        Me.mnuImpostoCerto.Name = "mnuImpostoCerto"
        Me.mnuImpostoCerto.Size = New System.Drawing.Size(368, 22)
        Me.mnuImpostoCerto.Text = "Imposto Certo"
        '
        'mnuImpostoCertoSolicitacao
        '
        Me.mnuImpostoCertoSolicitacao.Name = "mnuImpostoCertoSolicitacao"
        Me.mnuImpostoCertoSolicitacao.Size = New System.Drawing.Size(264, 22)
        Me.mnuImpostoCertoSolicitacao.Text = "Solicitações Digitadas pelos Clientes"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(261, 6)
        '
        'mnuTrialContabilidade
        '
        Me.mnuTrialContabilidade.Name = "mnuTrialContabilidade"
        Me.mnuTrialContabilidade.Size = New System.Drawing.Size(264, 22)
        Me.mnuTrialContabilidade.Text = "Trial Contabilidade"
        '
        'MnuTORROREXSolicitacoesImposto
        '
        Me.MnuTORROREXSolicitacoesImposto.Name = "MnuTORROREXSolicitacoesImposto"
        Me.MnuTORROREXSolicitacoesImposto.Size = New System.Drawing.Size(368, 22)
        Me.MnuTORROREXSolicitacoesImposto.Text = "Solicitações do ImpostoGrama e ImpostoCerto"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(365, 6)
        '
        'frmTelriLor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1161, 559)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.BarraStatus)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmTelriLor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor.NET) - Menu Principal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.BarraStatus.ResumeLayout(False)
        Me.BarraStatus.PerformLayout()
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BarraStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lblWorkstation As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblIPInterno As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblVersao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuArquivos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSair As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGestaoColecao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAtribuicoesReferenciais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSolicitacoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGestaoMatrizImpostos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTAG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGestaoMudanca As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sepGerarComparativoCadastroCliente As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnEscalarReferencias000_001 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCadastrarEANITworks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConsultaGeralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuManutencaoMatrizReferenciais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManutencaoMatrizFederal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManutencaoMatrizSefaz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGerarComparativoCadastroCliente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuManutencaoMatrizSefazLote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCadastrarFLV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConsultasDeGestãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrmMatrizConsultaLOG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnReferenciaisSemUF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnManutAliqICMSValidas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManutencaoMatrizTIPI2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPautaTemporaria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuGestaoProtocolos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProtocolos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProtocolosUFs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProtocolosReferenciaias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAssociarReferenciaisUFs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAlertas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExplorarReferenciais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImpostoCerto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImpostoCertoSolicitacao As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTrialContabilidade As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNotificacoes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CadastroGeralDeProtocolosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastroCenáriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnufrmMatrizConsultaRefxUFs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametrosCenáriosToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ParametrosCenariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastroCenariosPISCOFINSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastroCenariosIPIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAtendimentoSolicitacao3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnProdutividadeCAT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuManutencaoSegmentos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAtribuicoesReferenciais2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastroGeralDeProtocolosToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuTORROREXSolicitacoesImposto As System.Windows.Forms.ToolStripMenuItem

End Class
