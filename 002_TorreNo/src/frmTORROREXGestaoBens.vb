' Saves a fixed asset for the ICMS credit ledger (CIAP) from the form, either as a new asset or as
' an edit of the one loaded into the form. The save handler checks the asset, the open period, its
' validity window and the form rules, then copies the screen fields onto one CIAP object. In edit
' mode it then writes the G125, G126, G130 and G140 block records before the asset itself.
' LimpaTela returns the form to its blank new-asset state after a successful save.
Imports System.Windows.Forms
Imports TORROREXFuncoes.TORROREXMonitorFuncoes
Imports RaldaTor.TORROREXMonitorHashCode
Imports TORROREXFuncoes

Partial Public Class frmTORROREXGestaoBens
    Inherits System.Windows.Forms.Form

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Dim TSPEDCompetencia As TSPEDCompetencia
        Try

            ' This is shared state, not a local, so it is reset on every save; otherwise a Yes
            ' from an earlier save would carry over and trigger the extra switch and deletion
            ' below.
            AlteracaoExclusaoBemJaCalculadoNaProximaCompetencia = False

            Dim CIAP As New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            Dim Situacao As Integer = 0

            ' Returns the stored description for the typed code, or an empty string when no asset
            ' has that code; the length checks below rely on that.
            Dim DescricaoBem As String = CIAP.SelectBem(txtCodigoBem.Text.Trim, Situacao)

            ' A non-empty txtAlteracao means an existing asset is being edited; LimpaTela empties
            ' it, which puts the form back into insert mode.
            If txtAlteracao.Text.Trim <> "" Then
                If OperacaoProibida = True Then
                    MsgBox("Não é possivel Alterar o Bem selecionado  " & DescricaoBem & " pois a Competência está fechada", vbInformation, "MENSAGEM")
                    Exit Sub
                End If

                ' When editing, movement types starting with IM pass straight through. Any other
                ' type is blocked unless all four conditions hold: parcel 1 was appropriated, the
                ' type contains SI, the use month equals the open period, and the last calculated
                ' month is exactly one month after that period.
                If Mid(cmbTipoMovimento.Text, 1, 2) <> "IM" Then
                    If Val(txtUltimaParcelaAproriada.Text) = 1 And cmbTipoMovimento.Text.Contains("SI") And CDate("01/" & txtUsoCIAP.Text) = CompetenciaCIAPAberta And DateDiff(DateInterval.Month, CompetenciaCIAPAberta, CDate("01/" & txtUltimoMesCalculado.Text)) = 1 Then
                        If MsgBox("Atenção! O Bem selecionado foi apropriado neste período (Tipo de Movimento IM), porém a competência futura já foi calculada gerando a 1° parcela(SI)." & vbNewLine & "A alteração deste Bem estará excluindo o Cálculo da próxima competência, sendo assim, necessário recalcular o CIAP." & vbNewLine & "Deseja realmente continuar?", vbYesNo + MsgBoxStyle.Question, "Mensagem") = vbNo Then
                            Exit Sub
                        Else
                            ' The user accepted, so the next period's calculation will be
                            ' discarded: the movement type is forced back to IM further down and
                            ' the G125 record is deleted before it is rewritten.
                            AlteracaoExclusaoBemJaCalculadoNaProximaCompetencia = True
                        End If
                    Else
                        MsgBox("Não é possivel Alterar o Bem selecionado  " & DescricaoBem, vbInformation, "MENSAGEM")
                        Exit Sub
                    End If
                End If
            End If

            ' Inserts must use a code with no existing description, and may not use the movement
            ' types BA, AT, PE or OT.
            If txtAlteracao.Text.Trim = "" Then
                If DescricaoBem.Trim.Length <> 0 Then
                    MsgBox("CÓDIGO DO BEM JÁ Existe Cadastrado Com a Descrição: " & DescricaoBem, vbInformation, "MENSAGEM")
                    Exit Sub
                End If

                If Mid(cmbTipoMovimento.Text, 1, 2) = "BA" Or Mid(cmbTipoMovimento.Text, 1, 2) = "AT" Or Mid(cmbTipoMovimento.Text, 1, 2) = "PE" Or Mid(cmbTipoMovimento.Text, 1, 2) = "OT" Then
                    MsgBox("Não é permitido incluir Bens com o Tipo de Movimento BA, AT, PE e OT. A Baixa de Bens deve ser realizada através do botão de Lançamento de Baixa de Bem." & DescricaoBem, MsgBoxStyle.Critical, "MENSAGEM")
                    Exit Sub
                End If
            End If

            If txtBemPrincipal.Text.Trim.Length <> 0 Then
                DescricaoBem = CIAP.SelectBem(txtBemPrincipal.Text.Trim, Situacao)
                If DescricaoBem.Trim.Length = 0 Then
                    MsgBox("CÓDIGO DO BEM PRINCIPAL NÃO Existe Cadastrado", vbInformation, "MENSAGEM")
                    Exit Sub
                End If
            End If

            If Funcoes.VerificaCaixaEntradaDormenia(MySettingsConnectionStringMYGASGER, CaixaEntrada) Then
                ' Under criterion A, assets placed in service before 2022 are refused whenever the
                ' inbox check returns True.
                If CriterioPeriodoCalculoBlocoG = "A" And dtpDtImobilizacao.Text < CDate("01-01-2022") Then
                    MsgBox("A Inclusão de Bens no CIAP será permitida para data de Imobilização a partir de 01/01/2022. Períodos Anteriores eram apropriados no Registro G125 e não podem ser alterados.", vbExclamation, "MENSAGEM")
                    Exit Sub
                End If
            End If

            Dim sMsg As String = ""
            ' Consistencias returns True when it finds problems and puts the text to show into
            ' sMsg.
            If Consistencias(sMsg) Then
                MsgBox(sMsg, vbCritical, "MENSAGEM")
                Exit Sub
            End If
            If AlteracaoExclusaoBemJaCalculadoNaProximaCompetencia Then
                ' Selects the first item starting with IM and sets the last parcel to 0 before the
                ' fields are copied. The stored record therefore becomes IM with parcel 0, and the
                ' following period must be recalculated.
                For iTipoMov As Integer = 0 To cmbTipoMovimento.Items.Count - 1
                    If cmbTipoMovimento.Items(iTipoMov).ToString.Substring(0, 2) = "IM" Then
                        cmbTipoMovimento.SelectedIndex = iTipoMov
                        Exit For
                    End If
                Next
                txtUltimaParcelaAproriada.Text = 0
            End If
            CIAP.OrigemCalculo = "Manual"
            CIAP.CaixaEntrada = CaixaEntrada
            CIAP.CodigoBem = txtCodigoBem.Text.Trim
            CIAP.Tipo = Mid(ddlTipo.Text, 1, 1)
            CIAP.Descricao = txtDescricaoBem.Text.Trim.ToUpper
            CIAP.DataImobilizacaoBem = Format(dtpDtImobilizacao.Value, "yyyy-MM-dd")
            CIAP.CodigoBemPrincipal = txtBemPrincipal.Text.Trim.ToUpper
            CIAP.NrParcelasApropriar = Val(txtNrParcelas.Text.Trim.ToUpper)
            CIAP.DescricaoUsoBem = txtDescricaoUso.Text.Trim.ToUpper
            CIAP.VidaUtilMeses = Val(txtMesesVidaUtil.Text.Trim)
            CIAP.ContaContabilBem = txtContaContabil.Text.Trim.ToUpper
            CIAP.CentroCustoBem = txtCentroCusto.Text.Trim.ToUpper
            CIAP.DescricaoCentroCustoBem = txtDescricaoCentroCusto.Text.Trim.ToUpper
            CIAP.DataInclusaoCentroCustoBem = Format(dtpInclusaoCentroCusto.Value, "yyyy-MM-dd")
            CIAP.Ultima_ParcelaApropriada = txtUltimaParcelaAproriada.Text
            ' Keeps only the text before the first hyphen of the selected movement item.
            CIAP.Ultimo_TIPO_MOV = cmbTipoMovimento.Text.ToString.Split("-")(0)
            CIAP.ParcelaInicial = txtParcelaInicial.Text.Trim
            CIAP.TipoMovInicial = txtTipoMovInicial.Text.Trim
            CIAP.CaixaEntrada = CaixaEntrada
            CIAP.VL_IMOB_ICMS_OP = txtG125VL_IMOB_ICMS_OP.Text
            CIAP.VL_IMOB_ICMS_ST = txtG125VL_IMOB_ICMS_ST.Text
            CIAP.VL_IMOB_ICMS_FRT = txtG125VL_IMOB_ICMS_FRT.Text
            CIAP.VL_IMOB_ICMS_DIF = txtG125VL_IMOB_ICMS_DIF.Text
            CIAP.VL_PARC_PASS = txtG125VL_PARC_PASS.Text
            CIAP.G126VL_PARC_PASS = txtG126VL_PARC_PASS.Text
            CIAP.VL_TRIB_OC = txtG126VL_TRIB_OC.Text
            CIAP.VL_TOTAL = txtG126VL_TOTAL.Text
            CIAP.IND_PER_SAI = txtG126IND_PER_SAI.Text
            CIAP.VL_PARC_APROP = txtG126VL_PARC_APROP.Text
            CIAP.Usuario = MySettingsUsuarioLogin

            For i As Integer = 0 To cmbG130IND_EMIT.Items.Count - 1
                If Mid(cmbG130IND_EMIT.Items(i).ToString, 1, 1) = CIAP.IND_EMIT Then
                    cmbG130IND_EMIT.SelectedIndex = i
                    Exit For
                End If
            Next

            For i As Integer = 0 To cmbG130COD_MOD.Items.Count - 1
                If Mid(cmbG130COD_MOD.Items(i).ToString, 1, 2) = CIAP.COD_MOD Then
                    cmbG130COD_MOD.SelectedIndex = i
                    Exit For
                End If
            Next
            CIAP.IND_EMIT = Mid(cmbG130IND_EMIT.Text, 1, 1)
            CIAP.COD_PART = txtG130COD_PART.Text.Trim
            CIAP.COD_MOD = Mid(cmbG130COD_MOD.Text, 1, 2)
            CIAP.SERIE = txtG130SERIE.Text.Trim
            CIAP.NUM_DOC = txtG130NUM_DOC.Text.Trim
            CIAP.CHV_NFE_CTE = txtG130CHV_NFE_CTE.Text.Trim
            CIAP.DT_DOC = dtpG130DT_DOC.Text
            CIAP.DT_E_S = dtpG130DT_E_S.Text
            CIAP.NUM_ITEM = txtG130NUM_ITEM.Text.Trim
            CIAP.COD_ITEM = txtG130COD_ITEM.Text.Trim
            CIAP.NroLRE = txtNroLRE.Text.Trim
            CIAP.FolhaLRE = Val(txtFolhaLRE.Text.Trim)
            CIAP.NUM_DA = txtNUM_DA.Text.Trim
            CIAP.QTDE = Funcoes.SQLDecimal(txtQTDE.Text)
            CIAP.UNID = txtUNID.Text

            Dim AnoAbertoCIAP As String = ""
            Dim MesAbertoCIAP As String = ""

            ' The period is taken from the asset's in-service date, not from the current date. The
            ' month is a number without leading zero, for example "3".
            MesAbertoCIAP = dtpDtImobilizacao.Value.Month
            AnoAbertoCIAP = dtpDtImobilizacao.Value.Year

            'Verifica se já existe Competência Aberta
            TSPEDCompetencia = New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            Dim DtIniEFDCorrente As String = ""
            Dim DtFinEFDCorrente As String = ""
            Dim sStatusCIAP As String = ""
            ' The status check below depends on this call filling sStatusCIAP. Only "A" (open)
            ' lets the save go on.
            TSPEDCompetencia.RetornarStatusCompetencia(CaixaEntrada, AnoAbertoCIAP, MesAbertoCIAP, DtIniEFDCorrente, DtFinEFDCorrente, "", sStatusCIAP)

            If sStatusCIAP <> "A" Then
                MsgBox("Competência " & MesAbertoCIAP & "/" & AnoAbertoCIAP & " do CIAP já fechada/encerrada. Data da imobilização inválida.", vbExclamation, "MENSAGEM")
                Exit Sub
            End If

            'Verifica Vigencia
            If Not VerificaVigenciaCIAP(MesAbertoCIAP, AnoAbertoCIAP) Then
                MsgBox("Competência " & MesAbertoCIAP & "/" & AnoAbertoCIAP & " do CIAP fora da vigência informada!", vbExclamation, "MENSAGEM")
                Exit Sub
            End If
            Dim FoiApropriado As String = "N"

            If CriterioPeriodoCalculoBlocoG = "P" Then
                ' Month difference between the in-service date and the entry/exit date. For
                ' example, in-service March 2023 and entry January 2023 give 0*12 + 3 - 1 = 2,
                ' which is not 0, so FoiApropriado becomes S.
                If (CDate(dtpDtImobilizacao.Text).Year - CDate(dtpG130DT_E_S.Text).Year) * 12 + CDate(dtpDtImobilizacao.Text).Month - CDate(dtpG130DT_E_S.Text).Month <> 0 Then FoiApropriado = "S"
            End If
            CIAP.Ultimo_Mes_Calculado = MesAbertoCIAP
            CIAP.Ultimo_Ano_Calculado = AnoAbertoCIAP
            CIAP.Mes_Calculado_Usuario = MesAbertoCIAP
            CIAP.Ano_Calculado_Usuario = AnoAbertoCIAP
            CIAP.TIPO_MOV = CIAP.Ultimo_TIPO_MOV
            CIAP.ANO = AnoAbertoCIAP
            CIAP.MES = MesAbertoCIAP
            CIAP.COD_IND_BEM = CIAP.CodigoBem
            CIAP.DT_MOV = CIAP.DataImobilizacaoBem
            ' Criterion A, or criterion P with a month gap, stores parcel 0. Otherwise the last
            ' appropriated parcel is used, for example 5 when that field holds 5.
            CIAP.NUM_PARC = IIf(CriterioPeriodoCalculoBlocoG = "A" Or (CriterioPeriodoCalculoBlocoG = "P" And FoiApropriado = "S"), 0, CIAP.Ultima_ParcelaApropriada)

            If txtAlteracao.Text.Trim <> "" Then
                ' Baixa records are deleted first so that the edited asset does not keep write-off
                ' rows from its previous data.
                If (Mid(cmbTipoMovimento.Text, 1, 2) = "IM" Or Not OperacaoProibida) Then CIAP.ExcluirRegistrosBaixa()

                If AlteracaoExclusaoBemJaCalculadoNaProximaCompetencia Then CIAP.ExcluirRegistroG125()

                ' G125 is written before G126, G130 and G140. A failure stops the save, but any
                ' record already written stays in place.
                If CIAP.IncluirRegistroG125 = False Then
                    MsgBox("Erro ao Incluir bem no G125", vbInformation, "Erro")
                    Exit Sub
                End If

                ' Same condition that set NUM_PARC to 0. In this case a G126 entry is also written
                ' for the month before the in-service month.
                If CriterioPeriodoCalculoBlocoG = "A" Or (CriterioPeriodoCalculoBlocoG = "P" And FoiApropriado = "S") Then
                    Dim G110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, MySettingsConnectionStringCENTRALIZADOR, CaixaEntrada)
                    Dim MesAnterior As String
                    Dim AnoAnterior As String
                    ' Steps back one month from day 1 of the period, so a January period gives
                    ' December of the previous year, with the month padded to "12".
                    Dim mes As Date = CDate("01/" & MesAbertoCIAP & "/" & AnoAbertoCIAP).AddMonths(-1)
                    MesAnterior = Format(mes.Month, "00")
                    AnoAnterior = Format(mes.Year, "0000")
                    G110.MES = MesAnterior
                    G110.ANO = AnoAnterior
                    G110.CaixaEntrada = CaixaEntrada

                    If G110.SelectRegistroG110 Then
                        txtG126VL_TOTAL.Text = G110.VL_TOTAL
                        txtG126IND_PER_SAI.Text = G110.IND_PER_SAI
                        txtG126VL_TRIB_OC.Text = G110.VL_TRIB_EXP
                    End If

                    ' Replaces the 0 set earlier with the last appropriated parcel for the G126
                    ' record. The passed parcel value also switches from the G125 field to the
                    ' G126 field.
                    CIAP.NUM_PARC = CIAP.Ultima_ParcelaApropriada
                    CIAP.VL_PARC_PASS = CIAP.G126VL_PARC_PASS

                    CIAP.VL_TRIB_OC = txtG126VL_TRIB_OC.Text
                    CIAP.VL_TOTAL = txtG126VL_TOTAL.Text
                    CIAP.IND_PER_SAI = txtG126IND_PER_SAI.Text
                    CIAP.VL_PARC_APROP = txtG126VL_PARC_APROP.Text

                    'TRATAMENTO PARA DAR INICIO E FIM DO PERIODO PARA GERAR NO REGISTROS G126
                    CIAP.DT_INI = CDate("01/" & MesAbertoCIAP & "/" & AnoAbertoCIAP).AddMonths(-1)
                    CIAP.DT_FIN = Funcoes.Func_Ultimo_Dia_Mes(CDate("01/" & MesAbertoCIAP & "/" & AnoAbertoCIAP).AddMonths(-1).Year, CDate("01/" & MesAbertoCIAP & "/" & AnoAbertoCIAP).AddMonths(-1).Month)

                    If CIAP.IncluirRegistroG126 = False Then
                        MsgBox("Erro ao Incluir bem no G126", vbInformation, "Erro")
                        Exit Sub
                    End If
                End If

                ' Document records G130 and G140 are written only for movement types starting with
                ' IM, IA, MC or AT.
                If Mid(cmbTipoMovimento.Text, 1, 2) = "IM" Or Mid(cmbTipoMovimento.Text, 1, 2) = "IA" Or Mid(cmbTipoMovimento.Text, 1, 2) = "MC" Or Mid(cmbTipoMovimento.Text, 1, 2) = "AT" Then
                    If CIAP.IncluirRegistroG130 = False Then
                        MsgBox("Erro ao Incluir bem no G130", vbInformation, "Erro")
                        Exit Sub
                    End If

                    If CIAP.IncluirRegistroG140 = False Then
                        MsgBox("Erro ao Incluir bem no G140", vbInformation, "Erro")
                        Exit Sub
                    End If
                End If
            End If

            ' Runs for both inserts and edits, after any block records, so the asset row is the
            ' last thing written.
            If CIAP.IncluirBem = False Then
                MsgBox("Erro ao Incluir bem", vbInformation, "Erro")
                Exit Sub
            End If

            ' Tells other code that at least one asset changed while this form was open.
            HouveAlteracaoEmAlgumBem = True

            ' Reloads the list first, then clears the fields and locks them, so the next action
            ' starts from a blank insert.
            btnRefresh_Click(Nothing, Nothing)

            LimpaTela()

            LiberaCampos(False)

        Catch ex As Exception
            ' Any exception is shown only as its message. Records written before it are not
            ' reverted here.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back into new-asset mode: code editable, parent-asset field disabled, amounts
    ''' "0.00", combos with no selection, in-service date on day 1 of the current month.
    ''' </summary>
    Private Sub LimpaTela()
        txtAlteracao.Text = ""
        btnBaixaBem.Visible = False
        ddlTipo.SelectedIndex = 0
        txtBemPrincipal.Enabled = False
        txtBemPrincipal.Text = ""
        txtCentroCusto.Text = ""
        txtCodigoBem.Text = ""
        txtCodigoBem.Enabled = True
        txtContaContabil.Text = ""
        txtDescricaoBem.Text = ""
        txtDescricaoCentroCusto.Text = ""
        txtDescricaoUso.Text = ""
        txtMesesVidaUtil.Text = ""
        txtUltimaParcelaAproriada.Text = ""
        txtNrParcelas.Text = ""
        dtpDtImobilizacao.Text = "01/" & Date.Now.Month & "/" & Date.Now.Year
        txtParcelaInicial.Text = ""
        txtUltimoMesCalculado.Text = ""
        txtTipoMovInicial.Text = ""
        ' Copies the in-service date just set, so both date pickers start equal.
        dtpInclusaoCentroCusto.Value = dtpDtImobilizacao.Value
        ddlTipo.SelectedIndex = 0
        txtUsoCIAP.Text = ""
        txtAlteracao.Text = ""

        txtCentroCusto0600.Text = ""
        txtDescricaoCentroCusto.Text = ""

        txtG125VL_PARC_PASS.Text = Format(Val(0), "#0.00")
        txtG125VL_IMOB_ICMS_OP.Text = Format(Val(0), "#0.00")
        txtG125VL_IMOB_ICMS_ST.Text = Format(Val(0), "#0.00")
        txtG125VL_IMOB_ICMS_FRT.Text = Format(Val(0), "#0.00")
        txtG125VL_IMOB_ICMS_DIF.Text = Format(Val(0), "#0.00")

        txtG140VL_IMOB_ICMS_OP.Text = Format(Val(0), "#0.00")
        txtG140VL_IMOB_ICMS_ST.Text = Format(Val(0), "#0.00")
        txtG140VL_IMOB_ICMS_FRT.Text = Format(Val(0), "#0.00")
        txtG140VL_IMOB_ICMS_DIF.Text = Format(Val(0), "#0.00")

        txtG126VL_TRIB_OC.Text = Format(Val(0), "#0.00")
        txtG126VL_TOTAL.Text = Format(Val(0), "#0.00")
        ' IND_PER_SAI is a ratio in G126, but it starts with the same "0.00" format as the
        ' amounts.
        txtG126IND_PER_SAI.Text = Format(Val(0), "#0.00")
        txtG126VL_PARC_APROP.Text = Format(Val(0), "#0.00")
        txtG126VL_PARC_PASS.Text = Format(Val(0), "#0.00")

        ' An index of -1 leaves the movement, issuer and model combos empty, so the user has to
        ' choose them again before the next save.
        cmbTipoMovimento.SelectedIndex = -1
        cmbG130IND_EMIT.SelectedIndex = -1
        cmbG130COD_MOD.SelectedIndex = -1
        txtG130SERIE.Text = ""
        txtG130NUM_DOC.Text = ""
        txtG130COD_PART.Text = ""
        lblCOD_PART.Text = ""
        txtG130CHV_NFE_CTE.Text = ""
        dtpG130DT_DOC.Value = Now.Date.ToString
        dtpG130DT_E_S.Value = Now.Date.ToString
        txtG130COD_ITEM.Text = ""
        lblCOD_ITEM.Text = ""
        txtG130NUM_ITEM.Text = ""
        txtQTDE.Text = ""
        txtUNID.Text = ""
        txtNUM_DA.Text = ""
        txtNroLRE.Text = ""
        txtFolhaLRE.Text = ""
    End Sub

    ''' <summary>
    ''' The argument goes straight to Enabled, so passing True makes the asset code editable despite
    ''' the parameter's name.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Desabilita As Boolean)
        txtCodigoBem.Enabled = Desabilita
    End Sub

End Class
