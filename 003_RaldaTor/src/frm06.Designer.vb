<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm06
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
        Me.tab = New System.Windows.Forms.TabControl()
        Me.Tipo20 = New System.Windows.Forms.TabPage()
        Me.tab20 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tipo21 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tab21 = New System.Windows.Forms.DataGridView()
        Me.Tipo22 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tab22 = New System.Windows.Forms.DataGridView()
        Me.Tipo30 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tab30 = New System.Windows.Forms.DataGridView()
        Me.Tipo40 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tab40 = New System.Windows.Forms.DataGridView()
        Me.Tipo50 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tab50 = New System.Windows.Forms.DataGridView()
        Me.Tipo60 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tab60 = New System.Windows.Forms.DataGridView()
        Me.Tipo90 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tab90 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1.SuspendLayout()
        Me.tab.SuspendLayout()
        Me.Tipo20.SuspendLayout()
        CType(Me.tab20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tipo21.SuspendLayout()
        CType(Me.tab21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tipo22.SuspendLayout()
        CType(Me.tab22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tipo30.SuspendLayout()
        CType(Me.tab30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tipo40.SuspendLayout()
        CType(Me.tab40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tipo50.SuspendLayout()
        CType(Me.tab50, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tipo60.SuspendLayout()
        CType(Me.tab60, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tipo90.SuspendLayout()
        CType(Me.tab90, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(837, 25)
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
        'tab
        '
        Me.tab.Controls.Add(Me.Tipo20)
        Me.tab.Controls.Add(Me.Tipo21)
        Me.tab.Controls.Add(Me.Tipo22)
        Me.tab.Controls.Add(Me.Tipo30)
        Me.tab.Controls.Add(Me.Tipo40)
        Me.tab.Controls.Add(Me.Tipo50)
        Me.tab.Controls.Add(Me.Tipo60)
        Me.tab.Controls.Add(Me.Tipo90)
        Me.tab.Location = New System.Drawing.Point(0, 28)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.Size = New System.Drawing.Size(837, 420)
        Me.tab.TabIndex = 9
        '
        'Tipo20
        '
        Me.Tipo20.Controls.Add(Me.tab20)
        Me.Tipo20.Controls.Add(Me.Label1)
        Me.Tipo20.Location = New System.Drawing.Point(4, 22)
        Me.Tipo20.Name = "Tipo20"
        Me.Tipo20.Size = New System.Drawing.Size(829, 394)
        Me.Tipo20.TabIndex = 7
        Me.Tipo20.Text = "Tipo 20"
        Me.Tipo20.UseVisualStyleBackColor = True
        '
        'tab20
        '
        Me.tab20.AllowUserToAddRows = False
        Me.tab20.AllowUserToDeleteRows = False
        Me.tab20.AllowUserToOrderColumns = True
        Me.tab20.AllowUserToResizeColumns = False
        Me.tab20.AllowUserToResizeRows = False
        Me.tab20.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab20.Location = New System.Drawing.Point(6, 39)
        Me.tab20.Name = "tab20"
        Me.tab20.Size = New System.Drawing.Size(820, 347)
        Me.tab20.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(820, 31)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Registro Tipo 20 - Dados das Notas Fiscais"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tipo21
        '
        Me.Tipo21.Controls.Add(Me.Label2)
        Me.Tipo21.Controls.Add(Me.tab21)
        Me.Tipo21.Location = New System.Drawing.Point(4, 22)
        Me.Tipo21.Name = "Tipo21"
        Me.Tipo21.Padding = New System.Windows.Forms.Padding(3)
        Me.Tipo21.Size = New System.Drawing.Size(829, 394)
        Me.Tipo21.TabIndex = 1
        Me.Tipo21.Text = "Tipo - 21"
        Me.Tipo21.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gray
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(820, 31)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Registro Tipo 21 - Itens das Notas Fiscais Mod. 2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab21
        '
        Me.tab21.AllowUserToAddRows = False
        Me.tab21.AllowUserToDeleteRows = False
        Me.tab21.AllowUserToOrderColumns = True
        Me.tab21.AllowUserToResizeColumns = False
        Me.tab21.AllowUserToResizeRows = False
        Me.tab21.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab21.Location = New System.Drawing.Point(6, 39)
        Me.tab21.Name = "tab21"
        Me.tab21.Size = New System.Drawing.Size(820, 347)
        Me.tab21.TabIndex = 4
        '
        'Tipo22
        '
        Me.Tipo22.Controls.Add(Me.Label3)
        Me.Tipo22.Controls.Add(Me.tab22)
        Me.Tipo22.Location = New System.Drawing.Point(4, 22)
        Me.Tipo22.Name = "Tipo22"
        Me.Tipo22.Size = New System.Drawing.Size(829, 394)
        Me.Tipo22.TabIndex = 2
        Me.Tipo22.Text = "Tipo - 22"
        Me.Tipo22.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gray
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(820, 31)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Registro Tipo 22 - Dados da Venda a Prazo das Notas Fiscais Mod. 2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab22
        '
        Me.tab22.AllowUserToAddRows = False
        Me.tab22.AllowUserToDeleteRows = False
        Me.tab22.AllowUserToOrderColumns = True
        Me.tab22.AllowUserToResizeColumns = False
        Me.tab22.AllowUserToResizeRows = False
        Me.tab22.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab22.Location = New System.Drawing.Point(6, 39)
        Me.tab22.Name = "tab22"
        Me.tab22.Size = New System.Drawing.Size(820, 347)
        Me.tab22.TabIndex = 6
        '
        'Tipo30
        '
        Me.Tipo30.Controls.Add(Me.Label4)
        Me.Tipo30.Controls.Add(Me.tab30)
        Me.Tipo30.Location = New System.Drawing.Point(4, 22)
        Me.Tipo30.Name = "Tipo30"
        Me.Tipo30.Size = New System.Drawing.Size(829, 394)
        Me.Tipo30.TabIndex = 3
        Me.Tipo30.Text = "Tipo - 30"
        Me.Tipo30.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(820, 31)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Registro Tipo 30 - Itens das Notas Fiscais"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab30
        '
        Me.tab30.AllowUserToAddRows = False
        Me.tab30.AllowUserToDeleteRows = False
        Me.tab30.AllowUserToOrderColumns = True
        Me.tab30.AllowUserToResizeColumns = False
        Me.tab30.AllowUserToResizeRows = False
        Me.tab30.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab30.Location = New System.Drawing.Point(6, 39)
        Me.tab30.Name = "tab30"
        Me.tab30.Size = New System.Drawing.Size(820, 347)
        Me.tab30.TabIndex = 6
        '
        'Tipo40
        '
        Me.Tipo40.Controls.Add(Me.Label5)
        Me.Tipo40.Controls.Add(Me.tab40)
        Me.Tipo40.Location = New System.Drawing.Point(4, 22)
        Me.Tipo40.Name = "Tipo40"
        Me.Tipo40.Size = New System.Drawing.Size(829, 394)
        Me.Tipo40.TabIndex = 4
        Me.Tipo40.Text = "Tipo - 40"
        Me.Tipo40.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(820, 31)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Registro Tipo 40 - Totais das Notas Fiscais"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab40
        '
        Me.tab40.AllowUserToAddRows = False
        Me.tab40.AllowUserToDeleteRows = False
        Me.tab40.AllowUserToOrderColumns = True
        Me.tab40.AllowUserToResizeColumns = False
        Me.tab40.AllowUserToResizeRows = False
        Me.tab40.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab40.Location = New System.Drawing.Point(6, 39)
        Me.tab40.Name = "tab40"
        Me.tab40.Size = New System.Drawing.Size(820, 347)
        Me.tab40.TabIndex = 6
        '
        'Tipo50
        '
        Me.Tipo50.Controls.Add(Me.Label6)
        Me.Tipo50.Controls.Add(Me.tab50)
        Me.Tipo50.Location = New System.Drawing.Point(4, 22)
        Me.Tipo50.Name = "Tipo50"
        Me.Tipo50.Size = New System.Drawing.Size(829, 394)
        Me.Tipo50.TabIndex = 5
        Me.Tipo50.Text = "Tipo - 50"
        Me.Tipo50.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gray
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(820, 31)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Registro Tipo 50 - Dados do Transporte das Notas Fiscais"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab50
        '
        Me.tab50.AllowUserToAddRows = False
        Me.tab50.AllowUserToDeleteRows = False
        Me.tab50.AllowUserToOrderColumns = True
        Me.tab50.AllowUserToResizeColumns = False
        Me.tab50.AllowUserToResizeRows = False
        Me.tab50.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab50.Location = New System.Drawing.Point(6, 39)
        Me.tab50.Name = "tab50"
        Me.tab50.Size = New System.Drawing.Size(820, 347)
        Me.tab50.TabIndex = 6
        '
        'Tipo60
        '
        Me.Tipo60.Controls.Add(Me.Label7)
        Me.Tipo60.Controls.Add(Me.tab60)
        Me.Tipo60.Location = New System.Drawing.Point(4, 22)
        Me.Tipo60.Name = "Tipo60"
        Me.Tipo60.Size = New System.Drawing.Size(829, 394)
        Me.Tipo60.TabIndex = 6
        Me.Tipo60.Text = "Tipo - 60"
        Me.Tipo60.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(820, 31)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Registro Tipo 60 - Informações Adicionais e de Cobrança das Notas Fiscais"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab60
        '
        Me.tab60.AllowUserToAddRows = False
        Me.tab60.AllowUserToDeleteRows = False
        Me.tab60.AllowUserToOrderColumns = True
        Me.tab60.AllowUserToResizeColumns = False
        Me.tab60.AllowUserToResizeRows = False
        Me.tab60.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab60.Location = New System.Drawing.Point(6, 39)
        Me.tab60.Name = "tab60"
        Me.tab60.Size = New System.Drawing.Size(820, 347)
        Me.tab60.TabIndex = 6
        '
        'Tipo90
        '
        Me.Tipo90.Controls.Add(Me.Label8)
        Me.Tipo90.Controls.Add(Me.tab90)
        Me.Tipo90.Location = New System.Drawing.Point(4, 22)
        Me.Tipo90.Name = "Tipo90"
        Me.Tipo90.Size = New System.Drawing.Size(829, 394)
        Me.Tipo90.TabIndex = 8
        Me.Tipo90.Text = "Tipo - 90"
        Me.Tipo90.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gray
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(820, 31)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Registro Tipo 90 - Registro Totalizador do Arquivo"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab90
        '
        Me.tab90.AllowUserToAddRows = False
        Me.tab90.AllowUserToDeleteRows = False
        Me.tab90.AllowUserToOrderColumns = True
        Me.tab90.AllowUserToResizeColumns = False
        Me.tab90.AllowUserToResizeRows = False
        Me.tab90.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tab90.Location = New System.Drawing.Point(6, 39)
        Me.tab90.Name = "tab90"
        Me.tab90.Size = New System.Drawing.Size(820, 347)
        Me.tab90.TabIndex = 8
        '
        'frm06
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.tab)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm06"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(06) - Visualizar Contéudo do Arquivo de Notas Fiscais"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tab.ResumeLayout(False)
        Me.Tipo20.ResumeLayout(False)
        CType(Me.tab20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tipo21.ResumeLayout(False)
        CType(Me.tab21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tipo22.ResumeLayout(False)
        CType(Me.tab22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tipo30.ResumeLayout(False)
        CType(Me.tab30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tipo40.ResumeLayout(False)
        CType(Me.tab40, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tipo50.ResumeLayout(False)
        CType(Me.tab50, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tipo60.ResumeLayout(False)
        CType(Me.tab60, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tipo90.ResumeLayout(False)
        CType(Me.tab90, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tab As System.Windows.Forms.TabControl
    Friend WithEvents Tipo21 As System.Windows.Forms.TabPage
    Friend WithEvents Tipo22 As System.Windows.Forms.TabPage
    Friend WithEvents Tipo30 As System.Windows.Forms.TabPage
    Friend WithEvents Tipo40 As System.Windows.Forms.TabPage
    Friend WithEvents Tipo50 As System.Windows.Forms.TabPage
    Friend WithEvents Tipo60 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tab21 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tab22 As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tab30 As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tab40 As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tab50 As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tab60 As System.Windows.Forms.DataGridView
    Friend WithEvents Tipo20 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tab20 As System.Windows.Forms.DataGridView
    Friend WithEvents Tipo90 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tab90 As System.Windows.Forms.DataGridView
End Class
