Imports RaldaTor
Imports System.Data.SqlClient

Partial Public Class frmTORROREXDivergenciasICMSAjustes
    Inherits Form

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (E111/E113)"
        btnGerarEstornoE113.Enabled = False

        btnImprimir.Enabled = False

        dtg.Height = 551

        dtg2.Visible = False

        If (RegimeTributario = "S") Then
            btnInterestaduaisUso3_4.Checked = True
            btnInterestaduaisUso3_4_7_A.Checked = True
            btnSomenteDivergenciaEstorno.Checked = False
        End If

        txtAte_Leave_LostFocus(sender, e)

        Application.DoEvents()

        If (VL_PADRAO_DIVERGENCIA.Trim() <> "") Then
            txtDiferencasIgnorar.Text = VL_PADRAO_DIVERGENCIA
            txtDiferencasIgnorar.Enabled = False
        End If


        Dim AnoToSearch As String
        Dim MesToSearch As String

        MesToSearch = Format(dtpCompetencia.Value.Month, "00")
        AnoToSearch = Format(dtpCompetencia.Value.Year, "0000")


        If (cmbTipoDocumento.Text.Contains("ECF") = False) Then
            If (btnSomenteDivergenciaEstorno.Checked = False And btnNfeDevolucaoICMSST_EmissaoPropria.Checked = False And btnTipoItem278.Checked = False And btnInterestaduaisUso3_4.Checked = False And btnRelFCPRJ.Checked = False And btnDevolucao.Checked = False And btnGFE_ICMSSTvsXML.Checked = False And btnNFSaidasMateriaPrima.Checked = False And btnInterestaduaisUso3_4_7_A.Checked = False And btn_FECP.Checked = False And btnRelFOTRJ.Checked = False) Then
                MsgBox("Nenhuma Opção de Divergência Selecionada!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
        End If

        If (COD_MOD.Trim.Length = 0 And cmbTipoDocumento.Text.Contains("ECF") = False) Then
            Exit Sub
        End If

        If (btnDevolucao.Checked) Then
            COD_AJ_APUR = COD_AJ_APUR_23
        ElseIf (btnTipoItem278.Checked) Then
            COD_AJ_APUR = "24"
        ElseIf (strOrigemTela = "21") Then
            COD_AJ_APUR = COD_AJ_APUR_21
        ElseIf (strOrigemTela = "22") Then
            COD_AJ_APUR = COD_AJ_APUR_22
        End If

        lblStatus.Text = "Opção Selecionada: " & PegaCaptionBotao.ToUpper

        Dim strSQL As String = ""
        Dim strConnection As String = ""

        If (cmbTipoDocumento.Text.Contains("Entrada")) Then

            If (btnGFE_ICMSSTvsXML.Checked = True) Then

                strConnection = ConnectionStringCENTRALIZADOR
                strSQL = MontaSelectGFE_ICMSST("btnGFE_ICMSSTvsXML")

            ElseIf (btnSomenteDivergenciaEstorno.Checked = True Or btnNFSaidasMateriaPrima.Checked Or btnRelFCPRJ.Checked) Then

                strConnection = ConnectionStringSPED


                If (FiltroConflitante()) Then
                    Exit Sub
                End If


                Dim CFOPLista() As String
                Dim cfop_ As String = ""
                Dim counterCFOP As Integer

                If txtCFOP.Text.Trim.Length <> 0 Then
                    txtCFOP.Text = txtCFOP.Text.Replace("""", "").Trim.Replace(".", "")
                    CFOPLista = txtCFOP.Text.Trim.Split(",")

                    If CFOPLista.Count = 1 Then
                        cfop_ = cfop_ & txtCFOP.Text.Trim
                    Else
                        Dim numeroCFOP As String = ""
                        For counterCFOP = 0 To CFOPLista.Count - 1
                            If Val(CFOPLista(counterCFOP).Trim()) <> 0 Then
                                cfop_ = cfop_ & CFOPLista(counterCFOP).Trim() & ","
                            End If
                        Next
                        If cfop_.Trim.Length <> 0 Then cfop_ = Mid(cfop_, 1, Len(cfop_) - 1)
                    End If
                End If

                Dim CFOPNaoLista() As String
                Dim CFOPnao_ As String = ""
                If txtCFOPNao.Text.Trim.Length <> 0 Then
                    txtCFOPNao.Text = txtCFOPNao.Text.Replace("""", "").Trim.Replace(".", "")
                    CFOPNaoLista = txtCFOPNao.Text.Trim.Split(",")
                    If CFOPNaoLista.Count = 1 Then
                        CFOPnao_ = CFOPnao_ & txtCFOPNao.Text.Trim
                    Else
                        Dim numeroCFOPNao As String = ""
                        For counterCFOP = 0 To CFOPNaoLista.Count - 1
                            If Val(CFOPNaoLista(counterCFOP).Trim()) <> 0 Then
                                CFOPnao_ = CFOPnao_ & CFOPNaoLista(counterCFOP).Trim() & ","
                            End If
                        Next
                        If CFOPnao_.Trim.Length <> 0 Then CFOPnao_ = Mid$(CFOPnao_, 1, Len(CFOPnao_) - 1)
                    End If
                End If

                lblStatus.Text = lblStatus.Text & " - Observação: Os Valores foram calculados com base nas regras definidas em Documento Específico"

                strSQL = "EXEC PrTORROREXDivergNFEEntrada"

                Dim Tipo As String = ""

                If btnSomenteDivergenciaEstorno.Checked = True Then
                    Tipo = "1"
                    strSQL = strSQL & "_1"
                ElseIf btnRelFCPRJ.Checked Then
                    Tipo = "G"
                    strSQL = strSQL & "_G"
                End If

                strSQL &= " @TipoRelatorio = " & aspas(Tipo) & ","
                strSQL &= " @CaixaEntrada = " & aspas(CaixaEntrada) & ","
                strSQL &= " @Ano = " & Val(AnoToSearch) & ","
                strSQL &= " @Mes = " & Val(MesToSearch) & ","
                strSQL &= " @COD_MOD = " & aspas(COD_MOD) & ","
                strSQL &= " @UF = " & aspas(UF)

                If (Tipo = "1" Or Tipo = "2") Then
                    strSQL &= ", @COD_AJ_APUR = " & aspas(COD_AJ_APUR)
                    strSQL &= ", @NaoInterUF = " & aspas(IIf(btnNaoInterUF.Checked = True, "S", "N"))
                ElseIf Tipo = "G" Then
                    strSQL &= ", @IND_EMIT = " & aspas(IND_OPER)
                End If

                If (Val(txtNroNF.Text) <> 0) Then
                    strSQL &= ", @NUM_DOC = " & Val(txtNroNF.Text)
                End If

                If (cfop_.Trim.Length <> 0) Then
                    strSQL &= ", @CFOPSim = " & aspas(cfop_)
                End If

                If (CFOPnao_.Trim.Length <> 0) Then
                    strSQL &= ", @CFOPNao = " & aspas(CFOPnao_)
                End If


                If (txtAliqICMSXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_ALIQ_ICMS =" & SQLDecimal(txtAliqICMSXML.Text)
                End If

                If (txtAliqICMSCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_ALIQ_ICMS_CADPROD =" & SQLDecimal(txtAliqICMSCAD.Text)
                End If

                If (txtCSTCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @CADPROD_CST_ICMS =" & aspas(txtCSTCAD.Text)
                End If

                If (txtCSTXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @XMLCST_ICMS =" & aspas(txtCSTXML.Text)
                End If

                If (txtProdutoFiltro.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_COD_ITEM =" & aspas(txtProdutoFiltro.Text)
                End If

                If (txtReducXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @XML_ReducaoBaseICMS =" & SQLDecimal(txtReducXML.Text)
                End If

                If (txtReducCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @CADPROD_ICMSReducOpeInt =" & SQLDecimal(txtReducCAD.Text)
                End If

                If (Val(SQLDecimal(txtDiferencasIgnorar.Text)) > 0) Then
                    strSQL &= ", @DiferencasIgnorar = " & SQLDecimal(txtDiferencasIgnorar.Text)
                End If

                strSQL &= " , @Status = " & aspas("C")

                If (btnSomenteDivergenciaEstorno.Checked = True) Then

                    If (OptDataDeEmissaoEstorno.Checked) Then
                        strSQL = strSQL & " , @DataUsadaParaBuscarImpostos  = 'DT_DOC'"
                    ElseIf (OptDataDeEntradaEstorno.Checked) Then
                        strSQL = strSQL & " , @DataUsadaParaBuscarImpostos  = 'DT_E_S'"
                    Else
                        MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.", MsgBoxStyle.Critical, "ATENÇÃO")
                        Exit Sub
                    End If
                End If

            ElseIf (btnNfeDevolucaoICMSST_EmissaoPropria.Checked) Then

                strConnection = ConnectionStringSPED

                strSQL = "EXEC PrTORROREXDivergNFEEntrada_O"

                strSQL &= " @TipoRelatorio = 'O',"
                strSQL &= " @CaixaEntrada = " & aspas(CaixaEntrada) & ","
                strSQL &= " @Ano = " & Val(AnoToSearch) & ","
                strSQL &= " @Mes = " & Val(MesToSearch) & ","
                strSQL &= " @COD_MOD = " & aspas(COD_MOD) & ","
                strSQL &= " @UF = " & aspas(UF)

                If (Val(txtNroNF.Text) <> 0) Then
                    strSQL &= ", @NUM_DOC = " & Val(txtNroNF.Text)
                End If

                If (txtProdutoFiltro.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_COD_ITEM =" & aspas(txtProdutoFiltro.Text)
                End If

                If (Val(SQLDecimal(txtDiferencasIgnorar.Text)) > 0) Then
                    strSQL &= ", @DiferencasIgnorar = " & SQLDecimal(txtDiferencasIgnorar.Text)
                End If

                strSQL &= " , @Status = " & aspas("C")

                If (OptICMSST_DataEmissao_EmissaoPropria.Checked) Then
                    strSQL = strSQL & " , @DataUsadaParaBuscarImpostos  = 'DT_DOC'"
                ElseIf (OptICMSST_DataEntrada_EmissaoPropria.Checked) Then
                    strSQL = strSQL & " , @DataUsadaParaBuscarImpostos  = 'DT_E_S'"
                Else
                    MsgBox("Escolha uma opção de uso de data para busca de impostos no menu do relatório escolhido.", MsgBoxStyle.Critical, "ATENÇÃO")
                    Exit Sub
                End If

                btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (E210)"
                btnGerarEstornoE113.Enabled = True

            ElseIf (btnInterestaduaisUso3_4.Checked) Then

                strConnection = ConnectionStringSPED

                Dim colunaResponsavel As String = "N"

                If (RegimeTributario = "S") Then
                    colunaResponsavel = "S"
                End If

                strSQL = PopulaGridInterestaduaisUso3_4(CaixaEntrada, AnoToSearch, MesToSearch, txtDe.Text.Trim, txtAte.Text.Trim, COD_MOD, COD_AJ_APUR, UF, txtNroNF.Text.Trim, colunaResponsavel)

            ElseIf (btnInterestaduaisUso3_4_7_A.Checked) Then

                strConnection = ConnectionStringSPED

                strSQL = MontaSQLInterestaduaisUso3_4_7_A(CaixaEntrada, AnoToSearch, MesToSearch, COD_MOD, UF, txtNroNF.Text.Trim)

            ElseIf (btn_FECP.Checked) Then

                strConnection = ConnectionStringSPED
                strSQL = "EXEC PrTORROREXDivergNFEEntrada_FECP"
                strSQL &= " @CaixaEntrada = " & aspas(CaixaEntrada) & ","
                strSQL &= " @Ano = " & Val(AnoToSearch) & ","
                strSQL &= " @Mes = " & Val(MesToSearch)

                btnGerarEstornoE113.Text = "Gerar Adicional Relativo ao FECP e operações e prestações Internas (E111)"
                btnGerarEstornoE113.Enabled = True

            End If


        ElseIf (cmbTipoDocumento.Text.Contains("Saída")) Then

            If (btnTipoItem278.Checked = True) Then ' Botão Item 3

                strConnection = ConnectionStringSPED

                strSQL = "EXEC PrTORROREXDivergNFESaida_3 "
                strSQL &= " @TipoRelatorio = '3',"
                strSQL &= " @CaixaEntrada = " & aspas(CaixaEntrada) & ","
                strSQL &= " @Ano = " & Val(AnoToSearch) & ","
                strSQL &= " @Mes = " & Val(MesToSearch) & ","
                strSQL &= " @COD_MOD = " & aspas(COD_MOD)

                If (Val(txtNroNF.Text) <> 0) Then
                    strSQL &= ", @NUM_DOC = " & Val(txtNroNF.Text)
                End If

                strSQL &= " , @Status = " & aspas("C")


            ElseIf (btnDevolucao.Checked Or btnRelFCPRJ.Checked) Then

                strSQL = "EXEC PrTORROREXDivergNFESaida"
                Dim Tipo As String = ""

                If (btnDevolucao.Checked = True) Then
                    Tipo = "7"
                    strSQL &= "_7_A "
                    GoTo A
                ElseIf (btnRelFCPRJ.Checked) Then
B:
                    Tipo = "G"
                    strSQL &= "_G "
A:
                End If

                strConnection = ConnectionStringSPED

                lblStatus.Text = lblStatus.Text & " - Observação: Considerados itens cuja CST no cadastro igual a 40 ou que C170_ALIQ_ICMS do XML maior que SaidaICMSAliqECF no cadastro (CFOPs 5202, 6202). SaidaVL_BC_ICMS_Calc = c.C170_VL_ITEM - c.C170_VL_DESC + c.C170_VL_FRT + c.C170_VL_SEG + c.C170_VL_OUT_DA"

                strSQL &= " @TipoRelatorio = " & aspas(Tipo) & ","

                If Tipo = "G" Then
                    strSQL = "EXEC PrTORROREXDivergNFEEntrada "
                    strSQL &= " @TipoRelatorio = " & aspas(Tipo) & ","
                    strSQL &= " @IND_EMIT = " & aspas(IND_OPER) & ","
                End If


                strSQL &= " @CaixaEntrada = " & aspas(CaixaEntrada) & ","
                strSQL &= " @Ano = " & Val(AnoToSearch) & ","
                strSQL &= " @Mes = " & Val(MesToSearch) & ","
                strSQL &= " @UF = " & aspas(UF)
                strSQL &= ", @COD_MOD = " & aspas(COD_MOD)
                strSQL &= ", @COD_AJ_APUR = " & aspas(COD_AJ_APUR)

                If (Val(txtNroNF.Text) <> 0) Then
                    strSQL &= ", @NUM_DOC = " & Val(txtNroNF.Text)
                End If


                If (Val(SQLDecimal(txtDiferencasIgnorar.Text)) > 0) Then
                    strSQL &= ", @DiferencasIgnorar = " & SQLDecimal(txtDiferencasIgnorar.Text)
                End If

                strSQL &= " , @Status = " & aspas("C")

            ElseIf (btnSomenteDivergenciaEstorno.Checked = True) Then

                strConnection = ConnectionStringSPED


                If (FiltroConflitante()) Then
                    Exit Sub
                End If


                Dim CFOPLista() As String
                Dim cfop_ As String = ""
                Dim counterCFOP As Integer

                If txtCFOP.Text.Trim.Length <> 0 Then
                    txtCFOP.Text = txtCFOP.Text.Replace("""", "").Trim.Replace(".", "")
                    CFOPLista = txtCFOP.Text.Trim.Split(",")

                    If CFOPLista.Count = 1 Then
                        cfop_ = cfop_ & txtCFOP.Text.Trim
                    Else
                        Dim numeroCFOP As String = ""
                        For counterCFOP = 0 To CFOPLista.Count - 1
                            If Val(CFOPLista(counterCFOP).Trim()) <> 0 Then
                                cfop_ = cfop_ & CFOPLista(counterCFOP).Trim() & ","
                            End If
                        Next
                        If cfop_.Trim.Length <> 0 Then cfop_ = Mid(cfop_, 1, Len(cfop_) - 1)
                    End If
                End If

                Dim CFOPNaoLista() As String
                Dim CFOPnao_ As String = ""
                If txtCFOPNao.Text.Trim.Length <> 0 Then
                    txtCFOPNao.Text = txtCFOPNao.Text.Replace("""", "").Trim.Replace(".", "")
                    CFOPNaoLista = txtCFOPNao.Text.Trim.Split(",")
                    If CFOPNaoLista.Count = 1 Then
                        CFOPnao_ = CFOPnao_ & txtCFOPNao.Text.Trim
                    Else
                        Dim numeroCFOPNao As String = ""
                        For counterCFOP = 0 To CFOPNaoLista.Count - 1
                            If Val(CFOPNaoLista(counterCFOP).Trim()) <> 0 Then
                                CFOPnao_ = CFOPnao_ & CFOPNaoLista(counterCFOP).Trim() & ","
                            End If
                        Next

                        If CFOPnao_.Trim.Length <> 0 Then CFOPnao_ = Mid$(CFOPnao_, 1, Len(CFOPnao_) - 1)
                    End If
                End If

                lblStatus.Text = lblStatus.Text & " - Observação: Os Valores foram calculados com base nas regras definidas em Documento Específico"

                strSQL = "EXEC PrTORROREXDivergNFESaida_1_2 "

                strSQL = strSQL & " @TipoRelatorio = " & aspas(IIf(btnSomenteDivergenciaEstorno.Checked = True, "1", "2")) & ","
                strSQL = strSQL & " @CaixaEntrada = " & aspas(CaixaEntrada) & ","
                strSQL &= " @Ano = " & Val(AnoToSearch) & ","
                strSQL &= " @Mes = " & Val(MesToSearch) & ","
                strSQL = strSQL & " @COD_MOD = " & aspas(COD_MOD) & ","
                strSQL = strSQL & " @UF = " & aspas(UF) & ","
                strSQL = strSQL & " @COD_AJ_APUR = " & aspas(COD_AJ_APUR)

                If (Val(txtNroNF.Text) <> 0) Then
                    strSQL &= ", @NUM_DOC = " & Val(txtNroNF.Text)
                End If

                strSQL = strSQL & ", @NaoInterUF = " & aspas(IIf(btnNaoInterUF.Checked = True, "S", "N"))

                If (cfop_.Trim.Length <> 0) Then
                    strSQL &= ", @CFOPSim = " & aspas(cfop_)
                End If

                If (CFOPnao_.Trim.Length <> 0) Then
                    strSQL &= ", @CFOPNao = " & aspas(CFOPnao_)
                End If

                If (txtAliqICMSXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_ALIQ_ICMS =" & SQLDecimal(txtAliqICMSXML.Text)
                End If

                If (txtAliqICMSCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_ALIQ_ICMS_CADPROD =" & SQLDecimal(txtAliqICMSCAD.Text)
                End If

                If (txtCSTCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @CADPROD_CST_ICMS =" & aspas(txtCSTCAD.Text)
                End If

                If (txtCSTXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @XMLCST_ICMS =" & aspas(txtCSTXML.Text)
                End If

                If (txtProdutoFiltro.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_COD_ITEM =" & aspas(txtProdutoFiltro.Text)
                End If

                If (txtReducXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @XML_ReducaoBaseICMS =" & SQLDecimal(txtReducXML.Text)
                End If

                If (txtReducCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @CADPROD_SaidaICMSAliqReducao =" & SQLDecimal(txtReducCAD.Text)
                End If

                If (Val(SQLDecimal(txtDiferencasIgnorar.Text)) > 0) Then
                    strSQL &= ", @DiferencasIgnorar = " & SQLDecimal(txtDiferencasIgnorar.Text)
                End If

                strSQL &= " , @Status = " & aspas("C")


            ElseIf (btnNFSaidasMateriaPrima.Checked) Then

                SemNotaCasada = False

                strConnection = ConnectionStringSPED

                Dim CFOPLista() As String
                Dim cfop_ As String = ""
                Dim counterCFOP As Integer

                If txtCFOP.Text.Trim.Length <> 0 Then
                    txtCFOP.Text = txtCFOP.Text.Replace("""", "").Trim.Replace(".", "")
                    CFOPLista = txtCFOP.Text.Trim.Split(",")

                    If CFOPLista.Count = 1 Then
                        cfop_ = cfop_ & txtCFOP.Text.Trim
                    Else
                        Dim numeroCFOP As String = ""
                        For counterCFOP = 0 To CFOPLista.Count - 1
                            If Val(CFOPLista(counterCFOP).Trim()) <> 0 Then
                                cfop_ = cfop_ & CFOPLista(counterCFOP).Trim() & ","
                            End If
                        Next
                        If cfop_.Trim.Length <> 0 Then cfop_ = Mid(cfop_, 1, Len(cfop_) - 1)
                    End If
                End If

                Dim CFOPNaoLista() As String
                Dim CFOPnao_ As String = ""
                If txtCFOPNao.Text.Trim.Length <> 0 Then
                    txtCFOPNao.Text = txtCFOPNao.Text.Replace("""", "").Trim.Replace(".", "")
                    CFOPNaoLista = txtCFOPNao.Text.Trim.Split(",")
                    If CFOPNaoLista.Count = 1 Then
                        CFOPnao_ = CFOPnao_ & txtCFOPNao.Text.Trim
                    Else
                        Dim numeroCFOPNao As String = ""
                        For counterCFOP = 0 To CFOPNaoLista.Count - 1
                            If Val(CFOPNaoLista(counterCFOP).Trim()) <> 0 Then
                                CFOPnao_ = CFOPnao_ & CFOPNaoLista(counterCFOP).Trim() & ","
                            End If
                        Next

                        If CFOPnao_.Trim.Length <> 0 Then CFOPnao_ = Mid$(CFOPnao_, 1, Len(CFOPnao_) - 1)
                    End If
                End If

                strSQL = "EXEC PrTORROREXDivergNFSaidas_"

                If btnNFSaidasMateriaPrima.Checked Then
                    strSQL = strSQL & "L @TipoRelatorio = 'L',"
                    btnGerarEstornoE113.Enabled = True
                End If

                strSQL &= " @CaixaEntrada = " & aspas(CaixaEntrada) & ","
                strSQL &= " @Ano = " & Val(AnoToSearch) & ","
                strSQL &= " @Mes = " & Val(MesToSearch) & ","
                strSQL &= " @COD_MOD = " & aspas(COD_MOD) & ","
                strSQL &= " @UF = " & aspas(UF) & ","
                strSQL &= " @COD_AJ_APUR = " & aspas(COD_AJ_APUR)

                If (Val(txtNroNF.Text) <> 0) Then
                    strSQL &= ", @NUM_DOC = " & Val(txtNroNF.Text)
                End If

                If Not btnNFSaidasMateriaPrima.Checked Then
                    strSQL = strSQL & ", @NaoInterUF = " & aspas(IIf(btnNaoInterUF.Checked = True, "S", "N"))
                End If

                If (cfop_.Trim.Length <> 0) Then
                    strSQL &= ", @CFOPSim = " & aspas(cfop_)
                End If

                If (CFOPnao_.Trim.Length <> 0) Then
                    strSQL &= ", @CFOPNao = " & aspas(CFOPnao_)
                End If

                If (txtAliqICMSXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_ALIQ_ICMS =" & SQLDecimal(txtAliqICMSXML.Text)
                End If

                If (txtAliqICMSCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_ALIQ_ICMS_CADPROD =" & SQLDecimal(txtAliqICMSCAD.Text)
                End If

                If (txtCSTCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @CADPROD_CST_ICMS =" & aspas(txtCSTCAD.Text)
                End If

                If (txtCSTXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @XMLCST_ICMS =" & aspas(txtCSTXML.Text)
                End If

                If (txtProdutoFiltro.Text.Trim.Length <> 0) Then
                    strSQL &= ", @C170_COD_ITEM =" & aspas(txtProdutoFiltro.Text)
                End If

                If (txtReducXML.Text.Trim.Length <> 0) Then
                    strSQL &= ", @XML_ReducaoBaseICMS =" & SQLDecimal(txtReducXML.Text)
                End If

                If (txtReducCAD.Text.Trim.Length <> 0) Then
                    strSQL &= ", @CADPROD_SaidaICMSAliqReducao =" & SQLDecimal(txtReducCAD.Text)
                End If

                If (Val(SQLDecimal(txtDiferencasIgnorar.Text)) > 0) Then
                    strSQL &= ", @DiferencasIgnorar = " & SQLDecimal(txtDiferencasIgnorar.Text)
                End If

                strSQL &= " , @Status = " & aspas("C")

                If Not btnNFSaidasMateriaPrima.Checked Then
                    If (SemNotaCasada = True) Then
                        strSQL = strSQL & " , @SemNotaCasada = " & aspas("S")
                    Else
                        strSQL = strSQL & " , @SemNotaCasada = " & aspas("N")
                    End If
                End If

            ElseIf (btn_FECP.Checked) Then

                strConnection = ConnectionStringSPED
                strSQL = "EXEC PrTORROREXDivergNFEEntrada_FECP"
                strSQL &= " @CaixaEntrada = " & aspas(CaixaEntrada) & ","
                strSQL &= " @Ano = " & Val(AnoToSearch) & ","
                strSQL &= " @Mes = " & Val(MesToSearch)

                btnGerarEstornoE113.Text = "Gerar Adicional Relativo ao FECP e operações e prestações Internas (E111)"
                btnGerarEstornoE113.Enabled = True

            ElseIf (btnRelFOTRJ.Checked) Then

                strConnection = ConnectionStringSPED
                strSQL = MontaSqlFOTRJ(CaixaEntrada, AnoToSearch, MesToSearch, txtNroNF.Text.Trim)

            End If

        ElseIf (cmbTipoDocumento.Text.Contains("NFC")) Then
            strConnection = ConnectionStringCENTRALIZADOR
            If (btnRelFCPRJ.Checked) Then GoTo B
        End If

        If (SomenteDivergencia = False And btnGFE_ICMSSTvsXML.Checked = True) Then

            If (UF = "SP") Then
                btnGerarEstornoE113.Text = "Gerar Estornos de Crédito (C195/C197)"
            End If

        End If

        If (btnRelFCPRJ.Checked) Then
            btnGerarEstornoE113.Text = "19 - Gerar Estornos de Crédito (E111)"
            btnGerarEstornoE113.Enabled = True
        End If

        PopularGrid(strSQL, strConnection)
        btnReprocessarTicket.Enabled = False

        If (btnInterestaduaisUso3_4.Checked = True Or btnGFE_ICMSSTvsXML.Checked = True Or btnTipoItem278.Checked = True Or btnNFSaidasMateriaPrima.Checked = True Or btnNFSaidasMateriaPrima.Checked = True Or btnNfeDevolucaoICMSST_EmissaoPropria.Checked = True) Then
            btnHelp.Enabled = True
            btnHelp.Visible = True
        Else
            btnHelp.Enabled = False
            btnHelp.Visible = False
        End If

        If (btnGFE_ICMSSTvsXML.Checked = True) Then
            If (SomenteDivergencia = False) Then

                ModoSilencioso = True

                dtg.SelectAll()

                If (RelC112Loop = "") Then
                    btnGerarEstornoE113_Click(sender, e)
                    ModoSilencioso = False
                    RelC112Loop = "N"

                    btnRefresh_Click(sender, e)
                End If

                RelC112Loop = ""

            End If
        End If

        btnImprimir.Enabled = True

    End Sub

End Class
