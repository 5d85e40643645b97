<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRaldaTor03Manut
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
        Me.btnOK = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstPLU = New System.Windows.Forms.ListView
        Me.btnAdicionar = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lstCesta = New System.Windows.Forms.ListView
        Me.btnRemover = New System.Windows.Forms.Button
        Me.btnLimpa = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnAnalisar = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Image = Global.RaldaTor.My.Resources.Resources.DoubleRightArrowHS
        Me.btnOK.Location = New System.Drawing.Point(815, 389)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 41)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Executar"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(422, 141)
        Me.DataGridView1.TabIndex = 7
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstPLU)
        Me.GroupBox2.Controls.Add(Me.btnAdicionar)
        Me.GroupBox2.Location = New System.Drawing.Point(470, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(463, 179)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PLUs com Totalizadores Divergentes"
        '
        'lstPLU
        '
        Me.lstPLU.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPLU.Location = New System.Drawing.Point(6, 19)
        Me.lstPLU.Name = "lstPLU"
        Me.lstPLU.Size = New System.Drawing.Size(451, 121)
        Me.lstPLU.TabIndex = 12
        Me.lstPLU.UseCompatibleStateImageBehavior = False
        '
        'btnAdicionar
        '
        Me.btnAdicionar.Location = New System.Drawing.Point(147, 146)
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(147, 26)
        Me.btnAdicionar.TabIndex = 10
        Me.btnAdicionar.Text = "+ Adicionar na Cesta"
        Me.btnAdicionar.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lstCesta)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 213)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(778, 270)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Cesta de Alterações"
        '
        'lstCesta
        '
        Me.lstCesta.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCesta.Location = New System.Drawing.Point(7, 19)
        Me.lstCesta.MultiSelect = False
        Me.lstCesta.Name = "lstCesta"
        Me.lstCesta.Size = New System.Drawing.Size(765, 245)
        Me.lstCesta.TabIndex = 12
        Me.lstCesta.UseCompatibleStateImageBehavior = False
        '
        'btnRemover
        '
        Me.btnRemover.Location = New System.Drawing.Point(815, 260)
        Me.btnRemover.Name = "btnRemover"
        Me.btnRemover.Size = New System.Drawing.Size(94, 26)
        Me.btnRemover.TabIndex = 11
        Me.btnRemover.Text = "<- Remover"
        Me.btnRemover.UseVisualStyleBackColor = True
        '
        'btnLimpa
        '
        Me.btnLimpa.Location = New System.Drawing.Point(815, 292)
        Me.btnLimpa.Name = "btnLimpa"
        Me.btnLimpa.Size = New System.Drawing.Size(94, 26)
        Me.btnLimpa.TabIndex = 12
        Me.btnLimpa.Text = "Limpar ->"
        Me.btnLimpa.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(12, 180)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(47, 13)
        Me.lblStatus.TabIndex = 13
        Me.lblStatus.Text = "Status:"
        '
        'btnAnalisar
        '
        Me.btnAnalisar.Location = New System.Drawing.Point(183, 150)
        Me.btnAnalisar.Name = "btnAnalisar"
        Me.btnAnalisar.Size = New System.Drawing.Size(93, 28)
        Me.btnAnalisar.TabIndex = 14
        Me.btnAnalisar.Text = "Analisar"
        Me.btnAnalisar.UseVisualStyleBackColor = True
        '
        'frmRaldaTor03Manut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 493)
        Me.Controls.Add(Me.btnAnalisar)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnLimpa)
        Me.Controls.Add(Me.btnRemover)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRaldaTor03Manut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manutencao de ECF - Trocar Totalizador de PLUs"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstPLU As System.Windows.Forms.ListView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lstCesta As System.Windows.Forms.ListView
    Friend WithEvents btnAdicionar As System.Windows.Forms.Button
    Friend WithEvents btnRemover As System.Windows.Forms.Button
    Friend WithEvents btnLimpa As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnAnalisar As System.Windows.Forms.Button
End Class
