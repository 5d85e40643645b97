<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaDeAnexos
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaDeAnexos))
        Me.tabAnexos = New System.Windows.Forms.TabControl()
        Me.TabAnexo1 = New System.Windows.Forms.TabPage()
        Me.TabAnexo2 = New System.Windows.Forms.TabPage()
        Me.TabAnexo3 = New System.Windows.Forms.TabPage()
        Me.TabAnexo4 = New System.Windows.Forms.TabPage()
        Me.TabAnexo5 = New System.Windows.Forms.TabPage()
        Me.TabAnexo6 = New System.Windows.Forms.TabPage()
        Me.ToolBar1 = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Dtg = New System.Windows.Forms.DataGridView()
        Me.cmbAnexos = New System.Windows.Forms.ComboBox()
        Me.dtgRepartTrib = New System.Windows.Forms.DataGridView()
        Me.lblReparticaoTrib = New System.Windows.Forms.Label()
        Me.pnlReparticao = New System.Windows.Forms.Panel()
        Me.tabAnexos.SuspendLayout()
        Me.ToolBar1.SuspendLayout()
        CType(Me.Dtg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgRepartTrib, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReparticao.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabAnexos
        '
        Me.tabAnexos.Controls.Add(Me.TabAnexo1)
        Me.tabAnexos.Controls.Add(Me.TabAnexo2)
        Me.tabAnexos.Controls.Add(Me.TabAnexo3)
        Me.tabAnexos.Controls.Add(Me.TabAnexo4)
        Me.tabAnexos.Controls.Add(Me.TabAnexo5)
        Me.tabAnexos.Controls.Add(Me.TabAnexo6)
        Me.tabAnexos.Location = New System.Drawing.Point(12, 26)
        Me.tabAnexos.Name = "tabAnexos"
        Me.tabAnexos.SelectedIndex = 0
        Me.tabAnexos.Size = New System.Drawing.Size(1031, 84)
        Me.tabAnexos.TabIndex = 0
        '
        'TabAnexo1
        '
        Me.TabAnexo1.Location = New System.Drawing.Point(4, 22)
        Me.TabAnexo1.Name = "TabAnexo1"
        Me.TabAnexo1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnexo1.Size = New System.Drawing.Size(1023, 58)
        Me.TabAnexo1.TabIndex = 0
        Me.TabAnexo1.Text = "I - Comércio"
        Me.TabAnexo1.UseVisualStyleBackColor = True
        '
        'TabAnexo2
        '
        Me.TabAnexo2.Location = New System.Drawing.Point(4, 22)
        Me.TabAnexo2.Name = "TabAnexo2"
        Me.TabAnexo2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnexo2.Size = New System.Drawing.Size(1023, 58)
        Me.TabAnexo2.TabIndex = 1
        Me.TabAnexo2.Text = "II - Indústria"
        Me.TabAnexo2.UseVisualStyleBackColor = True
        '
        'TabAnexo3
        '
        Me.TabAnexo3.Location = New System.Drawing.Point(4, 22)
        Me.TabAnexo3.Name = "TabAnexo3"
        Me.TabAnexo3.Size = New System.Drawing.Size(1023, 58)
        Me.TabAnexo3.TabIndex = 2
        Me.TabAnexo3.Text = "III - Serviços e Locação de Bens Móveis"
        Me.TabAnexo3.UseVisualStyleBackColor = True
        '
        'TabAnexo4
        '
        Me.TabAnexo4.Location = New System.Drawing.Point(4, 22)
        Me.TabAnexo4.Name = "TabAnexo4"
        Me.TabAnexo4.Size = New System.Drawing.Size(1023, 58)
        Me.TabAnexo4.TabIndex = 3
        Me.TabAnexo4.Text = "IV -  Serviços"
        Me.TabAnexo4.UseVisualStyleBackColor = True
        '
        'TabAnexo5
        '
        Me.TabAnexo5.Location = New System.Drawing.Point(4, 22)
        Me.TabAnexo5.Name = "TabAnexo5"
        Me.TabAnexo5.Size = New System.Drawing.Size(1023, 58)
        Me.TabAnexo5.TabIndex = 4
        Me.TabAnexo5.Text = "V - Serviços Fator ""r"""
        Me.TabAnexo5.UseVisualStyleBackColor = True
        '
        'TabAnexo6
        '
        Me.TabAnexo6.Location = New System.Drawing.Point(4, 22)
        Me.TabAnexo6.Name = "TabAnexo6"
        Me.TabAnexo6.Size = New System.Drawing.Size(1023, 58)
        Me.TabAnexo6.TabIndex = 5
        Me.TabAnexo6.Text = "VI - Serviços §5º-I Art. 18"
        Me.TabAnexo6.UseVisualStyleBackColor = True
        '
        'ToolBar1
        '
        Me.ToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator1, Me.ToolStripTextBox1})
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.Size = New System.Drawing.Size(1055, 25)
        Me.ToolBar1.TabIndex = 129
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(86, 25)
        '
        'Dtg
        '
        Me.Dtg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dtg.Location = New System.Drawing.Point(12, 46)
        Me.Dtg.Name = "Dtg"
        Me.Dtg.Size = New System.Drawing.Size(1031, 198)
        Me.Dtg.TabIndex = 130
        '
        'cmbAnexos
        '
        Me.cmbAnexos.AccessibleRole = System.Windows.Forms.AccessibleRole.StaticText
        Me.cmbAnexos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnexos.FormattingEnabled = True
        Me.cmbAnexos.Location = New System.Drawing.Point(39, 2)
        Me.cmbAnexos.Name = "cmbAnexos"
        Me.cmbAnexos.Size = New System.Drawing.Size(86, 21)
        Me.cmbAnexos.TabIndex = 131
        '
        'dtgRepartTrib
        '
        Me.dtgRepartTrib.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgRepartTrib.Location = New System.Drawing.Point(12, 30)
        Me.dtgRepartTrib.Name = "dtgRepartTrib"
        Me.dtgRepartTrib.Size = New System.Drawing.Size(1031, 198)
        Me.dtgRepartTrib.TabIndex = 132
        '
        'lblReparticaoTrib
        '
        Me.lblReparticaoTrib.AutoSize = True
        Me.lblReparticaoTrib.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReparticaoTrib.Location = New System.Drawing.Point(413, 9)
        Me.lblReparticaoTrib.Name = "lblReparticaoTrib"
        Me.lblReparticaoTrib.Size = New System.Drawing.Size(229, 18)
        Me.lblReparticaoTrib.TabIndex = 133
        Me.lblReparticaoTrib.Text = "REPARTIÇÃO DE TRIBUTOS"
        '
        'pnlReparticao
        '
        Me.pnlReparticao.Controls.Add(Me.dtgRepartTrib)
        Me.pnlReparticao.Controls.Add(Me.lblReparticaoTrib)
        Me.pnlReparticao.Location = New System.Drawing.Point(0, 250)
        Me.pnlReparticao.Name = "pnlReparticao"
        Me.pnlReparticao.Size = New System.Drawing.Size(1055, 245)
        Me.pnlReparticao.TabIndex = 134
        '
        'frmConsultaDeAnexos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1055, 499)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlReparticao)
        Me.Controls.Add(Me.cmbAnexos)
        Me.Controls.Add(Me.Dtg)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.tabAnexos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConsultaDeAnexos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta De Anexos - Simples Nacional"
        Me.tabAnexos.ResumeLayout(False)
        Me.ToolBar1.ResumeLayout(False)
        Me.ToolBar1.PerformLayout()
        CType(Me.Dtg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgRepartTrib, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReparticao.ResumeLayout(False)
        Me.pnlReparticao.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabAnexos As System.Windows.Forms.TabControl
    Friend WithEvents TabAnexo1 As System.Windows.Forms.TabPage
    Friend WithEvents TabAnexo2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Dtg As System.Windows.Forms.DataGridView
    Friend WithEvents TabAnexo3 As System.Windows.Forms.TabPage
    Friend WithEvents TabAnexo4 As System.Windows.Forms.TabPage
    Friend WithEvents TabAnexo5 As System.Windows.Forms.TabPage
    Friend WithEvents TabAnexo6 As System.Windows.Forms.TabPage
    Friend WithEvents cmbAnexos As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents dtgRepartTrib As System.Windows.Forms.DataGridView
    Friend WithEvents lblReparticaoTrib As System.Windows.Forms.Label
    Friend WithEvents pnlReparticao As System.Windows.Forms.Panel
End Class
