Imports System.Data.OleDb
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonitoramento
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMonitoramento))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlPropriedadesTempo = New System.Windows.Forms.Panel()
        Me.btnPropriedadesTempoOK = New System.Windows.Forms.Button()
        Me.btnPropriedadesTempoCancel = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTempoNFC = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTempoSAT = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTempoNFEE = New System.Windows.Forms.NumericUpDown()
        Me.txtTempoNFES = New System.Windows.Forms.NumericUpDown()
        Me.txtTempoECF = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnPropriedadesTempo = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.pnlEquipamentos = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnFecharEquipamentos = New System.Windows.Forms.Button()
        Me.lblNome = New System.Windows.Forms.Label()
        Me.lblCaixaEntrada = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.pnlPropriedadesTempo.SuspendLayout()
        CType(Me.txtTempoNFC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTempoSAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTempoNFEE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTempoNFES, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTempoECF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlEquipamentos.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlPropriedadesTempo)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.pnlEquipamentos)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(924, 579)
        Me.Panel1.TabIndex = 28
        '
        'pnlPropriedadesTempo
        '
        Me.pnlPropriedadesTempo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPropriedadesTempo.Controls.Add(Me.btnPropriedadesTempoOK)
        Me.pnlPropriedadesTempo.Controls.Add(Me.btnPropriedadesTempoCancel)
        Me.pnlPropriedadesTempo.Controls.Add(Me.Label6)
        Me.pnlPropriedadesTempo.Controls.Add(Me.txtTempoNFC)
        Me.pnlPropriedadesTempo.Controls.Add(Me.Label5)
        Me.pnlPropriedadesTempo.Controls.Add(Me.txtTempoSAT)
        Me.pnlPropriedadesTempo.Controls.Add(Me.Label4)
        Me.pnlPropriedadesTempo.Controls.Add(Me.txtTempoNFEE)
        Me.pnlPropriedadesTempo.Controls.Add(Me.txtTempoNFES)
        Me.pnlPropriedadesTempo.Controls.Add(Me.txtTempoECF)
        Me.pnlPropriedadesTempo.Controls.Add(Me.Label3)
        Me.pnlPropriedadesTempo.Controls.Add(Me.Label2)
        Me.pnlPropriedadesTempo.Controls.Add(Me.Label1)
        Me.pnlPropriedadesTempo.Location = New System.Drawing.Point(707, 122)
        Me.pnlPropriedadesTempo.Name = "pnlPropriedadesTempo"
        Me.pnlPropriedadesTempo.Size = New System.Drawing.Size(183, 195)
        Me.pnlPropriedadesTempo.TabIndex = 190
        '
        'btnPropriedadesTempoOK
        '
        Me.btnPropriedadesTempoOK.Location = New System.Drawing.Point(100, 164)
        Me.btnPropriedadesTempoOK.Name = "btnPropriedadesTempoOK"
        Me.btnPropriedadesTempoOK.Size = New System.Drawing.Size(60, 23)
        Me.btnPropriedadesTempoOK.TabIndex = 193
        Me.btnPropriedadesTempoOK.Text = "OK"
        Me.btnPropriedadesTempoOK.UseVisualStyleBackColor = True
        '
        'btnPropriedadesTempoCancel
        '
        Me.btnPropriedadesTempoCancel.Location = New System.Drawing.Point(24, 164)
        Me.btnPropriedadesTempoCancel.Name = "btnPropriedadesTempoCancel"
        Me.btnPropriedadesTempoCancel.Size = New System.Drawing.Size(62, 23)
        Me.btnPropriedadesTempoCancel.TabIndex = 192
        Me.btnPropriedadesTempoCancel.Text = "Cancelar"
        Me.btnPropriedadesTempoCancel.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(13, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(154, 13)
        Me.Label6.TabIndex = 191
        Me.Label6.Text = "Configuração dos Tempos"
        '
        'txtTempoNFC
        '
        Me.txtTempoNFC.Location = New System.Drawing.Point(116, 130)
        Me.txtTempoNFC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTempoNFC.Name = "txtTempoNFC"
        Me.txtTempoNFC.Size = New System.Drawing.Size(44, 20)
        Me.txtTempoNFC.TabIndex = 58
        Me.txtTempoNFC.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 57
        Me.Label5.Text = "NFC ( em horas ):"
        '
        'txtTempoSAT
        '
        Me.txtTempoSAT.Location = New System.Drawing.Point(116, 104)
        Me.txtTempoSAT.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTempoSAT.Name = "txtTempoSAT"
        Me.txtTempoSAT.Size = New System.Drawing.Size(44, 20)
        Me.txtTempoSAT.TabIndex = 56
        Me.txtTempoSAT.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "SAT ( em horas ):"
        '
        'txtTempoNFEE
        '
        Me.txtTempoNFEE.Location = New System.Drawing.Point(116, 78)
        Me.txtTempoNFEE.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTempoNFEE.Name = "txtTempoNFEE"
        Me.txtTempoNFEE.Size = New System.Drawing.Size(44, 20)
        Me.txtTempoNFEE.TabIndex = 54
        Me.txtTempoNFEE.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'txtTempoNFES
        '
        Me.txtTempoNFES.Location = New System.Drawing.Point(116, 54)
        Me.txtTempoNFES.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTempoNFES.Name = "txtTempoNFES"
        Me.txtTempoNFES.Size = New System.Drawing.Size(44, 20)
        Me.txtTempoNFES.TabIndex = 53
        Me.txtTempoNFES.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'txtTempoECF
        '
        Me.txtTempoECF.Location = New System.Drawing.Point(116, 30)
        Me.txtTempoECF.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTempoECF.Name = "txtTempoECF"
        Me.txtTempoECF.Size = New System.Drawing.Size(44, 20)
        Me.txtTempoECF.TabIndex = 52
        Me.txtTempoECF.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "NFEE ( em horas ):"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "NFES ( em horas ):"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ECF ( em dias ):"
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Gray
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label64.Location = New System.Drawing.Point(3, 42)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(917, 20)
        Me.Label64.TabIndex = 189
        Me.Label64.Text = "POSIÇÃO GERAL DOS ÚLTIMOS DOCUMENTOS ELETRÔNICOS RECEBIDOS NO DATABASE DO CENTRALIZ" & _
            "ADOR"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 320)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(440, 13)
        Me.Label14.TabIndex = 188
        Me.Label14.Text = "Duplo Click na Célula de ECF ou SAT para ver detalhe dos Equipamentos ..."
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(3, 65)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(917, 252)
        Me.DataGridView1.TabIndex = 185
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnPropriedadesTempo)
        Me.Panel2.Controls.Add(Me.btnSair)
        Me.Panel2.Controls.Add(Me.btnRefresh)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(924, 35)
        Me.Panel2.TabIndex = 28
        '
        'btnPropriedadesTempo
        '
        Me.btnPropriedadesTempo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPropriedadesTempo.Image = Global.RaldaTor.My.Resources.Resources.PropertiesHS
        Me.btnPropriedadesTempo.Location = New System.Drawing.Point(879, 7)
        Me.btnPropriedadesTempo.Name = "btnPropriedadesTempo"
        Me.btnPropriedadesTempo.Size = New System.Drawing.Size(30, 21)
        Me.btnPropriedadesTempo.TabIndex = 32
        Me.btnPropriedadesTempo.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSair.Image = Global.RaldaTor.My.Resources.Resources.sair
        Me.btnSair.Location = New System.Drawing.Point(6, 7)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(30, 21)
        Me.btnSair.TabIndex = 31
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRefresh.Image = Global.RaldaTor.My.Resources.Resources.RefreshDocViewHS
        Me.btnRefresh.Location = New System.Drawing.Point(41, 7)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(30, 21)
        Me.btnRefresh.TabIndex = 30
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'pnlEquipamentos
        '
        Me.pnlEquipamentos.Controls.Add(Me.Label8)
        Me.pnlEquipamentos.Controls.Add(Me.Label7)
        Me.pnlEquipamentos.Controls.Add(Me.btnFecharEquipamentos)
        Me.pnlEquipamentos.Controls.Add(Me.lblNome)
        Me.pnlEquipamentos.Controls.Add(Me.lblCaixaEntrada)
        Me.pnlEquipamentos.Controls.Add(Me.DataGridView2)
        Me.pnlEquipamentos.Location = New System.Drawing.Point(10, 354)
        Me.pnlEquipamentos.Name = "pnlEquipamentos"
        Me.pnlEquipamentos.Size = New System.Drawing.Size(910, 217)
        Me.pnlEquipamentos.TabIndex = 191
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(153, 13)
        Me.Label8.TabIndex = 198
        Me.Label8.Text = "Caixa de Entrada Selecionada:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gray
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label7.Location = New System.Drawing.Point(3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(904, 20)
        Me.Label7.TabIndex = 197
        Me.Label7.Text = "Detalhe dos Equipamentos"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFecharEquipamentos
        '
        Me.btnFecharEquipamentos.Location = New System.Drawing.Point(134, 171)
        Me.btnFecharEquipamentos.Name = "btnFecharEquipamentos"
        Me.btnFecharEquipamentos.Size = New System.Drawing.Size(113, 27)
        Me.btnFecharEquipamentos.TabIndex = 196
        Me.btnFecharEquipamentos.Text = "Fechar"
        Me.btnFecharEquipamentos.UseVisualStyleBackColor = True
        '
        'lblNome
        '
        Me.lblNome.AutoSize = True
        Me.lblNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.Location = New System.Drawing.Point(12, 71)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(52, 13)
        Me.lblNome.TabIndex = 195
        Me.lblNome.Text = "lblNome"
        '
        'lblCaixaEntrada
        '
        Me.lblCaixaEntrada.AutoSize = True
        Me.lblCaixaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaixaEntrada.Location = New System.Drawing.Point(171, 49)
        Me.lblCaixaEntrada.Name = "lblCaixaEntrada"
        Me.lblCaixaEntrada.Size = New System.Drawing.Size(95, 13)
        Me.lblCaixaEntrada.TabIndex = 194
        Me.lblCaixaEntrada.Text = "lblCaixaEntrada"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(383, 35)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(524, 178)
        Me.DataGridView2.TabIndex = 193
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ico-ball-red.png")
        Me.ImageList1.Images.SetKeyName(1, "ico-ball-yel.png")
        Me.ImageList1.Images.SetKeyName(2, "ico-ball-green.png")
        Me.ImageList1.Images.SetKeyName(3, "ico-ball-blue.png")
        Me.ImageList1.Images.SetKeyName(4, "ico-ball-orange.png")
        '
        'frmMonitoramento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 579)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMonitoramento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monitoramento dos Documentos no Centralizador"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlPropriedadesTempo.ResumeLayout(False)
        Me.pnlPropriedadesTempo.PerformLayout()
        CType(Me.txtTempoNFC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTempoSAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTempoNFEE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTempoNFES, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTempoECF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.pnlEquipamentos.ResumeLayout(False)
        Me.pnlEquipamentos.PerformLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents btnPropriedadesTempo As System.Windows.Forms.Button
    Friend WithEvents pnlPropriedadesTempo As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPropriedadesTempoOK As System.Windows.Forms.Button
    Friend WithEvents btnPropriedadesTempoCancel As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTempoNFC As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTempoSAT As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTempoNFEE As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTempoNFES As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTempoECF As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlEquipamentos As System.Windows.Forms.Panel
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents lblCaixaEntrada As System.Windows.Forms.Label
    Friend WithEvents btnFecharEquipamentos As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
