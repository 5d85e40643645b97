<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRFDFECP_CFOP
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
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblCFOP = New System.Windows.Forms.ToolStripLabel()
        Me.txtFiltro = New System.Windows.Forms.ToolStripTextBox()
        Me.gpPermitidas = New System.Windows.Forms.GroupBox()
        Me.lstCxSim = New System.Windows.Forms.ListView()
        Me.btnDelCFOP = New System.Windows.Forms.Button()
        Me.gpNaoPermitidas = New System.Windows.Forms.GroupBox()
        Me.lstCxNao = New System.Windows.Forms.ListView()
        Me.btnAddCFOP = New System.Windows.Forms.Button()
        Me.btnAddALLCFOP = New System.Windows.Forms.Button()
        Me.btnDelALLCFOP = New System.Windows.Forms.Button()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.ts.SuspendLayout()
        Me.gpPermitidas.SuspendLayout()
        Me.gpNaoPermitidas.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.lblCFOP, Me.txtFiltro})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(309, 25)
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblCFOP
        '
        Me.lblCFOP.Name = "lblCFOP"
        Me.lblCFOP.Size = New System.Drawing.Size(40, 22)
        Me.lblCFOP.Text = "CFOP:"
        '
        'txtFiltro
        '
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(100, 25)
        '
        'gpPermitidas
        '
        Me.gpPermitidas.Controls.Add(Me.lstCxSim)
        Me.gpPermitidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpPermitidas.Location = New System.Drawing.Point(170, 74)
        Me.gpPermitidas.Name = "gpPermitidas"
        Me.gpPermitidas.Size = New System.Drawing.Size(112, 301)
        Me.gpPermitidas.TabIndex = 139
        Me.gpPermitidas.TabStop = False
        Me.gpPermitidas.Text = "CFOPs Permitidas"
        '
        'lstCxSim
        '
        Me.lstCxSim.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCxSim.FullRowSelect = True
        Me.lstCxSim.Location = New System.Drawing.Point(13, 36)
        Me.lstCxSim.Name = "lstCxSim"
        Me.lstCxSim.Size = New System.Drawing.Size(88, 252)
        Me.lstCxSim.TabIndex = 14
        Me.lstCxSim.UseCompatibleStateImageBehavior = False
        Me.lstCxSim.View = System.Windows.Forms.View.Details
        '
        'btnDelCFOP
        '
        Me.btnDelCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelCFOP.Location = New System.Drawing.Point(126, 216)
        Me.btnDelCFOP.Name = "btnDelCFOP"
        Me.btnDelCFOP.Size = New System.Drawing.Size(38, 33)
        Me.btnDelCFOP.TabIndex = 138
        Me.btnDelCFOP.Text = "<"
        Me.btnDelCFOP.UseVisualStyleBackColor = True
        '
        'gpNaoPermitidas
        '
        Me.gpNaoPermitidas.Controls.Add(Me.lstCxNao)
        Me.gpNaoPermitidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpNaoPermitidas.Location = New System.Drawing.Point(8, 74)
        Me.gpNaoPermitidas.Name = "gpNaoPermitidas"
        Me.gpNaoPermitidas.Size = New System.Drawing.Size(112, 301)
        Me.gpNaoPermitidas.TabIndex = 138
        Me.gpNaoPermitidas.TabStop = False
        Me.gpNaoPermitidas.Text = "CFOPs Ainda Não Permitidas"
        '
        'lstCxNao
        '
        Me.lstCxNao.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCxNao.FullRowSelect = True
        Me.lstCxNao.Location = New System.Drawing.Point(11, 36)
        Me.lstCxNao.Name = "lstCxNao"
        Me.lstCxNao.Size = New System.Drawing.Size(88, 252)
        Me.lstCxNao.TabIndex = 14
        Me.lstCxNao.UseCompatibleStateImageBehavior = False
        Me.lstCxNao.View = System.Windows.Forms.View.Details
        '
        'btnAddCFOP
        '
        Me.btnAddCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCFOP.Location = New System.Drawing.Point(126, 177)
        Me.btnAddCFOP.Name = "btnAddCFOP"
        Me.btnAddCFOP.Size = New System.Drawing.Size(38, 33)
        Me.btnAddCFOP.TabIndex = 137
        Me.btnAddCFOP.Text = ">"
        Me.btnAddCFOP.UseVisualStyleBackColor = True
        '
        'btnAddALLCFOP
        '
        Me.btnAddALLCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddALLCFOP.Location = New System.Drawing.Point(126, 138)
        Me.btnAddALLCFOP.Name = "btnAddALLCFOP"
        Me.btnAddALLCFOP.Size = New System.Drawing.Size(38, 33)
        Me.btnAddALLCFOP.TabIndex = 140
        Me.btnAddALLCFOP.Text = ">>"
        Me.btnAddALLCFOP.UseVisualStyleBackColor = True
        '
        'btnDelALLCFOP
        '
        Me.btnDelALLCFOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelALLCFOP.Location = New System.Drawing.Point(126, 255)
        Me.btnDelALLCFOP.Name = "btnDelALLCFOP"
        Me.btnDelALLCFOP.Size = New System.Drawing.Size(38, 33)
        Me.btnDelALLCFOP.TabIndex = 141
        Me.btnDelALLCFOP.Text = "<<"
        Me.btnDelALLCFOP.UseVisualStyleBackColor = True
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.BackColor = System.Drawing.Color.LightGray
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.Location = New System.Drawing.Point(28, 34)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(228, 20)
        Me.Label166.TabIndex = 169
        Me.Label166.Text = "FECP Cadastros de CFOPs"
        '
        'frmRFDFECP_CFOP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(309, 400)
        Me.Controls.Add(Me.Label166)
        Me.Controls.Add(Me.btnDelALLCFOP)
        Me.Controls.Add(Me.btnAddALLCFOP)
        Me.Controls.Add(Me.btnAddCFOP)
        Me.Controls.Add(Me.btnDelCFOP)
        Me.Controls.Add(Me.gpPermitidas)
        Me.Controls.Add(Me.gpNaoPermitidas)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmRFDFECP_CFOP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Permissão de CFOPS "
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
    Friend WithEvents gpPermitidas As System.Windows.Forms.GroupBox
    Friend WithEvents lstCxSim As System.Windows.Forms.ListView
    Friend WithEvents gpNaoPermitidas As System.Windows.Forms.GroupBox
    Friend WithEvents lstCxNao As System.Windows.Forms.ListView
    Friend WithEvents btnDelCFOP As System.Windows.Forms.Button
    Friend WithEvents btnAddCFOP As System.Windows.Forms.Button
    Friend WithEvents btnAddALLCFOP As System.Windows.Forms.Button
    Friend WithEvents btnDelALLCFOP As System.Windows.Forms.Button
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents txtFiltro As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblCFOP As System.Windows.Forms.ToolStripLabel
End Class
