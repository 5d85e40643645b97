<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestaoCompTurboSped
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
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefresh = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.btnFederalAbrir = New System.Windows.Forms.Button
        Me.btnFederalFechar = New System.Windows.Forms.Button
        Me.btnSefazFechar = New System.Windows.Forms.Button
        Me.btnSefazAbrir = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlFederal = New System.Windows.Forms.Panel
        Me.pnlSefaz = New System.Windows.Forms.Panel
        Me.pnlCIAP = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCIAPAbrir = New System.Windows.Forms.Button
        Me.btnCIAPFechar = New System.Windows.Forms.Button
        Me.ts.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFederal.SuspendLayout()
        Me.pnlSefaz.SuspendLayout()
        Me.pnlCIAP.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator3, Me.btnRefresh, Me.ToolStripSeparator2})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1316, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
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
        'btnRefresh
        '
        Me.btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.Text = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(0, 28)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1316, 405)
        Me.DataGridView1.TabIndex = 149
        '
        'btnFederalAbrir
        '
        Me.btnFederalAbrir.Location = New System.Drawing.Point(7, 38)
        Me.btnFederalAbrir.Name = "btnFederalAbrir"
        Me.btnFederalAbrir.Size = New System.Drawing.Size(199, 31)
        Me.btnFederalAbrir.TabIndex = 150
        Me.btnFederalAbrir.Text = "Abrir Competência Selecionada"
        Me.btnFederalAbrir.UseVisualStyleBackColor = True
        '
        'btnFederalFechar
        '
        Me.btnFederalFechar.Location = New System.Drawing.Point(212, 38)
        Me.btnFederalFechar.Name = "btnFederalFechar"
        Me.btnFederalFechar.Size = New System.Drawing.Size(199, 31)
        Me.btnFederalFechar.TabIndex = 151
        Me.btnFederalFechar.Text = "Fechar Competência Selecionada"
        Me.btnFederalFechar.UseVisualStyleBackColor = True
        '
        'btnSefazFechar
        '
        Me.btnSefazFechar.Location = New System.Drawing.Point(212, 38)
        Me.btnSefazFechar.Name = "btnSefazFechar"
        Me.btnSefazFechar.Size = New System.Drawing.Size(199, 31)
        Me.btnSefazFechar.TabIndex = 153
        Me.btnSefazFechar.Text = "Fechar Competência Selecionada"
        Me.btnSefazFechar.UseVisualStyleBackColor = True
        '
        'btnSefazAbrir
        '
        Me.btnSefazAbrir.Location = New System.Drawing.Point(7, 38)
        Me.btnSefazAbrir.Name = "btnSefazAbrir"
        Me.btnSefazAbrir.Size = New System.Drawing.Size(199, 31)
        Me.btnSefazAbrir.TabIndex = 152
        Me.btnSefazAbrir.Text = "Abrir Competência Selecionada"
        Me.btnSefazAbrir.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(412, 21)
        Me.Label1.TabIndex = 154
        Me.Label1.Text = "Federal"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(412, 21)
        Me.Label2.TabIndex = 155
        Me.Label2.Text = "SEFAZ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(936, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(368, 13)
        Me.Label3.TabIndex = 156
        Me.Label3.Text = "Linhas em vermelho possuem 'não conformidade' na cronologia da operação"
        '
        'pnlFederal
        '
        Me.pnlFederal.Controls.Add(Me.Label1)
        Me.pnlFederal.Controls.Add(Me.btnFederalAbrir)
        Me.pnlFederal.Controls.Add(Me.btnFederalFechar)
        Me.pnlFederal.Location = New System.Drawing.Point(12, 439)
        Me.pnlFederal.Name = "pnlFederal"
        Me.pnlFederal.Size = New System.Drawing.Size(420, 75)
        Me.pnlFederal.TabIndex = 157
        '
        'pnlSefaz
        '
        Me.pnlSefaz.Controls.Add(Me.Label2)
        Me.pnlSefaz.Controls.Add(Me.btnSefazAbrir)
        Me.pnlSefaz.Controls.Add(Me.btnSefazFechar)
        Me.pnlSefaz.Location = New System.Drawing.Point(448, 439)
        Me.pnlSefaz.Name = "pnlSefaz"
        Me.pnlSefaz.Size = New System.Drawing.Size(420, 75)
        Me.pnlSefaz.TabIndex = 158
        '
        'pnlCIAP
        '
        Me.pnlCIAP.Controls.Add(Me.Label4)
        Me.pnlCIAP.Controls.Add(Me.btnCIAPAbrir)
        Me.pnlCIAP.Controls.Add(Me.btnCIAPFechar)
        Me.pnlCIAP.Location = New System.Drawing.Point(884, 439)
        Me.pnlCIAP.Name = "pnlCIAP"
        Me.pnlCIAP.Size = New System.Drawing.Size(420, 75)
        Me.pnlCIAP.TabIndex = 159
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(412, 21)
        Me.Label4.TabIndex = 155
        Me.Label4.Text = "CIAP"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCIAPAbrir
        '
        Me.btnCIAPAbrir.Location = New System.Drawing.Point(7, 38)
        Me.btnCIAPAbrir.Name = "btnCIAPAbrir"
        Me.btnCIAPAbrir.Size = New System.Drawing.Size(199, 31)
        Me.btnCIAPAbrir.TabIndex = 152
        Me.btnCIAPAbrir.Text = "Abrir Competência Selecionada"
        Me.btnCIAPAbrir.UseVisualStyleBackColor = True
        '
        'btnCIAPFechar
        '
        Me.btnCIAPFechar.Location = New System.Drawing.Point(212, 38)
        Me.btnCIAPFechar.Name = "btnCIAPFechar"
        Me.btnCIAPFechar.Size = New System.Drawing.Size(199, 31)
        Me.btnCIAPFechar.TabIndex = 153
        Me.btnCIAPFechar.Text = "Fechar Competência Selecionada"
        Me.btnCIAPFechar.UseVisualStyleBackColor = True
        '
        'frmGestaoCompTurboSped
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1316, 523)
        Me.Controls.Add(Me.pnlCIAP)
        Me.Controls.Add(Me.pnlSefaz)
        Me.Controls.Add(Me.pnlFederal)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGestaoCompTurboSped"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestão das Competências dos Tickets do TurboSped "
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFederal.ResumeLayout(False)
        Me.pnlSefaz.ResumeLayout(False)
        Me.pnlCIAP.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFederalAbrir As System.Windows.Forms.Button
    Friend WithEvents btnFederalFechar As System.Windows.Forms.Button
    Friend WithEvents btnSefazFechar As System.Windows.Forms.Button
    Friend WithEvents btnSefazAbrir As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlFederal As System.Windows.Forms.Panel
    Friend WithEvents pnlSefaz As System.Windows.Forms.Panel
    Friend WithEvents pnlCIAP As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCIAPAbrir As System.Windows.Forms.Button
    Friend WithEvents btnCIAPFechar As System.Windows.Forms.Button

End Class
