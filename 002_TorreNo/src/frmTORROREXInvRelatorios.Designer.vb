<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXInvRelatorios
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
        Me.grpFiltrosProdutos = New System.Windows.Forms.GroupBox()
        Me.cmbFamilia = New System.Windows.Forms.ComboBox()
        Me.cmbSubGrupo = New System.Windows.Forms.ComboBox()
        Me.cmbGrupo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbSetor = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDepartamento = New System.Windows.Forms.ComboBox()
        Me.optOrdemEstrutura = New System.Windows.Forms.RadioButton()
        Me.optOrdemProduto = New System.Windows.Forms.RadioButton()
        Me.optEspecifico = New System.Windows.Forms.RadioButton()
        Me.txtCOD_ITEM = New System.Windows.Forms.TextBox()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.cmdCNAE = New System.Windows.Forms.Button()
        Me.optGeral = New System.Windows.Forms.RadioButton()
        Me.grpPosicao = New System.Windows.Forms.GroupBox()
        Me.cmbTipoMovimento = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grpMovimento = New System.Windows.Forms.GroupBox()
        Me.chkAjuAutomatico = New System.Windows.Forms.CheckBox()
        Me.chkAjuManual = New System.Windows.Forms.CheckBox()
        Me.chkSAT = New System.Windows.Forms.CheckBox()
        Me.chkECF = New System.Windows.Forms.CheckBox()
        Me.chkNFEE = New System.Windows.Forms.CheckBox()
        Me.chkNFES = New System.Windows.Forms.CheckBox()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.grpFiltrosProdutos.SuspendLayout()
        Me.grpPosicao.SuspendLayout()
        Me.grpMovimento.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFiltrosProdutos
        '
        Me.grpFiltrosProdutos.Controls.Add(Me.cmbFamilia)
        Me.grpFiltrosProdutos.Controls.Add(Me.cmbSubGrupo)
        Me.grpFiltrosProdutos.Controls.Add(Me.cmbGrupo)
        Me.grpFiltrosProdutos.Controls.Add(Me.Label5)
        Me.grpFiltrosProdutos.Controls.Add(Me.Label4)
        Me.grpFiltrosProdutos.Controls.Add(Me.Label3)
        Me.grpFiltrosProdutos.Controls.Add(Me.Label2)
        Me.grpFiltrosProdutos.Controls.Add(Me.cmbSetor)
        Me.grpFiltrosProdutos.Controls.Add(Me.Label1)
        Me.grpFiltrosProdutos.Controls.Add(Me.cmbDepartamento)
        Me.grpFiltrosProdutos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFiltrosProdutos.Location = New System.Drawing.Point(89, 64)
        Me.grpFiltrosProdutos.Name = "grpFiltrosProdutos"
        Me.grpFiltrosProdutos.Size = New System.Drawing.Size(495, 172)
        Me.grpFiltrosProdutos.TabIndex = 165
        Me.grpFiltrosProdutos.TabStop = False
        Me.grpFiltrosProdutos.Text = "Filtros:"
        '
        'cmbFamilia
        '
        Me.cmbFamilia.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbFamilia.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFamilia.DropDownHeight = 50
        Me.cmbFamilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFamilia.FormattingEnabled = True
        Me.cmbFamilia.IntegralHeight = False
        Me.cmbFamilia.Location = New System.Drawing.Point(102, 77)
        Me.cmbFamilia.Name = "cmbFamilia"
        Me.cmbFamilia.Size = New System.Drawing.Size(338, 21)
        Me.cmbFamilia.TabIndex = 92
        '
        'cmbSubGrupo
        '
        Me.cmbSubGrupo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbSubGrupo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSubGrupo.DropDownHeight = 50
        Me.cmbSubGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubGrupo.FormattingEnabled = True
        Me.cmbSubGrupo.IntegralHeight = False
        Me.cmbSubGrupo.Location = New System.Drawing.Point(102, 137)
        Me.cmbSubGrupo.Name = "cmbSubGrupo"
        Me.cmbSubGrupo.Size = New System.Drawing.Size(338, 21)
        Me.cmbSubGrupo.TabIndex = 92
        '
        'cmbGrupo
        '
        Me.cmbGrupo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbGrupo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbGrupo.DropDownHeight = 50
        Me.cmbGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGrupo.FormattingEnabled = True
        Me.cmbGrupo.IntegralHeight = False
        Me.cmbGrupo.Location = New System.Drawing.Point(102, 48)
        Me.cmbGrupo.Name = "cmbGrupo"
        Me.cmbGrupo.Size = New System.Drawing.Size(338, 21)
        Me.cmbGrupo.TabIndex = 92
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(50, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "Familia:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(33, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "SubGrupo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Grupo:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(55, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 94
        Me.Label2.Text = "Setor:"
        '
        'cmbSetor
        '
        Me.cmbSetor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbSetor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSetor.DropDownHeight = 50
        Me.cmbSetor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSetor.FormattingEnabled = True
        Me.cmbSetor.IntegralHeight = False
        Me.cmbSetor.Location = New System.Drawing.Point(102, 106)
        Me.cmbSetor.Name = "cmbSetor"
        Me.cmbSetor.Size = New System.Drawing.Size(338, 21)
        Me.cmbSetor.TabIndex = 92
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "Departamento:"
        '
        'cmbDepartamento
        '
        Me.cmbDepartamento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbDepartamento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbDepartamento.DropDownHeight = 50
        Me.cmbDepartamento.DropDownWidth = 280
        Me.cmbDepartamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDepartamento.FormattingEnabled = True
        Me.cmbDepartamento.IntegralHeight = False
        Me.cmbDepartamento.Location = New System.Drawing.Point(102, 19)
        Me.cmbDepartamento.Name = "cmbDepartamento"
        Me.cmbDepartamento.Size = New System.Drawing.Size(338, 21)
        Me.cmbDepartamento.TabIndex = 92
        '
        'optOrdemEstrutura
        '
        Me.optOrdemEstrutura.AutoSize = True
        Me.optOrdemEstrutura.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrdemEstrutura.Location = New System.Drawing.Point(28, 27)
        Me.optOrdemEstrutura.Name = "optOrdemEstrutura"
        Me.optOrdemEstrutura.Size = New System.Drawing.Size(159, 17)
        Me.optOrdemEstrutura.TabIndex = 167
        Me.optOrdemEstrutura.Text = "Lisar por Ordem de Estrutura"
        Me.optOrdemEstrutura.UseVisualStyleBackColor = True
        '
        'optOrdemProduto
        '
        Me.optOrdemProduto.AutoSize = True
        Me.optOrdemProduto.Checked = True
        Me.optOrdemProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOrdemProduto.Location = New System.Drawing.Point(28, 50)
        Me.optOrdemProduto.Name = "optOrdemProduto"
        Me.optOrdemProduto.Size = New System.Drawing.Size(157, 17)
        Me.optOrdemProduto.TabIndex = 168
        Me.optOrdemProduto.TabStop = True
        Me.optOrdemProduto.Text = "Listar por Ordem de Produto"
        Me.optOrdemProduto.UseVisualStyleBackColor = True
        '
        'optEspecifico
        '
        Me.optEspecifico.AutoSize = True
        Me.optEspecifico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEspecifico.Location = New System.Drawing.Point(25, 12)
        Me.optEspecifico.Name = "optEspecifico"
        Me.optEspecifico.Size = New System.Drawing.Size(138, 17)
        Me.optEspecifico.TabIndex = 172
        Me.optEspecifico.Text = "Produto Específico:"
        Me.optEspecifico.UseVisualStyleBackColor = True
        '
        'txtCOD_ITEM
        '
        Me.txtCOD_ITEM.Location = New System.Drawing.Point(169, 12)
        Me.txtCOD_ITEM.Name = "txtCOD_ITEM"
        Me.txtCOD_ITEM.Size = New System.Drawing.Size(124, 20)
        Me.txtCOD_ITEM.TabIndex = 173
        '
        'txtDescricao
        '
        Me.txtDescricao.Location = New System.Drawing.Point(169, 38)
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.ReadOnly = True
        Me.txtDescricao.Size = New System.Drawing.Size(374, 20)
        Me.txtDescricao.TabIndex = 174
        '
        'cmdCNAE
        '
        Me.cmdCNAE.Image = Global.TorreNo.My.Resources.Resources.FindHS
        Me.cmdCNAE.Location = New System.Drawing.Point(295, 12)
        Me.cmdCNAE.Name = "cmdCNAE"
        Me.cmdCNAE.Size = New System.Drawing.Size(27, 20)
        Me.cmdCNAE.TabIndex = 175
        Me.cmdCNAE.UseVisualStyleBackColor = True
        '
        'optGeral
        '
        Me.optGeral.AutoSize = True
        Me.optGeral.Checked = True
        Me.optGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGeral.Location = New System.Drawing.Point(25, 64)
        Me.optGeral.Name = "optGeral"
        Me.optGeral.Size = New System.Drawing.Size(59, 17)
        Me.optGeral.TabIndex = 176
        Me.optGeral.TabStop = True
        Me.optGeral.Text = "Geral:"
        Me.optGeral.UseVisualStyleBackColor = True
        '
        'grpPosicao
        '
        Me.grpPosicao.Controls.Add(Me.cmbTipoMovimento)
        Me.grpPosicao.Controls.Add(Me.Label9)
        Me.grpPosicao.Controls.Add(Me.optOrdemEstrutura)
        Me.grpPosicao.Controls.Add(Me.optOrdemProduto)
        Me.grpPosicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPosicao.Location = New System.Drawing.Point(89, 256)
        Me.grpPosicao.Name = "grpPosicao"
        Me.grpPosicao.Size = New System.Drawing.Size(494, 83)
        Me.grpPosicao.TabIndex = 177
        Me.grpPosicao.TabStop = False
        Me.grpPosicao.Text = "Opções do Relatório de Posição:"
        '
        'cmbTipoMovimento
        '
        Me.cmbTipoMovimento.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbTipoMovimento.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTipoMovimento.DropDownHeight = 130
        Me.cmbTipoMovimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoMovimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoMovimento.FormattingEnabled = True
        Me.cmbTipoMovimento.IntegralHeight = False
        Me.cmbTipoMovimento.ItemHeight = 13
        Me.cmbTipoMovimento.Location = New System.Drawing.Point(202, 49)
        Me.cmbTipoMovimento.Name = "cmbTipoMovimento"
        Me.cmbTipoMovimento.Size = New System.Drawing.Size(280, 21)
        Me.cmbTipoMovimento.TabIndex = 170
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(199, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 171
        Me.Label9.Text = "Conteúdo:"
        '
        'grpMovimento
        '
        Me.grpMovimento.Controls.Add(Me.chkAjuAutomatico)
        Me.grpMovimento.Controls.Add(Me.chkAjuManual)
        Me.grpMovimento.Controls.Add(Me.chkSAT)
        Me.grpMovimento.Controls.Add(Me.chkECF)
        Me.grpMovimento.Controls.Add(Me.chkNFEE)
        Me.grpMovimento.Controls.Add(Me.chkNFES)
        Me.grpMovimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMovimento.Location = New System.Drawing.Point(89, 365)
        Me.grpMovimento.Name = "grpMovimento"
        Me.grpMovimento.Size = New System.Drawing.Size(494, 83)
        Me.grpMovimento.TabIndex = 178
        Me.grpMovimento.TabStop = False
        Me.grpMovimento.Text = "Detalhamento do Movimento"
        '
        'chkAjuAutomatico
        '
        Me.chkAjuAutomatico.AutoSize = True
        Me.chkAjuAutomatico.Checked = True
        Me.chkAjuAutomatico.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAjuAutomatico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAjuAutomatico.Location = New System.Drawing.Point(321, 52)
        Me.chkAjuAutomatico.Name = "chkAjuAutomatico"
        Me.chkAjuAutomatico.Size = New System.Drawing.Size(121, 17)
        Me.chkAjuAutomatico.TabIndex = 175
        Me.chkAjuAutomatico.Text = "Ajustes Automáticos"
        Me.chkAjuAutomatico.UseVisualStyleBackColor = True
        '
        'chkAjuManual
        '
        Me.chkAjuManual.AutoSize = True
        Me.chkAjuManual.Checked = True
        Me.chkAjuManual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAjuManual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAjuManual.Location = New System.Drawing.Point(321, 29)
        Me.chkAjuManual.Name = "chkAjuManual"
        Me.chkAjuManual.Size = New System.Drawing.Size(103, 17)
        Me.chkAjuManual.TabIndex = 174
        Me.chkAjuManual.Text = "Ajustes Manuais"
        Me.chkAjuManual.UseVisualStyleBackColor = True
        '
        'chkSAT
        '
        Me.chkSAT.AutoSize = True
        Me.chkSAT.Checked = True
        Me.chkSAT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSAT.Location = New System.Drawing.Point(210, 52)
        Me.chkSAT.Name = "chkSAT"
        Me.chkSAT.Size = New System.Drawing.Size(78, 17)
        Me.chkSAT.TabIndex = 173
        Me.chkSAT.Text = "Incluir SAT"
        Me.chkSAT.UseVisualStyleBackColor = True
        '
        'chkECF
        '
        Me.chkECF.AutoSize = True
        Me.chkECF.Checked = True
        Me.chkECF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkECF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkECF.Location = New System.Drawing.Point(210, 29)
        Me.chkECF.Name = "chkECF"
        Me.chkECF.Size = New System.Drawing.Size(82, 17)
        Me.chkECF.TabIndex = 172
        Me.chkECF.Text = "Incluir ECFs"
        Me.chkECF.UseVisualStyleBackColor = True
        '
        'chkNFEE
        '
        Me.chkNFEE.AutoSize = True
        Me.chkNFEE.Checked = True
        Me.chkNFEE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFEE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNFEE.Location = New System.Drawing.Point(23, 29)
        Me.chkNFEE.Name = "chkNFEE"
        Me.chkNFEE.Size = New System.Drawing.Size(133, 17)
        Me.chkNFEE.TabIndex = 166
        Me.chkNFEE.Text = "Incluir NFE de Entrada"
        Me.chkNFEE.UseVisualStyleBackColor = True
        '
        'chkNFES
        '
        Me.chkNFES.AutoSize = True
        Me.chkNFES.Checked = True
        Me.chkNFES.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNFES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNFES.Location = New System.Drawing.Point(23, 52)
        Me.chkNFES.Name = "chkNFES"
        Me.chkNFES.Size = New System.Drawing.Size(166, 17)
        Me.chkNFES.TabIndex = 171
        Me.chkNFES.Text = "Incluir NFE de Saída / NFC-e"
        Me.chkNFES.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Image = Global.TorreNo.My.Resources.Resources.PrintHS
        Me.btnImprimir.Location = New System.Drawing.Point(345, 465)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(105, 44)
        Me.btnImprimir.TabIndex = 180
        Me.btnImprimir.Text = "Imprimir"
        Me.btnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Image = Global.TorreNo.My.Resources.Resources.sair
        Me.btnSair.Location = New System.Drawing.Point(155, 465)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(105, 44)
        Me.btnSair.TabIndex = 181
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(411, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 183
        Me.Label7.Text = "Competência:"
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(501, 9)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(82, 20)
        Me.txtCompetencia.TabIndex = 182
        Me.txtCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'frmTORROREXInvRelatorios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(598, 523)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCompetencia)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.grpMovimento)
        Me.Controls.Add(Me.grpPosicao)
        Me.Controls.Add(Me.optGeral)
        Me.Controls.Add(Me.cmdCNAE)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Me.txtCOD_ITEM)
        Me.Controls.Add(Me.optEspecifico)
        Me.Controls.Add(Me.grpFiltrosProdutos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTORROREXInvRelatorios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(INV) - Relatórios do Inventário Fiscal"
        Me.grpFiltrosProdutos.ResumeLayout(False)
        Me.grpFiltrosProdutos.PerformLayout()
        Me.grpPosicao.ResumeLayout(False)
        Me.grpPosicao.PerformLayout()
        Me.grpMovimento.ResumeLayout(False)
        Me.grpMovimento.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpFiltrosProdutos As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFamilia As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSubGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbSetor As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDepartamento As System.Windows.Forms.ComboBox
    Friend WithEvents optOrdemEstrutura As System.Windows.Forms.RadioButton
    Friend WithEvents optOrdemProduto As System.Windows.Forms.RadioButton
    Friend WithEvents optEspecifico As System.Windows.Forms.RadioButton
    Friend WithEvents txtCOD_ITEM As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents cmdCNAE As System.Windows.Forms.Button
    Friend WithEvents optGeral As System.Windows.Forms.RadioButton
    Friend WithEvents grpPosicao As System.Windows.Forms.GroupBox
    Friend WithEvents grpMovimento As System.Windows.Forms.GroupBox
    Friend WithEvents chkNFEE As System.Windows.Forms.CheckBox
    Friend WithEvents chkNFES As System.Windows.Forms.CheckBox
    Friend WithEvents chkECF As System.Windows.Forms.CheckBox
    Friend WithEvents chkSAT As System.Windows.Forms.CheckBox
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents chkAjuAutomatico As System.Windows.Forms.CheckBox
    Friend WithEvents chkAjuManual As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTipoMovimento As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCompetencia As System.Windows.Forms.DateTimePicker
End Class
