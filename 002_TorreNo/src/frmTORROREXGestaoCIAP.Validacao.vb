' Validates, clears and locks the input groups of a form that edits records G110, G125, G126, G130
' and G140 for one competence month, and handles the lookups that fill their description labels.
' Consistencias checks one group before a save and returns True only when every check for that
' group passes. LimpaTela resets a group's inputs and TrataCamposChave enables or disables its key
' fields. The lookup handlers query the CIAP, Participante and Produtos classes and treat an empty
' description as an invalid code. Changing dtpCompetencia recomputes the shared OperacaoProibida
' flag and then calls btnG110Refresh_Click, and Consistencias itself can trigger that change.
Imports TORROREXFuncoes
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmTORROREXGestaoCIAP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tabela picks the group to check, and only G125, G126 and G130 have checks, so "G110", "G140"
    ''' or any other value returns True. Funcao only affects the IM installment rule (run when it is
    ''' "S") and the G130 key-length rule (skipped when it is "E"). Each failed check shows a
    ''' message, moves the user to the offending control and leaves with False.
    ''' </summary>
    Private Function Consistencias(ByVal Tabela As String, ByVal Funcao As String) As Boolean
        ' False is set first so that every Exit Function below returns False, and only reaching
        ' the end returns True.
        Consistencias = False
        ' This moves the competence to the last day of its month (day 1 of a 30-day month becomes
        ' day 30) and leaves it there on later calls. The later "on or before the competence" test
        ' then admits any day of the month. Assigning a different Value also raises
        ' dtpCompetencia_ValueChanged.
        dtpCompetencia.Value = dtpCompetencia.Value.AddDays(1 - dtpCompetencia.Value.Day).AddMonths(1).AddDays(-1)
        Select Case Tabela
            Case "G125"
                ' Length is taken on the untrimmed text here, so a code made only of spaces passes
                ' this check.
                If txtG125COD_IND_BEM.Text.Length = 0 Then
                    MsgBox("(G125) Código do Bem é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG125COD_IND_BEM.Focus()
                    Exit Function
                End If
                ' SelectedIndex -1 means no item is chosen, and opening the drop-down puts the
                ' list in front of the user.
                If cmbG125TIPO_MOV.SelectedIndex() = -1 Then
                    MsgBox("(G125) Tipo de Movimentação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    cmbG125TIPO_MOV.DroppedDown = True
                    Exit Function
                End If
                ' The first two characters of the combo text are the movement code, so an entry
                ' starting with "SI" yields "SI". An SI movement must fall on the first day of its
                ' month.
                If Mid(cmbG125TIPO_MOV.Text, 1, 2) = "SI" And dtpG125DT_MOV.Value.Day <> 1 Then
                    MsgBox("(G125) Para Tipo do Movimento SI o Dia deve ser o dia 1o. do Mês.", MsgBoxStyle.Information, "MENSAGEM")
                    cmbG125TIPO_MOV.DroppedDown = True
                    Exit Function
                End If
                If Funcao = "S" Then
                    ' With criterion "A" an IM movement must carry installment 0, and with any
                    ' other criterion it must carry 1. Val returns 0 for blank or non-numeric
                    ' text, so a blank installment passes under "A" but fails otherwise.
                    If CriterioPeriodoCalculoBlocoG = "A" Then ' CriterioPeriodoCalculoBlocoG = "A" -> NPARC 1-n 
                        If Mid(cmbG125TIPO_MOV.Text, 1, 2) = "IM" And Val(txtG125NUM_PARC.Text.Trim) <> 0 Then
                            MsgBox("(G125) Para registros com Tipo de Movimentação IM o número da parcela precisa ser 0.", MsgBoxStyle.Exclamation, "ERRO")
                            Exit Function
                        End If
                    Else  ' CriterioPeriodoCalculoBlocoG = "M" -> NPARC 1-48 
                        If Mid(cmbG125TIPO_MOV.Text, 1, 2) = "IM" And Val(txtG125NUM_PARC.Text.Trim) <> 1 Then
                            MsgBox("(G125) Para registros com Tipo de Movimentação IM o número da parcela precisa ser 1.", MsgBoxStyle.Exclamation, "ERRO")
                            Exit Function
                        End If
                    End If
                End If
                ' An SI movement must share both the year and the month of the competence, so only
                ' the month matters and not the day the competence was moved to.
                If Mid(cmbG125TIPO_MOV.Text, 1, 2) = "SI" And (dtpG125DT_MOV.Value.Year <> dtpCompetencia.Value.Year Or dtpG125DT_MOV.Value.Month <> dtpCompetencia.Value.Month) Then
                    MsgBox("(G125) Para Tipo do Movimento SI a data do movimento deve estar dentro da competência.", MsgBoxStyle.Information, "MENSAGEM")
                    cmbG125TIPO_MOV.DroppedDown = True
                    Exit Function
                End If
                ' For these eight codes the movement date is compared with the competence, which
                ' now sits on the month's last day. A movement dated in a later month is therefore
                ' rejected, while any earlier month passes.
                If Mid(cmbG125TIPO_MOV.Text, 1, 2) = "IA" Or Mid(cmbG125TIPO_MOV.Text, 1, 2) = "IM" _
                    Or Mid(cmbG125TIPO_MOV.Text, 1, 2) = "CI" Or Mid(cmbG125TIPO_MOV.Text, 1, 2) = "MC" _
                    Or Mid(cmbG125TIPO_MOV.Text, 1, 2) = "BA" Or Mid(cmbG125TIPO_MOV.Text, 1, 2) = "AT" _
                    Or Mid(cmbG125TIPO_MOV.Text, 1, 2) = "PE" Or Mid(cmbG125TIPO_MOV.Text, 1, 2) = "OT" Then
                    If dtpG125DT_MOV.Value > dtpCompetencia.Value Then
                        MsgBox("(G125) Para Tipo do Movimento IA, IM, CI, MC, BA, AT, PE ou OT, a data do movimento deve ser igual ou menor a competência.", MsgBoxStyle.Information, "MENSAGEM")
                        dtpG125DT_MOV.Focus()
                        Exit Function
                    End If
                End If
            Case "G126"
                ' These G126 checks only test for non-empty text. The "0,00" values that LimpaTela
                ' writes count as filled, so in practice only the installment number, which
                ' LimpaTela blanks, is caught after a reset.
                If txtG126NUM_PARC.Text.Length = 0 Then
                    MsgBox("(G126) Número da parcela é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG126NUM_PARC.Focus()
                    Exit Function
                End If
                If txtG126VL_PARC_PASS.Text.Length = 0 Then
                    MsgBox("(G126) Valor da parcela é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG126VL_PARC_PASS.Focus()
                    Exit Function
                End If
                If txtG126VL_TRIB_OC.Text.Length = 0 Then
                    MsgBox("(G126) Valor do somatório das saídas é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG126VL_TRIB_OC.Focus()
                    Exit Function
                End If
                If txtG126VL_TOTAL.Text.Length = 0 Then
                    MsgBox("(G126) Valor total de saídas é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG126VL_TOTAL.Focus()
                    Exit Function
                End If
                If txtG126IND_PER_SAI.Text.Length = 0 Then
                    MsgBox("(G126) Índice de participação é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG126IND_PER_SAI.Focus()
                    Exit Function
                End If
                If txtG126VL_PARC_APROP.Text.Length = 0 Then
                    MsgBox("(G126) Valor de outros créditos é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG126VL_PARC_APROP.Focus()
                    Exit Function
                End If
            Case "G130"
                ' Unlike G125, the G130 text checks trim first, so input made only of spaces is
                ' rejected.
                If cmbG130IND_EMIT.SelectedIndex() = -1 Then
                    MsgBox("(G130) Emitente é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    cmbG130IND_EMIT.DroppedDown = True
                    Exit Function
                End If
                If txtG130COD_PART.Text.Trim.Length = 0 Then
                    MsgBox("(G130) Código do Participante é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG130COD_PART.Focus()
                    Exit Function
                End If
                If cmbG130COD_MOD.SelectedIndex() = -1 Then
                    MsgBox("(G130) Modelo é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    cmbG130COD_MOD.DroppedDown = True
                    Exit Function
                End If
                If txtG130NUM_DOC.Text.Trim.Length = 0 Then
                    MsgBox("(G130) Número do Documento é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG130NUM_DOC.Focus()
                    Exit Function
                End If
                If txtG130NUM_ITEM.Text.Trim.Length = 0 Then
                    MsgBox("(G130) Número do item é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG130NUM_ITEM.Focus()
                    Exit Function
                End If
                If txtG130COD_ITEM.Text.Trim.Length = 0 Then
                    MsgBox("(G130) Código do Bem é obrigatório", MsgBoxStyle.Information, "MENSAGEM")
                    txtG130COD_ITEM.Focus()
                    Exit Function
                End If
                If Funcao <> "E" Then
                    ' Val reads the leading number of the model text, and VB converts "55" to a
                    ' number for the comparison. A model numbered 55 or higher therefore requires
                    ' a 44-character key, while a lower model such as 01 skips the key check.
                    If txtG130CHV_NFE_CTE.Text.Trim.Length <> 44 And Val(cmbG130COD_MOD.Text) >= "55" Then
                        MsgBox("(G130) Chave NFE não pode ter tamanho diferente de 44 caracteres", MsgBoxStyle.Information, "MENSAGEM")
                        txtG130CHV_NFE_CTE.Focus()
                        Exit Function
                    End If
                End If
            ' G110 and G140 have no rules and fall through to the True result.
            Case "G110"
            Case "G140"
        End Select
        '
        Consistencias = True
    End Function

    ''' <summary>
    ''' Resets the inputs of one group. Monetary text boxes get literal strings with a comma
    ''' decimal, and the G125 passed-installment value gets five decimals. Dates go back to the
    ''' competence, which is the month's last day once Consistencias has run.
    ''' </summary>
    Private Sub LimpaTela(ByVal Tabela As String)

        Select Case Tabela
            Case "G125"
                txtG125COD_IND_BEM.Text = ""
                lblNroParcApropriar.Text = ""
                lblDescricaoBem.Text = ""
                dtpG125DT_MOV.Value = dtpCompetencia.Value
                cmbG125TIPO_MOV.SelectedIndex = -1
                txtG125VL_IMOB_ICMS_OP.Text = "0,00"
                txtG125VL_IMOB_ICMS_ST.Text = "0,00"
                txtG125VL_IMOB_ICMS_FRT.Text = "0,00"
                txtG125VL_IMOB_ICMS_DIF.Text = "0,00"
                txtG125NUM_PARC.Text = ""
                txtG125VL_PARC_PASS.Text = "0,00000"
                txtG125VL_PARC_PERC.Text = "0,00"
            ' Clearing G126 also disables its delete button and empties the period boxes txtDTINI
            ' and txtDTFIM.
            Case "G126"
                txtG126NUM_PARC.Text = ""
                lblNroParcApropriarG126.Text = ""
                txtG126VL_PARC_PASS.Text = "0,00"
                txtG126VL_TRIB_OC.Text = "0,00"
                txtG126VL_TOTAL.Text = "0,00"
                txtG126IND_PER_SAI.Text = "0,00"
                txtG126VL_PARC_APROP.Text = "0,00"
                btnG126Excluir.Enabled = False
                txtDTINI.Text = ""
                txtDTFIM.Text = ""
            ' Clearing G130 disables its delete button and empties both lookup labels, so no stale
            ' participant or item name stays on screen.
            Case "G130"
                cmbG130IND_EMIT.SelectedIndex = -1
                txtG130COD_PART.Text = ""
                cmbG130COD_MOD.SelectedIndex = -1
                txtG130SERIE.Text = ""
                txtG130NUM_DOC.Text = ""
                txtG130CHV_NFE_CTE.Text = ""
                dtpG130DT_DOC.Value = dtpCompetencia.Value
                txtG130NUM_ITEM.Text = ""
                txtG130COD_ITEM.Text = ""
                btnG130Excluir.Enabled = False
                lblCOD_PART.Text = ""
                lblCOD_ITEM.Text = ""
            Case "G140"
                txtG140COD_ITEM.Text = ""
                txtG430NUM_ITEM.Text = ""
                txtVL_ICMS_ST.Text = ""
                txtVL_ICMS_OP.Text = ""
                txtVL_ICMS_FRT.Text = ""
                txtVL_ICMS_DIF.Text = ""
                txtQTDE.Text = ""
                txtUNID.Text = ""
            Case "G110"
                ' The G110 totals use Format, so their separators follow the current culture
                ' rather than a fixed comma. The output index keeps eight decimals.
                txtSALDO_IN_ICMS.Text = Format(0, "#,0.00")
                txtSOM_PARC.Text = Format(0, "#,0.00")
                txtVL_TRIB_EXP.Text = Format(0, "#,0.00")
                txtVL_TOTAL.Text = Format(0, "#,0.00")
                txtIND_PER_SAI.Text = Format(0, "#,0.00000000")
                txtICMS_APROP.Text = Format(0, "#,0.00")
                txtSOM_ICMS_OC.Text = Format(0, "#,0.00")
        End Select
    End Sub

    ''' <summary>
    ''' The Desabilita argument is assigned straight to Enabled, so True enables and False disables
    ''' the listed key fields. G140 and G110 have no key fields here, and the G130 case also covers
    ''' txtQTDE and txtUNID.
    ''' </summary>
    Private Sub TrataCamposChave(ByVal Tabela As String, ByVal Desabilita As Boolean)

        Select Case Tabela
            Case "G125"
                txtG125COD_IND_BEM.Enabled = Desabilita
                cmbG125TIPO_MOV.Enabled = Desabilita
            Case "G126"
                txtG126NUM_PARC.Enabled = Desabilita
            Case "G130"
                cmbG130IND_EMIT.Enabled = Desabilita
                txtG130COD_PART.Enabled = Desabilita
                cmbG130COD_MOD.Enabled = Desabilita
                txtG130SERIE.Enabled = Desabilita
                txtG130NUM_DOC.Enabled = Desabilita
                txtG130CHV_NFE_CTE.Enabled = Desabilita
                txtG130NUM_ITEM.Enabled = Desabilita
                txtG130COD_ITEM.Enabled = Desabilita
                txtQTDE.Enabled = Desabilita
                txtUNID.Enabled = Desabilita
            Case "G140"
            Case "G110"
        End Select
    End Sub

    ''' <summary>
    ''' Opens the lookup form modally over the asset table. A chosen code is written to the text box
    ''' and then validated by running the LostFocus handler directly, which also fills the
    ''' installment label from the query. The picker's description then replaces the label that the
    ''' lookup filled.
    ''' </summary>
    Private Sub btnCodigoBem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCodigoBem.Click

        Dim myfrm99 As New TORROREXFuncoes.frm99
        myfrm99.Tabela = "CadastroAtivoImobilizado"
        myfrm99.ConnectionStringDB = ConnectionStringSPED
        myfrm99.CaixaEntrada = CaixaEntrada
        myfrm99.ShowDialog()
        If myfrm99.SelecionadoCodigo.Length() <> 0 Then
            txtG125COD_IND_BEM.Text = myfrm99.SelecionadoCodigo.Trim
            txtG125COD_IND_BEM_LostFocus(sender, e)
            lblDescricaoBem.Text = myfrm99.SelecionadoDescricao.Trim
            ' Under criterion "A" the installment label that the lookup just filled is cleared
            ' again, along with the installment number.
            If CriterioPeriodoCalculoBlocoG = "A" Then
                lblNroParcApropriar.Text = ""
                txtG125NUM_PARC.Text = ""
            End If
        Else
            ' When nothing is picked, both installment labels are cleared but the code already in
            ' the text box stays.
            lblNroParcApropriar.Text = ""
            lblNroParcApropriarG126.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' A blank code returns at once and leaves the labels as they are. Otherwise SelectBem returns
    ''' the description and passes the installment text back through Retorno.
    ''' </summary>
    Private Sub txtG125COD_IND_BEM_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtG125COD_IND_BEM.LostFocus
        If txtG125COD_IND_BEM.Text.Trim.Length() = 0 Then
            Exit Sub
        End If
        Dim G110tb As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        Dim Retorno As String = ""
        lblDescricaoBem.Text = G110tb.SelectBem(txtG125COD_IND_BEM.Text.Trim, Retorno)

        ' An empty description is treated as an unknown code, so the code and the installment
        ' label are cleared.
        If lblDescricaoBem.Text.Trim.Length() = 0 Then
            MsgBox("CÓDIGO DO BEM inválido!", MsgBoxStyle.Information, "MENSAGEM")
            txtG125COD_IND_BEM.Text = ""
            lblNroParcApropriar.Text = ""
            Exit Sub
        End If
        lblNroParcApropriar.Text = Retorno
    End Sub

    Private Sub txtDiversos_Formatar(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    txtG125VL_IMOB_ICMS_OP.Leave, txtG125VL_IMOB_ICMS_DIF.Leave, txtG125VL_IMOB_ICMS_FRT.Leave, txtG125VL_IMOB_ICMS_ST.Leave, _
    txtG125VL_IMOB_ICMS_OP.LostFocus, txtG125VL_IMOB_ICMS_DIF.LostFocus, txtG125VL_IMOB_ICMS_FRT.LostFocus, txtG125VL_IMOB_ICMS_ST.LostFocus
    End Sub

    ''' <summary>
    ''' Copies this form's settings and connection strings into the asset-registry form and shows it
    ''' modally. If any asset changed there, the CIAP is recalculated through the G110 refresh. In
    ''' every case all five groups are then cleared and the form's load routine runs again.
    ''' </summary>
    Private Sub btnNovoBem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoBem.Click

        Dim prodfrm As New frmTORROREXGestaoBens(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        prodfrm.Text = "Cadastro de Bens    -    (" + CaixaEntrada.Trim + " - " + CaixaEntradaNome + ")"

        prodfrm.CaixaEntrada = CaixaEntrada
        prodfrm.OperacaoProibida = OperacaoProibida
        prodfrm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        prodfrm.CriterioPeriodoCalculoBlocoG = CriterioPeriodoCalculoBlocoG
        prodfrm.PRD = PRD
        prodfrm.CaixaEntradaUF = CaixaEntradaUF
        prodfrm.CaixaEntradaNome = CaixaEntradaNome
        prodfrm.MySettingsDigitarProdutoRelacionado = MySettingsDigitarProdutoRelacionado
        prodfrm.MySettingsPermSincronizacaoCad = MySettingsPermSincronizacaoCad
        prodfrm.MySettingsIDCentralizador = MySettingsIDCentralizador
        prodfrm.MySettingsNomeCentralizador = MySettingsNomeCentralizador
        prodfrm.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        prodfrm.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        prodfrm.MySettingsPermCadastroProdutos = MySettingsPermCadastroProdutos
        prodfrm.MySettingsValidaNCM = MySettingsValidaNCM
        prodfrm.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        prodfrm.MySettingsPerfilUsuario = MySettingsPerfilUsuario
        prodfrm.MySettingsEstaServidorHistorico = MySettingsEstaServidorHistorico
        prodfrm.MySettingsClassificarSolicitacao = MySettingsClassificarSolicitacao
        prodfrm.MySettingsAtenderSolicitacao = MySettingsAtenderSolicitacao
        prodfrm.MySettingsCriarProdutosCAT = MySettingsCriarProdutosCAT
        prodfrm.INV = INV
        prodfrm.INTE = INTE
        prodfrm.TSPED = TSPED
        prodfrm.WSProducaoPRD = WSProducaoPRD
        prodfrm.IndAtiv = IndAtiv

        prodfrm.ShowDialog()
        If prodfrm.HouveAlteracaoEmAlgumBem = True Then
            MsgBox("Houve alteração no Cadastro de bens, o CIAP será recalculado!", MsgBoxStyle.Information, "MENSAGEM")
            btnG110Refresh_Click(sender, e)
        End If
        ' DoEvents lets the wait cursor paint before the clearing and reload work starts.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        LimpaTela("G110")
        LimpaTela("G125")
        LimpaTela("G126")
        LimpaTela("G130")
        LimpaTela("G140")
        Cursor = Cursors.Default
        ' The load routine is called with Nothing for sender and e, so it must not rely on either
        ' argument.
        frmG110_Load(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Opens the participant registry in prompt mode. A returned code is written to the G130
    ''' participant box and checked through its LostFocus handler, which fills the name label.
    ''' </summary>
    Private Sub lnkCadParticipante_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCadParticipante.LinkClicked

        Dim myfrm As New TORROREXFuncoes.frmTORROREXParticipante
        myfrm.MySettingsConnectionStringMYGASGER = MySettingsConnectionStringMYGASGER
        myfrm.MySettingsConnectionStringCENTRALIZADOR = MySettingsConnectionStringCENTRALIZADOR
        myfrm.MySettingsIDCentralizador = MySettingsIDCentralizador
        myfrm.MySettingsUsuarioLogin = MySettingsUsuarioLogin
        myfrm.EstaServidorHistorico = MySettingsEstaServidorHistorico
        myfrm.Text = "Cadastro de Participantes -    (" + CaixaEntrada + ")"

        myfrm.CaixaEntrada = CaixaEntrada
        myfrm.ConnectionStringSPED = ConnectionStringSPED
        myfrm.PromptNomePassado = ""
        myfrm.ModoPrompt = True
        myfrm.ShowDialog()
        If myfrm.PromptCodigoRetorno.Trim().Length() <> 0 Then
            txtG130COD_PART.Text = myfrm.PromptCodigoRetorno.Trim
            txtG130COD_PART_LostFocus(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Participante.SelectItem returns the participant name. An empty result rejects the code and
    ''' clears the box, and the label stays empty.
    ''' </summary>
    Private Sub txtG130COD_PART_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtG130COD_PART.LostFocus

        If txtG130COD_PART.Text.Trim.Length() = 0 Then
            Exit Sub
        End If

        Dim Itens As New TORROREXFuncoes.Participante(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        lblCOD_PART.Text = Itens.SelectItem(txtG130COD_PART.Text.Trim())
        If lblCOD_PART.Text.Trim.Length() = 0 Then
            MsgBox("CÓDIGO DO PARTICIPANTE inválido!", MsgBoxStyle.Information, "MENSAGEM")
            txtG130COD_PART.Text = ""
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' After the product lookup succeeds, and only when a row of dtgG130 is selected, a CIAP object
    ''' is filled from the current inputs and VerificaCodItemG130 is run. The outputs Inv, CEST and
    ''' Svr are not used afterwards.
    ''' </summary>
    Private Sub txtG130COD_ITEM_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtG130COD_ITEM.LostFocus

        If txtG130COD_ITEM.Text.Trim.Length() = 0 Then
            Exit Sub
        End If

        Dim Itens As New TORROREXFuncoes.Produtos(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED)
        Dim Inv As String = ""
        Dim CEST As String = ""
        Dim Svr As String = ""
        lblCOD_ITEM.Text = Itens.SelectItem(txtG130COD_ITEM.Text.Trim(), False, Inv, CEST, False, Svr)
        If lblCOD_ITEM.Text.Trim.Length() = 0 Then
            MsgBox("CÓDIGO DO ITEM inválido!", MsgBoxStyle.Information, "MENSAGEM")
            txtG130COD_ITEM.Text = ""
            Exit Sub
        End If
        If dtgG130.SelectedRows.Count() > 0 Then
            Dim tabG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
            ' The month is formatted with two digits, so March becomes "03". The asset code comes
            ' from the selected grid row, while the movement type comes from the G125 combo.
            tabG110.MES = Format(dtpCompetencia.Value.Month, "00")
            tabG110.ANO = dtpCompetencia.Value.Year
            tabG110.CaixaEntrada = CaixaEntrada
            tabG110.COD_IND_BEM = dtgG130.SelectedRows(0).Cells("COD_IND_BEM").Value.ToString
            tabG110.TIPO_MOV = Mid(cmbG125TIPO_MOV.Text.Trim, 1, 2)
            tabG110.IND_EMIT = Mid(cmbG130IND_EMIT.Text.Trim, 1, 1)
            tabG110.COD_PART = txtG130COD_PART.Text.Trim
            tabG110.COD_MOD = Mid(cmbG130COD_MOD.Text.Trim, 1, 2)
            tabG110.SERIE = txtG130SERIE.Text.Trim
            tabG110.NUM_DOC = txtG130NUM_DOC.Text.Trim
            tabG110.CHV_NFE_CTE = txtG130CHV_NFE_CTE.Text.Trim
            tabG110.NUM_ITEM = txtG130NUM_ITEM.Text.Trim
            tabG110.COD_ITEM = txtG130COD_ITEM.Text.Trim
            Dim Verifica As String = ""
            ' A True result passes a warning text back through Verifica. It is only shown and does
            ' not stop the grid row from being updated.
            If tabG110.VerificaCodItemG130(Verifica) Then
                MsgBox(Verifica, MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
            dtgG130.SelectedRows(0).Cells("NUM_ITEM").Value = tabG110.NUM_ITEM
            ' QTDE is written back only when the row's cell already holds text, while NUM_ITEM and
            ' UNID are always overwritten.
            If dtgG130.SelectedRows(0).Cells("QTDE").Value.ToString.Length() <> 0 Then
                dtgG130.SelectedRows(0).Cells("QTDE").Value = tabG110.QTDE
            End If
            dtgG130.SelectedRows(0).Cells("UNID").Value = tabG110.UNID
        End If

    End Sub

    ''' <summary>
    ''' Recomputes whether the new competence may be changed and then refreshes G110. A blank
    ''' ConnectionStringSPED stops everything, including the refresh.
    ''' </summary>
    Private Sub dtpCompetencia_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCompetencia.ValueChanged

        If ConnectionStringSPED.Trim.Length() = 0 Then
            Exit Sub
        End If

        ' The year is formatted with four digits and the month with two, so March 2024 gives
        ' "2024" and "03" for the status query.
        Dim ano As String = Format(dtpCompetencia.Value.Year, "0000")
        Dim mes As String = Format(dtpCompetencia.Value.Month, "00")
        Dim tabTSPEDCompetencia As TORROREXFuncoes.TSPEDCompetencia
        Dim cp_operador As String = ""
        Dim cp_datahora_fechamento As String = ""
        Dim cp_competencia As String = ""
        Dim MontaSQL As String = ""
        '
        OperacaoProibida = False
        If VerificaVigenciaCIAP() = False Then
            OperacaoProibida = True
            btnG110Refresh.Enabled = False
            btnG125Refresh.Enabled = False
            MsgBox("Competência " + dtpCompetencia.Text + " do CIAP fora da vigência informada!", MsgBoxStyle.Exclamation, "MENSAGEM")
        Else
            btnG110Refresh.Enabled = True
            btnG125Refresh.Enabled = True
            ' The competence is open only when the status returned in cp_competencia is "A". Any
            ' other value, including an empty one, blocks calculation.
            tabTSPEDCompetencia = New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
            cp_operador = ""
            cp_datahora_fechamento = ""
            cp_competencia = ""
            MontaSQL = ""
            tabTSPEDCompetencia.RetornarStatusCompetencia(CaixaEntrada, ano, mes, cp_operador, cp_datahora_fechamento, MontaSQL, cp_competencia)
            '
            If cp_competencia <> "A" Then
                OperacaoProibida = True
                MsgBox("Competência " + dtpCompetencia.Text + " do CIAP já fechada/encerrada. Nenhum valor poderá ser calculado.", MsgBoxStyle.Exclamation, "MENSAGEM")
            End If
        End If
        '
        If OperacaoProibida Then
            lblCompetencia.Text = "Competência Fechada"
            lblCompetencia.ForeColor = Color.Red
        Else
            lblCompetencia.Text = "Competência Aberta"
            lblCompetencia.ForeColor = Color.ForestGreen
        End If
        ' A history server forces the closed state after the label is set, whatever the checks
        ' above found.
        If MySettingsEstaServidorHistorico = "S" Then
            lblCompetencia.Text = "Competência Fechada"
            lblCompetencia.ForeColor = Color.Red
            OperacaoProibida = True
        End If
        '
        btnG110Refresh_Click(sender, e)
        '
    End Sub

End Class
