' Event handlers for the form that builds C197 entries. The radio pair switches the editing fields
' between own ICMS and ST values, and the competence picker decides whether calculation is
' blocked. The print button turns the grid rows into a Crystal report, and leaving the base or
' rate box recomputes the tax value. The radio handler and the recalculation both write the same
' three txtC170 text boxes, so what is shown comes from whichever of them ran last.
Imports System.Windows.Forms.Form
Imports TORROREXFuncoes
Imports TorreNo.Relatorio

Partial Public Class frmGerarC197
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both buttons share this handler, so checking one clears the other and the pair acts as a
    ''' single exclusive choice.
    ''' </summary>
    Private Sub RdICMSPropio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdICMSST.CheckedChanged, RdICMSPropio.CheckedChanged
        If RdICMSPropio.Checked = True Then
            RdICMSST.Checked = False
        ElseIf RdICMSST.Checked = True Then
            RdICMSPropio.Checked = False
        End If

        ' The fields are refilled only for "Outros Ajustes" items that are not yet processed, and
        ' only when exactly one grid row is selected; otherwise they are left as they are.
        If cmbTipo.Text = "Outros Ajustes" And Not cmbStatus.Text = "Processados" Then
            If DataGridView1.SelectedRows.Count = 1 Then
                LimpaTela()

                If RdICMSPropio.Checked = True Then
                    txtC170_VL_BC_ICMS.Text = VL_BC_ICMS
                    txtC170_ALIQ_ICMS.Text = ALIQ_ICMS
                    txtC170_VL_ICMS.Text = VL_ICMS
                ElseIf RdICMSST.Checked = True Then
                    txtC170_VL_BC_ICMS.Text = VL_BC_ICMS_ST
                    txtC170_ALIQ_ICMS.Text = ALIQ_ICMS_ST
                    txtC170_VL_ICMS.Text = VL_ICMS_ST
                End If
                ' The other-values field goes back to zero each time the ICMS source is switched.
                txtVL_OUTROS.Text = "0,00"
            End If
        End If
    End Sub

    Private Sub txtCompetencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompetencia.ValueChanged
        ' Without a SPED connection string the status lookup is skipped, and OperacaoProibida
        ' keeps whatever value it already had.
        If ConnectionStringSPED.Trim.Length = 0 Then Exit Sub

        Dim Ano As String = Format(txtCompetencia.Value.Year, "0000")
        Dim Mes As String = Format(txtCompetencia.Value.Month, "00")

        ' Cleared first so that a closed month picked earlier does not keep blocking an open month
        ' chosen now.
        OperacaoProibida = False

        'VERIFICA A OPERAÇAO PELO STATUS DA COMPETENCIA

        '********* A escolha da nomenclatura visual utilizado nos GRIDS é totalmente opcional ***********
        '*****************************      (A,F,V,E)      ****************************
        Dim EventoTela As New TSPEDCompetencia(MySettingsConnectionStringCENTRALIZADOR)
        Dim ReturnEstrutura As String = ""
        Dim RetornarRegistro As String = ""
        EventoTela.RetornarStatusCompetencia(CaixaEntrada, Ano, Mes, ReturnEstrutura, RetornarRegistro, "", "")
        ' Any status other than "A", including an empty result, marks the competence as closed.
        If Not RetornarRegistro = "A" Then
            OperacaoProibida = True
            MsgBox("Competência " + txtCompetencia.Text + " Já Fechada/Encerrada. Nenhum Valor Poderá Ser Calculado", MsgBoxStyle.Exclamation, "MENSAGEM")
        End If
    End Sub

    Private Sub btnImprimir197_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImprimir197.Click
        If DataGridView1.Rows.Count = 0 Then
            MsgBox("Não existem itens na grid para a impressão!", MsgBoxStyle.Information, "MENSAGEM")
            Exit Sub
        End If

        Try
            Dim Relatorio As New DTE113DataTable
            Relatorio.Namespace = "C197"
            ' Each grid row becomes one report row, and the adjustment value comes from the
            ' C170_VL_ICMS column. A cell whose Value is Nothing makes ToString throw, and the
            ' Catch below reports it.
            For i = 0 To DataGridView1.Rows.Count - 1
                Dim row As DTE113Row = Relatorio.NewRow
                row.COD_MOD = DataGridView1.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                row.COD_AJ_APUR = DataGridView1.Rows(i).Cells("COD_AJ").Value.ToString.Trim
                row.NUM_DOC = DataGridView1.Rows(i).Cells("NUM_DOC").Value.ToString.Trim
                row.VL_AJ_ITEM = DataGridView1.Rows(i).Cells("C170_VL_ICMS").Value.ToString.Trim
                row.NUM_ITEM = DataGridView1.Rows(i).Cells("NUM_ITEM").Value.ToString.Trim
                row.COD_PART = DataGridView1.Rows(i).Cells("COD_PART").Value.ToString.Trim
                row.COD_ITEM = DataGridView1.Rows(i).Cells("COD_ITEM").Value.ToString.Trim
                row.SER = DataGridView1.Rows(i).Cells("SER").Value.ToString.Trim
                Relatorio.Rows.Add(row)
            Next

            Dim Dataset As New DataSet
            Dataset.Tables.Add(Relatorio)

            Dim report As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim Crystal As New rpt_C197
            report = Crystal
            report.SetDataSource(Dataset)
            ' Crystal formula text must be a quoted string literal, so the value is wrapped in
            ' apostrophes.
            report.DataDefinition.FormulaFields.Item("Competencia").Text = "'" & txtCompetencia.Text.Trim & "'"
            ' Apostrophes inside the name are doubled so that the literal stays valid.
            report.DataDefinition.FormulaFields.Item("CaixaEntrada").Text = "'" & (NomeCaixaEntrada & " - ( " & CaixaEntrada & " )").Replace("'", "''") & "'"

            Dim rptVcRegistros As New rptViewer
            rptVcRegistros.rptDocument = report
            rptVcRegistros.ShowDialog()

            ' This line is reached only after the modal viewer closes without an error.
            ScriptVerificacaoPortaria66 = "N"

        Catch ex As Exception
            MsgBox("Houve erro na impressão do relatório," & ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub

    Private Sub txtC170_VL_BC_ICMS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtC170_ALIQ_ICMS.LostFocus, txtC170_VL_BC_ICMS.LostFocus
        ' Reformatting and recalculation apply only while unprocessed items are being viewed.
        If cmbStatus.Text = "Não Processados" Then
            ' Non-numeric input becomes zero, so the multiplication below gets two numbers.
            If IsNumeric(txtC170_VL_BC_ICMS.Text.Trim) Then
                txtC170_VL_BC_ICMS.Text = Format(CDec(txtC170_VL_BC_ICMS.Text.Trim), "#,##0.00")
            Else
                txtC170_VL_BC_ICMS.Text = Format(0, "#,##0.00")
            End If

            If IsNumeric(txtC170_ALIQ_ICMS.Text.Trim) Then
                txtC170_ALIQ_ICMS.Text = Format(CDec(txtC170_ALIQ_ICMS.Text.Trim), "#,##0.00")
            Else
                txtC170_ALIQ_ICMS.Text = Format(0, "#,##0.00")
            End If
            ' The rate is a percentage: a base of 1000 and a rate of 18 give 1000 × 0.18 = 180,
            ' which is formatted with two decimals.
            txtC170_VL_ICMS.Text = Format(CDec(txtC170_VL_BC_ICMS.Text.Trim) * CDec(txtC170_ALIQ_ICMS.Text.Trim / 100), "#,##0.00")
        End If
    End Sub
End Class
