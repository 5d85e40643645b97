Partial Class frm02
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label191 As System.Windows.Forms.Label
    Friend WithEvents tabCodAjuste5 As System.Windows.Forms.TabPage
    Friend WithEvents dtgLogCodAjuste5 As System.Windows.Forms.DataGridView
    Friend WithEvents chkBasePisCofinsXMLSaidas As System.Windows.Forms.CheckBox
    Friend WithEvents txtDataAberturaCNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents gpBlocoK As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTipoLeiauteK010 As System.Windows.Forms.ComboBox
    Friend WithEvents Label197 As System.Windows.Forms.Label
    Friend WithEvents txtDataBaixaCNPJ As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents txtDeduzirICMSdePisConfins_VigenciaInicialEntradas As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDeduzirICMSdePisConfins_VigenciaFinalEntradas As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label198 As System.Windows.Forms.Label
    Friend WithEvents btnAjudaVigenciaExclusaoICMSBasePisCofinsEntradas As System.Windows.Forms.Button
    Friend WithEvents pnlAjudaVigenciaExclusaoICMSBasePisCofinsEntradas As System.Windows.Forms.Panel
    Friend WithEvents Label200 As System.Windows.Forms.Label
    Friend WithEvents btnAssocciaNFC As System.Windows.Forms.ToolStripButton
    Friend WithEvents RDDeduzirICMSdePisConfinsNFEEntradasXML As System.Windows.Forms.RadioButton
    Friend WithEvents RDDeduzirICMSdePisConfinsNFEEntradasEscriturado As System.Windows.Forms.RadioButton
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents cmbNatRendPadraoR4080 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents ckbIntervencaoTamanhoIEParticipanteDivergenteUF As System.Windows.Forms.CheckBox
    Friend WithEvents ckbIntervencaoIEParticipanteDivergeIEXML As System.Windows.Forms.CheckBox
    Friend WithEvents ckbIntervencaoAtividadeEmBranco As System.Windows.Forms.CheckBox
    Friend WithEvents chkIntervencaoValorContabilDiferente As System.Windows.Forms.CheckBox
    Friend WithEvents chkIntervencaoCFOPTipoItem As System.Windows.Forms.CheckBox
    Friend WithEvents chkIntervencaoCSTProduto As System.Windows.Forms.CheckBox
    Friend WithEvents chkIntervencaoCFOPTipoItemSaida As System.Windows.Forms.CheckBox
    Friend WithEvents chkflagGeraNCM_Branco_TipoItemUsoConsumo As System.Windows.Forms.CheckBox
End Class
