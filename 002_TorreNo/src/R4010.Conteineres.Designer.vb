Partial Class R4010
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Label24.Location = New System.Drawing.Point(366, 22)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(192, 13)
        Label24.TabIndex = 70
        Label24.Text = "Valor relativo a dedução do rendimento"
        txtregANS.Location = New System.Drawing.Point(135, 38)
        txtregANS.MaxLength = 6
        txtregANS.Name = "txtregANS"
        txtregANS.Size = New System.Drawing.Size(225, 20)
        txtregANS.TabIndex = 1
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(132, 22)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(228, 13)
        Label25.TabIndex = 68
        Label25.Text = "Registro na Agência Nacional de Saúde - ANS"
        btnNovoIdeOpSaude.Image = My.Resources.Resources.NewDocumentHS
        btnNovoIdeOpSaude.Location = New System.Drawing.Point(1094, 38)
        btnNovoIdeOpSaude.Name = "btnNovoIdeOpSaude"
        btnNovoIdeOpSaude.Size = New System.Drawing.Size(25, 25)
        btnNovoIdeOpSaude.TabIndex = 3
        btnNovoIdeOpSaude.UseVisualStyleBackColor = True
        btnExcluirIdeOpSaude.Image = My.Resources.Resources.DeleteHS
        btnExcluirIdeOpSaude.Location = New System.Drawing.Point(1156, 38)
        btnExcluirIdeOpSaude.Name = "btnExcluirIdeOpSaude"
        btnExcluirIdeOpSaude.Size = New System.Drawing.Size(25, 25)
        btnExcluirIdeOpSaude.TabIndex = 5
        btnExcluirIdeOpSaude.UseVisualStyleBackColor = True
        btnSalvarIdeOpSaude.Image = My.Resources.Resources.saveHS
        btnSalvarIdeOpSaude.Location = New System.Drawing.Point(1125, 38)
        btnSalvarIdeOpSaude.Name = "btnSalvarIdeOpSaude"
        btnSalvarIdeOpSaude.Size = New System.Drawing.Size(25, 25)
        btnSalvarIdeOpSaude.TabIndex = 4
        btnSalvarIdeOpSaude.UseVisualStyleBackColor = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdeOpSaude.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridIdeOpSaude.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridIdeOpSaude.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridIdeOpSaude.Location = New System.Drawing.Point(8, 69)
        Me.DataGridIdeOpSaude.Name = "DataGridIdeOpSaude"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridIdeOpSaude.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridIdeOpSaude.Size = New System.Drawing.Size(1173, 99)
        Me.DataGridIdeOpSaude.TabIndex = 14
        txtnrInscOperadora.Location = New System.Drawing.Point(8, 38)
        txtnrInscOperadora.MaxLength = 14
        txtnrInscOperadora.Name = "txtnrInscOperadora"
        txtnrInscOperadora.Size = New System.Drawing.Size(121, 20)
        txtnrInscOperadora.TabIndex = 0
        Label26.AutoSize = True
        Label26.Location = New System.Drawing.Point(5, 22)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(100, 13)
        Label26.TabIndex = 45
        Label26.Text = "CNPJ da operadora"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridEventosPagamentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridEventosPagamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridEventosPagamentos.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridEventosPagamentos.Location = New System.Drawing.Point(0, 28)
        Me.DataGridEventosPagamentos.Name = "DataGridEventosPagamentos"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridEventosPagamentos.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridEventosPagamentos.Size = New System.Drawing.Size(1207, 129)
        Me.DataGridEventosPagamentos.TabIndex = 33
        dtpGeracao.CustomFormat = "MM/yyyy"
        dtpGeracao.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dtpGeracao.Location = New System.Drawing.Point(207, 3)
        dtpGeracao.Name = "dtpGeracao"
        dtpGeracao.ShowUpDown = True
        dtpGeracao.Size = New System.Drawing.Size(66, 20)
        dtpGeracao.TabIndex = 34
        ToolTip1.AutoPopDelay = 0
        ToolTip1.InitialDelay = 500
        ToolTip1.ReshowDelay = 100
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1211, 783)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpGeracao)
        Me.Controls.Add(Me.DataGridEventosPagamentos)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "R4010"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "R-4010 - Pagamentos/créditos a beneficiário pessoa física"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpInfoContrib.ResumeLayout(False)
        Me.grpInfoContrib.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.grpIdeDep.ResumeLayout(False)
        Me.grpIdeDep.PerformLayout()
        CType(Me.DataGridIdeDep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIdeBenef.ResumeLayout(False)
        Me.grpIdeBenef.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabControlIdePgto.ResumeLayout(False)
        Me.TabPageIdePgto.ResumeLayout(False)
        Me.grpIdePgto.ResumeLayout(False)
        Me.grpIdePgto.PerformLayout()
        CType(Me.DataGridIdePgto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInfoPgto.ResumeLayout(False)
        Me.grpInfoPgto.PerformLayout()
        CType(Me.DataGridInfoPgto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageInfoPgto.ResumeLayout(False)
        Me.TabControlInfoPgto.ResumeLayout(False)
        Me.TabPageDetDed.ResumeLayout(False)
        Me.grpDetDed.ResumeLayout(False)
        Me.grpDetDed.PerformLayout()
        Me.gtpBenefPen_DetDed.ResumeLayout(False)
        Me.gtpBenefPen_DetDed.PerformLayout()
        CType(Me.DataGridBenefPen_DetDed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDetDed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.grpRendIsento.ResumeLayout(False)
        Me.grpRendIsento.PerformLayout()
        CType(Me.DataGridRendIsento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.grpInfoProcRet.ResumeLayout(False)
        Me.grpInfoProcRet.PerformLayout()
        Me.grpDedSusp.ResumeLayout(False)
        Me.grpDedSusp.PerformLayout()
        Me.grpBenefPen_DedSusp.ResumeLayout(False)
        Me.grpBenefPen_DedSusp.PerformLayout()
        CType(Me.DataGridBenefPen_DedSusp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridDedSusp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridInfoProcRet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.grpInfoRRA.ResumeLayout(False)
        Me.grpInfoRRA.PerformLayout()
        Me.grpIdeAdv_InfoRRA.ResumeLayout(False)
        Me.grpIdeAdv_InfoRRA.PerformLayout()
        CType(Me.DataGridIdeAdv_InfoRRA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.grpInfoProcJud.ResumeLayout(False)
        Me.grpInfoProcJud.PerformLayout()
        Me.grpIdeAdv_InfoProcJud.ResumeLayout(False)
        Me.grpIdeAdv_InfoProcJud.PerformLayout()
        CType(Me.DataGridIdeAdv_InfoProcJud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage13.ResumeLayout(False)
        Me.grpInfoPgtoExt.ResumeLayout(False)
        Me.grpInfoPgtoExt.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.grpIdeOpSaude.ResumeLayout(False)
        Me.grpIdeOpSaude.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.grpInfoReemb.ResumeLayout(False)
        Me.grpInfoReemb.PerformLayout()
        CType(Me.DataGridInfoReemb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.grpInfoDependPl.ResumeLayout(False)
        Me.grpInfoDependPl.PerformLayout()
        Me.grpInfoReembDep.ResumeLayout(False)
        Me.grpInfoReembDep.PerformLayout()
        CType(Me.DataGridInfoReembDep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridInfoDependPl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridIdeOpSaude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridEventosPagamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
