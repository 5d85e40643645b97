Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports RaldaTor.frmContador
Imports RaldaTor.frmMenu
Imports System.Net.Mail
Imports System.Text
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Xml.XPath
Imports System.Math

Partial Public Class frm02
    Inherits System.Windows.Forms.Form

#Region "INITIALIZE"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm02))
        Me.GroupBox6.Controls.Add(Me.chkIgnorarSPEDSefaz)
        Me.GroupBox6.Controls.Add(Me.cmbPerfil)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 84)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(461, 486)
        Me.GroupBox6.TabIndex = 110
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "SEFAZ"
        '
        'chkApuracaoCentralizada
        '
        Me.chkApuracaoCentralizada.AutoSize = True
        Me.chkApuracaoCentralizada.Location = New System.Drawing.Point(12, 242)
        Me.chkApuracaoCentralizada.Name = "chkApuracaoCentralizada"
        Me.chkApuracaoCentralizada.Size = New System.Drawing.Size(133, 17)
        Me.chkApuracaoCentralizada.TabIndex = 159
        Me.chkApuracaoCentralizada.Text = "Apuração Centralizada"
        Me.chkApuracaoCentralizada.UseVisualStyleBackColor = True
        '
        'gpRegimeEspecialICMS
        '
        Me.gpRegimeEspecialICMS.Controls.Add(Me.btnHELP_RegimeEspecialICMS)
        Me.gpRegimeEspecialICMS.Controls.Add(Me.chkRegimeEspecialICMSDePara)
        Me.gpRegimeEspecialICMS.Controls.Add(Me.chkRegimeEspecialICMS)
        Me.gpRegimeEspecialICMS.Location = New System.Drawing.Point(6, 96)
        Me.gpRegimeEspecialICMS.Name = "gpRegimeEspecialICMS"
        Me.gpRegimeEspecialICMS.Size = New System.Drawing.Size(426, 37)
        Me.gpRegimeEspecialICMS.TabIndex = 158
        Me.gpRegimeEspecialICMS.TabStop = False
        Me.gpRegimeEspecialICMS.Text = "Regra Regime Especial (3,20% ou 3,69% Débitos)"
        '
        'btnHELP_RegimeEspecialICMS
        '
        Me.btnHELP_RegimeEspecialICMS.Image = My.Resources.Resources.Help
        Me.btnHELP_RegimeEspecialICMS.Location = New System.Drawing.Point(134, 13)
        Me.btnHELP_RegimeEspecialICMS.Name = "btnHELP_RegimeEspecialICMS"
        Me.btnHELP_RegimeEspecialICMS.Size = New System.Drawing.Size(20, 20)
        Me.btnHELP_RegimeEspecialICMS.TabIndex = 81
        Me.btnHELP_RegimeEspecialICMS.UseVisualStyleBackColor = True
        '
        'chkRegimeEspecialICMSDePara
        '
        Me.chkRegimeEspecialICMSDePara.AutoSize = True
        Me.chkRegimeEspecialICMSDePara.Checked = True
        Me.chkRegimeEspecialICMSDePara.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegimeEspecialICMSDePara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRegimeEspecialICMSDePara.Location = New System.Drawing.Point(204, 16)
        Me.chkRegimeEspecialICMSDePara.Name = "chkRegimeEspecialICMSDePara"
        Me.chkRegimeEspecialICMSDePara.Size = New System.Drawing.Size(191, 17)
        Me.chkRegimeEspecialICMSDePara.TabIndex = 80
        Me.chkRegimeEspecialICMSDePara.Text = "Regime ICMS Com Regra De/Para"
        Me.chkRegimeEspecialICMSDePara.UseVisualStyleBackColor = True
        '
        'chkRegimeEspecialICMS
        '
        Me.chkRegimeEspecialICMS.AutoSize = True
        Me.chkRegimeEspecialICMS.Checked = True
        Me.chkRegimeEspecialICMS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegimeEspecialICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRegimeEspecialICMS.Location = New System.Drawing.Point(16, 16)
        Me.chkRegimeEspecialICMS.Name = "chkRegimeEspecialICMS"
        Me.chkRegimeEspecialICMS.Size = New System.Drawing.Size(91, 17)
        Me.chkRegimeEspecialICMS.TabIndex = 79
        Me.chkRegimeEspecialICMS.Text = "Regime ICMS"
        Me.chkRegimeEspecialICMS.UseVisualStyleBackColor = True
        '
        'chkProdInsConsICMS
        '
        Me.chkProdInsConsICMS.AutoSize = True
        Me.chkProdInsConsICMS.Location = New System.Drawing.Point(12, 178)
        Me.chkProdInsConsICMS.Name = "chkProdInsConsICMS"
        Me.chkProdInsConsICMS.Size = New System.Drawing.Size(258, 17)
        Me.chkProdInsConsICMS.TabIndex = 157
        Me.chkProdInsConsICMS.Text = "Produto Insumo / Consumo com Crédito de ICMS"
        Me.chkProdInsConsICMS.UseVisualStyleBackColor = True
        '
        'chkLiminarEnergia
        '
        Me.chkLiminarEnergia.AutoSize = True
        Me.chkLiminarEnergia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLiminarEnergia.Location = New System.Drawing.Point(13, 414)
        Me.chkLiminarEnergia.Name = "chkLiminarEnergia"
        Me.chkLiminarEnergia.Size = New System.Drawing.Size(206, 17)
        Me.chkLiminarEnergia.TabIndex = 156
        Me.chkLiminarEnergia.Text = "Liminar Energia Elétrica (notas mod. 6)"
        Me.chkLiminarEnergia.UseVisualStyleBackColor = True
        '
        'chkAjusteUnidC220
        '
        Me.chkAjusteUnidC220.AutoSize = True
        Me.chkAjusteUnidC220.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAjusteUnidC220.Location = New System.Drawing.Point(13, 393)
        Me.chkAjusteUnidC220.Name = "chkAjusteUnidC220"
        Me.chkAjusteUnidC220.Size = New System.Drawing.Size(352, 17)
        Me.chkAjusteUnidC220.TabIndex = 155
        Me.chkAjusteUnidC220.Text = "Ajustar Unidade na Importação (UNID + FATOR) para Registro 0220 "
        Me.chkAjusteUnidC220.UseVisualStyleBackColor = True
        '
        'chkIncluirIPISTLivroFiscalRJ
        '
        Me.chkIncluirIPISTLivroFiscalRJ.AutoSize = True
        Me.chkIncluirIPISTLivroFiscalRJ.Location = New System.Drawing.Point(13, 373)
        Me.chkIncluirIPISTLivroFiscalRJ.Name = "chkIncluirIPISTLivroFiscalRJ"
        Me.chkIncluirIPISTLivroFiscalRJ.Size = New System.Drawing.Size(390, 17)
        Me.chkIncluirIPISTLivroFiscalRJ.TabIndex = 104
        Me.chkIncluirIPISTLivroFiscalRJ.Text = "Incluir valor de ST e IPI no campo de Outras da Apuração ICMS (Apenas RJ)"
        Me.chkIncluirIPISTLivroFiscalRJ.UseVisualStyleBackColor = True
        '
        'txtVigenciaInicialLimiteCredito
        '
        Me.txtVigenciaInicialLimiteCredito.Enabled = False
        Me.txtVigenciaInicialLimiteCredito.Location = New System.Drawing.Point(226, 351)
        Me.txtVigenciaInicialLimiteCredito.Mask = "00/00/0000"
        Me.txtVigenciaInicialLimiteCredito.Name = "txtVigenciaInicialLimiteCredito"
        Me.txtVigenciaInicialLimiteCredito.Size = New System.Drawing.Size(81, 20)
        Me.txtVigenciaInicialLimiteCredito.TabIndex = 102
        Me.txtVigenciaInicialLimiteCredito.ValidatingType = GetType(Date)
        '
        'txtVigenciaFinalLimiteCredito
        '
        Me.txtVigenciaFinalLimiteCredito.Enabled = False
        Me.txtVigenciaFinalLimiteCredito.Location = New System.Drawing.Point(352, 351)
        Me.txtVigenciaFinalLimiteCredito.Mask = "00/00/0000"
        Me.txtVigenciaFinalLimiteCredito.Name = "txtVigenciaFinalLimiteCredito"
        Me.txtVigenciaFinalLimiteCredito.Size = New System.Drawing.Size(81, 20)
        Me.txtVigenciaFinalLimiteCredito.TabIndex = 103
        Me.txtVigenciaFinalLimiteCredito.ValidatingType = GetType(Date)
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(313, 355)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(35, 13)
        Me.Label131.TabIndex = 101
        Me.Label131.Text = "Final :"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(138, 355)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(82, 13)
        Me.Label132.TabIndex = 100
        Me.Label132.Text = "Vigência Incial :"
        '
        'chkLimiteCredito
        '
        Me.chkLimiteCredito.AutoSize = True
        Me.chkLimiteCredito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimiteCredito.Location = New System.Drawing.Point(12, 306)
        Me.chkLimiteCredito.Name = "chkLimiteCredito"
        Me.chkLimiteCredito.Size = New System.Drawing.Size(432, 43)
        Me.chkLimiteCredito.TabIndex = 99
        Me.chkLimiteCredito.Text = resources.GetString("chkLimiteCredito.Text")
        Me.chkLimiteCredito.UseVisualStyleBackColor = True
        '
        'txtVigenciaInicialCreditoOutorgado
        '
        Me.txtVigenciaInicialCreditoOutorgado.Enabled = False
        Me.txtVigenciaInicialCreditoOutorgado.Location = New System.Drawing.Point(226, 282)
        Me.txtVigenciaInicialCreditoOutorgado.Mask = "00/00/0000"
        Me.txtVigenciaInicialCreditoOutorgado.Name = "txtVigenciaInicialCreditoOutorgado"
        Me.txtVigenciaInicialCreditoOutorgado.Size = New System.Drawing.Size(81, 20)
        Me.txtVigenciaInicialCreditoOutorgado.TabIndex = 98
        Me.txtVigenciaInicialCreditoOutorgado.ValidatingType = GetType(Date)
        '
        'txtVigenciaFinalCreditoOutorgado
        '
        Me.txtVigenciaFinalCreditoOutorgado.Enabled = False
        Me.txtVigenciaFinalCreditoOutorgado.Location = New System.Drawing.Point(352, 282)
        Me.txtVigenciaFinalCreditoOutorgado.Mask = "00/00/0000"
        Me.txtVigenciaFinalCreditoOutorgado.Name = "txtVigenciaFinalCreditoOutorgado"
        Me.txtVigenciaFinalCreditoOutorgado.Size = New System.Drawing.Size(81, 20)
        Me.txtVigenciaFinalCreditoOutorgado.TabIndex = 98
        Me.txtVigenciaFinalCreditoOutorgado.ValidatingType = GetType(Date)
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(311, 286)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(35, 13)
        Me.Label130.TabIndex = 97
        Me.Label130.Text = "Final :"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(138, 286)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(82, 13)
        Me.Label99.TabIndex = 97
        Me.Label99.Text = "Vigência Incial :"
        '
        'chkCreditoOutorgado
        '
        Me.chkCreditoOutorgado.AutoSize = True
        Me.chkCreditoOutorgado.Location = New System.Drawing.Point(12, 284)
        Me.chkCreditoOutorgado.Name = "chkCreditoOutorgado"
        Me.chkCreditoOutorgado.Size = New System.Drawing.Size(112, 17)
        Me.chkCreditoOutorgado.TabIndex = 96
        Me.chkCreditoOutorgado.Text = "Crédito Outorgado"
        Me.chkCreditoOutorgado.UseVisualStyleBackColor = True
        '
        'chkCentralizaValores
        '
        Me.chkCentralizaValores.AutoSize = True
        Me.chkCentralizaValores.Location = New System.Drawing.Point(161, 242)
        Me.chkCentralizaValores.Name = "chkCentralizaValores"
        Me.chkCentralizaValores.Size = New System.Drawing.Size(230, 17)
        Me.chkCentralizaValores.TabIndex = 95
        Me.chkCentralizaValores.Text = "Caixa de Entrada Centralizadora de Valores"
        Me.chkCentralizaValores.UseVisualStyleBackColor = True
        '
        'chkGeraCreditoCombustivel
        '
        Me.chkGeraCreditoCombustivel.AutoSize = True
        Me.chkGeraCreditoCombustivel.Location = New System.Drawing.Point(12, 221)
        Me.chkGeraCreditoCombustivel.Name = "chkGeraCreditoCombustivel"
        Me.chkGeraCreditoCombustivel.Size = New System.Drawing.Size(162, 17)
        Me.chkGeraCreditoCombustivel.TabIndex = 94
        Me.chkGeraCreditoCombustivel.Text = "Gera Crédito de Combustível"
        Me.chkGeraCreditoCombustivel.UseVisualStyleBackColor = True
        '
        'ChkRegraCestaBasicaRJ
        '
        Me.ChkRegraCestaBasicaRJ.AutoSize = True
        Me.ChkRegraCestaBasicaRJ.Location = New System.Drawing.Point(12, 198)
        Me.ChkRegraCestaBasicaRJ.Name = "ChkRegraCestaBasicaRJ"
        Me.ChkRegraCestaBasicaRJ.Size = New System.Drawing.Size(139, 17)
        Me.ChkRegraCestaBasicaRJ.TabIndex = 93
        Me.ChkRegraCestaBasicaRJ.Text = "Regra Cesta Básica RJ "
        Me.ChkRegraCestaBasicaRJ.UseVisualStyleBackColor = True
        '
        'txtDataRegimeEspecialICMS2
        '
        Me.txtDataRegimeEspecialICMS2.Location = New System.Drawing.Point(380, 134)
        Me.txtDataRegimeEspecialICMS2.Mask = "00/00/0000"
        Me.txtDataRegimeEspecialICMS2.Name = "txtDataRegimeEspecialICMS2"
        Me.txtDataRegimeEspecialICMS2.Size = New System.Drawing.Size(78, 20)
        Me.txtDataRegimeEspecialICMS2.TabIndex = 91
        Me.txtDataRegimeEspecialICMS2.ValidatingType = GetType(Date)
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(298, 138)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(86, 13)
        Me.Label119.TabIndex = 90
        Me.Label119.Text = "Início do regime:"
        '
        'chkRegimeEspecialICMS2
        '
        Me.chkRegimeEspecialICMS2.AutoSize = True
        Me.chkRegimeEspecialICMS2.Checked = True
        Me.chkRegimeEspecialICMS2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegimeEspecialICMS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRegimeEspecialICMS2.Location = New System.Drawing.Point(12, 137)
        Me.chkRegimeEspecialICMS2.Name = "chkRegimeEspecialICMS2"
        Me.chkRegimeEspecialICMS2.Size = New System.Drawing.Size(288, 17)
        Me.chkRegimeEspecialICMS2.TabIndex = 88
        Me.chkRegimeEspecialICMS2.Text = "Possui Regime Especial ICMS (4,50%, 4,70% ou 5,50%)"
        Me.chkRegimeEspecialICMS2.UseVisualStyleBackColor = True
        '
        'chkRegimeBenefEspICMS
        '
        Me.chkRegimeBenefEspICMS.AutoSize = True
        Me.chkRegimeBenefEspICMS.Location = New System.Drawing.Point(12, 158)
        Me.chkRegimeBenefEspICMS.Name = "chkRegimeBenefEspICMS"
        Me.chkRegimeBenefEspICMS.Size = New System.Drawing.Size(283, 17)
        Me.chkRegimeBenefEspICMS.TabIndex = 87
        Me.chkRegimeBenefEspICMS.Text = "Usa Aliquotas de Beneficio Especial do ICMS (Saídas)"
        Me.chkRegimeBenefEspICMS.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(9, 60)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(122, 13)
        Me.Label69.TabIndex = 86
        Me.Label69.Text = "Cod. de Receita (ICMS):"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCod_Receita
        '
        Me.txtCod_Receita.Location = New System.Drawing.Point(150, 57)
        Me.txtCod_Receita.MaxLength = 10
        Me.txtCod_Receita.Name = "txtCod_Receita"
        Me.txtCod_Receita.Size = New System.Drawing.Size(100, 20)
        Me.txtCod_Receita.TabIndex = 85
        '
        'txtDt_Vencimento
        '
        Me.txtDt_Vencimento.Location = New System.Drawing.Point(150, 36)
        Me.txtDt_Vencimento.MaxLength = 2
        Me.txtDt_Vencimento.Name = "txtDt_Vencimento"
        Me.txtDt_Vencimento.Size = New System.Drawing.Size(41, 20)
        Me.txtDt_Vencimento.TabIndex = 84
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(9, 39)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(135, 13)
        Me.Label68.TabIndex = 83
        Me.Label68.Text = "Dia de Vencimento (ICMS):"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkIgnoraLmc
        '
        Me.chkIgnoraLmc.AutoSize = True
        Me.chkIgnoraLmc.Checked = True
        Me.chkIgnoraLmc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnoraLmc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIgnoraLmc.Location = New System.Drawing.Point(12, 79)
        Me.chkIgnoraLmc.Name = "chkIgnoraLmc"
        Me.chkIgnoraLmc.Size = New System.Drawing.Size(237, 17)
        Me.chkIgnoraLmc.TabIndex = 82
        Me.chkIgnoraLmc.Text = "Ignorar LMC na geração do TXT para o PVA"
        Me.chkIgnoraLmc.UseVisualStyleBackColor = True
        '
        'chkIgnorarSPEDSefaz
        '
        Me.chkIgnorarSPEDSefaz.AutoSize = True
        Me.chkIgnorarSPEDSefaz.Checked = True
        Me.chkIgnorarSPEDSefaz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnorarSPEDSefaz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIgnorarSPEDSefaz.Location = New System.Drawing.Point(12, 263)
        Me.chkIgnorarSPEDSefaz.Name = "chkIgnorarSPEDSefaz"
        Me.chkIgnorarSPEDSefaz.Size = New System.Drawing.Size(194, 17)
        Me.chkIgnorarSPEDSefaz.TabIndex = 78
        Me.chkIgnorarSPEDSefaz.Text = "Ignorar ProcessamentoSPED Sefaz"
        Me.chkIgnorarSPEDSefaz.UseVisualStyleBackColor = True
        '
        'cmbPerfil
        '
        Me.cmbPerfil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPerfil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPerfil.FormattingEnabled = True
        Me.cmbPerfil.Location = New System.Drawing.Point(217, 16)
        Me.cmbPerfil.Name = "cmbPerfil"
        Me.cmbPerfil.Size = New System.Drawing.Size(238, 21)
        Me.cmbPerfil.TabIndex = 76
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(10, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(201, 13)
        Me.Label27.TabIndex = 77
        Me.Label27.Text = "Perfil de Apresentaçao do Arquivo Fiscal:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(19, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(202, 13)
        Me.Label28.TabIndex = 79
        Me.Label28.Text = "Indicador de Atividade Principal (SEFAZ):"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOptanteSimplesNacional
        '
        Me.cmbOptanteSimplesNacional.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOptanteSimplesNacional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOptanteSimplesNacional.FormattingEnabled = True
        Me.cmbOptanteSimplesNacional.Location = New System.Drawing.Point(21, 59)
        Me.cmbOptanteSimplesNacional.Name = "cmbOptanteSimplesNacional"
        Me.cmbOptanteSimplesNacional.Size = New System.Drawing.Size(307, 21)
        Me.cmbOptanteSimplesNacional.TabIndex = 105
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(19, 43)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(136, 13)
        Me.Label37.TabIndex = 106
        Me.Label37.Text = "Regime Tributário (SEFAZ):"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label123)
        Me.GroupBox10.Controls.Add(Me.txtCodigoGenericoNFServicoContratado)
        Me.GroupBox10.Controls.Add(Me.Label121)
        Me.GroupBox10.Controls.Add(Me.Label122)
        Me.GroupBox10.Controls.Add(Me.Label96)
        Me.GroupBox10.Controls.Add(Me.txtCodigoGenericoCTEOS)
        Me.GroupBox10.Controls.Add(Me.txtCodigoGenericoNFServico)
        Me.GroupBox10.Controls.Add(Me.Label66)
        Me.GroupBox10.Location = New System.Drawing.Point(12, 570)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(457, 96)
        Me.GroupBox10.TabIndex = 133
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Códigos de Produtos Genéricos para Importação"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(275, 49)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(177, 13)
        Me.Label123.TabIndex = 135
        Me.Label123.Text = "(GISS - Serviços Contratados)"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoGenericoNFServicoContratado
        '
        Me.txtCodigoGenericoNFServicoContratado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoGenericoNFServicoContratado.Location = New System.Drawing.Point(115, 46)
        Me.txtCodigoGenericoNFServicoContratado.MaxLength = 25
        Me.txtCodigoGenericoNFServicoContratado.Name = "txtCodigoGenericoNFServicoContratado"
        Me.txtCodigoGenericoNFServicoContratado.Size = New System.Drawing.Size(150, 20)
        Me.txtCodigoGenericoNFServicoContratado.TabIndex = 133
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(65, 73)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(46, 13)
        Me.Label121.TabIndex = 130
        Me.Label121.Text = "CTE OS"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.Location = New System.Drawing.Point(275, 73)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(85, 13)
        Me.Label122.TabIndex = 132
        Me.Label122.Text = "(CTE Mod 67)"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(275, 25)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(165, 13)
        Me.Label96.TabIndex = 129
        Me.Label96.Text = "(GISS - Serviços Prestados)"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCodigoGenericoCTEOS
        '
        Me.txtCodigoGenericoCTEOS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoGenericoCTEOS.Location = New System.Drawing.Point(115, 70)
        Me.txtCodigoGenericoCTEOS.MaxLength = 25
        Me.txtCodigoGenericoCTEOS.Name = "txtCodigoGenericoCTEOS"
        Me.txtCodigoGenericoCTEOS.Size = New System.Drawing.Size(150, 20)
        Me.txtCodigoGenericoCTEOS.TabIndex = 131
        '
        'txtCodigoGenericoNFServico
        '
        Me.txtCodigoGenericoNFServico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoGenericoNFServico.Location = New System.Drawing.Point(115, 22)
        Me.txtCodigoGenericoNFServico.MaxLength = 25
        Me.txtCodigoGenericoNFServico.Name = "txtCodigoGenericoNFServico"
        Me.txtCodigoGenericoNFServico.Size = New System.Drawing.Size(154, 20)
        Me.txtCodigoGenericoNFServico.TabIndex = 124
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(9, 25)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(102, 13)
        Me.Label66.TabIndex = 125
        Me.Label66.Text = "Nota Fiscal Serviço:"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AbaSefaz2
        '
        Me.AbaSefaz2.Controls.Add(Me.GroupBox17)
        Me.AbaSefaz2.Controls.Add(Me.gpBlocoK)
        Me.AbaSefaz2.Controls.Add(Me.GroupBox27)
        Me.AbaSefaz2.Controls.Add(Me.GroupBox19)
        Me.AbaSefaz2.Controls.Add(Me.GroupBox18)
        Me.AbaSefaz2.Controls.Add(Me.GroupBox20)
        Me.AbaSefaz2.Location = New System.Drawing.Point(4, 22)
        Me.AbaSefaz2.Name = "AbaSefaz2"
        Me.AbaSefaz2.Padding = New System.Windows.Forms.Padding(3)
        Me.AbaSefaz2.Size = New System.Drawing.Size(773, 676)
        Me.AbaSefaz2.TabIndex = 5
        Me.AbaSefaz2.Text = "Sefaz 2"
        Me.AbaSefaz2.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.chkIntervencaoCFOPTipoItemSaida)
        Me.GroupBox17.Controls.Add(Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF)
        Me.GroupBox17.Controls.Add(Me.ckbIntervencaoIEParticipanteDivergeIEXML)
        Me.GroupBox17.Controls.Add(Me.ckbIntervencaoAtividadeEmBranco)
        Me.GroupBox17.Controls.Add(Me.chkIntervencaoValorContabilDiferente)
        Me.GroupBox17.Controls.Add(Me.chkIntervencaoCFOPTipoItem)
        Me.GroupBox17.Controls.Add(Me.chkIntervencaoCSTProduto)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 326)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(761, 200)
        Me.GroupBox17.TabIndex = 167
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "SEFAZ - Intervenções "
        '
        'chkIntervencaoCFOPTipoItemSaida
        '
        Me.chkIntervencaoCFOPTipoItemSaida.AutoSize = True
        Me.chkIntervencaoCFOPTipoItemSaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIntervencaoCFOPTipoItemSaida.Location = New System.Drawing.Point(10, 65)
        Me.chkIntervencaoCFOPTipoItemSaida.Name = "chkIntervencaoCFOPTipoItemSaida"
        Me.chkIntervencaoCFOPTipoItemSaida.Size = New System.Drawing.Size(252, 17)
        Me.chkIntervencaoCFOPTipoItemSaida.TabIndex = 164
        Me.chkIntervencaoCFOPTipoItemSaida.Text = "Notas de Saídas CFOP x Tipo Item do Cadastro"
        Me.chkIntervencaoCFOPTipoItemSaida.UseVisualStyleBackColor = True
        '
        'ckbIntervencaoTamanhoIEParticipanteDivergenteUF
        '
        Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF.AutoSize = True
        Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Location = New System.Drawing.Point(10, 157)
        Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Name = "ckbIntervencaoTamanhoIEParticipanteDivergenteUF"
        Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Size = New System.Drawing.Size(524, 17)
        Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF.TabIndex = 163
        Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF.Text = "Tamanho da IE do Cadastro de Participante divergente do Estado do Participante (N" & _
            "F-e Entrada mod. 55)"
        Me.ckbIntervencaoTamanhoIEParticipanteDivergenteUF.UseVisualStyleBackColor = True
        '
        'ckbIntervencaoIEParticipanteDivergeIEXML
        '
        Me.ckbIntervencaoIEParticipanteDivergeIEXML.AutoSize = True
        Me.ckbIntervencaoIEParticipanteDivergeIEXML.Location = New System.Drawing.Point(10, 134)
        Me.ckbIntervencaoIEParticipanteDivergeIEXML.Name = "ckbIntervencaoIEParticipanteDivergeIEXML"
        Me.ckbIntervencaoIEParticipanteDivergeIEXML.Size = New System.Drawing.Size(409, 17)
        Me.ckbIntervencaoIEParticipanteDivergeIEXML.TabIndex = 163
        Me.ckbIntervencaoIEParticipanteDivergeIEXML.Text = "IE do Cadastro de Participantes divergente da IE do XML (NF-e Entrada mod. 55)"
        Me.ToolTip1.SetToolTip(Me.ckbIntervencaoIEParticipanteDivergeIEXML, "Caso ativado, analisará se a Inscrição Estadual do Cadastro de Participantes " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "diverge da Inscrição Estadual preenchida para NF-e de Entrada modelo 55. ")
        Me.ckbIntervencaoIEParticipanteDivergeIEXML.UseVisualStyleBackColor = True
        '
        'ckbIntervencaoAtividadeEmBranco
        '
        Me.ckbIntervencaoAtividadeEmBranco.AutoSize = True
        Me.ckbIntervencaoAtividadeEmBranco.Location = New System.Drawing.Point(10, 111)
        Me.ckbIntervencaoAtividadeEmBranco.Name = "ckbIntervencaoAtividadeEmBranco"
        Me.ckbIntervencaoAtividadeEmBranco.Size = New System.Drawing.Size(318, 17)
        Me.ckbIntervencaoAtividadeEmBranco.TabIndex = 162
        Me.ckbIntervencaoAtividadeEmBranco.Text = "Atividade do Fornecedor em branco no cadastro (mod. 01/55)"
        Me.ckbIntervencaoAtividadeEmBranco.UseVisualStyleBackColor = True
        '
        'chkIntervencaoValorContabilDiferente
        '
        Me.chkIntervencaoValorContabilDiferente.AutoSize = True
        Me.chkIntervencaoValorContabilDiferente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIntervencaoValorContabilDiferente.Location = New System.Drawing.Point(10, 88)
        Me.chkIntervencaoValorContabilDiferente.Name = "chkIntervencaoValorContabilDiferente"
        Me.chkIntervencaoValorContabilDiferente.Size = New System.Drawing.Size(279, 17)
        Me.chkIntervencaoValorContabilDiferente.TabIndex = 161
        Me.chkIntervencaoValorContabilDiferente.Text = "Valor Contábil Diferente do Valor Total do Documento"
        Me.chkIntervencaoValorContabilDiferente.UseVisualStyleBackColor = True
        '
        'chkIntervencaoCFOPTipoItem
        '
        Me.chkIntervencaoCFOPTipoItem.AutoSize = True
        Me.chkIntervencaoCFOPTipoItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIntervencaoCFOPTipoItem.Location = New System.Drawing.Point(10, 42)
        Me.chkIntervencaoCFOPTipoItem.Name = "chkIntervencaoCFOPTipoItem"
        Me.chkIntervencaoCFOPTipoItem.Size = New System.Drawing.Size(260, 17)
        Me.chkIntervencaoCFOPTipoItem.TabIndex = 160
        Me.chkIntervencaoCFOPTipoItem.Text = "Notas de Entradas CFOP x Tipo Item do Cadastro"
        Me.chkIntervencaoCFOPTipoItem.UseVisualStyleBackColor = True
        '
        'chkIntervencaoCSTProduto
        '
        Me.chkIntervencaoCSTProduto.AutoSize = True
        Me.chkIntervencaoCSTProduto.Location = New System.Drawing.Point(10, 19)
        Me.chkIntervencaoCSTProduto.Name = "chkIntervencaoCSTProduto"
        Me.chkIntervencaoCSTProduto.Size = New System.Drawing.Size(112, 17)
        Me.chkIntervencaoCSTProduto.TabIndex = 92
        Me.chkIntervencaoCSTProduto.Text = "CST Cad. Produto"
        Me.chkIntervencaoCSTProduto.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkIntervencaoCSTProduto.UseVisualStyleBackColor = True
        '
        'gpBlocoK
        '
        Me.gpBlocoK.Controls.Add(Me.cmbTipoLeiauteK010)
        Me.gpBlocoK.Controls.Add(Me.Label197)
        Me.gpBlocoK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpBlocoK.Location = New System.Drawing.Point(6, 249)
        Me.gpBlocoK.Name = "gpBlocoK"
        Me.gpBlocoK.Size = New System.Drawing.Size(435, 71)
        Me.gpBlocoK.TabIndex = 166
        Me.gpBlocoK.TabStop = False
        Me.gpBlocoK.Text = "Bloco K"
        '
        'cmbTipoLeiauteK010
        '
        Me.cmbTipoLeiauteK010.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoLeiauteK010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoLeiauteK010.FormattingEnabled = True
        Me.cmbTipoLeiauteK010.Items.AddRange(New Object() {"", "0 - Leiaute Simplificado", "1 - Leiaute Completo", "2 - Leiaute restrito aos saldos de estoque"})
        Me.cmbTipoLeiauteK010.Location = New System.Drawing.Point(9, 33)
        Me.cmbTipoLeiauteK010.Name = "cmbTipoLeiauteK010"
        Me.cmbTipoLeiauteK010.Size = New System.Drawing.Size(420, 21)
        Me.cmbTipoLeiauteK010.TabIndex = 90
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label197.Location = New System.Drawing.Point(6, 16)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(151, 13)
        Me.Label197.TabIndex = 127
        Me.Label197.Text = "Tipo de Leiaute (Bloco K010) :"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.chkNaoAplicarMateriaPrima0002)
        Me.GroupBox27.Location = New System.Drawing.Point(361, 89)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(406, 43)
        Me.GroupBox27.TabIndex = 163
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Matéria Prima"
        '
        'chkNaoAplicarMateriaPrima0002
        '
        Me.chkNaoAplicarMateriaPrima0002.AutoSize = True
        Me.chkNaoAplicarMateriaPrima0002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoAplicarMateriaPrima0002.Location = New System.Drawing.Point(6, 19)
        Me.chkNaoAplicarMateriaPrima0002.Name = "chkNaoAplicarMateriaPrima0002"
        Me.chkNaoAplicarMateriaPrima0002.Size = New System.Drawing.Size(402, 17)
        Me.chkNaoAplicarMateriaPrima0002.TabIndex = 161
        Me.chkNaoAplicarMateriaPrima0002.Text = " Não aplicar os critérios da Matéria Prima para Produtos com Tipo Item 00 e 02. "
        Me.chkNaoAplicarMateriaPrima0002.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.pnlAjudaBlocoG)
        Me.GroupBox19.Controls.Add(Me.btn_HELP_chkAssumirCNPJPLU)
        Me.GroupBox19.Controls.Add(Me.chkAssumirCNPJPLU)
        Me.GroupBox19.Location = New System.Drawing.Point(6, 89)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(342, 43)
        Me.GroupBox19.TabIndex = 135
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Relacionamento Produtos - NF-e Entrada"
        '
        'pnlAjudaBlocoG
        '
        Me.pnlAjudaBlocoG.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pnlAjudaBlocoG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAjudaBlocoG.Controls.Add(Me.Label177)
        Me.pnlAjudaBlocoG.Controls.Add(Me.Label179)
        Me.pnlAjudaBlocoG.Controls.Add(Me.Label178)
        Me.pnlAjudaBlocoG.ForeColor = System.Drawing.Color.Maroon
        Me.pnlAjudaBlocoG.Location = New System.Drawing.Point(67, 35)
        Me.pnlAjudaBlocoG.Name = "pnlAjudaBlocoG"
        Me.pnlAjudaBlocoG.Size = New System.Drawing.Size(557, 215)
        Me.pnlAjudaBlocoG.TabIndex = 165
        Me.pnlAjudaBlocoG.Visible = False
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label177.Location = New System.Drawing.Point(3, 5)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(547, 195)
        Me.Label177.TabIndex = 104
        Me.Label177.Text = resources.GetString("Label177.Text")
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label179.Location = New System.Drawing.Point(3, 5)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(446, 13)
        Me.Label179.TabIndex = 108
        Me.Label179.Text = "A - Receitas/Notas Período Anterior (Crédito Extemporâneo - Registro G126):"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.Location = New System.Drawing.Point(3, 148)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(346, 13)
        Me.Label178.TabIndex = 107
        Me.Label178.Text = "P - Receitas/Notas Período Atual (Registros G125 e G126):"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_HELP_chkAssumirCNPJPLU
        '
        Me.btn_HELP_chkAssumirCNPJPLU.Image = My.Resources.Resources.Help
        Me.btn_HELP_chkAssumirCNPJPLU.Location = New System.Drawing.Point(318, 17)
        Me.btn_HELP_chkAssumirCNPJPLU.Name = "btn_HELP_chkAssumirCNPJPLU"
        Me.btn_HELP_chkAssumirCNPJPLU.Size = New System.Drawing.Size(20, 20)
        Me.btn_HELP_chkAssumirCNPJPLU.TabIndex = 162
        Me.btn_HELP_chkAssumirCNPJPLU.UseVisualStyleBackColor = True
        '
        'chkAssumirCNPJPLU
        '
        Me.chkAssumirCNPJPLU.AutoSize = True
        Me.chkAssumirCNPJPLU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAssumirCNPJPLU.Location = New System.Drawing.Point(6, 19)
        Me.chkAssumirCNPJPLU.Name = "chkAssumirCNPJPLU"
        Me.chkAssumirCNPJPLU.Size = New System.Drawing.Size(317, 17)
        Me.chkAssumirCNPJPLU.TabIndex = 161
        Me.chkAssumirCNPJPLU.Text = "Assumir CNPJ + PLU no Status de Intervenção (Turbo SPED)"
        Me.chkAssumirCNPJPLU.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label148)
        Me.GroupBox18.Controls.Add(Me.Label147)
        Me.GroupBox18.Controls.Add(Me.txtLaudoGas66_CodigoProduto)
        Me.GroupBox18.Controls.Add(Me.txtLaudoGas55_CodigoProduto)
        Me.GroupBox18.Controls.Add(Me.Label151)
        Me.GroupBox18.Controls.Add(Me.Label146)
        Me.GroupBox18.Controls.Add(Me.txtLaudoGas66_ReducaoICMS)
        Me.GroupBox18.Controls.Add(Me.Label149)
        Me.GroupBox18.Controls.Add(Me.txtLaudoGas55_ReducaoICMS)
        Me.GroupBox18.Controls.Add(Me.Label150)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(761, 77)
        Me.GroupBox18.TabIndex = 134
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Laudo (Energia e Gás)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(493, 47)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(112, 13)
        Me.Label148.TabIndex = 140
        Me.Label148.Text = "PLU Produto/Serviço:"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.Location = New System.Drawing.Point(493, 25)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(112, 13)
        Me.Label147.TabIndex = 139
        Me.Label147.Text = "PLU Produto/Serviço:"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLaudoGas66_CodigoProduto
        '
        Me.txtLaudoGas66_CodigoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaudoGas66_CodigoProduto.Location = New System.Drawing.Point(611, 46)
        Me.txtLaudoGas66_CodigoProduto.MaxLength = 25
        Me.txtLaudoGas66_CodigoProduto.Name = "txtLaudoGas66_CodigoProduto"
        Me.txtLaudoGas66_CodigoProduto.Size = New System.Drawing.Size(128, 20)
        Me.txtLaudoGas66_CodigoProduto.TabIndex = 138
        '
        'txtLaudoGas55_CodigoProduto
        '
        Me.txtLaudoGas55_CodigoProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaudoGas55_CodigoProduto.Location = New System.Drawing.Point(611, 22)
        Me.txtLaudoGas55_CodigoProduto.MaxLength = 25
        Me.txtLaudoGas55_CodigoProduto.Name = "txtLaudoGas55_CodigoProduto"
        Me.txtLaudoGas55_CodigoProduto.Size = New System.Drawing.Size(128, 20)
        Me.txtLaudoGas55_CodigoProduto.TabIndex = 137
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label151.Location = New System.Drawing.Point(237, 49)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(100, 13)
        Me.Label151.TabIndex = 136
        Me.Label151.Text = "Redução BC ICMS:"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label146.Location = New System.Drawing.Point(6, 49)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(217, 13)
        Me.Label146.TabIndex = 135
        Me.Label146.Text = "Laudo NFE Energia (Modelo 55 e 66)"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLaudoGas66_ReducaoICMS
        '
        Me.txtLaudoGas66_ReducaoICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaudoGas66_ReducaoICMS.Location = New System.Drawing.Point(343, 46)
        Me.txtLaudoGas66_ReducaoICMS.MaxLength = 25
        Me.txtLaudoGas66_ReducaoICMS.Name = "txtLaudoGas66_ReducaoICMS"
        Me.txtLaudoGas66_ReducaoICMS.Size = New System.Drawing.Size(103, 20)
        Me.txtLaudoGas66_ReducaoICMS.TabIndex = 133
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(6, 25)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(188, 13)
        Me.Label149.TabIndex = 129
        Me.Label149.Text = "Laudo NF Gás (Modelo 28 e 55)"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLaudoGas55_ReducaoICMS
        '
        Me.txtLaudoGas55_ReducaoICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLaudoGas55_ReducaoICMS.Location = New System.Drawing.Point(343, 21)
        Me.txtLaudoGas55_ReducaoICMS.MaxLength = 25
        Me.txtLaudoGas55_ReducaoICMS.Name = "txtLaudoGas55_ReducaoICMS"
        Me.txtLaudoGas55_ReducaoICMS.Size = New System.Drawing.Size(103, 20)
        Me.txtLaudoGas55_ReducaoICMS.TabIndex = 124
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label150.Location = New System.Drawing.Point(237, 25)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(100, 13)
        Me.Label150.TabIndex = 125
        Me.Label150.Text = "Redução BC ICMS:"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.btnAjudaBlocoG)
        Me.GroupBox20.Controls.Add(Me.txtVigenciaCIAPAte)
        Me.GroupBox20.Controls.Add(Me.Label160)
        Me.GroupBox20.Controls.Add(Me.txtVigenciaCIAPDe)
        Me.GroupBox20.Controls.Add(Me.rdbBlocoGPeriodoAnterior)
        Me.GroupBox20.Controls.Add(Me.rdbBlocoGPeriodoAtual)
        Me.GroupBox20.Controls.Add(Me.rdbBlocoGNaoCalcula)
        Me.GroupBox20.Controls.Add(Me.Label62)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(6, 138)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(761, 105)
        Me.GroupBox20.TabIndex = 164
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Bloco G"
        '
        'btnAjudaBlocoG
        '
        Me.btnAjudaBlocoG.Image = My.Resources.Resources.Help
        Me.btnAjudaBlocoG.Location = New System.Drawing.Point(9, 19)
        Me.btnAjudaBlocoG.Name = "btnAjudaBlocoG"
        Me.btnAjudaBlocoG.Size = New System.Drawing.Size(26, 24)
        Me.btnAjudaBlocoG.TabIndex = 163
        Me.btnAjudaBlocoG.UseVisualStyleBackColor = True
        '
        'txtVigenciaCIAPAte
        '
        Me.txtVigenciaCIAPAte.Enabled = False
        Me.txtVigenciaCIAPAte.Location = New System.Drawing.Point(668, 75)
        Me.txtVigenciaCIAPAte.Name = "txtVigenciaCIAPAte"
        Me.txtVigenciaCIAPAte.Size = New System.Drawing.Size(83, 20)
        Me.txtVigenciaCIAPAte.TabIndex = 89
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label160.Location = New System.Drawing.Point(643, 78)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(22, 13)
        Me.Label160.TabIndex = 88
        Me.Label160.Text = "até"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVigenciaCIAPDe
        '
        Me.txtVigenciaCIAPDe.Enabled = False
        Me.txtVigenciaCIAPDe.Location = New System.Drawing.Point(559, 75)
        Me.txtVigenciaCIAPDe.Name = "txtVigenciaCIAPDe"
        Me.txtVigenciaCIAPDe.Size = New System.Drawing.Size(83, 20)
        Me.txtVigenciaCIAPDe.TabIndex = 87
        '
        'rdbBlocoGPeriodoAnterior
        '
        Me.rdbBlocoGPeriodoAnterior.AutoSize = True
        Me.rdbBlocoGPeriodoAnterior.Enabled = False
        Me.rdbBlocoGPeriodoAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbBlocoGPeriodoAnterior.Location = New System.Drawing.Point(86, 74)
        Me.rdbBlocoGPeriodoAnterior.Name = "rdbBlocoGPeriodoAnterior"
        Me.rdbBlocoGPeriodoAnterior.Size = New System.Drawing.Size(309, 17)
        Me.rdbBlocoGPeriodoAnterior.TabIndex = 86
        Me.rdbBlocoGPeriodoAnterior.TabStop = True
        Me.rdbBlocoGPeriodoAnterior.Text = "A - Receitas/Notas Período Anterior (Crédito Extemporâneo)"
        Me.rdbBlocoGPeriodoAnterior.UseVisualStyleBackColor = True
        '
        'rdbBlocoGPeriodoAtual
        '
        Me.rdbBlocoGPeriodoAtual.AutoSize = True
        Me.rdbBlocoGPeriodoAtual.Enabled = False
        Me.rdbBlocoGPeriodoAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbBlocoGPeriodoAtual.Location = New System.Drawing.Point(86, 51)
    End Sub
#End Region

End Class
