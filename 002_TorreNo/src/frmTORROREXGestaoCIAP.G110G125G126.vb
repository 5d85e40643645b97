' Handles the G110, G125 and G126 sections of the CIAP form, plus the entry point for new G130
' rows. A G110 refresh may first recalculate the period through a CIAP object. It then reloads the
' G110 totals and cascades into the G125 grid, which in turn refreshes the G126 and G130 grids.
' Selecting a grid row loads that record and sets the shared Acao flag to "A", while the Novo
' buttons set it to "I". The G126 save reads Acao to choose between IncluirRegistroG126 and
' AlterarRegistroG126, so the last Novo click or row selection decides what a save does. Each
' handler builds its own CIAP object from the competence picker and CaixaEntrada.
Imports RaldaTor.UtilitariosUI
Imports System
Imports System.Windows.Forms
Imports System.Linq

Partial Public Class frmTORROREXGestaoCIAP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reformats the G110 amount boxes and, when they are valid, recomputes the derived percentage
    ''' and appropriated ICMS. It also serves txtG125VL_PARC_PASS, which only gets reformatted and
    ''' skips every G110 check.
    ''' </summary>
    Private Sub txtVL_TRIB_EXP_LostFocus(sender As Object, e As EventArgs)

        ' Strips thousands points and turns the decimal comma into a point before Val, so
        ' "1.234,56" becomes 1234.56. Assigning the number back to Text drops the grouping.
        ' Because sender is Object, these member calls are resolved late.
        sender.Text = Val(sender.Text.ToString.Replace(".", "").Replace(",", "."))

        If sender.name = "txtG125VL_PARC_PASS" Then

            ' The G125 passed-parcel box keeps five decimals and must not trigger the G110
            ' comparison or recalculation below.
            sender.Text = Format(Val(sender.Text.ToString.Replace(",", ".")), "#####,0.00000")
            Exit Sub

        End If

        ' Field 06 (VL_TRIB_EXP) may not exceed field 07 (VL_TOTAL). On violation the export value
        ' is reset and the handler leaves without recalculating.
        If Val(txtVL_TRIB_EXP.Text.Replace(".", "").Replace(",", ".")) > Val(txtVL_TOTAL.Text.Replace(".", "").Replace(",", ".")) Then

            MsgBox("(G110) campo 06 não pode ser maior que o campo 07", vbInformation, "MENSAGEM")
            txtVL_TRIB_EXP.Text = "0,00"
            sender.Text = Format(Val(sender.Text), "#####,0.00")
            Exit Sub

        End If

        ' A zero value leaves the boxes as they are and skips the recalculation, so derived fields
        ' keep their previous contents.
        If Val(sender.Text) = 0 Then

            Exit Sub

        End If

        txtVL_TRIB_EXP.Text = Format(CDec(txtVL_TRIB_EXP.Text), "#####,0.00")
        txtVL_TOTAL.Text = Format(CDec(txtVL_TOTAL.Text), "#####,0.00")

        CalculosAutomaticos()

    End Sub

    ''' <summary>
    ''' Derives IND_PER_SAI as VL_TRIB_EXP / VL_TOTAL * 100 and ICMS_APROP as SOM_PARC * IND_PER_SAI
    ''' / 100. For example, 250 over 1000 gives 25, and a SOM_PARC of 4000 then gives an
    ''' appropriated amount of 1000.
    ''' </summary>
    Private Sub CalculosAutomaticos()

        ' The percentage is recomputed only when the total is nonzero, which avoids a division by
        ' zero. Otherwise the next line reuses whatever IND_PER_SAI already shows.
        If Val(txtVL_TOTAL.Text.Replace(",", ".")) <> 0 Then txtIND_PER_SAI.Text = Format(CDec(txtVL_TRIB_EXP.Text.Replace(".", "").Replace(",", ".")) / CDec(txtVL_TOTAL.Text.Replace(".", "").Replace(",", ".")) * 100, "#####,0.00000000")
        ' The product is rounded to four places first and then displayed with two decimals.
        txtICMS_APROP.Text = Format(Math.Round((CDec(txtSOM_PARC.Text) * CDec(txtIND_PER_SAI.Text) / 100), 4), "#,0.00")

    End Sub

    ''' <summary>
    ''' Bound to both the G110 and the G125 refresh buttons. It optionally recalculates, then
    ''' reloads the whole screen top-down: G110 fields, then the G125 grid and, through it, G126 and
    ''' G130.
    ''' </summary>
    Private Sub btnG110Refresh_Click(sender As Object, e As EventArgs) Handles btnG110Refresh.Click, btnG125Refresh.Click

        '-----------------------------------------------------------------------------------
        'Tela do G110 ------------------------------------------------------------
        '-----------------------------------------------------------------------------------

        If Not OperacaoProibida Then

            ' Recalculation runs only when the competence is open and the criterion is not "N".
            ' The reload below runs in every case, so closed periods can still be viewed.
            If CriterioPeriodoCalculoBlocoG <> "N" Then

                ' Under criterion "A", competences before the fixed cut-off only show a warning
                ' and skip CalcularG110. The inbox check takes part only in this blocking test.
                If Funcoes.VerificaCaixaEntradaDormenia(MySettingsConnectionStringMYGASGER, CaixaEntrada) AndAlso (CDate("01/" & dtpCompetencia.Value.Month & "/" & dtpCompetencia.Value.Year) < CDate("01/01/2022") And CriterioPeriodoCalculoBlocoG = "A") Then

                    MsgBox("O Cálculo do CIAP será permitido a partir de 01/2022. Períodos Anteriores eram apropriados no Registro G125 e estarão liberados apenas para consulta.", vbExclamation, "ATENÇÃO")

                Else

                    Dim oCIAP As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

                    oCIAP.CaixaEntrada = CaixaEntrada
                    ' MES is zero-padded to two digits and ANO to four before the calculation.
                    oCIAP.MES = Format(dtpCompetencia.Value.Month, "00")
                    oCIAP.ANO = Format(dtpCompetencia.Value.Year, "0000")
                    oCIAP.CriterioPeriodoCalculoBlocoG = CriterioPeriodoCalculoBlocoG
                    oCIAP.Usuario = MySettingsUsuarioLogin

                    oCIAP.CalcularG110(CriterioPeriodoCalculoBlocoG, MySettingsEstaServidorHistorico)

                End If

            End If

        End If

        ' Every exit path below resets the cursor, since the wait cursor is set here.
        Me.Cursor = Cursors.WaitCursor

        Dim oG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        oG110.MES = Format(dtpCompetencia.Value.Month, "00")
        oG110.ANO = dtpCompetencia.Value.Year
        oG110.CaixaEntrada = CaixaEntrada

        ' Clears all five sections and drops the grid columns so each repopulation rebuilds its
        ' column set from scratch.
        LimpaTela("G110")
        LimpaTela("G125")
        LimpaTela("G126")
        LimpaTela("G130")
        LimpaTela("G140")

        dtgG125.Columns.Clear()
        dtgG126.Columns.Clear()
        dtgG130.Columns.Clear()
        dtgG140.Columns.Clear()

        ' Outside the CIAP validity period, both refresh buttons are disabled and nothing is
        ' loaded.
        If Not VerificaVigenciaCIAP() Then

            btnG110Refresh.Enabled = False
            btnG125Refresh.Enabled = False

            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        ' When no G110 record exists for the competence, the fields stay cleared.
        If Not oG110.SelectRegistroG110() Then

            Me.Cursor = Cursors.Default
            Exit Sub

        End If

        ' Only the comma is swapped for a point before Val, so a stored "1234,5" displays as
        ' 1234.50. The index keeps eight decimals while the amounts keep two. After these fields
        ' load, the G125 grid is refreshed, which also refreshes G126 and G130.
        txtSALDO_IN_ICMS.Text = Format(Val(oG110.SALDO_IN_ICMS.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtSOM_PARC.Text = Format(Val(oG110.SOM_PARC.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtVL_TRIB_EXP.Text = Format(Val(oG110.VL_TRIB_EXP.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtVL_TOTAL.Text = Format(Val(oG110.VL_TOTAL.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtIND_PER_SAI.Text = Format(Val(oG110.IND_PER_SAI.ToString.Trim.Replace(",", ".")), "#,0.00000000")
        txtICMS_APROP.Text = Format(Val(oG110.ICMS_APROP.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtSOM_ICMS_OC.Text = Format(Val(oG110.SOM_ICMS_OC.ToString.Trim.Replace(",", ".")), "#,0.00")

        'Finaliza Tela do G110 ------------------------------------------------------------

        btnG125Refresh_Click(sender, e)

        ' Under criterion "P", a competence with no G125 rows shows zeroed G110 totals instead of
        ' the stored ones.
        If CriterioPeriodoCalculoBlocoG = "P" And dtgG125.Rows.Count = 0 Then

            txtSALDO_IN_ICMS.Text = Format(0, "#,0.00")
            txtSOM_PARC.Text = Format(0, "#,0.00")
            txtVL_TRIB_EXP.Text = Format(0, "#,0.00")
            txtVL_TOTAL.Text = Format(0, "#,0.00")
            txtIND_PER_SAI.Text = Format(0, "#,0.00000000")
            txtICMS_APROP.Text = Format(0, "#,0.00")
            txtSOM_ICMS_OC.Text = Format(0, "#,0.00")

        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Has no Handles clause and is reached only through direct calls. It refills the G125 grid for
    ''' the competence, then cascades into the G126 and G130 refreshes.
    ''' </summary>
    Private Sub btnG125Refresh_Click(sender As Object, e As EventArgs)

        '-----------------------------------------------------------------------------------
        'Tela do G125 ------------------------------------------------------------
        '-----------------------------------------------------------------------------------

        LimpaTela("G125")

        Dim oG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        oG110.MES = Format(dtpCompetencia.Value.Month, "00")

        oG110.ANO = dtpCompetencia.Value.Year
        oG110.CaixaEntrada = CaixaEntrada
        oG110.PopulaGridG125(dtgG125, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year)

        FormataDataGridView(dtgG125)

        btnG126Refresh_Click(sender, e)

        btnG130Refresh_Click(sender, e)

        'Finaliza Tela G125 ------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Loads the clicked G125 asset movement into the edit group and marks the form for alteration.
    ''' Header cells report RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub dtgG125_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dtgG125.CellEnter

        If e.RowIndex < 0 Then Exit Sub

        gpG125.Enabled = True

        Acao = "A"

        LimpaTela("G125")

        Dim oG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oG110.MES = Format(dtpCompetencia.Value.Month, "00")
        oG110.ANO = dtpCompetencia.Value.Year
        oG110.CaixaEntrada = CaixaEntrada
        ' COD_IND_BEM and TIPO_MOV from the row form the key that SelectRegistroG125 looks up.
        oG110.COD_IND_BEM = dtgG125.Rows(e.RowIndex).Cells("COD_IND_BEM").Value.ToString
        oG110.TIPO_MOV = dtgG125.Rows(e.RowIndex).Cells("TIPO_MOV").Value.ToString

        If Not oG110.SelectRegistroG125() Then Exit Sub

        txtG125COD_IND_BEM.Text = oG110.COD_IND_BEM
        dtpG125DT_MOV.Text = oG110.DT_MOV
        ' The combo is matched on the first two characters of each item, which hold the TIPO_MOV
        ' code. With no match, the selection is left unchanged.
        For i As Integer = 0 To cmbG125TIPO_MOV.Items.Count - 1
            If Mid(cmbG125TIPO_MOV.Items(i).ToString, 1, 2) = oG110.TIPO_MOV Then
                cmbG125TIPO_MOV.SelectedIndex = i
                Exit For
            End If
        Next
        txtG125VL_IMOB_ICMS_OP.Text = Format(Val(oG110.VL_IMOB_ICMS_OP.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtG125VL_IMOB_ICMS_ST.Text = Format(Val(oG110.VL_IMOB_ICMS_ST.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtG125VL_IMOB_ICMS_FRT.Text = Format(Val(oG110.VL_IMOB_ICMS_FRT.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtG125VL_IMOB_ICMS_DIF.Text = Format(Val(oG110.VL_IMOB_ICMS_DIF.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtG125NUM_PARC.Text = oG110.NUM_PARC
        txtG125VL_PARC_PASS.Text = Format(Val(oG110.VL_PARC_PASS.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtG125VL_PARC_PERC.Text = Format(oG110.VL_PARC_PASS * CType(txtIND_PER_SAI.Text, Decimal) / 100, "#,0.00")
        txtG125COD_IND_BEM_LostFocus(sender, e)

        TrataCamposChave("G125", False)

        ' The G126 and G130 tabs stay disabled unless the G125 grid has rows.
        tcG126.TabPages("tpG126").Enabled = False
        tcG126.TabPages("tpG130").Enabled = False

        If dtgG125.RowCount > 0 Then

            tcG126.TabPages("tpG126").Enabled = True
            tcG126.TabPages("tpG130").Enabled = True
        End If

        ' The child grids are refreshed here because they filter on the bem code and movement type
        ' just loaded into the G125 fields.
        btnG126Refresh_Click(sender, e)

        btnG130Refresh_Click(sender, e)

        txtDiversos_Formatar(sender, e)

        txtG125VL_PARC_PERC.Text = Format(Funcoes.MyVal(txtG125VL_PARC_PASS.Text) * Funcoes.MyVal(txtIND_PER_SAI.Text) / 100, "#####,0.00")

        ' Under criterion "A", an asset that already has G126 rows shows no parcel count or parcel
        ' number.
        If CriterioPeriodoCalculoBlocoG = "A" And dtgG126.Rows.Count > 0 Then

            lblNroParcApropriar.Text = ""
            txtG125NUM_PARC.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Starts a new G126 entry. Acao "I" makes the next save call IncluirRegistroG126, and
    ''' TrataCamposChave opens the key fields for editing. It is refused on the historical database.
    ''' </summary>
    Private Sub btnG126Novo_Click(sender As Object, e As EventArgs) Handles btnG126Novo.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"

        gpG126.Enabled = True

        LimpaTela("G126")

        txtG126NUM_PARC.Focus()

        TrataCamposChave("G126", True)

    End Sub

    ''' <summary>
    ''' Validates, confirms and then writes the G126 parcel, using the G125 fields for the asset key
    ''' and Acao to pick insert or update. Afterwards the whole screen is reloaded.
    ''' </summary>
    Private Sub btnG126Salvar_Click(sender As Object, e As EventArgs) Handles btnG126Salvar.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then

            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", vbExclamation, "MENSAGEM")
            Exit Sub

        End If

        If Not Consistencias("G126", "S") Then Exit Sub

        If MsgBox("Deseja Salvar o Registro?", vbYesNo + vbQuestion, "MENSAGEM") = vbNo Then Exit Sub

        ' DT_INI is the first day of the month before the competence and DT_FIN is the day before
        ' the competence starts. For competence month 03, they span the whole of month 02. Both
        ' rely on CDate reading day first.
        Dim DtFimAnterior As String = CDate("01/" & Format(dtpCompetencia.Value.Month, "00") & "/" & dtpCompetencia.Value.Year).AddMonths(-1)
        Dim DtFimAtual As String = CDate("01/" & Format(dtpCompetencia.Value.Month, "00") & "/" & dtpCompetencia.Value.Year).AddDays(-1)

        Dim oG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        oG110.REG = "G126"
        oG110.MES = Format(dtpCompetencia.Value.Month, "00")
        oG110.ANO = dtpCompetencia.Value.Year
        oG110.CaixaEntrada = CaixaEntrada
        oG110.COD_IND_BEM = txtG125COD_IND_BEM.Text
        oG110.TIPO_MOV = Mid(cmbG125TIPO_MOV.Text, 1, 2)
        oG110.DT_INI = DtFimAnterior
        oG110.DT_FIN = DtFimAtual
        oG110.NUM_PARC = txtG126NUM_PARC.Text
        ' Amounts are passed as the raw box text, without the point or comma normalisation used
        ' elsewhere.
        oG110.VL_PARC_PASS = txtG126VL_PARC_PASS.Text
        oG110.VL_TRIB_OC = txtG126VL_TRIB_OC.Text
        oG110.VL_TOTAL = txtG126VL_TOTAL.Text
        oG110.IND_PER_SAI = txtG126IND_PER_SAI.Text
        oG110.VL_PARC_APROP = txtG126VL_PARC_APROP.Text

        ' When Acao is neither "I" nor "A", nothing is written, but the refreshes below still run.
        If Acao = "I" Then
            If Not oG110.IncluirRegistroG126() Then
                MsgBox("Inclusão Não Efetuada!", vbInformation, "MENSAGEM")
            End If
        ElseIf Acao = "A" Then
            If Not oG110.AlterarRegistroG126() Then
                MsgBox("Alteração Não Efetuada!", vbInformation, "MENSAGEM")
            End If
        End If


        btnG126Refresh_Click(sender, e)

        ' The G110 refresh can recalculate and reload the totals, so the new parcel is reflected
        ' in G110 and in the cascaded grids.
        btnG110Refresh_Click(sender, e)

        gpG126.Enabled = False

        TrataCamposChave("G126", False)


    End Sub

    ''' <summary>
    ''' Deletes the selected G126 parcel, keyed by the trimmed bem code, the two-character movement
    ''' type and the parcel number. It is refused on the historical database or a closed competence.
    ''' Afterwards only G126 and G130 are reloaded, not G110.
    ''' </summary>
    Private Sub btnG126Excluir_Click(sender As Object, e As EventArgs) Handles btnG126Excluir.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        If OperacaoProibida Then

            MsgBox("Operação Não Permitida! Competência Selecionada JÁ se Encontra Fechada/Encerrada", vbExclamation, "MENSAGEM")
            Exit Sub

        End If

        If Not Consistencias("G126", "S") Then Exit Sub

        If MsgBox("Deseja Excluir o Registro?", vbYesNo + vbQuestion, "MENSAGEM") = vbNo Then Exit Sub

        Dim oG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oG110.MES = Format(dtpCompetencia.Value.Month, "00")
        oG110.ANO = dtpCompetencia.Value.Year
        oG110.CaixaEntrada = CaixaEntrada
        oG110.COD_IND_BEM = txtG125COD_IND_BEM.Text.Trim
        oG110.TIPO_MOV = Mid(cmbG125TIPO_MOV.Text, 1, 2)
        oG110.NUM_PARC = txtG126NUM_PARC.Text
        oG110.Usuario = MySettingsUsuarioLogin

        If Not oG110.ExcluirRegistroG126() Then
            MsgBox("Exclusão Não Efetuada!", vbInformation, "MENSAGEM")
        End If

        btnG126Refresh_Click(sender, e)

        btnG130Refresh_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Refills the G126 grid for the bem code and movement type currently shown in the G125 fields,
    ''' so it depends on a G125 record being loaded first.
    ''' </summary>
    Private Sub btnG126Refresh_Click(sender As Object, e As EventArgs) Handles btnG126Refresh.Click

        '-----------------------------------------------------------------------------------
        'Tela do G126 ------------------------------------------------------------
        '-----------------------------------------------------------------------------------

        LimpaTela("G126")

        Dim oG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)

        oG110.MES = Format(dtpCompetencia.Value.Month, "00")

        oG110.ANO = dtpCompetencia.Value.Year
        oG110.CaixaEntrada = CaixaEntrada
        oG110.COD_IND_BEM = txtG125COD_IND_BEM.Text
        oG110.TIPO_MOV = Mid(cmbG125TIPO_MOV.Text, 1, 2)

        oG110.PopulaGridG126(dtgG126, Format(dtpCompetencia.Value.Month, "00"), dtpCompetencia.Value.Year)

        FormataDataGridView(dtgG126)

        'Finaliza Tela G126 ------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Loads the clicked G126 parcel, marks the form for alteration and enables deletion. The key
    ''' adds NUM_PARC to the bem code and movement type.
    ''' </summary>
    Private Sub dtgG126_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dtgG126.CellEnter

        If e.RowIndex < 0 Then Exit Sub

        gpG126.Enabled = True

        Acao = "A"

        LimpaTela("G126")

        Dim oG110 As New CIAP(MySettingsConnectionStringMYGASGER, MySettingsConnectionStringCENTRALIZADOR, ConnectionStringSPED, CaixaEntrada)
        oG110.MES = Format(dtpCompetencia.Value.Month, "00")
        oG110.ANO = dtpCompetencia.Value.Year
        oG110.CaixaEntrada = CaixaEntrada
        oG110.COD_IND_BEM = dtgG126.Rows(e.RowIndex).Cells("COD_IND_BEM").Value.ToString
        oG110.TIPO_MOV = dtgG126.Rows(e.RowIndex).Cells("TIPO_MOV").Value.ToString
        oG110.NUM_PARC = dtgG126.Rows(e.RowIndex).Cells("NUM_PARC").Value.ToString

        If Not oG110.SelectRegistroG126() Then Exit Sub

        txtG126NUM_PARC.Text = oG110.NUM_PARC
        txtG126VL_PARC_PASS.Text = Format(Val(oG110.VL_PARC_PASS.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtG126VL_TRIB_OC.Text = Format(Val(oG110.VL_TRIB_OC.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtG126VL_TOTAL.Text = Format(Val(oG110.VL_TOTAL.ToString.Trim.Replace(",", ".")), "#,0.00")
        txtG126IND_PER_SAI.Text = Format(Val(oG110.IND_PER_SAI.ToString.Trim.Replace(",", ".")), "#,0.00000000")
        txtG126VL_PARC_APROP.Text = Format(Val(oG110.VL_PARC_APROP.ToString.Trim.Replace(",", ".")), "#,0.00")
        ' The period dates come straight from the grid cells rather than from SelectRegistroG126.
        txtDTINI.Text = dtgG126.Rows(e.RowIndex).Cells("DT_INI").Value.ToString
        txtDTFIM.Text = dtgG126.Rows(e.RowIndex).Cells("DT_FIM").Value.ToString
        ' Passes the bem code and the G126 parcel label to SelectBem.
        oG110.SelectBem(txtG125COD_IND_BEM.Text.Trim, lblNroParcApropriarG126.Text)
        btnG126Excluir.Enabled = True

        TrataCamposChave("G126", False)

    End Sub

    ''' <summary>
    ''' Starts a new G130 entry in insert mode and opens the emitter-indicator list so the first
    ''' choice is made right away. It is refused on the historical database.
    ''' </summary>
    Private Sub btnG130Novo_Click(sender As Object, e As EventArgs) Handles btnG130Novo.Click

        If MySettingsEstaServidorHistorico = "S" Then
            MsgBox("Esta Conexão é com o Database Histórico. Funcionalidade Não Disponível!", vbExclamation, "MENSAGEM")
            Exit Sub
        End If

        Acao = "I"

        gpG130.Enabled = True

        LimpaTela("G130")

        cmbG130IND_EMIT.DroppedDown = True

        TrataCamposChave("G130", True)

    End Sub

End Class
