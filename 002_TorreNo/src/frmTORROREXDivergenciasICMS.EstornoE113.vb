Imports TORROREXFuncoes
Imports TORROREXFuncoes.Funcoes
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

    'Se Tiver Débito Fiscal Listado, Serão Inseridos Ajustes Automáticos E110/E111
    Private Sub btnGerarEstornoE113_Click(sender As System.Object, e As System.EventArgs) Handles btnGerarEstornoE113.Click

        Dim strMensagem As String
        Dim strCodigoAjuste As String
        Dim blnGravouC113 As Boolean
        Dim blnPodeGravarC113 As Boolean
        Dim blnPodeGravarC197 As Boolean

        If OperacaoProibida = True Then

            If ModoSilencioso = False Then
                MsgBox("Nenhuma Competência Está Aberta. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

            Exit Sub
        End If

        If MySettingsEstaServidorHistorico = "S" Then
            If ModoSilencioso = False Then
                MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If

            Exit Sub
        End If

        If ModoSilencioso = False Then
            If dtg.SelectedRows.Count = 0 Then
                MsgBox("Não Existem Registros Relacionados/Selecionados Na Tela Para Salvar", MsgBoxStyle.Exclamation, "MENSÄGEM")
                Return
            End If
        End If

        If ModoSilencioso = False Then
            If MsgBox("Deseja Salvar o Registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MENSAGEM") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If CredOutorgado = "S" Then
            'Não Grava
        Else : If btnRelFCPRJ.Checked = True Then
                'Somente Grava Na Relacao E Nao E Possivel Reconstituicao do Ajustes
            Else : If btn_AdicionalFECP.Checked = True Or btn_AdicionalFECPTotais.Checked = True Then
                Else : If btnRelFOTRJ.Checked = True Then
                    Else : If btnRelAjustesCombustivel.Checked = True Then
                        Else : If btnRelAjustesDiferimento.Checked = True Then
                            Else
                                If btnNfeDevolucaoICMSST_RegE210_E220.Checked = True Then GravarE220()

                                If ModoSilencioso = False Then
                                    For k As Integer = 0 To dtg.SelectedRows.Count - 1

                                        If SomenteDivergencia = False And btnGFE_ICMSSTvsXML.Checked = True Then
                                            If dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim.Length = 0 Then
                                                MsgBox("(113) Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                Return
                                            End If

                                            If dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim.Length = 0 Then
                                                MsgBox("(113) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                Return
                                            End If

                                            If dtg.SelectedRows(k).Cells("DataEmissao").Value.ToString.Trim.Length = 0 Then
                                                MsgBox("(113) Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                Return
                                            End If

                                            If dtg.SelectedRows(k).Cells("TotalDocArrecadacao").Value.ToString.Trim.Length = 0 Then
                                                MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                Return
                                            End If

                                        Else

                                            If dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim.Length = 0 Then
                                                MsgBox("(113) Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                Return
                                            End If

                                            If dtg.SelectedRows(k).Cells("COD_MOD").Value.ToString.Trim.Length = 0 Then
                                                MsgBox("(113) Modelo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                Return
                                            End If

                                            If dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim.Length = 0 Then
                                                MsgBox("(113) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                Return
                                            End If

                                            If dtg.SelectedRows(k).Cells("DT_DOC").Value.ToString.Trim.Length = 0 Then
                                                MsgBox("(113) Data da Emissão do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                Return
                                            End If

                                            If btnDevolucao.Checked = True Then
                                                If dtg.SelectedRows(k).Cells("VL_DIFERENCA").Value.ToString.Trim.Length = 0 Then
                                                    MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                    Return
                                                End If

                                            Else : If btnTipoItem278.Checked = True Then
                                                    If dtg.SelectedRows(k).Cells("C170_VL_ICMS").Value.ToString.Trim.Length = 0 Then
                                                        MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                        Return
                                                    End If
                                                Else : If btnInterestaduaisUso3_4.Checked = True Then
                                                        If dtg.SelectedRows(k).Cells("CADPROD_VL_ICMS").Value.ToString.Trim.Length = 0 Or dtg.SelectedRows(k).Cells("CADPROD_VL_ICMS").Value = 0 Then
                                                            MsgBox("(113) Valor do Ajuste (CADPROD_VL_ICMS) ou (CADPROD_VL_ICMS) é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                            Return
                                                        End If
                                                    Else : If btnInterestaduaisUso3_4_7_A.Checked = True Then
                                                            If dtg.SelectedRows(k).Cells("Diferencial_Valor_Mais_FCP").Value.ToString.Trim.Length = 0 Then
                                                                MsgBox("(113) Valor do Ajuste (Diferencial_Valor_Mais_FCP) é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                                Return
                                                            End If
                                                        Else : If btnNfeDevolucaoICMSST_EmissaoPropria.Checked = True Then
                                                            Else : If btnNFSaidasMateriaPrima.Checked = True Then
                                                                    If dtg.SelectedRows(k).Cells("VL_ICMS_CADPROD").Value.ToString.Trim.Length = 0 Then
                                                                        MsgBox("(113) Valor do Ajuste (VL_ICMS_CADPROD) é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                                        Return
                                                                    End If
                                                                Else
                                                                    If btnNfeDevolucaoICMSST_RegE210_E220.Checked = False AndAlso dtg.SelectedRows(k).Cells("VL_ESTORNO").Value.ToString.Trim.Length = 0 Then
                                                                        MsgBox("(113) Valor do Ajuste é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                                                                        Return
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If

                                    Next
                                End If

                                strCodigoAjuste = ""

                                If btnDevolucao.Checked = True Then

                                    COD_AJ_APUR = COD_AJ_APUR_23
                                    strCodigoAjuste = "23"
                                Else : If btnTipoItem278.Checked = True Then
                                        'Se Nota de Participante Varejo ou Atacado Contiver Mercadorias com Valores de ICMS Classificadas como Ativo Imobilizado, Consumo ou Outros Insumos/Itens de NCMs 0101 a 3919 
                                        COD_AJ_APUR = COD_AJ_APUR_24
                                        strCodigoAjuste = "24"
                                    Else : If btnFEEF.Checked = True Then
                                            COD_AJ_APUR = COD_AJ_APUR_19
                                            strCodigoAjuste = "19"

                                        Else : If strOrigemTela = "21" Then
                                                COD_AJ_APUR = COD_AJ_APUR_21
                                                strCodigoAjuste = "21"
                                            Else : If strOrigemTela = "22" Then
                                                    COD_AJ_APUR = COD_AJ_APUR_22
                                                    strCodigoAjuste = "22"

                                                Else : If btnNfeDevolucaoICMSST_EmissaoPropria.Checked = True Then
                                                        COD_AJ_APUR = COD_AJ_APUR_48
                                                        strCodigoAjuste = "48"

                                                    Else : If btnNFSaidasMateriaPrima.Checked = True Then
                                                            COD_AJ_APUR = COD_AJ_APUR_50
                                                            strCodigoAjuste = "50"
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If

                                Dim objE111 As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
                                Dim objC195 As New C195(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                                Dim blnGrava114 As Boolean = True
                                Dim blnGrava115 As Boolean = True
                                Dim blnGrava116 As Boolean = True
                                Dim blnGrava117 As Boolean = True

                                blnGravouC113 = False

                                For k As Integer = 0 To dtg.SelectedRows.Count - 1

                                    blnPodeGravarC113 = False
                                    blnPodeGravarC197 = False

                                    If SomenteDivergencia = False And btnGFE_ICMSSTvsXML.Checked = True Then
                                        If CDate(Format(dtpCompetencia.Value.Year, "0000") & "/" & dtpCompetencia.Value.Month) <= CDate("2020/06") Or (UF <> "SP" And UF <> "RJ") Then
                                            If UF <> "SP" Then
                                                If Val(dtg.SelectedRows(k).Cells("TotalDocArrecadacao").Value.ToString.Replace(",", ".")) > 0 Then
                                                    blnPodeGravarC113 = True
                                                End If

                                                If blnPodeGravarC113 = True And (COD_AJ_APUR_25.Trim = "" Or COD_AJ_APUR_26.Trim = "") Then
                                                    If ModoSilencioso = False Then
                                                        MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                                    End If

                                                    blnPodeGravarC113 = False
                                                    Exit Sub
                                                End If

                                                If blnPodeGravarC113 = True And COD_AJ_APUR_25.Trim <> "" And COD_AJ_APUR_26.Trim <> "" Then
                                                    Try
                                                        strCodigoAjuste = "25"

                                                        objE111.REG = "113"
                                                        objE111.MES = dtpCompetencia.Value.Month
                                                        objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                        objE111.COD_AJ_APUR = COD_AJ_APUR_25
                                                        objE111.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                        objE111.IND_OPER = IND_OPER
                                                        objE111.COD_MOD = "55"
                                                        objE111.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                        objE111.oSUB = ""
                                                        objE111.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                        objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                        objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                                        objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                        objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                        objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString
                                                        objE111.IncluirRegistroE113(strCodigoAjuste)

                                                        objC195.Mes = dtpCompetencia.Value.Month
                                                        objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                        objC195.IND_OPER = IND_OPER
                                                        objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                        objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                        objC195.COD_MOD = "55"
                                                        objC195.COD_SIT = "00"
                                                        objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                        objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                        objC195.TXT_COMPL = ""

                                                        objC195.OrigemTela = strCodigoAjuste

                                                        objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                                        objC195.IncluirRegistroC195(objC195.OrigemTela)

                                                        strCodigoAjuste = "26"
                                                        objE111.REG = "113"
                                                        objE111.MES = dtpCompetencia.Value.Month
                                                        objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                        objE111.COD_AJ_APUR = COD_AJ_APUR_26
                                                        objE111.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                        objE111.IND_OPER = IND_OPER
                                                        objE111.COD_MOD = "55"
                                                        objE111.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                        objE111.oSUB = ""
                                                        objE111.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                        objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                        objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                                        objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                        objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                        objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString
                                                        objE111.IncluirRegistroE113(strCodigoAjuste)

                                                        objC195.Mes = dtpCompetencia.Value.Month
                                                        objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                        objC195.IND_OPER = IND_OPER
                                                        objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                        objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                        objC195.COD_MOD = "55"
                                                        objC195.COD_SIT = "00"
                                                        objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                        objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                        objC195.OrigemTela = strCodigoAjuste

                                                        objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                                        objC195.IncluirRegistroC195(objC195.OrigemTela)

                                                        blnGravouC113 = True

                                                    Catch ex As Exception
                                                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")

                                                    End Try

                                                End If

                                            Else
                                                If Val(dtg.SelectedRows(k).Cells("ValorICMSCalculado").Value.ToString.Replace(",", ".")) > 0 And Val(dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0 Then
                                                    blnPodeGravarC197 = True
                                                End If

                                                If blnPodeGravarC197 = True And (COD_AJ_APUR_25.Trim = "" Or COD_AJ_APUR_26.Trim = "" Or COD_AJ_APUR_27.Trim = "" Or COD_AJ_APUR_28.Trim = "") Then
                                                    MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                                    blnPodeGravarC197 = False
                                                    Exit Sub
                                                End If

                                                If blnPodeGravarC197 = True And COD_AJ_APUR_25.Trim <> "" And COD_AJ_APUR_26.Trim <> "" And COD_AJ_APUR_27.Trim <> "" And COD_AJ_APUR_28.Trim <> "" Then
                                                    Try
                                                        strCodigoAjuste = "25"
                                                        objC195.Mes = dtpCompetencia.Value.Month
                                                        objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                        objC195.IND_OPER = IND_OPER
                                                        objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                        objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                        objC195.COD_MOD = "55"
                                                        objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                        objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                        objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                        objC195.TXT_COMPL = ""

                                                        objC195.OrigemTela = strCodigoAjuste

                                                        objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                        objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                        objC195.COD_AJ_APUR = COD_AJ_APUR_25
                                                        objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim
                                                        objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("ICMSAliqFinalOpeIntUsadoCalculo").Value.ToString.Trim
                                                        objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSCalculado").Value.ToString.Trim
                                                        objC195.VL_OUTROS = "0.00"

                                                        objC195.UF = UF

                                                        objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                        objC195.IncluirRegistroC195(strCodigoAjuste)

                                                        objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                        objC195.IncluirRegistroC197(strCodigoAjuste)

                                                    Catch ex As Exception
                                                        If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                            Exit Sub
                                                        End If
                                                    End Try

                                                    Try
                                                        strCodigoAjuste = "26"
                                                        objC195.Mes = dtpCompetencia.Value.Month
                                                        objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                        objC195.IND_OPER = IND_OPER
                                                        objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                        objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                        objC195.COD_MOD = "55"
                                                        objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                        objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                        objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                        objC195.TXT_COMPL = ""

                                                        objC195.OrigemTela = strCodigoAjuste

                                                        objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                        objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                        objC195.COD_AJ_APUR = COD_AJ_APUR_26
                                                        objC195.VL_BC_ICMS = "0.00"
                                                        objC195.ALIQ_ICMS = "0.00"
                                                        objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSCalculado").Value.ToString.Trim
                                                        objC195.VL_OUTROS = "0.00"

                                                        objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                        objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                        objC195.IncluirRegistroC195(strCodigoAjuste)

                                                        objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                        objC195.IncluirRegistroC197(strCodigoAjuste)

                                                    Catch ex As Exception
                                                        If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                            Exit Sub
                                                        End If
                                                    End Try

                                                    Try
                                                        strCodigoAjuste = "27"
                                                        objC195.Mes = dtpCompetencia.Value.Month
                                                        objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                        objC195.IND_OPER = IND_OPER
                                                        objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                        objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                        objC195.COD_MOD = "55"
                                                        objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                        objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                        objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                        objC195.TXT_COMPL = ""

                                                        objC195.OrigemTela = strCodigoAjuste

                                                        objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                        objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                        objC195.COD_AJ_APUR = COD_AJ_APUR_27
                                                        objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                                        objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                                        objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                                        objC195.VL_OUTROS = "0.00"

                                                        objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                        objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                        objC195.IncluirRegistroC195(strCodigoAjuste)

                                                        objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                        objC195.IncluirRegistroC197(strCodigoAjuste)

                                                    Catch ex As Exception
                                                        If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                            Exit Sub
                                                        End If
                                                    End Try

                                                    Try
                                                        strCodigoAjuste = "28"
                                                        objC195.Mes = dtpCompetencia.Value.Month
                                                        objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                        objC195.IND_OPER = IND_OPER
                                                        objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                        objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                        objC195.COD_MOD = "55"
                                                        objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                        objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                        objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                        objC195.TXT_COMPL = ""

                                                        objC195.OrigemTela = strCodigoAjuste

                                                        objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                        objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                        objC195.COD_AJ_APUR = COD_AJ_APUR_28
                                                        objC195.VL_BC_ICMS = "0.00"
                                                        objC195.ALIQ_ICMS = "0.00"
                                                        objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                                        objC195.VL_OUTROS = "0.00"

                                                        objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                        objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                        objC195.IncluirRegistroC195(strCodigoAjuste)

                                                        objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                        objC195.IncluirRegistroC197(strCodigoAjuste)

                                                        blnGravouC113 = True

                                                    Catch ex As Exception
                                                        If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                            Exit Sub
                                                        End If
                                                    End Try

                                                End If

                                            End If

                                        Else
                                            If UF = "SP" Then
                                                If Val(dtg.SelectedRows(k).Cells("ValorICMSCalculado").Value.ToString.Replace(",", ".")) > 0 Or Val(dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0 Then
                                                    blnPodeGravarC197 = True
                                                End If

                                                If IndAtiv = "1" Then

                                                    If blnPodeGravarC197 = True And (COD_AJ_APUR_40.Trim = "" Or COD_AJ_APUR_41.Trim = "" Or COD_AJ_APUR_42.Trim = "" Or COD_AJ_APUR_43.Trim = "") Then
                                                        MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                                        blnPodeGravarC197 = False
                                                        Exit Sub
                                                    End If

                                                    If blnPodeGravarC197 = True And COD_AJ_APUR_40.Trim <> "" And COD_AJ_APUR_41.Trim <> "" And COD_AJ_APUR_42.Trim <> "" And COD_AJ_APUR_43.Trim <> "" Then

                                                        If CDbl(dtg.SelectedRows(k).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim) > 0 Or CDbl(dtg.SelectedRows(k).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim) > 0 Then

                                                            If Val(dtg.SelectedRows(k).Cells("ValorICMSCalculado").Value.ToString.Replace(",", ".")) > 0 Or Val(dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0 Then
                                                                Try
                                                                    strCodigoAjuste = "40"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    If blnGrava114 = True Then
                                                                        objC195.ExcluirRegistroC195C197OriremTela()
                                                                        blnGrava114 = False
                                                                    End If

                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = "Valor da Base ICMS ST - " & dtg.SelectedRows(k).Cells("TotalValorBaseICMSSubsCalculado").Value.ToString.Trim & " Valor ST - " & dtg.SelectedRows(k).Cells("TotalICMSSubCalculado").Value.ToString.Trim

                                                                    objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                    objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_40
                                                                    objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim
                                                                    objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim
                                                                    objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                                                    objC195.VL_OUTROS = dtg.SelectedRows(k).Cells("ValorICMSCalculado").Value.ToString.Trim

                                                                    objC195.UF = UF

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try
                                                            End If

                                                            If Val(dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0 Then
                                                                Try
                                                                    strCodigoAjuste = "41"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    If blnGrava115 = True Then
                                                                        objC195.ExcluirRegistroC195C197OriremTela()
                                                                        blnGrava115 = False
                                                                    End If

                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                    objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_41
                                                                    objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                                                    objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                                                    objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim

                                                                    If CDbl(dtg.SelectedRows(k).Cells("ICMSAliqFinalOpeIntUsadoCalculo").Value.ToString.Trim) > 12 Then
                                                                        objC195.VL_OUTROS = dtg.SelectedRows(k).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim
                                                                    Else
                                                                        objC195.VL_OUTROS = dtg.SelectedRows(k).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim
                                                                    End If

                                                                    objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try
                                                            End If

                                                        End If

                                                        If CDbl(dtg.SelectedRows(k).Cells("ValorPauta").Value.ToString.Trim) > 0 Then

                                                            If Val(dtg.SelectedRows(k).Cells("ValorICMSCalculado").Value.ToString.Replace(",", ".")) > 0 Then
                                                                Try
                                                                    strCodigoAjuste = "42"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    If blnGrava116 = True Then
                                                                        objC195.ExcluirRegistroC195C197OriremTela()
                                                                        blnGrava116 = False
                                                                    End If

                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                    objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_42
                                                                    objC195.VL_BC_ICMS = "0.00"
                                                                    objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim
                                                                    objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                                                    objC195.VL_OUTROS = dtg.SelectedRows(k).Cells("ValorICMSCalculado").Value.ToString.Trim

                                                                    objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try
                                                            End If

                                                            If Val(dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0 Then
                                                                Try
                                                                    strCodigoAjuste = "43"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    If blnGrava117 = True Then
                                                                        objC195.ExcluirRegistroC195C197OriremTela()
                                                                        blnGrava117 = False
                                                                    End If

                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                    objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_43
                                                                    objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                                                    objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                                                    objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                                                    objC195.VL_OUTROS = dtg.SelectedRows(k).Cells("ValorPauta").Value.ToString.Trim

                                                                    objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try
                                                            End If

                                                        End If

                                                        If CDbl(dtg.SelectedRows(k).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim) > 0 Or CDbl(dtg.SelectedRows(k).Cells("ValorPauta").Value.ToString.Trim) > 0 Or CDbl(dtg.SelectedRows(k).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim) > 0 Then
                                                            Try
                                                                strCodigoAjuste = "44"
                                                                objE111.REG = "113"
                                                                objE111.MES = dtpCompetencia.Value.Month
                                                                objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                                objE111.COD_AJ_APUR = COD_AJ_APUR_44
                                                                objE111.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                objE111.IND_OPER = IND_OPER
                                                                objE111.COD_MOD = "55"
                                                                objE111.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                objE111.oSUB = ""
                                                                objE111.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                                objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                                                objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                                objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString
                                                                objE111.IncluirRegistroE113(strCodigoAjuste)

                                                                blnPodeGravarC113 = True
                                                                blnGravouC113 = True

                                                                objE111.REG = "E111"
                                                                objE111.DESCR_COMPL_AJ = ""
                                                                objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR_44, COD_AJ_APUR_44, "44", UF)

                                                                objC195.Mes = dtpCompetencia.Value.Month
                                                                objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                objC195.IND_OPER = IND_OPER
                                                                objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                                objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                objC195.COD_MOD = "55"
                                                                objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                objC195.TXT_COMPL = "A data do recolhimento - " & Format(dtg.SelectedRows(k).Cells("C112_DT_PGTO").Value, "dd/MM/yyyy") & " O codigo da receita utilizado - " & dtg.SelectedRows(k).Cells("C112_COD_REC").Value.ToString.Trim & " O Valor recolhido - " & dtg.SelectedRows(k).Cells("C112_VL_DA").Value.ToString.Trim
                                                                objC195.OrigemTela = strCodigoAjuste

                                                                objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                                                objC195.IncluirRegistroC195(objC195.OrigemTela)

                                                            Catch ex As Exception
                                                                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                                            End Try
                                                        End If

                                                    End If

                                                Else : If IndAtiv = "2" Then

                                                        If blnPodeGravarC197 = True And (COD_AJ_APUR_40.Trim = "" Or COD_AJ_APUR_41.Trim = "" Or COD_AJ_APUR_42.Trim = "" Or COD_AJ_APUR_43.Trim = "" Or COD_AJ_APUR_44.Trim = "" Or COD_AJ_APUR_45.Trim = "" Or COD_AJ_APUR_46.Trim = "" Or COD_AJ_APUR_47.Trim = "") Then
                                                            MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                                            blnPodeGravarC197 = False
                                                            Exit Sub
                                                        End If

                                                        If blnPodeGravarC197 = True And COD_AJ_APUR_40.Trim <> "" And COD_AJ_APUR_41.Trim <> "" And COD_AJ_APUR_42.Trim <> "" And COD_AJ_APUR_43.Trim <> "" And COD_AJ_APUR_46.Trim <> "" And COD_AJ_APUR_47.Trim <> "" Then

                                                            If CDbl(dtg.SelectedRows(k).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim) > 0 Or CDbl(dtg.SelectedRows(k).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim) > 0 Then
                                                                Try
                                                                    strCodigoAjuste = "40"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                    objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_40
                                                                    objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim
                                                                    objC195.ALIQ_ICMS = Funcoes.MyVal(dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim)
                                                                    objC195.VL_ICMS = Funcoes.MyVal(objC195.VL_BC_ICMS) * (Funcoes.MyVal(objC195.ALIQ_ICMS) / 100)
                                                                    objC195.VL_OUTROS = Funcoes.MyVal(objC195.VL_BC_ICMS) * (Funcoes.MyVal(dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim) / 100)

                                                                    objC195.UF = UF

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try

                                                                Try
                                                                    strCodigoAjuste = "41"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                    objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_41
                                                                    objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                                                    objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                                                    objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim

                                                                    If CDbl(dtg.SelectedRows(k).Cells("ICMSAliqFinalOpeIntUsadoCalculo").Value.ToString.Trim) > 12 Then
                                                                        objC195.VL_OUTROS = dtg.SelectedRows(k).Cells("IVAAjustadoUsadoCalculo").Value.ToString.Trim
                                                                    Else
                                                                        objC195.VL_OUTROS = dtg.SelectedRows(k).Cells("IVAOpeIntUsadoCalculo").Value.ToString.Trim
                                                                    End If

                                                                    objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try

                                                                Try
                                                                    strCodigoAjuste = "46"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    objC195.COD_ITEM = ""
                                                                    objC195.NUM_ITEM = ""

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_46
                                                                    objC195.VL_BC_ICMS = "0.00"
                                                                    objC195.ALIQ_ICMS = ""
                                                                    objC195.VL_ICMS = Funcoes.MyVal(dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)
                                                                    objC195.VL_OUTROS = "0.00"

                                                                    objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try
                                                            End If

                                                            If CDbl(dtg.SelectedRows(k).Cells("ValorPauta").Value.ToString.Trim) > 0 Then
                                                                Try
                                                                    strCodigoAjuste = "42"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    objC195.COD_ITEM = ""
                                                                    objC195.NUM_ITEM = ""

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_42
                                                                    objC195.VL_BC_ICMS = "0.00"
                                                                    objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim
                                                                    objC195.VL_ICMS = Funcoes.MyVal(dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)
                                                                    objC195.VL_OUTROS = Funcoes.MyVal(dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * (Funcoes.MyVal(dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim) / 100)

                                                                    objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try

                                                                Try
                                                                    strCodigoAjuste = "43"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                    objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_43
                                                                    objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("ValorBaseICMSSubsCalculado").Value.ToString.Trim
                                                                    objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim
                                                                    objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                                                    objC195.VL_OUTROS = dtg.SelectedRows(k).Cells("ValorPauta").Value.ToString.Trim

                                                                    objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try

                                                                Try
                                                                    strCodigoAjuste = "47"
                                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                    objC195.IND_OPER = IND_OPER
                                                                    objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                    objC195.COD_MOD = "55"
                                                                    objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                    objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                    objC195.TXT_COMPL = ""

                                                                    objC195.OrigemTela = strCodigoAjuste

                                                                    objC195.COD_ITEM = ""
                                                                    objC195.NUM_ITEM = ""

                                                                    objC195.COD_AJ_APUR = COD_AJ_APUR_47
                                                                    objC195.VL_BC_ICMS = "0.00"
                                                                    objC195.ALIQ_ICMS = "0.00"
                                                                    objC195.VL_ICMS = Funcoes.MyVal(dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)
                                                                    objC195.VL_OUTROS = "0.00"

                                                                    objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                                    blnGravouC113 = True

                                                                Catch ex As Exception
                                                                    If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                        Exit Sub
                                                                    End If
                                                                End Try
                                                            End If

                                                            Try
                                                                strCodigoAjuste = "44"
                                                                objE111.REG = "113"
                                                                objE111.MES = dtpCompetencia.Value.Month
                                                                objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                                objE111.COD_AJ_APUR = COD_AJ_APUR_44
                                                                objE111.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                objE111.IND_OPER = IND_OPER
                                                                objE111.COD_MOD = "55"
                                                                objE111.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                objE111.oSUB = ""
                                                                objE111.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                                objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                                                objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                                objE111.VL_AJ_ITEM = Funcoes.MyVal(dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)
                                                                objE111.IncluirRegistroE113(strCodigoAjuste)

                                                                blnPodeGravarC113 = True
                                                                blnGravouC113 = True

                                                                objE111.REG = "E111"
                                                                objE111.DESCR_COMPL_AJ = ""
                                                                objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR_44, COD_AJ_APUR_44, "44", UF)

                                                                objC195.Mes = dtpCompetencia.Value.Month
                                                                objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                objC195.IND_OPER = IND_OPER
                                                                objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                                objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                objC195.COD_MOD = "55"
                                                                objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                objC195.TXT_COMPL = ""
                                                                objC195.OrigemTela = strCodigoAjuste

                                                                objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                                                objC195.IncluirRegistroC195(objC195.OrigemTela)

                                                            Catch ex As Exception
                                                                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                                            End Try

                                                            Try
                                                                strCodigoAjuste = "45"
                                                                objE111.REG = "113"
                                                                objE111.MES = dtpCompetencia.Value.Month
                                                                objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                                objE111.COD_AJ_APUR = COD_AJ_APUR_45
                                                                objE111.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                objE111.IND_OPER = IND_OPER
                                                                objE111.COD_MOD = "55"
                                                                objE111.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                objE111.oSUB = ""
                                                                objE111.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                                objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DataEmissao").Value.ToString.Trim), "dd/MM/yyyy")
                                                                objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                                objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                                objE111.VL_AJ_ITEM = Funcoes.MyVal(dtg.SelectedRows(k).Cells("ValorBaseICMSCalculado").Value.ToString.Trim) * ((Funcoes.MyVal(dtg.SelectedRows(k).Cells("ICMSAliqOpeIntUsadoCalculo").Value.ToString.Trim) - Funcoes.MyVal(dtg.SelectedRows(k).Cells("Aliq_InterEstadual").Value.ToString.Trim)) / 100)
                                                                objE111.IncluirRegistroE113(strCodigoAjuste)

                                                                blnPodeGravarC113 = True
                                                                blnGravouC113 = True

                                                                objE111.REG = "E111"
                                                                objE111.DESCR_COMPL_AJ = ""
                                                                objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR_45, COD_AJ_APUR_45, "45", UF)

                                                                objC195.Mes = dtpCompetencia.Value.Month
                                                                objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                                objC195.IND_OPER = IND_OPER
                                                                objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                                objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                                objC195.COD_MOD = "55"
                                                                objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                                objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                                objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                                objC195.TXT_COMPL = ""
                                                                objC195.OrigemTela = strCodigoAjuste

                                                                objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                                                objC195.IncluirRegistroC195(objC195.OrigemTela)

                                                            Catch ex As Exception
                                                                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                                            End Try

                                                        End If

                                                    Else
                                                        MsgBox("Código do Ajuste somente para Caixas de Entrada Varejo/Atacado.", MsgBoxStyle.Exclamation, "Erro")
                                                        blnPodeGravarC197 = False
                                                        Exit Sub
                                                    End If
                                                End If

                                            Else
                                                If UF = "RJ" Then

                                                    If Val(dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Replace(",", ".")) > 0 And Val(dtg.SelectedRows(k).Cells("Valor_ST_FCPST").Value.ToString.Replace(",", ".")) > 0 Then
                                                        blnPodeGravarC197 = True
                                                    End If

                                                    ' Only a row with both values gets the 71/72 adjustments.
                                                    If blnPodeGravarC197 = True Then
                                                        Try
                                                            strCodigoAjuste = "71"
                                                            objC195.Mes = dtpCompetencia.Value.Month
                                                            objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                            objC195.IND_OPER = IND_OPER
                                                            objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                            objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                            objC195.COD_MOD = "55"
                                                            objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                            objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                            objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                            objC195.TXT_COMPL = ""

                                                            objC195.OrigemTela = strCodigoAjuste

                                                            objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                            objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                            objC195.COD_AJ_APUR = "RJ71000001"
                                                            objC195.VL_BC_ICMS = "0.00"
                                                            objC195.ALIQ_ICMS = "0.00"
                                                            objC195.VL_ICMS = dtg.SelectedRows(k).Cells("ValorICMSSubsCalculado").Value.ToString.Trim
                                                            objC195.VL_OUTROS = "0.00"

                                                            objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                            objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                            objC195.IncluirRegistroC195(strCodigoAjuste)

                                                            objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                            objC195.IncluirRegistroC197(strCodigoAjuste)
                                                        Catch ex As Exception
                                                            If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                Exit Sub
                                                            End If
                                                        End Try

                                                        Try
                                                            strCodigoAjuste = "72"
                                                            objC195.Mes = dtpCompetencia.Value.Month
                                                            objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                            objC195.IND_OPER = IND_OPER
                                                            objC195.IND_EMIT = IIf(dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim = CaixaEntrada, "0", "1")
                                                            objC195.COD_PART = dtg.SelectedRows(k).Cells("CNPJCPFEmitente").Value.ToString.Trim
                                                            objC195.COD_MOD = "55"
                                                            objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                            objC195.SER = dtg.SelectedRows(k).Cells("Serie").Value.ToString.Trim
                                                            objC195.NUM_DOC = dtg.SelectedRows(k).Cells("Numero").Value.ToString.Trim
                                                            objC195.TXT_COMPL = ""

                                                            objC195.OrigemTela = strCodigoAjuste

                                                            objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                            objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                            objC195.COD_AJ_APUR = "RJ71000002"
                                                            objC195.VL_BC_ICMS = "0.00"
                                                            objC195.ALIQ_ICMS = "0.00"
                                                            objC195.VL_ICMS = dtg.SelectedRows(k).Cells("Valor_FCPST").Value.ToString.Trim
                                                            objC195.VL_OUTROS = "0.00"

                                                            objC195.UF = dtg.SelectedRows(k).Cells("C112_UF").Value.ToString.Trim

                                                            objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                            objC195.IncluirRegistroC195(strCodigoAjuste)

                                                            objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                            objC195.IncluirRegistroC197(strCodigoAjuste)

                                                            blnGravouC113 = True

                                                        Catch ex As Exception
                                                            If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                                Exit Sub
                                                            End If
                                                        End Try
                                                    End If

                                                End If

                                            End If

                                        End If

                                    Else
                                        If btnInterestaduaisUso3_4.Checked = True Then
                                            If UF <> "SP" And UF <> "MG" Then

                                                If Val(dtg.SelectedRows(k).Cells("CADPROD_VL_ICMS").Value.ToString.Replace(",", ".")) > 0 Or dtg.SelectedRows(k).Cells("RegimeTributario").Value.ToString = "S" Then
                                                    blnPodeGravarC113 = True
                                                End If

                                                If blnPodeGravarC113 = True And (COD_AJ_APUR_15.Trim = "" Or COD_AJ_APUR_16.Trim = "") Then
                                                    MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                                    blnPodeGravarC113 = False
                                                    Exit Sub
                                                End If

                                                If blnPodeGravarC113 = True Then
                                                    Try
                                                        strCodigoAjuste = "15"
                                                        objE111.REG = "113"
                                                        objE111.MES = dtpCompetencia.Value.Month
                                                        objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                        objE111.COD_AJ_APUR = COD_AJ_APUR_15
                                                        objE111.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                        objE111.IND_OPER = IND_OPER
                                                        objE111.COD_MOD = "55"
                                                        objE111.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                        objE111.oSUB = ""
                                                        objE111.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                        objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                        objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                                                        objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                        objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                        objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("C170_VL_ICMS").Value.ToString
                                                        objE111.IncluirRegistroE113(strCodigoAjuste)

                                                        objC195.Mes = dtpCompetencia.Value.Month
                                                        objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                        objC195.IND_OPER = IND_OPER
                                                        objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                        objC195.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                        objC195.COD_MOD = "55"
                                                        objC195.COD_SIT = "00"
                                                        objC195.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                        objC195.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                        objC195.OrigemTela = strCodigoAjuste
                                                        objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                                        objC195.IncluirRegistroC195(objC195.OrigemTela)

                                                        If Funcoes.MyVal(dtg.SelectedRows(k).Cells("CADPROD_VL_ICMS").Value) > 0 Then
                                                            strCodigoAjuste = "16"
                                                            objE111.REG = "113"
                                                            objE111.MES = dtpCompetencia.Value.Month
                                                            objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                            objE111.COD_AJ_APUR = COD_AJ_APUR_16
                                                            objE111.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                            objE111.IND_OPER = IND_OPER
                                                            objE111.COD_MOD = "55"
                                                            objE111.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                            objE111.oSUB = ""
                                                            objE111.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                            objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                            objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                                                            objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                            objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                            objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("CADPROD_VL_ICMS").Value.ToString
                                                            objE111.IncluirRegistroE113(strCodigoAjuste)

                                                            objC195.Mes = dtpCompetencia.Value.Month
                                                            objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                            objC195.IND_OPER = IND_OPER
                                                            objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                            objC195.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                            objC195.COD_MOD = "55"
                                                            objC195.COD_SIT = "00"
                                                            objC195.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                            objC195.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                            objC195.OrigemTela = strCodigoAjuste
                                                            objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                                            objC195.IncluirRegistroC195(objC195.OrigemTela)
                                                        End If

                                                        blnGravouC113 = True

                                                    Catch ex As Exception

                                                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                                    End Try

                                                End If
                                            Else

                                                If Val(dtg.SelectedRows(k).Cells("C170_VL_ICMS").Value.ToString.Replace(",", ".")) > 0 Or Val(dtg.SelectedRows(k).Cells("CADPROD_VL_ICMS").Value.ToString.Replace(",", ".")) > 0 Then
                                                    blnPodeGravarC197 = True
                                                End If

                                                If blnPodeGravarC197 = True And (COD_AJ_APUR_15.Trim = "" Or COD_AJ_APUR_16.Trim = "") Then
                                                    MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                                    blnPodeGravarC197 = False
                                                    Exit Sub
                                                End If

                                                If blnPodeGravarC197 = True And COD_AJ_APUR_15.Trim <> "" And COD_AJ_APUR_16.Trim <> "" Then

                                                    Try
                                                        If Funcoes.MyVal(dtg.SelectedRows(k).Cells("C170_VL_ICMS").Value) > 0 Then

                                                            strCodigoAjuste = "15"

                                                            objC195.Mes = dtpCompetencia.Value.Month
                                                            objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                            objC195.IND_OPER = IND_OPER
                                                            objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                            objC195.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                            objC195.COD_MOD = "55"
                                                            objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                            objC195.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                            objC195.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                            objC195.OrigemTela = strCodigoAjuste
                                                            objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                            objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                            ' PARA CONTROLE ENTRE AS DUAS TABELAS C195 E C197
                                                            objC195.COD_AJ_APUR = COD_AJ_APUR_15
                                                            objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("C170_VL_BC_ICMS").Value.ToString.Trim
                                                            objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("C170_Aliq_ICMS").Value.ToString.Trim
                                                            objC195.VL_ICMS = dtg.SelectedRows(k).Cells("C170_VL_ICMS").Value.ToString.Trim
                                                            objC195.VL_OUTROS = "0.00"

                                                            objC195.UF = dtg.SelectedRows(k).Cells("R150_PART_UF").Value.ToString.Trim

                                                            objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                            objC195.IncluirRegistroC195(strCodigoAjuste)

                                                            objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                            objC195.IncluirRegistroC197(strCodigoAjuste)

                                                            blnGravouC113 = True

                                                        End If

                                                    Catch ex As Exception
                                                        If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                            Exit Sub
                                                        End If
                                                    End Try

                                                    Try

                                                        If Funcoes.MyVal(dtg.SelectedRows(k).Cells("CADPROD_VL_ICMS").Value) > 0 Then

                                                            strCodigoAjuste = "16"

                                                            objC195.Mes = dtpCompetencia.Value.Month
                                                            objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                            objC195.IND_OPER = IND_OPER
                                                            objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                            objC195.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                            objC195.COD_MOD = "55"
                                                            objC195.COD_SIT = dtg.SelectedRows(k).Cells("COD_SIT").Value.ToString.Trim
                                                            objC195.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                            objC195.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                            objC195.OrigemTela = strCodigoAjuste
                                                            objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                            objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                            ' PARA CONTROLE ENTRE AS DUAS TABELAS C195 E C197
                                                            objC195.COD_AJ_APUR = COD_AJ_APUR_16
                                                            objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("CADPROD_VL_BC_ICMS").Value.ToString.Trim
                                                            objC195.ALIQ_ICMS = dtg.SelectedRows(k).Cells("CADPROD_Aliq_ICMS").Value.ToString.Trim
                                                            objC195.VL_ICMS = dtg.SelectedRows(k).Cells("CADPROD_VL_ICMS").Value.ToString.Trim
                                                            objC195.VL_OUTROS = "0.00"

                                                            objC195.UF = dtg.SelectedRows(k).Cells("R150_PART_UF").Value.ToString.Trim

                                                            objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                            objC195.IncluirRegistroC195(strCodigoAjuste)

                                                            objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                            objC195.IncluirRegistroC197(strCodigoAjuste)

                                                            blnGravouC113 = True

                                                        End If

                                                    Catch ex As Exception

                                                        If MsgBox("Inclusão da Nota Não Efetuada: " & objC195.NUM_DOC & vbCrLf & "Continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MENSAGEM") = MsgBoxResult.No Then
                                                            Exit Sub
                                                        End If
                                                    End Try

                                                End If

                                            End If

                                        Else : If btnInterestaduaisUso3_4_7_A.Checked = True Then

                                                'Anexo 3.4.7.A - Obrigações Acessórias
                                                'Se Nota de Participante Varejo ou Atacado Contiver Mercadorias com Valores de ICMS ST Classificadas como Ativo Imobilizado, Consumo ou Outros Insumos/Itens de NCMs 0101 a 3919 
                                                'ANEXO Nº 3.6.1-Obrigações Acessórias
                                                'Código: 25 Diferença de Alíquota de ICMS devido (+)

                                                If GeraAjusteDiferencialAliquotaFCPRJ(blnPodeGravarC197, blnGravouC113, k) = False Then
                                                    Exit Sub
                                                End If

                                            Else : If btnNFSaidasMateriaPrima.Checked = True Then

                                                    If COD_AJ_APUR_50.Trim = "" Then
                                                        If ModoSilencioso = False Then
                                                            MsgBox("Código do Ajuste Origem tela 50, Referente ao ajuste não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                                        End If
                                                        blnPodeGravarC113 = False
                                                        Exit Sub
                                                    End If

                                                    Try
                                                        strCodigoAjuste = "50"
                                                        objE111.REG = "113"
                                                        objE111.MES = dtpCompetencia.Value.Month
                                                        objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                        objE111.COD_AJ_APUR = COD_AJ_APUR_50
                                                        objE111.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                        objE111.IND_OPER = IND_OPER
                                                        objE111.COD_MOD = "55"
                                                        objE111.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                        objE111.oSUB = ""
                                                        objE111.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                        objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                        objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                                                        objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                        objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                        objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("VL_ICMS_CADPROD").Value.ToString()
                                                        objE111.IncluirRegistroE113(strCodigoAjuste)

                                                        blnPodeGravarC113 = True
                                                        blnGravouC113 = True

                                                        objE111.REG = "E111"
                                                        objE111.DESCR_COMPL_AJ = ""
                                                        objE111.ReconstituiRegistroE111(COD_AJ_APUR_50, COD_AJ_APUR_50, "50", UF)

                                                    Catch ex As Exception
                                                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "MENSAGEM")
                                                    End Try

                                                End If

                                            End If
                                        End If
                                    End If


                                    If btnDevolucao.Checked = True Then
                                        If Val(dtg.SelectedRows(k).Cells("VL_Creditar").Value.ToString.Replace(",", ".")) > 0 Then
                                            If UF = "RJ" Then
                                                blnPodeGravarC197 = True
                                            Else
                                                blnPodeGravarC113 = True
                                            End If
                                        End If
                                    Else : If btnTipoItem278.Checked = True Then
                                            If Val(dtg.SelectedRows(k).Cells("C170_VL_ICMS").Value.ToString.Replace(",", ".")) > 0 Then
                                                blnPodeGravarC113 = True
                                            End If
                                        Else : If btnNfeDevolucaoICMSST_RegE210_E220.Checked = False AndAlso dtg.Columns.Contains("VL_ESTORNO") = True Then
                                                If Val(dtg.SelectedRows(k).Cells("VL_ESTORNO").Value.ToString.Replace(",", ".")) > 0 Then
                                                    blnPodeGravarC113 = True
                                                End If
                                            End If
                                        End If
                                    End If


                                    If blnPodeGravarC113 = True And COD_AJ_APUR.Trim = "" Then
                                        MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                        blnPodeGravarC113 = False
                                        Exit Sub
                                    End If

                                    If btnSomenteDivergenciaEstorno.Checked = True Or btnNfeDevolucaoICMSST_EmissaoPropria.Checked = True Or btnTipoItem278.Checked = True Then
                                        'Devolução e Ressarciment de ICMS ST
                                        If blnPodeGravarC113 = True And COD_AJ_APUR.Trim <> "" Then

                                            objE111.REG = "113"
                                            objE111.MES = dtpCompetencia.Value.Month
                                            objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                            objE111.COD_AJ_APUR = COD_AJ_APUR
                                            objE111.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                            objE111.IND_OPER = IND_OPER
                                            objE111.COD_MOD = dtg.SelectedRows(k).Cells("COD_MOD").Value.ToString.Trim
                                            objE111.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                            objE111.oSUB = ""
                                            objE111.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                            objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                            objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                                            objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                            objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                            If btnTipoItem278.Checked = True Then
                                                objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("C170_VL_ICMS").Value.ToString.Trim
                                            Else
                                                objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("VL_ESTORNO").Value.ToString.Trim
                                            End If
                                            objE111.IncluirRegistroE113(strCodigoAjuste)

                                            objC195.Mes = dtpCompetencia.Value.Month
                                            objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                            objC195.IND_OPER = IND_OPER
                                            objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                            objC195.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                            objC195.COD_MOD = "55"
                                            objC195.COD_SIT = "00"
                                            objC195.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                            objC195.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                            objC195.TXT_COMPL = ""
                                            objC195.OrigemTela = strCodigoAjuste

                                            objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                            objC195.IncluirRegistroC195(objC195.OrigemTela)

                                            blnGravouC113 = True

                                        End If

                                    Else : If btnDevolucao.Checked = True Then

                                            If UF = "RJ" Then

                                                If blnPodeGravarC197 = True Then

                                                    If COD_AJ_APUR.Trim = "" Then
                                                        MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                                                        blnPodeGravarC197 = False
                                                        Exit Sub
                                                    End If

                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                    objC195.IND_OPER = IND_OPER
                                                    objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                    objC195.COD_MOD = "55"
                                                    objC195.COD_SIT = "00"
                                                    objC195.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                    objC195.TXT_COMPL = ""

                                                    objC195.OrigemTela = strCodigoAjuste

                                                    objC195.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                    objC195.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim

                                                    objC195.COD_AJ_APUR = COD_AJ_APUR
                                                    objC195.VL_BC_ICMS = dtg.SelectedRows(k).Cells("C170_VL_BC_ICMS").Value.ToString.Trim
                                                    objC195.ALIQ_ICMS = "0.00"
                                                    objC195.VL_ICMS = dtg.SelectedRows(k).Cells("VL_Creditar").Value.ToString.Trim
                                                    objC195.VL_OUTROS = "0.00"

                                                    objC195.UF = UF

                                                    objC195.ExcluirRegistroC195(strCodigoAjuste, False)
                                                    objC195.IncluirRegistroC195(strCodigoAjuste)

                                                    objC195.ExcluirRegistroC197(strCodigoAjuste)
                                                    objC195.IncluirRegistroC197(strCodigoAjuste)

                                                    blnGravouC113 = True

                                                End If

                                            Else

                                                If blnPodeGravarC113 = True And COD_AJ_APUR.Trim <> "" Then

                                                    objE111.REG = "113"
                                                    objE111.MES = dtpCompetencia.Value.Month
                                                    objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                                    objE111.COD_AJ_APUR = COD_AJ_APUR
                                                    objE111.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                    objE111.IND_OPER = IND_OPER
                                                    objE111.COD_MOD = dtg.SelectedRows(k).Cells("COD_MOD").Value.ToString.Trim
                                                    objE111.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                    objE111.oSUB = ""
                                                    objE111.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                    objE111.CHV_DOC = dtg.SelectedRows(k).Cells("CHV_NFE").Value.ToString.Trim
                                                    objE111.DT_DOC = Format(CDate(dtg.SelectedRows(k).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                                                    objE111.COD_ITEM = dtg.SelectedRows(k).Cells("C170_COD_ITEM").Value.ToString.Trim
                                                    objE111.NUM_ITEM = dtg.SelectedRows(k).Cells("C170_NUM_ITEM").Value.ToString.Trim
                                                    objE111.VL_AJ_ITEM = dtg.SelectedRows(k).Cells("VL_Creditar").Value.ToString.Trim
                                                    objE111.IncluirRegistroE113(strCodigoAjuste)

                                                    objC195.Mes = dtpCompetencia.Value.Month
                                                    objC195.Ano = Format(dtpCompetencia.Value.Year, "0000")
                                                    objC195.IND_OPER = IND_OPER
                                                    objC195.IND_EMIT = IIf(IND_OPER = "1", "0", "1")
                                                    objC195.COD_PART = dtg.SelectedRows(k).Cells("COD_PART").Value.ToString.Trim
                                                    objC195.COD_MOD = "55"
                                                    objC195.COD_SIT = "00"
                                                    objC195.SER = dtg.SelectedRows(k).Cells("SER").Value.ToString.Trim
                                                    objC195.NUM_DOC = dtg.SelectedRows(k).Cells("NUM_DOC").Value.ToString.Trim
                                                    objC195.TXT_COMPL = ""
                                                    objC195.OrigemTela = strCodigoAjuste

                                                    objC195.ExcluirRegistroC195(objC195.OrigemTela, False)
                                                    objC195.IncluirRegistroC195(objC195.OrigemTela)

                                                    blnGravouC113 = True

                                                End If

                                            End If

                                        End If

                                    End If

                                Next


                                If btnInterestaduaisUso3_4_7_A.Checked = True And blnGravouC113 = True Then

                                    ' Gera Registro 113 Para Debitar O Valor Total Das Guias Recolhidas
                                    GeraGuiaRecolhimentoTotalAjusteDiferencialAliquotaFCPRJ()

                                End If

                                If btnNfeDevolucaoICMSST_EmissaoPropria.Checked Then
                                    'Carregando dados e gerando Registro E220
                                    Dim objRegE220 As New E220(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                                    Dim strDescComplAjuste As String = ""
                                    Dim strAjusteStFcp As String = ""
                                    Dim strAjusteFcp As String = ""

                                    strCodigoAjuste = 48
                                    If Val(strCodigoAjuste) > 0 Then
                                        objC195.ComplementoPadrao(COD_AJ_APUR_48, COD_AJ_APUR_48, strDescComplAjuste, strAjusteStFcp, strAjusteFcp, strCodigoAjuste)
                                    End If

                                    If strDescComplAjuste.Trim.Length = 0 Then
                                        strDescComplAjuste = strDescComplAjuste
                                    Else
                                        strDescComplAjuste = strDescComplAjuste
                                    End If

                                    For item As Integer = 0 To dtg2.Rows.Count - 1
                                        ' REGISTRO E220 
                                        objRegE220.REG = "E220"
                                        objRegE220.MES = dtpCompetencia.Value.Month
                                        objRegE220.ANO = dtpCompetencia.Value.Year
                                        objRegE220.UF = Mid(COD_AJ_APUR_48, 1, 2)
                                        objRegE220.COD_AJ_APUR = COD_AJ_APUR_48

                                        objRegE220.DESCR_COMPL_AJ = strDescComplAjuste
                                        objRegE220.VL_AJ_APUR = dtg2.Rows(item).Cells("ValorAjuste").Value.ToString.Trim()
                                        objRegE220.ExcluirRegistroE220()
                                        If objRegE220.IncluirRegistroE220() = False Then
                                            MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                                        End If

                                        blnGravouC113 = True

                                    Next

                                    ' REGISTRO E240 
                                    For item As Integer = 0 To dtg.SelectedRows.Count - 1
                                        objRegE220.REG = "240"
                                        objRegE220.MES = dtpCompetencia.Value.Month
                                        objRegE220.ANO = Format(dtpCompetencia.Value.Year, "0000")
                                        objRegE220.UF = Mid(COD_AJ_APUR_48, 1, 2)
                                        objRegE220.COD_AJ_APUR = COD_AJ_APUR_48
                                        objRegE220.COD_PART = dtg.SelectedRows(item).Cells("COD_PART").Value.ToString.Trim()
                                        objRegE220.COD_MOD = dtg.SelectedRows(item).Cells("COD_MOD").Value.ToString.Trim()
                                        objRegE220.SER = dtg.SelectedRows(item).Cells("SER").Value.ToString.Trim()
                                        objRegE220.oSUB = ""
                                        objRegE220.NUM_DOC = dtg.SelectedRows(item).Cells("NUM_DOC").Value.ToString.Trim()
                                        objRegE220.COD_ITEM = dtg.SelectedRows(item).Cells("C170_COD_ITEM").Value.ToString.Trim
                                        objRegE220.CHV_DOC = dtg.SelectedRows(item).Cells("CHV_NFE").Value.ToString.Trim()
                                        objRegE220.DT_DOC = Format(CDate(dtg.SelectedRows(item).Cells("DT_DOC").Value.ToString.Trim), "dd/MM/yyyy")
                                        objRegE220.VL_AJ_ITEM = dtg.SelectedRows(item).Cells("VL_ICMS_ST_CADPROD").Value.ToString.Trim()
                                        objRegE220.ExcluirRegistroE240()
                                        If objRegE220.IncluirRegistroE240() = False Then
                                            MsgBox("Inclusão Não Efetuada!", MsgBoxStyle.Information, "MENSAGEM")
                                        End If

                                    Next
                                End If

                                strMensagem = ""

                                If btnNfeDevolucaoICMSST_RegE210_E220.Checked = True Then blnGravouC113 = True

                                If blnGravouC113 = True Then
                                    If SomenteDivergencia = False And btnGFE_ICMSSTvsXML.Checked = True And UF <> "SP" And UF <> "RJ" Then
                                        objE111.REG = "E111"
                                        objE111.DESCR_COMPL_AJ = ""
                                        objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR_25, COD_AJ_APUR_25, "25", UF)

                                        objE111.REG = "E111"
                                        objE111.DESCR_COMPL_AJ = ""
                                        objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR_26, COD_AJ_APUR_26, "26", UF)
                                    Else : If btnInterestaduaisUso3_4.Checked = True And UF <> "SP" Then
                                            objE111.REG = "E111"
                                            objE111.DESCR_COMPL_AJ = ""
                                            objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR_15, COD_AJ_APUR_15, "15", UF)

                                            objE111.REG = "E111"
                                            objE111.DESCR_COMPL_AJ = ""
                                            objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR_16, COD_AJ_APUR_16, "16", UF)
                                        ElseIf blnPodeGravarC113 = True Then
                                            objE111.REG = "E111"
                                            objE111.DESCR_COMPL_AJ = ""
                                            objE111.ReconstituiRegistroE111(CX_COD_AJ_APUR, COD_AJ_APUR, strCodigoAjuste, UF)

                                        End If
                                    End If
                                Else
                                    GoTo ErroEstornoE113
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        End If

        If CredOutorgado = "S" Then

            Dim objE111 As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

            Dim douTotalEstorno As Double = 0

            objE111.MES = dtpCompetencia.Value.Month
            objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
            objE111.REG = "E111"
            objE111.DESCR_COMPL_AJ = ""
            objE111.COD_AJ_APUR = COD_AJ_APUR_18

            For k As Integer = 0 To dtg.SelectedRows.Count - 1
                douTotalEstorno = douTotalEstorno + CDec(dtg.SelectedRows(k).Cells("ValorEstorno").Value)
            Next

            objE111.VL_AJ_APUR = douTotalEstorno

            objE111.ExcluirRegistroE111("18")
            If objE111.IncluirRegistroE111("18", UF) = False Then
                MsgBox("Reconstituição Não Efetuada do Registro E111! Refaça o Processamento!", MsgBoxStyle.Information, "MENSAGEM")
                Exit Sub
            End If

        End If

        If btnRelFCPRJ.Checked = True Then
            'Somente Grava Na Relacao E Nao E Possivel Reconstituicao do Ajustes
            If Funcoes.UsuarioHomologacaoInterna(MySettingsUsuarioLogin) = False Then
                MsgBox("Funcionalidade em Desenvolvimento!", MsgBoxStyle.Exclamation, "MENSAGEM")
                Exit Sub
            End If

            If COD_AJ_APUR_38.Trim = "" Or COD_AJ_APUR_39.Trim = "" Then
                MsgBox("Código do Ajuste Referente não está cadastrado na Caixa de Entrada.", MsgBoxStyle.Exclamation, "Erro")
                Exit Sub
            End If

            If IND_OPER = "0" Then

                Try
                    strCodigoAjuste = "38"
                    If COD_AJ_APUR_38.Trim <> "" Then

                        Dim objE111 As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                        Dim douTotalEstorno As Double = 0

                        objE111.MES = dtpCompetencia.Value.Month
                        objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                        objE111.REG = "E111"
                        objE111.DESCR_COMPL_AJ = ""
                        objE111.COD_AJ_APUR = COD_AJ_APUR_38

                        For k As Integer = 0 To dtg.SelectedRows.Count - 1
                            douTotalEstorno = douTotalEstorno + CDec(dtg.SelectedRows(k).Cells("VL_ICMS_FCP").Value)
                        Next

                        objE111.VL_AJ_APUR = douTotalEstorno

                        objE111.ExcluirRegistroE111(strCodigoAjuste)
                        If objE111.IncluirRegistroE111(strCodigoAjuste, UF) = False Then
                            MsgBox("Reconstituição Não Efetuada do Registro E111! Refaça o Processamento!", MsgBoxStyle.Information, "MENSAGEM")
                            Exit Sub
                        End If
                    End If

                Catch ex As Exception
                    MsgBox("Inclusão do E111 Não Efetuada! Erro: " & ex.ToString, MsgBoxStyle.Exclamation, "MENSAGEM")
                    Exit Sub
                End Try

            Else
                If COD_AJ_APUR_39.Trim <> "" Then

                    Try
                        strCodigoAjuste = "39"
                        If COD_AJ_APUR_38.Trim <> "" Then

                            Dim objE111 As New E111(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                            Dim douTotalEstorno As Double = 0

                            objE111.MES = dtpCompetencia.Value.Month
                            objE111.ANO = Format(dtpCompetencia.Value.Year, "0000")
                            objE111.REG = "E111"
                            objE111.DESCR_COMPL_AJ = ""
                            objE111.COD_AJ_APUR = COD_AJ_APUR_39

                            For k As Integer = 0 To dtg.SelectedRows.Count - 1
                                douTotalEstorno = douTotalEstorno + CDec(dtg.SelectedRows(k).Cells("ValorEstorno").Value)
                            Next

                            objE111.VL_AJ_APUR = douTotalEstorno

                            objE111.ExcluirRegistroE111(strCodigoAjuste)
                            If objE111.IncluirRegistroE111(strCodigoAjuste, UF) = False Then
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

        If btn_AdicionalFECP.Checked = True Or btn_AdicionalFECPTotais.Checked = True Then
            GeraAjusteFECP(blnGravouC113)
            If blnGravouC113 = False Then
                strMensagem = "Erro ao Incluir ajustes automáticos!"
                Exit Sub
            End If
        End If

        If btnRelFOTRJ.Checked = True Then
            GeraAjustesFOTRJ()
        End If

        If btnRelAjustesCombustivel.Checked = True Then
            GerarAjustesRelAjustesCombustivel()
        End If

        If btnRelAjustesDiferimento.Checked = True Then
            GerarAjustesDiferimentoSaida()
        End If

        strMensagem = "Processamento Concluído Com Sucesso!"
        If blnPodeGravarC113 = True Then
            strMensagem = strMensagem & vbCrLf & vbCrLf & "ATENÇÃO: Estes registros foram inseridos aos que eventualmente ja existiam. Para exclui-los faça-o diretamente na Tela do Registro E113!"
        Else : If blnPodeGravarC197 = True Then
                strMensagem = strMensagem & vbCrLf & vbCrLf & "ATENÇÃO: Estes registros foram inseridos aos que eventualmente ja existiam. Para exclui-los faça-o diretamente na Tela do Registro C197!"
            End If

        End If

        GoTo ExibeMensagem

ErroEstornoE113:
        strMensagem = "Erro ao Incluir ajustes automáticos!"

ExibeMensagem:
        If ModoSilencioso = False Then
            MsgBox(strMensagem, MsgBoxStyle.Information, "MENSAGEM")
            LimpaGrid()
        End If

    End Sub

End Class
