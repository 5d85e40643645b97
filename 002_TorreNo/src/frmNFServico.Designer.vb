<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNFServico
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
        Me.txtAno = New System.Windows.Forms.TextBox()
        Me.txtMes = New System.Windows.Forms.TextBox()
        Me.cmbTipoOperacao = New System.Windows.Forms.ComboBox()
        Me.txtNumeroPesquisa = New System.Windows.Forms.TextBox()
        Me.cmbIND_OPER = New System.Windows.Forms.ComboBox()
        Me.cmbIND_EMIT = New System.Windows.Forms.ComboBox()
        Me.txtCOD_PART = New System.Windows.Forms.TextBox()
        Me.cmbCOD_SIT = New System.Windows.Forms.ComboBox()
        Me.txtSER = New System.Windows.Forms.TextBox()
        Me.txtSUB = New System.Windows.Forms.TextBox()
        Me.txtNUM_DOC = New System.Windows.Forms.TextBox()
        Me.txtCHV_NFSE = New System.Windows.Forms.TextBox()
        Me.txtDT_DOC = New System.Windows.Forms.TextBox()
        Me.txtDT_EXE_SERV = New System.Windows.Forms.TextBox()
        Me.txtDT_PGTO = New System.Windows.Forms.TextBox()
        Me.cmbIND_PGTO = New System.Windows.Forms.ComboBox()
        Me.txtVL_DOC = New System.Windows.Forms.TextBox()
        Me.txtVL_ISS = New System.Windows.Forms.TextBox()
        Me.txtAliq_ISS = New System.Windows.Forms.TextBox()
        Me.txtCod_Servico = New System.Windows.Forms.TextBox()
        Me.txtVL_PIS_RET = New System.Windows.Forms.TextBox()
        Me.txtVL_COFINS_RET = New System.Windows.Forms.TextBox()
        Me.txtVL_IRRF_RET = New System.Windows.Forms.TextBox()
        Me.txtVL_INSS_RET = New System.Windows.Forms.TextBox()
        Me.txtVL_CSLL_RET = New System.Windows.Forms.TextBox()
        Me.txtISS_RET = New System.Windows.Forms.TextBox()
        Me.txtCOD_ATIV_ECON = New System.Windows.Forms.TextBox()
        Me.txtDiscriminacao = New System.Windows.Forms.TextBox()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.btnNovo = New System.Windows.Forms.Button()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.lblAno = New System.Windows.Forms.Label()
        Me.lblMes = New System.Windows.Forms.Label()
        Me.lblTipoOperacao = New System.Windows.Forms.Label()
        Me.lblNumeroPesquisa = New System.Windows.Forms.Label()
        Me.lblIND_OPER = New System.Windows.Forms.Label()
        Me.lblIND_EMIT = New System.Windows.Forms.Label()
        Me.lblCOD_PART = New System.Windows.Forms.Label()
        Me.lblCOD_SIT = New System.Windows.Forms.Label()
        Me.lblSER = New System.Windows.Forms.Label()
        Me.lblSUB = New System.Windows.Forms.Label()
        Me.lblNUM_DOC = New System.Windows.Forms.Label()
        Me.lblCHV_NFSE = New System.Windows.Forms.Label()
        Me.lblDT_DOC = New System.Windows.Forms.Label()
        Me.lblDT_EXE_SERV = New System.Windows.Forms.Label()
        Me.lblDT_PGTO = New System.Windows.Forms.Label()
        Me.lblIND_PGTO = New System.Windows.Forms.Label()
        Me.lblVL_DOC = New System.Windows.Forms.Label()
        Me.lblVL_ISS = New System.Windows.Forms.Label()
        Me.lblAliq_ISS = New System.Windows.Forms.Label()
        Me.lblCod_Servico = New System.Windows.Forms.Label()
        Me.lblVL_PIS_RET = New System.Windows.Forms.Label()
        Me.lblVL_COFINS_RET = New System.Windows.Forms.Label()
        Me.lblVL_IRRF_RET = New System.Windows.Forms.Label()
        Me.lblVL_INSS_RET = New System.Windows.Forms.Label()
        Me.lblVL_CSLL_RET = New System.Windows.Forms.Label()
        Me.lblISS_RET = New System.Windows.Forms.Label()
        Me.lblCOD_ATIV_ECON = New System.Windows.Forms.Label()
        Me.lblDiscriminacao = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridItens = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAno
        '
        Me.lblAno.AutoSize = True
        Me.lblAno.Location = New System.Drawing.Point(12, 12)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Text = "Ano"
        '
        'txtAno
        '
        Me.txtAno.Location = New System.Drawing.Point(12, 27)
        Me.txtAno.Name = "txtAno"
        Me.txtAno.Size = New System.Drawing.Size(60, 21)
        Me.txtAno.TabIndex = 0
        '
        'lblMes
        '
        Me.lblMes.AutoSize = True
        Me.lblMes.Location = New System.Drawing.Point(82, 12)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Text = "Mês"
        '
        'txtMes
        '
        Me.txtMes.Location = New System.Drawing.Point(82, 27)
        Me.txtMes.Name = "txtMes"
        Me.txtMes.Size = New System.Drawing.Size(40, 21)
        Me.txtMes.TabIndex = 1
        '
        'lblTipoOperacao
        '
        Me.lblTipoOperacao.AutoSize = True
        Me.lblTipoOperacao.Location = New System.Drawing.Point(132, 12)
        Me.lblTipoOperacao.Name = "lblTipoOperacao"
        Me.lblTipoOperacao.Text = "Tipo de Operação"
        '
        'cmbTipoOperacao
        '
        Me.cmbTipoOperacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoOperacao.Items.AddRange(New Object() {"0-Serviço Contratado pelo Estabelecimento", "1-Serviço Prestado pelo Estabelecimento"})
        Me.cmbTipoOperacao.Location = New System.Drawing.Point(132, 27)
        Me.cmbTipoOperacao.Name = "cmbTipoOperacao"
        Me.cmbTipoOperacao.Size = New System.Drawing.Size(260, 21)
        Me.cmbTipoOperacao.TabIndex = 2
        '
        'lblNumeroPesquisa
        '
        Me.lblNumeroPesquisa.AutoSize = True
        Me.lblNumeroPesquisa.Location = New System.Drawing.Point(402, 12)
        Me.lblNumeroPesquisa.Name = "lblNumeroPesquisa"
        Me.lblNumeroPesquisa.Text = "Número(s) da Nota"
        '
        'txtNumeroPesquisa
        '
        Me.txtNumeroPesquisa.Location = New System.Drawing.Point(402, 27)
        Me.txtNumeroPesquisa.Name = "txtNumeroPesquisa"
        Me.txtNumeroPesquisa.Size = New System.Drawing.Size(160, 21)
        Me.txtNumeroPesquisa.TabIndex = 3
        '
        'lblIND_OPER
        '
        Me.lblIND_OPER.AutoSize = True
        Me.lblIND_OPER.Location = New System.Drawing.Point(12, 290)
        Me.lblIND_OPER.Name = "lblIND_OPER"
        Me.lblIND_OPER.Text = "Tipo de Operação"
        '
        'cmbIND_OPER
        '
        Me.cmbIND_OPER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_OPER.Location = New System.Drawing.Point(12, 305)
        Me.cmbIND_OPER.Name = "cmbIND_OPER"
        Me.cmbIND_OPER.Size = New System.Drawing.Size(150, 21)
        Me.cmbIND_OPER.TabIndex = 4
        '
        'lblIND_EMIT
        '
        Me.lblIND_EMIT.AutoSize = True
        Me.lblIND_EMIT.Location = New System.Drawing.Point(172, 290)
        Me.lblIND_EMIT.Name = "lblIND_EMIT"
        Me.lblIND_EMIT.Text = "Emitente"
        '
        'cmbIND_EMIT
        '
        Me.cmbIND_EMIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_EMIT.Location = New System.Drawing.Point(172, 305)
        Me.cmbIND_EMIT.Name = "cmbIND_EMIT"
        Me.cmbIND_EMIT.Size = New System.Drawing.Size(150, 21)
        Me.cmbIND_EMIT.TabIndex = 5
        '
        'lblCOD_PART
        '
        Me.lblCOD_PART.AutoSize = True
        Me.lblCOD_PART.Location = New System.Drawing.Point(332, 290)
        Me.lblCOD_PART.Name = "lblCOD_PART"
        Me.lblCOD_PART.Text = "Participante (CNPJ/CPF)"
        '
        'txtCOD_PART
        '
        Me.txtCOD_PART.Location = New System.Drawing.Point(332, 305)
        Me.txtCOD_PART.Name = "txtCOD_PART"
        Me.txtCOD_PART.Size = New System.Drawing.Size(150, 21)
        Me.txtCOD_PART.TabIndex = 6
        '
        'lblCOD_SIT
        '
        Me.lblCOD_SIT.AutoSize = True
        Me.lblCOD_SIT.Location = New System.Drawing.Point(492, 290)
        Me.lblCOD_SIT.Name = "lblCOD_SIT"
        Me.lblCOD_SIT.Text = "Situação"
        '
        'cmbCOD_SIT
        '
        Me.cmbCOD_SIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCOD_SIT.Location = New System.Drawing.Point(492, 305)
        Me.cmbCOD_SIT.Name = "cmbCOD_SIT"
        Me.cmbCOD_SIT.Size = New System.Drawing.Size(150, 21)
        Me.cmbCOD_SIT.TabIndex = 7
        '
        'lblSER
        '
        Me.lblSER.AutoSize = True
        Me.lblSER.Location = New System.Drawing.Point(652, 290)
        Me.lblSER.Name = "lblSER"
        Me.lblSER.Text = "Série"
        '
        'txtSER
        '
        Me.txtSER.Location = New System.Drawing.Point(652, 305)
        Me.txtSER.Name = "txtSER"
        Me.txtSER.Size = New System.Drawing.Size(150, 21)
        Me.txtSER.TabIndex = 8
        '
        'lblSUB
        '
        Me.lblSUB.AutoSize = True
        Me.lblSUB.Location = New System.Drawing.Point(812, 290)
        Me.lblSUB.Name = "lblSUB"
        Me.lblSUB.Text = "Subsérie"
        '
        'txtSUB
        '
        Me.txtSUB.Location = New System.Drawing.Point(812, 305)
        Me.txtSUB.Name = "txtSUB"
        Me.txtSUB.Size = New System.Drawing.Size(150, 21)
        Me.txtSUB.TabIndex = 9
        '
        'lblNUM_DOC
        '
        Me.lblNUM_DOC.AutoSize = True
        Me.lblNUM_DOC.Location = New System.Drawing.Point(12, 330)
        Me.lblNUM_DOC.Name = "lblNUM_DOC"
        Me.lblNUM_DOC.Text = "Número"
        '
        'txtNUM_DOC
        '
        Me.txtNUM_DOC.Location = New System.Drawing.Point(12, 345)
        Me.txtNUM_DOC.Name = "txtNUM_DOC"
        Me.txtNUM_DOC.Size = New System.Drawing.Size(150, 21)
        Me.txtNUM_DOC.TabIndex = 10
        '
        'lblCHV_NFSE
        '
        Me.lblCHV_NFSE.AutoSize = True
        Me.lblCHV_NFSE.Location = New System.Drawing.Point(172, 330)
        Me.lblCHV_NFSE.Name = "lblCHV_NFSE"
        Me.lblCHV_NFSE.Text = "Chave NFS-e"
        '
        'txtCHV_NFSE
        '
        Me.txtCHV_NFSE.Location = New System.Drawing.Point(172, 345)
        Me.txtCHV_NFSE.Name = "txtCHV_NFSE"
        Me.txtCHV_NFSE.Size = New System.Drawing.Size(150, 21)
        Me.txtCHV_NFSE.TabIndex = 11
        '
        'lblDT_DOC
        '
        Me.lblDT_DOC.AutoSize = True
        Me.lblDT_DOC.Location = New System.Drawing.Point(332, 330)
        Me.lblDT_DOC.Name = "lblDT_DOC"
        Me.lblDT_DOC.Text = "Data Emissão"
        '
        'txtDT_DOC
        '
        Me.txtDT_DOC.Location = New System.Drawing.Point(332, 345)
        Me.txtDT_DOC.Name = "txtDT_DOC"
        Me.txtDT_DOC.Size = New System.Drawing.Size(150, 21)
        Me.txtDT_DOC.TabIndex = 12
        '
        'lblDT_EXE_SERV
        '
        Me.lblDT_EXE_SERV.AutoSize = True
        Me.lblDT_EXE_SERV.Location = New System.Drawing.Point(492, 330)
        Me.lblDT_EXE_SERV.Name = "lblDT_EXE_SERV"
        Me.lblDT_EXE_SERV.Text = "Data Execução"
        '
        'txtDT_EXE_SERV
        '
        Me.txtDT_EXE_SERV.Location = New System.Drawing.Point(492, 345)
        Me.txtDT_EXE_SERV.Name = "txtDT_EXE_SERV"
        Me.txtDT_EXE_SERV.Size = New System.Drawing.Size(150, 21)
        Me.txtDT_EXE_SERV.TabIndex = 13
        '
        'lblDT_PGTO
        '
        Me.lblDT_PGTO.AutoSize = True
        Me.lblDT_PGTO.Location = New System.Drawing.Point(652, 330)
        Me.lblDT_PGTO.Name = "lblDT_PGTO"
        Me.lblDT_PGTO.Text = "Data Pagamento"
        '
        'txtDT_PGTO
        '
        Me.txtDT_PGTO.Location = New System.Drawing.Point(652, 345)
        Me.txtDT_PGTO.Name = "txtDT_PGTO"
        Me.txtDT_PGTO.Size = New System.Drawing.Size(150, 21)
        Me.txtDT_PGTO.TabIndex = 14
        '
        'lblIND_PGTO
        '
        Me.lblIND_PGTO.AutoSize = True
        Me.lblIND_PGTO.Location = New System.Drawing.Point(812, 330)
        Me.lblIND_PGTO.Name = "lblIND_PGTO"
        Me.lblIND_PGTO.Text = "Pagamento"
        '
        'cmbIND_PGTO
        '
        Me.cmbIND_PGTO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIND_PGTO.Location = New System.Drawing.Point(812, 345)
        Me.cmbIND_PGTO.Name = "cmbIND_PGTO"
        Me.cmbIND_PGTO.Size = New System.Drawing.Size(150, 21)
        Me.cmbIND_PGTO.TabIndex = 15
        '
        'lblVL_DOC
        '
        Me.lblVL_DOC.AutoSize = True
        Me.lblVL_DOC.Location = New System.Drawing.Point(12, 370)
        Me.lblVL_DOC.Name = "lblVL_DOC"
        Me.lblVL_DOC.Text = "Valor do Documento"
        '
        'txtVL_DOC
        '
        Me.txtVL_DOC.Location = New System.Drawing.Point(12, 385)
        Me.txtVL_DOC.Name = "txtVL_DOC"
        Me.txtVL_DOC.Size = New System.Drawing.Size(150, 21)
        Me.txtVL_DOC.TabIndex = 16
        '
        'lblVL_ISS
        '
        Me.lblVL_ISS.AutoSize = True
        Me.lblVL_ISS.Location = New System.Drawing.Point(172, 370)
        Me.lblVL_ISS.Name = "lblVL_ISS"
        Me.lblVL_ISS.Text = "Valor ISS"
        '
        'txtVL_ISS
        '
        Me.txtVL_ISS.Location = New System.Drawing.Point(172, 385)
        Me.txtVL_ISS.Name = "txtVL_ISS"
        Me.txtVL_ISS.Size = New System.Drawing.Size(150, 21)
        Me.txtVL_ISS.TabIndex = 17
        '
        'lblAliq_ISS
        '
        Me.lblAliq_ISS.AutoSize = True
        Me.lblAliq_ISS.Location = New System.Drawing.Point(332, 370)
        Me.lblAliq_ISS.Name = "lblAliq_ISS"
        Me.lblAliq_ISS.Text = "Alíq. ISS"
        '
        'txtAliq_ISS
        '
        Me.txtAliq_ISS.Location = New System.Drawing.Point(332, 385)
        Me.txtAliq_ISS.Name = "txtAliq_ISS"
        Me.txtAliq_ISS.Size = New System.Drawing.Size(150, 21)
        Me.txtAliq_ISS.TabIndex = 18
        '
        'lblCod_Servico
        '
        Me.lblCod_Servico.AutoSize = True
        Me.lblCod_Servico.Location = New System.Drawing.Point(492, 370)
        Me.lblCod_Servico.Name = "lblCod_Servico"
        Me.lblCod_Servico.Text = "Código do Serviço"
        '
        'txtCod_Servico
        '
        Me.txtCod_Servico.Location = New System.Drawing.Point(492, 385)
        Me.txtCod_Servico.Name = "txtCod_Servico"
        Me.txtCod_Servico.Size = New System.Drawing.Size(150, 21)
        Me.txtCod_Servico.TabIndex = 19
        '
        'lblVL_PIS_RET
        '
        Me.lblVL_PIS_RET.AutoSize = True
        Me.lblVL_PIS_RET.Location = New System.Drawing.Point(652, 370)
        Me.lblVL_PIS_RET.Name = "lblVL_PIS_RET"
        Me.lblVL_PIS_RET.Text = "PIS Retido"
        '
        'txtVL_PIS_RET
        '
        Me.txtVL_PIS_RET.Location = New System.Drawing.Point(652, 385)
        Me.txtVL_PIS_RET.Name = "txtVL_PIS_RET"
        Me.txtVL_PIS_RET.Size = New System.Drawing.Size(150, 21)
        Me.txtVL_PIS_RET.TabIndex = 20
        '
        'lblVL_COFINS_RET
        '
        Me.lblVL_COFINS_RET.AutoSize = True
        Me.lblVL_COFINS_RET.Location = New System.Drawing.Point(812, 370)
        Me.lblVL_COFINS_RET.Name = "lblVL_COFINS_RET"
        Me.lblVL_COFINS_RET.Text = "COFINS Retido"
        '
        'txtVL_COFINS_RET
        '
        Me.txtVL_COFINS_RET.Location = New System.Drawing.Point(812, 385)
        Me.txtVL_COFINS_RET.Name = "txtVL_COFINS_RET"
        Me.txtVL_COFINS_RET.Size = New System.Drawing.Size(150, 21)
        Me.txtVL_COFINS_RET.TabIndex = 21
        '
        'lblVL_IRRF_RET
        '
        Me.lblVL_IRRF_RET.AutoSize = True
        Me.lblVL_IRRF_RET.Location = New System.Drawing.Point(12, 410)
        Me.lblVL_IRRF_RET.Name = "lblVL_IRRF_RET"
        Me.lblVL_IRRF_RET.Text = "IRRF Retido"
        '
        'txtVL_IRRF_RET
        '
        Me.txtVL_IRRF_RET.Location = New System.Drawing.Point(12, 425)
        Me.txtVL_IRRF_RET.Name = "txtVL_IRRF_RET"
        Me.txtVL_IRRF_RET.Size = New System.Drawing.Size(150, 21)
        Me.txtVL_IRRF_RET.TabIndex = 22
        '
        'lblVL_INSS_RET
        '
        Me.lblVL_INSS_RET.AutoSize = True
        Me.lblVL_INSS_RET.Location = New System.Drawing.Point(172, 410)
        Me.lblVL_INSS_RET.Name = "lblVL_INSS_RET"
        Me.lblVL_INSS_RET.Text = "INSS Retido"
        '
        'txtVL_INSS_RET
        '
        Me.txtVL_INSS_RET.Location = New System.Drawing.Point(172, 425)
        Me.txtVL_INSS_RET.Name = "txtVL_INSS_RET"
        Me.txtVL_INSS_RET.Size = New System.Drawing.Size(150, 21)
        Me.txtVL_INSS_RET.TabIndex = 23
        '
        'lblVL_CSLL_RET
        '
        Me.lblVL_CSLL_RET.AutoSize = True
        Me.lblVL_CSLL_RET.Location = New System.Drawing.Point(332, 410)
        Me.lblVL_CSLL_RET.Name = "lblVL_CSLL_RET"
        Me.lblVL_CSLL_RET.Text = "CSLL Retido"
        '
        'txtVL_CSLL_RET
        '
        Me.txtVL_CSLL_RET.Location = New System.Drawing.Point(332, 425)
        Me.txtVL_CSLL_RET.Name = "txtVL_CSLL_RET"
        Me.txtVL_CSLL_RET.Size = New System.Drawing.Size(150, 21)
        Me.txtVL_CSLL_RET.TabIndex = 24
        '
        'lblISS_RET
        '
        Me.lblISS_RET.AutoSize = True
        Me.lblISS_RET.Location = New System.Drawing.Point(492, 410)
        Me.lblISS_RET.Name = "lblISS_RET"
        Me.lblISS_RET.Text = "ISS Retido"
        '
        'txtISS_RET
        '
        Me.txtISS_RET.Location = New System.Drawing.Point(492, 425)
        Me.txtISS_RET.Name = "txtISS_RET"
        Me.txtISS_RET.Size = New System.Drawing.Size(150, 21)
        Me.txtISS_RET.TabIndex = 25
        '
        'lblCOD_ATIV_ECON
        '
        Me.lblCOD_ATIV_ECON.AutoSize = True
        Me.lblCOD_ATIV_ECON.Location = New System.Drawing.Point(652, 410)
        Me.lblCOD_ATIV_ECON.Name = "lblCOD_ATIV_ECON"
        Me.lblCOD_ATIV_ECON.Text = "Atividade Econômica"
        '
        'txtCOD_ATIV_ECON
        '
        Me.txtCOD_ATIV_ECON.Location = New System.Drawing.Point(652, 425)
        Me.txtCOD_ATIV_ECON.Name = "txtCOD_ATIV_ECON"
        Me.txtCOD_ATIV_ECON.Size = New System.Drawing.Size(150, 21)
        Me.txtCOD_ATIV_ECON.TabIndex = 26
        '
        'lblDiscriminacao
        '
        Me.lblDiscriminacao.AutoSize = True
        Me.lblDiscriminacao.Location = New System.Drawing.Point(812, 410)
        Me.lblDiscriminacao.Name = "lblDiscriminacao"
        Me.lblDiscriminacao.Text = "Discriminação"
        '
        'txtDiscriminacao
        '
        Me.txtDiscriminacao.Location = New System.Drawing.Point(812, 425)
        Me.txtDiscriminacao.Name = "txtDiscriminacao"
        Me.txtDiscriminacao.Size = New System.Drawing.Size(150, 21)
        Me.txtDiscriminacao.TabIndex = 27
        '
        'btnAtualizar
        '
        Me.btnAtualizar.Location = New System.Drawing.Point(580, 24)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(90, 28)
        Me.btnAtualizar.TabIndex = 28
        Me.btnAtualizar.Text = "Atualizar"
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'btnNovo
        '
        Me.btnNovo.Location = New System.Drawing.Point(12, 665)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(90, 28)
        Me.btnNovo.TabIndex = 29
        Me.btnNovo.Text = "Novo"
        Me.btnNovo.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(112, 665)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(90, 28)
        Me.btnSalvar.TabIndex = 30
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'btnExcluir
        '
        Me.btnExcluir.Location = New System.Drawing.Point(212, 665)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(90, 28)
        Me.btnExcluir.TabIndex = 31
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(878, 665)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(90, 28)
        Me.btnSair.TabIndex = 32
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 60)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(956, 220)
        Me.DataGridView1.TabIndex = 33
        '
        'DataGridItens
        '
        Me.DataGridItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridItens.Location = New System.Drawing.Point(12, 470)
        Me.DataGridItens.Name = "DataGridItens"
        Me.DataGridItens.Size = New System.Drawing.Size(956, 180)
        Me.DataGridItens.TabIndex = 34
        '
        'frmNFServico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 705)
        Me.Controls.Add(Me.txtAno)
        Me.Controls.Add(Me.txtMes)
        Me.Controls.Add(Me.cmbTipoOperacao)
        Me.Controls.Add(Me.txtNumeroPesquisa)
        Me.Controls.Add(Me.cmbIND_OPER)
        Me.Controls.Add(Me.cmbIND_EMIT)
        Me.Controls.Add(Me.txtCOD_PART)
        Me.Controls.Add(Me.cmbCOD_SIT)
        Me.Controls.Add(Me.txtSER)
        Me.Controls.Add(Me.txtSUB)
        Me.Controls.Add(Me.txtNUM_DOC)
        Me.Controls.Add(Me.txtCHV_NFSE)
        Me.Controls.Add(Me.txtDT_DOC)
        Me.Controls.Add(Me.txtDT_EXE_SERV)
        Me.Controls.Add(Me.txtDT_PGTO)
        Me.Controls.Add(Me.cmbIND_PGTO)
        Me.Controls.Add(Me.txtVL_DOC)
        Me.Controls.Add(Me.txtVL_ISS)
        Me.Controls.Add(Me.txtAliq_ISS)
        Me.Controls.Add(Me.txtCod_Servico)
        Me.Controls.Add(Me.txtVL_PIS_RET)
        Me.Controls.Add(Me.txtVL_COFINS_RET)
        Me.Controls.Add(Me.txtVL_IRRF_RET)
        Me.Controls.Add(Me.txtVL_INSS_RET)
        Me.Controls.Add(Me.txtVL_CSLL_RET)
        Me.Controls.Add(Me.txtISS_RET)
        Me.Controls.Add(Me.txtCOD_ATIV_ECON)
        Me.Controls.Add(Me.txtDiscriminacao)
        Me.Controls.Add(Me.btnAtualizar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(Me.lblMes)
        Me.Controls.Add(Me.lblTipoOperacao)
        Me.Controls.Add(Me.lblNumeroPesquisa)
        Me.Controls.Add(Me.lblIND_OPER)
        Me.Controls.Add(Me.lblIND_EMIT)
        Me.Controls.Add(Me.lblCOD_PART)
        Me.Controls.Add(Me.lblCOD_SIT)
        Me.Controls.Add(Me.lblSER)
        Me.Controls.Add(Me.lblSUB)
        Me.Controls.Add(Me.lblNUM_DOC)
        Me.Controls.Add(Me.lblCHV_NFSE)
        Me.Controls.Add(Me.lblDT_DOC)
        Me.Controls.Add(Me.lblDT_EXE_SERV)
        Me.Controls.Add(Me.lblDT_PGTO)
        Me.Controls.Add(Me.lblIND_PGTO)
        Me.Controls.Add(Me.lblVL_DOC)
        Me.Controls.Add(Me.lblVL_ISS)
        Me.Controls.Add(Me.lblAliq_ISS)
        Me.Controls.Add(Me.lblCod_Servico)
        Me.Controls.Add(Me.lblVL_PIS_RET)
        Me.Controls.Add(Me.lblVL_COFINS_RET)
        Me.Controls.Add(Me.lblVL_IRRF_RET)
        Me.Controls.Add(Me.lblVL_INSS_RET)
        Me.Controls.Add(Me.lblVL_CSLL_RET)
        Me.Controls.Add(Me.lblISS_RET)
        Me.Controls.Add(Me.lblCOD_ATIV_ECON)
        Me.Controls.Add(Me.lblDiscriminacao)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DataGridItens)
        Me.Name = "frmNFServico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmNFServico"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAno As System.Windows.Forms.TextBox
    Friend WithEvents txtMes As System.Windows.Forms.TextBox
    Friend WithEvents cmbTipoOperacao As System.Windows.Forms.ComboBox
    Friend WithEvents txtNumeroPesquisa As System.Windows.Forms.TextBox
    Friend WithEvents cmbIND_OPER As System.Windows.Forms.ComboBox
    Friend WithEvents cmbIND_EMIT As System.Windows.Forms.ComboBox
    Friend WithEvents txtCOD_PART As System.Windows.Forms.TextBox
    Friend WithEvents cmbCOD_SIT As System.Windows.Forms.ComboBox
    Friend WithEvents txtSER As System.Windows.Forms.TextBox
    Friend WithEvents txtSUB As System.Windows.Forms.TextBox
    Friend WithEvents txtNUM_DOC As System.Windows.Forms.TextBox
    Friend WithEvents txtCHV_NFSE As System.Windows.Forms.TextBox
    Friend WithEvents txtDT_DOC As System.Windows.Forms.TextBox
    Friend WithEvents txtDT_EXE_SERV As System.Windows.Forms.TextBox
    Friend WithEvents txtDT_PGTO As System.Windows.Forms.TextBox
    Friend WithEvents cmbIND_PGTO As System.Windows.Forms.ComboBox
    Friend WithEvents txtVL_DOC As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_ISS As System.Windows.Forms.TextBox
    Friend WithEvents txtAliq_ISS As System.Windows.Forms.TextBox
    Friend WithEvents txtCod_Servico As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_PIS_RET As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_COFINS_RET As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_IRRF_RET As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_INSS_RET As System.Windows.Forms.TextBox
    Friend WithEvents txtVL_CSLL_RET As System.Windows.Forms.TextBox
    Friend WithEvents txtISS_RET As System.Windows.Forms.TextBox
    Friend WithEvents txtCOD_ATIV_ECON As System.Windows.Forms.TextBox
    Friend WithEvents txtDiscriminacao As System.Windows.Forms.TextBox
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents lblAno As System.Windows.Forms.Label
    Friend WithEvents lblMes As System.Windows.Forms.Label
    Friend WithEvents lblTipoOperacao As System.Windows.Forms.Label
    Friend WithEvents lblNumeroPesquisa As System.Windows.Forms.Label
    Friend WithEvents lblIND_OPER As System.Windows.Forms.Label
    Friend WithEvents lblIND_EMIT As System.Windows.Forms.Label
    Friend WithEvents lblCOD_PART As System.Windows.Forms.Label
    Friend WithEvents lblCOD_SIT As System.Windows.Forms.Label
    Friend WithEvents lblSER As System.Windows.Forms.Label
    Friend WithEvents lblSUB As System.Windows.Forms.Label
    Friend WithEvents lblNUM_DOC As System.Windows.Forms.Label
    Friend WithEvents lblCHV_NFSE As System.Windows.Forms.Label
    Friend WithEvents lblDT_DOC As System.Windows.Forms.Label
    Friend WithEvents lblDT_EXE_SERV As System.Windows.Forms.Label
    Friend WithEvents lblDT_PGTO As System.Windows.Forms.Label
    Friend WithEvents lblIND_PGTO As System.Windows.Forms.Label
    Friend WithEvents lblVL_DOC As System.Windows.Forms.Label
    Friend WithEvents lblVL_ISS As System.Windows.Forms.Label
    Friend WithEvents lblAliq_ISS As System.Windows.Forms.Label
    Friend WithEvents lblCod_Servico As System.Windows.Forms.Label
    Friend WithEvents lblVL_PIS_RET As System.Windows.Forms.Label
    Friend WithEvents lblVL_COFINS_RET As System.Windows.Forms.Label
    Friend WithEvents lblVL_IRRF_RET As System.Windows.Forms.Label
    Friend WithEvents lblVL_INSS_RET As System.Windows.Forms.Label
    Friend WithEvents lblVL_CSLL_RET As System.Windows.Forms.Label
    Friend WithEvents lblISS_RET As System.Windows.Forms.Label
    Friend WithEvents lblCOD_ATIV_ECON As System.Windows.Forms.Label
    Friend WithEvents lblDiscriminacao As System.Windows.Forms.Label
    Public WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridItens As System.Windows.Forms.DataGridView
End Class
