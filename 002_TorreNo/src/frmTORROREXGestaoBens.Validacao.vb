' Validates an asset entry on this form, fills the form from a fiscal document looked up by its
' access key, and keeps the ICMS amounts and per-instalment values in step. Consistencias runs
' every check and reports whether any failed. The key's LostFocus handler loads the document
' through a selection form and a shared CIAP object, copies its fields into the controls, then
' calls the ICMS handler. The ICMS handler formats the four G125 amounts, mirrors them into G140
' and splits their total over the instalment count. The form's controls and
' CriterioPeriodoCalculoBlocoG ("A" or otherwise) drive both validation and the instalment split.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class frmTORROREXGestaoBens
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when at least one rule fails, so True means "has errors". No check exits early,
    ''' and each failing check overwrites MsgErro, so the caller sees only the message of the last
    ''' rule that failed in this order.
    ''' </summary>
    Private Function Consistencias(ByRef MsgErro As String) As Boolean
        Dim ReturnValue As Boolean = False

        If txtCodigoBem.Text.Trim.Length = 0 Then
            MsgErro = "Codigo do Bem Inválido" : ReturnValue = True
        End If
        If ddlTipo.Text.Trim.Length = 0 Then
            MsgErro = "Tipo do Bem Inválido" : ReturnValue = True
        End If
        If txtDescricaoBem.Text.Trim.Length = 0 Then
            MsgErro = "Descrição do Bem Inválido" : ReturnValue = True
        End If
        If (Mid(ddlTipo.Text, 1, 1) = "2") And (txtBemPrincipal.Text.Trim.Length = 0) Then
            MsgErro = "Tipo Componente Exige Bem Principal" : ReturnValue = True
        End If
        ' Val reads only the leading number of the text and gives 0 for empty or non-numeric
        ' input, so this single test rejects blanks. Together with the next check it keeps the
        ' count between 1 and 48.
        If Val(txtNrParcelas.Text) = 0 Then
            MsgErro = "Número Total de Parcelas Inválido" : ReturnValue = True
        End If
        If Val(txtNrParcelas.Text) > 48 Then
            MsgErro = "Número Total de Parcelas ultrapassa o limite de 48" : ReturnValue = True
        End If
        If Val(txtUltimaParcelaAproriada.Text) > Val(txtNrParcelas.Text) Then
            MsgErro = "A parcela atual não pode ser maior que o Número Total de Parcelas" : ReturnValue = True
        End If
        If cmbTipoMovimento.SelectedIndex = -1 Then
            MsgErro = "(G125) Tipo de Movimentação é obrigatório" : ReturnValue = True
        End If
        ' The first-day-of-month rule for SI is skipped while
        ' AlteracaoExclusaoBemJaCalculadoNaProximaCompetencia is set.
        If Not AlteracaoExclusaoBemJaCalculadoNaProximaCompetencia Then
            If (Mid(cmbTipoMovimento.Text, 1, 2) = "SI") And (dtpDtImobilizacao.Value.Day <> 1) Then
                MsgErro = "(G125) Para Tipo do Movimento SI o Dia deve ser o dia 1o. do Mês." : ReturnValue = True
            End If
        End If
        ' Under "A", IM and IA both require instalment 0 and every other movement type needs a
        ' non-zero instalment. Any value other than "A" falls to the Else branch.
        If CriterioPeriodoCalculoBlocoG = "A" Then 'CRITERIO POR ANO-CALENDÁRIO
            If (Mid(cmbTipoMovimento.Text, 1, 2) = "IM") And (Val(txtUltimaParcelaAproriada.Text.Trim) <> 0) Then 'SE O TIPO DE MOVIMENTO FOR IM E A ULTIMA PARCELA FOR DIFERENTE DE ZERO, EMITE MENSAGEM DE ERRO.
                MsgErro = "(G125) Para registros com Tipo de Movimentação IM o número da parcela precisa ser 0." : ReturnValue = True
            End If
            If (Mid(cmbTipoMovimento.Text, 1, 2) <> "IM") And (Mid(cmbTipoMovimento.Text, 1, 2) <> "IA") And (Val(txtUltimaParcelaAproriada.Text.Trim) = 0) Then 'SE O TIPO DE MOVIMENTO FOR DIFERENTE DE IM E DE IA E A ULTIMA PARCELA IGUAL A ZERO, EMITE MENSAGEM DE ERRO
                MsgErro = "(G125) Para registros com parcela 1 o Tipo de Movimentação precisa ser IM ou IA." : ReturnValue = True
            End If
            If (Mid(ddlTipo.Text, 1, 1) = "2") And (Mid(cmbTipoMovimento.Text, 1, 2) <> "IA") Then 'SE O TIPO DO BEM FOR DO TIPO COMPONENTE E O MOVIMENTO FOR DIFERENTE DE IA, EMITE MENSAGEM DE ERRO.
                MsgErro = "Tipo Componente Exige Tipo do Movimento IA" : ReturnValue = True
            End If
            If (Mid(ddlTipo.Text, 1, 1) <> "2") And (Mid(cmbTipoMovimento.Text, 1, 2) = "IA") Then 'SE O TIPO DO BEM FOR DIFERENTE DE COMPONENTE E O TIPO DO MOVIMENTO IGUAL A IA, EMITE MENSAGEM DE ERRO.
                MsgErro = "Para registros com Tipo de Movimento IA o campo Tipo deve ser igual a 2 - Componente." : ReturnValue = True
            End If
            If (Mid(cmbTipoMovimento.Text, 1, 2) = "IA") And (Val(txtUltimaParcelaAproriada.Text.Trim) <> 0) Then 'SE O MOVIMENTO FOR IA E A ULTIMA PARCELA FOR DIFERENTE DE ZERO EMITE MENSAGEM DE ERRO.
                MsgErro = "(G125) Para registros com Tipo de Movimentação IA o número da parcela precisa ser 0." : ReturnValue = True
            End If
        Else 'CRITERIO POR PERIODO DE APURAÇÃO (POR MES)
            ' Under the monthly criterion the first instalment is 1 rather than 0: IM and IA
            ' require 1, and other movement types may not use 1.
            If (Mid(cmbTipoMovimento.Text, 1, 2) = "IM") And (Val(txtUltimaParcelaAproriada.Text.Trim) <> 1) Then 'SE O TIPO DE MOVIMENTO FOR IM E A ULTIMA PARCELA FOR DIFERENTE DE 1, EMITE MENSAGEM DE ERRO
                MsgErro = "(G125) Para registros com Tipo de Movimentação IM o número da parcela precisa ser 1." : ReturnValue = True
            End If
            If (Mid(cmbTipoMovimento.Text, 1, 2) <> "IM") And (Mid(cmbTipoMovimento.Text, 1, 2) <> "IA") And (Val(txtUltimaParcelaAproriada.Text.Trim) = 1) Then 'SE O MOVIMENTO FOR DIFERENTE DE IM E DIFERENTE DE IA E A ULTIMA PARCELA FOR IGUAL A 1 EMITE MENSAGEM DE ERRO.
                MsgErro = "(G125) Para registros com parcela 1 o Tipo de Movimentação precisa ser IM ou IA." : ReturnValue = True
            End If
            If (Mid(ddlTipo.Text, 1, 1) = "2") And (Mid(cmbTipoMovimento.Text, 1, 2) <> "IA") Then 'SE O TIPO DO BEM FOR COMPONENTE E O MOVIMENTO FOR DIFERENTE DE IA, EMITE MENSAGEM DE ERRO.
                MsgErro = "Tipo Componente Exige Tipo do Movimento IA" : ReturnValue = True
            End If
            If (Mid(ddlTipo.Text, 1, 1) <> "2") And (Mid(cmbTipoMovimento.Text, 1, 2) = "IA") Then 'SE O TIPO DO BEM FOR DIFERENTE DE COMPONENTE E O TIPO DO MOVIMENTO IGUAL A IA, EMITE MENSAGEM DE ERRO.
                MsgErro = "Para registros com Tipo de Movimento IA o campo Tipo deve ser igual a 2 - Componente." : ReturnValue = True
            End If
            If (Mid(cmbTipoMovimento.Text, 1, 2) = "IA") And (Val(txtUltimaParcelaAproriada.Text.Trim) <> 1) Then 'SE O MOVIMENTO FOR IGUAL A IA E A PARCELA FOR DIFERENTE DE 1, EMITE MENSAGEM DE ERRO.
                MsgErro = "(G125) Para registros com Tipo de Movimentação IA o número da parcela precisa ser 1." : ReturnValue = True
            End If
        End If
        ' Applies under both criteria. Under "A" an SI entry with instalment 0 already fails
        ' above, and this adds a more specific message.
        If (Mid(cmbTipoMovimento.Text, 1, 2) = "SI") And Val(txtUltimaParcelaAproriada.Text) = 0 Then
            MsgErro = "Parcela Zero somente no Tipo de Movimentação IM." : ReturnValue = True
        End If
        ' Same pattern as the instalment count: useful life must be between 1 and 120 months.
        If Val(txtMesesVidaUtil.Text) = 0 Then
            MsgErro = "Quantidade de meses de vida útil inválido" : ReturnValue = True
        End If
        If Val(txtMesesVidaUtil.Text) > 120 Then
            MsgErro = "Quantidade de meses de vida útil ultrapassa o limite de 120" : ReturnValue = True
        End If
        If txtDescricaoUso.Text.Trim.Length = 0 Then
            MsgErro = "Descrição do Uso Inválido" : ReturnValue = True
        End If
        If txtContaContabil.Text.Trim.Length = 0 Then
            MsgErro = "Conta Contábil Inválida" : ReturnValue = True
        Else
            ' Re-runs the account field's change handler so whatever it derives from the account
            ' is refreshed before saving. It is passed no sender or arguments.
            txtContaContabil_TextChanged(Nothing, Nothing)
        End If
        If txtCentroCusto.Text.Trim.Length = 0 Then
            MsgErro = "Centro de Custo Inválida" : ReturnValue = True
        End If
        If txtDescricaoCentroCusto.Text.Trim.Length = 0 Then
            MsgErro = "Descrição do Centro de Custo Inválida" : ReturnValue = True
        End If
        ' OT, PE, BA and AT movements may have no ICMS. Every other type needs the four amounts to
        ' add up to a non-zero value.
        If Not (Mid(cmbTipoMovimento.Text, 1, 2) = "OT" Or Mid(cmbTipoMovimento.Text, 1, 2) = "PE" Or Mid(cmbTipoMovimento.Text, 1, 2) = "BA" Or Mid(cmbTipoMovimento.Text, 1, 2) = "AT") Then
            If Val(txtG125VL_IMOB_ICMS_OP.Text) + Val(txtG125VL_IMOB_ICMS_ST.Text) + Val(txtG125VL_IMOB_ICMS_FRT.Text) + Val(txtG125VL_IMOB_ICMS_DIF.Text) = 0 Then
                MsgErro = "(G125) Valores de ICMS obrigatórios." : ReturnValue = True
            End If
        End If
        If cmbG130IND_EMIT.SelectedIndex = -1 Then
            MsgErro = "(G130) Emitente é obrigatório" : ReturnValue = True
        End If
        If txtG130COD_PART.Text.Trim.Length = 0 Then
            MsgErro = "(G130) Código do Participante é obrigatório" : ReturnValue = True
        End If
        If cmbG130COD_MOD.SelectedIndex = -1 Then
            MsgErro = "(G130) Modelo é obrigatório" : ReturnValue = True
        End If
        If txtG130NUM_DOC.Text.Trim.Length = 0 Then
            MsgErro = "(G130) Número do Documento é obrigatório" : ReturnValue = True
        End If
        If txtG130NUM_ITEM.Text.Trim.Length = 0 Then
            MsgErro = "(G130) Número do Item é obrigatório" : ReturnValue = True
        End If
        If txtG130COD_ITEM.Text.Trim.Length = 0 Then
            MsgErro = "(G130) Código do Item é obrigatório" : ReturnValue = True
        End If

        ' The string "55" is converted to a number for the comparison, so any model whose text
        ' starts with 55 or higher needs a 44-character key. For example "55 - ..." gives Val 55,
        ' and a 43-character key fails.
        If txtG130CHV_NFE_CTE.Text.Trim.Length <> 44 And Val(cmbG130COD_MOD.Text) >= "55" Then
            MsgErro = "(G130) Chave NFE não pode ter tamanho diferente de 44 caracteres" : ReturnValue = True
        End If

        Dim Competencia As String = ""
        Dim DataInfo As String = ""

        ' Fills Competencia and DataInfo with the current competence for CaixaEntrada.
        Dim ctrlSPEDCompetencia As New TORROREXFuncoes.TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        ctrlSPEDCompetencia.CompetenciaAtual(CaixaEntrada, Competencia, DataInfo)

        ' Both sides are reduced to day 1 of their month, so only month and year are compared. A
        ' document issued later in the same month as the imobilization passes. The text is built
        ' day-first, so CDate reads it correctly only under a culture that puts the day first.
        If CDate("01/" & dtpG130DT_DOC.Value.Month & "/" & dtpG130DT_DOC.Value.Year) > CDate("01/" & dtpDtImobilizacao.Value.Month & "/" & dtpDtImobilizacao.Value.Year) Then
            MsgErro = "(G130) Nota Fiscal com data de emissão maior que a Imobilização" : ReturnValue = True
        End If

        If CDate("01/" & dtpG130DT_E_S.Value.Month & "/" & dtpG130DT_E_S.Value.Year) > CDate("01/" & dtpDtImobilizacao.Value.Month & "/" & dtpDtImobilizacao.Value.Year) Then
            MsgErro = "(G130) Nota Fiscal com data de Entrada/Saída maior que a Imobilização" : ReturnValue = True
        End If

        ' True means "errors found", the reverse of a typical IsValid.
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Runs when the key field loses focus. It looks up the fiscal document through
    ''' TORROREXAjustaBlocoG and copies the chosen item's data into the G125/G130/G140 and asset
    ''' fields.
    ''' </summary>
    Private Sub txtG130CHV_NFE_CTE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtG130CHV_NFE_CTE.LostFocus
        If txtG130CHV_NFE_CTE.Text.Trim.Length = 0 Then Exit Sub
        ' Lookup happens only while the asset code is editable, so existing records are not
        ' overwritten by leaving the key field.
        If Not txtCodigoBem.Enabled Then Exit Sub
        ' ctrlCIAP carries the current document identifiers into the selection form as ObjetoCIAP.
        ' The fields read after the grid step come from this same object.
        Dim ctrlCIAP As New CIAP(ConnectionStringMYGASGER, ConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        ctrlCIAP.CaixaEntrada = CaixaEntrada
        ctrlCIAP.NUM_DOC = txtG130NUM_DOC.Text
        ctrlCIAP.SERIE = txtG130SERIE.Text.Trim
        ctrlCIAP.COD_PART = txtG130COD_PART.Text.Trim
        ctrlCIAP.NUM_ITEM = txtG130NUM_ITEM.Text.Trim
        ctrlCIAP.CHV_NFE_CTE = txtG130CHV_NFE_CTE.Text
        Dim frm As New TORROREXAjustaBlocoG

        frm.MySettingsConnectionStringMYGASGER = Diversos.ConnectionStringDB2
        frm.MySettingsConnectionStringCENTRALIZADOR = Diversos.ConnectionStringDB
        frm.MySettingsIDCentralizador = Diversos.IDCentralizador
        frm.MySettingsUsuarioLogin = Diversos.UsuarioLogin
        frm.EstaServidorHistorico = My.Settings.EstaServidorHistorico
        frm.CriterioPeriodoCalculoBlocoG = CriterioPeriodoCalculoBlocoG
        frm.UF = CaixaEntradaUF
        frm.IndAtiv = IndAtiv
        frm.ObjetoCIAP = ctrlCIAP

        ' The key text is the grid filter. Year and month of the imobilization date are passed
        ' alongside it.
        frm.Filtro = txtG130CHV_NFE_CTE.Text

        frm.Ano = dtpDtImobilizacao.Value.Year
        frm.Mes = dtpDtImobilizacao.Value.Month
        frm.Text = "Selecione o item:"
        frm.CaixaEntrada = CaixaEntrada
        frm.ConsiderarNotaSemValorICMS = True
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before the synchronous refresh below blocks the UI.
        Application.DoEvents()
        ' The refresh handler is called directly to fill the grid before the form is shown, so the
        ' row count can decide whether the user has to choose.
        frm.btnRefresh_Click(sender, e)

        ' Several rows open the dialog for a manual choice. Exactly one row is selected and
        ' confirmed in code without showing the form. No rows shows a warning and leaves the
        ' fields untouched.
        If frm.DataGridView1.Rows.Count > 1 Then
            frm.ShowDialog()
        ElseIf frm.DataGridView1.Rows.Count = 1 Then
            frm.DataGridView1.Rows(0).Selected = True
            frm.btnSelecionar_Click(sender, e)
        ElseIf frm.DataGridView1.Rows.Count = 0 Then
            MsgBox("Nota não encontrada!", MsgBoxStyle.Exclamation, "")
            Me.Cursor = Cursors.Default
            frm.Dispose()
            Exit Sub
        End If
        frm.Dispose()

        ' An empty COD_ITEM means no item came back from the selection, so the form is left as it
        ' was.
        If ctrlCIAP.COD_ITEM.Length = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Matches the first character of each combo entry against IND_EMIT. If nothing matches,
        ' the previous selection stays. Only an empty IND_EMIT clears it.
        If ctrlCIAP.IND_EMIT.Trim.Length > 0 Then  'TRATAMENTO PARA SELECIONAR EMITENTE
            For intP = 0 To cmbG130IND_EMIT.Items.Count - 1
                Dim strAuxParticipante As String = cmbG130IND_EMIT.Items.Item(intP).ToString
                If Mid(strAuxParticipante, 1, 1) = ctrlCIAP.IND_EMIT Then cmbG130IND_EMIT.SelectedIndex = intP : Exit For
            Next
        Else
            cmbG130IND_EMIT.SelectedIndex = -1
        End If
        txtG130COD_PART.Text = ctrlCIAP.COD_PART
        ' Same matching for the model, using the first two characters of each entry.
        If ctrlCIAP.COD_MOD.Trim.Length > 0 Then  'TRATAMENTO PARA SELECIONAR MODELO (CÓDIGO OPERACAO)
            For intP = 0 To cmbG130COD_MOD.Items.Count - 1
                Dim strAuxCodOper As String = cmbG130COD_MOD.Items.Item(intP).ToString
                If Mid(strAuxCodOper, 1, 2) = ctrlCIAP.COD_MOD Then cmbG130COD_MOD.SelectedIndex = intP : Exit For
            Next
        Else
            cmbG130COD_MOD.SelectedIndex = -1
        End If

        txtG130COD_PART.Text = ctrlCIAP.COD_PART
        txtG130SERIE.Text = ctrlCIAP.SERIE
        txtG130NUM_DOC.Text = ctrlCIAP.NUM_DOC
        txtG130CHV_NFE_CTE.Text = ctrlCIAP.CHV_NFE_CTE
        txtG130NUM_ITEM.Text = ctrlCIAP.NUM_ITEM
        txtG130COD_ITEM.Text = ctrlCIAP.COD_ITEM
        ' Calls the code and participant handlers so the values that depend on them are refreshed
        ' from the new texts.
        txtG130COD_ITEM_LostFocus(sender, e)
        txtG130COD_PART_LostFocus(Nothing, Nothing)

        ' The dates must be set before the ICMS handler runs below, because its instalment split
        ' compares dtpG130DT_E_S with the imobilization month.
        dtpG130DT_DOC.Text = ctrlCIAP.DT_DOC
        dtpG130DT_E_S.Text = ctrlCIAP.DT_E_S
        txtNroLRE.Text = ctrlCIAP.NroLRE
        txtFolhaLRE.Text = ctrlCIAP.FolhaLRE
        txtQTDE.Text = ctrlCIAP.QTDE
        txtUNID.Text = ctrlCIAP.UNID
        txtG125VL_IMOB_ICMS_OP.Text = ctrlCIAP.VL_IMOB_ICMS_OP
        txtG125VL_IMOB_ICMS_ST.Text = ctrlCIAP.VL_IMOB_ICMS_ST
        txtG125VL_IMOB_ICMS_FRT.Text = ctrlCIAP.VL_IMOB_ICMS_FRT
        txtG125VL_IMOB_ICMS_DIF.Text = ctrlCIAP.VL_IMOB_ICMS_DIF
        ' Formats the four new amounts and recomputes the instalment values from them.
        txtG125VL_IMOB_ICMS_OP_LostFocus(Nothing, Nothing)
        txtG140VL_IMOB_ICMS_OP.Text = txtG125VL_IMOB_ICMS_OP.Text
        txtG140VL_IMOB_ICMS_ST.Text = txtG125VL_IMOB_ICMS_ST.Text
        txtG140VL_IMOB_ICMS_FRT.Text = txtG125VL_IMOB_ICMS_FRT.Text
        txtG140VL_IMOB_ICMS_DIF.Text = txtG125VL_IMOB_ICMS_DIF.Text
        txtDescricaoCentroCusto.Text = ctrlCIAP.DescricaoCentroCustoBem
        txtMesesVidaUtil.Text = ctrlCIAP.VidaUtilMeses
        txtCentroCusto.Text = ctrlCIAP.CentroCustoBem
        txtCentroCusto0600.Text = ctrlCIAP.CentroCustoBem
        txtContaContabil.Text = ctrlCIAP.ContaContabilBem
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shared by all four G125 ICMS fields, so leaving any one reformats all four and recalculates.
    ''' </summary>
    Private Sub txtG125VL_IMOB_ICMS_OP_LostFocus(sender As Object, e As EventArgs) Handles txtG125VL_IMOB_ICMS_OP.LostFocus, txtG125VL_IMOB_ICMS_ST.LostFocus, txtG125VL_IMOB_ICMS_FRT.LostFocus, txtG125VL_IMOB_ICMS_DIF.LostFocus
        Try
            ' Blank becomes 0.00. Otherwise the text is parsed with CDbl and rewritten with
            ' thousands grouping, and the same value goes into the matching G140 field. The other
            ' three amounts follow the same pattern.
            If txtG125VL_IMOB_ICMS_OP.Text.Trim.Length = 0 Then
                txtG125VL_IMOB_ICMS_OP.Text = Format(Val("0"), "#,0.00")
                txtG140VL_IMOB_ICMS_OP.Text = Format(Val("0"), "#,0.00")
            Else
                ' CDbl throws on non-numeric text. The Catch then shows one error, leaving earlier
                ' fields already formatted and later ones untouched.
                txtG125VL_IMOB_ICMS_OP.Text = Format(CDbl(txtG125VL_IMOB_ICMS_OP.Text), "#,0.00")
                txtG140VL_IMOB_ICMS_OP.Text = Format(CDbl(txtG125VL_IMOB_ICMS_OP.Text), "#,0.00")
            End If

            If txtG125VL_IMOB_ICMS_ST.Text.Trim.Length = 0 Then
                txtG125VL_IMOB_ICMS_ST.Text = Format(Val("0"), "#,0.00")
                txtG140VL_IMOB_ICMS_ST.Text = Format(Val("0"), "#,0.00")
            Else
                txtG125VL_IMOB_ICMS_ST.Text = Format(CDbl(txtG125VL_IMOB_ICMS_ST.Text), "#,0.00")
                txtG140VL_IMOB_ICMS_ST.Text = Format(CDbl(txtG125VL_IMOB_ICMS_ST.Text), "#,0.00")
            End If

            If txtG125VL_IMOB_ICMS_FRT.Text.Trim.Length = 0 Then
                txtG125VL_IMOB_ICMS_FRT.Text = Format(Val("0"), "#,0.00")
                txtG140VL_IMOB_ICMS_FRT.Text = Format(Val("0"), "#,0.00")
            Else
                txtG125VL_IMOB_ICMS_FRT.Text = Format(CDbl(txtG125VL_IMOB_ICMS_FRT.Text), "#,0.00")
                txtG140VL_IMOB_ICMS_FRT.Text = Format(CDbl(txtG125VL_IMOB_ICMS_FRT.Text), "#,0.00")
            End If

            If txtG125VL_IMOB_ICMS_DIF.Text.Trim.Length = 0 Then
                txtG125VL_IMOB_ICMS_DIF.Text = Format(Val("0"), "#,0.00")
                txtG140VL_IMOB_ICMS_DIF.Text = Format(Val("0"), "#,0.00")
            Else
                txtG125VL_IMOB_ICMS_DIF.Text = Format(CDbl(txtG125VL_IMOB_ICMS_DIF.Text), "#,0.00")
                txtG140VL_IMOB_ICMS_DIF.Text = Format(CDbl(txtG125VL_IMOB_ICMS_DIF.Text), "#,0.00")
            End If


            ' "S" marks that the entry/exit month differs from the imobilization month. It is only
            ' set under criterion "P".
            Dim strUltimaNota As String = "N"

            ' And binds tighter than Or, so this reads as (code field editable with a positive
            ' instalment count) Or (movement is IM Or OperacaoProibida is false).
            If txtCodigoBem.Enabled And Not txtCodigoBem.ReadOnly And (txtNrParcelas.Text.Trim.Length > 0 And Val(txtNrParcelas.Text) > 0) Or ((Mid(cmbTipoMovimento.Text, 1, 2) = "IM") Or Not OperacaoProibida) Then
                If CriterioPeriodoCalculoBlocoG = "P" Then 'POR PERÍODO DE APURAÇÃO
                    ' Computes the month difference. For example, imobilization in March and entry
                    ' in January of the same year gives 0*12 + 3 - 1 = 2, which is non-zero, so
                    ' strUltimaNota becomes "S".
                    If (CDate(Me.dtpDtImobilizacao.Text).Year - CDate(Me.dtpG130DT_E_S.Text).Year) * 12 + CDate(Me.dtpDtImobilizacao.Text).Month - CDate(Me.dtpG130DT_E_S.Text).Month <> 0 Then strUltimaNota = "S"
                End If
                ' The split needs a positive total and a positive instalment count. Otherwise both
                ' instalment fields become 0.00, which also avoids dividing by zero.
                If (Val(txtG125VL_IMOB_ICMS_OP.Text) + Val(txtG125VL_IMOB_ICMS_ST.Text) + Val(txtG125VL_IMOB_ICMS_FRT.Text) + Val(txtG125VL_IMOB_ICMS_DIF.Text) > 0) And Val(txtNrParcelas.Text) > 0 Then
                    Dim strAuxPercentual As String = ""
                    ' The instalment value is the ICMS total divided by the instalment count. For
                    ' example, 4,800.00 over 48 instalments gives 100.00. It is held as text and
                    ' parsed again by CDbl below.
                    strAuxPercentual = ((CDbl(txtG125VL_IMOB_ICMS_OP.Text) + CDbl(txtG125VL_IMOB_ICMS_ST.Text) + CDbl(txtG125VL_IMOB_ICMS_FRT.Text) + CDbl(txtG125VL_IMOB_ICMS_DIF.Text)) / Val(txtNrParcelas.Text))
                    ' Exactly one of G125 and G126 receives the value and the other gets 0. G125
                    ' gets it under "P" in the same month. G126 gets it under "A", or under "P"
                    ' when the months differ. Any other criterion sets both to 0.
                    txtG125VL_PARC_PASS.Text = IIf(CriterioPeriodoCalculoBlocoG = "P" And strUltimaNota = "N", Format(CDbl(strAuxPercentual), "#,0.00"), 0)
                    txtG126VL_PARC_PASS.Text = IIf(CriterioPeriodoCalculoBlocoG = "A" Or (CriterioPeriodoCalculoBlocoG = "P" And strUltimaNota = "S"), Format(CDbl(strAuxPercentual), "#,0.00"), 0)
                Else
                    txtG125VL_PARC_PASS.Text = Format(Val("0"), "#,0.00")
                    txtG126VL_PARC_PASS.Text = Format(Val("0"), "#,0.00")
                End If
            End If
        Catch ex As Exception
            ' One message covers a parse failure in any of the four amounts or in the date and
            ' instalment calculation.
            MsgBox("Valor inválido!", MsgBoxStyle.Critical, "ERRO")
        End Try
    End Sub

End Class
