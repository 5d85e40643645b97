<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGiaOutrasOcorrencias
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
        Me.PnOutrosOcorrencias = New System.Windows.Forms.Panel
        Me.txtValor = New System.Windows.Forms.TextBox
        Me.txtFlegal = New System.Windows.Forms.TextBox
        Me.txtOcorrencia = New System.Windows.Forms.TextBox
        Me.txtCodSubItem = New System.Windows.Forms.TextBox
        Me.lblValor = New System.Windows.Forms.Label
        Me.lblFlegal = New System.Windows.Forms.Label
        Me.LblOcorrencia = New System.Windows.Forms.Label
        Me.lblSubItem = New System.Windows.Forms.Label
        Me.btnSalvar = New System.Windows.Forms.Button
        Me.btnExluir = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        Me.PnCR25 = New System.Windows.Forms.Panel
        Me.txtValorCR25 = New System.Windows.Forms.TextBox
        Me.txtIeCR25 = New System.Windows.Forms.TextBox
        Me.txtTotalCR25 = New System.Windows.Forms.TextBox
        Me.lblValorCR25 = New System.Windows.Forms.Label
        Me.lblIe = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.bntNovo = New System.Windows.Forms.Button
        Me.PnOutrosOcorrencias.SuspendLayout()
        Me.PnCR25.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnOutrosOcorrencias
        '
        Me.PnOutrosOcorrencias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnOutrosOcorrencias.Controls.Add(Me.txtValor)
        Me.PnOutrosOcorrencias.Controls.Add(Me.txtFlegal)
        Me.PnOutrosOcorrencias.Controls.Add(Me.txtOcorrencia)
        Me.PnOutrosOcorrencias.Controls.Add(Me.txtCodSubItem)
        Me.PnOutrosOcorrencias.Controls.Add(Me.lblValor)
        Me.PnOutrosOcorrencias.Controls.Add(Me.lblFlegal)
        Me.PnOutrosOcorrencias.Controls.Add(Me.LblOcorrencia)
        Me.PnOutrosOcorrencias.Controls.Add(Me.lblSubItem)
        Me.PnOutrosOcorrencias.Location = New System.Drawing.Point(12, 12)
        Me.PnOutrosOcorrencias.Name = "PnOutrosOcorrencias"
        Me.PnOutrosOcorrencias.Size = New System.Drawing.Size(549, 288)
        Me.PnOutrosOcorrencias.TabIndex = 10
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(144, 261)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(127, 20)
        Me.txtValor.TabIndex = 17
        Me.txtValor.Text = "0,00"
        '
        'txtFlegal
        '
        Me.txtFlegal.Location = New System.Drawing.Point(144, 148)
        Me.txtFlegal.Multiline = True
        Me.txtFlegal.Name = "txtFlegal"
        Me.txtFlegal.Size = New System.Drawing.Size(342, 107)
        Me.txtFlegal.TabIndex = 16
        '
        'txtOcorrencia
        '
        Me.txtOcorrencia.Location = New System.Drawing.Point(144, 35)
        Me.txtOcorrencia.Multiline = True
        Me.txtOcorrencia.Name = "txtOcorrencia"
        Me.txtOcorrencia.Size = New System.Drawing.Size(342, 107)
        Me.txtOcorrencia.TabIndex = 15
        '
        'txtCodSubItem
        '
        Me.txtCodSubItem.Enabled = False
        Me.txtCodSubItem.Location = New System.Drawing.Point(144, 9)
        Me.txtCodSubItem.Name = "txtCodSubItem"
        Me.txtCodSubItem.Size = New System.Drawing.Size(54, 20)
        Me.txtCodSubItem.TabIndex = 14
        Me.txtCodSubItem.Text = "00299"
        '
        'lblValor
        '
        Me.lblValor.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblValor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValor.CausesValidation = False
        Me.lblValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValor.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblValor.Location = New System.Drawing.Point(5, 261)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblValor.Size = New System.Drawing.Size(133, 20)
        Me.lblValor.TabIndex = 13
        Me.lblValor.Text = "Valor"
        '
        'lblFlegal
        '
        Me.lblFlegal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblFlegal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFlegal.CausesValidation = False
        Me.lblFlegal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlegal.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblFlegal.Location = New System.Drawing.Point(5, 148)
        Me.lblFlegal.Name = "lblFlegal"
        Me.lblFlegal.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblFlegal.Size = New System.Drawing.Size(133, 20)
        Me.lblFlegal.TabIndex = 12
        Me.lblFlegal.Text = "Fundamentação Legal"
        '
        'LblOcorrencia
        '
        Me.LblOcorrencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblOcorrencia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOcorrencia.CausesValidation = False
        Me.LblOcorrencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOcorrencia.ForeColor = System.Drawing.SystemColors.MenuText
        Me.LblOcorrencia.Location = New System.Drawing.Point(5, 35)
        Me.LblOcorrencia.Name = "LblOcorrencia"
        Me.LblOcorrencia.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.LblOcorrencia.Size = New System.Drawing.Size(133, 20)
        Me.LblOcorrencia.TabIndex = 11
        Me.LblOcorrencia.Text = "Ocorrência"
        '
        'lblSubItem
        '
        Me.lblSubItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSubItem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSubItem.CausesValidation = False
        Me.lblSubItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubItem.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblSubItem.Location = New System.Drawing.Point(5, 9)
        Me.lblSubItem.Name = "lblSubItem"
        Me.lblSubItem.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblSubItem.Size = New System.Drawing.Size(133, 20)
        Me.lblSubItem.TabIndex = 10
        Me.lblSubItem.Text = "SubItem"
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(12, 306)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(75, 23)
        Me.btnSalvar.TabIndex = 11
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'btnExluir
        '
        Me.btnExluir.Location = New System.Drawing.Point(115, 306)
        Me.btnExluir.Name = "btnExluir"
        Me.btnExluir.Size = New System.Drawing.Size(75, 23)
        Me.btnExluir.TabIndex = 12
        Me.btnExluir.Text = "Excluir"
        Me.btnExluir.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(486, 306)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 23)
        Me.btnSair.TabIndex = 13
        Me.btnSair.Text = "Fechar"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'PnCR25
        '
        Me.PnCR25.Controls.Add(Me.txtValorCR25)
        Me.PnCR25.Controls.Add(Me.txtIeCR25)
        Me.PnCR25.Controls.Add(Me.txtTotalCR25)
        Me.PnCR25.Controls.Add(Me.lblValorCR25)
        Me.PnCR25.Controls.Add(Me.lblIe)
        Me.PnCR25.Controls.Add(Me.lblTotal)
        Me.PnCR25.Controls.Add(Me.DataGridView1)
        Me.PnCR25.Location = New System.Drawing.Point(12, 6)
        Me.PnCR25.Name = "PnCR25"
        Me.PnCR25.Size = New System.Drawing.Size(549, 288)
        Me.PnCR25.TabIndex = 18
        '
        'txtValorCR25
        '
        Me.txtValorCR25.Location = New System.Drawing.Point(407, 245)
        Me.txtValorCR25.Name = "txtValorCR25"
        Me.txtValorCR25.Size = New System.Drawing.Size(127, 20)
        Me.txtValorCR25.TabIndex = 20
        Me.txtValorCR25.Text = "0,00"
        '
        'txtIeCR25
        '
        Me.txtIeCR25.Location = New System.Drawing.Point(407, 212)
        Me.txtIeCR25.Name = "txtIeCR25"
        Me.txtIeCR25.Size = New System.Drawing.Size(127, 20)
        Me.txtIeCR25.TabIndex = 19
        '
        'txtTotalCR25
        '
        Me.txtTotalCR25.Enabled = False
        Me.txtTotalCR25.Location = New System.Drawing.Point(407, 179)
        Me.txtTotalCR25.Name = "txtTotalCR25"
        Me.txtTotalCR25.Size = New System.Drawing.Size(127, 20)
        Me.txtTotalCR25.TabIndex = 18
        Me.txtTotalCR25.Text = "0,00"
        '
        'lblValorCR25
        '
        Me.lblValorCR25.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblValorCR25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblValorCR25.CausesValidation = False
        Me.lblValorCR25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValorCR25.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblValorCR25.Location = New System.Drawing.Point(254, 245)
        Me.lblValorCR25.Name = "lblValorCR25"
        Me.lblValorCR25.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblValorCR25.Size = New System.Drawing.Size(133, 20)
        Me.lblValorCR25.TabIndex = 13
        Me.lblValorCR25.Text = "Valor"
        '
        'lblIe
        '
        Me.lblIe.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblIe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIe.CausesValidation = False
        Me.lblIe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIe.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblIe.Location = New System.Drawing.Point(254, 212)
        Me.lblIe.Name = "lblIe"
        Me.lblIe.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblIe.Size = New System.Drawing.Size(133, 20)
        Me.lblIe.TabIndex = 12
        Me.lblIe.Text = "IE"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotal.CausesValidation = False
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblTotal.Location = New System.Drawing.Point(254, 179)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.lblTotal.Size = New System.Drawing.Size(133, 20)
        Me.lblTotal.TabIndex = 11
        Me.lblTotal.Text = "Total "
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(539, 155)
        Me.DataGridView1.TabIndex = 0
        '
        'bntNovo
        '
        Me.bntNovo.Location = New System.Drawing.Point(266, 306)
        Me.bntNovo.Name = "bntNovo"
        Me.bntNovo.Size = New System.Drawing.Size(75, 23)
        Me.bntNovo.TabIndex = 19
        Me.bntNovo.Text = "Novo"
        Me.bntNovo.UseVisualStyleBackColor = True
        '
        'frmGiaOutrasOcorrencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 331)
        Me.ControlBox = False
        Me.Controls.Add(Me.bntNovo)
        Me.Controls.Add(Me.PnCR25)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnExluir)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.PnOutrosOcorrencias)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGiaOutrasOcorrencias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form"
        Me.PnOutrosOcorrencias.ResumeLayout(False)
        Me.PnOutrosOcorrencias.PerformLayout()
        Me.PnCR25.ResumeLayout(False)
        Me.PnCR25.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnOutrosOcorrencias As System.Windows.Forms.Panel
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents txtFlegal As System.Windows.Forms.TextBox
    Friend WithEvents txtOcorrencia As System.Windows.Forms.TextBox
    Friend WithEvents txtCodSubItem As System.Windows.Forms.TextBox
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents lblFlegal As System.Windows.Forms.Label
    Friend WithEvents LblOcorrencia As System.Windows.Forms.Label
    Friend WithEvents lblSubItem As System.Windows.Forms.Label
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnExluir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents PnCR25 As System.Windows.Forms.Panel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblIe As System.Windows.Forms.Label
    Friend WithEvents txtValorCR25 As System.Windows.Forms.TextBox
    Friend WithEvents txtIeCR25 As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalCR25 As System.Windows.Forms.TextBox
    Friend WithEvents lblValorCR25 As System.Windows.Forms.Label
    Friend WithEvents bntNovo As System.Windows.Forms.Button
End Class
