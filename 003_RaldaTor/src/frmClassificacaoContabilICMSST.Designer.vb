<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClassificacaoContabilICMSST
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSalvar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbFiltro = New System.Windows.Forms.ToolStripComboBox()
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lstCaixasEntrada = New System.Windows.Forms.ListBox()
        Me.chkRefletirSalvar = New System.Windows.Forms.CheckBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.txtContaContabilDebitoICMSSTTotalCreditos = New System.Windows.Forms.TextBox()
        Me.txtContaContabilCreditoICMSSTTotalCreditos = New System.Windows.Forms.TextBox()
        Me.txtHistoricoICMSSTTotalCreditos = New System.Windows.Forms.TextBox()
        Me.txtComplementoHistoricoPadraoICMSSTTotalCreditos = New System.Windows.Forms.TextBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.grpICMSTotaisCredito = New System.Windows.Forms.GroupBox()
        Me.grpICMSTotaisDebitos = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtComplementoHistoricoPadraoICMSSTTotalDebitos = New System.Windows.Forms.TextBox()
        Me.txtHistoricoICMSSTTotalDebitos = New System.Windows.Forms.TextBox()
        Me.txtContaContabilCreditoICMSSTTotalDebitos = New System.Windows.Forms.TextBox()
        Me.txtContaContabilDebitoICMSSTTotalDebitos = New System.Windows.Forms.TextBox()
        Me.grpICMSImpostosRecolher = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtComplementoHistoricoPadraoICMSSTTotalRecolher = New System.Windows.Forms.TextBox()
        Me.txtHistoricoICMSSTTotalRecolher = New System.Windows.Forms.TextBox()
        Me.txtContaContabilCreditoICMSSTTotalRecolher = New System.Windows.Forms.TextBox()
        Me.txtContaContabilDebitoICMSSTTotalRecolher = New System.Windows.Forms.TextBox()
        Me.grpICMSImpostosCompensar = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtComplementoHistoricoPadraoICMSSTTotalCompensar = New System.Windows.Forms.TextBox()
        Me.txtHistoricoICMSSTTotalCompensar = New System.Windows.Forms.TextBox()
        Me.txtContaContabilCreditoICMSSTTotalCompensar = New System.Windows.Forms.TextBox()
        Me.txtContaContabilDebitoICMSSTTotalCompensar = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpICMSTotaisCredito.SuspendLayout()
        Me.grpICMSTotaisDebitos.SuspendLayout()
        Me.grpICMSImpostosRecolher.SuspendLayout()
        Me.grpICMSImpostosCompensar.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3, Me.btnSalvar, Me.ToolStripSeparator6, Me.ToolStripLabel1, Me.cmbFiltro, Me.btnRefresh, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1323, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnSalvar
        '
        Me.btnSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvar.Image = My.Resources.Resources.saveHS
        Me.btnSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvar.Text = "ToolStripButton2"
        Me.btnSalvar.ToolTipText = "Salvar o Registro"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripLabel1.Text = "Tipo:"
        '
        'cmbFiltro
        '
        Me.cmbFiltro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro.Name = "cmbFiltro"
        Me.cmbFiltro.Size = New System.Drawing.Size(350, 25)
        '
        'btnRefresh
        '
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'lstCaixasEntrada
        '
        Me.lstCaixasEntrada.FormattingEnabled = True
        Me.lstCaixasEntrada.Location = New System.Drawing.Point(1049, 57)
        Me.lstCaixasEntrada.Name = "lstCaixasEntrada"
        Me.lstCaixasEntrada.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstCaixasEntrada.Size = New System.Drawing.Size(262, 394)
        Me.lstCaixasEntrada.TabIndex = 6
        '
        'chkRefletirSalvar
        '
        Me.chkRefletirSalvar.AutoSize = True
        Me.chkRefletirSalvar.Location = New System.Drawing.Point(1049, 34)
        Me.chkRefletirSalvar.Name = "chkRefletirSalvar"
        Me.chkRefletirSalvar.Size = New System.Drawing.Size(222, 17)
        Me.chkRefletirSalvar.TabIndex = 7
        Me.chkRefletirSalvar.Text = "Refletir o Salvar nas Caixas Selecionadas"
        Me.chkRefletirSalvar.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 31)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1043, 420)
        Me.DataGridView1.TabIndex = 3
        '
        'txtContaContabilDebitoICMSSTTotalCreditos
        '
        Me.txtContaContabilDebitoICMSSTTotalCreditos.Location = New System.Drawing.Point(19, 38)
        Me.txtContaContabilDebitoICMSSTTotalCreditos.MaxLength = 20
        Me.txtContaContabilDebitoICMSSTTotalCreditos.Name = "txtContaContabilDebitoICMSSTTotalCreditos"
        Me.txtContaContabilDebitoICMSSTTotalCreditos.Size = New System.Drawing.Size(150, 20)
        Me.txtContaContabilDebitoICMSSTTotalCreditos.TabIndex = 0
        '
        'txtContaContabilCreditoICMSSTTotalCreditos
        '
        Me.txtContaContabilCreditoICMSSTTotalCreditos.Location = New System.Drawing.Point(175, 39)
        Me.txtContaContabilCreditoICMSSTTotalCreditos.MaxLength = 20
        Me.txtContaContabilCreditoICMSSTTotalCreditos.Name = "txtContaContabilCreditoICMSSTTotalCreditos"
        Me.txtContaContabilCreditoICMSSTTotalCreditos.Size = New System.Drawing.Size(150, 20)
        Me.txtContaContabilCreditoICMSSTTotalCreditos.TabIndex = 1
        '
        'txtHistoricoICMSSTTotalCreditos
        '
        Me.txtHistoricoICMSSTTotalCreditos.Location = New System.Drawing.Point(335, 39)
        Me.txtHistoricoICMSSTTotalCreditos.MaxLength = 5
        Me.txtHistoricoICMSSTTotalCreditos.Name = "txtHistoricoICMSSTTotalCreditos"
        Me.txtHistoricoICMSSTTotalCreditos.Size = New System.Drawing.Size(100, 20)
        Me.txtHistoricoICMSSTTotalCreditos.TabIndex = 2
        '
        'txtComplementoHistoricoPadraoICMSSTTotalCreditos
        '
        Me.txtComplementoHistoricoPadraoICMSSTTotalCreditos.Location = New System.Drawing.Point(448, 38)
        Me.txtComplementoHistoricoPadraoICMSSTTotalCreditos.MaxLength = 200
        Me.txtComplementoHistoricoPadraoICMSSTTotalCreditos.Multiline = True
        Me.txtComplementoHistoricoPadraoICMSSTTotalCreditos.Name = "txtComplementoHistoricoPadraoICMSSTTotalCreditos"
        Me.txtComplementoHistoricoPadraoICMSSTTotalCreditos.Size = New System.Drawing.Size(572, 20)
        Me.txtComplementoHistoricoPadraoICMSSTTotalCreditos.TabIndex = 3
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(16, 23)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(72, 13)
        Me.Label115.TabIndex = 4
        Me.Label115.Text = "Conta Debito:"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(172, 23)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(74, 13)
        Me.Label114.TabIndex = 5
        Me.Label114.Text = "Conta Crédito:"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(331, 23)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(104, 13)
        Me.Label113.TabIndex = 6
        Me.Label113.Text = "Código Hist. Padrão:"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(445, 23)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(155, 13)
        Me.Label112.TabIndex = 7
        Me.Label112.Text = "Complemento Histórico Padrão:"
        '
        'grpICMSTotaisCredito
        '
        Me.grpICMSTotaisCredito.Controls.Add(Me.Label112)
        Me.grpICMSTotaisCredito.Controls.Add(Me.Label113)
        Me.grpICMSTotaisCredito.Controls.Add(Me.Label114)
        Me.grpICMSTotaisCredito.Controls.Add(Me.Label115)
        Me.grpICMSTotaisCredito.Controls.Add(Me.txtComplementoHistoricoPadraoICMSSTTotalCreditos)
        Me.grpICMSTotaisCredito.Controls.Add(Me.txtHistoricoICMSSTTotalCreditos)
        Me.grpICMSTotaisCredito.Controls.Add(Me.txtContaContabilCreditoICMSSTTotalCreditos)
        Me.grpICMSTotaisCredito.Controls.Add(Me.txtContaContabilDebitoICMSSTTotalCreditos)
        Me.grpICMSTotaisCredito.Location = New System.Drawing.Point(12, 496)
        Me.grpICMSTotaisCredito.Name = "grpICMSTotaisCredito"
        Me.grpICMSTotaisCredito.Size = New System.Drawing.Size(1031, 72)
        Me.grpICMSTotaisCredito.TabIndex = 4
        Me.grpICMSTotaisCredito.TabStop = False
        Me.grpICMSTotaisCredito.Text = "ICMS ST - Totais de Crédito"
        '
        'grpICMSTotaisDebitos
        '
        Me.grpICMSTotaisDebitos.Controls.Add(Me.Label1)
        Me.grpICMSTotaisDebitos.Controls.Add(Me.Label2)
        Me.grpICMSTotaisDebitos.Controls.Add(Me.Label3)
        Me.grpICMSTotaisDebitos.Controls.Add(Me.Label4)
        Me.grpICMSTotaisDebitos.Controls.Add(Me.txtComplementoHistoricoPadraoICMSSTTotalDebitos)
        Me.grpICMSTotaisDebitos.Controls.Add(Me.txtHistoricoICMSSTTotalDebitos)
        Me.grpICMSTotaisDebitos.Controls.Add(Me.txtContaContabilCreditoICMSSTTotalDebitos)
        Me.grpICMSTotaisDebitos.Controls.Add(Me.txtContaContabilDebitoICMSSTTotalDebitos)
        Me.grpICMSTotaisDebitos.Location = New System.Drawing.Point(12, 486)
        Me.grpICMSTotaisDebitos.Name = "grpICMSTotaisDebitos"
        Me.grpICMSTotaisDebitos.Size = New System.Drawing.Size(1031, 72)
        Me.grpICMSTotaisDebitos.TabIndex = 8
        Me.grpICMSTotaisDebitos.TabStop = False
        Me.grpICMSTotaisDebitos.Text = "ICMS ST - Totais de Débito"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(445, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Complemento Histórico Padrão:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(331, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Código Hist. Padrão:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(172, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Conta Crédito:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Conta Debito:"
        '
        'txtComplementoHistoricoPadraoICMSSTTotalDebitos
        '
        Me.txtComplementoHistoricoPadraoICMSSTTotalDebitos.Location = New System.Drawing.Point(448, 38)
        Me.txtComplementoHistoricoPadraoICMSSTTotalDebitos.MaxLength = 200
        Me.txtComplementoHistoricoPadraoICMSSTTotalDebitos.Multiline = True
        Me.txtComplementoHistoricoPadraoICMSSTTotalDebitos.Name = "txtComplementoHistoricoPadraoICMSSTTotalDebitos"
        Me.txtComplementoHistoricoPadraoICMSSTTotalDebitos.Size = New System.Drawing.Size(572, 20)
        Me.txtComplementoHistoricoPadraoICMSSTTotalDebitos.TabIndex = 3
        '
        'txtHistoricoICMSSTTotalDebitos
        '
        Me.txtHistoricoICMSSTTotalDebitos.Location = New System.Drawing.Point(335, 39)
        Me.txtHistoricoICMSSTTotalDebitos.MaxLength = 5
        Me.txtHistoricoICMSSTTotalDebitos.Name = "txtHistoricoICMSSTTotalDebitos"
        Me.txtHistoricoICMSSTTotalDebitos.Size = New System.Drawing.Size(100, 20)
        Me.txtHistoricoICMSSTTotalDebitos.TabIndex = 2
        '
        'txtContaContabilCreditoICMSSTTotalDebitos
        '
        Me.txtContaContabilCreditoICMSSTTotalDebitos.Location = New System.Drawing.Point(175, 39)
        Me.txtContaContabilCreditoICMSSTTotalDebitos.MaxLength = 20
        Me.txtContaContabilCreditoICMSSTTotalDebitos.Name = "txtContaContabilCreditoICMSSTTotalDebitos"
        Me.txtContaContabilCreditoICMSSTTotalDebitos.Size = New System.Drawing.Size(150, 20)
        Me.txtContaContabilCreditoICMSSTTotalDebitos.TabIndex = 1
        '
        'txtContaContabilDebitoICMSSTTotalDebitos
        '
        Me.txtContaContabilDebitoICMSSTTotalDebitos.Location = New System.Drawing.Point(19, 38)
        Me.txtContaContabilDebitoICMSSTTotalDebitos.MaxLength = 20
        Me.txtContaContabilDebitoICMSSTTotalDebitos.Name = "txtContaContabilDebitoICMSSTTotalDebitos"
        Me.txtContaContabilDebitoICMSSTTotalDebitos.Size = New System.Drawing.Size(150, 20)
        Me.txtContaContabilDebitoICMSSTTotalDebitos.TabIndex = 0
        '
        'grpICMSImpostosRecolher
        '
        Me.grpICMSImpostosRecolher.Controls.Add(Me.Label5)
        Me.grpICMSImpostosRecolher.Controls.Add(Me.Label6)
        Me.grpICMSImpostosRecolher.Controls.Add(Me.Label7)
        Me.grpICMSImpostosRecolher.Controls.Add(Me.Label8)
        Me.grpICMSImpostosRecolher.Controls.Add(Me.txtComplementoHistoricoPadraoICMSSTTotalRecolher)
        Me.grpICMSImpostosRecolher.Controls.Add(Me.txtHistoricoICMSSTTotalRecolher)
        Me.grpICMSImpostosRecolher.Controls.Add(Me.txtContaContabilCreditoICMSSTTotalRecolher)
        Me.grpICMSImpostosRecolher.Controls.Add(Me.txtContaContabilDebitoICMSSTTotalRecolher)
        Me.grpICMSImpostosRecolher.Location = New System.Drawing.Point(12, 486)
        Me.grpICMSImpostosRecolher.Name = "grpICMSImpostosRecolher"
        Me.grpICMSImpostosRecolher.Size = New System.Drawing.Size(1031, 72)
        Me.grpICMSImpostosRecolher.TabIndex = 9
        Me.grpICMSImpostosRecolher.TabStop = False
        Me.grpICMSImpostosRecolher.Text = "ICMS ST - Impostos a Recolher"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(445, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Complemento Histórico Padrão:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(331, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Código Hist. Padrão:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(172, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Conta Crédito:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Conta Debito:"
        '
        'txtComplementoHistoricoPadraoICMSSTTotalRecolher
        '
        Me.txtComplementoHistoricoPadraoICMSSTTotalRecolher.Location = New System.Drawing.Point(448, 38)
        Me.txtComplementoHistoricoPadraoICMSSTTotalRecolher.MaxLength = 200
        Me.txtComplementoHistoricoPadraoICMSSTTotalRecolher.Multiline = True
        Me.txtComplementoHistoricoPadraoICMSSTTotalRecolher.Name = "txtComplementoHistoricoPadraoICMSSTTotalRecolher"
        Me.txtComplementoHistoricoPadraoICMSSTTotalRecolher.Size = New System.Drawing.Size(572, 20)
        Me.txtComplementoHistoricoPadraoICMSSTTotalRecolher.TabIndex = 3
        '
        'txtHistoricoICMSSTTotalRecolher
        '
        Me.txtHistoricoICMSSTTotalRecolher.Location = New System.Drawing.Point(335, 39)
        Me.txtHistoricoICMSSTTotalRecolher.MaxLength = 5
        Me.txtHistoricoICMSSTTotalRecolher.Name = "txtHistoricoICMSSTTotalRecolher"
        Me.txtHistoricoICMSSTTotalRecolher.Size = New System.Drawing.Size(100, 20)
        Me.txtHistoricoICMSSTTotalRecolher.TabIndex = 2
        '
        'txtContaContabilCreditoICMSSTTotalRecolher
        '
        Me.txtContaContabilCreditoICMSSTTotalRecolher.Location = New System.Drawing.Point(175, 39)
        Me.txtContaContabilCreditoICMSSTTotalRecolher.MaxLength = 20
        Me.txtContaContabilCreditoICMSSTTotalRecolher.Name = "txtContaContabilCreditoICMSSTTotalRecolher"
        Me.txtContaContabilCreditoICMSSTTotalRecolher.Size = New System.Drawing.Size(150, 20)
        Me.txtContaContabilCreditoICMSSTTotalRecolher.TabIndex = 1
        '
        'txtContaContabilDebitoICMSSTTotalRecolher
        '
        Me.txtContaContabilDebitoICMSSTTotalRecolher.Location = New System.Drawing.Point(19, 38)
        Me.txtContaContabilDebitoICMSSTTotalRecolher.MaxLength = 20
        Me.txtContaContabilDebitoICMSSTTotalRecolher.Name = "txtContaContabilDebitoICMSSTTotalRecolher"
        Me.txtContaContabilDebitoICMSSTTotalRecolher.Size = New System.Drawing.Size(150, 20)
        Me.txtContaContabilDebitoICMSSTTotalRecolher.TabIndex = 0
        '
        'grpICMSImpostosCompensar
        '
        Me.grpICMSImpostosCompensar.Controls.Add(Me.Label9)
        Me.grpICMSImpostosCompensar.Controls.Add(Me.Label10)
        Me.grpICMSImpostosCompensar.Controls.Add(Me.Label11)
        Me.grpICMSImpostosCompensar.Controls.Add(Me.Label12)
        Me.grpICMSImpostosCompensar.Controls.Add(Me.txtComplementoHistoricoPadraoICMSSTTotalCompensar)
        Me.grpICMSImpostosCompensar.Controls.Add(Me.txtHistoricoICMSSTTotalCompensar)
        Me.grpICMSImpostosCompensar.Controls.Add(Me.txtContaContabilCreditoICMSSTTotalCompensar)
        Me.grpICMSImpostosCompensar.Controls.Add(Me.txtContaContabilDebitoICMSSTTotalCompensar)
        Me.grpICMSImpostosCompensar.Location = New System.Drawing.Point(12, 486)
        Me.grpICMSImpostosCompensar.Name = "grpICMSImpostosCompensar"
        Me.grpICMSImpostosCompensar.Size = New System.Drawing.Size(1031, 72)
        Me.grpICMSImpostosCompensar.TabIndex = 10
        Me.grpICMSImpostosCompensar.TabStop = False
        Me.grpICMSImpostosCompensar.Text = "ICMS ST - Impostos a Compensar"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(445, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(155, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Complemento Histórico Padrão:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(331, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Código Hist. Padrão:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(172, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Conta Crédito:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Conta Debito:"
        '
        'txtComplementoHistoricoPadraoICMSSTTotalCompensar
        '
        Me.txtComplementoHistoricoPadraoICMSSTTotalCompensar.Location = New System.Drawing.Point(448, 38)
        Me.txtComplementoHistoricoPadraoICMSSTTotalCompensar.MaxLength = 200
        Me.txtComplementoHistoricoPadraoICMSSTTotalCompensar.Multiline = True
        Me.txtComplementoHistoricoPadraoICMSSTTotalCompensar.Name = "txtComplementoHistoricoPadraoICMSSTTotalCompensar"
        Me.txtComplementoHistoricoPadraoICMSSTTotalCompensar.Size = New System.Drawing.Size(572, 20)
        Me.txtComplementoHistoricoPadraoICMSSTTotalCompensar.TabIndex = 3
        '
        'txtHistoricoICMSSTTotalCompensar
        '
        Me.txtHistoricoICMSSTTotalCompensar.Location = New System.Drawing.Point(335, 39)
        Me.txtHistoricoICMSSTTotalCompensar.MaxLength = 5
        Me.txtHistoricoICMSSTTotalCompensar.Name = "txtHistoricoICMSSTTotalCompensar"
        Me.txtHistoricoICMSSTTotalCompensar.Size = New System.Drawing.Size(100, 20)
        Me.txtHistoricoICMSSTTotalCompensar.TabIndex = 2
        '
        'txtContaContabilCreditoICMSSTTotalCompensar
        '
        Me.txtContaContabilCreditoICMSSTTotalCompensar.Location = New System.Drawing.Point(175, 39)
        Me.txtContaContabilCreditoICMSSTTotalCompensar.MaxLength = 20
        Me.txtContaContabilCreditoICMSSTTotalCompensar.Name = "txtContaContabilCreditoICMSSTTotalCompensar"
        Me.txtContaContabilCreditoICMSSTTotalCompensar.Size = New System.Drawing.Size(150, 20)
        Me.txtContaContabilCreditoICMSSTTotalCompensar.TabIndex = 1
        '
        'txtContaContabilDebitoICMSSTTotalCompensar
        '
        Me.txtContaContabilDebitoICMSSTTotalCompensar.Location = New System.Drawing.Point(19, 38)
        Me.txtContaContabilDebitoICMSSTTotalCompensar.MaxLength = 20
        Me.txtContaContabilDebitoICMSSTTotalCompensar.Name = "txtContaContabilDebitoICMSSTTotalCompensar"
        Me.txtContaContabilDebitoICMSSTTotalCompensar.Size = New System.Drawing.Size(150, 20)
        Me.txtContaContabilDebitoICMSSTTotalCompensar.TabIndex = 0
        '
        'frmClassificacaoContabilICMSST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1323, 634)
        Me.Controls.Add(Me.grpICMSImpostosCompensar)
        Me.Controls.Add(Me.grpICMSImpostosRecolher)
        Me.Controls.Add(Me.chkRefletirSalvar)
        Me.Controls.Add(Me.grpICMSTotaisDebitos)
        Me.Controls.Add(Me.lstCaixasEntrada)
        Me.Controls.Add(Me.grpICMSTotaisCredito)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClassificacaoContabilICMSST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(TORROREX)  - Manutenção dos Parâmetros deContabilização do ICMS ST"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpICMSTotaisCredito.ResumeLayout(False)
        Me.grpICMSTotaisCredito.PerformLayout()
        Me.grpICMSTotaisDebitos.ResumeLayout(False)
        Me.grpICMSTotaisDebitos.PerformLayout()
        Me.grpICMSImpostosRecolher.ResumeLayout(False)
        Me.grpICMSImpostosRecolher.PerformLayout()
        Me.grpICMSImpostosCompensar.ResumeLayout(False)
        Me.grpICMSImpostosCompensar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmbFiltro As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lstCaixasEntrada As System.Windows.Forms.ListBox
    Friend WithEvents chkRefletirSalvar As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents txtContaContabilDebitoICMSSTTotalCreditos As System.Windows.Forms.TextBox
    Friend WithEvents txtContaContabilCreditoICMSSTTotalCreditos As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoricoICMSSTTotalCreditos As System.Windows.Forms.TextBox
    Friend WithEvents txtComplementoHistoricoPadraoICMSSTTotalCreditos As System.Windows.Forms.TextBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents grpICMSTotaisCredito As System.Windows.Forms.GroupBox
    Friend WithEvents grpICMSTotaisDebitos As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtComplementoHistoricoPadraoICMSSTTotalDebitos As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoricoICMSSTTotalDebitos As System.Windows.Forms.TextBox
    Friend WithEvents txtContaContabilCreditoICMSSTTotalDebitos As System.Windows.Forms.TextBox
    Friend WithEvents txtContaContabilDebitoICMSSTTotalDebitos As System.Windows.Forms.TextBox
    Friend WithEvents grpICMSImpostosRecolher As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtComplementoHistoricoPadraoICMSSTTotalRecolher As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoricoICMSSTTotalRecolher As System.Windows.Forms.TextBox
    Friend WithEvents txtContaContabilCreditoICMSSTTotalRecolher As System.Windows.Forms.TextBox
    Friend WithEvents txtContaContabilDebitoICMSSTTotalRecolher As System.Windows.Forms.TextBox
    Friend WithEvents grpICMSImpostosCompensar As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtComplementoHistoricoPadraoICMSSTTotalCompensar As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoricoICMSSTTotalCompensar As System.Windows.Forms.TextBox
    Friend WithEvents txtContaContabilCreditoICMSSTTotalCompensar As System.Windows.Forms.TextBox
    Friend WithEvents txtContaContabilDebitoICMSSTTotalCompensar As System.Windows.Forms.TextBox
End Class
