' Switches the DataGridView1 grid between a locked state and an editable state. The edit button
' handler runs in this order: it disables three action buttons, then stops if OperacaoProibida is
' set or the grid has no rows, then calls TrataTravamentoColunas(False) to unlock the grid, and
' finally shows a message listing the editable fields for the current TipoDocumento.
' TrataTravamentoColunas sets ReadOnly on a group of columns that depends on TipoDocumento and on
' CaixaEntrada. It then applies the same flag to the whole grid and picks the selection mode to
' match. Both methods read form-level state held by the class: TipoDocumento, OperacaoProibida,
' PerfilUsuario and CaixaEntrada.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb
Partial Public Class frmTurboSpedImpMovDOC
    Inherits System.Windows.Forms.Form

#Region "Rotinas de Controle do Form - Editar/Alterar"

    ''' <summary>
    ''' Entry point for editing. It only unlocks the grid and informs the user; it saves nothing.
    ''' Guard order matters: a closed period or an empty grid returns before TrataTravamentoColunas
    ''' runs, so the grid stays in its current lock state.
    ''' </summary>
    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        ' Holds message text only. Its contents never decide which columns become editable;
        ' TrataTravamentoColunas does that.
        Dim Intervencoes As String
        'Para Se previnir contra fato de ter selecionado itens para Assumir a Receita Sobre Entradas
        btnAssumirDifCanT.Enabled = False
        btnAssumirDifTotSomaItens.Enabled = False
        btnIgnorarIntervencaoCSTICMS20_70.Enabled = False
        ' This check runs after the three buttons are disabled, so a refused edit still leaves
        ' them off. A closed period stops here before any column is unlocked.
        If OperacaoProibida = True Then
            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", vbExclamation, "MENSAGEM")
            Exit Sub
        Else
            ' Nothing converted to Integer is 0, so this tests for a grid with no rows, where
            ' there is nothing to edit.
            If DataGridView1.Rows.Count = Nothing Then
                MsgBox("Não Há Registros Listados/Selecionados Para Editar", vbInformation, "MENSAGEM")
                Exit Sub
            Else
                ' Unlocks before any message box appears, so the grid is already editable and in
                ' cell-select mode while the user reads the dialogs. The False argument drives
                ' every ReadOnly assignment in TrataTravamentoColunas.
                TrataTravamentoColunas(False)
                ' Each entry below is prefixed with vbNewLine, so the list starts on a new line.
                ' Combined with the vbNewLine after the header text in the MsgBox, this leaves a
                ' blank line between the header and the first entry.
                Intervencoes = ""
                ' The message is chosen only by whether TipoDocumento is "2D". Every other type,
                ' including "59", "57" and "67", gets the long list in the Else branch, whatever
                ' columns TrataTravamentoColunas actually unlocks for it.
                If TipoDocumento = "2D" Then
                    Intervencoes = Intervencoes & vbNewLine & " -> CST Pis"
                    Intervencoes = Intervencoes & vbNewLine & " -> Alíquota Pis"
                    Intervencoes = Intervencoes & vbNewLine & " -> Base Pis"
                    Intervencoes = Intervencoes & vbNewLine & " -> Valor Pis"
                    Intervencoes = Intervencoes & vbNewLine & " -> CST COFINS"
                    Intervencoes = Intervencoes & vbNewLine & " -> Alíquota COFINS"
                    Intervencoes = Intervencoes & vbNewLine & " -> Base COFINS"
                    Intervencoes = Intervencoes & vbNewLine & " -> Alíquota COFINS Quant"
                    Intervencoes = Intervencoes & vbNewLine & " -> Base COFINS Quant"
                    Intervencoes = Intervencoes & vbNewLine & " -> Valor COFINS"
                    Intervencoes = Intervencoes & vbNewLine & " -> Código da Contribuição"
                    Intervencoes = Intervencoes & vbNewLine & " -> Natureza da Receita"
                    Intervencoes = Intervencoes & vbNewLine & " -> NCM"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_ICMS"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_ICMS"
                    ' Affects only the message text: with PerfilUsuario "5" the list has 16
                    ' entries instead of 15. No column lock in this file depends on the profile.
                    If PerfilUsuario = "5" Then
                        Intervencoes = Intervencoes & vbNewLine & " -> Valor ICMS"
                    End If
                    ' Dismissing this box does not undo the unlock done above; the grid stays
                    ' editable.
                    MsgBox("As colunas abaixo podem ser editadas e você é integralmente responsável pelas informações: " & vbNewLine & Intervencoes, vbInformation, "MENSAGEM")
                Else

                    ' The Else list has 51 entries, shown in one box. The labels are shorter than
                    ' the grid column names used in TrataTravamentoColunas, for example VL_ITEM
                    ' here against C170_VL_ITEM there.
                    Intervencoes = Intervencoes & vbNewLine & " -> COD_ITEM"
                    Intervencoes = Intervencoes & vbNewLine & " -> R200_COD_NCM"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_ITEM"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_FRT"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_DESC"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_SEG"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_OUT_DA"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_BC_ICMS"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_ICMS"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_ICMS"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_BC_ICMS_ST"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_ST"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_ICMS_ST"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_BC_IPI"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_IPI"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_IPI_CADPROD"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_IPI"
                    Intervencoes = Intervencoes & vbNewLine & " -> AliqCredICMSSimplesNac"
                    Intervencoes = Intervencoes & vbNewLine & " -> ValorCredICMSSimplesNac"
                    Intervencoes = Intervencoes & vbNewLine & " -> CFOP"
                    Intervencoes = Intervencoes & vbNewLine & " -> CST_ICMS"
                    Intervencoes = Intervencoes & vbNewLine & " -> CST_IPI"
                    Intervencoes = Intervencoes & vbNewLine & " -> CST_PIS"
                    Intervencoes = Intervencoes & vbNewLine & " -> CST_COFINS"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_BC_PIS"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_BC_COFINS"
                    Intervencoes = Intervencoes & vbNewLine & " -> QUANT_BC_PIS"
                    Intervencoes = Intervencoes & vbNewLine & " -> QUANT_BC_COFINS"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_PIS_V"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_COFINS_V"
                    Intervencoes = Intervencoes & vbNewLine & " -> NatRec"
                    Intervencoes = Intervencoes & vbNewLine & " -> CodContribuicao"
                    Intervencoes = Intervencoes & vbNewLine & " -> NatBCCred"
                    Intervencoes = Intervencoes & vbNewLine & " -> CodCred"
                    Intervencoes = Intervencoes & vbNewLine & " -> COD_CTA"
                    Intervencoes = Intervencoes & vbNewLine & " -> COD_DOC_IMP"
                    Intervencoes = Intervencoes & vbNewLine & " -> NUM_DOC_IMP"
                    Intervencoes = Intervencoes & vbNewLine & " -> DT_DOC_IMP"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_PIS_IMP"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_COFINS_IMP"
                    Intervencoes = Intervencoes & vbNewLine & " -> R150_PART_NOME"
                    Intervencoes = Intervencoes & vbNewLine & " -> [BC do FCP ST]"
                    Intervencoes = Intervencoes & vbNewLine & " -> [Alíquota do FCP ST]"
                    Intervencoes = Intervencoes & vbNewLine & " -> [Valor do FCP ST]"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_PIS"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_PIS_QUANT"
                    Intervencoes = Intervencoes & vbNewLine & " -> VL_PIS"
                    Intervencoes = Intervencoes & vbNewLine & " -> ALIQ_COFINS"
                    Intervencoes = Intervencoes & vbNewLine & " -> BC do FCP Retido"
                    Intervencoes = Intervencoes & vbNewLine & " -> Alíquota do FCP Retido"
                    Intervencoes = Intervencoes & vbNewLine & " -> Valor do FCP Retido"
                    MsgBox("As colunas abaixo podem ser editadas e você é integralmente responsável pelas informações: " & vbNewLine & Intervencoes, vbInformation, "MENSAGEM")
                    ' A second, separate box follows, so the user dismisses two dialogs for non-2D
                    ' types. Nothing in this handler recalculates the PIS/COFINS fields it
                    ' mentions; they must be adjusted by hand.
                    MsgBox("ATENÇÃO: " & "Se for alterar o Código do Produto e principalmente o NCM tenha certeza de que os campos correlatos de PIS/COFINS (NatRec, CodCred, NatBCCred, CST, Alíquotas) estejam Coerentes com o NCM/Produto alterado!", vbInformation, "MENSAGEM")
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' SomenteLeitura True locks and False unlocks. Columns are looked up by name, so every name
    ''' used in the chosen branch is expected to exist in DataGridView1 for that TipoDocumento.
    ''' "2D", "59", "66" and "62" each have their own branch. "57" and "67" change no individual
    ''' column, and any other type gets the broad set in the last branch.
    ''' </summary>
    Private Sub TrataTravamentoColunas(SomenteLeitura As Boolean)
        ' A grid with no columns (Count equal to 0) exits here. In that case the grid-wide
        ' ReadOnly and the selection mode below are also left unchanged.
        If DataGridView1.Columns.Count = Nothing Then
            Exit Sub
        End If
        ' For "2D" and "59" one column each is switched. The other columns follow the grid-wide
        ' ReadOnly set after this block.
        If TipoDocumento = "2D" Then
            DataGridView1.Columns("CodigoReferencialImposto").ReadOnly = SomenteLeitura
        ElseIf TipoDocumento = "59" Then
            DataGridView1.Columns("CNPJ_CPF").ReadOnly = SomenteLeitura
        ElseIf TipoDocumento = "66" Then
            ' The "66" and "62" branches set the same columns. Neither touches freight, discount,
            ' insurance, SimplesNac credit, quantity-based PIS/COFINS, C199 or FCP columns; only
            ' the last branch changes those.
            DataGridView1.Columns("C170_COD_ITEM").ReadOnly = SomenteLeitura

            DataGridView1.Columns("R200_COD_NCM").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ITEM").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_OUT_DA").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CFOP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_IPI_CADPROD").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_PIS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_COFINS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_PIS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_COFINS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("NatRec").ReadOnly = SomenteLeitura
            DataGridView1.Columns("CodContribuicao").ReadOnly = SomenteLeitura
            DataGridView1.Columns("NatBCCred").ReadOnly = SomenteLeitura
            DataGridView1.Columns("CodCred").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_COD_CTA").ReadOnly = SomenteLeitura
            DataGridView1.Columns("R150_PART_NOME").ReadOnly = SomenteLeitura

        ElseIf TipoDocumento = "62" Then
            DataGridView1.Columns("C170_COD_ITEM").ReadOnly = SomenteLeitura
            DataGridView1.Columns("R200_COD_NCM").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ITEM").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_OUT_DA").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CFOP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_IPI_CADPROD").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_PIS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_COFINS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_PIS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_COFINS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("NatRec").ReadOnly = SomenteLeitura
            DataGridView1.Columns("CodContribuicao").ReadOnly = SomenteLeitura
            DataGridView1.Columns("NatBCCred").ReadOnly = SomenteLeitura
            DataGridView1.Columns("CodCred").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_COD_CTA").ReadOnly = SomenteLeitura
            DataGridView1.Columns("R150_PART_NOME").ReadOnly = SomenteLeitura
        ElseIf TipoDocumento <> "57" And TipoDocumento <> "67" Then

            ' This is the broadest set. Beyond the "66"/"62" columns it adds C170_VL_FRT,
            ' C170_VL_DESC, C170_VL_SEG, the SimplesNac credit columns, C170_VL_IPI_DEVOL, the
            ' quantity and V-rate PIS/COFINS columns, the five C199 columns and the three FCP
            ' columns.
            DataGridView1.Columns("C170_COD_ITEM").ReadOnly = SomenteLeitura
            DataGridView1.Columns("R200_COD_NCM").ReadOnly = SomenteLeitura

            DataGridView1.Columns("C170_VL_ITEM").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_FRT").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_DESC").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_SEG").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_OUT_DA").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_ICMS_ST").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CFOP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_ICMS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("AliqCredICMSSimplesNac").ReadOnly = SomenteLeitura
            DataGridView1.Columns("ValorCredICMSSimplesNac").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_IPI_CADPROD").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_IPI_DEVOL").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_IPI").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_PIS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_VL_BC_COFINS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_QUANT_BC_PIS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_PIS_V").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_QUANT_BC_COFINS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_ALIQ_COFINS_V").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_PIS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_CST_COFINS").ReadOnly = SomenteLeitura
            DataGridView1.Columns("NatRec").ReadOnly = SomenteLeitura
            DataGridView1.Columns("CodContribuicao").ReadOnly = SomenteLeitura
            DataGridView1.Columns("NatBCCred").ReadOnly = SomenteLeitura
            DataGridView1.Columns("CodCred").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C170_COD_CTA").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C199_COD_DOC_IMP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C199_NUM_DOC_IMP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C199_DT_DOC_IMP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C199_VL_PIS_IMP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("C199_VL_COFINS_IMP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("R150_PART_NOME").ReadOnly = SomenteLeitura
            DataGridView1.Columns("Base do FCP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("Alíquota do FCP").ReadOnly = SomenteLeitura
            DataGridView1.Columns("Valor do FCP").ReadOnly = SomenteLeitura

        End If

        ' Runs after the per-column flags for every type, so the whole grid follows
        ' SomenteLeitura. For "57" and "67" this is the only line that changes the edit state.
        DataGridView1.ReadOnly = SomenteLeitura
        ' Full-row selection while locked. Cell selection while editable, so a single cell can be
        ' picked and edited.
        If SomenteLeitura = True Then
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Else
            DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
        End If

        ' Also switches C170_ValorII, but only when CaixaEntrada holds this one specific value,
        ' whatever the TipoDocumento. The column gets the same flag as the rest of the grid.
        If CaixaEntrada = "11222333000181" Then
            DataGridView1.Columns("C170_ValorII").ReadOnly = SomenteLeitura
        End If

    End Sub

#End Region

End Class
