<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPermissaoCaixaEntrada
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
        Me.ts = New System.Windows.Forms.ToolStrip
        Me.btnSair = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtCentralizador = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnRefreshPermissao = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.gpPermitidas = New System.Windows.Forms.GroupBox
        Me.btnDelCx = New System.Windows.Forms.Button
        Me.lstCxSim = New System.Windows.Forms.ListView
        Me.gpNaoPermitidas = New System.Windows.Forms.GroupBox
        Me.btnAddCx = New System.Windows.Forms.Button
        Me.lstCxNao = New System.Windows.Forms.ListView
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.txtCPF = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ts.SuspendLayout()
        Me.gpPermitidas.SuspendLayout()
        Me.gpNaoPermitidas.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.txtCentralizador, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.txtCPF, Me.ToolStripSeparator3, Me.btnRefreshPermissao, Me.ToolStripSeparator4})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(596, 25)
        Me.ts.TabIndex = 102
        Me.ts.Text = "ToolStrip1"
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = Global.RaldaTor.My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "ToolStripButton4"
        Me.btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripLabel1.Text = "Centralizadores:"
        '
        'txtCentralizador
        '
        Me.txtCentralizador.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtCentralizador.Name = "txtCentralizador"
        Me.txtCentralizador.Size = New System.Drawing.Size(175, 22)
        Me.txtCentralizador.Text = "XXXXXXXXXXXXXXXXXXXXXXXX"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefreshPermissao
        '
        Me.btnRefreshPermissao.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRefreshPermissao.Image = Global.RaldaTor.My.Resources.Resources.RefreshDocViewHS
        Me.btnRefreshPermissao.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRefreshPermissao.Name = "btnRefreshPermissao"
        Me.btnRefreshPermissao.Size = New System.Drawing.Size(23, 22)
        Me.btnRefreshPermissao.Text = "ToolStripButton1"
        Me.btnRefreshPermissao.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'gpPermitidas
        '
        Me.gpPermitidas.Controls.Add(Me.btnDelCx)
        Me.gpPermitidas.Controls.Add(Me.lstCxSim)
        Me.gpPermitidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpPermitidas.Location = New System.Drawing.Point(24, 285)
        Me.gpPermitidas.Name = "gpPermitidas"
        Me.gpPermitidas.Size = New System.Drawing.Size(550, 230)
        Me.gpPermitidas.TabIndex = 139
        Me.gpPermitidas.TabStop = False
        Me.gpPermitidas.Text = "Caixas de Entradas Permitidas"
        '
        'btnDelCx
        '
        Me.btnDelCx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelCx.Location = New System.Drawing.Point(502, 101)
        Me.btnDelCx.Name = "btnDelCx"
        Me.btnDelCx.Size = New System.Drawing.Size(38, 33)
        Me.btnDelCx.TabIndex = 138
        Me.btnDelCx.Text = "( - )"
        Me.btnDelCx.UseVisualStyleBackColor = True
        '
        'lstCxSim
        '
        Me.lstCxSim.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCxSim.FullRowSelect = True
        Me.lstCxSim.Location = New System.Drawing.Point(6, 19)
        Me.lstCxSim.Name = "lstCxSim"
        Me.lstCxSim.Size = New System.Drawing.Size(490, 205)
        Me.lstCxSim.TabIndex = 14
        Me.lstCxSim.UseCompatibleStateImageBehavior = False
        Me.lstCxSim.View = System.Windows.Forms.View.Details
        '
        'gpNaoPermitidas
        '
        Me.gpNaoPermitidas.Controls.Add(Me.btnAddCx)
        Me.gpNaoPermitidas.Controls.Add(Me.lstCxNao)
        Me.gpNaoPermitidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpNaoPermitidas.Location = New System.Drawing.Point(24, 38)
        Me.gpNaoPermitidas.Name = "gpNaoPermitidas"
        Me.gpNaoPermitidas.Size = New System.Drawing.Size(550, 230)
        Me.gpNaoPermitidas.TabIndex = 138
        Me.gpNaoPermitidas.TabStop = False
        Me.gpNaoPermitidas.Text = "Caixas de Entrada Ainda Não Permitidas"
        '
        'btnAddCx
        '
        Me.btnAddCx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCx.Location = New System.Drawing.Point(502, 100)
        Me.btnAddCx.Name = "btnAddCx"
        Me.btnAddCx.Size = New System.Drawing.Size(38, 33)
        Me.btnAddCx.TabIndex = 137
        Me.btnAddCx.Text = "( + )"
        Me.btnAddCx.UseVisualStyleBackColor = True
        '
        'lstCxNao
        '
        Me.lstCxNao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCxNao.FullRowSelect = True
        Me.lstCxNao.Location = New System.Drawing.Point(6, 19)
        Me.lstCxNao.Name = "lstCxNao"
        Me.lstCxNao.Size = New System.Drawing.Size(490, 205)
        Me.lstCxNao.TabIndex = 14
        Me.lstCxNao.UseCompatibleStateImageBehavior = False
        Me.lstCxNao.View = System.Windows.Forms.View.Details
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel2.Text = "Usuario:"
        '
        'txtCPF
        '
        Me.txtCPF.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.txtCPF.Name = "txtCPF"
        Me.txtCPF.Size = New System.Drawing.Size(105, 22)
        Me.txtCPF.Text = "99999999999999"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'frmPermissaoCaixaEntrada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 529)
        Me.Controls.Add(Me.gpPermitidas)
        Me.Controls.Add(Me.gpNaoPermitidas)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPermissaoCaixaEntrada"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Security Manager - Gerenciamento Usuários"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gpPermitidas.ResumeLayout(False)
        Me.gpNaoPermitidas.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnRefreshPermissao As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gpPermitidas As System.Windows.Forms.GroupBox
    Friend WithEvents lstCxSim As System.Windows.Forms.ListView
    Friend WithEvents gpNaoPermitidas As System.Windows.Forms.GroupBox
    Friend WithEvents lstCxNao As System.Windows.Forms.ListView
    Friend WithEvents btnDelCx As System.Windows.Forms.Button
    Friend WithEvents btnAddCx As System.Windows.Forms.Button
    Friend WithEvents txtCentralizador As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtCPF As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
End Class
