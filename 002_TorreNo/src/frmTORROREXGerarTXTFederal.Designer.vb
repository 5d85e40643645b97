<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTORROREXGerarTXTFederal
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
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbTipoRemessa = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.txtNUM_REC_ANTERI = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExecutar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtCompetencia = New System.Windows.Forms.DateTimePicker()
        Me.btnRefreshTarefa = New System.Windows.Forms.Button()
        Me.lblDetalhe = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkLimparCOD_CTA = New System.Windows.Forms.CheckBox()
        Me.txtEmailOperador = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkSomenteBlocoP = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCODVER = New System.Windows.Forms.TextBox()
        Me.cmbIndSitEsp = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkProcessamentoLocal = New System.Windows.Forms.CheckBox()
        Me.chkSemMovimento = New System.Windows.Forms.CheckBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtArquivo = New System.Windows.Forms.TextBox()
        Me.lblStatusGeral = New System.Windows.Forms.Label()
        Me.btnRefazerTarefa = New System.Windows.Forms.Button()
        Me.chkHistTarefa = New System.Windows.Forms.CheckBox()
        Me.txtCNPJConsideradoMatriz = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFAX = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCNPJ = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUF = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbUsuario = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtNro = New System.Windows.Forms.TextBox()
        Me.txtComplemento = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCodigoCidade = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCEP = New System.Windows.Forms.TextBox()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.txtBairro = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCRC = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtCPF = New System.Windows.Forms.TextBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(0, 22)
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.cmbTipoRemessa, Me.ToolStripSeparator4, Me.ToolStripLabel4, Me.txtNUM_REC_ANTERI, Me.ToolStripSeparator5, Me.btnExecutar, Me.ToolStripSeparator1, Me.ToolStripLabel1})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1018, 25)
        Me.ToolStrip.TabIndex = 7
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
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripLabel3.Text = "Tipo de Remessa:"
        '
        'cmbTipoRemessa
        '
        Me.cmbTipoRemessa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoRemessa.Name = "cmbTipoRemessa"
        Me.cmbTipoRemessa.Size = New System.Drawing.Size(210, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripLabel4.Text = "Nr. Recibo Escrit. Anterior:"
        '
        'txtNUM_REC_ANTERI
        '
        Me.txtNUM_REC_ANTERI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNUM_REC_ANTERI.Name = "txtNUM_REC_ANTERI"
        Me.txtNUM_REC_ANTERI.Size = New System.Drawing.Size(260, 25)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnExecutar
        '
        Me.btnExecutar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExecutar.Image = My.Resources.Resources.DoubleRightArrowHS
        Me.btnExecutar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExecutar.Name = "btnExecutar"
        Me.btnExecutar.Size = New System.Drawing.Size(23, 22)
        Me.btnExecutar.Text = "ToolStripButton1"
        Me.btnExecutar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExecutar.ToolTipText = "Gerar o Arquivo EFD"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripLabel1.Text = "Competência:"
        '
        'txtCompetencia
        '
        Me.txtCompetencia.CustomFormat = "MM/yyyy"
        Me.txtCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCompetencia.Location = New System.Drawing.Point(879, 3)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.ShowUpDown = True
        Me.txtCompetencia.Size = New System.Drawing.Size(66, 20)
        Me.txtCompetencia.TabIndex = 106
        Me.txtCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'btnRefreshTarefa
        '
        Me.btnRefreshTarefa.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshTarefa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshTarefa.Location = New System.Drawing.Point(869, 418)
        Me.btnRefreshTarefa.Name = "btnRefreshTarefa"
        Me.btnRefreshTarefa.Size = New System.Drawing.Size(68, 29)
        Me.btnRefreshTarefa.TabIndex = 114
        Me.btnRefreshTarefa.Text = "Refresh"
        Me.btnRefreshTarefa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshTarefa.UseVisualStyleBackColor = True
        '
        'lblDetalhe
        '
        Me.lblDetalhe.BackColor = System.Drawing.Color.LightSlateGray
        Me.lblDetalhe.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetalhe.ForeColor = System.Drawing.SystemColors.Control
        Me.lblDetalhe.Location = New System.Drawing.Point(496, 150)
        Me.lblDetalhe.Name = "lblDetalhe"
        Me.lblDetalhe.Size = New System.Drawing.Size(512, 24)
        Me.lblDetalhe.TabIndex = 112
        Me.lblDetalhe.Text = "Etapas"
        Me.lblDetalhe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToOrderColumns = True
        Me.dgv.AllowUserToResizeColumns = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(496, 172)
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New System.Drawing.Size(512, 240)
        Me.dgv.TabIndex = 111
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkLimparCOD_CTA)
        Me.GroupBox3.Controls.Add(Me.txtEmailOperador)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.chkSomenteBlocoP)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtCODVER)
        Me.GroupBox3.Controls.Add(Me.cmbIndSitEsp)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.chkProcessamentoLocal)
        Me.GroupBox3.Controls.Add(Me.chkSemMovimento)
        Me.GroupBox3.Controls.Add(Me.btnBrowse)
        Me.GroupBox3.Controls.Add(Me.txtArquivo)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 29)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(996, 100)
        Me.GroupBox3.TabIndex = 110
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Arquivo:"
        '
        'chkLimparCOD_CTA
        '
        Me.chkLimparCOD_CTA.AutoSize = True
        Me.chkLimparCOD_CTA.Checked = True
        Me.chkLimparCOD_CTA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLimparCOD_CTA.Location = New System.Drawing.Point(10, 52)
        Me.chkLimparCOD_CTA.Name = "chkLimparCOD_CTA"
        Me.chkLimparCOD_CTA.Size = New System.Drawing.Size(335, 17)
        Me.chkLimparCOD_CTA.TabIndex = 112
        Me.chkLimparCOD_CTA.Text = "Não Informar Contas Contábeis nos Registros (Ignorar COD_CTA)"
        Me.chkLimparCOD_CTA.UseVisualStyleBackColor = True
        '
        'txtEmailOperador
        '
        Me.txtEmailOperador.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailOperador.Location = New System.Drawing.Point(592, 74)
        Me.txtEmailOperador.MaxLength = 60
        Me.txtEmailOperador.Name = "txtEmailOperador"
        Me.txtEmailOperador.Size = New System.Drawing.Size(370, 20)
        Me.txtEmailOperador.TabIndex = 110
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(589, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 109
        Me.Label12.Text = "Email Operador"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSomenteBlocoP
        '
        Me.chkSomenteBlocoP.AutoSize = True
        Me.chkSomenteBlocoP.Location = New System.Drawing.Point(10, 75)
        Me.chkSomenteBlocoP.Name = "chkSomenteBlocoP"
        Me.chkSomenteBlocoP.Size = New System.Drawing.Size(373, 17)
        Me.chkSomenteBlocoP.TabIndex = 105
        Me.chkSomenteBlocoP.Text = "Gerar somente com os registros do Bloco P ( Contribuição Previdenciária )"
        Me.chkSomenteBlocoP.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(684, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(208, 13)
        Me.Label10.TabIndex = 105
        Me.Label10.Text = "Indicação de Situação Especial (Opcional)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCODVER
        '
        Me.txtCODVER.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCODVER.Location = New System.Drawing.Point(543, 27)
        Me.txtCODVER.MaxLength = 3
        Me.txtCODVER.Name = "txtCODVER"
        Me.txtCODVER.Size = New System.Drawing.Size(43, 20)
        Me.txtCODVER.TabIndex = 104
        '
        'cmbIndSitEsp
        '
        Me.cmbIndSitEsp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIndSitEsp.FormattingEnabled = True
        Me.cmbIndSitEsp.Location = New System.Drawing.Point(684, 26)
        Me.cmbIndSitEsp.Name = "cmbIndSitEsp"
        Me.cmbIndSitEsp.Size = New System.Drawing.Size(225, 21)
        Me.cmbIndSitEsp.TabIndex = 104
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(540, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 13)
        Me.Label11.TabIndex = 103
        Me.Label11.Text = "Versão LayOut PVA"
        '
        'chkProcessamentoLocal
        '
        Me.chkProcessamentoLocal.AutoSize = True
        Me.chkProcessamentoLocal.Location = New System.Drawing.Point(420, 52)
        Me.chkProcessamentoLocal.Name = "chkProcessamentoLocal"
        Me.chkProcessamentoLocal.Size = New System.Drawing.Size(128, 17)
        Me.chkProcessamentoLocal.TabIndex = 15
        Me.chkProcessamentoLocal.Text = "Processamento Local"
        Me.chkProcessamentoLocal.UseVisualStyleBackColor = True
        '
        'chkSemMovimento
        '
        Me.chkSemMovimento.AutoSize = True
        Me.chkSemMovimento.Location = New System.Drawing.Point(420, 75)
        Me.chkSemMovimento.Name = "chkSemMovimento"
        Me.chkSemMovimento.Size = New System.Drawing.Size(102, 17)
        Me.chkSemMovimento.TabIndex = 14
        Me.chkSemMovimento.Text = "Sem Movimento"
        Me.chkSemMovimento.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = My.Resources.Resources.openHS
        Me.btnBrowse.Location = New System.Drawing.Point(493, 26)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(32, 22)
        Me.btnBrowse.TabIndex = 11
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtArquivo
        '
        Me.txtArquivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArquivo.Location = New System.Drawing.Point(11, 27)
        Me.txtArquivo.Name = "txtArquivo"
        Me.txtArquivo.ReadOnly = True
        Me.txtArquivo.Size = New System.Drawing.Size(480, 20)
        Me.txtArquivo.TabIndex = 0
        '
        'lblStatusGeral
        '
        Me.lblStatusGeral.AutoSize = True
        Me.lblStatusGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusGeral.Location = New System.Drawing.Point(493, 426)
        Me.lblStatusGeral.Name = "lblStatusGeral"
        Me.lblStatusGeral.Size = New System.Drawing.Size(40, 13)
        Me.lblStatusGeral.TabIndex = 115
        Me.lblStatusGeral.Text = "Status:"
        Me.lblStatusGeral.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRefazerTarefa
        '
        Me.btnRefazerTarefa.Image = My.Resources.Resources.Edit_UndoHS
        Me.btnRefazerTarefa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefazerTarefa.Location = New System.Drawing.Point(943, 418)
        Me.btnRefazerTarefa.Name = "btnRefazerTarefa"
        Me.btnRefazerTarefa.Size = New System.Drawing.Size(65, 29)
        Me.btnRefazerTarefa.TabIndex = 129
        Me.btnRefazerTarefa.Text = "Refazer"
        Me.btnRefazerTarefa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefazerTarefa.UseVisualStyleBackColor = True
        '
        'chkHistTarefa
        '
        Me.chkHistTarefa.AutoSize = True
        Me.chkHistTarefa.Location = New System.Drawing.Point(777, 425)
        Me.chkHistTarefa.Name = "chkHistTarefa"
        Me.chkHistTarefa.Size = New System.Drawing.Size(86, 17)
        Me.chkHistTarefa.TabIndex = 128
        Me.chkHistTarefa.Text = "Apenas Hist."
        Me.chkHistTarefa.UseVisualStyleBackColor = True
        '
        'txtCNPJConsideradoMatriz
        '
        Me.txtCNPJConsideradoMatriz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNPJConsideradoMatriz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJConsideradoMatriz.Location = New System.Drawing.Point(213, 424)
        Me.txtCNPJConsideradoMatriz.MaxLength = 11
        Me.txtCNPJConsideradoMatriz.Name = "txtCNPJConsideradoMatriz"
        Me.txtCNPJConsideradoMatriz.ReadOnly = True
        Me.txtCNPJConsideradoMatriz.Size = New System.Drawing.Size(121, 20)
        Me.txtCNPJConsideradoMatriz.TabIndex = 131
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 426)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 13)
        Me.Label13.TabIndex = 130
        Me.Label13.Text = "CNPJ Considerado como Matriz:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtFAX)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.txtTelefone)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.txtCNPJ)
        Me.GroupBox4.Controls.Add(Me.txtEmail)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.txtNome)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.txtUF)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.cmbUsuario)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.txtNro)
        Me.GroupBox4.Controls.Add(Me.txtComplemento)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.txtCodigoCidade)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.txtCEP)
        Me.GroupBox4.Controls.Add(Me.txtCidade)
        Me.GroupBox4.Controls.Add(Me.txtBairro)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtEndereco)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.txtCRC)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.txtCPF)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 133)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(480, 288)
        Me.GroupBox4.TabIndex = 132
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " Dados do Contabilista : "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(372, 237)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 13)
        Me.Label15.TabIndex = 114
        Me.Label15.Text = "FAX"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFAX
        '
        Me.txtFAX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAX.Location = New System.Drawing.Point(375, 253)
        Me.txtFAX.MaxLength = 11
        Me.txtFAX.Name = "txtFAX"
        Me.txtFAX.ReadOnly = True
        Me.txtFAX.Size = New System.Drawing.Size(97, 20)
        Me.txtFAX.TabIndex = 113
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(268, 237)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 13)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "Telefone"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTelefone
        '
        Me.txtTelefone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTelefone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefone.Location = New System.Drawing.Point(271, 253)
        Me.txtTelefone.MaxLength = 11
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.ReadOnly = True
        Me.txtTelefone.Size = New System.Drawing.Size(97, 20)
        Me.txtTelefone.TabIndex = 111
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "CNPJ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCNPJ
        '
        Me.txtCNPJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCNPJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPJ.Location = New System.Drawing.Point(12, 89)
        Me.txtCNPJ.MaxLength = 14
        Me.txtCNPJ.Name = "txtCNPJ"
        Me.txtCNPJ.ReadOnly = True
        Me.txtCNPJ.Size = New System.Drawing.Size(117, 20)
        Me.txtCNPJ.TabIndex = 109
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Location = New System.Drawing.Point(12, 253)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(222, 20)
        Me.txtEmail.TabIndex = 108
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 237)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 107
        Me.Label3.Text = "Email"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNome
        '
        Me.txtNome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNome.Location = New System.Drawing.Point(144, 89)
        Me.txtNome.MaxLength = 30
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(328, 20)
        Me.txtNome.TabIndex = 106
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(141, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Nome"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUF
        '
        Me.txtUF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUF.Location = New System.Drawing.Point(281, 169)
        Me.txtUF.MaxLength = 10
        Me.txtUF.Name = "txtUF"
        Me.txtUF.ReadOnly = True
        Me.txtUF.Size = New System.Drawing.Size(61, 20)
        Me.txtUF.TabIndex = 104
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 13)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Usuário Contabilista"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbUsuario
        '
        Me.cmbUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUsuario.FormattingEnabled = True
        Me.cmbUsuario.Location = New System.Drawing.Point(12, 40)
        Me.cmbUsuario.Name = "cmbUsuario"
        Me.cmbUsuario.Size = New System.Drawing.Size(190, 21)
        Me.cmbUsuario.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(278, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 102
        Me.Label9.Text = "UF"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(337, 114)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 13)
        Me.Label23.TabIndex = 101
        Me.Label23.Text = "Nro.:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNro
        '
        Me.txtNro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNro.Location = New System.Drawing.Point(337, 129)
        Me.txtNro.MaxLength = 10
        Me.txtNro.Name = "txtNro"
        Me.txtNro.ReadOnly = True
        Me.txtNro.Size = New System.Drawing.Size(62, 20)
        Me.txtNro.TabIndex = 100
        '
        'txtComplemento
        '
        Me.txtComplemento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComplemento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComplemento.Location = New System.Drawing.Point(12, 169)
        Me.txtComplemento.MaxLength = 30
        Me.txtComplemento.Name = "txtComplemento"
        Me.txtComplemento.ReadOnly = True
        Me.txtComplemento.Size = New System.Drawing.Size(253, 20)
        Me.txtComplemento.TabIndex = 99
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(9, 156)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 13)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "Complemento"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCodigoCidade
        '
        Me.txtCodigoCidade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodigoCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCidade.Location = New System.Drawing.Point(190, 211)
        Me.txtCodigoCidade.MaxLength = 7
        Me.txtCodigoCidade.Name = "txtCodigoCidade"
        Me.txtCodigoCidade.ReadOnly = True
        Me.txtCodigoCidade.Size = New System.Drawing.Size(75, 20)
        Me.txtCodigoCidade.TabIndex = 96
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(404, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 94
        Me.Label6.Text = "CEP"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(187, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 93
        Me.Label5.Text = "Cidade"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 92
        Me.Label7.Text = "Bairro"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCEP
        '
        Me.txtCEP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCEP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCEP.Location = New System.Drawing.Point(407, 129)
        Me.txtCEP.MaxLength = 8
        Me.txtCEP.Name = "txtCEP"
        Me.txtCEP.ReadOnly = True
        Me.txtCEP.Size = New System.Drawing.Size(65, 20)
        Me.txtCEP.TabIndex = 90
        '
        'txtCidade
        '
        Me.txtCidade.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidade.Location = New System.Drawing.Point(271, 211)
        Me.txtCidade.MaxLength = 30
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.ReadOnly = True
        Me.txtCidade.Size = New System.Drawing.Size(201, 20)
        Me.txtCidade.TabIndex = 89
        '
        'txtBairro
        '
        Me.txtBairro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBairro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBairro.Location = New System.Drawing.Point(12, 211)
        Me.txtBairro.MaxLength = 30
        Me.txtBairro.Name = "txtBairro"
        Me.txtBairro.ReadOnly = True
        Me.txtBairro.Size = New System.Drawing.Size(152, 20)
        Me.txtBairro.TabIndex = 88
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 91
        Me.Label8.Text = "Endereço"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEndereco
        '
        Me.txtEndereco.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(12, 129)
        Me.txtEndereco.MaxLength = 40
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.ReadOnly = True
        Me.txtEndereco.Size = New System.Drawing.Size(310, 20)
        Me.txtEndereco.TabIndex = 87
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(229, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 86
        Me.Label16.Text = "CRC"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCRC
        '
        Me.txtCRC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCRC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCRC.Location = New System.Drawing.Point(232, 41)
        Me.txtCRC.MaxLength = 11
        Me.txtCRC.Name = "txtCRC"
        Me.txtCRC.ReadOnly = True
        Me.txtCRC.Size = New System.Drawing.Size(100, 20)
        Me.txtCRC.TabIndex = 85
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(346, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 13)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "CPF"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCPF
        '
        Me.txtCPF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPF.Location = New System.Drawing.Point(349, 41)
        Me.txtCPF.MaxLength = 11
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.ReadOnly = True
        Me.txtCPF.Size = New System.Drawing.Size(100, 20)
        Me.txtCPF.TabIndex = 83
        '
        'frmTORROREXGerarTXTFederal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 452)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtCNPJConsideradoMatriz)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnRefazerTarefa)
        Me.Controls.Add(Me.chkHistTarefa)
        Me.Controls.Add(Me.lblStatusGeral)
        Me.Controls.Add(Me.btnRefreshTarefa)
        Me.Controls.Add(Me.lblDetalhe)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtCompetencia)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTORROREXGerarTXTFederal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gerar Arquivo EFD do SPED Fiscal FEDERAL"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnExecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbTipoRemessa As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtNUM_REC_ANTERI As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtCompetencia As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnRefreshTarefa As System.Windows.Forms.Button
    Friend WithEvents lblDetalhe As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmailOperador As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkSomenteBlocoP As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCODVER As System.Windows.Forms.TextBox
    Friend WithEvents cmbIndSitEsp As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkProcessamentoLocal As System.Windows.Forms.CheckBox
    Friend WithEvents chkSemMovimento As System.Windows.Forms.CheckBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtArquivo As System.Windows.Forms.TextBox
    Friend WithEvents lblStatusGeral As System.Windows.Forms.Label
    Friend WithEvents chkLimparCOD_CTA As System.Windows.Forms.CheckBox
    Friend WithEvents btnRefazerTarefa As System.Windows.Forms.Button
    Friend WithEvents chkHistTarefa As System.Windows.Forms.CheckBox
    Friend WithEvents txtCNPJConsideradoMatriz As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtFAX As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCNPJ As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUF As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtNro As System.Windows.Forms.TextBox
    Friend WithEvents txtComplemento As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCodigoCidade As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCEP As System.Windows.Forms.TextBox
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents txtBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCRC As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCPF As System.Windows.Forms.TextBox
End Class
