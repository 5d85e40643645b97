<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNF1Entrada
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
        Me.dtpDataInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtpDataFinal = New System.Windows.Forms.DateTimePicker()
        Me.cmbModelo = New System.Windows.Forms.ComboBox()
        Me.txtNumeroPesquisa = New System.Windows.Forms.TextBox()
        Me.txtSerie = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.txtCNPJCPFEmitente = New System.Windows.Forms.TextBox()
        Me.txtModeloDocumento = New System.Windows.Forms.TextBox()
        Me.txtDataEmissao = New System.Windows.Forms.TextBox()
        Me.txtDataEntradaSaida = New System.Windows.Forms.TextBox()
        Me.txtCnpjCpf = New System.Windows.Forms.TextBox()
        Me.txtRazaoSocial = New System.Windows.Forms.TextBox()
        Me.txtNaturezaOperacao = New System.Windows.Forms.TextBox()
        Me.txtCFOP = New System.Windows.Forms.TextBox()
        Me.txtUF = New System.Windows.Forms.TextBox()
        Me.txtIE = New System.Windows.Forms.TextBox()
        Me.txtTotalProduto = New System.Windows.Forms.TextBox()
        Me.txtBaseICMS = New System.Windows.Forms.TextBox()
        Me.txtValorICMS = New System.Windows.Forms.TextBox()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.txtValorTotal = New System.Windows.Forms.TextBox()
        Me.txtObsContribuinte = New System.Windows.Forms.TextBox()
        Me.rbEntrada = New System.Windows.Forms.RadioButton()
        Me.rbSaida = New System.Windows.Forms.RadioButton()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.lblDataInicio = New System.Windows.Forms.Label()
        Me.lblDataFinal = New System.Windows.Forms.Label()
        Me.lblModelo = New System.Windows.Forms.Label()
        Me.lblNumeroPesquisa = New System.Windows.Forms.Label()
        Me.lblSerie = New System.Windows.Forms.Label()
        Me.lblNumero = New System.Windows.Forms.Label()
        Me.lblCNPJCPFEmitente = New System.Windows.Forms.Label()
        Me.lblModeloDocumento = New System.Windows.Forms.Label()
        Me.lblDataEmissao = New System.Windows.Forms.Label()
        Me.lblDataEntradaSaida = New System.Windows.Forms.Label()
        Me.lblCnpjCpf = New System.Windows.Forms.Label()
        Me.lblRazaoSocial = New System.Windows.Forms.Label()
        Me.lblNaturezaOperacao = New System.Windows.Forms.Label()
        Me.lblCFOP = New System.Windows.Forms.Label()
        Me.lblUF = New System.Windows.Forms.Label()
        Me.lblIE = New System.Windows.Forms.Label()
        Me.lblTotalProduto = New System.Windows.Forms.Label()
        Me.lblBaseICMS = New System.Windows.Forms.Label()
        Me.lblValorICMS = New System.Windows.Forms.Label()
        Me.lblDesconto = New System.Windows.Forms.Label()
        Me.lblValorTotal = New System.Windows.Forms.Label()
        Me.lblObsContribuinte = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridItens = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDataInicio
        '
        Me.lblDataInicio.AutoSize = True
        Me.lblDataInicio.Location = New System.Drawing.Point(12, 12)
        Me.lblDataInicio.Name = "lblDataInicio"
        Me.lblDataInicio.Text = "Data Inicial"
        '
        'dtpDataInicio
        '
        Me.dtpDataInicio.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataInicio.Location = New System.Drawing.Point(12, 27)
        Me.dtpDataInicio.Name = "dtpDataInicio"
        Me.dtpDataInicio.Size = New System.Drawing.Size(110, 21)
        Me.dtpDataInicio.TabIndex = 0
        '
        'lblDataFinal
        '
        Me.lblDataFinal.AutoSize = True
        Me.lblDataFinal.Location = New System.Drawing.Point(132, 12)
        Me.lblDataFinal.Name = "lblDataFinal"
        Me.lblDataFinal.Text = "Data Final"
        '
        'dtpDataFinal
        '
        Me.dtpDataFinal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDataFinal.Location = New System.Drawing.Point(132, 27)
        Me.dtpDataFinal.Name = "dtpDataFinal"
        Me.dtpDataFinal.Size = New System.Drawing.Size(110, 21)
        Me.dtpDataFinal.TabIndex = 1
        '
        'lblModelo
        '
        Me.lblModelo.AutoSize = True
        Me.lblModelo.Location = New System.Drawing.Point(252, 12)
        Me.lblModelo.Name = "lblModelo"
        Me.lblModelo.Text = "Modelo"
        '
        'cmbModelo
        '
        Me.cmbModelo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModelo.Items.AddRange(New Object() {"<todos>", "01-NF Entrada (mod. 01)", "01-NF Saída (mod. 01)", "04-NF Produtor (mod. 04)", "06-NF Energia Elétrica (mod. 06)", "21-NF Serviço de Comunicação (mod. 21)", "22-NF Serviço de Telecomunicação (mod. 22)", "29-NF Água Canalizada (mod. 29)"})
        Me.cmbModelo.Location = New System.Drawing.Point(252, 27)
        Me.cmbModelo.Name = "cmbModelo"
        Me.cmbModelo.Size = New System.Drawing.Size(260, 21)
        Me.cmbModelo.TabIndex = 2
        '
        'lblNumeroPesquisa
        '
        Me.lblNumeroPesquisa.AutoSize = True
        Me.lblNumeroPesquisa.Location = New System.Drawing.Point(522, 12)
        Me.lblNumeroPesquisa.Name = "lblNumeroPesquisa"
        Me.lblNumeroPesquisa.Text = "Número"
        '
        'txtNumeroPesquisa
        '
        Me.txtNumeroPesquisa.Location = New System.Drawing.Point(522, 27)
        Me.txtNumeroPesquisa.Name = "txtNumeroPesquisa"
        Me.txtNumeroPesquisa.Size = New System.Drawing.Size(100, 21)
        Me.txtNumeroPesquisa.TabIndex = 3
        '
        'lblSerie
        '
        Me.lblSerie.AutoSize = True
        Me.lblSerie.Location = New System.Drawing.Point(12, 290)
        Me.lblSerie.Name = "lblSerie"
        Me.lblSerie.Text = "Série"
        '
        'txtSerie
        '
        Me.txtSerie.Location = New System.Drawing.Point(12, 305)
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.Size = New System.Drawing.Size(150, 21)
        Me.txtSerie.TabIndex = 4
        '
        'lblNumero
        '
        Me.lblNumero.AutoSize = True
        Me.lblNumero.Location = New System.Drawing.Point(172, 290)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Text = "Número"
        '
        'txtNumero
        '
        Me.txtNumero.Location = New System.Drawing.Point(172, 305)
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(150, 21)
        Me.txtNumero.TabIndex = 5
        '
        'lblCNPJCPFEmitente
        '
        Me.lblCNPJCPFEmitente.AutoSize = True
        Me.lblCNPJCPFEmitente.Location = New System.Drawing.Point(332, 290)
        Me.lblCNPJCPFEmitente.Name = "lblCNPJCPFEmitente"
        Me.lblCNPJCPFEmitente.Text = "CNPJ/CPF Emitente"
        '
        'txtCNPJCPFEmitente
        '
        Me.txtCNPJCPFEmitente.Location = New System.Drawing.Point(332, 305)
        Me.txtCNPJCPFEmitente.Name = "txtCNPJCPFEmitente"
        Me.txtCNPJCPFEmitente.Size = New System.Drawing.Size(150, 21)
        Me.txtCNPJCPFEmitente.TabIndex = 6
        '
        'lblModeloDocumento
        '
        Me.lblModeloDocumento.AutoSize = True
        Me.lblModeloDocumento.Location = New System.Drawing.Point(492, 290)
        Me.lblModeloDocumento.Name = "lblModeloDocumento"
        Me.lblModeloDocumento.Text = "Modelo"
        '
        'txtModeloDocumento
        '
        Me.txtModeloDocumento.Location = New System.Drawing.Point(492, 305)
        Me.txtModeloDocumento.Name = "txtModeloDocumento"
        Me.txtModeloDocumento.Size = New System.Drawing.Size(150, 21)
        Me.txtModeloDocumento.TabIndex = 7
        '
        'lblDataEmissao
        '
        Me.lblDataEmissao.AutoSize = True
        Me.lblDataEmissao.Location = New System.Drawing.Point(652, 290)
        Me.lblDataEmissao.Name = "lblDataEmissao"
        Me.lblDataEmissao.Text = "Data Emissão"
        '
        'txtDataEmissao
        '
        Me.txtDataEmissao.Location = New System.Drawing.Point(652, 305)
        Me.txtDataEmissao.Name = "txtDataEmissao"
        Me.txtDataEmissao.Size = New System.Drawing.Size(150, 21)
        Me.txtDataEmissao.TabIndex = 8
        '
        'lblDataEntradaSaida
        '
        Me.lblDataEntradaSaida.AutoSize = True
        Me.lblDataEntradaSaida.Location = New System.Drawing.Point(812, 290)
        Me.lblDataEntradaSaida.Name = "lblDataEntradaSaida"
        Me.lblDataEntradaSaida.Text = "Data Entrada/Saída"
        '
        'txtDataEntradaSaida
        '
        Me.txtDataEntradaSaida.Location = New System.Drawing.Point(812, 305)
        Me.txtDataEntradaSaida.Name = "txtDataEntradaSaida"
        Me.txtDataEntradaSaida.Size = New System.Drawing.Size(150, 21)
        Me.txtDataEntradaSaida.TabIndex = 9
        '
        'lblCnpjCpf
        '
        Me.lblCnpjCpf.AutoSize = True
        Me.lblCnpjCpf.Location = New System.Drawing.Point(12, 330)
        Me.lblCnpjCpf.Name = "lblCnpjCpf"
        Me.lblCnpjCpf.Text = "CNPJ/CPF Participante"
        '
        'txtCnpjCpf
        '
        Me.txtCnpjCpf.Location = New System.Drawing.Point(12, 345)
        Me.txtCnpjCpf.Name = "txtCnpjCpf"
        Me.txtCnpjCpf.Size = New System.Drawing.Size(150, 21)
        Me.txtCnpjCpf.TabIndex = 10
        '
        'lblRazaoSocial
        '
        Me.lblRazaoSocial.AutoSize = True
        Me.lblRazaoSocial.Location = New System.Drawing.Point(172, 330)
        Me.lblRazaoSocial.Name = "lblRazaoSocial"
        Me.lblRazaoSocial.Text = "Razão Social"
        '
        'txtRazaoSocial
        '
        Me.txtRazaoSocial.Location = New System.Drawing.Point(172, 345)
        Me.txtRazaoSocial.Name = "txtRazaoSocial"
        Me.txtRazaoSocial.Size = New System.Drawing.Size(150, 21)
        Me.txtRazaoSocial.TabIndex = 11
        '
        'lblNaturezaOperacao
        '
        Me.lblNaturezaOperacao.AutoSize = True
        Me.lblNaturezaOperacao.Location = New System.Drawing.Point(332, 330)
        Me.lblNaturezaOperacao.Name = "lblNaturezaOperacao"
        Me.lblNaturezaOperacao.Text = "Natureza da Operação"
        '
        'txtNaturezaOperacao
        '
        Me.txtNaturezaOperacao.Location = New System.Drawing.Point(332, 345)
        Me.txtNaturezaOperacao.Name = "txtNaturezaOperacao"
        Me.txtNaturezaOperacao.Size = New System.Drawing.Size(150, 21)
        Me.txtNaturezaOperacao.TabIndex = 12
        '
        'lblCFOP
        '
        Me.lblCFOP.AutoSize = True
        Me.lblCFOP.Location = New System.Drawing.Point(492, 330)
        Me.lblCFOP.Name = "lblCFOP"
        Me.lblCFOP.Text = "CFOP"
        '
        'txtCFOP
        '
        Me.txtCFOP.Location = New System.Drawing.Point(492, 345)
        Me.txtCFOP.Name = "txtCFOP"
        Me.txtCFOP.Size = New System.Drawing.Size(150, 21)
        Me.txtCFOP.TabIndex = 13
        '
        'lblUF
        '
        Me.lblUF.AutoSize = True
        Me.lblUF.Location = New System.Drawing.Point(652, 330)
        Me.lblUF.Name = "lblUF"
        Me.lblUF.Text = "UF"
        '
        'txtUF
        '
        Me.txtUF.Location = New System.Drawing.Point(652, 345)
        Me.txtUF.Name = "txtUF"
        Me.txtUF.Size = New System.Drawing.Size(150, 21)
        Me.txtUF.TabIndex = 14
        '
        'lblIE
        '
        Me.lblIE.AutoSize = True
        Me.lblIE.Location = New System.Drawing.Point(812, 330)
        Me.lblIE.Name = "lblIE"
        Me.lblIE.Text = "Inscrição Estadual"
        '
        'txtIE
        '
        Me.txtIE.Location = New System.Drawing.Point(812, 345)
        Me.txtIE.Name = "txtIE"
        Me.txtIE.Size = New System.Drawing.Size(150, 21)
        Me.txtIE.TabIndex = 15
        '
        'lblTotalProduto
        '
        Me.lblTotalProduto.AutoSize = True
        Me.lblTotalProduto.Location = New System.Drawing.Point(12, 370)
        Me.lblTotalProduto.Name = "lblTotalProduto"
        Me.lblTotalProduto.Text = "Total dos Produtos"
        '
        'txtTotalProduto
        '
        Me.txtTotalProduto.Location = New System.Drawing.Point(12, 385)
        Me.txtTotalProduto.Name = "txtTotalProduto"
        Me.txtTotalProduto.Size = New System.Drawing.Size(150, 21)
        Me.txtTotalProduto.TabIndex = 16
        '
        'lblBaseICMS
        '
        Me.lblBaseICMS.AutoSize = True
        Me.lblBaseICMS.Location = New System.Drawing.Point(172, 370)
        Me.lblBaseICMS.Name = "lblBaseICMS"
        Me.lblBaseICMS.Text = "Base ICMS"
        '
        'txtBaseICMS
        '
        Me.txtBaseICMS.Location = New System.Drawing.Point(172, 385)
        Me.txtBaseICMS.Name = "txtBaseICMS"
        Me.txtBaseICMS.Size = New System.Drawing.Size(150, 21)
        Me.txtBaseICMS.TabIndex = 17
        '
        'lblValorICMS
        '
        Me.lblValorICMS.AutoSize = True
        Me.lblValorICMS.Location = New System.Drawing.Point(332, 370)
        Me.lblValorICMS.Name = "lblValorICMS"
        Me.lblValorICMS.Text = "Valor ICMS"
        '
        'txtValorICMS
        '
        Me.txtValorICMS.Location = New System.Drawing.Point(332, 385)
        Me.txtValorICMS.Name = "txtValorICMS"
        Me.txtValorICMS.Size = New System.Drawing.Size(150, 21)
        Me.txtValorICMS.TabIndex = 18
        '
        'lblDesconto
        '
        Me.lblDesconto.AutoSize = True
        Me.lblDesconto.Location = New System.Drawing.Point(492, 370)
        Me.lblDesconto.Name = "lblDesconto"
        Me.lblDesconto.Text = "Desconto"
        '
        'txtDesconto
        '
        Me.txtDesconto.Location = New System.Drawing.Point(492, 385)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(150, 21)
        Me.txtDesconto.TabIndex = 19
        '
        'lblValorTotal
        '
        Me.lblValorTotal.AutoSize = True
        Me.lblValorTotal.Location = New System.Drawing.Point(652, 370)
        Me.lblValorTotal.Name = "lblValorTotal"
        Me.lblValorTotal.Text = "Valor Total"
        '
        'txtValorTotal
        '
        Me.txtValorTotal.Location = New System.Drawing.Point(652, 385)
        Me.txtValorTotal.Name = "txtValorTotal"
        Me.txtValorTotal.Size = New System.Drawing.Size(150, 21)
        Me.txtValorTotal.TabIndex = 20
        '
        'lblObsContribuinte
        '
        Me.lblObsContribuinte.AutoSize = True
        Me.lblObsContribuinte.Location = New System.Drawing.Point(812, 370)
        Me.lblObsContribuinte.Name = "lblObsContribuinte"
        Me.lblObsContribuinte.Text = "Observação"
        '
        'txtObsContribuinte
        '
        Me.txtObsContribuinte.Location = New System.Drawing.Point(812, 385)
        Me.txtObsContribuinte.Name = "txtObsContribuinte"
        Me.txtObsContribuinte.Size = New System.Drawing.Size(150, 21)
        Me.txtObsContribuinte.TabIndex = 21
        '
        'rbEntrada
        '
        Me.rbEntrada.AutoSize = True
        Me.rbEntrada.Location = New System.Drawing.Point(12, 410)
        Me.rbEntrada.Name = "rbEntrada"
        Me.rbEntrada.Text = "Entrada"
        Me.rbEntrada.TabIndex = 22
        '
        'rbSaida
        '
        Me.rbSaida.AutoSize = True
        Me.rbSaida.Location = New System.Drawing.Point(172, 410)
        Me.rbSaida.Name = "rbSaida"
        Me.rbSaida.Text = "Saída"
        Me.rbSaida.TabIndex = 23
        '
        'btnAtualizar
        '
        Me.btnAtualizar.Location = New System.Drawing.Point(640, 24)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(90, 28)
        Me.btnAtualizar.TabIndex = 24
        Me.btnAtualizar.Text = "Atualizar"
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'btnNovo
        '
        Me.btnNovo.Location = New System.Drawing.Point(12, 665)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(90, 28)
        Me.btnNovo.TabIndex = 25
        Me.btnNovo.Text = "Novo"
        Me.btnNovo.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(112, 665)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(90, 28)
        Me.btnSalvar.TabIndex = 26
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(878, 665)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(90, 28)
        Me.btnSair.TabIndex = 27
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 60)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(956, 220)
        Me.DataGridView1.TabIndex = 28
        '
        'DataGridItens
        '
        Me.DataGridItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridItens.Location = New System.Drawing.Point(12, 470)
        Me.DataGridItens.Name = "DataGridItens"
        Me.DataGridItens.Size = New System.Drawing.Size(956, 180)
        Me.DataGridItens.TabIndex = 29
        '
        'frmNF1Entrada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 705)
        Me.Controls.Add(Me.dtpDataInicio)
        Me.Controls.Add(Me.dtpDataFinal)
        Me.Controls.Add(Me.cmbModelo)
        Me.Controls.Add(Me.txtNumeroPesquisa)
        Me.Controls.Add(Me.txtSerie)
        Me.Controls.Add(Me.txtNumero)
        Me.Controls.Add(Me.txtCNPJCPFEmitente)
        Me.Controls.Add(Me.txtModeloDocumento)
        Me.Controls.Add(Me.txtDataEmissao)
        Me.Controls.Add(Me.txtDataEntradaSaida)
        Me.Controls.Add(Me.txtCnpjCpf)
        Me.Controls.Add(Me.txtRazaoSocial)
        Me.Controls.Add(Me.txtNaturezaOperacao)
        Me.Controls.Add(Me.txtCFOP)
        Me.Controls.Add(Me.txtUF)
        Me.Controls.Add(Me.txtIE)
        Me.Controls.Add(Me.txtTotalProduto)
        Me.Controls.Add(Me.txtBaseICMS)
        Me.Controls.Add(Me.txtValorICMS)
        Me.Controls.Add(Me.txtDesconto)
        Me.Controls.Add(Me.txtValorTotal)
        Me.Controls.Add(Me.txtObsContribuinte)
        Me.Controls.Add(Me.rbEntrada)
        Me.Controls.Add(Me.rbSaida)
        Me.Controls.Add(Me.btnAtualizar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.lblDataInicio)
        Me.Controls.Add(Me.lblDataFinal)
        Me.Controls.Add(Me.lblModelo)
        Me.Controls.Add(Me.lblNumeroPesquisa)
        Me.Controls.Add(Me.lblSerie)
        Me.Controls.Add(Me.lblNumero)
        Me.Controls.Add(Me.lblCNPJCPFEmitente)
        Me.Controls.Add(Me.lblModeloDocumento)
        Me.Controls.Add(Me.lblDataEmissao)
        Me.Controls.Add(Me.lblDataEntradaSaida)
        Me.Controls.Add(Me.lblCnpjCpf)
        Me.Controls.Add(Me.lblRazaoSocial)
        Me.Controls.Add(Me.lblNaturezaOperacao)
        Me.Controls.Add(Me.lblCFOP)
        Me.Controls.Add(Me.lblUF)
        Me.Controls.Add(Me.lblIE)
        Me.Controls.Add(Me.lblTotalProduto)
        Me.Controls.Add(Me.lblBaseICMS)
        Me.Controls.Add(Me.lblValorICMS)
        Me.Controls.Add(Me.lblDesconto)
        Me.Controls.Add(Me.lblValorTotal)
        Me.Controls.Add(Me.lblObsContribuinte)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DataGridItens)
        Me.Name = "frmNF1Entrada"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmNF1Entrada"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpDataInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDataFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbModelo As System.Windows.Forms.ComboBox
    Friend WithEvents txtNumeroPesquisa As System.Windows.Forms.TextBox
    Friend WithEvents txtSerie As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents txtCNPJCPFEmitente As System.Windows.Forms.TextBox
    Friend WithEvents txtModeloDocumento As System.Windows.Forms.TextBox
    Friend WithEvents txtDataEmissao As System.Windows.Forms.TextBox
    Friend WithEvents txtDataEntradaSaida As System.Windows.Forms.TextBox
    Friend WithEvents txtCnpjCpf As System.Windows.Forms.TextBox
    Friend WithEvents txtRazaoSocial As System.Windows.Forms.TextBox
    Friend WithEvents txtNaturezaOperacao As System.Windows.Forms.TextBox
    Friend WithEvents txtCFOP As System.Windows.Forms.TextBox
    Friend WithEvents txtUF As System.Windows.Forms.TextBox
    Friend WithEvents txtIE As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalProduto As System.Windows.Forms.TextBox
    Friend WithEvents txtBaseICMS As System.Windows.Forms.TextBox
    Friend WithEvents txtValorICMS As System.Windows.Forms.TextBox
    Friend WithEvents txtDesconto As System.Windows.Forms.TextBox
    Friend WithEvents txtValorTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtObsContribuinte As System.Windows.Forms.TextBox
    Friend WithEvents rbEntrada As System.Windows.Forms.RadioButton
    Friend WithEvents rbSaida As System.Windows.Forms.RadioButton
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents lblDataInicio As System.Windows.Forms.Label
    Friend WithEvents lblDataFinal As System.Windows.Forms.Label
    Friend WithEvents lblModelo As System.Windows.Forms.Label
    Friend WithEvents lblNumeroPesquisa As System.Windows.Forms.Label
    Friend WithEvents lblSerie As System.Windows.Forms.Label
    Friend WithEvents lblNumero As System.Windows.Forms.Label
    Friend WithEvents lblCNPJCPFEmitente As System.Windows.Forms.Label
    Friend WithEvents lblModeloDocumento As System.Windows.Forms.Label
    Friend WithEvents lblDataEmissao As System.Windows.Forms.Label
    Friend WithEvents lblDataEntradaSaida As System.Windows.Forms.Label
    Friend WithEvents lblCnpjCpf As System.Windows.Forms.Label
    Friend WithEvents lblRazaoSocial As System.Windows.Forms.Label
    Friend WithEvents lblNaturezaOperacao As System.Windows.Forms.Label
    Friend WithEvents lblCFOP As System.Windows.Forms.Label
    Friend WithEvents lblUF As System.Windows.Forms.Label
    Friend WithEvents lblIE As System.Windows.Forms.Label
    Friend WithEvents lblTotalProduto As System.Windows.Forms.Label
    Friend WithEvents lblBaseICMS As System.Windows.Forms.Label
    Friend WithEvents lblValorICMS As System.Windows.Forms.Label
    Friend WithEvents lblDesconto As System.Windows.Forms.Label
    Friend WithEvents lblValorTotal As System.Windows.Forms.Label
    Friend WithEvents lblObsContribuinte As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridItens As System.Windows.Forms.DataGridView
End Class
