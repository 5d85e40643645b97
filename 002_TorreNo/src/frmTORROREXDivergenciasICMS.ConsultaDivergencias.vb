Imports System.Text.RegularExpressions
Imports TORROREXFuncoes
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Xml
Imports CrystalDecisions
Imports TORROREXMonitor
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click

        btnImprimir.Enabled = False
        dtg.Height = 551
        dtg2.Visible = False

        txtAte_Leave_LostFocus(sender, e)

        System.Windows.Forms.Application.DoEvents()

        Dim Ano As String
        Dim Mes As String
        Dim SQLString As String = ""
        Dim ConnectionString As String = ""
        Dim TipoRelatorio As String
        Dim CFOPSim As String
        Dim CFOPNao As String
        Dim Arquivo As String
        Dim Arquivos() As String
        Dim NroItens As Integer

        If VL_PADRAO_DIVERGENCIA.Trim = "" = False Then
            Me.txtDiferencasIgnorar.Text = VL_PADRAO_DIVERGENCIA
            Me.txtDiferencasIgnorar.Enabled = False
        End If

        Mes = Format(CDate(dtpCompetencia.Value).Month, "00")
        Ano = Format(CDate(dtpCompetencia.Value).Year, "0000")

        If CredOutorgado = "S" Then
        Else

            If btnQuebraSeqSPED.Checked = True Then
                GoTo QuebraSeq
            End If

            If Me.cmbTipoDocumento.Text.Contains("ECF") = False Then
                If btnEmissaoPropria.Checked = False And _
                    btnSomenteDivergenciaEstornoXML.Checked = False And _
                    btnNecessitamNotaComplementar.Checked = False And _
                    btnICMSSTEstadual.Checked = False And _
                    btnICMSSTInterEstadual.Checked = False And _
                    btnICMSSTEstadual_InterEstadual.Checked = False And _
                    btnNFsLimiteCredito.Checked = False And _
                    btnFEEF.Checked = False And _
                    btnAnaliseICMSProprio.Checked = False And _
                    btnNFsRecebidasdoGrupoDormenia.Checked = False And _
                    btnNFsVendasCarne.Checked = False And _
                    btnDevolucao_ST.Checked = False And _
                    btnDevolucao_ProdutosComST.Checked = False And _
                    btnEstornoICMSProprio.Checked = False And _
                    btnComplementarCIAP.Checked = False And _
                    btnCreditoSimplesNacional.Checked = False And _
                    btnDevolucaoSimplesNacional.Checked = False And _
                    btnGFE_ICMSSTNaoCalculados.Checked = False And _
                    btnGFE_ValEntSimpl.Checked = False And _
                    btnGFE_ValEntCompl.Checked = False And _
                    btnGFE_NFeSaiSimpl.Checked = False And _
                    btnGFE_NFeSaiCompl.Checked = False And _
                    btnRelGnre.Checked = False And _
                    btnSAT_EmissaoPropria.Checked = False And _
                    btnSAT_EscrituracaoVsCadastro.Checked = False And _
                    btnNFC_EmissaoPropria.Checked = False And _
                    btnNFC_EscrituracaoVsCadastro.Checked = False And _
                    mnuNFCInutilizadas.Checked = False And _
                    btnMapaResumo.Checked = False And _
                    btnMapaResumoNovo.Checked = False And _
                    btnRelAuxFaturamentoSAT_Novo.Checked = False And _
                    btnRelAuxFaturamentoSAT_Novo_Totais.Checked = False And _
                    btnGIAInconsistenciasCFOP.Checked = False And _
                    mnuVeiculosUsados.Checked = False And _
                    mnuTipoItem.Checked = False And _
                    mnuDifal_872015.Checked = False And _
                    mnuNotasVendaPJ.Checked = False And _
                    btnConsultaNFEEventosSaidas.Checked = False And _
                    btnNfEventosRecusa.Checked = False And _
                    btnNotasEmitidasSaidas.Checked = False And _
                    btnDivergFatorConvxFatorXML.Checked = False And _
                    btnNFEEntradasInsumoCreditosICMS.Checked = False And _
                    btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Checked = False Then
                    MsgBox("Nenhuma Opção de Divergência Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End If
            End If

            If COD_MOD.Trim.Length = 0 And Me.cmbTipoDocumento.Text.Contains("ECF") = False Then
                Exit Sub
            End If

            'Deixa o codigo de ajuste de apuração correto entre abas
            If strOrigemTela = "21" Then
                COD_AJ_APUR = COD_AJ_APUR_21
            ElseIf strOrigemTela = "22" Then
                COD_AJ_APUR = COD_AJ_APUR_22
            End If

            lblStatus.Text = "Opção Selecionada: " & PegaCaptionBotao.ToUpper()

            SQLString = ""
            ConnectionString = ""

            If Me.cmbTipoDocumento.Text.Contains("Entrada") Then

                If btnComplementarCIAP.Checked = True Then

                    ConnectionString = ConnectionStringSPED
                    SQLString = "EXEC PrTORROREXDivergNFEEntrada_5 "
                    SQLString += " @TipoRelatorio = '5',"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                ElseIf btnCreditoSimplesNacional.Checked = True Then 'EStorno de Creditos do ICMS do Simples Nacional Entrada

                    If COD_AJ_APUR_13.Length = 0 Then
                        MsgBox("Preencher o Código de Ajuste Entrada no ZALSALIX (Caixa de Entrada)", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If

                    ConnectionString = ConnectionStringSPED
                    SQLString = "EXEC PrTORROREXDivergNFEEntrada_4 "
                    SQLString += " @TipoRelatorio = '4',"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                ElseIf btnGFE_ValEntSimpl.Checked = True Then
                    ConnectionString = ConnectionStringCENTRALIZADOR
                    SQLString = MontaSelectGFE_Validadas("btnGFE_ValEntSimpl")
                ElseIf btnGFE_ValEntCompl.Checked = True Then
                    ConnectionString = ConnectionStringCENTRALIZADOR
                    SQLString = MontaSelectGFE_Validadas("btnGFE_ValEntCompl")
                ElseIf btnGFE_ICMSSTNaoCalculados.Checked = True Then
                    ConnectionString = ConnectionStringCENTRALIZADOR
                    SQLString = MontaSelectGFE_ICMSST("btnGFE_ICMSSTNaoCalculados")
                ElseIf btnRelGnre.Checked = True Then
                    ConnectionString = ConnectionStringCENTRALIZADOR
                    SQLString = MontaSelect_RelGnre()

                ElseIf btnSomenteDivergenciaEstornoXML.Checked = True Or _
                    btnNecessitamNotaComplementar.Checked = True Or _
                    btnICMSSTEstadual.Checked = True Or _
                    btnICMSSTInterEstadual.Checked = True Or _
                    btnNFsRecebidasdoGrupoDormenia.Checked = True Or _
                    btnNotasEmitidasSaidas.Checked = True Or _
                    btnICMSSTEstadual_InterEstadual.Checked = True Or _
                    btnNFsLimiteCredito.Checked = True Or _
                    btnNFsVendasCarne.Checked = True Or _
                    btnNfEventosRecusa.Checked = True Or _
                    mnuDifal_872015.Checked = True Then

                    ConnectionString = ConnectionStringSPED

                    If FiltroConflitante() Then Exit Sub

                    CFOPSim = ""
                    If Me.txtCFOP.Text.Trim.Length <> 0 Then
                        Me.txtCFOP.Text = Me.txtCFOP.Text.Replace(Chr(34), "").Trim.Replace(".", "")
                        Arquivo = Me.txtCFOP.Text.Trim
                        Arquivos = Arquivo.Split(",")
                        If Arquivos.Count = 1 Then
                            CFOPSim += Me.txtCFOP.Text.Trim
                        Else
                            Dim NomeArquivo As String = ""
                            For NroItens = 0 To Arquivos.Count - 1
                                If Val(Arquivos(NroItens).Trim) <> 0 Then
                                    CFOPSim += Arquivos(NroItens).Trim & ","
                                End If
                            Next
                            If CFOPSim.Trim.Length <> 0 Then CFOPSim = Mid(CFOPSim, 1, Len(CFOPSim) - 1)
                        End If
                    End If

                    CFOPNao = ""
                    If Me.txtCFOPNao.Text.Trim.Length <> 0 Then
                        Me.txtCFOPNao.Text = Me.txtCFOPNao.Text.Replace(Chr(34), "").Trim.Replace(".", "")
                        Arquivo = Me.txtCFOPNao.Text.Trim
                        Arquivos = Arquivo.Split(",")
                        If Arquivos.Count = 1 Then
                            CFOPNao += Me.txtCFOPNao.Text.Trim
                        Else
                            Dim NomeArquivo As String = ""
                            For NroItens = 0 To Arquivos.Count - 1
                                If Val(Arquivos(NroItens).Trim) <> 0 Then
                                    CFOPNao += Arquivos(NroItens).Trim & ","
                                End If
                            Next
                            If CFOPNao.Trim.Length <> 0 Then CFOPNao = Mid(CFOPNao, 1, Len(CFOPNao) - 1)
                        End If
                    End If

                    lblStatus.Text += " - Observação: Os Valores foram calculados com base nas regras definidas em Documento Específico"

                    SQLString = "EXEC PrTORROREXDivergNFEEntrada"
                    TipoRelatorio = ""
                    If btnNecessitamNotaComplementar.Checked = True Then
                        TipoRelatorio = "2"
                        SQLString += "_2"
                    ElseIf btnICMSSTEstadual.Checked = True Then
                        TipoRelatorio = "3"
                    ElseIf btnICMSSTInterEstadual.Checked = True Then
                        TipoRelatorio = "6"
                    ElseIf btnNFsRecebidasdoGrupoDormenia.Checked = True Then
                        TipoRelatorio = "D"
                        SQLString += "_D"
                    ElseIf btnICMSSTEstadual_InterEstadual.Checked = True Then
                        TipoRelatorio = "E"
                        SQLString += "_E"
                    ElseIf btnNFsVendasCarne.Checked = True Then
                        TipoRelatorio = "I"
                        SQLString += "_I"
                    ElseIf btnNFsLimiteCredito.Checked = True Then
                        TipoRelatorio = "J"
                        SQLString += "_J"
                    ElseIf btnNfEventosRecusa.Checked = True Then
                        TipoRelatorio = "K"
                        SQLString += "_K"
                    ElseIf mnuDifal_872015.Checked = True Then
                        TipoRelatorio = "L"
                        SQLString += "_L"
                    ElseIf btnSomenteDivergenciaEstornoXML.Checked = True Then
                        TipoRelatorio = "M"
                        SQLString += "_M"
                    End If

                    SQLString += (" @TipoRelatorio = " + Funcoes.aspas(TipoRelatorio) + ",")
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD) + ",")
                    SQLString += (" @UF = " + Funcoes.aspas(UF))
                    If TipoRelatorio = "1" Or TipoRelatorio = "2" Then
                        SQLString += (", @COD_AJ_APUR = " + Funcoes.aspas(COD_AJ_APUR))
                        SQLString += (", @NaoInterUF = " + Funcoes.aspas(IIf(btnNaoInterUF.Checked = True, "S", "N")))
                    ElseIf TipoRelatorio = "G" Then
                        SQLString += (", @IND_EMIT = " + Funcoes.aspas(IND_OPER))
                    End If
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    If CFOPSim.Trim.Length <> 0 Then
                        SQLString += (", @CFOPSim = " + Funcoes.aspas(CFOPSim))
                    End If
                    If CFOPNao.Trim.Length <> 0 Then
                        SQLString += (", @CFOPNao = " + Funcoes.aspas(CFOPNao))
                    End If
                    If Me.txtAliqICMSXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS =" & Funcoes.SQLDecimal(Me.txtAliqICMSXML.Text)
                    End If
                    If Me.txtAliqICMSCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS_CADPROD =" & Funcoes.SQLDecimal(Me.txtAliqICMSCAD.Text)
                    End If
                    If Me.txtCSTCAD.Text.Trim.Length <> 0 Then
                        SQLString += (", @CADPROD_CST_ICMS =" + Funcoes.aspas(Me.txtCSTCAD.Text))
                    End If
                    If Me.txtCSTXML.Text.Trim.Length <> 0 Then
                        SQLString += (", @XMLCST_ICMS =" + Funcoes.aspas(Me.txtCSTXML.Text))
                    End If
                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        SQLString += (", @C170_COD_ITEM =" + Funcoes.aspas(Me.txtProdutoFiltro.Text))
                    End If
                    If Me.txtReducXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @XML_ReducaoBaseICMS =" & Funcoes.SQLDecimal(Me.txtReducXML.Text)
                    End If
                    If Me.txtReducCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @CADPROD_ICMSReducOpeInt =" & Funcoes.SQLDecimal(Me.txtReducCAD.Text)
                    End If
                    If Val(Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)) > 0 Then
                        SQLString += ", @DiferencasIgnorar = " & Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)
                    End If
                    SQLString += " , @Status = " & Funcoes.aspas("C")

                    If btnNecessitamNotaComplementar.Checked = True Then
                        If OptDataDeEmissaoComplemento.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_DOC'"
                        ElseIf OptDataDeEntradaComplemento.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_E_S'"
                        Else
                            MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.", MsgBoxStyle.Critical, "ATENÇÃO")
                            Exit Sub
                        End If

                    ElseIf btnICMSSTEstadual_InterEstadual.Checked = True Then
                        If OptICMSSTEstadualInterEmissao.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_DOC'"
                        ElseIf OptICMSSTEstadualInterEntrada.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_E_S'"
                        Else
                            MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.", MsgBoxStyle.Critical, "ATENÇÃO")
                            Exit Sub
                        End If

                    ElseIf btnNFsVendasCarne.Checked = True Then
                        If OptNFsVendasCarneEmissao.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_DOC'"
                        ElseIf OptNFsVendasCarneEntrada.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_E_S'"
                        Else
                            MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.", MsgBoxStyle.Critical, "ATENÇÃO")
                            Exit Sub
                        End If

                    ElseIf btnNFsLimiteCredito.Checked = True Then
                        If OptNFsLimiteCreditoEmissao.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_DOC'"
                        ElseIf OptNFsLimiteCreditoEntrada.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_E_S'"
                        Else
                            MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.", MsgBoxStyle.Critical, "ATENÇÃO")
                            Exit Sub
                        End If

                        If LimiteCredito = "N" And _
                            btnNFsLimiteCredito.Checked = True Then
                            SQLString = "EXEC PrTORROREXDivergNFEEntrada @TipoRelatorio = " & Funcoes.aspas(TipoRelatorio)
                        End If

                    ElseIf btnSomenteDivergenciaEstornoXML.Checked = True Then
                        If OptDataDeEmissaoEstornoXML.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_DOC'"
                        ElseIf OptDataDeEntradaEstornoXML.Checked = True Then
                            SQLString += " , @DataUsadaParaBuscarImpostos  = 'DT_E_S'"
                        Else
                            MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.", MsgBoxStyle.Critical, "ATENÇÃO")
                            Exit Sub
                        End If
                    End If

                ElseIf btnAnaliseICMSProprio.Checked = True Then
                    ConnectionString = ConnectionStringSPED

                    Dim DataParaBusca As String = ""
                    If OptAnaliseICMSProprioEmissao.Checked = True Then
                        DataParaBusca = "DT_DOC"
                    ElseIf OptAnaliseICMSProprioEntrada.Checked = True Then
                        DataParaBusca = "DT_E_S"
                    Else
                        MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.", MsgBoxStyle.Critical, "ATENÇÃO")
                        Exit Sub
                    End If


                    SQLString = Funcoes.PopulaGridAnaliseICMSProprio(CaixaEntrada, Ano, Mes, txtDe.Text.Trim, txtAte.Text.Trim, COD_MOD, UF, txtNroNF.Text.Trim, txtDiferencasIgnorar.Text, DataParaBusca)
                ElseIf btnAnaliseXMLEmitidos_Tag_Retencoes_ICMSST_Nao_Preenchida.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    SQLString = "  SELECT "
                    SQLString += "  n.NumeroNFE,"
                    SQLString += "  n.CNPJCPFEmitente,"
                    SQLString += "  p.razaosocial,"
                    SQLString += "  i.CodigoProduto, "
                    SQLString += "  p.Ativ39ICMS, "
                    SQLString += "  n.DataEmissao,"
                    SQLString += "  i.Descricao,"
                    SQLString += "  i.CFOPItem,"
                    SQLString += "  i.Tributacao, "
                    SQLString += "  i.vBCSTRet, "
                    SQLString += "  i.vICMSSubstituto,"
                    SQLString += "  i.vICMSSTRet"
                    SQLString += "  FROM TORROREXNota1 n WITH (NOLOCK),  TORROREXNota1Item i WITH (NOLOCK), Participante p WITH (NOLOCK)"
                    SQLString += "  WHERE(n.CaixaEntrada = i.CaixaEntrada)"
                    SQLString += "  AND		n.CNPJCPFEmitente	= i.CNPJCPFEmitente"
                    SQLString += "  AND		n.NumeroNFE			= i.Numero"
                    SQLString += "  AND		n.Serie				= i.Serie"
                    SQLString += "  AND		n.CNPJCPFEmitente	= p.cnpjcpf"
                    SQLString += "  AND		n.CaixaEntrada		= " & Funcoes.aspas(CaixaEntrada)
                    SQLString += "  AND		n.DataEmissao		>= " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtDe.Text.Trim, 1))
                    SQLString += "  AND		n.DataEmissao		<= " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtAte.Text.Trim, Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)))
                    SQLString += "  AND		n.TipoEntrada		= 'X'"
                    SQLString += "  AND		i.Tributacao	= '60'"
                    SQLString += "  AND		( ISNULL(i.vBCSTRet,0) = 0 OR ISNULL(vICMSSTRet,0) = 0)"
                    SQLString += "  AND       ISNULL(vICMSSubstituto,0) > 0 "
                    SQLString += "  ORDER BY n.DataEmissao"
                ElseIf btnGIAInconsistenciasCFOP.Checked = True Then
                    dtg.Height = 360
                    dtg2.Height = 240
                    dtg2.Visible = True
                    ConnectionString = ConnectionStringSPED
                    SQLString = MontaSelect(btnGIAInconsistenciasCFOP.Name.ToString)
                ElseIf mnuTipoItem.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    MontaSelectTipoItem(SQLString, CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month)
                ElseIf btnDivergFatorConvxFatorXML.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    MontaSelectDivergFatorConvxFatorXML(SQLString, CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month)
                ElseIf btnNFEEntradasInsumoCreditosICMS.Checked = True Then
                    ConnectionString = ConnectionStringSPED

                    SQLString = "EXEC PrTORROREXDivergNFEEntrada_N "
                    SQLString += " @TipoRelatorio = 'N',"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If

                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        SQLString += (", @C170_COD_ITEM =" + Funcoes.aspas(Me.txtProdutoFiltro.Text))
                    End If

                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                End If
            ElseIf Me.cmbTipoDocumento.Text.Contains("Saída") Then
                If btnEmissaoPropria.Checked = True Then
                    If btnCOD_SITValidadas.Checked = False And _
                        btnCOD_SITCanceladas.Checked = False And _
                        btnCOD_SITInutilizadas.Checked = False And _
                        btnCOD_SITDenegadas.Checked = False And btnSomenteQuebras.Checked = False Then
                        MsgBox("Selecione Pelo Menos Um Código de Situação do Documento para o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If
                    Dim PegaCOD_SIT As String = ""
                    Dim pegarquebras As String = "N"


                    If btnCOD_SITValidadas.Checked = False And _
                        btnCOD_SITCanceladas.Checked = False And _
                        btnCOD_SITInutilizadas.Checked = False And _
                        btnCOD_SITDenegadas.Checked = False And _
                        btnSomenteQuebras.Checked = True Then
                        pegarquebras = "S"
                        PegaCOD_SIT = "00,01,02,03,04,05,06,07,08,"
                    Else
                        If btnCOD_SITValidadas.Checked = True Then
                            PegaCOD_SIT += "00,01,06,07,08,"
                        End If

                        If btnCOD_SITCanceladas.Checked = True Then
                            PegaCOD_SIT += "02,03,"
                        End If

                        If btnCOD_SITInutilizadas.Checked = True Then
                            PegaCOD_SIT += "05,"
                        End If

                        If btnCOD_SITDenegadas.Checked = True Then
                            PegaCOD_SIT += "04,"
                        End If

                        If btnComQuebras.Checked = True Then
                            pegarquebras = "T"
                        End If
                    End If

                    ConnectionString = ConnectionStringSPED
                    SQLString = "EXEC PrTORROREXDivergNFESaida_6 "
                    SQLString += " @TipoRelatorio = '6',"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += " @IND_EMIT = '0',"
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD) + ",")
                    SQLString += (" @PegaCOD_SIT = " + Funcoes.aspas(Mid(PegaCOD_SIT, 1, PegaCOD_SIT.Length - 1)) + ",")
                    SQLString += (" @SomenteQuebras = " + Funcoes.aspas(pegarquebras))
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                ElseIf btnDevolucao_ST.Checked = True Or _
                        btnEstornoICMSProprio.Checked = True Or _
                        btnDevolucao_ProdutosComST.Checked = True Then

                    SQLString = "EXEC PrTORROREXDivergNFESaida"

                    TipoRelatorio = ""
                    If btnDevolucao_ST.Checked = True Then
                        If UF = "RJ" Then
                            TipoRelatorio = "A_RJ"
                        Else
                            TipoRelatorio = "A"
                        End If
                        SQLString += "_7_A "
                    ElseIf btnEstornoICMSProprio.Checked = True Then
                        TipoRelatorio = "C"
                        SQLString += "_C "
                    ElseIf btnDevolucao_ProdutosComST.Checked = True Then
                        TipoRelatorio = "H"
                        SQLString += "_H "
                    End If

                    ConnectionString = ConnectionStringSPED

                    lblStatus.Text += " - Observação: Considerados itens cuja CST no cadastro igual a 40 ou que C170_ALIQ_ICMS do XML maior que SaidaICMSAliqECF no cadastro (CFOPs 5202, 6202). SaidaVL_BC_ICMS_Calc = c.C170_VL_ITEM - c.C170_VL_DESC + c.C170_VL_FRT + c.C170_VL_SEG + c.C170_VL_OUT_DA"

                    SQLString += (" @TipoRelatorio = " + Funcoes.aspas(TipoRelatorio) + ",")
                    If TipoRelatorio = "G" Then
                        SQLString = "EXEC PrTORROREXDivergNFEEntrada "
                        SQLString += (" @TipoRelatorio = " + Funcoes.aspas(TipoRelatorio) + ",")
                        SQLString += (" @IND_EMIT = " + Funcoes.aspas(IND_OPER) + ",")
                    End If
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @UF = " + Funcoes.aspas(UF))
                    SQLString += (", @COD_MOD = " + Funcoes.aspas(COD_MOD))
                    SQLString += (", @COD_AJ_APUR = " + Funcoes.aspas(COD_AJ_APUR))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    If Val(Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)) > 0 Then
                        SQLString += ", @DiferencasIgnorar = " & Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)
                    End If
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                ElseIf btnNFsVendasCarne.Checked = True Then
                    ConnectionString = ConnectionStringSPED

                    SQLString = "EXEC PrTORROREXDivergNFESaida_I_NEW"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @UF = " + Funcoes.aspas(UF) + ",")
                    SQLString += " @COD_AJ_APUR = '',"
                    SQLString += (" @IndAtivProd = " + Funcoes.aspas(IndAtiv) + ",")
                    SQLString += (" @RegimeEspecialICMS2 = " + Funcoes.aspas(RegimeEspecialICMS2))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        SQLString += (", @C170_COD_ITEM =" + Funcoes.aspas(Me.txtProdutoFiltro.Text))
                    End If

                ElseIf btnComplementarCIAP.Checked = True Then

                    ConnectionString = ConnectionStringSPED

                    SQLString = "EXEC PrTORROREXDivergNFESaida_5 "
                    SQLString += " @TipoRelatorio = '5',"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                ElseIf btnDevolucaoSimplesNacional.Checked = True Then

                    ConnectionString = ConnectionStringSPED

                    lblStatus.Text += " - Observação: O Valor do ICMS foi calculado pela Fórmula C170_VL_ITEM * ALIQ Simples Nacional existente no Cadastro do Participante."

                    SQLString = "EXEC PrTORROREXDivergNFESaida_4 "
                    SQLString += " @TipoRelatorio = '4',"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD))
                    If Me.txtNroNF.Text.Trim.Length <> 0 Then
                        SQLString += (", @NUM_DOC = " + Funcoes.aspas(Me.txtNroNF.Text.Trim))
                    End If
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                ElseIf btnGFE_NFeSaiSimpl.Checked = True Then
                    ConnectionString = ConnectionStringCENTRALIZADOR
                    SQLString = MontaSelectGFE_Validadas("btnGFE_NFeSaiSimpl")
                ElseIf btnGFE_NFeSaiCompl.Checked = True Then
                    ConnectionString = ConnectionStringCENTRALIZADOR
                    SQLString = MontaSelectGFE_Validadas("btnGFE_NFeSaiCompl")
                ElseIf btnNecessitamNotaComplementar.Checked = True Then

                    ConnectionString = ConnectionStringSPED

                    If FiltroConflitante() Then Exit Sub

                    CFOPSim = ""
                    CFOPNao = ""

                    If Me.txtCFOP.Text.Trim.Length <> 0 Then
                        Me.txtCFOP.Text = Me.txtCFOP.Text.Replace(Chr(34), "").Trim.Replace(".", "")
                        Arquivo = Me.txtCFOP.Text.Trim
                        Arquivos = Arquivo.Split(",")
                        If Arquivos.Count = 1 Then
                            CFOPSim += Me.txtCFOP.Text.Trim
                        Else
                            Dim NomeArquivo As String = ""
                            For NroItens = 0 To Arquivos.Count - 1
                                If Val(Arquivos(NroItens).Trim) <> 0 Then
                                    CFOPSim += Arquivos(NroItens).Trim & ","
                                End If
                            Next
                            If CFOPSim.Trim.Length <> 0 Then CFOPSim = Mid(CFOPSim, 1, Len(CFOPSim) - 1)
                        End If
                    End If

                    If Me.txtCFOPNao.Text.Trim.Length <> 0 Then
                        Me.txtCFOPNao.Text = Me.txtCFOPNao.Text.Replace(Chr(34), "").Trim.Replace(".", "")
                        Arquivo = Me.txtCFOPNao.Text.Trim
                        Arquivos = Arquivo.Split(",")
                        If Arquivos.Count = 1 Then
                            CFOPNao += Me.txtCFOPNao.Text.Trim
                        Else
                            Dim NomeArquivo As String = ""
                            For NroItens = 0 To Arquivos.Count - 1
                                If Val(Arquivos(NroItens).Trim) <> 0 Then
                                    CFOPNao += Arquivos(NroItens).Trim & ","
                                End If
                            Next
                            If CFOPNao.Trim.Length <> 0 Then CFOPNao = Mid(CFOPNao, 1, Len(CFOPNao) - 1)
                        End If
                    End If

                    lblStatus.Text += " - Observação: Os Valores foram calculados com base nas regras definidas em Documento Específico"

                    SQLString = "EXEC PrTORROREXDivergNFESaida_1_2 "
                    SQLString += (" @TipoRelatorio = " + Funcoes.aspas("2") + ",")
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD) + ",")
                    SQLString += (" @UF = " + Funcoes.aspas(UF) + ",")
                    SQLString += (" @COD_AJ_APUR = " + Funcoes.aspas(COD_AJ_APUR))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    SQLString += (", @NaoInterUF = " + Funcoes.aspas(IIf(btnNaoInterUF.Checked = True, "S", "N")))
                    If CFOPSim.Trim.Length <> 0 Then
                        SQLString += (", @CFOPSim = " + Funcoes.aspas(CFOPSim))
                    End If
                    If CFOPNao.Trim.Length <> 0 Then
                        SQLString += (", @CFOPNao = " + Funcoes.aspas(CFOPNao))
                    End If
                    If Me.txtAliqICMSXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS =" & Funcoes.SQLDecimal(Me.txtAliqICMSXML.Text)
                    End If
                    If Me.txtAliqICMSCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS_CADPROD =" & Funcoes.SQLDecimal(Me.txtAliqICMSCAD.Text)
                    End If
                    If Me.txtCSTCAD.Text.Trim.Length <> 0 Then
                        SQLString += (", @CADPROD_CST_ICMS =" + Funcoes.aspas(Me.txtCSTCAD.Text))
                    End If
                    If Me.txtCSTXML.Text.Trim.Length <> 0 Then
                        SQLString += (", @XMLCST_ICMS =" + Funcoes.aspas(Me.txtCSTXML.Text))
                    End If
                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        SQLString += (", @C170_COD_ITEM =" + Funcoes.aspas(Me.txtProdutoFiltro.Text))
                    End If
                    If Me.txtReducXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @XML_ReducaoBaseICMS =" & Funcoes.SQLDecimal(Me.txtReducXML.Text)
                    End If
                    If Me.txtReducCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @CADPROD_SaidaICMSAliqReducao =" & Funcoes.SQLDecimal(Me.txtReducCAD.Text)
                    End If
                    If Val(Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)) > 0 Then
                        SQLString += ", @DiferencasIgnorar = " & Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)
                    End If
                    SQLString += " , @Status = " & Funcoes.aspas("C")

                ElseIf btnICMSSTEstadual.Checked = True Then

                    ConnectionString = ConnectionStringSPED
                    If FiltroConflitante() Then Exit Sub

                    CFOPSim = ""
                    CFOPNao = ""
                    If Me.txtCFOP.Text.Trim.Length <> 0 Then
                        Me.txtCFOP.Text = Me.txtCFOP.Text.Replace(Chr(34), "").Trim.Replace(".", "")
                        Dim ArquivoB As String = Me.txtCFOP.Text.Trim
                        Arquivos = ArquivoB.Split(",")
                        If Arquivos.Count = 1 Then
                            CFOPSim += Me.txtCFOP.Text.Trim
                        Else
                            Dim NomeArquivo As String = ""
                            For NroItens = 0 To Arquivos.Count - 1
                                If Val(Arquivos(NroItens).Trim) <> 0 Then
                                    CFOPSim += Arquivos(NroItens).Trim & ","
                                End If
                            Next
                            If CFOPSim.Trim.Length <> 0 Then CFOPSim = Mid(CFOPSim, 1, Len(CFOPSim) - 1)
                        End If
                    End If

                    If Me.txtCFOPNao.Text.Trim.Length <> 0 Then
                        Me.txtCFOPNao.Text = Me.txtCFOPNao.Text.Replace(Chr(34), "").Trim.Replace(".", "")
                        Dim ArquivoB As String = Me.txtCFOPNao.Text.Trim
                        Arquivos = ArquivoB.Split(",")
                        If Arquivos.Count = 1 Then
                            CFOPNao += Me.txtCFOPNao.Text.Trim
                        Else
                            Dim NomeArquivo As String = ""
                            For NroItens = 0 To Arquivos.Count - 1
                                If Val(Arquivos(NroItens).Trim) <> 0 Then
                                    CFOPNao += Arquivos(NroItens).Trim & ","
                                End If
                            Next
                            If CFOPNao.Trim.Length <> 0 Then CFOPNao = Mid(CFOPNao, 1, Len(CFOPNao) - 1)
                        End If
                    End If

                    lblStatus.Text += " - Observação: Os Valores foram calculados com base nas regras definidas em Documento Específico"

                    SQLString = "EXEC " & " PrTORROREXDivergNFESaida_B "
                    SQLString += " @TipoRelatorio = 'B',"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD) + ",")
                    SQLString += (" @UF = " + Funcoes.aspas(UF))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    If CFOPSim.Trim.Length <> 0 Then
                        SQLString += (", @CFOPSim = " + Funcoes.aspas(CFOPSim))
                    End If
                    If CFOPNao.Trim.Length <> 0 Then
                        SQLString += (", @CFOPNao = " + Funcoes.aspas(CFOPNao))
                    End If
                    If Me.txtAliqICMSXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS =" & Funcoes.SQLDecimal(Me.txtAliqICMSXML.Text)
                    End If
                    If Me.txtAliqICMSCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS_CADPROD =" & Funcoes.SQLDecimal(Me.txtAliqICMSCAD.Text)
                    End If
                    If Me.txtCSTCAD.Text.Trim.Length <> 0 Then
                        SQLString += (", @CADPROD_CST_ICMS =" + Funcoes.aspas(Me.txtCSTCAD.Text))
                    End If
                    If Me.txtCSTXML.Text.Trim.Length <> 0 Then
                        SQLString += (", @XMLCST_ICMS =" + Funcoes.aspas(Me.txtCSTXML.Text))
                    End If
                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        SQLString += (", @C170_COD_ITEM =" + Funcoes.aspas(Me.txtProdutoFiltro.Text))
                    End If
                    If Me.txtReducXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @XML_ReducaoBaseICMS =" & Funcoes.SQLDecimal(Me.txtReducXML.Text)
                    End If
                    If Me.txtReducCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @CADPROD_ICMSReducOpeInt =" & Funcoes.SQLDecimal(Me.txtReducCAD.Text)
                    End If
                    If Val(Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)) > 0 Then
                        SQLString += ", @DiferencasIgnorar = " & Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)
                    End If
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                ElseIf btnGIAInconsistenciasCFOP.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    SQLString = MontaSelect(btnGIAInconsistenciasCFOP.Name.ToString)

                ElseIf btnFEEF.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    SQLString = "EXEC PrTORROREXDivergNFESaida "
                    SQLString += " @TipoRelatorio = 'I' ,"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD) + ",")
                    SQLString += (" @UF = " + Funcoes.aspas(UF))
                    SQLString += (", @COD_AJ_APUR = " + Funcoes.aspas(COD_AJ_APUR))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        SQLString += (", @C170_COD_ITEM =" + Funcoes.aspas(Me.txtProdutoFiltro.Text))
                    End If
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))

                ElseIf mnuVeiculosUsados.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    MontaSelectVeiculosUsados(SQLString, CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month)

                ElseIf mnuNotasVendaPJ.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    MontaSelectNotasVendaPJ(SQLString, CaixaEntrada, dtpCompetencia.Value.Year, dtpCompetencia.Value.Month)

                ElseIf btnConsultaNFEEventosSaidas.Checked = True Then

                    Dim NF_EVEBLL As New TORROREXFuncoes.NFEEVE(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, "S", CaixaEntrada)

                    NF_EVEBLL.PopulaGridNotasNFEEventosSaidas(dtg, CaixaEntrada, txtDe.Text & "/" & Mes & "/" & Ano, txtAte.Text & "/" & Mes & "/" & Ano, Nothing, "", txtNroNF.Text)

                    btnExcel.Enabled = True
                    btnImprimir.Enabled = True
                    Call FormataGrid()

                    Exit Sub

                ElseIf btnNFsRecebidasdoGrupoDormenia.Checked = True Or _
                        btnNotasEmitidasSaidas.Checked = True Then
                    If btnNFsRecebidasdoGrupoDormenia.Checked = True Then
                        If MsgBox("Deseja relacionar somente os itens de Saída que não foram referênciados em nenhuma nota de Entrada?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                            SemNotaCasada = True
                        Else
                            SemNotaCasada = False
                        End If
                    Else
                        SemNotaCasada = False
                    End If

                    ConnectionString = ConnectionStringSPED

                    CFOPSim = ""
                    If Me.txtCFOP.Text.Trim.Length <> 0 Then
                        Me.txtCFOP.Text = Me.txtCFOP.Text.Replace(Chr(34), "").Trim.Replace(".", "")
                        Arquivo = Me.txtCFOP.Text.Trim
                        Arquivos = Arquivo.Split(",")
                        If Arquivos.Count = 1 Then
                            CFOPSim += Me.txtCFOP.Text.Trim
                        Else
                            Dim NomeArquivo As String = ""
                            For NroItens = 0 To Arquivos.Count - 1
                                If Val(Arquivos(NroItens).Trim) <> 0 Then
                                    CFOPSim += Arquivos(NroItens).Trim & ","
                                End If
                            Next
                            If CFOPSim.Trim.Length <> 0 Then CFOPSim = Mid(CFOPSim, 1, Len(CFOPSim) - 1)
                        End If
                    End If

                    CFOPNao = ""
                    If Me.txtCFOPNao.Text.Trim.Length <> 0 Then
                        Me.txtCFOPNao.Text = Me.txtCFOPNao.Text.Replace(Chr(34), "").Trim.Replace(".", "")
                        Arquivo = Me.txtCFOPNao.Text.Trim
                        Arquivos = Arquivo.Split(",")
                        If Arquivos.Count = 1 Then
                            CFOPNao += Me.txtCFOPNao.Text.Trim
                        Else
                            Dim NomeArquivo As String = ""
                            For NroItens = 0 To Arquivos.Count - 1
                                If Val(Arquivos(NroItens).Trim) <> 0 Then
                                    CFOPNao += Arquivos(NroItens).Trim & ","
                                End If
                            Next
                            If CFOPNao.Trim.Length <> 0 Then CFOPNao = Mid(CFOPNao, 1, Len(CFOPNao) - 1)
                        End If
                    End If

                    SQLString = "EXEC PrTORROREXDivergNFSaidas_"

                    If btnNFsRecebidasdoGrupoDormenia.Checked = True Then
                        SQLString += "J @TipoRelatorio = 'J',"
                    ElseIf btnNotasEmitidasSaidas.Checked = True Then
                        SQLString += "K @TipoRelatorio = 'K',"
                    End If

                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","
                    SQLString += (" @COD_MOD = " + Funcoes.aspas(COD_MOD) + ",")
                    SQLString += (" @UF = " + Funcoes.aspas(UF) + ",")
                    SQLString += (" @COD_AJ_APUR = " + Funcoes.aspas(COD_AJ_APUR))
                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    SQLString += (", @NaoInterUF = " + Funcoes.aspas(IIf(btnNaoInterUF.Checked = True, "S", "N")))
                    If CFOPSim.Trim.Length <> 0 Then
                        SQLString += (", @CFOPSim = " + Funcoes.aspas(CFOPSim))
                    End If
                    If CFOPNao.Trim.Length <> 0 Then
                        SQLString += (", @CFOPNao = " + Funcoes.aspas(CFOPNao))
                    End If
                    If Me.txtAliqICMSXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS =" & Funcoes.SQLDecimal(Me.txtAliqICMSXML.Text)
                    End If
                    If Me.txtAliqICMSCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS_CADPROD =" & Funcoes.SQLDecimal(Me.txtAliqICMSCAD.Text)
                    End If
                    If Me.txtCSTCAD.Text.Trim.Length <> 0 Then
                        SQLString += (", @CADPROD_CST_ICMS =" + Funcoes.aspas(Me.txtCSTCAD.Text))
                    End If
                    If Me.txtCSTXML.Text.Trim.Length <> 0 Then
                        SQLString += (", @XMLCST_ICMS =" + Funcoes.aspas(Me.txtCSTXML.Text))
                    End If
                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        SQLString += (", @C170_COD_ITEM =" + Funcoes.aspas(Me.txtProdutoFiltro.Text))
                    End If
                    If Me.txtReducXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @XML_ReducaoBaseICMS =" & Funcoes.SQLDecimal(Me.txtReducXML.Text)
                    End If
                    If Me.txtReducCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @CADPROD_SaidaICMSAliqReducao =" & Funcoes.SQLDecimal(Me.txtReducCAD.Text)
                    End If
                    If Val(Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)) > 0 Then
                        SQLString += ", @DiferencasIgnorar = " & Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)
                    End If
                    SQLString += (" , @Status = " + Funcoes.aspas("C"))


                    If SemNotaCasada = True Then
                        SQLString += (" , @SemNotaCasada = " + Funcoes.aspas("S"))
                    Else
                        SQLString += (" , @SemNotaCasada = " + Funcoes.aspas("N"))
                    End If

                End If
            ElseIf Me.cmbTipoDocumento.Text.Contains("ECF") Then

                If btnDivergenciaECF.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    SQLString = "EXEC PrTORROREXDivergECFEscrit"
                    SQLString += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes)
                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        Me.txtProdutoFiltro.Text = Me.txtProdutoFiltro.Text.Replace(Chr(34), "").Trim
                        SQLString += ", @C470_COD_ITEM = " & Funcoes.aspas(Me.txtProdutoFiltro.Text)
                    End If
                    If Me.txtCSTXML.Text.Trim.Length <> 0 Then
                        Me.txtCSTXML.Text = Me.txtCSTXML.Text.Replace(Chr(34), "").Trim
                        SQLString += ", @C470_CST_ICMS = " & Funcoes.aspas(Me.txtCSTXML.Text)
                    End If

                ElseIf btnMapaResumo.Checked = True Then
                    GerarMapaContabilRJ()
                End If
            ElseIf btnGIAInconsistenciasCFOP.Checked = True Then

            ElseIf Me.cmbTipoDocumento.Text.Contains("SAT") Then
                If btnSAT_EmissaoPropria.Checked = True Then
                    Dim SATStatus As String = ""
                    If optSATCancelado.Checked = True Then SATStatus += "7,"
                    If optSATRegular.Checked = True Then SATStatus += "4,"
                    If optSATXMLDeCancelamento.Checked = True Then SATStatus += "C,"
                    If SATStatus.Length = 0 Then
                        MsgBox("Selecione Pelo Menos Um Status para o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End If

                    ConnectionString = ConnectionStringCENTRALIZADOR

                    SQLString = "EXEC" & Space(1) & "PrTORROREXDivergSAT_GFE" & Space(1)
                    SQLString += " @TipoRelatorio = '1'," & Space(1)
                    SQLString += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & "," & Space(1)
                    SQLString += " @Ano = " & Val(Ano) & "," & Space(1)
                    SQLString += " @Mes = " & Val(Mes) & Space(1) & "," & Space(1)
                    SQLString += " @Status = " & Funcoes.aspas(Mid(SATStatus, 1, SATStatus.Length - 1))

                    If txtAte.Text.Trim.Length > 0 Then
                        SQLString += (", @DataIni = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(txtDe.Text.Trim)) & Space(1))
                        SQLString += (", @DataFin = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(Me.txtAte.Text.Trim)) & Space(1))
                    End If

                    If optSATImportado.Checked = True And optSATNaoImportado.Checked = True Or optSATImportado.Checked = False And optSATNaoImportado.Checked = False Then
                        SQLString += ", @StatusSPED = 'T'"
                    ElseIf optSATImportado.Checked Then
                        SQLString += ", @StatusSPED = 'I'"
                    ElseIf optSATNaoImportado.Checked Then
                        SQLString += ", @StatusSPED = 'N'"
                    End If

                ElseIf btnSAT_EscrituracaoVsCadastro.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    SQLString = "EXEC PrTORROREXDivergSAT"
                    SQLString += " @TipoRelatorio = '2',"
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes)

                    If txtAte.Text.Trim.Length > 0 Then
                        SQLString += (", @DataIni = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(txtDe.Text.Trim)))
                        SQLString += (", @DataFin = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(Me.txtAte.Text.Trim)))
                    End If

                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ",@NUM_CFE = " & Val(Me.txtNroNF.Text)
                    End If
                ElseIf btnMapaResumo.Checked = True Then
                    ConnectionString = ConnectionStringSPED
                    Dim strErro As String = ""
                    If RecalcularSATFaturamento(strErro) = False Then
                        If MsgBox("Existem Quebra de Sequencial Nesse Período, Deseja Imprimir Mesmo Assim?", MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                            Dim msg As New frmMsg
                            msg.TituloTela = "QUEBRAS DE SEQUENCIAL ENCONTRADAS"
                            msg.Texto = strErro & "O cálculo nessas datas não pode ser executado. Escolha um período sem quebras de sequencial."
                            msg.ShowDialog()
                            Exit Sub

                        Else
                            If DB.State = ConnectionState.Closed Then DB.Open()
                            SQLString = "exec" & Space(1) & " PrRFDSATMapa "
                            SQLString += (" @Funcao = 'C'" & ",")
                            SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                            SQLString += " @DataInicial = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtDe.Text.Trim, 1)) & ","
                            SQLString += " @DataFinal = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtAte.Text.Trim, Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month))) & ","
                            SQLString += " @UsuarioLogin = " & Funcoes.aspas(MySettingsUsuarioLogin)
                            cmd.CommandTimeout = 0
                            cmd.CommandText = SQLString
                            cmd.ExecuteNonQuery()
                            If DB.State = ConnectionState.Open Then DB.Close()
                        End If
                    End If

                    SQLString = " Select "
                    SQLString += " nserieSAT,"
                    SQLString += " DataEmissao,"
                    SQLString += " PrimeiroCFe,"
                    SQLString += " UltimoCFe,"
                    SQLString += " Movimento,"
                    SQLString += " Cancelados,"
                    SQLString += " Descontos,"
                    SQLString += " ValorContabil,"
                    SQLString += " SubsTrib,"
                    SQLString += " Isento,"
                    SQLString += " NaoTrib,"
                    SQLString += " ISS,"
                    SQLString += " ValorPIS,"
                    SQLString += " ValorCOFINS,"
                    SQLString += " Aliq1,"
                    SQLString += " isnull(Base1,0) as Base1,"
                    SQLString += " Icms1,"
                    SQLString += " Aliq2,"
                    SQLString += " isnull(Base2,0) as Base2,"
                    SQLString += " Icms2,"
                    SQLString += " Aliq3,"
                    SQLString += " isnull(Base3,0) as Base3,"
                    SQLString += " Icms3,"
                    SQLString += " Aliq4,"
                    SQLString += " isnull(Base4,0) as Base4,"
                    SQLString += " Icms4,"
                    SQLString += " Aliq5,"
                    SQLString += " isnull(Base5,0) as Base5,"
                    SQLString += " Icms5,"
                    SQLString += " Aliq6,"
                    SQLString += " isnull(Base6,0) as Base6,"
                    SQLString += " Icms6,"
                    SQLString += " isnull(Base7,0) as Base7,"
                    SQLString += " Icms7,"
                    SQLString += " TotalICMS,"
                    SQLString += " Dinheiro = isnull(Dinheiro, '0.00') - isnull(Troco, '0.00'),"
                    SQLString += " Outros = (isnull(TORROREXSatMapa.Outros, '0.00') + isnull(Cheque, '0.00') + isnull(Eletronicos, '0.00') + isnull(Vales, '0.00'))"
                    SQLString += " From TORROREXSatMapa"
                    SQLString += " Where PrimeiroCFe > 0  "
                    SQLString += " And dataemissao >=" & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtDe.Text.Trim, 1))
                    SQLString += " And dataemissao <=" & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtAte.Text.Trim, Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)))
                    SQLString += " And CaixaEntrada =" & Funcoes.aspas(CaixaEntrada)
                    SQLString += " order by nSerieSat"
                    cmd.CommandText = SQLString

                    Dim dtbMapaResumoSAT As New DataSet
                    Dim MapaResumoAdapter As New OleDb.OleDbDataAdapter
                    MapaResumoAdapter.SelectCommand = cmd
                    MapaResumoAdapter.Fill(dtbMapaResumoSAT, "MapaResumoSAT")
                    If dtbMapaResumoSAT.Tables.Contains("MapaResumoSAT") Then
                        dtbMapaResumoSAT.Tables("MapaResumoSAT").Clear()
                    End If
                    MapaResumoAdapter.Fill(dtbMapaResumoSAT, "MapaResumoSAT")

                    SQLString = "  Select "
                    SQLString += " nserieSAT,"
                    SQLString += " Min(PrimeiroCFe) PrimeiroCFe,"
                    SQLString += " Max(UltimoCFe) UltimoCFe,"
                    SQLString += " SUM(Movimento) Movimento,"
                    SQLString += " SUM(Cancelados) Cancelados,"
                    SQLString += " SUM(Descontos) Descontos,"
                    SQLString += " SUM(ValorContabil) ValorContabil,"
                    SQLString += " SUM(SubsTrib) SubsTrib,"
                    SQLString += " SUM(Isento) Isento,"
                    SQLString += " SUM(NaoTrib) NaoTrib,"
                    SQLString += " SUM(ISS) ISS,"
                    SQLString += " SUM(ValorPIS) ValorPIS,"
                    SQLString += " SUM(ValorCOFINS) ValorCOFINS,"
                    SQLString += " MAX(Aliq1) Aliq1,"
                    SQLString += " SUM(isnull(Base1,0)) Base1,"
                    SQLString += " SUM(Icms1) ICMS1,"
                    SQLString += " MAX(Aliq2) Aliq2,"
                    SQLString += " SUM(isnull(Base2,0)) Base2,"
                    SQLString += " SUM(Icms2) ICMS2,"
                    SQLString += " MAX(Aliq3) Aliq3,"
                    SQLString += " SUM(isnull(Base3,0)) Base3,"
                    SQLString += " SUM(Icms3) ICMS3,"
                    SQLString += " MAX(Aliq4) Aliq4,"
                    SQLString += " SUM(isnull(Base4,0)) Base4,"
                    SQLString += " SUM(Icms4) ICMS4,"
                    SQLString += " MAX(Aliq5) Aliq5,"
                    SQLString += " SUM(isnull(Base5,0)) Base5,"
                    SQLString += " SUM(Icms5) ICMS5,"
                    SQLString += " MAX(Aliq6) Aliq6,"
                    SQLString += " SUM(isnull(Base6,0)) Base6,"
                    SQLString += " SUM(Icms6) ICMS6,"
                    SQLString += " MAX(Aliq7) Aliq7,"
                    SQLString += " SUM(isnull(Base7,0)) Base7,"
                    SQLString += " SUM(Icms7) ICMS7,"
                    SQLString += " SUM(TotalICMS) TotalICMS,"
                    SQLString += " Sum(isnull(Dinheiro,0) - isnull(Troco, '0.00')) Dinheiro,"
                    SQLString += " Outros = Sum(isnull(TORROREXSatMapa.Outros,0) + isnull(Cheque,0) + isnull(Eletronicos,0) + isnull(Vales,0)) "
                    SQLString += " From TorrorexSatMapa"
                    SQLString += " Where PrimeiroCFe > 0"
                    SQLString += " And dataemissao >=" & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtDe.Text.Trim, 1))
                    SQLString += " And dataemissao <=" & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtAte.Text.Trim, Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)))
                    SQLString += " And CaixaEntrada =" & Funcoes.aspas(CaixaEntrada)
                    SQLString += "Group By   NserieSat "

                    cmd.CommandText = SQLString
                    MapaResumoAdapter.SelectCommand = cmd
                    MapaResumoAdapter.Fill(dtbMapaResumoSAT, "TabelaSub")

                    MapaResumoSAT(dtbMapaResumoSAT, Ano, Mes, CaixaEntrada, NomeCaixaEntrada, CaixaEntradaIE, CaixaEntradaEndereco, RegimeEspecialICMS2, strErro)

                ElseIf btnRelAuxFaturamentoSAT_Novo.Checked = True Or btnRelAuxFaturamentoSAT_Novo_Totais.Checked = True Then
                    Me.lstFiltrosSATs.Visible = False
                    Dim mostratotais As Boolean = False
                    If btnRelAuxFaturamentoSAT_Novo_Totais.Checked = True Then
                        mostratotais = True
                    End If

                    PopulaGridMapaSAT_Novo(dtg, Dataset, CaixaEntrada, Val(Ano) & "/" & Val(Mes) & "/" & DiaCompetencia(txtDe.Text.Trim, 1), Val(Ano) & "/" & Val(Mes) & "/" & DiaCompetencia(txtAte.Text.Trim, Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month)), CaixaEntradaEndereco, CaixaEntradaIE, CaixaEntradaNome, mostratotais, lstFiltrosSATs)

                ElseIf btnGIAInconsistenciasCFOP.Checked = True Then

                End If

            ElseIf Me.cmbTipoDocumento.Text.Contains("NFC") Then
                ConnectionString = ConnectionStringCENTRALIZADOR
                If btnNFC_EmissaoPropria.Checked = True Then
                    Dim NFCStatus As String = ""
                    If optNFCRegular.Checked = True Then NFCStatus += "4,"
                    If optNFCCancelado.Checked = True Then NFCStatus += "E,"
                    If optNFCXMLCancelamento.Checked = True Then NFCStatus += "C,"


                    ConnectionString = ConnectionStringCENTRALIZADOR
                    SQLString = "EXEC PrTORROREXDivergNFC"
                    SQLString += " @TipoRelatorio = '3',"
                    If optNFCQuebraSeq.Checked = True Then
                        SQLString += " @Funcao = 'F' ,"
                    Else
                        SQLString += " @Funcao = 'S' ,"
                    End If
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",") + Space(1)
                    SQLString += " @Ano = " & Val(Ano) & "," & Space(1)
                    SQLString += " @Mes = " & Val(Mes) & Space(1)

                    If optNFCQuebraSeq.Checked = False Then
                        If NFCStatus.Length = 0 Then
                            MsgBox("Selecione Pelo Menos Um Status para o Processamento!", MsgBoxStyle.Exclamation, "MENSAGEM")
                            Exit Sub
                        End If
                        SQLString += ", @Status = " & Funcoes.aspas(Mid(NFCStatus, 1, NFCStatus.Length - 1))
                    End If

                    If txtAte.Text.Trim.Length > 0 Then
                        SQLString += (", @DataInicio = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(txtDe.Text.Trim)) & Space(1))
                        SQLString += (", @DataFinal = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(txtAte.Text.Trim)) & Space(1))
                    End If

                    If optNCFImportado.Checked = True And optNFCNaoImportado.Checked = True Or optNCFImportado.Checked = False And optNFCNaoImportado.Checked = False Then
                        SQLString += ", @StatusSPED = 'T'"
                    ElseIf optNCFImportado.Checked Then
                        SQLString += ", @StatusSPED = 'I'"
                    ElseIf optNFCNaoImportado.Checked Then
                        SQLString += ", @StatusSPED = 'N'"
                    End If

                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If
                    If Val(Me.txtSerieNFC.Text) <> 0 Then
                        SQLString += ", @SerieNFC = " & Val(Me.txtSerieNFC.Text)
                    End If

                ElseIf btnNFC_EscrituracaoVsCadastro.Checked = True Then
                    SQLString = "EXEC PrTORROREXDivergNFC "
                    SQLString += " @TipoRelatorio = '1',"
                    SQLString += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQLString += " @Ano = " & Val(Ano) & ","
                    SQLString += " @Mes = " & Val(Mes) & ","

                    If txtAte.Text.Trim.Length > 0 Then
                        SQLString += (" @DataInicio = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(txtDe.Text.Trim)) & ",")
                        SQLString += (" @DataFinal = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & Val(Me.txtAte.Text.Trim)) & ",")
                    End If

                    SQLString += " @COD_MOD = " & Funcoes.aspas(COD_MOD) & ","
                    SQLString += " @UF = " & Funcoes.aspas(UF)
                    SQLString += " , @Status = " & Funcoes.aspas("C")

                    If Val(Me.txtNroNF.Text) <> 0 Then
                        SQLString += ", @NUM_DOC = " & Val(Me.txtNroNF.Text)
                    End If

                    If Me.txtAliqICMSXML.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_ALIQ_ICMS =" & Funcoes.SQLDecimal(Me.txtAliqICMSXML.Text)
                    End If
                    If Me.txtCSTCAD.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_CST_ICMS =" & Funcoes.aspas(Me.txtCSTCAD.Text)
                    End If
                    If Me.txtProdutoFiltro.Text.Trim.Length <> 0 Then
                        SQLString += ", @C170_COD_ITEM =" & Funcoes.aspas(Me.txtProdutoFiltro.Text)
                    End If
                    If Val(Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)) > 0 Then
                        SQLString += ", @DiferencasIgnorar = " & Funcoes.SQLDecimal(Me.txtDiferencasIgnorar.Text)
                    End If
                    If Me.txtSerieNFC.Text.Length > 0 Then
                        SQLString += ", @SerieNFC = " & Funcoes.aspas(Me.txtSerieNFC.Text)
                    End If
                    If Me.txtChaveAcessoNFC.Text.Length > 0 Then
                        SQLString += ", @ChaveAcessoNFC = " & Funcoes.aspas(Me.txtChaveAcessoNFC.Text)
                    End If

                ElseIf mnuNFCInutilizadas.Checked = True Then
                    Dim DataInicio As String = txtDe.Text & "-" & dtpCompetencia.Value.Month & "-" & dtpCompetencia.Value.Year
                    Dim DataFinal As String = txtAte.Text & "-" & dtpCompetencia.Value.Month & "-" & dtpCompetencia.Value.Year

                    SQLString = "EXEC PrTORROREXDivergNFC "
                    SQLString += " @TipoRelatorio = '6',"
                    SQLString += " @CaixaEntrada = " & Funcoes.aspas(CaixaEntrada) & ","
                    SQLString += " @Ano = " & Mid(dtpCompetencia.Value, 7, 4) & ","
                    SQLString += " @Mes = " & Mid(dtpCompetencia.Value, 4, 2) & ","
                    SQLString += " @DataInicio = " & Funcoes.SQLDate(DataInicio, "S", "date") & ","
                    SQLString += " @DataFinal = " & Funcoes.SQLDate(DataFinal, "S", "date")

                ElseIf btnMapaResumo.Checked = True Then

                    ConnectionString = ConnectionStringSPED
                    If DB.State = ConnectionState.Closed Then DB.Open()
                    SQLString = "exec" & Space(1) & " PrRFDNFCMapa "
                    SQLString += (" @Funcao = 'C'" & ",")
                    SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
                    SQLString += " @DataInicial = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtDe.Text.Trim, 1)) & ","
                    SQLString += " @DataFinal = " & Funcoes.aspas(Val(Ano) & "-" & Val(Mes) & "-" & DiaCompetencia(txtAte.Text.Trim, Date.DaysInMonth(Me.dtpCompetencia.Value.Year, Me.dtpCompetencia.Value.Month))) & ","
                    SQLString += " @UsuarioLogin = " & Funcoes.aspas(MySettingsUsuarioLogin)
                    cmd.CommandTimeout = 0
                    cmd.CommandText = SQLString
                    Dim dtbMapaResumo As New DataSet
                    Dim daMapaResumo As New OleDb.OleDbDataAdapter
                    daMapaResumo.SelectCommand = cmd
                    daMapaResumo.Fill(dtbMapaResumo)
                    MapaResumoNFC(dtbMapaResumo, Ano, Mes, CaixaEntrada, NomeCaixaEntrada, CaixaEntradaIE, CaixaEntradaEndereco, RegimeEspecialICMS2)

                    If DB.State = ConnectionState.Open Then DB.Close()

                End If
            End If

            If btnRelAuxFaturamentoSAT_Novo.Checked = False _
                And btnRelAuxFaturamentoSAT_Novo_Totais.Checked = False _
                And btnMapaResumo.Checked = False Then
                PopularGrid(SQLString, ConnectionString)
            End If

        End If

        If CredOutorgado = "S" Then
            If MsgBox("Deseja imprimir o relatório sintético ?", MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
                CredOutorgadoSintetico = True
            Else
                CredOutorgadoSintetico = False
            End If

            ConnectionString = ConnectionStringSPED
            SQLString = ""
            If IndAtiv = "1" Or IndAtiv = "2" Then
                If cmbTipoDocumento.Text.Trim = "Entrada" Then

                    SQLString = "  CREATE TABLE #t (" & Space(1) & Chr(13)
                    SQLString += " DT_DOC smalldatetime," & Space(1) & Chr(13)
                    SQLString += " DT_E_S smalldatetime," & Space(1) & Chr(13)
                    SQLString += " NUM_DOC int," & Space(1) & Chr(13)
                    SQLString += " COD_PART char(14)," & Space(1) & Chr(13)
                    SQLString += " RazaoSocial varchar(255)," & Space(1) & Chr(13)
                    SQLString += " Atividade char(1)," & Space(1) & Chr(13)
                    SQLString += " COD_MOD char(2)," & Space(1) & Chr(13)
                    SQLString += " COD_ITEM varchar(60)," & Space(1) & Chr(13)
                    SQLString += " Descricao varchar(100)," & Space(1) & Chr(13)
                    SQLString += " CFOP char(4)," & Space(1) & Chr(13)
                    SQLString += " XML_CST_ICMS char(3)," & Space(1) & Chr(13)
                    SQLString += " VL_ITEM decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " XML_VL_BC_ICMS decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " XML_ALIQ_ICMS decimal(12,2), " & Space(1) & Chr(13)
                    SQLString += " XML_ALIQ_REDUC decimal(12,2), " & Space(1) & Chr(13)
                    SQLString += " XML_VL_ICMS decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " VL_DOC decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " CST_ICMS char(3)," & Space(1) & Chr(13)
                    SQLString += " VL_BC_ICMS decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " ALIQ_ICMS decimal(12,2), " & Space(1) & Chr(13)
                    SQLString += " VL_ICMS decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " Diferenca decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " COD_NCM char(60))" & Space(1) & Chr(13)

                    SQLString += "Select s.Produto, CreditoOutorgado , p.Descricao" & Space(1) & Chr(13)
                    SQLString += " into #ProdutosSefaz " & Space(1) & Chr(13)
                    SQLString += " from ProdutosSefaz s (NOLOCK), Produtos p (NOLOCK)" & Space(1) & Chr(13)
                    SQLString += " Where s.Produto = p.Produto " & Space(1) & Chr(13)
                    SQLString += " and s.cnpjcpfMandatorio = p.cnpjcpfMandatorio" & Space(1) & Chr(13)
                    SQLString += " and UF = " & Funcoes.aspas(UF) & Space(1) & Chr(13)
                    SQLString += " and s.cnpjcpfMandatorio = '99999999999999'" & Space(1) & Chr(13)
                    SQLString += " and s.CreditoOutorgado	> 0 " & Space(1) & Chr(13)
                    SQLString += " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & Chr(13)
                    SQLString += Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & Chr(13)
                    SQLString += " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between VigenciaInicio and VigenciaFinal" & Space(1) & Chr(13)
                    SQLString += " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & Chr(13)

                    SQLString += "INSERT #t (" & Space(1) & Chr(13)
                    SQLString += "DT_DOC," & Space(1) & Chr(13)
                    SQLString += "DT_E_S," & Space(1) & Chr(13)
                    SQLString += "NUM_DOC," & Space(1) & Chr(13)
                    SQLString += "COD_PART," & Space(1) & Chr(13)
                    SQLString += "RazaoSocial," & Space(1) & Chr(13)
                    SQLString += "COD_MOD," & Space(1) & Chr(13)
                    SQLString += "COD_ITEM," & Space(1) & Chr(13)
                    SQLString += "Descricao," & Space(1) & Chr(13)
                    SQLString += "CFOP," & Space(1) & Chr(13)
                    SQLString += "XML_CST_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ITEM," & Space(1) & Chr(13)
                    SQLString += "XML_VL_BC_ICMS," & Space(1) & Chr(13)
                    SQLString += "XML_ALIQ_ICMS," & Space(1) & Chr(13)
                    SQLString += "XML_ALIQ_REDUC," & Space(1) & Chr(13)
                    SQLString += "XML_VL_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_DOC," & Space(1) & Chr(13)
                    SQLString += "CST_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_BC_ICMS," & Space(1) & Chr(13)
                    SQLString += "ALIQ_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ICMS," & Space(1) & Chr(13)
                    SQLString += "Diferenca," & Space(1) & Chr(13)
                    SQLString += "COD_NCM)" & Space(1) & Chr(13)

                    SQLString += "SELECT" & Space(1) & Chr(13)
                    SQLString += "DT_DOC," & Space(1) & Chr(13)
                    SQLString += "DT_E_S," & Space(1) & Chr(13)
                    SQLString += "b.NUM_DOC," & Space(1) & Chr(13)
                    SQLString += "b.COD_PART," & Space(1) & Chr(13)
                    SQLString += "b.R150_PART_NOME," & Space(1) & Chr(13)
                    SQLString += "b.COD_MOD," & Space(1) & Chr(13)
                    SQLString += "C170_COD_ITEM," & Space(1) & Chr(13)
                    SQLString += "C170_DESCR_COMPL = s.Descricao," & Space(1) & Chr(13)
                    SQLString += "C170_CFOP," & Space(1) & Chr(13)
                    SQLString += "XMLCST_ICMS," & Space(1) & Chr(13)
                    SQLString += "C170_VL_ITEM," & Space(1) & Chr(13)
                    SQLString += "i.ValorBaseICMS," & Space(1) & Chr(13)
                    SQLString += "i.ICMS," & Space(1) & Chr(13)
                    SQLString += "i.ReducaoBaseICMS," & Space(1) & Chr(13)
                    SQLString += "i.ValorICMS," & Space(1) & Chr(13)
                    SQLString += "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & Chr(13)
                    SQLString += "C170_CST_ICMS," & Space(1) & Chr(13)
                    SQLString += "C170_VL_BC_ICMS, " & Space(1) & Chr(13)
                    SQLString += "C170_ALIQ_ICMS ," & Space(1) & Chr(13)
                    SQLString += "C170_VL_ICMS ," & Space(1) & Chr(13)

                    SQLString += "Diferenca = convert(decimal(12,2),0), " & Space(1) & Chr(13)
                    SQLString += "COD_NCM = R200_COD_NCM " & Space(1) & Chr(13)
                    SQLString += " FROM Buffer_C100 b WITH (NOLOCK) , #ProdutosSefaz s ,TORROREXNota1 n WITH (NOLOCK), TORROREXNota1Item i WITH (NOLOCK),Participante p WITH (NOLOCK)" & Space(1) & Chr(13)
                    SQLString += " Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & Chr(13)
                    SQLString += " and b.Mes =" & Funcoes.aspas(Mes) & Space(1) & Chr(13)
                    SQLString += " and b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & Chr(13)
                    SQLString += " and b.CaixaEntrada = n.CaixaEntrada " & Space(1) & Chr(13)
                    SQLString += " and b.IND_OPER =  '0'" & Space(1) & Chr(13)
                    SQLString += " AND b.Status = 'C' " & Space(1) & Chr(13)
                    SQLString += " and n.CNPJCPFEmitente =  p.cnpjcpf" & Space(1) & Chr(13)
                    SQLString += " and b.C170_COD_ITEM = s.Produto" & Space(1) & Chr(13)
                    SQLString += " AND n.Numero	= i.Numero" & Space(1) & Chr(13)
                    SQLString += " and n.Serie		= i.Serie " & Space(1) & Chr(13)
                    SQLString += " and n.CaixaEntrada = i.CaixaEntrada" & Space(1) & Chr(13)
                    SQLString += " and n.CNPJCPFEmitente = i.CNPJCPFEmitente " & Space(1) & Chr(13)
                    SQLString += " and b.CHV_NFE = n.ChaveAcessoNFE" & Space(1) & Chr(13)
                    SQLString += " and b.C170_NUM_ITEM = i.Sequencial " & Space(1) & Chr(13)
                    SQLString += " AND b.C170_CFOP <> '1403'" & Space(1) & Chr(13)
                    SQLString += " AND DT_E_S between " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & Chr(13)
                    SQLString += " AND  COD_SIT NOT IN ('02', '03')"


                    SQLString += " Update #t" & Space(1) & Chr(13)
                    SQLString += " Set Diferenca = XML_VL_ICMS - VL_ICMS  " & Space(1) & Chr(13)

                    SQLString += " Update #t" & Space(1) & Chr(13)
                    SQLString += " Set Atividade = Ativ39ICMS " & Space(1) & Chr(13)
                    SQLString += " From Participante " & Space(1) & Chr(13)
                    SQLString += " Where COD_PART = cnpjcpf" & Space(1) & Chr(13)

                    If CredOutorgadoSintetico = True Then
                        SQLString += "SELECT "
                        SQLString += " COD_MOD," & Space(1) & Chr(13)
                        SQLString += " COD_ITEM," & Space(1) & Chr(13)
                        SQLString += " Descricao," & Space(1) & Chr(13)
                        SQLString += " CFOP," & Space(1) & Chr(13)
                        SQLString += " COD_NCM," & Space(1) & Chr(13)
                        SQLString += " SUM(VL_DOC) VL_DOC," & Space(1) & Chr(13)
                        SQLString += " XML_CST_ICMS," & Space(1) & Chr(13)
                        SQLString += " SUM(XML_VL_BC_ICMS) XML_VL_BC_ICMS," & Space(1) & Chr(13)
                        SQLString += " XML_ALIQ_ICMS," & Space(1) & Chr(13)
                        SQLString += " SUM(XML_VL_ICMS) XML_VL_ICMS," & Space(1) & Chr(13)
                        SQLString += " CST_ICMS, " & Space(1) & Chr(13)
                        SQLString += " SUM(VL_BC_ICMS) VL_BC_ICMS," & Space(1) & Chr(13)
                        SQLString += " ALIQ_ICMS, " & Space(1) & Chr(13)
                        SQLString += " SUM(VL_ICMS) VL_ICMS," & Space(1) & Chr(13)
                        SQLString += " SUM(Diferenca) Diferenca" & Space(1) & Chr(13)
                        SQLString += "  FROM #t GROUP  BY COD_ITEM, CFOP, COD_NCM, COD_MOD, Descricao, XML_CST_ICMS, CST_ICMS, XML_ALIQ_ICMS, ALIQ_ICMS" & Space(1) & Chr(13)
                    Else
                        SQLString += "SELECT * FROM #t "
                        If Not (txtNroNF.Text.Length = 0) Then
                            SQLString += " WHERE NUM_DOC = " & Funcoes.aspas(txtNroNF.Text)
                        End If
                        SQLString += " ORDER BY DT_E_S, COD_ITEM" & Space(1) & Chr(13)
                    End If

                ElseIf cmbTipoDocumento.Text.Trim = "Saída" Then

                    SQLString = "  CREATE TABLE #t (" & Space(1) & Chr(13)
                    SQLString += " DT_DOC smalldatetime," & Space(1) & Chr(13)
                    SQLString += " NR_SAT char(20)," & Space(1) & Chr(13)
                    SQLString += " NUM_DOC int," & Space(1) & Chr(13)
                    SQLString += " COD_MOD char(2)," & Space(1) & Chr(13)
                    SQLString += " COD_ITEM varchar(60)," & Space(1) & Chr(13)
                    SQLString += " Descricao varchar(100)," & Space(1) & Chr(13)
                    SQLString += " CFOP char(4)," & Space(1) & Chr(13)
                    SQLString += " CST_ICMS char(3)," & Space(1) & Chr(13)
                    SQLString += " VL_ITEM decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " VL_BC_ICMS decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " ALIQ_ICMS decimal(12,2), " & Space(1) & Chr(13)
                    SQLString += " VL_ICMS decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " VL_DOC decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " VL_BC_ICMS_CADPROD decimal(12,2), " & Space(1) & Chr(13)
                    SQLString += " Aliq decimal(5,2)," & Space(1) & Chr(13)
                    SQLString += " ValorEstorno decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " XML_ReducaoBaseICMS decimal(12,2)," & Space(1) & Chr(13)
                    SQLString += " COD_NCM char(60))" & Space(1) & Chr(13)

                    SQLString += "Select s.Produto, CreditoOutorgado, p.Descricao " & Space(1) & Chr(13)
                    SQLString += " into #ProdutosSefaz " & Space(1) & Chr(13)
                    SQLString += " from ProdutosSefaz s (NOLOCK) , Produtos p (NOLOCK)" & Space(1) & Chr(13)
                    SQLString += " Where s.Produto = p.Produto" & Space(1) & Chr(13)
                    SQLString += " and s.cnpjcpfMandatorio = p.cnpjcpfMandatorio " & Space(1) & Chr(13)
                    SQLString += " and UF = " & Funcoes.aspas(UF) & Space(1) & Chr(13)
                    SQLString += " and s.cnpjcpfMandatorio = '99999999999999'" & Space(1) & Chr(13)
                    SQLString += " and s.CreditoOutorgado	> 0 " & Space(1) & Chr(13)
                    SQLString += " and s.ArtigoCreditoOutorgado = '22'" & Space(1) & Chr(13)
                    SQLString += Funcoes.AjustaAtividade(IndAtiv, "s") & Space(1) & Chr(13)
                    SQLString += " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between VigenciaInicio and VigenciaFinal" & Space(1) & Chr(13)
                    SQLString += " and " & Funcoes.SQLDate("01/" & Mes & "/" & Ano, "S", "") & " between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & Chr(13)

                    SQLString += "INSERT #t (" & Space(1) & Chr(13)
                    SQLString += "DT_DOC," & Space(1) & Chr(13)
                    SQLString += "NR_SAT," & Space(1) & Chr(13)
                    SQLString += "NUM_DOC," & Space(1) & Chr(13)
                    SQLString += "COD_MOD," & Space(1) & Chr(13)
                    SQLString += "COD_ITEM," & Space(1) & Chr(13)
                    SQLString += "Descricao," & Space(1) & Chr(13)
                    SQLString += "CFOP," & Space(1) & Chr(13)
                    SQLString += "CST_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ITEM," & Space(1) & Chr(13)
                    SQLString += "VL_BC_ICMS," & Space(1) & Chr(13)
                    SQLString += "ALIQ_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_DOC," & Space(1) & Chr(13)
                    SQLString += "VL_BC_ICMS_CADPROD," & Space(1) & Chr(13)
                    SQLString += "Aliq," & Space(1) & Chr(13)
                    SQLString += "ValorEstorno," & Space(1) & Chr(13)
                    SQLString += "XML_ReducaoBaseICMS," & Space(1) & Chr(13)
                    SQLString += "COD_NCM)" & Space(1) & Chr(13)

                    SQLString += "SELECT" & Space(1) & Chr(13)
                    SQLString += "DT_DOC," & Space(1) & Chr(13)
                    SQLString += "''," & Space(1) & Chr(13)
                    SQLString += "b.NUM_DOC," & Space(1) & Chr(13)
                    SQLString += "b.COD_MOD," & Space(1) & Chr(13)
                    SQLString += "C170_COD_ITEM," & Space(1) & Chr(13)
                    SQLString += "C170_DESCR_COMPL," & Space(1) & Chr(13)
                    SQLString += "XML_CFOPItem," & Space(1) & Chr(13)
                    SQLString += "C170_CST_ICMS," & Space(1) & Chr(13)
                    SQLString += "C170_VL_ITEM," & Space(1) & Chr(13)
                    SQLString += "C170_VL_BC_ICMS," & Space(1) & Chr(13)
                    SQLString += "C170_ALIQ_ICMS," & Space(1) & Chr(13)
                    SQLString += "C170_VL_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_DOC = (isnull(b.C170_VL_ITEM,0) - isnull(b.vICMSDeson,0) -isnull(b.C170_VL_DESC,0) + isnull(b.C170_VL_FRT,0) + isnull(b.C170_VL_SEG,0) + isnull(b.C170_VL_OUT_DA,0) + isnull(b.C170_ValorII,0) +  isnull(b.C170_VL_ICMS_ST,0) + isnull(b.VL_ICMS_ST_FCP,0) + isnull(b.C170_VL_IPI_DEVOL,0) + isnull(b.C170_VL_IPI,0))," & Space(1) & Chr(13)
                    SQLString += "VL_BC_ICMS_CADPROD = (isnull(C170_VL_ITEM,0) - isnull(C170_VL_DESC,0) + isnull(C170_VL_FRT,0) + isnull(C170_VL_OUT_DA,0)), " & Space(1) & Chr(13)
                    SQLString += "Aliquota = convert(decimal(12,2),0)," & Space(1) & Chr(13)

                    SQLString += "VL_ICMS = convert(decimal(12,2),0)," & Space(1) & Chr(13)
                    SQLString += "XML_ReducaoBaseICMS," & Space(1) & Chr(13)
                    SQLString += "R200_COD_NCM" & Space(1) & Chr(13)
                    SQLString += "FROM Buffer_C100 b (NOLOCK) " & Space(1) & Chr(13)
                    SQLString += "INNER JOIN #ProdutosSefaz s on b.C170_COD_ITEM = s.Produto "
                    SQLString += "Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & Chr(13)
                    SQLString += "AND b.Mes =" & Funcoes.aspas(Mes) & Space(1) & Chr(13)
                    SQLString += "AND b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & Chr(13)
                    SQLString += "AND b.Status = 'C' " & Space(1) & Chr(13)
                    SQLString += "AND b.Ind_Oper = '1'" & Space(1) & Chr(13)
                    SQLString += "AND b.C170_CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & Chr(13)
                    SQLString += "AND DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & Chr(13)
                    SQLString += "AND COD_SIT NOT IN ('02', '03', '04', '05')" & Space(1) & Chr(13)

                    SQLString += "INSERT #t (" & Space(1) & Chr(13)
                    SQLString += "DT_DOC," & Space(1) & Chr(13)
                    SQLString += "NR_SAT," & Space(1) & Chr(13)
                    SQLString += "NUM_DOC," & Space(1) & Chr(13)
                    SQLString += "COD_MOD," & Space(1) & Chr(13)
                    SQLString += "COD_ITEM," & Space(1) & Chr(13)
                    SQLString += "Descricao," & Space(1) & Chr(13)
                    SQLString += "CFOP," & Space(1) & Chr(13)
                    SQLString += "CST_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ITEM," & Space(1) & Chr(13)
                    SQLString += "VL_BC_ICMS," & Space(1) & Chr(13)
                    SQLString += "ALIQ_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_DOC," & Space(1) & Chr(13)
                    SQLString += "VL_BC_ICMS_CADPROD," & Space(1) & Chr(13)
                    SQLString += "Aliq," & Space(1) & Chr(13)
                    SQLString += "ValorEstorno," & Space(1) & Chr(13)
                    SQLString += "XML_ReducaoBaseICMS," & Space(1) & Chr(13)
                    SQLString += "COD_NCM)" & Space(1) & Chr(13)

                    SQLString += "SELECT" & Space(1) & Chr(13)
                    SQLString += "DT_DOC," & Space(1) & Chr(13)
                    SQLString += "b.NR_SAT," & Space(1) & Chr(13)
                    SQLString += "b.NUM_CFE," & Space(1) & Chr(13)
                    SQLString += "'59'," & Space(1) & Chr(13)
                    SQLString += "COD_ITEM," & Space(1) & Chr(13)
                    SQLString += "b.Descricao," & Space(1) & Chr(13)
                    SQLString += "CFOP," & Space(1) & Chr(13)
                    SQLString += "CST_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ITEM," & Space(1) & Chr(13)
                    SQLString += "VL_BC_ICMS," & Space(1) & Chr(13)
                    SQLString += "ALIQ_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ICMS," & Space(1) & Chr(13)
                    SQLString += "VL_ITEM = isnull(VL_ITEM,0) - isnull(VL_DESC,0)," & Space(1) & Chr(13)
                    SQLString += "VL_BC_ICMS_CADPROD = isnull(VL_ITEM,0) - isnull(VL_DESC,0)," & Space(1) & Chr(13)
                    SQLString += "Aliquota = convert(decimal(12,2),0)," & Space(1) & Chr(13)
                    SQLString += "VL_ICMS = convert(decimal(12,2),0)," & Space(1) & Chr(13)
                    SQLString += "0," & Space(1) & Chr(13)
                    SQLString += "NCM" & Space(1) & Chr(13)
                    SQLString += "FROM Buffer_C800 b (NOLOCK) " & Space(1) & Chr(13)
                    SQLString += "INNER JOIN #ProdutosSefaz s on b.COD_ITEM = s.Produto "
                    SQLString += "Where b.Ano =" & Funcoes.aspas(Ano) & Space(1) & Chr(13)
                    SQLString += "AND b.Mes =" & Funcoes.aspas(Mes) & Space(1) & Chr(13)
                    SQLString += "AND b.CaixaEntrada =" & Funcoes.aspas(CaixaEntrada) & Space(1) & Chr(13)
                    SQLString += "AND b.Status = 'C' " & Space(1) & Chr(13)
                    SQLString += "AND b.CFOP in ('5101','5102','5105','5106','5109','5114','5152','5401','5405','5910','5922')" & Space(1) & Chr(13)
                    SQLString += "AND DT_DOC BETWEEN " & Funcoes.SQLDate(txtDe.Text & "/" & Mes & "/" & Ano, "S", "") & " AND " & Funcoes.SQLDate(txtAte.Text & "/" & Mes & "/" & Ano, "S", "") & Space(1) & Chr(13) & Chr(13)
                    SQLString += "AND COD_SIT <> '02' " & Space(1) & Chr(13)

                    SQLString += " Update #t" & Space(1) & Chr(13)
                    SQLString += " Set Descricao=  #ProdutosSefaz.Descricao," & Space(1) & Chr(13)
                    SQLString += " Aliq = CreditoOutorgado," & Space(1) & Chr(13)
                    SQLString += " ValorEstorno =  VL_BC_ICMS_CADPROD * (CreditoOutorgado/100) " & Space(1) & Chr(13)
                    SQLString += " From #ProdutosSefaz " & Space(1) & Chr(13)
                    SQLString += " Where #t.COD_ITEM = Produto " & Space(1) & Chr(13)
                    SQLString += " and DT_DOC between " & Funcoes.SQLDate(VigenciaInicialCreditoOutorgado, "S", "") & " and " & Funcoes.SQLDate(VigenciaFinalCreditoOutorgado, "S", "") & Space(1) & Chr(13)

                    If CredOutorgadoSintetico = True Then
                        SQLString += "SELECT "
                        SQLString += " COD_MOD," & Space(1) & Chr(13)
                        SQLString += " COD_ITEM," & Space(1) & Chr(13)
                        SQLString += " Descricao," & Space(1) & Chr(13)
                        SQLString += " CFOP," & Space(1) & Chr(13)
                        SQLString += " COD_NCM," & Space(1) & Chr(13)
                        SQLString += " CST_ICMS," & Space(1) & Chr(13)
                        SQLString += " SUM(VL_BC_ICMS) VL_BC_ICMS," & Space(1) & Chr(13)
                        SQLString += " ALIQ_ICMS, " & Space(1) & Chr(13)
                        SQLString += " SUM(VL_ICMS) VL_ICMS," & Space(1) & Chr(13)
                        SQLString += " SUM(VL_DOC) VL_DOC," & Space(1) & Chr(13)
                        SQLString += " XML_ReducaoBaseICMS, " & Space(1) & Chr(13)
                        SQLString += " SUM(VL_BC_ICMS_CADPROD) VL_BC_ICMS_CADPROD," & Space(1) & Chr(13)
                        SQLString += " Aliq," & Space(1) & Chr(13)
                        SQLString += " SUM(ValorEstorno) ValorEstorno" & Space(1) & Chr(13)
                        SQLString += " FROM #t GROUP  BY COD_ITEM, CFOP, COD_NCM, COD_MOD, Descricao, CST_ICMS, ALIQ_ICMS, Aliq, XML_ReducaoBaseICMS" & Space(1) & Chr(13)
                    Else
                        SQLString += "SELECT * FROM #t "
                        If Not (txtNroNF.Text.Length = 0) Then
                            SQLString += " WHERE NUM_DOC = " & Funcoes.aspas(txtNroNF.Text)
                        End If
                        SQLString += " ORDER BY DT_DOC, COD_ITEM" & Space(1) & Chr(13)
                    End If

                End If

            End If

            PopularGrid(SQLString, ConnectionString)

        End If

QuebraSeq:

        If btnQuebraSeqSPED.Checked = True Then

            If txtAte.Text.Trim.Length = 0 Then
                MsgBox("Informe a data Final", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If
            ConnectionString = ConnectionStringSPED
            SQLString = "exec" & Space(1) & " PrRFDSATMapa "
            SQLString += (" @Funcao = 'F'" & ",")
            SQLString += (" @CaixaEntrada = " + Funcoes.aspas(CaixaEntrada) + ",")
            SQLString += (" @DataInicial = " + Funcoes.SQLDate(txtDe.Text.Trim & "/" & dtpCompetencia.Text.Trim, "S", "smalldatetime") & ",")
            SQLString += (" @DataFinal = " + Funcoes.SQLDate(txtAte.Text.Trim & "/" & dtpCompetencia.Text.Trim, "S", "smalldatetime"))
            PopularGrid(SQLString, ConnectionString)

        End If

        Me.btnReprocessarTicket.Enabled = False

        If btnComplementarCIAP.Checked Or _
            btnNFsVendasCarne.Checked Or _
            btnNFsLimiteCredito.Checked Or _
            mnuTipoItem.Checked Or _
            btnGFE_ICMSSTNaoCalculados.Checked = True Or _
             btnGFE_ValEntCompl.Checked = True Or _
             btnGFE_ValEntSimpl.Checked = True Or _
             btnRelGnre.Checked = True Or _
            btnEmissaoPropria.Checked = True Or _
            btnDevolucaoSimplesNacional.Checked = True Or _
            btnNFsRecebidasdoGrupoDormenia.Checked = True Or _
            btnGFE_NFeSaiSimpl.Checked = True Or _
             btnGFE_NFeSaiCompl.Checked = True Or _
             btnConsultaNFEEventosSaidas.Checked = True Or _
             btnConsultaNFEEventosSaidas.Checked = True Or _
             btnNotasEmitidasSaidas.Checked = True And btnNFsRecebidasdoGrupoDormenia.Checked = False Or _
             btnNFC_EmissaoPropria.Checked = True Or _
             btnNFC_EscrituracaoVsCadastro.Checked = True Or _
             btnDivergenciaECF.Checked = True Or _
             btnSAT_EmissaoPropria.Checked = True Or _
             btnSAT_EscrituracaoVsCadastro.Checked = True Or _
             mnuNotasVendaPJ.Checked = True Or _
             btnCreditoSimplesNacional.Checked = True Or _
             btnDivergFatorConvxFatorXML.Checked = True Or _
             btnNFEEntradasInsumoCreditosICMS.Checked = True Then
            Me.btnHelp.Enabled = True
            Me.btnHelp.Visible = True
        Else
            Me.btnHelp.Enabled = False
            Me.btnHelp.Visible = False
        End If
        btnImprimir.Enabled = True

    End Sub

End Class
