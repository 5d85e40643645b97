Partial Class frmMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnFecharConsultaCaixaEntrada As System.Windows.Forms.Button
    Friend WithEvents btnOKCaixaEntrada As System.Windows.Forms.Button
    Friend WithEvents txtCaixaEntrada As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView

    Friend WithEvents lblServidorValidacao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblDataHoraUltimoPacoteSetupAtualizacao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnCentralizador As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCentralizador As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnListagemNFE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMensagemCaixaBloqueada As System.Windows.Forms.ToolStripStatusLabel

    Friend WithEvents sepSecurityManager As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSecurityManagerTemplate As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuConversaoSintegra As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuNF1Digitar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnConsultarCadEmitente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuParametrosContabeisE111 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCodAjuste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuParametrosContabeis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnParametrosCFOP As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents btnParametroContabilE111 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnParametroContabilPIS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnParametroContabilCOFINS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegrasCST As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSATNFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSATRecebido As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnVisaoSituacionalSAT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnListagemSAT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnParametroContabilServicos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCodAjusteC197 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnParametroContabilC197 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNFRecebidaNFC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPostosDeCombustiveis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1320_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu1310_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGerarLMC_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBombas_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBicos_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu1600_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTurboSPED As System.Windows.Forms.ToolStripMenuItem
End Class
