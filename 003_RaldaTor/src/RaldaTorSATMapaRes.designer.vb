<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RaldaTorSATMapaRes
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNSerieSAT = New System.Windows.Forms.TextBox()
        Me.lblUltAnt = New System.Windows.Forms.Label()
        Me.txtUltCFeAnterior = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPrimCFe = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtStatus = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtUltCFe = New System.Windows.Forms.TextBox()
        Me.lblPriPos = New System.Windows.Forms.Label()
        Me.txtPrimeiroCFePos = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.btnSATRecebido = New System.Windows.Forms.Button()
        Me.txtDataEmissao = New System.Windows.Forms.TextBox()
        Me.txtDataUltimaAtualizacao = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtFaixasAusentes = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtAtualizacaoManual = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.btnSair, Me.ToolStripSeparator2})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(772, 25)
        Me.ToolStrip.TabIndex = 4
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnSair
        '
        Me.btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSair.Image = My.Resources.Resources.sair
        Me.btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(23, 22)
        Me.btnSair.Text = "Sair"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "N. Serie SAT"
        '
        'txtNSerieSAT
        '
        Me.txtNSerieSAT.Location = New System.Drawing.Point(40, 50)
        Me.txtNSerieSAT.MaxLength = 9
        Me.txtNSerieSAT.Name = "txtNSerieSAT"
        Me.txtNSerieSAT.ReadOnly = True
        Me.txtNSerieSAT.Size = New System.Drawing.Size(100, 20)
        Me.txtNSerieSAT.TabIndex = 6
        '
        'lblUltAnt
        '
        Me.lblUltAnt.AutoSize = True
        Me.lblUltAnt.Location = New System.Drawing.Point(40, 76)
        Me.lblUltAnt.Name = "lblUltAnt"
        Me.lblUltAnt.Size = New System.Drawing.Size(100, 13)
        Me.lblUltAnt.TabIndex = 5
        Me.lblUltAnt.Text = "Último CF-e Anterior"
        '
        'txtUltCFeAnterior
        '
        Me.txtUltCFeAnterior.Location = New System.Drawing.Point(40, 107)
        Me.txtUltCFeAnterior.Name = "txtUltCFeAnterior"
        Me.txtUltCFeAnterior.ReadOnly = True
        Me.txtUltCFeAnterior.Size = New System.Drawing.Size(100, 20)
        Me.txtUltCFeAnterior.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(155, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Primeiro CF-e"
        '
        'txtPrimCFe
        '
        Me.txtPrimCFe.Location = New System.Drawing.Point(155, 107)
        Me.txtPrimCFe.Name = "txtPrimCFe"
        Me.txtPrimCFe.ReadOnly = True
        Me.txtPrimCFe.Size = New System.Drawing.Size(100, 20)
        Me.txtPrimCFe.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(152, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Data Emissão"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(273, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Status"
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(273, 50)
        Me.txtStatus.MaxLength = 1
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(53, 20)
        Me.txtStatus.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(276, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Último CF-e"
        '
        'txtUltCFe
        '
        Me.txtUltCFe.Location = New System.Drawing.Point(276, 107)
        Me.txtUltCFe.Name = "txtUltCFe"
        Me.txtUltCFe.ReadOnly = True
        Me.txtUltCFe.Size = New System.Drawing.Size(100, 20)
        Me.txtUltCFe.TabIndex = 6
        '
        'lblPriPos
        '
        Me.lblPriPos.AutoSize = True
        Me.lblPriPos.Location = New System.Drawing.Point(398, 75)
        Me.lblPriPos.Name = "lblPriPos"
        Me.lblPriPos.Size = New System.Drawing.Size(116, 13)
        Me.lblPriPos.TabIndex = 5
        Me.lblPriPos.Text = "Primeiro CF-e Posterior "
        '
        'txtPrimeiroCFePos
        '
        Me.txtPrimeiroCFePos.Location = New System.Drawing.Point(401, 107)
        Me.txtPrimeiroCFePos.Name = "txtPrimeiroCFePos"
        Me.txtPrimeiroCFePos.ReadOnly = True
        Me.txtPrimeiroCFePos.Size = New System.Drawing.Size(100, 20)
        Me.txtPrimeiroCFePos.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(347, 34)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(94, 13)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Última Atualização"
        '
        'btnSATRecebido
        '
        Me.btnSATRecebido.Image = My.Resources.Resources.NF_e
        Me.btnSATRecebido.Location = New System.Drawing.Point(599, 160)
        Me.btnSATRecebido.Name = "btnSATRecebido"
        Me.btnSATRecebido.Size = New System.Drawing.Size(89, 35)
        Me.btnSATRecebido.TabIndex = 8
        Me.btnSATRecebido.UseVisualStyleBackColor = True
        '
        'txtDataEmissao
        '
        Me.txtDataEmissao.Location = New System.Drawing.Point(156, 50)
        Me.txtDataEmissao.MaxLength = 9
        Me.txtDataEmissao.Name = "txtDataEmissao"
        Me.txtDataEmissao.ReadOnly = True
        Me.txtDataEmissao.Size = New System.Drawing.Size(100, 20)
        Me.txtDataEmissao.TabIndex = 9
        '
        'txtDataUltimaAtualizacao
        '
        Me.txtDataUltimaAtualizacao.Location = New System.Drawing.Point(350, 50)
        Me.txtDataUltimaAtualizacao.MaxLength = 9
        Me.txtDataUltimaAtualizacao.Name = "txtDataUltimaAtualizacao"
        Me.txtDataUltimaAtualizacao.ReadOnly = True
        Me.txtDataUltimaAtualizacao.Size = New System.Drawing.Size(151, 20)
        Me.txtDataUltimaAtualizacao.TabIndex = 10
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(40, 137)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(391, 13)
        Me.Label41.TabIndex = 11
        Me.Label41.Text = "Faixa(s) de Numero(s) Ausente(s) dentro do dia e exclusivamente para o Status Z."
        '
        'txtFaixasAusentes
        '
        Me.txtFaixasAusentes.Location = New System.Drawing.Point(39, 153)
        Me.txtFaixasAusentes.Multiline = True
        Me.txtFaixasAusentes.Name = "txtFaixasAusentes"
        Me.txtFaixasAusentes.ReadOnly = True
        Me.txtFaixasAusentes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFaixasAusentes.Size = New System.Drawing.Size(475, 46)
        Me.txtFaixasAusentes.TabIndex = 12
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(154, 295)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(0, 13)
        Me.Label33.TabIndex = 5
        '
        'txtAtualizacaoManual
        '
        Me.txtAtualizacaoManual.Location = New System.Drawing.Point(649, 201)
        Me.txtAtualizacaoManual.MaxLength = 9
        Me.txtAtualizacaoManual.Name = "txtAtualizacaoManual"
        Me.txtAtualizacaoManual.ReadOnly = True
        Me.txtAtualizacaoManual.Size = New System.Drawing.Size(111, 20)
        Me.txtAtualizacaoManual.TabIndex = 15
        Me.txtAtualizacaoManual.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(520, 204)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(132, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Última Atualização Manual"
        Me.Label13.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(524, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 135)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Legenda Status"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(26, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(175, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Z - Ausentes entre Primeiro e Último"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(172, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "X - XML Presente sem Divergência"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "S - Sem Movimento"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "P - Divergência no Ultimo Número"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "A - Divergência no 1º Número"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "0 - Sem Cupons no Sistema"
        '
        'RaldaTorSATMapaRes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 230)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtAtualizacaoManual)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtFaixasAusentes)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.txtDataUltimaAtualizacao)
        Me.Controls.Add(Me.txtDataEmissao)
        Me.Controls.Add(Me.btnSATRecebido)
        Me.Controls.Add(Me.txtPrimeiroCFePos)
        Me.Controls.Add(Me.lblPriPos)
        Me.Controls.Add(Me.txtUltCFe)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtStatus)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtPrimCFe)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtUltCFeAnterior)
        Me.Controls.Add(Me.lblUltAnt)
        Me.Controls.Add(Me.txtNSerieSAT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RaldaTorSATMapaRes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Detalhe Mapa Resumo - SAT"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNSerieSAT As System.Windows.Forms.TextBox
    Friend WithEvents lblUltAnt As System.Windows.Forms.Label
    Friend WithEvents txtUltCFeAnterior As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPrimCFe As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtUltCFe As System.Windows.Forms.TextBox
    Friend WithEvents lblPriPos As System.Windows.Forms.Label
    Friend WithEvents txtPrimeiroCFePos As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents btnSATRecebido As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtDataEmissao As System.Windows.Forms.TextBox
    Friend WithEvents txtDataUltimaAtualizacao As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtFaixasAusentes As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtAtualizacaoManual As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
