' Prepares the ICMS divergence form for the current caixa de entrada when it loads, reading shared
' values such as CaixaEntrada, CredOutorgado, RegimeTributario, UF and the connection strings.
' Form_Load first rejects boxes that ignore Sefaz or lack the code 18 adjustment under credito
' outorgado, then fills the document-type combo by regime and sets the competence date. It copies
' the adjustment codes into the CX_ fields before running them through E111.Converte_Cod_Ajuste,
' so the unconverted values stay available. Last, it shows or hides buttons and menus by regime,
' UF and whether the user is an internal homologation user.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports TORROREXFuncoes
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' First day of the starting competence month; it is only set when the form is not on the
    ''' historical server.
    ''' </summary>
    Dim CompetenciaInicial As Date


    '




    Private Sub Form_Load(sender As System.Object, ev As System.EventArgs) Handles MyBase.Load
        '
        DB.ConnectionString = ConnectionStringSPED
        ' The shared command is bound to the SPED connection here, before any later use of cmd on
        ' this form.
        cmd.Connection = DB
        '
        Dim A As New DadosSPED(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        ' A box flagged to ignore Sefaz cannot use this screen, so the form is closed before any
        ' control is set up.
        If A.VerificarSeIgnoraSefaz(CaixaEntrada) = True Then '--- Se verdadeiro     Ignora na Apuração:   COD_AJ_APUR_18"
            Beep()
            MsgBox("Caixa de Entrada está com o indicador 'Ignorar Sefaz' como 'SIM'." _
                   & vbCrLf & "Impossível operar esta funcionalidade!", vbExclamation, "MENSAGEM")
            ' Close does not end the handler, so Exit Sub is needed to keep the rest of the setup
            ' from running on a closing form.
            Me.Close()
            Exit Sub
        End If
        '
        '
        If COD_AJ_APUR_18.Trim = "" And CredOutorgado = "S" Then
            ' This check applies only under credito outorgado; other regimes load even when code
            ' 18 is blank.
            MsgBox("Código de Ajuste não Configurada para a Caixa de Entrada." _
                   & vbCrLf & "Impossível operar esta funcionalidade!", vbExclamation, "MENSAGEM")
            Me.Close()
            Exit Sub
        End If
        '
        Me.cmbTipoDocumento.Items.Clear()
        '
        '
        If CredOutorgado = "S" Then '--- Credito Outorgado
            ' Under credito outorgado the combo holds just two items, and index 1 selects "Saída".
            Me.cmbTipoDocumento.Items.Add("Entrada")
            Me.cmbTipoDocumento.Items.Add("Saída")
            '
            Me.cmbTipoDocumento.SelectedIndex = 1
        ElseIf RegimeTributario = "S" Then '--- Substituição Tributária
            ' The substituição tributária regime offers only entry documents, with the NFe item
            ' selected.
            Me.cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
            Me.cmbTipoDocumento.Items.Add("01-NF Entrada (mod. 01)")
            '
            Me.cmbTipoDocumento.SelectedIndex = 0
        Else
            ' For any other regime all six document types are listed, with the first one, NFe
            ' entrada, selected.
            Me.cmbTipoDocumento.Items.Add("55-NFe (Entrada)")
            Me.cmbTipoDocumento.Items.Add("01-NF Entrada (mod. 01)")
            Me.cmbTipoDocumento.Items.Add("55-NFe (Saída) ")
            Me.cmbTipoDocumento.Items.Add("65-NFC")
            Me.cmbTipoDocumento.Items.Add("ECF")
            Me.cmbTipoDocumento.Items.Add("SAT")
            '
            Me.cmbTipoDocumento.SelectedIndex = 0
        End If
        '
        ' Se tiver valor padrão na tabela de Caixas de Entrada - Upgrade 353
        If VL_PADRAO_DIVERGENCIA.Trim <> "" Then
            ' A default from the caixa de entrada table fixes the tolerance and locks the box; a
            ' blank default leaves it editable.
            txtDiferencasIgnorar.Text = VL_PADRAO_DIVERGENCIA
            txtDiferencasIgnorar.Enabled = False
        End If
        '
        '--- botões do menu 
        Me.btnGerarEstornoE113.Enabled = False
        ' These stay disabled for the rest of Form_Load; only btnGerarEstornoE113 is enabled
        ' again, in the credito outorgado branch.
        Me.btnImprimir.Enabled = False
        Me.MnuSituacaoDoSATs.Enabled = False
        Me.MnuStatusSATs.Enabled = False
        '
        Me.MnuSituacaoDoNFCs.Enabled = False
        Me.MnuStatusNFCs.Enabled = False
        '
        '
        Me.tsSAT.Visible = False
        Me.btnNFC_EmissaoPropria.Visible = False
        Me.btnNFC_EscrituracaoVsCadastro.Visible = False
        '
        Me.dtg2.Visible = False
        '
        If CaixaEntradaUF <> "SP" Then
            ' The GIA CFOP check is available only when the box's UF is SP.
            Me.btnGIAInconsistenciasCFOP.Enabled = False
        End If
        '
        '
        If CredOutorgado = "S" Then '--- Credito Outorgado
            '---
            Call layoutCredOutorgado()
            '---
            Me.btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (E111)"
            ' The same button is relabeled to produce E111 credit reversals instead of E113.
            Me.btnGerarEstornoE113.Enabled = True
        End If
        '
        '--- INICIALIZAR COMPETENCIA
        '
        If MySettingsEstaServidorHistorico = "S" And Val(MySettingsExercicioEscolhido) <> 0 Then
            ' Dates are built as day/month/year strings and converted to Date implicitly, so the
            ' picker is limited to 01/01 through 31/12 of the chosen year.
            Me.dtpCompetencia.Value = "01/01/" & MySettingsExercicioEscolhido
            Me.dtpCompetencia.MinDate = "01/01/" & MySettingsExercicioEscolhido
            Me.dtpCompetencia.MaxDate = "31/12/" & MySettingsExercicioEscolhido
        Else
            ' This value is replaced a few lines below by the competence read from the centralizer
            ' database.
            Me.CompetenciaInicial = "01/" & Format(Now, "MM/yyyy")
            '
            '--- verifica compentencia atual no SPED
            Dim competencia As String = ""
            Dim mes As String = ""
            '
            Dim C As New TSPEDCompetencia(ConnectionStringCENTRALIZADOR)
            ' competencia and mes are passed in empty and are read back right after the call to
            ' build the date.
            C.CompetenciaAtual(CaixaEntrada, competencia, mes)
            '
            '
            Me.CompetenciaInicial = "01" & "/" & mes & "/" & competencia  '--- Mês virada
            ' The year is placed last, so mes "07" gives day 1 of month 7 of that competence year.
            Me.dtpCompetencia.Value = Me.CompetenciaInicial

        End If
        '
        '
        Dim E As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        '
        Me.CX_COD_AJ_APUR = Me.COD_AJ_APUR
        ' Each CX_ field keeps the raw configured code, because the conversion block below writes
        ' over the COD_AJ_APUR fields.
        Me.CX_COD_AJ_APUR_13 = Me.COD_AJ_APUR_13
        Me.CX_COD_AJ_APUR_15 = Me.COD_AJ_APUR_15
        Me.CX_COD_AJ_APUR_16 = Me.COD_AJ_APUR_16
        Me.CX_COD_AJ_APUR_18 = Me.COD_AJ_APUR_18
        Me.CX_COD_AJ_APUR_21 = Me.COD_AJ_APUR_21
        Me.CX_COD_AJ_APUR_22 = Me.COD_AJ_APUR_22
        Me.CX_COD_AJ_APUR_23 = Me.COD_AJ_APUR_23
        Me.CX_COD_AJ_APUR_24 = Me.COD_AJ_APUR_24
        Me.CX_COD_AJ_APUR_25 = Me.COD_AJ_APUR_25
        Me.CX_COD_AJ_APUR_26 = Me.COD_AJ_APUR_26
        Me.CX_COD_AJ_APUR_27 = Me.COD_AJ_APUR_27
        Me.CX_COD_AJ_APUR_28 = Me.COD_AJ_APUR_28
        Me.CX_COD_AJ_APUR_38 = Me.COD_AJ_APUR_38
        Me.CX_COD_AJ_APUR_39 = Me.COD_AJ_APUR_39
        Me.CX_COD_AJ_APUR_40 = Me.COD_AJ_APUR_40
        Me.CX_COD_AJ_APUR_41 = Me.COD_AJ_APUR_41
        Me.CX_COD_AJ_APUR_42 = Me.COD_AJ_APUR_42
        Me.CX_COD_AJ_APUR_43 = Me.COD_AJ_APUR_43
        Me.CX_COD_AJ_APUR_44 = Me.COD_AJ_APUR_44 '--- 383
        '
        Try
            ' Each code is passed as both source and target, so the converted value is written
            ' back to the same field.
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR, Me.COD_AJ_APUR)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_13, Me.COD_AJ_APUR_13)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_15, Me.COD_AJ_APUR_15)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_16, Me.COD_AJ_APUR_16)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_18, Me.COD_AJ_APUR_18)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_21, Me.COD_AJ_APUR_21)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_22, Me.COD_AJ_APUR_22)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_23, Me.COD_AJ_APUR_23)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_24, Me.COD_AJ_APUR_24)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_25, Me.COD_AJ_APUR_25)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_26, Me.COD_AJ_APUR_26)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_27, Me.COD_AJ_APUR_27)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_28, Me.COD_AJ_APUR_28)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_38, Me.COD_AJ_APUR_38)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_40, Me.COD_AJ_APUR_40)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_41, Me.COD_AJ_APUR_41)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_42, Me.COD_AJ_APUR_42)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_43, Me.COD_AJ_APUR_43)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_44, Me.COD_AJ_APUR_44) '--- 367
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_45, Me.COD_AJ_APUR_45) '--- 377
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_46, Me.COD_AJ_APUR_46)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_47, Me.COD_AJ_APUR_47)
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_48, Me.COD_AJ_APUR_48) '--- 053
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_50, Me.COD_AJ_APUR_50) '--- 055
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_52, Me.COD_AJ_APUR_52) '--- 296
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_53, Me.COD_AJ_APUR_53) '--- 297
            E.Converte_Cod_Ajuste(Me.COD_AJ_APUR_54, Me.COD_AJ_APUR_54) '--- 385
        Catch ex As Exception
            ' A conversion error shows its message and leaves Form_Load early, so the open form
            ' skips all the visibility setup below.
            MsgBox(ex.Message, vbCritical, "MENSAGEM DE ERRO")
            Exit Sub
        End Try
        '
        '--- GRUPO DORMENIA
        Me.btnNFsRecebidasdoGrupoDormenia.Visible = False
        ' Wrapping the list and the box in commas makes the match exact. For example, the list
        ' "10, 25" becomes ",10,25," and box "25" matches as ",25,", while box "2" does not.
        If ("," & Funcoes.LstCaixaEntradaDORMENIAFilhosMixter(ConnectionStringMYGASGER).Replace(" ", "") & ",").IndexOf("," & CaixaEntrada.Trim & ",") >= 0 Then
            Me.btnNFsRecebidasdoGrupoDormenia.Visible = True
            ' Group boxes lose the used vehicles menu, and this choice is not undone later in this
            ' method.
            Me.mnuVeiculosUsados.Visible = False
        End If
        '
        Me.btnFEEF.Visible = False
        '
        Me.btnICMSSTEstadual.Visible = False
        Me.btnICMSSTInterEstadual.Visible = False
        Me.btnICMSSTEstadual_InterEstadual.Visible = True
        '
        Me.btnRelFCPRJ.Visible = False
        '
        Me.mnuNotasVendaPJ.Visible = True
        '
        Me.btnInterestaduaisUso3_4_7_A.Visible = False
        Me.btnRelFOTRJ.Visible = False
        '
        If UF = "RJ" Then
            ' In RJ the 3/4/7-A interstate button replaces the 3/4 one, and the RJ FOT report is
            ' shown.
            Me.btnInterestaduaisUso3_4_7_A.Visible = True
            Me.btnInterestaduaisUso3_4.Visible = False
            '
            Me.btnRelFOTRJ.Visible = True
        End If
        '
        If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) = True Then
            ' The RJ FCP report is shown only to internal homologation users.
            Me.btnRelFCPRJ.Visible = True
        End If
        '
        Me.btnDivergNFESaidaST_ProdutosProtocoSeguimento.Visible = False '--- Produtos com Protoco Seguimento Divergente
        '
        '
        Me.mnuDifal_872015.Visible = False
        If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) = True Then
            Me.mnuDifal_872015.Visible = True
        End If
        '
        Me.MnuCreditoOutorgado.Visible = False
        If CredOutorgado = "S" Then
            ' Under credito outorgado, printing is hidden and its own menu is shown instead.
            Me.btnImprimir.Visible = False
            '
            Me.MnuCreditoOutorgado.Visible = True
        End If

        Me.btnEstornoICMSProprio.Visible = False

        Me.lblStatus.Text = ""
        '
        If RegimeTributario = "S" Then
            ' The substituição tributária regime hides the SAT/NFC tools and options and renames
            ' the form as a differential rate report.
            Me.btnOpcoes.Enabled = False
            Me.lblStatus.Visible = False
            Me.btnNaoInterUF.Visible = False
            Me.ToolStripSeparator14.Visible = False
            Me.mnuCodigosDaSituacaoTributaria.Visible = False
            Me.MnuStatusSATs.Visible = False
            Me.MnuSituacaoDoSATs.Visible = False
            Me.ToolStripMenuItem2.Visible = False
            Me.btnChaveAcessoNFC.Visible = False
            Me.btnSerieNFC.Visible = False
            Me.MnuStatusNFCs.Visible = False
            Me.MnuSituacaoDoNFCs.Visible = False
            Me.ToolStripMenuItem1.Visible = False
            Me.btnCSTXML.Visible = False
            '
            Me.Text = "Relatório Diferencial de Alíquota"
        End If
        '
        Me.btnNFsRecebidasdoGrupoDormenia.Visible = False
        Me.mnuNFsDivergICMSSTInter.Visible = False
        Me.btnReprocessarTicket.Enabled = False
        '
        Me.PopulaMnuDDNserieSAT(Me.lstFiltrosSATs, CaixaEntrada, True)
        '
        '--- carga das informações da caixa de entrada 15/09/2018
        '
        Dim D2 As New TORROREXFuncoes.CaixaEntrada(Diversos.ConnectionStringDB2, Diversos.ConnectionStringDB)
        ' Loads the caixa de entrada record so its name, due date and codes 48/50 come from the
        ' stored row.
        D2.Identificacao = CaixaEntrada
        D2.SelectRegistro()

        '
        E.Converte_Cod_Ajuste(D2.COD_AJ_APUR_48, Me.COD_AJ_APUR_48)  '--- Ajuste de Crédito de Outorgado
        ' Codes 48 and 50 are converted again from the stored record, replacing the values
        ' converted earlier from the form fields.
        E.Converte_Cod_Ajuste(D2.COD_AJ_APUR_50, Me.COD_AJ_APUR_50)  '--- Ajuste de Crédito de Outorgado
        '
        Me.CaixaEntradaNome = D2.Nome
        ' CaixaEntradaNome and CX_Data_Vencimento are filled only here, after SelectRegistro.
        Me.CX_Data_Vencimento = D2.Dt_vencimento
        '
        '--- 08/03/2021
        '
        Me.mnuAdicionalFECP.Visible = False
        Me.btnFECP_CFOP.Visible = False
        '
        Me.btnRelAjustesDiferimento.Visible = False

        If UF = "RJ" Then
            Me.mnuAdicionalFECP.Visible = True
            ' In RJ the shown button is btn_AdicionalFECP, while btnFECP_CFOP stays hidden.
            Me.btn_AdicionalFECP.Visible = True
            Me.btnRelAjustesDiferimento.Visible = True
        End If
        '
        Me.btnRelAjustesCombustivel.Enabled = False
        If UF = "SP" Then
            ' The fuel adjustments report is enabled only for SP.
            Me.btnRelAjustesCombustivel.Enabled = True
        End If
        '
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        ' The form is closed and then disposed, so its controls are released right away.
        Me.Close()
        Me.Dispose()
    End Sub

End Class
