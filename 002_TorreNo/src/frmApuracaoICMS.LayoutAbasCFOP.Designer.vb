Partial Class frmApuracaoICMS
    Inherits System.Windows.Forms.Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Label159.TabIndex = 24
        Label159.Text = "007"
        '
        'lblVL_OC_IPI
        '
        lblVL_OC_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        lblVL_OC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblVL_OC_IPI.CausesValidation = False
        lblVL_OC_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        lblVL_OC_IPI.Location = New System.Drawing.Point(39, 195)
        lblVL_OC_IPI.Name = "lblVL_OC_IPI"
        lblVL_OC_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        lblVL_OC_IPI.Size = New System.Drawing.Size(236, 20)
        lblVL_OC_IPI.TabIndex = 25
        lblVL_OC_IPI.Text = "Outros Créditos (inclusive estornos de débitos)"
        '
        'lblVL_SD_ANT_IPI
        '
        lblVL_SD_ANT_IPI.BackColor = System.Drawing.Color.LightSteelBlue
        lblVL_SD_ANT_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblVL_SD_ANT_IPI.CausesValidation = False
        lblVL_SD_ANT_IPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        lblVL_SD_ANT_IPI.Location = New System.Drawing.Point(39, 235)
        lblVL_SD_ANT_IPI.Name = "lblVL_SD_ANT_IPI"
        lblVL_SD_ANT_IPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        lblVL_SD_ANT_IPI.Size = New System.Drawing.Size(236, 20)
        lblVL_SD_ANT_IPI.TabIndex = 41
        lblVL_SD_ANT_IPI.Text = "Saldo credor do período anterior"
        '
        'Label162
        '
        Label162.BackColor = System.Drawing.Color.LightSteelBlue
        Label162.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label162.CausesValidation = False
        Label162.ForeColor = System.Drawing.SystemColors.WindowFrame
        Label162.Location = New System.Drawing.Point(274, 195)
        Label162.Name = "Label162"
        Label162.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Label162.Size = New System.Drawing.Size(27, 20)
        Label162.TabIndex = 26
        Label162.Text = "06"
        '
        'Label163
        '
        Label163.AutoSize = True
        Label163.BackColor = System.Drawing.Color.LightSteelBlue
        Label163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label163.CausesValidation = False
        Label163.ForeColor = System.Drawing.SystemColors.WindowFrame
        Label163.Location = New System.Drawing.Point(7, 235)
        Label163.Name = "Label163"
        Label163.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Label163.Size = New System.Drawing.Size(33, 20)
        Label163.TabIndex = 40
        Label163.Text = "011"
        '
        'txtVL_OC_IPI
        '
        txtVL_OC_IPI.BackColor = System.Drawing.SystemColors.InactiveBorder
        txtVL_OC_IPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtVL_OC_IPI.Location = New System.Drawing.Point(300, 195)
        txtVL_OC_IPI.Name = "txtVL_OC_IPI"
        txtVL_OC_IPI.ReadOnly = True
        txtVL_OC_IPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        txtVL_OC_IPI.Size = New System.Drawing.Size(93, 20)
        txtVL_OC_IPI.TabIndex = 27
        txtVL_OC_IPI.Text = "0,00"
        '
        'Label164
        '
        Label164.AutoSize = True
        Label164.BackColor = System.Drawing.Color.LightSteelBlue
        Label164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label164.CausesValidation = False
        Label164.ForeColor = System.Drawing.SystemColors.WindowFrame
        Label164.Location = New System.Drawing.Point(7, 215)
        Label164.Name = "Label164"
        Label164.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Label164.Size = New System.Drawing.Size(33, 20)
        Label164.TabIndex = 28
        Label164.Text = "008"
        '
        'lblSTIPI
        '
        lblSTIPI.BackColor = System.Drawing.Color.LightSteelBlue
        lblSTIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblSTIPI.CausesValidation = False
        lblSTIPI.ForeColor = System.Drawing.SystemColors.WindowFrame
        lblSTIPI.Location = New System.Drawing.Point(39, 215)
        lblSTIPI.Name = "lblSTIPI"
        lblSTIPI.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        lblSTIPI.Size = New System.Drawing.Size(236, 20)
        lblSTIPI.TabIndex = 29
        lblSTIPI.Text = "SUBTOTAL ( 04 + 06 )"
        '
        'label200
        '
        label200.BackColor = System.Drawing.Color.LightSteelBlue
        label200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        label200.CausesValidation = False
        label200.ForeColor = System.Drawing.SystemColors.WindowFrame
        label200.Location = New System.Drawing.Point(274, 215)
        label200.Name = "label200"
        label200.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        label200.Size = New System.Drawing.Size(27, 20)
        label200.TabIndex = 30
        label200.Text = "SC"
        '
        'txtSCIPI
        '
        txtSCIPI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtSCIPI.Location = New System.Drawing.Point(300, 215)
        txtSCIPI.Name = "txtSCIPI"
        txtSCIPI.ReadOnly = True
        txtSCIPI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        txtSCIPI.Size = New System.Drawing.Size(93, 20)
        txtSCIPI.TabIndex = 31
        txtSCIPI.Text = "0,00"
        '
        'tpCFOPSaida
        '
        tpCFOPSaida.Controls.Add(lblDetalhe)
        tpCFOPSaida.Controls.Add(dtgSaidaDetalhe)
        tpCFOPSaida.Controls.Add(dtgSaida)
        tpCFOPSaida.Location = New System.Drawing.Point(4, 22)
        tpCFOPSaida.Name = "tpCFOPSaida"
        tpCFOPSaida.Padding = New System.Windows.Forms.Padding(3)
        tpCFOPSaida.Size = New System.Drawing.Size(1217, 714)
        tpCFOPSaida.TabIndex = 1
        tpCFOPSaida.Text = "Lançamentos CFOP Saída"
        tpCFOPSaida.UseVisualStyleBackColor = True
        '
        'lblDetalhe
        '
        lblDetalhe.BackColor = System.Drawing.Color.Gray
        lblDetalhe.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblDetalhe.Location = New System.Drawing.Point(7, 352)
        lblDetalhe.Name = "lblDetalhe"
        lblDetalhe.Size = New System.Drawing.Size(1201, 19)
        lblDetalhe.TabIndex = 103
        lblDetalhe.Text = "Detalhamento por Alíquota"
        lblDetalhe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtgSaidaDetalhe
        '
        dtgSaidaDetalhe.AllowUserToAddRows = False
        dtgSaidaDetalhe.AllowUserToDeleteRows = False
        dtgSaidaDetalhe.AllowUserToOrderColumns = True
        dtgSaidaDetalhe.AllowUserToResizeColumns = False
        dtgSaidaDetalhe.AllowUserToResizeRows = False
        dtgSaidaDetalhe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dtgSaidaDetalhe.Location = New System.Drawing.Point(10, 374)
        dtgSaidaDetalhe.Name = "dtgSaidaDetalhe"
        dtgSaidaDetalhe.Size = New System.Drawing.Size(1201, 322)
        dtgSaidaDetalhe.TabIndex = 102
        '
        'dtgSaida
        '
        dtgSaida.AllowUserToAddRows = False
        dtgSaida.AllowUserToDeleteRows = False
        dtgSaida.AllowUserToOrderColumns = True
        dtgSaida.AllowUserToResizeColumns = False
        dtgSaida.AllowUserToResizeRows = False
        dtgSaida.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dtgSaida.Location = New System.Drawing.Point(8, 10)
        dtgSaida.Name = "dtgSaida"
        dtgSaida.Size = New System.Drawing.Size(1201, 339)
        dtgSaida.TabIndex = 99
        '
        'tpCFOPEntrada
        '
        tpCFOPEntrada.Controls.Add(Label103)
        tpCFOPEntrada.Controls.Add(dtgEntradaDetalhe)
        tpCFOPEntrada.Controls.Add(dtgEntrada)
        tpCFOPEntrada.Location = New System.Drawing.Point(4, 22)
        tpCFOPEntrada.Name = "tpCFOPEntrada"
        tpCFOPEntrada.Padding = New System.Windows.Forms.Padding(3)
        tpCFOPEntrada.Size = New System.Drawing.Size(1217, 714)
        tpCFOPEntrada.TabIndex = 0
        tpCFOPEntrada.Text = "Lançamentos CFOP Entrada"
        tpCFOPEntrada.UseVisualStyleBackColor = True
        '
        'Label103
        '
        Label103.BackColor = System.Drawing.Color.Gray
        Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label103.Location = New System.Drawing.Point(6, 352)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(1201, 19)
        Label103.TabIndex = 104
        Label103.Text = "Detalhamento por CST x Alíquota"
        Label103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtgEntradaDetalhe
        '
        dtgEntradaDetalhe.AllowUserToAddRows = False
        dtgEntradaDetalhe.AllowUserToDeleteRows = False
        dtgEntradaDetalhe.AllowUserToOrderColumns = True
        dtgEntradaDetalhe.AllowUserToResizeColumns = False
        dtgEntradaDetalhe.AllowUserToResizeRows = False
        dtgEntradaDetalhe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dtgEntradaDetalhe.Location = New System.Drawing.Point(6, 374)
        dtgEntradaDetalhe.Name = "dtgEntradaDetalhe"
        dtgEntradaDetalhe.Size = New System.Drawing.Size(1201, 324)
        dtgEntradaDetalhe.TabIndex = 98
        '
        'dtgEntrada
        '
        dtgEntrada.AllowUserToAddRows = False
        dtgEntrada.AllowUserToDeleteRows = False
        dtgEntrada.AllowUserToOrderColumns = True
        dtgEntrada.AllowUserToResizeColumns = False
        dtgEntrada.AllowUserToResizeRows = False
        dtgEntrada.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dtgEntrada.Location = New System.Drawing.Point(8, 10)
        dtgEntrada.Name = "dtgEntrada"
        dtgEntrada.Size = New System.Drawing.Size(1201, 339)
        dtgEntrada.TabIndex = 95
        '
        'tcContainer
        '
        tcContainer.Controls.Add(tpCFOPEntrada)
        tcContainer.Controls.Add(tpCFOPSaida)
        tcContainer.Controls.Add(tpApuracaoICMS)
        tcContainer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        tcContainer.Location = New System.Drawing.Point(-2, 28)
        tcContainer.Name = "tcContainer"
        tcContainer.SelectedIndex = 0
        tcContainer.Size = New System.Drawing.Size(1225, 740)
        tcContainer.TabIndex = 46
        '
        'ToolStripSeparator13
        '
        ToolStripSeparator13.Name = "ToolStripSeparator13"
        ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        ToolStripLabel1.Name = "ToolStripLabel1"
        ToolStripLabel1.Size = New System.Drawing.Size(84, 22)
        ToolStripLabel1.Text = "Competência :"
        '
        'tsGia
        '
        tsGia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {btnSair, ToolStripSeparator13, ToolStripSeparator2, btnOpcoes, btnVisualizarDetalheItens, cmbUsuario, ToolStripSeparator3, btnRefresh, btnCalcular, ToolStripSeparator4, ToolStripLabel1, ToolStripSeparator10})
        tsGia.Location = New System.Drawing.Point(0, 0)
        tsGia.Name = "tsGia"
        tsGia.Size = New System.Drawing.Size(1225, 25)
        tsGia.TabIndex = 2
        '
        'btnSair
        '
        btnSair.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnSair.Image = My.Resources.Resources.sair
        btnSair.ImageTransparentColor = System.Drawing.Color.Magenta
        btnSair.Name = "btnSair"
        btnSair.Size = New System.Drawing.Size(23, 22)
        btnSair.Text = "ToolStripButton4"
        btnSair.ToolTipText = "Sair Fechando a Tela"
        '
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpcoes
        '
        btnOpcoes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnOpcoes.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {btnConferenciaST_IPI, btnConferenciaST_IPI_Saidas, btnImprimirGIA, btnImprimirApuracaoCONTMATIC, btnImprimirApuracaoIPI, ToolStripSeparator1, btnImplantarSaldoCredor, btnImplantarSaldoCredorICMSST, btnImplantarSaldoCredorICMSDifal, ToolStripSeparator5, btnExcel})
        btnOpcoes.Image = My.Resources.Resources.OptionsHS
        btnOpcoes.ImageTransparentColor = System.Drawing.Color.Magenta
        btnOpcoes.Name = "btnOpcoes"
        btnOpcoes.Size = New System.Drawing.Size(29, 22)
        '
        'btnConferenciaST_IPI
        '
        btnConferenciaST_IPI.Image = My.Resources.Resources.PrintHS
        btnConferenciaST_IPI.Name = "btnConferenciaST_IPI"
        btnConferenciaST_IPI.Size = New System.Drawing.Size(455, 22)
        btnConferenciaST_IPI.Text = "1 - Imprimir Conferência ST\ IPI  (Entradas)"
        '
        'btnConferenciaST_IPI_Saidas
        '
        btnConferenciaST_IPI_Saidas.Image = My.Resources.Resources.PrintHS
        btnConferenciaST_IPI_Saidas.Name = "btnConferenciaST_IPI_Saidas"
        btnConferenciaST_IPI_Saidas.Size = New System.Drawing.Size(455, 22)
        btnConferenciaST_IPI_Saidas.Text = "2 - Imprimir Conferência ST\ IPI  (Saídas)"
        '
        'btnImprimirGIA
        '
        btnImprimirGIA.Image = My.Resources.Resources.PrintHS
        btnImprimirGIA.Name = "btnImprimirGIA"
        btnImprimirGIA.Size = New System.Drawing.Size(455, 22)
        btnImprimirGIA.Text = "3 - Imprimir Apuração de Impostos ICMS"
        '
        'btnImprimirApuracaoCONTMATIC
        '
        btnImprimirApuracaoCONTMATIC.Image = My.Resources.Resources.PrintHS
        btnImprimirApuracaoCONTMATIC.Name = "btnImprimirApuracaoCONTMATIC"
        btnImprimirApuracaoCONTMATIC.Size = New System.Drawing.Size(455, 22)
        btnImprimirApuracaoCONTMATIC.Text = "4 - Imprimir Livro de Apuração de ICMS"
        '
        'btnImprimirApuracaoIPI
        '
        btnImprimirApuracaoIPI.Image = My.Resources.Resources.PrintHS
        btnImprimirApuracaoIPI.Name = "btnImprimirApuracaoIPI"
        btnImprimirApuracaoIPI.Size = New System.Drawing.Size(455, 22)
        btnImprimirApuracaoIPI.Text = "5 - Imprimir Livro de Apuração de IPI"
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(452, 6)
        '
        'btnImplantarSaldoCredor
        '
        btnImplantarSaldoCredor.Name = "btnImplantarSaldoCredor"
        btnImplantarSaldoCredor.Size = New System.Drawing.Size(455, 22)
        btnImplantarSaldoCredor.Text = "Implantar Saldo Credor Inicial para esta Competência (ICMS op.Int e IPI) "
        '
        'btnImplantarSaldoCredorICMSST
        '
        btnImplantarSaldoCredorICMSST.Name = "btnImplantarSaldoCredorICMSST"
        btnImplantarSaldoCredorICMSST.Size = New System.Drawing.Size(455, 22)
        btnImplantarSaldoCredorICMSST.Text = "Implantar Saldo Credor Inicial para esta Competência (ICMS op.ST)"
        '
        'ToolStripSeparator5
        '
        ToolStripSeparator5.Name = "ToolStripSeparator5"
        ToolStripSeparator5.Size = New System.Drawing.Size(452, 6)
        '
        'btnExcel
        '
        btnExcel.Image = My.Resources.Resources.excel
        btnExcel.Name = "btnExcel"
        btnExcel.Size = New System.Drawing.Size(455, 22)
        btnExcel.Text = "Exportar para Excel"
        '
        'btnVisualizarDetalheItens
        '
        btnVisualizarDetalheItens.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnVisualizarDetalheItens.Image = My.Resources.Resources.FindHS
        btnVisualizarDetalheItens.ImageTransparentColor = System.Drawing.Color.Magenta
        btnVisualizarDetalheItens.Name = "btnVisualizarDetalheItens"
        btnVisualizarDetalheItens.Size = New System.Drawing.Size(23, 22)
        btnVisualizarDetalheItens.Text = "ToolStripButton1"
        btnVisualizarDetalheItens.ToolTipText = "Visualizar Detalhamento por Documentos"
        '
        'cmbUsuario
        '
        cmbUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbUsuario.Name = "cmbUsuario"
        cmbUsuario.Size = New System.Drawing.Size(190, 25)
        '
        'ToolStripSeparator3
        '
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnRefresh
        '
        btnRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnRefresh.Image = My.Resources.Resources.RefreshDocViewHS
        btnRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        btnRefresh.Name = "btnRefresh"
        btnRefresh.Size = New System.Drawing.Size(23, 22)
        btnRefresh.Text = "ToolStripButton1"
        btnRefresh.ToolTipText = "Carregar Dados"
        '
        'btnCalcular
        '
        btnCalcular.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        btnCalcular.Image = My.Resources.Resources.compareversionsHS
        btnCalcular.ImageTransparentColor = System.Drawing.Color.Magenta
        btnCalcular.Name = "btnCalcular"
        btnCalcular.Size = New System.Drawing.Size(23, 22)
        btnCalcular.Text = "ToolStripButton2"
        btnCalcular.ToolTipText = "Cálculo da Apuração dos Valores do Imposto"
        btnCalcular.Visible = False
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator10
        '
        ToolStripSeparator10.Name = "ToolStripSeparator10"
        ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'dtpCompetencia
        '
        dtpCompetencia.CustomFormat = "MM/yyyy"
        dtpCompetencia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dtpCompetencia.Location = New System.Drawing.Point(415, 2)
        dtpCompetencia.Name = "dtpCompetencia"
        dtpCompetencia.ShowUpDown = True
        dtpCompetencia.Size = New System.Drawing.Size(66, 20)
        dtpCompetencia.TabIndex = 60
        dtpCompetencia.Value = New Date(2011, 1, 4, 0, 0, 0, 0)
        '
        'btnImplantarSaldoCredorICMSDifal
        '
        btnImplantarSaldoCredorICMSDifal.Name = "btnImplantarSaldoCredorICMSDifal"
        btnImplantarSaldoCredorICMSDifal.Size = New System.Drawing.Size(455, 22)
        btnImplantarSaldoCredorICMSDifal.Text = "Implantar Saldo Credor Inicial para esta Competência (ICMS DIFAL)"
        '
        'frmApuracaoICMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1225, 752)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCompetencia)
        Me.Controls.Add(Me.tcContainer)
        Me.Controls.Add(Me.tsGia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApuracaoICMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Apuração de Impostos ICMS (E100/E210/E310)"
        Me.tpApuracaoICMS.ResumeLayout(False)
        Me.TcImpostos.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.grpRecolhimentoDIFAL.ResumeLayout(False)
        Me.grpRecolhimentoDIFAL.PerformLayout()
        CType(Me.dtgE316, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRecolhimentoST.ResumeLayout(False)
        Me.grpRecolhimentoST.PerformLayout()
        CType(Me.dtgE250, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpRecolhimento.ResumeLayout(False)
        Me.grpRecolhimento.PerformLayout()
        CType(Me.dtgE116, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.gbDetalhamentoIPI.ResumeLayout(False)
        Me.TabDetalhamentoIPI.ResumeLayout(False)
        Me.TabIPIEntrada.ResumeLayout(False)
        CType(Me.dtgIPIEntrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabIPISaidas.ResumeLayout(False)
        CType(Me.dtgIPISaida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.tpCFOPSaida.ResumeLayout(False)
        CType(Me.dtgSaidaDetalhe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgSaida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpCFOPEntrada.ResumeLayout(False)
        CType(Me.dtgEntradaDetalhe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgEntrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcContainer.ResumeLayout(False)
        Me.tsGia.ResumeLayout(False)
        Me.tsGia.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
