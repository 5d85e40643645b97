Partial Class frmCTE
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtValorPrestacao.TabIndex = 130
        Me.txtValorPrestacao.Text = "999999999999999"
        Me.txtValorPrestacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBaseICMS
        '
        Me.txtBaseICMS.BackColor = System.Drawing.Color.White
        Me.txtBaseICMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBaseICMS.ForeColor = System.Drawing.Color.Blue
        Me.txtBaseICMS.Location = New System.Drawing.Point(375, 45)
        Me.txtBaseICMS.MaxLength = 15
        Me.txtBaseICMS.Name = "txtBaseICMS"
        Me.txtBaseICMS.ReadOnly = True
        Me.txtBaseICMS.Size = New System.Drawing.Size(114, 20)
        Me.txtBaseICMS.TabIndex = 129
        Me.txtBaseICMS.Text = "999999999999999"
        Me.txtBaseICMS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValorReceber
        '
        Me.txtValorReceber.BackColor = System.Drawing.Color.White
        Me.txtValorReceber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValorReceber.ForeColor = System.Drawing.Color.Blue
        Me.txtValorReceber.Location = New System.Drawing.Point(375, 20)
        Me.txtValorReceber.MaxLength = 15
        Me.txtValorReceber.Name = "txtValorReceber"
        Me.txtValorReceber.ReadOnly = True
        Me.txtValorReceber.Size = New System.Drawing.Size(114, 20)
        Me.txtValorReceber.TabIndex = 128
        Me.txtValorReceber.Text = "999999999999999"
        Me.txtValorReceber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(310, 50)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(63, 13)
        Me.Label109.TabIndex = 117
        Me.Label109.Text = "Base ICMS:"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(286, 25)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(87, 13)
        Me.Label110.TabIndex = 115
        Me.Label110.Text = "Valor a Receber:"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(65, 48)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(60, 13)
        Me.Label112.TabIndex = 113
        Me.Label112.Text = "CST ICMS:"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(25, 25)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(100, 13)
        Me.Label113.TabIndex = 71
        Me.Label113.Text = "Valor da Prestação:"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabReferenciadas
        '
        Me.tabReferenciadas.Controls.Add(Me.txtNFEReferenciadas)
        Me.tabReferenciadas.Controls.Add(Me.Label5)
        Me.tabReferenciadas.Location = New System.Drawing.Point(4, 22)
        Me.tabReferenciadas.Name = "tabReferenciadas"
        Me.tabReferenciadas.Size = New System.Drawing.Size(1097, 229)
        Me.tabReferenciadas.TabIndex = 9
        Me.tabReferenciadas.Text = "Informações Referenciadas"
        Me.tabReferenciadas.UseVisualStyleBackColor = True
        '
        'txtNFEReferenciadas
        '
        Me.txtNFEReferenciadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNFEReferenciadas.Location = New System.Drawing.Point(12, 35)
        Me.txtNFEReferenciadas.MaxLength = 44
        Me.txtNFEReferenciadas.Multiline = True
        Me.txtNFEReferenciadas.Name = "txtNFEReferenciadas"
        Me.txtNFEReferenciadas.ReadOnly = True
        Me.txtNFEReferenciadas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNFEReferenciadas.Size = New System.Drawing.Size(445, 180)
        Me.txtNFEReferenciadas.TabIndex = 151
        Me.txtNFEReferenciadas.Text = "35150907705530000184550010000423541000425315" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "35150907705530000184550010000423541000425315"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 12)
        Me.Label5.TabIndex = 150
        Me.Label5.Text = "Chave NF-e Referenciada"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabEventos
        '
        Me.tabEventos.Controls.Add(Me.btnManifestarEventoDesacordo)
        Me.tabEventos.Controls.Add(Me.DataGridEventos)
        Me.tabEventos.Location = New System.Drawing.Point(4, 22)
        Me.tabEventos.Name = "tabEventos"
        Me.tabEventos.Size = New System.Drawing.Size(1097, 229)
        Me.tabEventos.TabIndex = 8
        Me.tabEventos.Text = "Eventos"
        Me.tabEventos.UseVisualStyleBackColor = True
        '
        'btnManifestarEventoDesacordo
        '
        Me.btnManifestarEventoDesacordo.Location = New System.Drawing.Point(1002, 89)
        Me.btnManifestarEventoDesacordo.Name = "btnManifestarEventoDesacordo"
        Me.btnManifestarEventoDesacordo.Size = New System.Drawing.Size(83, 62)
        Me.btnManifestarEventoDesacordo.TabIndex = 143
        Me.btnManifestarEventoDesacordo.Text = "Manifestar 610110 - Desacordo"
        Me.btnManifestarEventoDesacordo.UseVisualStyleBackColor = True
        '
        'DataGridEventos
        '
        Me.DataGridEventos.AllowUserToAddRows = False
        Me.DataGridEventos.AllowUserToDeleteRows = False
        Me.DataGridEventos.AllowUserToOrderColumns = True
        Me.DataGridEventos.AllowUserToResizeColumns = False
        Me.DataGridEventos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridEventos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridEventos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridEventos.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridEventos.Location = New System.Drawing.Point(6, 9)
        Me.DataGridEventos.Name = "DataGridEventos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridEventos.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridEventos.Size = New System.Drawing.Size(989, 199)
        Me.DataGridEventos.TabIndex = 142
        '
        'BarraStatus
        '
        Me.BarraStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusProgressBar})
        Me.BarraStatus.Location = New System.Drawing.Point(0, 590)
        Me.BarraStatus.Name = "BarraStatus"
        Me.BarraStatus.Size = New System.Drawing.Size(1122, 22)
        Me.BarraStatus.TabIndex = 61
        Me.BarraStatus.Text = "StatusStrip1"
        '
        'lblStatusProgressBar
        '
        Me.lblStatusProgressBar.Name = "lblStatusProgressBar"
        Me.lblStatusProgressBar.Size = New System.Drawing.Size(300, 16)
        '
        'frmCTE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1122, 612)
        Me.ControlBox = False
        Me.Controls.Add(Me.BarraStatus)
        Me.Controls.Add(Me.tabDadosCTE)
        Me.Controls.Add(Me.txtAte)
        Me.Controls.Add(Me.txtDe)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCTE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "(CTE) - Gestão de Conhecimento de Transporte Eletronicos Recebidas pela Integra" & _
            "ção"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.tabDadosCTE.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpEmissor.ResumeLayout(False)
        Me.grpEmissor.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.tabDocReferenciado.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.tabReferenciadas.ResumeLayout(False)
        Me.tabReferenciadas.PerformLayout()
        Me.tabEventos.ResumeLayout(False)
        CType(Me.DataGridEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BarraStatus.ResumeLayout(False)
        Me.BarraStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
