<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashboard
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
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnSair = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnConsultar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.lblMensagem = New System.Windows.Forms.ToolStripLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblA_Sem = New System.Windows.Forms.Label()
        Me.lblB_Sem = New System.Windows.Forms.Label()
        Me.lblC_Sem = New System.Windows.Forms.Label()
        Me.lblF_Sem = New System.Windows.Forms.Label()
        Me.lblE_Sem = New System.Windows.Forms.Label()
        Me.lblD_Sem = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblI_Sem = New System.Windows.Forms.Label()
        Me.lblH_Sem = New System.Windows.Forms.Label()
        Me.lblG_Sem = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblTotEmit_Sem = New System.Windows.Forms.Label()
        Me.lblTotUnicos_Sem = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblC_Com = New System.Windows.Forms.Label()
        Me.lblB_Com = New System.Windows.Forms.Label()
        Me.lblA_Com = New System.Windows.Forms.Label()
        Me.lblF_Com = New System.Windows.Forms.Label()
        Me.lblE_Com = New System.Windows.Forms.Label()
        Me.lblD_Com = New System.Windows.Forms.Label()
        Me.lblI_Com = New System.Windows.Forms.Label()
        Me.lblH_Com = New System.Windows.Forms.Label()
        Me.lblG_Com = New System.Windows.Forms.Label()
        Me.lblTotEmit_Com = New System.Windows.Forms.Label()
        Me.lblTotUnicos_Com = New System.Windows.Forms.Label()
        Me.lblNecessitaAtencao = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSolicitacaoPendenteAntigaQtde = New System.Windows.Forms.Label()
        Me.lblA_Sem_X = New System.Windows.Forms.Label()
        Me.lblNCMInexistentes = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSolicitacaoStartupAntigaQtde = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblSolicitacaoStartupAntigaHoras = New System.Windows.Forms.Label()
        Me.lblSolicitacaoPendenteAntigaHoras = New System.Windows.Forms.Label()
        Me.chkGrupo1 = New System.Windows.Forms.CheckBox()
        Me.chkGrupo2 = New System.Windows.Forms.CheckBox()
        Me.chkGrupo3 = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblC_Com_X = New System.Windows.Forms.Label()
        Me.lblE_Sem_X = New System.Windows.Forms.Label()
        Me.lblE_Com_X = New System.Windows.Forms.Label()
        Me.lblF_Com_X = New System.Windows.Forms.Label()
        Me.lblF_Sem_X = New System.Windows.Forms.Label()
        Me.lblH_Com_X = New System.Windows.Forms.Label()
        Me.lblH_Sem_X = New System.Windows.Forms.Label()
        Me.btnConsultaColecao = New System.Windows.Forms.Button()
        Me.lblD_Sem_X = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSair, Me.ToolStripSeparator4, Me.btnConsultar, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.lblMensagem})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(882, 25)
        Me.ToolStrip.TabIndex = 7
        Me.ToolStrip.Text = "ToolStrip1"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btnConsultar
        '
        Me.btnConsultar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConsultar.Image = My.Resources.Resources.RefreshDocViewHS
        Me.btnConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConsultar.Name = "btnConsultar"
        Me.btnConsultar.Size = New System.Drawing.Size(23, 22)
        Me.btnConsultar.Text = "ToolStripButton1"
        Me.btnConsultar.ToolTipText = "Listar Arquivos Transmitidos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(69, 22)
        Me.ToolStripLabel1.Text = "Mensagem:"
        '
        'lblMensagem
        '
        Me.lblMensagem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMensagem.ForeColor = System.Drawing.Color.Blue
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(81, 22)
        Me.lblMensagem.Text = "lblMensagem"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(628, 18)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "(A) UNICOS ..................................................:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Gray
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(12, 35)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(629, 38)
        Me.Label34.TabIndex = 120
        Me.Label34.Text = "Grupo 1 - EANs Origem da INDUSTRIA  (COM NCMs EXISTENTES NA NOSSA TIPI )"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(27, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(628, 18)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "(B) Por Emitentes  ..........................................:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(47, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(608, 18)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "(C) Alterados pelo Emitentes Necessitando de REVISÃO ......:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblA_Sem
        '
        Me.lblA_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA_Sem.Location = New System.Drawing.Point(661, 81)
        Me.lblA_Sem.Name = "lblA_Sem"
        Me.lblA_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblA_Sem.TabIndex = 123
        Me.lblA_Sem.Text = "9.999.999"
        Me.lblA_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblB_Sem
        '
        Me.lblB_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB_Sem.Location = New System.Drawing.Point(661, 107)
        Me.lblB_Sem.Name = "lblB_Sem"
        Me.lblB_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblB_Sem.TabIndex = 124
        Me.lblB_Sem.Text = "9.999.999"
        Me.lblB_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblC_Sem
        '
        Me.lblC_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC_Sem.Location = New System.Drawing.Point(661, 131)
        Me.lblC_Sem.Name = "lblC_Sem"
        Me.lblC_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblC_Sem.TabIndex = 125
        Me.lblC_Sem.Text = "9.999.999"
        Me.lblC_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblF_Sem
        '
        Me.lblF_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF_Sem.Location = New System.Drawing.Point(661, 249)
        Me.lblF_Sem.Name = "lblF_Sem"
        Me.lblF_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblF_Sem.TabIndex = 132
        Me.lblF_Sem.Text = "9.999.999"
        Me.lblF_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblE_Sem
        '
        Me.lblE_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_Sem.Location = New System.Drawing.Point(661, 225)
        Me.lblE_Sem.Name = "lblE_Sem"
        Me.lblE_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblE_Sem.TabIndex = 131
        Me.lblE_Sem.Text = "9.999.999"
        Me.lblE_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblD_Sem
        '
        Me.lblD_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD_Sem.Location = New System.Drawing.Point(661, 199)
        Me.lblD_Sem.Name = "lblD_Sem"
        Me.lblD_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblD_Sem.TabIndex = 130
        Me.lblD_Sem.Text = "9.999.999"
        Me.lblD_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(47, 251)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(608, 18)
        Me.Label10.TabIndex = 129
        Me.Label10.Text = "(F) Perdendo o Status por Surgir Divergências NCM .........:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(47, 227)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(608, 18)
        Me.Label11.TabIndex = 128
        Me.Label11.Text = "(E) Perdendo o Status por Já Haver EANs de Industria  .....:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gray
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 171)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(629, 20)
        Me.Label12.TabIndex = 127
        Me.Label12.Text = "Grupo 2 - EANs Status da Industria  (COM NCMs EXISTENTES NA NOSSA TIPI )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(27, 201)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(628, 18)
        Me.Label13.TabIndex = 126
        Me.Label13.Text = "(D) No Status da Industria ..................................:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblI_Sem
        '
        Me.lblI_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI_Sem.Location = New System.Drawing.Point(661, 362)
        Me.lblI_Sem.Name = "lblI_Sem"
        Me.lblI_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblI_Sem.TabIndex = 139
        Me.lblI_Sem.Text = "9.999.999"
        Me.lblI_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblH_Sem
        '
        Me.lblH_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH_Sem.Location = New System.Drawing.Point(661, 338)
        Me.lblH_Sem.Name = "lblH_Sem"
        Me.lblH_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblH_Sem.TabIndex = 138
        Me.lblH_Sem.Text = "9.999.999"
        Me.lblH_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblG_Sem
        '
        Me.lblG_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG_Sem.Location = New System.Drawing.Point(661, 316)
        Me.lblG_Sem.Name = "lblG_Sem"
        Me.lblG_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblG_Sem.TabIndex = 137
        Me.lblG_Sem.Text = "9.999.999"
        Me.lblG_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(27, 362)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(628, 18)
        Me.Label17.TabIndex = 136
        Me.Label17.Text = "(I) Por Emitentes (excluídos EANs no Status da Industria) ...:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(47, 338)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(608, 18)
        Me.Label18.TabIndex = 135
        Me.Label18.Text = "(H) Em Condições de Assumirem o Status da Industria .......:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Gray
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 286)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(629, 20)
        Me.Label19.TabIndex = 134
        Me.Label19.Text = "Grupo 3 - EANs Origem Comercio  (COM NCMs EXISTENTES NA NOSSA TIPI )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(27, 316)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(628, 18)
        Me.Label20.TabIndex = 133
        Me.Label20.Text = "(G) UNICOS (excluídos EANs no Status da Industria) ..........:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotEmit_Sem
        '
        Me.lblTotEmit_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotEmit_Sem.Location = New System.Drawing.Point(661, 445)
        Me.lblTotEmit_Sem.Name = "lblTotEmit_Sem"
        Me.lblTotEmit_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblTotEmit_Sem.TabIndex = 144
        Me.lblTotEmit_Sem.Text = "9.999.999"
        Me.lblTotEmit_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotUnicos_Sem
        '
        Me.lblTotUnicos_Sem.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotUnicos_Sem.Location = New System.Drawing.Point(661, 421)
        Me.lblTotUnicos_Sem.Name = "lblTotUnicos_Sem"
        Me.lblTotUnicos_Sem.Size = New System.Drawing.Size(81, 18)
        Me.lblTotUnicos_Sem.TabIndex = 143
        Me.lblTotUnicos_Sem.Text = "9.999.999"
        Me.lblTotUnicos_Sem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(27, 447)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(628, 18)
        Me.Label23.TabIndex = 142
        Me.Label23.Text = "Por Emitentes (B + I) .......................................:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Gray
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 393)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(629, 20)
        Me.Label24.TabIndex = 141
        Me.Label24.Text = "TOTAIS  (COM NCMs EXISTENTES NA NOSSA TIPI )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(27, 423)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(628, 18)
        Me.Label25.TabIndex = 140
        Me.Label25.Text = "UNICOS (A + D + H) ..........................................:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Gray
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(647, 35)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 38)
        Me.Label26.TabIndex = 145
        Me.Label26.Text = "Sem Referenciais"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Gray
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(763, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 38)
        Me.Label27.TabIndex = 146
        Me.Label27.Text = "Com Referenciais"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblC_Com
        '
        Me.lblC_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC_Com.Location = New System.Drawing.Point(776, 131)
        Me.lblC_Com.Name = "lblC_Com"
        Me.lblC_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblC_Com.TabIndex = 149
        Me.lblC_Com.Text = "9.999.999"
        Me.lblC_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblB_Com
        '
        Me.lblB_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB_Com.Location = New System.Drawing.Point(776, 107)
        Me.lblB_Com.Name = "lblB_Com"
        Me.lblB_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblB_Com.TabIndex = 148
        Me.lblB_Com.Text = "9.999.999"
        Me.lblB_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblA_Com
        '
        Me.lblA_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA_Com.Location = New System.Drawing.Point(776, 81)
        Me.lblA_Com.Name = "lblA_Com"
        Me.lblA_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblA_Com.TabIndex = 147
        Me.lblA_Com.Text = "9.999.999"
        Me.lblA_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblF_Com
        '
        Me.lblF_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF_Com.Location = New System.Drawing.Point(776, 249)
        Me.lblF_Com.Name = "lblF_Com"
        Me.lblF_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblF_Com.TabIndex = 152
        Me.lblF_Com.Text = "9.999.999"
        Me.lblF_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblE_Com
        '
        Me.lblE_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_Com.Location = New System.Drawing.Point(776, 225)
        Me.lblE_Com.Name = "lblE_Com"
        Me.lblE_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblE_Com.TabIndex = 151
        Me.lblE_Com.Text = "9.999.999"
        Me.lblE_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblD_Com
        '
        Me.lblD_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD_Com.Location = New System.Drawing.Point(776, 199)
        Me.lblD_Com.Name = "lblD_Com"
        Me.lblD_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblD_Com.TabIndex = 150
        Me.lblD_Com.Text = "9.999.999"
        Me.lblD_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblI_Com
        '
        Me.lblI_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI_Com.Location = New System.Drawing.Point(776, 362)
        Me.lblI_Com.Name = "lblI_Com"
        Me.lblI_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblI_Com.TabIndex = 155
        Me.lblI_Com.Text = "9.999.999"
        Me.lblI_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblH_Com
        '
        Me.lblH_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH_Com.Location = New System.Drawing.Point(776, 338)
        Me.lblH_Com.Name = "lblH_Com"
        Me.lblH_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblH_Com.TabIndex = 154
        Me.lblH_Com.Text = "9.999.999"
        Me.lblH_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblG_Com
        '
        Me.lblG_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblG_Com.Location = New System.Drawing.Point(776, 316)
        Me.lblG_Com.Name = "lblG_Com"
        Me.lblG_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblG_Com.TabIndex = 153
        Me.lblG_Com.Text = "9.999.999"
        Me.lblG_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotEmit_Com
        '
        Me.lblTotEmit_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotEmit_Com.Location = New System.Drawing.Point(776, 445)
        Me.lblTotEmit_Com.Name = "lblTotEmit_Com"
        Me.lblTotEmit_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblTotEmit_Com.TabIndex = 157
        Me.lblTotEmit_Com.Text = "9.999.999"
        Me.lblTotEmit_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotUnicos_Com
        '
        Me.lblTotUnicos_Com.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotUnicos_Com.Location = New System.Drawing.Point(776, 421)
        Me.lblTotUnicos_Com.Name = "lblTotUnicos_Com"
        Me.lblTotUnicos_Com.Size = New System.Drawing.Size(81, 18)
        Me.lblTotUnicos_Com.TabIndex = 156
        Me.lblTotUnicos_Com.Text = "9.999.999"
        Me.lblTotUnicos_Com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNecessitaAtencao
        '
        Me.lblNecessitaAtencao.AutoSize = True
        Me.lblNecessitaAtencao.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNecessitaAtencao.ForeColor = System.Drawing.Color.Red
        Me.lblNecessitaAtencao.Location = New System.Drawing.Point(317, 601)
        Me.lblNecessitaAtencao.Name = "lblNecessitaAtencao"
        Me.lblNecessitaAtencao.Size = New System.Drawing.Size(558, 18)
        Me.lblNecessitaAtencao.TabIndex = 158
        Me.lblNecessitaAtencao.Text = "(*) Necessita Atenção  (duplo click no valor para ação)"
        Me.lblNecessitaAtencao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(77, 540)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(578, 18)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "Solicitações mais antiga - Pendentes/Origem Interv. ....:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSolicitacaoPendenteAntigaQtde
        '
        Me.lblSolicitacaoPendenteAntigaQtde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSolicitacaoPendenteAntigaQtde.Location = New System.Drawing.Point(661, 538)
        Me.lblSolicitacaoPendenteAntigaQtde.Name = "lblSolicitacaoPendenteAntigaQtde"
        Me.lblSolicitacaoPendenteAntigaQtde.Size = New System.Drawing.Size(81, 18)
        Me.lblSolicitacaoPendenteAntigaQtde.TabIndex = 160
        Me.lblSolicitacaoPendenteAntigaQtde.Text = "999"
        Me.lblSolicitacaoPendenteAntigaQtde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblA_Sem_X
        '
        Me.lblA_Sem_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblA_Sem_X.ForeColor = System.Drawing.Color.Red
        Me.lblA_Sem_X.Location = New System.Drawing.Point(738, 81)
        Me.lblA_Sem_X.Name = "lblA_Sem_X"
        Me.lblA_Sem_X.Size = New System.Drawing.Size(27, 18)
        Me.lblA_Sem_X.TabIndex = 161
        Me.lblA_Sem_X.Text = "(*)"
        Me.lblA_Sem_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNCMInexistentes
        '
        Me.lblNCMInexistentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNCMInexistentes.Location = New System.Drawing.Point(661, 473)
        Me.lblNCMInexistentes.Name = "lblNCMInexistentes"
        Me.lblNCMInexistentes.Size = New System.Drawing.Size(81, 18)
        Me.lblNCMInexistentes.TabIndex = 163
        Me.lblNCMInexistentes.Text = "999"
        Me.lblNCMInexistentes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(27, 475)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(628, 18)
        Me.Label8.TabIndex = 162
        Me.Label8.Text = "Quantidade de EANs com NCM Inexistentes na Nossa TIPI .......:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSolicitacaoStartupAntigaQtde
        '
        Me.lblSolicitacaoStartupAntigaQtde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSolicitacaoStartupAntigaQtde.Location = New System.Drawing.Point(661, 562)
        Me.lblSolicitacaoStartupAntigaQtde.Name = "lblSolicitacaoStartupAntigaQtde"
        Me.lblSolicitacaoStartupAntigaQtde.Size = New System.Drawing.Size(81, 18)
        Me.lblSolicitacaoStartupAntigaQtde.TabIndex = 165
        Me.lblSolicitacaoStartupAntigaQtde.Text = "999"
        Me.lblSolicitacaoStartupAntigaQtde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(247, 564)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(408, 18)
        Me.Label7.TabIndex = 164
        Me.Label7.Text = "Solicitações mais antiga - StartUp ....:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(757, 507)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 24)
        Me.Label5.TabIndex = 167
        Me.Label5.Text = "Horas Atraso"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(641, 507)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 24)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "Qtde"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSolicitacaoStartupAntigaHoras
        '
        Me.lblSolicitacaoStartupAntigaHoras.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSolicitacaoStartupAntigaHoras.Location = New System.Drawing.Point(776, 564)
        Me.lblSolicitacaoStartupAntigaHoras.Name = "lblSolicitacaoStartupAntigaHoras"
        Me.lblSolicitacaoStartupAntigaHoras.Size = New System.Drawing.Size(81, 18)
        Me.lblSolicitacaoStartupAntigaHoras.TabIndex = 169
        Me.lblSolicitacaoStartupAntigaHoras.Text = "999"
        Me.lblSolicitacaoStartupAntigaHoras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSolicitacaoPendenteAntigaHoras
        '
        Me.lblSolicitacaoPendenteAntigaHoras.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSolicitacaoPendenteAntigaHoras.Location = New System.Drawing.Point(776, 538)
        Me.lblSolicitacaoPendenteAntigaHoras.Name = "lblSolicitacaoPendenteAntigaHoras"
        Me.lblSolicitacaoPendenteAntigaHoras.Size = New System.Drawing.Size(81, 18)
        Me.lblSolicitacaoPendenteAntigaHoras.TabIndex = 168
        Me.lblSolicitacaoPendenteAntigaHoras.Text = "999"
        Me.lblSolicitacaoPendenteAntigaHoras.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGrupo1
        '
        Me.chkGrupo1.AutoSize = True
        Me.chkGrupo1.Checked = True
        Me.chkGrupo1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGrupo1.Location = New System.Drawing.Point(636, 8)
        Me.chkGrupo1.Name = "chkGrupo1"
        Me.chkGrupo1.Size = New System.Drawing.Size(67, 17)
        Me.chkGrupo1.TabIndex = 170
        Me.chkGrupo1.Text = " Grupo 1"
        Me.chkGrupo1.UseVisualStyleBackColor = True
        '
        'chkGrupo2
        '
        Me.chkGrupo2.AutoSize = True
        Me.chkGrupo2.Checked = True
        Me.chkGrupo2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGrupo2.Location = New System.Drawing.Point(709, 8)
        Me.chkGrupo2.Name = "chkGrupo2"
        Me.chkGrupo2.Size = New System.Drawing.Size(64, 17)
        Me.chkGrupo2.TabIndex = 171
        Me.chkGrupo2.Text = "Grupo 2"
        Me.chkGrupo2.UseVisualStyleBackColor = True
        '
        'chkGrupo3
        '
        Me.chkGrupo3.AutoSize = True
        Me.chkGrupo3.Checked = True
        Me.chkGrupo3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGrupo3.Location = New System.Drawing.Point(779, 8)
        Me.chkGrupo3.Name = "chkGrupo3"
        Me.chkGrupo3.Size = New System.Drawing.Size(64, 17)
        Me.chkGrupo3.TabIndex = 172
        Me.chkGrupo3.Text = "Grupo 3"
        Me.chkGrupo3.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(519, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(102, 13)
        Me.Label14.TabIndex = 173
        Me.Label14.Text = "Incluir no Refresh ->"
        '
        'lblC_Com_X
        '
        Me.lblC_Com_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC_Com_X.ForeColor = System.Drawing.Color.Red
        Me.lblC_Com_X.Location = New System.Drawing.Point(852, 131)
        Me.lblC_Com_X.Name = "lblC_Com_X"
        Me.lblC_Com_X.Size = New System.Drawing.Size(27, 18)
        Me.lblC_Com_X.TabIndex = 174
        Me.lblC_Com_X.Text = "(*)"
        Me.lblC_Com_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblE_Sem_X
        '
        Me.lblE_Sem_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_Sem_X.ForeColor = System.Drawing.Color.Red
        Me.lblE_Sem_X.Location = New System.Drawing.Point(738, 225)
        Me.lblE_Sem_X.Name = "lblE_Sem_X"
        Me.lblE_Sem_X.Size = New System.Drawing.Size(27, 18)
        Me.lblE_Sem_X.TabIndex = 175
        Me.lblE_Sem_X.Text = "(*)"
        Me.lblE_Sem_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblE_Com_X
        '
        Me.lblE_Com_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblE_Com_X.ForeColor = System.Drawing.Color.Red
        Me.lblE_Com_X.Location = New System.Drawing.Point(852, 225)
        Me.lblE_Com_X.Name = "lblE_Com_X"
        Me.lblE_Com_X.Size = New System.Drawing.Size(27, 18)
        Me.lblE_Com_X.TabIndex = 176
        Me.lblE_Com_X.Text = "(*)"
        Me.lblE_Com_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblF_Com_X
        '
        Me.lblF_Com_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF_Com_X.ForeColor = System.Drawing.Color.Red
        Me.lblF_Com_X.Location = New System.Drawing.Point(852, 249)
        Me.lblF_Com_X.Name = "lblF_Com_X"
        Me.lblF_Com_X.Size = New System.Drawing.Size(27, 18)
        Me.lblF_Com_X.TabIndex = 178
        Me.lblF_Com_X.Text = "(*)"
        Me.lblF_Com_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblF_Sem_X
        '
        Me.lblF_Sem_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblF_Sem_X.ForeColor = System.Drawing.Color.Red
        Me.lblF_Sem_X.Location = New System.Drawing.Point(738, 249)
        Me.lblF_Sem_X.Name = "lblF_Sem_X"
        Me.lblF_Sem_X.Size = New System.Drawing.Size(27, 18)
        Me.lblF_Sem_X.TabIndex = 177
        Me.lblF_Sem_X.Text = "(*)"
        Me.lblF_Sem_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblH_Com_X
        '
        Me.lblH_Com_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH_Com_X.ForeColor = System.Drawing.Color.Red
        Me.lblH_Com_X.Location = New System.Drawing.Point(852, 338)
        Me.lblH_Com_X.Name = "lblH_Com_X"
        Me.lblH_Com_X.Size = New System.Drawing.Size(27, 18)
        Me.lblH_Com_X.TabIndex = 180
        Me.lblH_Com_X.Text = "(*)"
        Me.lblH_Com_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblH_Sem_X
        '
        Me.lblH_Sem_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblH_Sem_X.ForeColor = System.Drawing.Color.Red
        Me.lblH_Sem_X.Location = New System.Drawing.Point(738, 338)
        Me.lblH_Sem_X.Name = "lblH_Sem_X"
        Me.lblH_Sem_X.Size = New System.Drawing.Size(27, 18)
        Me.lblH_Sem_X.TabIndex = 179
        Me.lblH_Sem_X.Text = "(*)"
        Me.lblH_Sem_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnConsultaColecao
        '
        Me.btnConsultaColecao.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConsultaColecao.Location = New System.Drawing.Point(12, 580)
        Me.btnConsultaColecao.Name = "btnConsultaColecao"
        Me.btnConsultaColecao.Size = New System.Drawing.Size(216, 39)
        Me.btnConsultaColecao.TabIndex = 181
        Me.btnConsultaColecao.Text = "Consulta Geral Coleção"
        Me.btnConsultaColecao.UseVisualStyleBackColor = True
        '
        'lblD_Sem_X
        '
        Me.lblD_Sem_X.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblD_Sem_X.ForeColor = System.Drawing.Color.Red
        Me.lblD_Sem_X.Location = New System.Drawing.Point(738, 199)
        Me.lblD_Sem_X.Name = "lblD_Sem_X"
        Me.lblD_Sem_X.Size = New System.Drawing.Size(27, 18)
        Me.lblD_Sem_X.TabIndex = 182
        Me.lblD_Sem_X.Text = "(*)"
        Me.lblD_Sem_X.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 626)
        Me.Controls.Add(Me.lblD_Sem_X)
        Me.Controls.Add(Me.btnConsultaColecao)
        Me.Controls.Add(Me.lblH_Com_X)
        Me.Controls.Add(Me.lblH_Sem_X)
        Me.Controls.Add(Me.lblF_Com_X)
        Me.Controls.Add(Me.lblF_Sem_X)
        Me.Controls.Add(Me.lblE_Com_X)
        Me.Controls.Add(Me.lblE_Sem_X)
        Me.Controls.Add(Me.lblC_Com_X)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.chkGrupo3)
        Me.Controls.Add(Me.chkGrupo2)
        Me.Controls.Add(Me.chkGrupo1)
        Me.Controls.Add(Me.lblSolicitacaoStartupAntigaHoras)
        Me.Controls.Add(Me.lblSolicitacaoPendenteAntigaHoras)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblSolicitacaoStartupAntigaQtde)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblNCMInexistentes)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblA_Sem_X)
        Me.Controls.Add(Me.lblSolicitacaoPendenteAntigaQtde)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblNecessitaAtencao)
        Me.Controls.Add(Me.lblTotEmit_Com)
        Me.Controls.Add(Me.lblTotUnicos_Com)
        Me.Controls.Add(Me.lblI_Com)
        Me.Controls.Add(Me.lblH_Com)
        Me.Controls.Add(Me.lblG_Com)
        Me.Controls.Add(Me.lblF_Com)
        Me.Controls.Add(Me.lblE_Com)
        Me.Controls.Add(Me.lblD_Com)
        Me.Controls.Add(Me.lblC_Com)
        Me.Controls.Add(Me.lblB_Com)
        Me.Controls.Add(Me.lblA_Com)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblTotEmit_Sem)
        Me.Controls.Add(Me.lblTotUnicos_Sem)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.lblI_Sem)
        Me.Controls.Add(Me.lblH_Sem)
        Me.Controls.Add(Me.lblG_Sem)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblF_Sem)
        Me.Controls.Add(Me.lblE_Sem)
        Me.Controls.Add(Me.lblD_Sem)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblC_Sem)
        Me.Controls.Add(Me.lblB_Sem)
        Me.Controls.Add(Me.lblA_Sem)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "(TelriLor) - Dashboard da Coleção Produtos Emitentes"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSair As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblA_Sem As System.Windows.Forms.Label
    Friend WithEvents lblB_Sem As System.Windows.Forms.Label
    Friend WithEvents lblC_Sem As System.Windows.Forms.Label
    Friend WithEvents lblF_Sem As System.Windows.Forms.Label
    Friend WithEvents lblE_Sem As System.Windows.Forms.Label
    Friend WithEvents lblD_Sem As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblI_Sem As System.Windows.Forms.Label
    Friend WithEvents lblH_Sem As System.Windows.Forms.Label
    Friend WithEvents lblG_Sem As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblTotEmit_Sem As System.Windows.Forms.Label
    Friend WithEvents lblTotUnicos_Sem As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblC_Com As System.Windows.Forms.Label
    Friend WithEvents lblB_Com As System.Windows.Forms.Label
    Friend WithEvents lblA_Com As System.Windows.Forms.Label
    Friend WithEvents lblF_Com As System.Windows.Forms.Label
    Friend WithEvents lblE_Com As System.Windows.Forms.Label
    Friend WithEvents lblD_Com As System.Windows.Forms.Label
    Friend WithEvents lblI_Com As System.Windows.Forms.Label
    Friend WithEvents lblH_Com As System.Windows.Forms.Label
    Friend WithEvents lblG_Com As System.Windows.Forms.Label
    Friend WithEvents lblTotEmit_Com As System.Windows.Forms.Label
    Friend WithEvents lblTotUnicos_Com As System.Windows.Forms.Label
    Friend WithEvents lblNecessitaAtencao As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSolicitacaoPendenteAntigaQtde As System.Windows.Forms.Label
    Friend WithEvents lblA_Sem_X As System.Windows.Forms.Label
    Friend WithEvents lblNCMInexistentes As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSolicitacaoStartupAntigaQtde As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSolicitacaoStartupAntigaHoras As System.Windows.Forms.Label
    Friend WithEvents lblSolicitacaoPendenteAntigaHoras As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblMensagem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents chkGrupo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGrupo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGrupo3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblC_Com_X As System.Windows.Forms.Label
    Friend WithEvents lblE_Sem_X As System.Windows.Forms.Label
    Friend WithEvents lblE_Com_X As System.Windows.Forms.Label
    Friend WithEvents lblF_Com_X As System.Windows.Forms.Label
    Friend WithEvents lblF_Sem_X As System.Windows.Forms.Label
    Friend WithEvents lblH_Com_X As System.Windows.Forms.Label
    Friend WithEvents lblH_Sem_X As System.Windows.Forms.Label
    Friend WithEvents btnConsultaColecao As System.Windows.Forms.Button
    Friend WithEvents lblD_Sem_X As System.Windows.Forms.Label
End Class
