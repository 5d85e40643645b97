Partial Class frmValoresFiscaisPorCFOP
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Label45.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label45.Size = New System.Drawing.Size(28, 20)
        Me.Label45.TabIndex = 42
        Me.Label42.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.CausesValidation = False
        Me.Label42.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label42.Location = New System.Drawing.Point(263, 235)
        Me.Label42.Name = "Label42"
        Me.Label42.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label42.Size = New System.Drawing.Size(28, 20)
        Me.Label42.TabIndex = 46
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.CausesValidation = False
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label39.Location = New System.Drawing.Point(263, 274)
        Me.Label39.Name = "Label39"
        Me.Label39.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label39.Size = New System.Drawing.Size(28, 20)
        Me.Label39.TabIndex = 50
        Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.CausesValidation = False
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label36.Location = New System.Drawing.Point(263, 293)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label36.Size = New System.Drawing.Size(28, 20)
        Me.Label36.TabIndex = 54
        Me.Label33.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.CausesValidation = False
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label33.Location = New System.Drawing.Point(263, 312)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label33.Size = New System.Drawing.Size(28, 20)
        Me.Label33.TabIndex = 58
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.CausesValidation = False
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label30.Location = New System.Drawing.Point(263, 331)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label30.Size = New System.Drawing.Size(28, 20)
        Me.Label30.TabIndex = 62
        Me.Label27.BackColor = System.Drawing.Color.Yellow
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.CausesValidation = False
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label27.Location = New System.Drawing.Point(6, 255)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label27.Size = New System.Drawing.Size(374, 20)
        Me.Label27.TabIndex = 66
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtDEB_ESP_DIFAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDEB_ESP_DIFAL.Location = New System.Drawing.Point(287, 350)
        Me.txtDEB_ESP_DIFAL.Name = "txtDEB_ESP_DIFAL"
        Me.txtDEB_ESP_DIFAL.ReadOnly = True
        Me.txtDEB_ESP_DIFAL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtDEB_ESP_DIFAL.Size = New System.Drawing.Size(93, 20)
        Me.txtDEB_ESP_DIFAL.TabIndex = 68
        Me.Label24.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.CausesValidation = False
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label24.Location = New System.Drawing.Point(6, 350)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label24.Size = New System.Drawing.Size(258, 20)
        Me.Label24.TabIndex = 67
        Me.Label21.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.CausesValidation = False
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label21.Location = New System.Drawing.Point(263, 350)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label21.Size = New System.Drawing.Size(28, 20)
        Me.Label21.TabIndex = 69
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label18.Location = New System.Drawing.Point(6, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(374, 19)
        Me.Label18.TabIndex = 106
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lnkVL_TOT_DED_DIFAL.AutoSize = True
        Me.lnkVL_TOT_DED_DIFAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_TOT_DED_DIFAL.Location = New System.Drawing.Point(226, 295)
        Me.lnkVL_TOT_DED_DIFAL.Name = "lnkVL_TOT_DED_DIFAL"
        Me.lnkVL_TOT_DED_DIFAL.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_TOT_DED_DIFAL.TabIndex = 119
        Me.lnkVL_TOT_DED_DIFAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lnkDEB_ESP_DIFAL.AutoSize = True
        Me.lnkDEB_ESP_DIFAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkDEB_ESP_DIFAL.Location = New System.Drawing.Point(226, 352)
        Me.lnkDEB_ESP_DIFAL.Name = "lnkDEB_ESP_DIFAL"
        Me.lnkDEB_ESP_DIFAL.Size = New System.Drawing.Size(37, 13)
        Me.lnkDEB_ESP_DIFAL.TabIndex = 119
        Me.lnkDEB_ESP_DIFAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lnkVL_OUT_DEB_DIFAL.AutoSize = True
        Me.lnkVL_OUT_DEB_DIFAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_DEB_DIFAL.Location = New System.Drawing.Point(226, 66)
        Me.lnkVL_OUT_DEB_DIFAL.Name = "lnkVL_OUT_DEB_DIFAL"
        Me.lnkVL_OUT_DEB_DIFAL.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_DEB_DIFAL.TabIndex = 120
        Me.lnkVL_OUT_DEB_DIFAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lnkVL_OUT_CRED_DIFAL.AutoSize = True
        Me.lnkVL_OUT_CRED_DIFAL.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lnkVL_OUT_CRED_DIFAL.Location = New System.Drawing.Point(226, 160)
        Me.lnkVL_OUT_CRED_DIFAL.Name = "lnkVL_OUT_CRED_DIFAL"
        Me.lnkVL_OUT_CRED_DIFAL.Size = New System.Drawing.Size(37, 13)
        Me.lnkVL_OUT_CRED_DIFAL.TabIndex = 121
        Me.lnkVL_OUT_CRED_DIFAL.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmbUF_DIFAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUF_DIFAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUF_DIFAL.FormattingEnabled = True
        Me.cmbUF_DIFAL.Location = New System.Drawing.Point(314, 5)
        Me.cmbUF_DIFAL.Name = "cmbUF_DIFAL"
        Me.cmbUF_DIFAL.Size = New System.Drawing.Size(46, 21)
        Me.cmbUF_DIFAL.TabIndex = 125
        Me.dtpDataIncial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataIncial.Location = New System.Drawing.Point(167, 3)
        Me.dtpDataIncial.Name = "dtpDataIncial"
        Me.dtpDataIncial.Size = New System.Drawing.Size(78, 20)
        Me.dtpDataIncial.TabIndex = 104
        Me.dtpDataFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDataFinal.Location = New System.Drawing.Point(317, 3)
        Me.dtpDataFinal.Name = "dtpDataFinal"
        Me.dtpDataFinal.Size = New System.Drawing.Size(78, 20)
        Me.dtpDataFinal.TabIndex = 105
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(251, 6)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(61, 13)
        Me.Label51.TabIndex = 106
        Me.Label51.Text = "Data Final :"
        Me.lblDataInicial.AutoSize = True
        Me.lblDataInicial.Location = New System.Drawing.Point(99, 6)
        Me.lblDataInicial.Name = "lblDataInicial"
        Me.lblDataInicial.Size = New System.Drawing.Size(66, 13)
        Me.lblDataInicial.TabIndex = 107
        Me.lblDataInicial.Text = "Data Inicial :"
        Me.Label98.BackColor = System.Drawing.Color.Gray
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(8, 316)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(1201, 19)
        Me.Label98.TabIndex = 105
        Me.Label98.Text = "Detalhamento por CST x Alíquota"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1225, 712)
        Me.Controls.Add(Me.lblDataInicial)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.dtpDataFinal)
        Me.Controls.Add(Me.dtpDataIncial)
        Me.Controls.Add(Me.tcContainer)
        Me.Controls.Add(Me.ts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmValoresFiscaisPorCFOP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valores Fiscais Por CFOP"
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.tcContainer.ResumeLayout(False)
        Me.tpCFOPEntrada.ResumeLayout(False)
        CType(Me.dtgEntradaDetalhe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgEntrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpCFOPSaida.ResumeLayout(False)
        CType(Me.dtgSaidaDetalhe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgSaida, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgIPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgE116, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgE250, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgE316, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
