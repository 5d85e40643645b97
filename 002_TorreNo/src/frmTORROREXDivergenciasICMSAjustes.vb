Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Math
Partial Public Class frmTORROREXDivergenciasICMSAjustes
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnNfeDevolucaoICMSST_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSST_DataEmissao_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptICMSST_DataEntrada_EmissaoPropria As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNFSaidasMateriaPrima As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGFE_ICMSSTvsXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CachedrptSAT_MapaResumoSUB1 As TORROREXFuncoes.CachedrptSAT_MapaResumoSUB
    Friend WithEvents btnInterestaduaisUso3_4_7_A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFECP_CFOP As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_FECP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRelFOTRJ As System.Windows.Forms.ToolStripMenuItem

    '--Cria um objeto para conexão com o banco de dados
    Dim Funcoes As New TORROREXFuncoes.TORROREXMonitorFuncoes
    Dim DB As New System.Data.OleDb.OleDbConnection
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Dim dtAdapter As New OleDbDataAdapter
    Dim Dataset As New DataSet
    Dim DTmaparesumo As New DataSet
    Private Feriado As Feriados                    '--usado nos calculos de data de vencimento
    Dim OperacaoProibida As Boolean = False

    '--------------------------------------------
    Dim MySettingsEstaServidorHistorico As String = ""
    Dim MySettingsExercicioEscolhido As String = ""
    Dim MySettingsClassificarSolicitacao As String = ""
    Dim MySettingsAtenderSolicitacao As String = ""
    Dim MySettingsCriarProdutosCAT As String = ""
    Dim CaixaEntrada As String = ""
    Dim ConnectionStringSPED As String = ""
    Dim ConnectionStringCENTRALIZADOR As String = ""
    Dim ConnectionStringMYGASGER As String = ""
    Dim MySettingsDigitarProdutoRelacionado As String = ""
    Dim MySettingsPermSincronizacaoCad As String = ""
    Dim MySettingsUsuarioLogin As String = ""
    Dim MySettingsIDCentralizador As String = ""
    Dim MySettingsNomeCentralizador As String = ""
    Dim MySettingsPermCadastroProdutos As String = ""
    Dim MySettingsValidaNCM As String = ""
    Dim MySettingsPerfilUsuario As String = ""
    '---------------------------------------------
    Dim NomeDatabaseSPED As String = ""
    Dim NomeCaixaEntrada As String = ""
    Dim CaixaEntradaNome As String = ""
    Dim CaixaEntradaIE As String = ""
    Dim CaixaEntradaCidade As String = ""
    Dim CaixaEntradaUF As String = ""
    Dim CaixaEntradaFone As String = ""
    Dim CaixaEntradaEndereco As String = ""
    Dim CaixaEntradaNro As String = ""
    Dim CaixaEntradaComplemento As String = ""
    Dim CaixaEntradaBairro As String = ""
    Dim CaixaEntradaCEP As String = ""
    Dim CaixaEntradaContato As String = ""
    Dim UF As String = ""
    Dim IndAtiv As String = "" '--0 = industrial ou equiparado, 1 = outros
    Dim NomeComputador As String = ""
    Dim RegimeTributario As String = ""
    Dim PRD As String = "N"
    Dim INV As String = "N"
    Dim INTE As String = "N"
    Dim TSPED As String = "N"
    Dim WSProducaoPRD As String = "N"
    Dim VL_PADRAO_DIVERGENCIA As String = ""
    Dim COD_MOD As String = ""
    Dim IND_OPER As String = ""

    Dim Controle_btnSomenteQuebras As String = "OFF"
    Dim Controle_btnCOD_SITValidadas As String = "ON"
    Dim Controle_btnCOD_SITCanceladas As String = "ON"
    Dim Controle_btnCOD_SITInutilizadas As String = "ON"
    Dim Controle_btnCOD_SITDenegadas As String = "ON"
    Dim PegaCaptionBotao As String = ""

    Dim CX_COD_AJ_APUR As String = ""
    Dim CX_COD_AJ_APUR_13 As String = ""
    Dim CX_COD_AJ_APUR_15 As String = ""
    Dim CX_COD_AJ_APUR_16 As String = ""
    Dim CX_COD_AJ_APUR_18 As String = ""
    Dim CX_COD_AJ_APUR_21 As String = ""
    Dim CX_COD_AJ_APUR_22 As String = ""
    Dim CX_COD_AJ_APUR_23 As String = ""
    Dim CX_COD_AJ_APUR_24 As String = ""
    Dim CX_COD_AJ_APUR_25 As String = ""
    Dim CX_COD_AJ_APUR_26 As String = ""
    Dim CX_COD_AJ_APUR_27 As String = ""
    Dim CX_COD_AJ_APUR_28 As String = ""
    Dim CX_COD_AJ_APUR_38 As String = ""
    Dim CX_COD_AJ_APUR_39 As String = ""
    Dim CX_COD_AJ_APUR_40 As String = ""
    Dim CX_COD_AJ_APUR_41 As String = ""
    Dim CX_COD_AJ_APUR_42 As String = ""
    Dim CX_COD_AJ_APUR_43 As String = ""
    Dim CX_COD_AJ_APUR_44 As String = ""
    Dim CX_COD_AJ_APUR_45 As String = ""

    Dim COD_AJ_APUR As String = ""
    Dim COD_AJ_APUR_ENTRADA As String = ""
    Dim COD_AJ_APUR_13 As String = ""
    Dim COD_AJ_APUR_15 As String = ""
    Dim COD_AJ_APUR_16 As String = ""
    Dim COD_AJ_APUR_18 As String = ""
    Dim COD_AJ_APUR_19 As String = ""
    Dim COD_AJ_APUR_21 As String = ""
    Dim COD_AJ_APUR_22 As String = ""
    Dim COD_AJ_APUR_23 As String = ""
    Dim COD_AJ_APUR_24 As String = ""
    Dim COD_AJ_APUR_25 As String = ""
    Dim COD_AJ_APUR_26 As String = ""
    Dim COD_AJ_APUR_27 As String = ""
    Dim COD_AJ_APUR_28 As String = ""
    Dim COD_AJ_APUR_38 As String = ""
    Dim COD_AJ_APUR_39 As String = ""
    Dim COD_AJ_APUR_40 As String = ""
    Dim COD_AJ_APUR_41 As String = ""
    Dim COD_AJ_APUR_42 As String = ""
    Dim COD_AJ_APUR_43 As String = ""
    Dim COD_AJ_APUR_44 As String = ""
    Dim COD_AJ_APUR_45 As String = ""
    Dim COD_AJ_APUR_46 As String = ""
    Dim COD_AJ_APUR_47 As String = ""
    Dim COD_AJ_APUR_48 As String = ""
    Dim COD_AJ_APUR_50 As String = ""
    Dim COD_AJ_APUR_51 As String = ""
    Dim COD_AJ_APUR_52 As String = ""
    Dim COD_AJ_APUR_53 As String = ""
    Dim COD_AJ_APUR_54 As String = ""
    Dim CX_Data_Vencimento As String = ""
    Dim strOrigemTela As String = ""
    Dim SomenteDivergencia As Boolean = False
    Dim SemNotaCasada As Boolean = False
    Dim ModoSilencioso As Boolean = False
    Dim RelC112Loop As String = ""

    ''' <summary>
    ''' Ctrl+S selects every row of dtg. The form only sees this key when KeyPreview is on or no
    ''' child control takes the key first.
    ''' </summary>
    Private Sub frmImpMovDOC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.KeyCode = Keys.S Then
            For i As Integer = 0 To dtg.Rows.Count - 1
                dtg.Rows(i).Selected = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' The connection strings and CaixaEntrada are stored before InitializeComponent, so they are
    ''' already set if any handler runs while the designer builds the controls. Feriado needs both
    ''' the MYGASGER and CENTRALIZADOR strings.
    ''' </summary>
    Sub New(ByVal _ConnectionStringMYGASGER As String, ByVal _ConnectionStringCENTRALIZADOR As String, ByVal _ConnectionStringSPED As String, ByVal _CaixaEntrada As String)

        'Inicializações

        ConnectionStringSPED = _ConnectionStringSPED
        ConnectionStringCENTRALIZADOR = _ConnectionStringCENTRALIZADOR
        ConnectionStringMYGASGER = _ConnectionStringMYGASGER
        CaixaEntrada = _CaixaEntrada
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB
        Feriado = New Feriados(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR)

        'Esta chamada é requerida pelo designer.
        InitializeComponent()

    End Sub
    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '------------aqui inicio!
        DB.ConnectionString = ConnectionStringSPED
        cmd.Connection = DB

        '--carrega a classe dados do sped
        Dim classeDadosSPED As New TORROREXFuncoes.DadosSPED(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' When the inbox has "Ignorar Sefaz" set, the form closes during load. Exit Sub stops all
        ' the setup below from running.
        If classeDadosSPED.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then
            Beep()
            MsgBox("Caixa de Entrada está com o indicador 'Ignorar Sefaz' como 'SIM'." & vbNewLine & "Impossível operar esta funcionalidade!", vbExclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If

        cmbTipoDocumento.Items.Clear()
        ' Regime "S" offers only the entry documents (55 and 01). Other regimes also get 55
        ' outgoing and 65. Index 0 is "55-NFe (Entrada)" in both lists. Any code matching the item
        ' text must include the trailing space in the outgoing 55 item.
        If RegimeTributario = "S" Then
            cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
            cmbTipoDocumento.Items.Add("01-NF Entrada (mod. 01)")
            cmbTipoDocumento.SelectedIndex = 0

        Else
            cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
            cmbTipoDocumento.Items.Add("01-NF Entrada (mod. 01)")
            cmbTipoDocumento.Items.Add("55-NFe (Saída) ")
            cmbTipoDocumento.Items.Add("65-NFC")
            cmbTipoDocumento.SelectedIndex = 0
        End If
        '---------------------------------------------

        If Not VL_PADRAO_DIVERGENCIA.Trim = "" Then
            txtDiferencasIgnorar.Text = VL_PADRAO_DIVERGENCIA
            txtDiferencasIgnorar.Enabled = False
        End If


        '-------------------------------------------
        btnGerarEstornoE113.Enabled = False
        btnImprimir.Enabled = False
        MnuSituacaoDoSATs.Enabled = False
        MnuStatusSATs.Enabled = False
        MnuSituacaoDoNFCs.Enabled = False
        MnuStatusNFCs.Enabled = False


        '-----------
        dtg2.Visible = False

        '---------------------------------------
        If MySettingsEstaServidorHistorico = "S" And Not Val(MySettingsExercicioEscolhido) = 0 Then
            dtpCompetencia.Value = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MinDate = "01/01/" & MySettingsExercicioEscolhido
            dtpCompetencia.MaxDate = "31/12/" & MySettingsExercicioEscolhido
        Else
            CompetenciaInicial = "01" & "/" & Format(Now, "MM/yyyy")
            '----------------------------
            'Pega a data da competência
            Dim _Ano As String = ""
            Dim _Mes As String = ""
            Dim competencia As New TORROREXFuncoes.TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
            competencia.CompetenciaAtual(CaixaEntrada, _Ano, _Mes)
            '----------------------------
            CompetenciaInicial = "01" & "/" & _Mes & "/" & _Ano
            dtpCompetencia.Value = CompetenciaInicial
        End If

        Dim classe_e111 As New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ' The CX_ copies keep each code as it was before conversion, because Converte_Cod_Ajuste
        ' below receives the same variable as both source and target.
        CX_COD_AJ_APUR = COD_AJ_APUR
        CX_COD_AJ_APUR_13 = COD_AJ_APUR_13
        CX_COD_AJ_APUR_15 = COD_AJ_APUR_15
        CX_COD_AJ_APUR_16 = COD_AJ_APUR_16
        CX_COD_AJ_APUR_18 = COD_AJ_APUR_18
        CX_COD_AJ_APUR_21 = COD_AJ_APUR_21
        CX_COD_AJ_APUR_22 = COD_AJ_APUR_22
        CX_COD_AJ_APUR_23 = COD_AJ_APUR_23
        CX_COD_AJ_APUR_24 = COD_AJ_APUR_24
        CX_COD_AJ_APUR_25 = COD_AJ_APUR_25
        CX_COD_AJ_APUR_26 = COD_AJ_APUR_26
        CX_COD_AJ_APUR_27 = COD_AJ_APUR_27
        CX_COD_AJ_APUR_28 = COD_AJ_APUR_28
        CX_COD_AJ_APUR_38 = COD_AJ_APUR_38
        CX_COD_AJ_APUR_39 = COD_AJ_APUR_39
        CX_COD_AJ_APUR_40 = COD_AJ_APUR_40
        CX_COD_AJ_APUR_41 = COD_AJ_APUR_41
        CX_COD_AJ_APUR_42 = COD_AJ_APUR_42
        CX_COD_AJ_APUR_43 = COD_AJ_APUR_43
        CX_COD_AJ_APUR_44 = COD_AJ_APUR_44
        ' If any conversion throws, the message is shown and the rest of Load is skipped. The form
        ' then stays open without the UF, regime and FECP adjustments.
        Try
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR, COD_AJ_APUR)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_13, COD_AJ_APUR_13)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_15, COD_AJ_APUR_15)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_16, COD_AJ_APUR_16)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_18, COD_AJ_APUR_18)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_21, COD_AJ_APUR_21)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_22, COD_AJ_APUR_22)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_23, COD_AJ_APUR_23)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_24, COD_AJ_APUR_24)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_25, COD_AJ_APUR_25)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_26, COD_AJ_APUR_26)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_27, COD_AJ_APUR_27)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_28, COD_AJ_APUR_28)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_38, COD_AJ_APUR_38)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_40, COD_AJ_APUR_40)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_41, COD_AJ_APUR_41)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_42, COD_AJ_APUR_42)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_43, COD_AJ_APUR_43)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_44, COD_AJ_APUR_44)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_45, COD_AJ_APUR_45)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_46, COD_AJ_APUR_46)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_47, COD_AJ_APUR_47)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_48, COD_AJ_APUR_48)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_50, COD_AJ_APUR_50)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_52, COD_AJ_APUR_52)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_53, COD_AJ_APUR_53)
            classe_e111.Converte_Cod_Ajuste(COD_AJ_APUR_54, COD_AJ_APUR_54)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
            Exit Sub
        End Try

        ' These are hidden first so that only RJ turns them on. For RJ the 3_4_7_A report replaces
        ' btnInterestaduaisUso3_4.
        btnRelFCPRJ.Visible = False
        btnInterestaduaisUso3_4_7_A.Visible = False
        btnRelFOTRJ.Visible = False
        If UF = "RJ" Then
            btnRelFCPRJ.Visible = True
            btnInterestaduaisUso3_4_7_A.Visible = True
            btnInterestaduaisUso3_4.Visible = False
            btnRelFOTRJ.Visible = True
        End If
        MnuCreditoOutorgado.Visible = False
        lblStatus.Text = ""

        ' Regime "S" hides the SAT, NFC and CST options and retitles the screen. This matches the
        ' entry-only document list set above.
        If RegimeTributario = "S" Then
            btnOpcoes.Enabled = False
            lblStatus.Visible = False
            btnNaoInterUF.Visible = False
            ToolStripSeparator14.Visible = False
            mnuCodigosDaSituacaoTributaria.Visible = False
            MnuStatusSATs.Visible = False
            MnuSituacaoDoSATs.Visible = False
            ToolStripMenuItem2.Visible = False
            btnChaveAcessoNFC.Visible = False
            btnSerieNFC.Visible = False
            MnuStatusNFCs.Visible = False
            MnuSituacaoDoNFCs.Visible = False
            ToolStripMenuItem1.Visible = False
            btnCSTXML.Visible = False
            Me.Text = "Relatório Diferencial de Alíquota"
        End If

        btnReprocessarTicket.Enabled = False
        Me.PopulaMnuDDNserieSAT(lstFiltrosSATs, CaixaEntrada, True)

        '-----------------------------------------
        '--Alimenta os valores do E111 na caixa de entrada
        Dim CaixaEntr As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        CaixaEntr.Identificacao = CaixaEntrada
        CaixaEntr.SelectRegistro()
        classe_e111.Converte_Cod_Ajuste(CaixaEntr.COD_AJ_APUR_48, COD_AJ_APUR_48)
        classe_e111.Converte_Cod_Ajuste(CaixaEntr.COD_AJ_APUR_50, COD_AJ_APUR_50)
        CaixaEntradaNome = CaixaEntr.Nome
        ' CX_Data_Vencimento is taken as stored on the inbox record.
        CX_Data_Vencimento = CaixaEntr.Dt_vencimento
        '-----------------------------------------

        btn_FECP.Visible = False '--esta opção estará disponível somente quando o programa estiver em desenvolvimento
        btnFECP_CFOP.Visible = False
        If UF = "RJ" Then
            btn_FECP.Visible = True '--esta opção estará disponível somente quando o programa estiver em desenvolvimento
        End If

        ' From here on, btn_FECP visibility depends only on the internal homologation check,
        ' whatever the UF test above set.
        btn_FECP.Visible = False
        If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) = True Then
            btn_FECP.Visible = True
        End If

    End Sub

End Class
