' Edits the matrix grid of frmMatrizFederal, mainly through the MatrizConsultaFederal dialog. A
' double-click on a row opens that dialog as a modal window, fills it from the current row, and
' then copies its field values back into the same row. When the dialog hands back FlagSalvar "S",
' the toolbar switches to save mode. Any cell edit marks its row with FlagSalvar "S" and
' FlagProducao "N". The grid's own data errors are cancelled, and the row error text is cleared
' when an edit ends. The shared field pesquisafederal decides whether a double-click does
' anything.
Imports System.Data.OleDb
Partial Public Class frmMatrizFederal
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Double-clicks only open the dialog while pesquisafederal holds the string "0". Any other
        ' value leaves at once through the Else branch, without touching the cursor or the grid.
        If pesquisafederal = "0" Then

            ' Values are read from CurrentRow, the same row every write-back below goes to.
            Dim Row As Integer = DataGridView1.CurrentRow.Index
            ' A new dialog instance is made for each double-click. The Finally block disposes of
            ' it, so no state carries over from one edit to the next.
            Dim FormMatrizConsultaFederal As New MatrizConsultaFederal
            Me.Cursor = Cursors.WaitCursor
            Try
            ' Pumps pending window messages so the wait cursor set just above is shown before the
            ' dialog loads.
            Application.DoEvents()
            ' Only product, the two validity dates and the save flag are seeded, each trimmed.
            ' ToString on a cell whose Value is Nothing throws; Finally still resets the cursor
            ' and disposes of the dialog, and the exception then leaves this handler.
            FormMatrizConsultaFederal.lblProduto.Text = DataGridView1.Rows(Row).Cells("Produto").Value.ToString.Trim
            FormMatrizConsultaFederal.txtDataVigenciaInicio.Text = DataGridView1.Rows(Row).Cells("VigenciaInicio").Value.ToString.Trim
            ' The same VigenciaInicio value is placed in two dialog fields, txtDataVigenciaInicio
            ' and txtVigenciaInicial.
            FormMatrizConsultaFederal.txtVigenciaInicial.Text = DataGridView1.Rows(Row).Cells("VigenciaInicio").Value.ToString.Trim
            FormMatrizConsultaFederal.txtVigenciaFinal.Text = DataGridView1.Rows(Row).Cells("VigenciaFinal").Value.ToString.Trim
            FormMatrizConsultaFederal.lblFlagSalvar.Text = DataGridView1.Rows(Row).Cells("FlagSalvar").Value.ToString.Trim
            ' ShowDialog blocks until the dialog closes. Its result is never checked, so the
            ' copy-back below runs however the dialog was closed.
            FormMatrizConsultaFederal.ShowDialog()
            ' From here on, every dialog control is written to the matching column of the current
            ' row. Columns that were not seeded, such as IPI, take whatever the dialog holds on
            ' close.
            DataGridView1.CurrentRow.Cells("Produto").Value = FormMatrizConsultaFederal.lblProduto.Text
            DataGridView1.CurrentRow.Cells("VigenciaInicio").Value = FormMatrizConsultaFederal.txtDataVigenciaInicio.Text
            DataGridView1.CurrentRow.Cells("VigenciaInicio").Value = FormMatrizConsultaFederal.txtDataVigenciaInicio.Text
            DataGridView1.CurrentRow.Cells("VigenciaFinal").Value = FormMatrizConsultaFederal.txtVigenciaFinal.Text
            ' The returned flag overwrites the row's FlagSalvar cell. The check further down reads
            ' the dialog label, not this cell.
            DataGridView1.CurrentRow.Cells("FlagSalvar").Value = FormMatrizConsultaFederal.lblFlagSalvar.Text
            DataGridView1.CurrentRow.Cells("IPI").Value = FormMatrizConsultaFederal.txtIPI.Text
            DataGridView1.CurrentRow.Cells("cEnq").Value = FormMatrizConsultaFederal.txtcEnq.Text
            DataGridView1.CurrentRow.Cells("ValorIPIPauta").Value = FormMatrizConsultaFederal.txtValorIPIPauta.Text
            DataGridView1.CurrentRow.Cells("IndicadorApuracaoIPI").Value = FormMatrizConsultaFederal.txtIndicadorApuracaoIPI.Text
            DataGridView1.CurrentRow.Cells("LRealPISValor").Value = FormMatrizConsultaFederal.txtLRealPISValor.Text
            DataGridView1.CurrentRow.Cells("LRealPISMonofasico").Value = FormMatrizConsultaFederal.txtLRealPISMonofasico.Text
            DataGridView1.CurrentRow.Cells("LPresPISValor").Value = FormMatrizConsultaFederal.txtLPresPISValor.Text
            DataGridView1.CurrentRow.Cells("LPresPISMonofasico").Value = FormMatrizConsultaFederal.txtLPresPISMonofasico.Text
            DataGridView1.CurrentRow.Cells("LRealCOFINSValor").Value = FormMatrizConsultaFederal.txtLRealCOFINSValor.Text
            DataGridView1.CurrentRow.Cells("LRealCOFINSMonofasico").Value = FormMatrizConsultaFederal.txtLRealCOFINSMonofasico.Text
            DataGridView1.CurrentRow.Cells("LPresCOFINSValor").Value = FormMatrizConsultaFederal.txtLPresCOFINSValor.Text
            DataGridView1.CurrentRow.Cells("LPresCOFINSMonofasico").Value = FormMatrizConsultaFederal.txtLPresCOFINSMonofasico.Text
            DataGridView1.CurrentRow.Cells("UnidPISCOFINS").Value = FormMatrizConsultaFederal.txtUnidPISCOFINS.Text

            'SIMPLES NACIONAL
            DataGridView1.CurrentRow.Cells("CSTIpi0").Value = FormMatrizConsultaFederal.txtCSTIpi0.Text
            DataGridView1.CurrentRow.Cells("LeiIPI0").Value = FormMatrizConsultaFederal.txtLeiIPI0.Text
            DataGridView1.CurrentRow.Cells("NatRecPIS0").Value = FormMatrizConsultaFederal.txtNatRecPIS0.Text
            DataGridView1.CurrentRow.Cells("CSTPISSaida0").Value = FormMatrizConsultaFederal.txtCSTPISSaida0.Text
            DataGridView1.CurrentRow.Cells("CSTPISSaidaLP0").Value = FormMatrizConsultaFederal.txtCSTPISSaidaLP0.Text
            DataGridView1.CurrentRow.Cells("LRealPISAliqSaida0").Value = FormMatrizConsultaFederal.txtLRealPISAliqSaida0.Text
            DataGridView1.CurrentRow.Cells("LPresPISAliq0").Value = FormMatrizConsultaFederal.txtLPresPISAliq0.Text
            DataGridView1.CurrentRow.Cells("NatRecCOFINS0").Value = FormMatrizConsultaFederal.txtNatRecCOFINS0.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSSaida0").Value = FormMatrizConsultaFederal.txtCSTCOFINSSaida0.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSSaidaLP0").Value = FormMatrizConsultaFederal.txtCSTCOFINSSaidaLP0.Text
            DataGridView1.CurrentRow.Cells("LRealCOFINSAliqSaida0").Value = FormMatrizConsultaFederal.txtLRealCOFINSAliqSaida0.Text
            DataGridView1.CurrentRow.Cells("LPresCOFINSAliq0").Value = FormMatrizConsultaFederal.txtLPresCOFINSAliq0.Text
            DataGridView1.CurrentRow.Cells("CSTPIS0").Value = FormMatrizConsultaFederal.txtCSTPIS0.Text
            DataGridView1.CurrentRow.Cells("CSTPISLP0").Value = FormMatrizConsultaFederal.txtCSTPISLP0.Text
            DataGridView1.CurrentRow.Cells("LRealPISAliq0").Value = FormMatrizConsultaFederal.txtLRealPISAliq0.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINS0").Value = FormMatrizConsultaFederal.txtCSTCOFINS0.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSLP0").Value = FormMatrizConsultaFederal.txtCSTCOFINSLP0.Text
            DataGridView1.CurrentRow.Cells("LRealCOFINSAliq0").Value = FormMatrizConsultaFederal.txtLRealCOFINSAliq0.Text
            DataGridView1.CurrentRow.Cells("LeiPIS0").Value = FormMatrizConsultaFederal.txtLeiPIS0.Text
            DataGridView1.CurrentRow.Cells("LeiCOFINS0").Value = FormMatrizConsultaFederal.txtLeiCOFINS0.Text
            'FIM SIMPLES NACIONAL

            'SIMPLES EXCESSO
            DataGridView1.CurrentRow.Cells("CSTIpi2").Value = FormMatrizConsultaFederal.txtCSTIpi2.Text
            DataGridView1.CurrentRow.Cells("LeiIPI2").Value = FormMatrizConsultaFederal.txtLeiIPI2.Text
            DataGridView1.CurrentRow.Cells("NatRecPIS2").Value = FormMatrizConsultaFederal.txtNatRecPIS2.Text
            DataGridView1.CurrentRow.Cells("CSTPISSaida2").Value = FormMatrizConsultaFederal.txtCSTPISSaida2.Text
            DataGridView1.CurrentRow.Cells("CSTPISSaidaLP2").Value = FormMatrizConsultaFederal.txtCSTPISSaidaLP2.Text
            DataGridView1.CurrentRow.Cells("LRealPISAliqSaida2").Value = FormMatrizConsultaFederal.txtLRealPISAliqSaida2.Text
            DataGridView1.CurrentRow.Cells("LPresPISAliq2").Value = FormMatrizConsultaFederal.txtLPresPISAliq2.Text
            DataGridView1.CurrentRow.Cells("NatRecCOFINS2").Value = FormMatrizConsultaFederal.txtNatRecCOFINS2.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSSaida2").Value = FormMatrizConsultaFederal.txtCSTCOFINSSaida2.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSSaidaLP2").Value = FormMatrizConsultaFederal.txtCSTCOFINSSaidaLP2.Text
            DataGridView1.CurrentRow.Cells("LRealCOFINSAliqSaida2").Value = FormMatrizConsultaFederal.txtLRealCOFINSAliqSaida2.Text
            DataGridView1.CurrentRow.Cells("LPresCOFINSAliq2").Value = FormMatrizConsultaFederal.txtLPresCOFINSAliq2.Text
            DataGridView1.CurrentRow.Cells("CSTPIS2").Value = FormMatrizConsultaFederal.txtCSTPIS2.Text
            DataGridView1.CurrentRow.Cells("CSTPISLP2").Value = FormMatrizConsultaFederal.txtCSTPISLP2.Text
            DataGridView1.CurrentRow.Cells("LRealPISAliq2").Value = FormMatrizConsultaFederal.txtLRealPISAliq2.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINS2").Value = FormMatrizConsultaFederal.txtCSTCOFINS2.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSLP2").Value = FormMatrizConsultaFederal.txtCSTCOFINSLP2.Text
            DataGridView1.CurrentRow.Cells("LRealCOFINSAliq2").Value = FormMatrizConsultaFederal.txtLRealCOFINSAliq2.Text
            DataGridView1.CurrentRow.Cells("LeiPIS2").Value = FormMatrizConsultaFederal.txtLeiPIS2.Text
            DataGridView1.CurrentRow.Cells("LeiCOFINS2").Value = FormMatrizConsultaFederal.txtLeiCOFINS2.Text
            'FIM SIMPLES EXCESSO

            'LUCRO REAL/PRESUMIDO
            DataGridView1.CurrentRow.Cells("CSTIpi").Value = FormMatrizConsultaFederal.txtCSTIpi.Text
            DataGridView1.CurrentRow.Cells("LeiIPI").Value = FormMatrizConsultaFederal.txtLeiIPI.Text
            DataGridView1.CurrentRow.Cells("NatRecPIS").Value = FormMatrizConsultaFederal.txtNatRecPIS.Text
            DataGridView1.CurrentRow.Cells("CSTPISSaida").Value = FormMatrizConsultaFederal.txtCSTPISSaida.Text
            DataGridView1.CurrentRow.Cells("CSTPISSaidaLP").Value = FormMatrizConsultaFederal.txtCSTPISSaidaLP.Text
            DataGridView1.CurrentRow.Cells("LRealPISAliqSaida").Value = FormMatrizConsultaFederal.txtLRealPISAliqSaida.Text
            DataGridView1.CurrentRow.Cells("LPresPISAliq").Value = FormMatrizConsultaFederal.txtLPresPISAliq.Text
            DataGridView1.CurrentRow.Cells("NatRecCOFINS").Value = FormMatrizConsultaFederal.txtNatRecCOFINS.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSSaida").Value = FormMatrizConsultaFederal.txtCSTCOFINSSaida.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSSaidaLP").Value = FormMatrizConsultaFederal.txtCSTCOFINSSaidaLP.Text
            DataGridView1.CurrentRow.Cells("LRealCOFINSAliqSaida").Value = FormMatrizConsultaFederal.txtLRealCOFINSAliqSaida.Text
            DataGridView1.CurrentRow.Cells("LPresCOFINSAliq").Value = FormMatrizConsultaFederal.txtLPresCOFINSAliq.Text
            DataGridView1.CurrentRow.Cells("CSTPIS").Value = FormMatrizConsultaFederal.txtCSTPIS.Text
            DataGridView1.CurrentRow.Cells("CSTPISLP").Value = FormMatrizConsultaFederal.txtCSTPISLP.Text
            DataGridView1.CurrentRow.Cells("LRealPISAliq").Value = FormMatrizConsultaFederal.txtLRealPISAliq.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINS").Value = FormMatrizConsultaFederal.txtCSTCOFINS.Text
            DataGridView1.CurrentRow.Cells("CSTCOFINSLP").Value = FormMatrizConsultaFederal.txtCSTCOFINSLP.Text
            DataGridView1.CurrentRow.Cells("LRealCOFINSAliq").Value = FormMatrizConsultaFederal.txtLRealCOFINSAliq.Text
            DataGridView1.CurrentRow.Cells("LeiPIS").Value = FormMatrizConsultaFederal.txtLeiPIS.Text
            DataGridView1.CurrentRow.Cells("LeiCOFINS").Value = FormMatrizConsultaFederal.txtLeiCOFINS.Text
            'FIM LUCRO REAL/PRESUMIDO

            If FormMatrizConsultaFederal.lblFlagSalvar.Text = "S" Then
                btnAdicionar.Enabled = False
                btnEditar.Enabled = False
                btnExcluir.Enabled = False
                btnSalvar.Enabled = True
            End If
            Finally
                ' Runs on both normal and exceptional exit, so the wait cursor never stays on and
                ' the dialog is always released.
                Me.Cursor = Cursors.Default
                FormMatrizConsultaFederal.Dispose()
            End Try
        Else
            ' Leaves before the trailing cursor reset, which is not needed here because this
            ' branch never set the wait cursor.
            Exit Sub
        End If
        ' Repeats the cursor reset already done in Finally, then pumps messages so the change is
        ' painted right away.
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs for every committed cell change, whether typed by the user or set from code. It flags
    ''' the row as needing a save and as not in production.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' A negative RowIndex refers to the column header row, which has no FlagSalvar or
        ' FlagProducao cells to write.
        If e.RowIndex < 0 Then Exit Sub
        ' Writing these two cells raises CellValueChanged again for the same row. That repeat call
        ' writes the same values, so the row's flags end the same either way.
        Me.DataGridView1.Rows(e.RowIndex).Cells("FlagSalvar").Value = "S"
        Me.DataGridView1.Rows(e.RowIndex).Cells("FlagProducao").Value = "N"
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            ' Setting Cancel keeps the grid from raising its default error dialog for values that
            ' fail to parse or format. The cell stays in its current edit state.
            e.Cancel = True
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Clears any error text on the row whose edit has just ended, so a stale row error mark
        ' does not stay after the value is corrected.
        DataGridView1.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

End Class
