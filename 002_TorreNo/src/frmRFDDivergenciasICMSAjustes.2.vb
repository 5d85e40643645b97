Partial Public Class frmRFDDivergenciasICMSAjustes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the selected grid rows into ICMS adjustment records for the competence month in
    ''' dtpCompetencia. The order is: guards, field checks, choosing the configured code, a loop
    ''' over the rows by scenario, steps that run once after the loop, and then the final message.
    ''' Each write is made on its own. When an Exit Sub happens partway, the rows already written
    ''' stay in place, and nothing here undoes them.
    ''' </summary>
    Private Sub btnGerarEstornoE113_Click(sender As System.Object, e As System.EventArgs) Handles btnGerarEstornoE113.Click
        Dim E113 As TORROREXFuncoes.E111
        Dim C195 As TORROREXFuncoes.C195
        Dim strMsgAviso As String
        Dim CodAjApurReal As String
        Dim incluiuAlgumRegEFD As Boolean
        Dim ConsiderarRegistroCalculando As Boolean
        Dim ConsiderarRegistroE111 As Boolean
        Dim IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_Maior_12_Diferenca_Aliq As Boolean
        Dim IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_0 As Boolean
        Dim IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_12 As Boolean
        Dim IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_Maior_12 As Boolean

        Dim registroE220 As E220

        ' Nothing is calculated without an open competence. Silent mode suppresses the message but
        ' still exits.
        If OperacaoProibida Then
            If Not ModoSilencioso Then
                MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            Exit Sub
        End If

        ' The historical database is not written to from this screen. Silent mode suppresses the
        ' message but still exits.
        If MySettingsEstaServidorHistorico = "S" Then
            If Not ModoSilencioso Then
                MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            Exit Sub
        End If

        ' In silent mode the selection count, the confirmation and all field checks are skipped.
        ' With no rows selected, the loop runs zero times, incluiuAlgumRegEFD stays False, and the
        ' click ends at the "nothing included" exit without any message.
        If Not ModoSilencioso Then
            If dtg.SelectedRows.Count = 0 Then
                MsgBox("Não Existem Registros Relacionados/Selecionados Na Tela Para Salvar", MsgBoxStyle.Exclamation, "MENSÄGEM")
                Exit Sub
            End If
            If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If

        ' The FCPRJ, FECP and FOTRJ options skip validation and the row loop entirely. Their work
        ' runs after this If block, and all three still end with the success message.
        If btnRelFCPRJ.Checked Then
        ElseIf btn_FECP.Checked Then
            'CHAMA FUNÇÃO GeraAjusteFECP LÁ NO FIM DESSA SUB, ANTES DE EXIBIR PARA USUÁRIO A MENSAGEM DE AJUSTES GERADOS COM SUCESSO
        ElseIf btnRelFOTRJ.Checked Then
        Else


            If Not ModoSilencioso Then
                For i As Integer = 0 To dtg.SelectedRows.Count - 1
                    ' The GFE comparison grid has its own column names, so it is checked by those
                    ' columns. A DBNull cell reads as an empty string and is rejected. Asking for
                    ' a column the grid does not have raises an exception.
                    If Not SomenteDivergencia And btnGFE_ICMSSTvsXML.Checked Then
                        If dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim.Length = 0 Then
                            MsgBox("(113) Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                        If dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim.Length = 0 Then
                            MsgBox("(113) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                        If dtg.SelectedRows(i).Cells("DataEmissao").Value.ToString.Trim.Length = 0 Then
                            MsgBox("(113) Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                        If dtg.SelectedRows(i).Cells("TotalDocArrecadacao").Value.ToString.Trim.Length = 0 Then
                            MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                    Else
                        If dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim.Length = 0 Then
                            MsgBox("(113) Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                        If dtg.SelectedRows(i).Cells("COD_MOD").Value.ToString.Trim.Length = 0 Then
                            MsgBox("(113) Modelo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                        If dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim.Length = 0 Then
                            MsgBox("(113) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                        If dtg.SelectedRows(i).Cells("DT_DOC").Value.ToString.Trim.Length = 0 Then
                            MsgBox("(113) Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                        If btnDevolucao.Checked Then
                            If dtg.SelectedRows(i).Cells("VL_DIFERENCA").Value.ToString.Trim.Length = 0 Then
                                MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                Exit Sub
                            End If
                        ElseIf btnTipoItem278.Checked Then
                            If dtg.SelectedRows(i).Cells("C170_VL_ICMS").Value.ToString.Trim.Length = 0 Then
                                MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                Exit Sub
                            End If
                        ElseIf btnInterestaduaisUso3_4.Checked Then
                            ' This value is rejected when it is blank and also when it is zero.
                            If dtg.SelectedRows(i).Cells("CADPROD_VL_ICMS").Value.ToString.Trim.Length = 0 Or dtg.SelectedRows(i).Cells("CADPROD_VL_ICMS").Value = 0 Then
                                MsgBox("(113) Valor do Ajuste (CADPROD_VL_ICMS) é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                Exit Sub
                            End If
                        ElseIf btnInterestaduaisUso3_4_7_A.Checked Then
                            If dtg.SelectedRows(i).Cells("Diferencial_Valor_Mais_FCP").Value.ToString.Trim.Length = 0 Then
                                MsgBox("(113) Valor do Ajuste (Diferencial_Valor_Mais_FCP) é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                Exit Sub
                            End If
                        ElseIf btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then
                            'O VALOR VEM DO CÁLCULO E NÃO É VALIDADO AQUI
                        ElseIf btnNFSaidasMateriaPrima.Checked Then
                            If dtg.SelectedRows(i).Cells("VL_ICMS_CADPROD").Value.ToString.Trim.Length = 0 Then
                                MsgBox("(113) Valor do Ajuste (VL_ICMS_CADPROD) é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                Exit Sub
                            End If
                        Else
                            If dtg.SelectedRows(i).Cells("VL_ESTORNO").Value.ToString.Trim.Length = 0 Then
                                MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                Exit Sub
                            End If
                        End If
                    End If
                Next
            End If

            ' The order of these tests decides the code when more than one condition holds. Return
            ' comes first, then item type 278, then origin 21/22, then 48 and 50. For the GFE, Uso
            ' 3/4 and 3/4/7-A scenarios none match, so CodAjApurReal stays "" and COD_AJ_APUR
            ' keeps its earlier value. Those branches set their own codes inside the loop.
            CodAjApurReal = ""
            If btnDevolucao.Checked Then
                COD_AJ_APUR = COD_AJ_APUR_23
                CodAjApurReal = "23"
            ElseIf btnTipoItem278.Checked Then
                COD_AJ_APUR = COD_AJ_APUR_24
                CodAjApurReal = "24"
            ElseIf strOrigemTela = "21" Then
                COD_AJ_APUR = COD_AJ_APUR_21
                CodAjApurReal = "21"
            ElseIf strOrigemTela = "22" Then
                COD_AJ_APUR = COD_AJ_APUR_22
                CodAjApurReal = "22"
            ElseIf btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then
                COD_AJ_APUR = COD_AJ_APUR_48
                CodAjApurReal = "48"
            ElseIf btnNFSaidasMateriaPrima.Checked Then
                COD_AJ_APUR = COD_AJ_APUR_50
                CodAjApurReal = "50"
            End If

            ' One E111 instance serves both purposes, switched through REG. It is "113" before
            ' each IncluirRegistroE113 and "E111" before each ReconstituiRegistroE111. Every E113
            ' block sets REG back to "113" first, because an earlier rebuild may have left "E111".
            E113 = New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            C195 = New TORROREXFuncoes.C195(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            ' These four flags are set once per click, before the row loop. Each
            ' ExcluirRegistroC195C197OriremTela call below therefore runs only for the first row
            ' that reaches its block, and later rows skip it. If these assignments moved inside
            ' the loop, the call would run for every row. Each flag is cleared only after the call
            ' returns. If the call throws, the flag stays True and the next qualifying row runs
            ' the call again.
            IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_Maior_12_Diferenca_Aliq = True
            IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_0 = True
            IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_12 = True
            IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_Maior_12 = True
            incluiuAlgumRegEFD = False
            For i As Integer = 0 To dtg.SelectedRows.Count - 1
                'INITIALIZE VARIAVEIS
                ConsiderarRegistroE111 = False
                ConsiderarRegistroCalculando = False
                'FIM INITIALIZE

                If Not SomenteDivergencia And btnGFE_ICMSSTvsXML.Checked Then
                    ' The competence is built as year "/" month with the day fixed at 1, and then
                    ' compared with June 2020. For example, 07/2020 gives "2020/7", which is later
                    ' than "2020/06". So SP from July 2020 on falls to the IndAtiv branch further
                    ' down. Every other state, and SP up to June 2020, enters here. Inside, non-SP
                    ' goes to the 25/26 E113 path and SP goes to the 25–28 C195/C197 path.
                    If CDate(Format(dtpCompetencia.Value.Year, "0000") & "/" & dtpCompetencia.Value.Month) <= CDate("2020/06") Or Not UF = "SP" Then
                        If Not UF = "SP" Then
                            ' Val reads only "." as the decimal separator, whatever the culture,
                            ' so commas are turned into dots first. Val returns 0 for blank or
                            ' non-numeric text, so such a cell counts as not positive and the row
                            ' is skipped instead of raising.
                            If Val(dtg.SelectedRows(i).Cells("TotalDocArrecadacao").Value.ToString.Replace(",", ".")) > 0.0 Then
                                ConsiderarRegistroE111 = True
                            End If

                            If ConsiderarRegistroE111 And (COD_AJ_APUR_25.Trim = "" Or COD_AJ_APUR_26.Trim = "") Then
                                If Not ModoSilencioso Then MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                ConsiderarRegistroE111 = False
                                Exit Sub
                            End If

                            If ConsiderarRegistroE111 And COD_AJ_APUR_25.Trim <> "" And COD_AJ_APUR_26.Trim <> "" Then

                                '***** Manualmente Nota por Nota
                                Try
                                    CodAjApurReal = "25"

                                    E113.REG = "113"
                                    ' MES is the month without padding and ANO the year padded to
                                    ' four digits. For July 2020 that gives "7" and "2020".
                                    E113.MES = dtpCompetencia.Value.Month.ToString
                                    E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                    E113.COD_AJ_APUR = COD_AJ_APUR_25
                                    E113.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    E113.IND_OPER = IND_OPER 'Como Ajuste de Débito. no futuro teremos de variar este 0 é Débito e 1 é Crédito
                                    E113.COD_MOD = "55"
                                    E113.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    E113.oSUB = ""
                                    E113.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                                    E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                    E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString
                                    E113.IncluirRegistroE113(CodAjApurReal)

                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                    'desta forma basta vir da tela como 0 para transferencia de saida 
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = "00"
                                    C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    C195.TXT_COMPL = ""
                                    C195.OrigemTela = CodAjApurReal
                                    C195.ExcluirRegistroC195(C195.OrigemTela, False) 'INSERI AQUI PARA EVITAR DUPLICIDADES
                                    C195.IncluirRegistroC195(C195.OrigemTela)

                                    '************************************************************************************************

                                    CodAjApurReal = "26"
                                    E113.REG = "113"
                                    E113.MES = dtpCompetencia.Value.Month.ToString
                                    E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                    E113.COD_AJ_APUR = COD_AJ_APUR_26
                                    E113.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    E113.IND_OPER = IND_OPER 'Como Ajuste de Débito. no futuro teremos de variar este 0 é Débito e 1 é Crédito
                                    E113.COD_MOD = "55"
                                    E113.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    E113.oSUB = ""
                                    E113.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                                    E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                    E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString
                                    E113.IncluirRegistroE113(CodAjApurReal)

                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                    'desta forma basta vir da tela como 0 para transferencia de saida 
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = "00"
                                    C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    C195.OrigemTela = CodAjApurReal
                                    C195.ExcluirRegistroC195(C195.OrigemTela, False) 'INSERI AQUI PARA EVITAR DUPLICIDADES
                                    C195.IncluirRegistroC195(C195.OrigemTela)

                                    '************************************************************************************************

                                    incluiuAlgumRegEFD = True

                                Catch ex As Exception
                                    ' In the E113 blocks a failure only shows the message and
                                    ' moves on to the next row. In the C195/C197 blocks the user
                                    ' is asked whether to continue, and "No" ends the click.
                                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                End Try
                            End If

                        Else
                            If Val(dtg.SelectedRows(i).Cells("ValorICMSCalculado").Value.ToString.Replace(",", ".")) > 0.0 And Val(dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0.0 Then
                                ConsiderarRegistroCalculando = True
                            End If
                            If ConsiderarRegistroCalculando And (COD_AJ_APUR_25.Trim = "" Or COD_AJ_APUR_26.Trim = "" Or COD_AJ_APUR_27.Trim = "" Or COD_AJ_APUR_28.Trim = "") Then
                                MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                ConsiderarRegistroCalculando = False
                                Exit Sub
                            End If
                            If ConsiderarRegistroCalculando And COD_AJ_APUR_25.Trim <> "" And COD_AJ_APUR_26.Trim <> "" And COD_AJ_APUR_27.Trim <> "" And COD_AJ_APUR_28.Trim <> "" Then

                                Try
                                    CodAjApurReal = "25"

                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    ' IND_EMIT is "0" when the emitter column equals CaixaEntrada
                                    ' and "1" otherwise. The E113-paired C195 blocks derive it
                                    ' from IND_OPER instead.
                                    C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                    'desta forma basta vir da tela como 0 para transferencia de saida 
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                    C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    C195.TXT_COMPL = ""
                                    C195.OrigemTela = CodAjApurReal
                                    C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    C195.COD_AJ_APUR = COD_AJ_APUR_25
                                    C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim
                                    C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("ICMSAliqFinalOpeIntUsadoCalculo").Value.ToString.Trim
                                    C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSCalculado").Value.ToString.Trim
                                    C195.VL_OUTROS = "0.00" 'REGRA NÃO VAI EXISTIR OUTRAS

                                    C195.UF = UF
                                    C195.ExcluirRegistroC195(CodAjApurReal, False)
                                    C195.IncluirRegistroC195(CodAjApurReal)
                                    C195.ExcluirRegistroC197(CodAjApurReal)
                                    C195.IncluirRegistroC197(CodAjApurReal)
                                Catch ex As Exception
                                    ' C195.NUM_DOC is shown as it stands when the exception
                                    ' occurs. If the failure happens before NUM_DOC is assigned in
                                    ' this block, the number shown is the one from the previous
                                    ' block or row.
                                    If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                        Exit Sub
                                    End If
                                End Try
                                '****************************************************************************

                                Try
                                    CodAjApurReal = "26"

                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                    'desta forma basta vir da tela como 0 para transferencia de saida 
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                    C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    C195.TXT_COMPL = ""
                                    C195.OrigemTela = CodAjApurReal
                                    C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    C195.COD_AJ_APUR = COD_AJ_APUR_26
                                    C195.VL_BC_ICMS = "0.00"
                                    C195.ALIQ_ICMS = "0.00"
                                    C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSCalculado").Value.ToString.Trim
                                    C195.VL_OUTROS = "0.00" 'REGRA NÃO VAI EXISTIR OUTRAS

                                    C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                    C195.ExcluirRegistroC195(CodAjApurReal, False)
                                    C195.IncluirRegistroC195(CodAjApurReal)
                                    C195.ExcluirRegistroC197(CodAjApurReal)
                                    C195.IncluirRegistroC197(CodAjApurReal)
                                Catch ex As Exception
                                    If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                        Exit Sub
                                    End If
                                End Try
                                '****************************************************************************
                                Try
                                    CodAjApurReal = "27"

                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                    'desta forma basta vir da tela como 0 para transferencia de saida 
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                    C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    C195.TXT_COMPL = ""
                                    C195.OrigemTela = CodAjApurReal
                                    C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    C195.COD_AJ_APUR = COD_AJ_APUR_27
                                    C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                    C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                    C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                    C195.VL_OUTROS = "0.00" 'REGRA NÃO VAI EXISTIR OUTRAS

                                    C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                    C195.ExcluirRegistroC195(CodAjApurReal, False)
                                    C195.IncluirRegistroC195(CodAjApurReal)
                                    C195.ExcluirRegistroC197(CodAjApurReal)
                                    C195.IncluirRegistroC197(CodAjApurReal)
                                Catch ex As Exception
                                    If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                        Exit Sub
                                    End If
                                End Try

                                Try
                                    CodAjApurReal = "28"

                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                    'desta forma basta vir da tela como 0 para transferencia de saida 
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                    C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    C195.TXT_COMPL = ""
                                    C195.OrigemTela = CodAjApurReal
                                    C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    C195.COD_AJ_APUR = COD_AJ_APUR_28
                                    C195.VL_BC_ICMS = "0.00"
                                    C195.ALIQ_ICMS = "0.00"
                                    C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                    C195.VL_OUTROS = "0.00" 'REGRA NÃO VAI EXISTIR OUTRAS

                                    C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                    C195.ExcluirRegistroC195(CodAjApurReal, False)
                                    C195.IncluirRegistroC195(CodAjApurReal)
                                    C195.ExcluirRegistroC197(CodAjApurReal)
                                    C195.IncluirRegistroC197(CodAjApurReal)

                                    ' Only a successful code 28 marks the row as included. A row
                                    ' whose 25–27 writes succeed but whose 28 write fails does not
                                    ' set incluiuAlgumRegEFD.
                                    incluiuAlgumRegEFD = True

                                Catch ex As Exception
                                    If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                        Exit Sub
                                    End If
                                End Try
                            End If
                        End If
                    Else
                        If Val(dtg.SelectedRows(i).Cells("ValorICMSCalculado").Value.ToString.Replace(",", ".")) > 0.0 Or Val(dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0.0 Then
                            ConsiderarRegistroCalculando = True
                        End If

                        ' IndAtiv is tested for every row of this path, whether the row qualifies
                        ' or not. Any value other than "1" or "2" ends the click.
                        If IndAtiv = "1" Then

                            ' IndAtiv "1" needs codes 40–43. IndAtiv "2" further down needs 40–47.
                            If ConsiderarRegistroCalculando And (COD_AJ_APUR_40.Trim = "" Or COD_AJ_APUR_41.Trim = "" Or COD_AJ_APUR_42.Trim = "" Or COD_AJ_APUR_43.Trim = "") Then
                                MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                ConsiderarRegistroCalculando = False
                                Exit Sub
                            End If

                            If ConsiderarRegistroCalculando And COD_AJ_APUR_40.Trim <> "" And COD_AJ_APUR_41.Trim <> "" And COD_AJ_APUR_42.Trim <> "" And COD_AJ_APUR_43.Trim <> "" Then

                                ' CDbl, unlike Val, follows the current culture and throws on a
                                ' blank cell. This line is outside any Try, so such a cell ends
                                ' the handler with an unhandled exception.
                                If CDbl(dtg.SelectedRows(i).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim) > 0.0 Or CDbl(dtg.SelectedRows(i).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim) > 0.0 Then

                                    If Val(dtg.SelectedRows(i).Cells("ValorICMSCalculado").Value.ToString.Replace(",", ".")) > 0.0 Or Val(dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0.0 Then

                                        Try
                                            CodAjApurReal = "40"

                                            C195.Mes = dtpCompetencia.Value.Month.ToString
                                            C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                            C195.IND_OPER = IND_OPER
                                            C195.OrigemTela = CodAjApurReal

                                            ' Only the first row that reaches code 40 in this
                                            ' click runs the call below. At that moment only Mes,
                                            ' Ano, IND_OPER and OrigemTela hold this row's values.
                                            ' The other C195 fields still hold whatever the
                                            ' previous block or row assigned.
                                            If IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_Maior_12_Diferenca_Aliq Then
                                                C195.ExcluirRegistroC195C197OriremTela()
                                                IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_Maior_12_Diferenca_Aliq = False
                                            End If

                                            C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                            'desta forma basta vir da tela como 0 para transferencia de saida 
                                            C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                            C195.COD_MOD = "55"
                                            C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                            C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                            C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                            ' The complement text carries the total ST base and
                                            ' the total ST value of the note as shown in the grid.
                                            C195.TXT_COMPL = "Valor da Base ICMS ST - " & dtg.SelectedRows(i).Cells("TotalValorBaseICMSSubsCalculado").Value.ToString.Trim & " Valor ST - " & dtg.SelectedRows(i).Cells("TotalICMSSubCalculado").Value.ToString.Trim


                                            C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                            C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                            C195.COD_AJ_APUR = COD_AJ_APUR_40
                                            C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim
                                            C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim 'MUITO CUIDADO ISTO NÃO ESTÁ NO FORMATO 0.0000% *DEVE SER CALCULADO E EXIBIDO NUM FORMATO 0.0000 e 'espelhado no SPED
                                            C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim

                                            C195.VL_OUTROS = dtg.SelectedRows(i).Cells("ValorICMSCalculado").Value.ToString.Trim 'O QUE CALCULAMOS COMO DIFERENCIAL FOI O ICMS DO REMETENTE
                                            C195.UF = UF
                                            C195.ExcluirRegistroC195(CodAjApurReal, False)
                                            C195.IncluirRegistroC195(CodAjApurReal)
                                            C195.ExcluirRegistroC197(CodAjApurReal)
                                            C195.IncluirRegistroC197(CodAjApurReal)
                                            incluiuAlgumRegEFD = True
                                        Catch ex As Exception
                                            If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                                Exit Sub
                                            End If
                                        End Try

                                    End If
                                    ' Code 41 is written only when the ST value is positive, even
                                    ' if the ICMS value alone passed the test above.
                                    If Val(dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0.0 Then

                                        Try
                                            CodAjApurReal = "41"

                                            C195.Mes = dtpCompetencia.Value.Month.ToString
                                            C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                            C195.IND_OPER = IND_OPER

                                            C195.OrigemTela = CodAjApurReal

                                            If IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_0 Then
                                                C195.ExcluirRegistroC195C197OriremTela()
                                                IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_0 = False
                                            End If

                                            C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                            'desta forma basta vir da tela como 0 para transferencia de saida 
                                            C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                            C195.COD_MOD = "55"
                                            C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                            C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                            C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                            C195.TXT_COMPL = ""

                                            C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                            C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim


                                            C195.COD_AJ_APUR = COD_AJ_APUR_41
                                            C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim 'Revisar essa fórmula, pois de acordo com a planilha, realmente a BCST é o ICMS da Operação Interestadual, porém não parece correto! Por que seria uma análise individual?
                                            C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                            C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                            ' When the final internal rate is above 12, VL_OUTROS
                                            ' carries the adjusted IVA; otherwise it carries the
                                            ' interstate-operation IVA. The IndAtiv "2" path
                                            ' applies the same rule with CDbl.
                                            If dtg.SelectedRows(i).Cells("ICMSAliqFinalOpeIntUsadoCalculo").Value.ToString.Trim > 12 Then
                                                C195.VL_OUTROS = dtg.SelectedRows(i).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim
                                            Else
                                                C195.VL_OUTROS = dtg.SelectedRows(i).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim
                                            End If
                                            C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                            C195.ExcluirRegistroC195(CodAjApurReal, False)
                                            C195.IncluirRegistroC195(CodAjApurReal)
                                            C195.ExcluirRegistroC197(CodAjApurReal)
                                            C195.IncluirRegistroC197(CodAjApurReal)
                                            incluiuAlgumRegEFD = True
                                        Catch ex As Exception
                                            If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                                Exit Sub
                                            End If
                                        End Try
                                    End If

                                End If

                                '###INICIA ENTRADAS DIFAL###

                                If CDbl(dtg.SelectedRows(i).Cells("ValorPauta").Value.ToString.Trim) > 0.0 Then

                                    If Val(dtg.SelectedRows(i).Cells("ValorICMSCalculado").Value.ToString.Replace(",", ".")) > 0.0 Then

                                        Try
                                            CodAjApurReal = "42"

                                            C195.Mes = dtpCompetencia.Value.Month.ToString
                                            C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                            C195.IND_OPER = IND_OPER

                                            C195.OrigemTela = CodAjApurReal

                                            If IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_12 Then
                                                C195.ExcluirRegistroC195C197OriremTela()
                                                IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_12 = False
                                            End If

                                            C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                            'desta forma basta vir da tela como 0 para transferencia de saida 
                                            C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                            C195.COD_MOD = "55"
                                            C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                            C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                            C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                            C195.TXT_COMPL = ""

                                            C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                            C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim


                                            C195.COD_AJ_APUR = COD_AJ_APUR_42
                                            C195.VL_BC_ICMS = "0.00"
                                            C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim
                                            C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                            C195.VL_OUTROS = dtg.SelectedRows(i).Cells("ValorICMSCalculado").Value.ToString.Trim
                                            C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim

                                            C195.ExcluirRegistroC195(CodAjApurReal, False)
                                            C195.IncluirRegistroC195(CodAjApurReal)
                                            C195.ExcluirRegistroC197(CodAjApurReal)
                                            C195.IncluirRegistroC197(CodAjApurReal)
                                            incluiuAlgumRegEFD = True
                                        Catch ex As Exception
                                            If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                                Exit Sub
                                            End If
                                        End Try
                                    End If

                                    If Val(dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0.0 Then

                                        Try
                                            CodAjApurReal = "43"

                                            C195.Mes = dtpCompetencia.Value.Month.ToString
                                            C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                            C195.IND_OPER = IND_OPER

                                            C195.OrigemTela = CodAjApurReal

                                            If IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_Maior_12 Then
                                                C195.ExcluirRegistroC195C197OriremTela()
                                                IncluirRegistro_C195_Transferencia_Estoque_Inter_Estadual_Maior_12 = False
                                            End If

                                            C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                            'desta forma basta vir da tela como 0 para transferencia de saida 
                                            C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                            C195.COD_MOD = "55"
                                            C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                            C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                            C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                            C195.TXT_COMPL = ""

                                            C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                            C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim


                                            C195.COD_AJ_APUR = COD_AJ_APUR_43
                                            C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                            C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                            C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                            C195.VL_OUTROS = dtg.SelectedRows(i).Cells("ValorPauta").Value.ToString.Trim
                                            C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                            C195.ExcluirRegistroC195(CodAjApurReal, False)
                                            C195.IncluirRegistroC195(CodAjApurReal)
                                            C195.ExcluirRegistroC197(CodAjApurReal)
                                            C195.IncluirRegistroC197(CodAjApurReal)
                                            incluiuAlgumRegEFD = True
                                        Catch ex As Exception
                                            If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                                Exit Sub
                                            End If
                                        End Try
                                    End If
                                End If

                                ' Code 44 needs IVAOpeIntUsadoCalculo, ValorPauta or
                                ' IVAAjustadoUsadoCalculo to be positive. CDbl throws on a blank
                                ' cell here as well.
                                If CDbl(dtg.SelectedRows(i).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim) > 0.0 Or CDbl(dtg.SelectedRows(i).Cells("ValorPauta").Value.ToString.Trim) > 0.0 Or CDbl(dtg.SelectedRows(i).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim) > 0.0 Then

                                    Try

                                        CodAjApurReal = "44"

                                        E113.REG = "113"
                                        E113.MES = dtpCompetencia.Value.Month.ToString
                                        E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                        E113.COD_AJ_APUR = COD_AJ_APUR_44
                                        E113.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                        E113.IND_OPER = IND_OPER 'Como Ajuste de Débito. no futuro teremos de variar este 0 é Débito e 1 é Crédito
                                        E113.COD_MOD = "55"
                                        E113.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                        E113.oSUB = ""
                                        E113.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                        E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                                        E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                        E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                        E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                        E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString
                                        E113.IncluirRegistroE113(CodAjApurReal)

                                        ConsiderarRegistroE111 = True
                                        incluiuAlgumRegEFD = True

                                        E113.REG = "E111"
                                        E113.DESCR_COMPL_AJ = ""

                                        ' This rebuild runs once for every qualifying row, not
                                        ' once per click.
                                        E113.ReconstituiRegistroE111(CX_COD_AJ_APUR_44, COD_AJ_APUR_44, "44", UF)
                                        C195.Mes = dtpCompetencia.Value.Month.ToString
                                        C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                        C195.IND_OPER = IND_OPER
                                        ' This block does not set COD_ITEM, NUM_ITEM, COD_AJ_APUR,
                                        ' VL_BC_ICMS, ALIQ_ICMS, VL_ICMS, VL_OUTROS or UF. The
                                        ' shared C195 instance keeps whatever the code 40–43
                                        ' blocks last assigned for this row or an earlier one.
                                        ' IND_EMIT here follows IND_OPER, not the emitter
                                        ' comparison used in those blocks.
                                        C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                        'desta forma basta vir da tela como 0 para transferencia de saida 
                                        C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                        C195.COD_MOD = "55"
                                        C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                        C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                        C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                        ' The complement text combines the payment date formatted
                                        ' as dd/MM/yyyy, the revenue code and the amount
                                        ' collected, all taken from the row's C112 columns.
                                        C195.TXT_COMPL = "A data do recolhimento - " & Format(dtg.SelectedRows(i).Cells("C112_DT_PGTO").Value, "dd/MM/yyyy") & " O codigo da receita utilizado - " & dtg.SelectedRows(i).Cells("C112_COD_REC").Value.ToString.Trim & " O Valor recolhido - " & dtg.SelectedRows(i).Cells("C112_VL_DA").Value.ToString.Trim

                                        C195.OrigemTela = CodAjApurReal
                                        C195.ExcluirRegistroC195(C195.OrigemTela, False)
                                        C195.IncluirRegistroC195(C195.OrigemTela)
                                    Catch ex As Exception
                                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                    End Try
                                End If
                            End If

                        ElseIf IndAtiv = "2" Then

                            If ConsiderarRegistroCalculando And (COD_AJ_APUR_40.Trim = "" Or COD_AJ_APUR_41.Trim = "" Or COD_AJ_APUR_42.Trim = "" Or COD_AJ_APUR_43.Trim = "" Or COD_AJ_APUR_44.Trim = "" Or COD_AJ_APUR_45.Trim = "" Or COD_AJ_APUR_46.Trim = "" Or COD_AJ_APUR_47.Trim = "") Then
                                MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                ConsiderarRegistroCalculando = False
                                Exit Sub
                            End If

                            ' The check just above has already ended the click if any of codes 40
                            ' to 47 is blank. So only ConsiderarRegistroCalculando decides whether
                            ' this row is written. The same holds for the tests right after the
                            ' earlier code checks in the other paths.
                            If ConsiderarRegistroCalculando And COD_AJ_APUR_40.Trim <> "" And COD_AJ_APUR_41.Trim <> "" And COD_AJ_APUR_42.Trim <> "" And COD_AJ_APUR_43.Trim <> "" And COD_AJ_APUR_46.Trim <> "" And COD_AJ_APUR_47.Trim <> "" Then

                                If CDbl(dtg.SelectedRows(i).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim) > 0.0 Or CDbl(dtg.SelectedRows(i).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim) > 0.0 Then

                                    Try
                                        CodAjApurReal = "40"

                                        C195.Mes = dtpCompetencia.Value.Month.ToString
                                        C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                        C195.IND_OPER = IND_OPER
                                        C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                        'desta forma basta vir da tela como 0 para transferencia de saida 
                                        C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                        C195.COD_MOD = "55"
                                        C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                        C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                        C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                        C195.TXT_COMPL = ""
                                        C195.OrigemTela = CodAjApurReal
                                        C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                        C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                        C195.COD_AJ_APUR = COD_AJ_APUR_40
                                        C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim
                                        ' The rate is the internal rate minus the interstate rate.
                                        ' The two lines below read back VL_BC_ICMS and ALIQ_ICMS
                                        ' from C195, so these two assignments must stay first.
                                        ' Example: base 1000, internal 18, interstate 12 gives
                                        ' ALIQ 6, VL_ICMS 1000 × 6 / 100 = 60, and VL_OUTROS 1000
                                        ' × 12 / 100 = 120.
                                        C195.ALIQ_ICMS = Funcoes.MyVal(dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim)
                                        C195.VL_ICMS = Funcoes.MyVal(C195.VL_BC_ICMS) * (Funcoes.MyVal(C195.ALIQ_ICMS) / 100)
                                        C195.VL_OUTROS = Funcoes.MyVal(C195.VL_BC_ICMS) * (Funcoes.MyVal(dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim) / 100)
                                        C195.UF = UF
                                        C195.ExcluirRegistroC195(CodAjApurReal, False)
                                        C195.IncluirRegistroC195(CodAjApurReal)
                                        C195.ExcluirRegistroC197(CodAjApurReal)
                                        C195.IncluirRegistroC197(CodAjApurReal)
                                        incluiuAlgumRegEFD = True
                                    Catch ex As Exception
                                        If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                            Exit Sub
                                        End If
                                    End Try

                                    Try
                                        CodAjApurReal = "41"

                                        C195.Mes = dtpCompetencia.Value.Month.ToString
                                        C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                        C195.IND_OPER = IND_OPER
                                        C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                        'desta forma basta vir da tela como 0 para transferencia de saida 
                                        C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                        C195.COD_MOD = "55"
                                        C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                        C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                        C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                        C195.TXT_COMPL = ""
                                        C195.OrigemTela = CodAjApurReal
                                        C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                        C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                        C195.COD_AJ_APUR = COD_AJ_APUR_41
                                        C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                        C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim

                                        C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                        If CDbl(dtg.SelectedRows(i).Cells("ICMSAliqFinalOpeIntUsadoCalculo").Value.ToString.Trim) > 12.0 Then
                                            C195.VL_OUTROS = dtg.SelectedRows(i).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim
                                        Else
                                            C195.VL_OUTROS = dtg.SelectedRows(i).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim
                                        End If

                                        C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                        C195.ExcluirRegistroC195(CodAjApurReal, False)
                                        C195.IncluirRegistroC195(CodAjApurReal)
                                        C195.ExcluirRegistroC197(CodAjApurReal)
                                        C195.IncluirRegistroC197(CodAjApurReal)
                                        incluiuAlgumRegEFD = True
                                    Catch ex As Exception
                                        If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                            Exit Sub
                                        End If
                                    End Try
                                    '46
                                    Try
                                        CodAjApurReal = "46"

                                        C195.Mes = dtpCompetencia.Value.Month.ToString
                                        C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                        C195.IND_OPER = IND_OPER
                                        C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                        'desta forma basta vir da tela como 0 para transferencia de saida 
                                        C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                        C195.COD_MOD = "55"
                                        C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                        C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                        C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                        C195.TXT_COMPL = ""
                                        C195.OrigemTela = CodAjApurReal
                                        C195.COD_ITEM = ""
                                        C195.NUM_ITEM = ""

                                        C195.COD_AJ_APUR = COD_AJ_APUR_46
                                        C195.VL_BC_ICMS = "0.00"
                                        C195.ALIQ_ICMS = ""
                                        ' Multiplication binds before subtraction, so this is ST
                                        ' value − (base × rate difference / 100). Example: ST 150,
                                        ' base 1000, internal 18, interstate 12 gives 150 − 60 =
                                        ' 90. Code 47 below uses the same formula.
                                        C195.VL_ICMS = Funcoes.MyVal(dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)

                                        C195.VL_OUTROS = "0.00"

                                        C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                        C195.ExcluirRegistroC195(CodAjApurReal, False)
                                        C195.IncluirRegistroC195(CodAjApurReal)
                                        C195.ExcluirRegistroC197(CodAjApurReal)
                                        C195.IncluirRegistroC197(CodAjApurReal)
                                        incluiuAlgumRegEFD = True
                                    Catch ex As Exception
                                        If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                            Exit Sub
                                        End If
                                    End Try

                                End If

                                If CDbl(dtg.SelectedRows(i).Cells("ValorPauta").Value.ToString.Trim) > 0.0 Then

                                    Try
                                        CodAjApurReal = "42"

                                        C195.Mes = dtpCompetencia.Value.Month.ToString
                                        C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                        C195.IND_OPER = IND_OPER
                                        C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                        'desta forma basta vir da tela como 0 para transferencia de saida 
                                        C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                        C195.COD_MOD = "55"
                                        C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                        C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                        C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                        C195.TXT_COMPL = ""
                                        C195.OrigemTela = CodAjApurReal
                                        C195.COD_ITEM = ""
                                        C195.NUM_ITEM = ""

                                        C195.COD_AJ_APUR = COD_AJ_APUR_42
                                        C195.VL_BC_ICMS = "0.00"
                                        C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim
                                        ' Same split as code 40. With base 1000, internal 18 and
                                        ' interstate 12, VL_ICMS is 60 and VL_OUTROS is 120.
                                        ' Double.ToString uses the current culture, so the decimal
                                        ' separator here can differ from the "0.00" literals set
                                        ' elsewhere.
                                        C195.VL_ICMS = (Funcoes.MyVal(dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)).ToString
                                        C195.VL_OUTROS = (Funcoes.MyVal(dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * (Funcoes.MyVal(dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim) / 100)).ToString
                                        C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim

                                        C195.ExcluirRegistroC195(CodAjApurReal, False)
                                        C195.IncluirRegistroC195(CodAjApurReal)
                                        C195.ExcluirRegistroC197(CodAjApurReal)
                                        C195.IncluirRegistroC197(CodAjApurReal)
                                        incluiuAlgumRegEFD = True
                                    Catch ex As Exception
                                        If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                            Exit Sub
                                        End If
                                    End Try

                                    Try
                                        CodAjApurReal = "43"

                                        C195.Mes = dtpCompetencia.Value.Month.ToString
                                        C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                        C195.IND_OPER = IND_OPER
                                        C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                        'desta forma basta vir da tela como 0 para transferencia de saida 
                                        C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                        C195.COD_MOD = "55"
                                        C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                        C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                        C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                        C195.TXT_COMPL = ""
                                        C195.OrigemTela = CodAjApurReal
                                        C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                        C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                        C195.COD_AJ_APUR = COD_AJ_APUR_43
                                        C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                        C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                        C195.VL_ICMS = dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                        C195.VL_OUTROS = dtg.SelectedRows(i).Cells("ValorPauta").Value.ToString.Trim
                                        C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                        C195.ExcluirRegistroC195(CodAjApurReal, False)
                                        C195.IncluirRegistroC195(CodAjApurReal)
                                        C195.ExcluirRegistroC197(CodAjApurReal)
                                        C195.IncluirRegistroC197(CodAjApurReal)
                                        incluiuAlgumRegEFD = True
                                    Catch ex As Exception
                                        If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                            Exit Sub
                                        End If
                                    End Try

                                    Try
                                        CodAjApurReal = "47"

                                        C195.Mes = dtpCompetencia.Value.Month.ToString
                                        C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                        C195.IND_OPER = IND_OPER
                                        C195.IND_EMIT = IIf(dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                        'desta forma basta vir da tela como 0 para transferencia de saida 
                                        C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                        C195.COD_MOD = "55"
                                        C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                        C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                        C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                        C195.TXT_COMPL = ""
                                        C195.OrigemTela = CodAjApurReal
                                        C195.COD_ITEM = ""
                                        C195.NUM_ITEM = ""

                                        C195.COD_AJ_APUR = COD_AJ_APUR_47
                                        C195.VL_BC_ICMS = "0.00"
                                        C195.ALIQ_ICMS = "0.00"
                                        ' Same value as code 46: ST value minus base × (internal −
                                        ' interstate) / 100. For ST 150, base 1000, rates 18 and
                                        ' 12 this is 90. It differs from code 46 in ALIQ_ICMS,
                                        ' which is "0.00" here and empty there.
                                        C195.VL_ICMS = Funcoes.MyVal(dtg.SelectedRows(i).Cells("ValorICMSSubsCalculado").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)
                                        C195.VL_OUTROS = "0.00"
                                        C195.UF = dtg.SelectedRows(i).Cells("C112_UF").Value.ToString.Trim
                                        C195.ExcluirRegistroC195(CodAjApurReal, False)
                                        C195.IncluirRegistroC195(CodAjApurReal)
                                        C195.ExcluirRegistroC197(CodAjApurReal)
                                        C195.IncluirRegistroC197(CodAjApurReal)
                                        incluiuAlgumRegEFD = True
                                    Catch ex As Exception
                                        If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                            Exit Sub
                                        End If
                                    End Try
                                End If

                                ' In the IndAtiv "2" path, codes 44 and 45 sit outside the IVA and
                                ' ValorPauta tests. They are therefore written for every row that
                                ' passes the test at the top of this path. In the IndAtiv "1"
                                ' path, code 44 needs one of IVAOpeIntUsadoCalculo, ValorPauta or
                                ' IVAAjustadoUsadoCalculo to be positive.
                                Try
                                    CodAjApurReal = "44"

                                    E113.REG = "113"
                                    E113.MES = dtpCompetencia.Value.Month.ToString
                                    E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                    E113.COD_AJ_APUR = COD_AJ_APUR_44
                                    E113.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    E113.IND_OPER = IND_OPER 'Como Ajuste de Débito. no futuro teremos de variar este 0 é Débito e 1 é Crédito
                                    E113.COD_MOD = "55"
                                    E113.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    E113.oSUB = ""
                                    E113.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                                    E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                    E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    ' Code 44 and code 45 below both take base × (internal −
                                    ' interstate) / 100 as the item value. Example: base 1000 with
                                    ' 18 and 12 gives 60 on each.
                                    E113.VL_AJ_ITEM = Funcoes.MyVal(dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)
                                    E113.IncluirRegistroE113(CodAjApurReal)

                                    ConsiderarRegistroE111 = True
                                    incluiuAlgumRegEFD = True

                                    E113.REG = "E111"
                                    E113.DESCR_COMPL_AJ = ""
                                    E113.ReconstituiRegistroE111(CX_COD_AJ_APUR_44, COD_AJ_APUR_44, "44", UF)
                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                    'desta forma basta vir da tela como 0 para transferencia de saida 
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                    C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    C195.TXT_COMPL = ""

                                    C195.OrigemTela = CodAjApurReal
                                    C195.ExcluirRegistroC195(C195.OrigemTela, False)
                                    C195.IncluirRegistroC195(C195.OrigemTela)
                                Catch ex As Exception
                                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                End Try

                                Try
                                    CodAjApurReal = "45"

                                    E113.REG = "113"
                                    E113.MES = dtpCompetencia.Value.Month.ToString
                                    E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                    E113.COD_AJ_APUR = COD_AJ_APUR_45
                                    E113.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    E113.IND_OPER = IND_OPER 'Como Ajuste de Débito. no futuro teremos de variar este 0 é Débito e 1 é Crédito
                                    E113.COD_MOD = "55"
                                    E113.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    E113.oSUB = ""
                                    E113.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                                    E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                    E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    E113.VL_AJ_ITEM = Funcoes.MyVal(dtg.SelectedRows(i).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(i).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(i).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)
                                    E113.IncluirRegistroE113(CodAjApurReal)

                                    ConsiderarRegistroE111 = True
                                    incluiuAlgumRegEFD = True

                                    E113.REG = "E111"
                                    E113.DESCR_COMPL_AJ = ""
                                    E113.ReconstituiRegistroE111(CX_COD_AJ_APUR_45, COD_AJ_APUR_45, "45", UF)
                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1") 'NESTA TELA, PARA COMPRAS É SEMPRE 1 
                                    'desta forma basta vir da tela como 0 para transferencia de saida 
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                    C195.SER = dtg.SelectedRows(i).Cells("Serie").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("Numero").Value.ToString.Trim
                                    C195.TXT_COMPL = ""

                                    C195.OrigemTela = CodAjApurReal
                                    C195.ExcluirRegistroC195(C195.OrigemTela, False)
                                    C195.IncluirRegistroC195(C195.OrigemTela)
                                Catch ex As Exception
                                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                End Try
                            End If

                        Else
                            MsgBox("Código do Ajuste somente para Caixas de Entrada Varejo/Atacado.", MsgBoxStyle.Exclamation, "Erro")
                            ConsiderarRegistroCalculando = False
                            Exit Sub
                        End If
                    End If

                ElseIf btnInterestaduaisUso3_4.Checked Then
                    If Not UF = "SP" And Not UF = "MG" Then
                        ' A row enters when CADPROD_VL_ICMS is positive, or when RegimeTributario
                        ' is "S" even if CADPROD_VL_ICMS is zero. In the second case only code 15
                        ' is written, because code 16 below also needs CADPROD_VL_ICMS above zero.
                        If Val(dtg.SelectedRows(i).Cells("CADPROD_VL_ICMS").Value.ToString.Replace(",", ".")) > 0.0 Or dtg.SelectedRows(i).Cells("RegimeTributario").Value.ToString = "S" Then
                            ConsiderarRegistroE111 = True
                        End If
                        ' Both 15 and 16 must be configured even for a row that will only get code
                        ' 15.
                        If ConsiderarRegistroE111 And (COD_AJ_APUR_15.Trim = "" Or COD_AJ_APUR_16.Trim = "") Then
                            MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                            ConsiderarRegistroE111 = False
                            Exit Sub
                        End If
                        If ConsiderarRegistroE111 Then
                            Try
                                CodAjApurReal = "15"

                                E113.REG = "113"
                                E113.MES = dtpCompetencia.Value.Month.ToString
                                E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                E113.COD_AJ_APUR = COD_AJ_APUR_15
                                E113.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                                E113.IND_OPER = IND_OPER
                                E113.COD_MOD = "55"
                                E113.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                                E113.oSUB = ""
                                E113.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                                E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                                E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                                E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("C170_VL_ICMS").Value.ToString
                                E113.IncluirRegistroE113(CodAjApurReal)

                                C195.Mes = dtpCompetencia.Value.Month.ToString
                                C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                C195.IND_OPER = IND_OPER
                                C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                C195.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                                C195.COD_MOD = "55"
                                C195.COD_SIT = "00"
                                C195.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                                C195.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                                C195.OrigemTela = CodAjApurReal
                                C195.ExcluirRegistroC195(C195.OrigemTela, False)
                                C195.IncluirRegistroC195(C195.OrigemTela)

                                If Funcoes.MyVal(CStr(dtg.SelectedRows(i).Cells("CADPROD_VL_ICMS").Value)) > 0.0 Then
                                    CodAjApurReal = "16"

                                    E113.REG = "113"
                                    E113.MES = dtpCompetencia.Value.Month.ToString
                                    E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                    E113.COD_AJ_APUR = COD_AJ_APUR_16
                                    E113.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                                    E113.IND_OPER = IND_OPER
                                    E113.COD_MOD = "55"
                                    E113.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                                    E113.oSUB = ""
                                    E113.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                                    E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                                    E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                                    E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                    E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                    E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("CADPROD_VL_ICMS").Value.ToString
                                    E113.IncluirRegistroE113(CodAjApurReal)

                                    C195.Mes = dtpCompetencia.Value.Month.ToString
                                    C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                    C195.IND_OPER = IND_OPER
                                    C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                    C195.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                                    C195.COD_MOD = "55"
                                    C195.COD_SIT = "00"
                                    C195.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                                    C195.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                                    C195.OrigemTela = CodAjApurReal
                                    C195.ExcluirRegistroC195(C195.OrigemTela, False)
                                    C195.IncluirRegistroC195(C195.OrigemTela)
                                End If

                                incluiuAlgumRegEFD = True
                            Catch ex As Exception
                                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                            End Try
                        End If
                    Else
                        ' Both values must be positive here. In the non-SP/MG path above, either
                        ' value is enough.
                        If Val(dtg.SelectedRows(i).Cells("C170_VL_ICMS").Value.ToString.Replace(",", ".")) > 0.0 And Val(dtg.SelectedRows(i).Cells("CADPROD_VL_ICMS").Value.ToString.Replace(",", ".")) > 0.0 Then
                            ConsiderarRegistroCalculando = True
                        End If
                        If ConsiderarRegistroCalculando And (COD_AJ_APUR_15.Trim = "" Or COD_AJ_APUR_16.Trim = "") Then
                            MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                            ConsiderarRegistroCalculando = False
                            Exit Sub
                        End If
                        If ConsiderarRegistroCalculando And COD_AJ_APUR_15.Trim <> "" And COD_AJ_APUR_16.Trim <> "" Then
                            Try
                                CodAjApurReal = "15"

                                C195.Mes = dtpCompetencia.Value.Month.ToString
                                C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                C195.IND_OPER = IND_OPER
                                C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                C195.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                                C195.COD_MOD = "55"
                                C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                C195.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                                C195.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                                C195.OrigemTela = CodAjApurReal
                                C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                C195.COD_AJ_APUR = COD_AJ_APUR_15
                                C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("C170_VL_BC_ICMS").Value.ToString.Trim
                                C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("C170_Aliq_ICMS").Value.ToString.Trim
                                C195.VL_ICMS = dtg.SelectedRows(i).Cells("C170_VL_ICMS").Value.ToString.Trim
                                C195.VL_OUTROS = "0.00"
                                C195.UF = dtg.SelectedRows(i).Cells("R150_PART_UF").Value.ToString.Trim
                                C195.ExcluirRegistroC195(CodAjApurReal, False)
                                C195.IncluirRegistroC195(CodAjApurReal)
                                C195.ExcluirRegistroC197(CodAjApurReal)
                                C195.IncluirRegistroC197(CodAjApurReal)
                            Catch ex As Exception
                                If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                    Exit Sub
                                End If
                            End Try

                            Try
                                CodAjApurReal = "16"

                                C195.Mes = dtpCompetencia.Value.Month.ToString
                                C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                C195.IND_OPER = IND_OPER
                                C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                C195.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                                C195.COD_MOD = "55"
                                C195.COD_SIT = dtg.SelectedRows(i).Cells("COD_SIT").Value.ToString.Trim
                                C195.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                                C195.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                                C195.OrigemTela = CodAjApurReal
                                C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                                C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                C195.COD_AJ_APUR = COD_AJ_APUR_16
                                C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("CADPROD_VL_BC_ICMS").Value.ToString.Trim
                                C195.ALIQ_ICMS = dtg.SelectedRows(i).Cells("CADPROD_Aliq_ICMS").Value.ToString.Trim
                                C195.VL_ICMS = dtg.SelectedRows(i).Cells("CADPROD_VL_ICMS").Value.ToString.Trim
                                C195.VL_OUTROS = "0.00"
                                C195.UF = dtg.SelectedRows(i).Cells("R150_PART_UF").Value.ToString.Trim
                                C195.ExcluirRegistroC195(CodAjApurReal, False)
                                C195.IncluirRegistroC195(CodAjApurReal)
                                C195.ExcluirRegistroC197(CodAjApurReal)
                                C195.IncluirRegistroC197(CodAjApurReal)
                                incluiuAlgumRegEFD = True
                            Catch ex As Exception
                                If MsgBox("Inclusão da Nota Não Efetuada: " & C195.NUM_DOC & vbNewLine & "Continuar?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                                    Exit Sub
                                End If
                            End Try
                        End If
                    End If

                ElseIf btnInterestaduaisUso3_4_7_A.Checked Then
                    ' A False return ends the click. Rows already written for earlier selections
                    ' are kept.
                    If Not GeraAjusteDiferencialAliquotaFCPRJ(ConsiderarRegistroCalculando, incluiuAlgumRegEFD, CStr(i)) Then
                        Exit Sub
                    End If

                ElseIf btnNFSaidasMateriaPrima.Checked Then
                    If ConsiderarRegistroE111 And COD_AJ_APUR_50.Trim = "" Then
                        If Not ModoSilencioso Then MsgBox("Código do Ajuste Origem tela 50, Referente ao ajuste não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                        ConsiderarRegistroE111 = False
                        Exit Sub
                    End If
                    ' Code 50 is written for every selected row, without a value test.
                    Try
                        CodAjApurReal = "50"

                        E113.REG = "113"
                        E113.MES = dtpCompetencia.Value.Month.ToString
                        E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                        E113.COD_AJ_APUR = COD_AJ_APUR_50
                        E113.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                        E113.IND_OPER = IND_OPER
                        E113.COD_MOD = "55"
                        E113.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                        E113.oSUB = ""
                        E113.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                        E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                        E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                        E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                        E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                        E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("VL_ICMS_CADPROD").Value.ToString
                        E113.IncluirRegistroE113(CodAjApurReal)

                        ConsiderarRegistroE111 = True
                        incluiuAlgumRegEFD = True

                        E113.REG = "E111"
                        E113.DESCR_COMPL_AJ = ""
                        ' Unlike the other rebuilds, both code arguments here are COD_AJ_APUR_50.
                        E113.ReconstituiRegistroE111(COD_AJ_APUR_50, COD_AJ_APUR_50, "50", UF)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                    End Try
                End If

                If btnDevolucao.Checked Then
                    ' A positive VL_Creditar sends RJ to the C195/C197 path further down and every
                    ' other state to the E113 path.
                    If Val(dtg.SelectedRows(i).Cells("VL_Creditar").Value.ToString.Replace(",", ".")) > 0.0 Then
                        If UF = "RJ" Then
                            ConsiderarRegistroCalculando = True
                        Else
                            ConsiderarRegistroE111 = True
                        End If
                    End If
                ElseIf btnTipoItem278.Checked Then
                    If Val(dtg.SelectedRows(i).Cells("C170_VL_ICMS").Value.ToString.Replace(",", ".")) > 0.0 Then
                        ConsiderarRegistroE111 = True
                    End If
                ElseIf dtg.Columns.Contains("VL_ESTORNO") Then
                    If Val(dtg.SelectedRows(i).Cells("VL_ESTORNO").Value.ToString.Replace(",", ".")) > 0.0 Then
                        ConsiderarRegistroE111 = True
                    End If
                End If

                ' COD_AJ_APUR here is the code chosen before the loop. For scenarios that choice
                ' did not cover, it holds its earlier value.
                If ConsiderarRegistroE111 And COD_AJ_APUR.Trim = "" Then
                    MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                    ConsiderarRegistroE111 = False
                    Exit Sub
                End If

                If btnSomenteDivergenciaEstorno.Checked Or btnNfeDevolucaoICMSST_EmissaoPropria.Checked Or btnTipoItem278.Checked Then
                    If ConsiderarRegistroE111 And COD_AJ_APUR.Trim <> "" Then
                        E113.REG = "113"
                        E113.MES = dtpCompetencia.Value.Month.ToString
                        E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                        E113.COD_AJ_APUR = COD_AJ_APUR
                        E113.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                        E113.IND_OPER = IND_OPER
                        E113.COD_MOD = dtg.SelectedRows(i).Cells("COD_MOD").Value.ToString.Trim
                        E113.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                        E113.oSUB = ""
                        E113.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                        E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                        E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                        E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                        E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                        ' Item type 278 takes its value from C170_VL_ICMS. The other scenarios
                        ' reach this point only through the VL_ESTORNO test above, so that column
                        ' exists.
                        If btnTipoItem278.Checked Then
                            E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("C170_VL_ICMS").Value.ToString.Trim
                        Else
                            E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("VL_ESTORNO").Value.ToString.Trim
                        End If
                        ' CodAjApurReal is the code chosen before the loop unless a scenario
                        ' branch above changed it for this row. For example, it is "24" for item
                        ' type 278 and "48" for return with own ICMS-ST issue.
                        E113.IncluirRegistroE113(CodAjApurReal)

                        C195.Mes = dtpCompetencia.Value.Month.ToString
                        C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                        C195.IND_OPER = IND_OPER
                        C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                        C195.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                        C195.COD_MOD = "55"
                        C195.COD_SIT = "00"
                        C195.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                        C195.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                        C195.TXT_COMPL = ""
                        C195.OrigemTela = CodAjApurReal
                        C195.ExcluirRegistroC195(C195.OrigemTela, False)
                        C195.IncluirRegistroC195(C195.OrigemTela)
                        incluiuAlgumRegEFD = True
                    End If
                ElseIf btnDevolucao.Checked Then
                    If UF = "RJ" Then
                        If ConsiderarRegistroCalculando Then
                            ' This separate check is needed because the check after the scenario
                            ' branches only applies when ConsiderarRegistroE111 is set. On the RJ
                            ' return path only ConsiderarRegistroCalculando is set, so a blank
                            ' code would otherwise pass through to the C195 write.
                            If COD_AJ_APUR.Trim = "" Then
                                MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                ConsiderarRegistroCalculando = False
                                Exit Sub
                            End If
                            C195.Mes = dtpCompetencia.Value.Month.ToString
                            C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                            C195.IND_OPER = IND_OPER
                            C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                            C195.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                            C195.COD_MOD = "55"
                            C195.COD_SIT = "00"
                            C195.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                            C195.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                            C195.TXT_COMPL = ""
                            C195.OrigemTela = CodAjApurReal
                            C195.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                            C195.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                            C195.COD_AJ_APUR = COD_AJ_APUR
                            C195.VL_BC_ICMS = dtg.SelectedRows(i).Cells("C170_VL_BC_ICMS").Value.ToString.Trim
                            ' The RJ return entry carries no rate; the amount credited is
                            ' VL_Creditar.
                            C195.ALIQ_ICMS = "0.00"
                            C195.VL_ICMS = dtg.SelectedRows(i).Cells("VL_Creditar").Value.ToString.Trim
                            C195.VL_OUTROS = "0.00"
                            C195.UF = UF
                            C195.ExcluirRegistroC195(CodAjApurReal, False)
                            C195.IncluirRegistroC195(CodAjApurReal)
                            C195.ExcluirRegistroC197(CodAjApurReal)
                            C195.IncluirRegistroC197(CodAjApurReal)
                            incluiuAlgumRegEFD = True
                        End If
                    Else
                        If ConsiderarRegistroE111 And COD_AJ_APUR.Trim <> "" Then
                            E113.REG = "113"
                            E113.MES = dtpCompetencia.Value.Month.ToString
                            E113.ANO = Format(dtpCompetencia.Value.Year, "0000")
                            E113.COD_AJ_APUR = COD_AJ_APUR
                            E113.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                            E113.IND_OPER = IND_OPER
                            E113.COD_MOD = dtg.SelectedRows(i).Cells("COD_MOD").Value.ToString.Trim
                            E113.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                            E113.oSUB = ""
                            E113.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                            E113.CHV_DOC = dtg.SelectedRows(i).Cells("CHV_NFE").Value.ToString.Trim
                            E113.DT_DOC = Format(CDate(dtg.SelectedRows(i).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                            E113.COD_ITEM = dtg.SelectedRows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                            E113.NUM_ITEM = dtg.SelectedRows(i).Cells("C170_NUM_ITEM").Value.ToString.Trim
                            E113.VL_AJ_ITEM = dtg.SelectedRows(i).Cells("VL_Creditar").Value.ToString.Trim
                            E113.IncluirRegistroE113(CodAjApurReal)

                            C195.Mes = dtpCompetencia.Value.Month.ToString
                            C195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                            C195.IND_OPER = IND_OPER
                            C195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                            C195.COD_PART = dtg.SelectedRows(i).Cells("COD_PART").Value.ToString.Trim
                            C195.COD_MOD = "55"
                            C195.COD_SIT = "00"
                            C195.SER = dtg.SelectedRows(i).Cells("SER").Value.ToString.Trim
                            C195.NUM_DOC = dtg.SelectedRows(i).Cells("NUM_DOC").Value.ToString.Trim
                            C195.TXT_COMPL = ""
                            C195.OrigemTela = CodAjApurReal
                            C195.ExcluirRegistroC195(C195.OrigemTela, False)
                            C195.IncluirRegistroC195(C195.OrigemTela)
                            incluiuAlgumRegEFD = True
                        End If
                    End If
                End If
            Next

            ' The guide is generated once after all rows, and only if at least one row produced a
            ' record.
            If btnInterestaduaisUso3_4_7_A.Checked And incluiuAlgumRegEFD Then
                GeraGuiaRecolhimentoTotalAjusteDiferencialAliquotaFCPRJ()
            End If

            ' This runs once after the loop, independent of what the rows produced. It sets
            ' incluiuAlgumRegEFD itself, so reaching it is enough to avoid the "nothing included"
            ' exit below.
            If btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then
                registroE220 = New E220(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                Dim ComplementoTemp As String = ""
                Dim ComplementoAjusteReferenciaTemp As String = ""
                Dim ComplementoDocumentoReferenciaTemp As String = ""
                CodAjApurReal = 48
                If Val(CodAjApurReal) > 0 Then
                    C195.ComplementoPadrao(COD_AJ_APUR_48, COD_AJ_APUR_48, ComplementoTemp, ComplementoAjusteReferenciaTemp, ComplementoDocumentoReferenciaTemp, CodAjApurReal)
                End If
                If ComplementoTemp.Trim.Length = 0 Then
                    ComplementoTemp = ComplementoTemp
                Else
                    ComplementoTemp = ComplementoTemp
                End If

                ' Each E220 entry takes its value from the ValorAjuste column of dtg2 and shares
                ' the one complement text built above.
                For i As Integer = 0 To dtg2.Rows.Count - 1
                    registroE220.REG = "E220"
                    registroE220.MES = dtpCompetencia.Value.Month
                    registroE220.ANO = dtpCompetencia.Value.Year
                    ' UF is taken from the first two characters of the configured code 48.
                    registroE220.UF = Mid(COD_AJ_APUR_48, 1, 2)
                    registroE220.COD_AJ_APUR = COD_AJ_APUR_48
                    registroE220.DESCR_COMPL_AJ = ComplementoTemp
                    registroE220.VL_AJ_APUR = dtg2.Rows(i).Cells("ValorAjuste").Value.ToString.Trim
                    ' Each row is excluded and then included. A failed insert only shows a
                    ' message, and incluiuAlgumRegEFD is still set on the next line.
                    registroE220.ExcluirRegistroE220()
                    If registroE220.IncluirRegistroE220() = False Then
                        MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    End If
                    incluiuAlgumRegEFD = True
                Next
                ' This loop walks every row of dtg, selected or not, whereas the row loop above
                ' uses SelectedRows only.
                For i As Integer = 0 To dtg.Rows.Count - 1
                    registroE220.REG = "240"
                    registroE220.MES = dtpCompetencia.Value.Month
                    registroE220.ANO = Format(dtpCompetencia.Value.Year, "0000")
                    registroE220.UF = Mid(COD_AJ_APUR_48, 1, 2)
                    registroE220.COD_AJ_APUR = COD_AJ_APUR_48
                    registroE220.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim
                    registroE220.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                    registroE220.SER = dtg.Rows(i).Cells("SER").Value.ToString.Trim
                    registroE220.oSUB = ""
                    registroE220.NUM_DOC = dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                    registroE220.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                    registroE220.CHV_DOC = dtg.Rows(i).Cells("CHV_NFE").Value.ToString.Trim
                    registroE220.DT_DOC = Format(CDate(dtg.Rows(i).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                    registroE220.VL_AJ_ITEM = dtg.Rows(i).Cells("VL_ICMS_ST_CADPROD").Value.ToString.Trim
                    registroE220.ExcluirRegistroE240()
                    If registroE220.IncluirRegistroE240() = False Then
                        MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                    End If
                Next
            End If

            strMsgAviso = ""

            ' When no row produced a record, the E111 rebuilds below are skipped and the click
            ' ends here. In silent mode it ends without the message and without LimpaGrid.
            If Not incluiuAlgumRegEFD Then
                strMsgAviso = "Erro ao Incluir ajustes automáticos!"
                If Not ModoSilencioso Then
                    MsgBox(strMsgAviso, MsgBoxStyle.Information, "MENSAGEM")
                    LimpaGrid()
                End If
                Exit Sub
            End If

            ' For GFE outside SP and Uso 3/4 outside SP, E111 is rebuilt once here for each code
            ' pair, after all E113 rows exist. The SP post-June path and code 50 instead rebuild
            ' inside the loop, once per row.
            If Not SomenteDivergencia And btnGFE_ICMSSTvsXML.Checked And Not UF = "SP" Then
                '**** ADICIONAR E111
                E113.REG = "E111"
                E113.DESCR_COMPL_AJ = ""
                E113.ReconstituiRegistroE111(CX_COD_AJ_APUR_25, COD_AJ_APUR_25, "25", UF)
                E113.REG = "E111"
                E113.DESCR_COMPL_AJ = ""
                E113.ReconstituiRegistroE111(CX_COD_AJ_APUR_26, COD_AJ_APUR_26, "26", UF)
            ElseIf btnInterestaduaisUso3_4.Checked And Not UF = "SP" Then
                E113.REG = "E111"
                E113.DESCR_COMPL_AJ = ""
                E113.ReconstituiRegistroE111(CX_COD_AJ_APUR_15, COD_AJ_APUR_15, "15", UF)
                E113.REG = "E111"
                E113.DESCR_COMPL_AJ = ""
                E113.ReconstituiRegistroE111(CX_COD_AJ_APUR_16, COD_AJ_APUR_16, "16", UF)
            ElseIf ConsiderarRegistroE111 Then
                E113.REG = "E111"
                E113.DESCR_COMPL_AJ = ""
                E113.ReconstituiRegistroE111(CX_COD_AJ_APUR, COD_AJ_APUR, CodAjApurReal, UF)
            End If
        End If

        If btnRelFCPRJ.Checked Then
            ' The FCPRJ option is open only to users that Funcoes.UsuarioHomologacaoInterna
            ' accepts. Everyone else gets the message and nothing is written.
            If Not Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) Then
                MsgBox("Funcionalidade em Desenvolvimento!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If
            ' Both 38 and 39 must be configured, whichever one IND_OPER selects below.
            If COD_AJ_APUR_38.Trim = "" Or COD_AJ_APUR_39.Trim = "" Then
                MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                Exit Sub
            End If
            ' IND_OPER "0" writes code 38 from VL_ICMS_FCP. Any other value writes code 39 from
            ' ValorEstorno.
            If IND_OPER = "0" Then
                Try
                    CodAjApurReal = "38"
                    If Not COD_AJ_APUR_38.Trim = "" Then
                        Dim Reconstituir_E111 As TORROREXFuncoes.E111
                        Dim VL_AJ_APUR As Double
                        Reconstituir_E111 = New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                        VL_AJ_APUR = 0.0
                        Reconstituir_E111.MES = dtpCompetencia.Value.Month
                        Reconstituir_E111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                        Reconstituir_E111.REG = "E111"
                        Reconstituir_E111.DESCR_COMPL_AJ = ""
                        Reconstituir_E111.COD_AJ_APUR = COD_AJ_APUR_38
                        For j As Integer = 0 To dtg.SelectedRows.Count - 1
                            ' The total is summed over the selected rows only. Example: 10.50,
                            ' 4.25 and 0.00 give 14.75. With no rows selected the total is 0. A
                            ' cell holding DBNull makes CDec throw, and the Catch below reports it
                            ' and ends the click.
                            VL_AJ_APUR += CDec(dtg.SelectedRows(j).Cells("VL_ICMS_FCP").Value)
                        Next
                        Reconstituir_E111.VL_AJ_APUR = VL_AJ_APUR
                        ' The exclusion runs before the inclusion. If the inclusion then returns
                        ' False, the user is told to redo the processing, because the exclusion
                        ' has already taken place.
                        Reconstituir_E111.ExcluirRegistroE111(CodAjApurReal)
                        If Not Reconstituir_E111.IncluirRegistroE111(CodAjApurReal, UF) Then
                            MsgBox("Reconstituição Não Efetuada do Registro E111! Refaça o Processamento!", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Inclusão do E111 Não Efetuada! Erro: " & ex.ToString, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End Try
            Else
                If Not COD_AJ_APUR_39.Trim = "" Then
                    Try
                        CodAjApurReal = "39"
                        If Not COD_AJ_APUR_38.Trim = "" Then
                            Dim Reconstituir_E111 As TORROREXFuncoes.E111
                            Dim VL_AJ_APUR As Double
                            Reconstituir_E111 = New TORROREXFuncoes.E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                            VL_AJ_APUR = 0.0
                            Reconstituir_E111.MES = dtpCompetencia.Value.Month
                            Reconstituir_E111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                            Reconstituir_E111.REG = "E111"
                            Reconstituir_E111.DESCR_COMPL_AJ = ""
                            Reconstituir_E111.COD_AJ_APUR = COD_AJ_APUR_39
                            For j As Integer = 0 To dtg.SelectedRows.Count - 1
                                VL_AJ_APUR += CDec(dtg.SelectedRows(j).Cells("ValorEstorno").Value)
                            Next
                            Reconstituir_E111.VL_AJ_APUR = VL_AJ_APUR
                            Reconstituir_E111.ExcluirRegistroE111(CodAjApurReal)
                            If Not Reconstituir_E111.IncluirRegistroE111(CodAjApurReal, UF) Then
                                MsgBox("Reconstituição Não Efetuada do Registro E111! Refaça o Processamento!", MsgBoxStyle.Information, "MENSAGEM")
                                Exit Sub
                            End If
                        End If
                    Catch ex As Exception
                        MsgBox("Inclusão do E111 Não Efetuada! Erro: " & ex.ToString, MsgBoxStyle.Exclamation, "MENSAGEM")
                        Exit Sub
                    End Try
                End If
            End If
        End If

        ' On this path the row loop did not run, so the flag passed in still holds its default
        ' False.
        If btn_FECP.Checked Then
            GeraAjusteFECP(incluiuAlgumRegEFD)
        End If

        If btnRelFOTRJ.Checked Then
            GeraAjustesFOTRJ()
        End If

        strMsgAviso = "Processamento Concluído Com Sucesso!"
        ' These flags come from the last processed row only, so the warning about existing records
        ' depends on that row.
        If ConsiderarRegistroE111 Then
            strMsgAviso &= vbNewLine & vbNewLine & "ATENÇÃO: Estes registros foram inseridos aos que eventualmente ja existiam. Para exclui-los faça-o diretamente na Tela do Registro E113!"
        ElseIf ConsiderarRegistroCalculando Then
            strMsgAviso &= vbNewLine & vbNewLine & "ATENÇÃO: Estes registros foram inseridos aos que eventualmente ja existiam. Para exclui-los faça-o diretamente na Tela do Registro C197!"
        End If

        If Not ModoSilencioso Then
            MsgBox(strMsgAviso, MsgBoxStyle.Information, "MENSAGEM")
            LimpaGrid()
        End If

    End Sub
End Class
