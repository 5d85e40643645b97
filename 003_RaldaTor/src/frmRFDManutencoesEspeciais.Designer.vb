<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRFDManutencoesEspeciais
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
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnSalvarPermissoes = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.gpNaoPermitidas = New System.Windows.Forms.GroupBox
        Me.lstCentralizadores = New System.Windows.Forms.ListView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstCaixaEntrada = New System.Windows.Forms.ListView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lstUsuarios = New System.Windows.Forms.ListBox
        Me.ts.SuspendLayout()
        Me.gpNaoPermitidas.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator2, Me.btnSalvarPermissoes, Me.ToolStripSeparator3})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(1130, 25)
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
        'btnSalvarPermissoes
        '
        Me.btnSalvarPermissoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSalvarPermissoes.Image = Global.RaldaTor.My.Resources.Resources.SaveAllHS
        Me.btnSalvarPermissoes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSalvarPermissoes.Name = "btnSalvarPermissoes"
        Me.btnSalvarPermissoes.Size = New System.Drawing.Size(23, 22)
        Me.btnSalvarPermissoes.Text = "ToolStripButton1"
        Me.btnSalvarPermissoes.ToolTipText = "Atualizar Grid dos Registros"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'gpNaoPermitidas
        '
        Me.gpNaoPermitidas.Controls.Add(Me.lstCentralizadores)
        Me.gpNaoPermitidas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpNaoPermitidas.Location = New System.Drawing.Point(12, 38)
        Me.gpNaoPermitidas.Name = "gpNaoPermitidas"
        Me.gpNaoPermitidas.Size = New System.Drawing.Size(370, 230)
        Me.gpNaoPermitidas.TabIndex = 138
        Me.gpNaoPermitidas.TabStop = False
        Me.gpNaoPermitidas.Text = "Centralizadores"
        '
        'lstCentralizadores
        '
        Me.lstCentralizadores.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCentralizadores.FullRowSelect = True
        Me.lstCentralizadores.Location = New System.Drawing.Point(6, 19)
        Me.lstCentralizadores.Name = "lstCentralizadores"
        Me.lstCentralizadores.Size = New System.Drawing.Size(350, 205)
        Me.lstCentralizadores.TabIndex = 14
        Me.lstCentralizadores.UseCompatibleStateImageBehavior = False
        Me.lstCentralizadores.View = System.Windows.Forms.View.Details
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lstCaixaEntrada)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(388, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 230)
        Me.GroupBox1.TabIndex = 139
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Caixas de Entrada"
        '
        'lstCaixaEntrada
        '
        Me.lstCaixaEntrada.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCaixaEntrada.FullRowSelect = True
        Me.lstCaixaEntrada.Location = New System.Drawing.Point(6, 19)
        Me.lstCaixaEntrada.Name = "lstCaixaEntrada"
        Me.lstCaixaEntrada.Size = New System.Drawing.Size(350, 205)
        Me.lstCaixaEntrada.TabIndex = 14
        Me.lstCaixaEntrada.UseCompatibleStateImageBehavior = False
        Me.lstCaixaEntrada.View = System.Windows.Forms.View.Details
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstUsuarios)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(759, 38)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 230)
        Me.GroupBox2.TabIndex = 140
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Usuários"
        '
        'lstUsuarios
        '
        Me.lstUsuarios.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUsuarios.FormattingEnabled = True
        Me.lstUsuarios.ItemHeight = 14
        Me.lstUsuarios.Location = New System.Drawing.Point(6, 19)
        Me.lstUsuarios.Name = "lstUsuarios"
        Me.lstUsuarios.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstUsuarios.Size = New System.Drawing.Size(353, 200)
        Me.lstUsuarios.TabIndex = 0
        '
        'frmRFDManutencoesEspeciais
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1130, 289)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gpNaoPermitidas)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmRFDManutencoesEspeciais"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Security Manager - Manutenções Especiais"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.gpNaoPermitidas.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSalvarPermissoes As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents gpNaoPermitidas As System.Windows.Forms.GroupBox
    Friend WithEvents lstCentralizadores As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstCaixaEntrada As System.Windows.Forms.ListView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstUsuarios As System.Windows.Forms.ListBox
End Class
