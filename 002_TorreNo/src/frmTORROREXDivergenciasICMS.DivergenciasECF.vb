' Part of a Windows form that lists ICMS divergences in the grid `dtg`. It sorts the grid when a
' column header is clicked, clears the grid, and keeps the "differences to ignore" filter as a
' non-negative two-decimal value. RelDivergenciasECFEscrituracao copies every grid row into a
' typed report table and puts it in a DataSet. It then fills the report's formula fields for the
' cash box and the competence period and shows the report in a modal viewer. The report reads
' whatever the grid holds at that moment, so the grid must already be loaded with the expected
' columns.
Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form

#Region "COMPONENTES DO GRID"

  Private Sub dtg_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dtg.ColumnHeaderMouseClick
    ' Perform sort when the user clicks on a column header.
    Dim newColumn As DataGridViewColumn = dtg.Columns(e.ColumnIndex)

    ' If the dataGridView.SortOrder property is Ascending set the
    ' SortOrder property to Descending and sort the column; 
    ' otherwise set the SortOrder property to Ascending and sort 
    ' the column.
    If dtg.SortOrder = SortOrder.Ascending Then
      dtg.Sort(newColumn, System.ComponentModel.ListSortDirection.Descending)
    Else
      dtg.Sort(newColumn, System.ComponentModel.ListSortDirection.Ascending)
    End If
  End Sub


  Private Sub LimpaGrid()
    ' The data source is detached first so no bound rows remain when the columns are cleared, and
    ' a later bind starts from an empty grid.
    dtg.DataSource = Nothing
    dtg.Columns.Clear()
  End Sub




  Private Sub txtDiferencas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiferencasIgnorar.LostFocus
    ' Val only accepts a dot as the decimal separator, so commas are swapped first. For example,
    ' "1,5" gives 1.5 and is shown as "1.50". Text with no leading number gives 0.
    If Val(txtDiferencasIgnorar.Text.Trim.Replace(",", ".")) < 0 Then
      MsgBox("Valor Deste Filtro Não Pode Ser Negativo.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MENSAGEM")
      txtDiferencasIgnorar.Text = ""
    Else
      txtDiferencasIgnorar.Text = Format(Val(txtDiferencasIgnorar.Text.Trim.Replace(",", ".")), "#0.00")
    End If

  End Sub



  Public Sub RelDivergenciasECFEscrituracao()

    ' Both parts are zero-padded, so month 3 becomes "03". They are joined later as the competence
    ' label "MM/YYYY".
    Dim Competencia As String = Format(dtpCompetencia.Value.Month, "00")
    Dim Ano As String = Format(dtpCompetencia.Value.Year, "0000")


    Me.Cursor = Cursors.WaitCursor

    Dim dCliente As New Relatorio.BUFFER_C400DataTable
    dCliente.Namespace = "BUFFER_C400"

    Dim cLinha As Relatorio.BUFFER_C400Row
    ' Every grid cell is read by column name and stored as text. Any column missing from the grid
    ' raises an error before the report is built.
    For intLinha = 0 To dtg.Rows.Count - 1
      cLinha = dCliente.NewRow
      cLinha.ECF_FAB = dtg.Rows(intLinha).Cells("ECF_FAB").Value.ToString
      cLinha.C405_DT_DOC = dtg.Rows(intLinha).Cells("C405_DT_DOC").Value.ToString
      cLinha.C470_COD_ITEM = dtg.Rows(intLinha).Cells("C470_COD_ITEM").Value.ToString
      cLinha.DESCRICAOECF = dtg.Rows(intLinha).Cells("DESCRICAOECF").Value.ToString
      cLinha.C470_CFOP = dtg.Rows(intLinha).Cells("C470_CFOP").Value.ToString
      cLinha.C420_COD_TOT_PAR = dtg.Rows(intLinha).Cells("C420_COD_TOT_PAR").Value.ToString
      cLinha.C470_CST_ICMS = dtg.Rows(intLinha).Cells("C470_CST_ICMS").Value.ToString
      cLinha.C470_ALIQ_ICMS = dtg.Rows(intLinha).Cells("C470_ALIQ_ICMS").Value.ToString
      cLinha.C470_VL_BC_ICMS = dtg.Rows(intLinha).Cells("C470_VL_BC_ICMS").Value.ToString
      cLinha.C470_VL_ICMS = dtg.Rows(intLinha).Cells("C470_VL_ICMS").Value.ToString
      cLinha.CST_ICMS_CADPROD = dtg.Rows(intLinha).Cells("CST_ICMS_CADPROD").Value.ToString
      cLinha.ALIQ_ICMS_CADPROD = dtg.Rows(intLinha).Cells("ALIQ_ICMS_CADPROD").Value.ToString
      cLinha.VL_BC_ICMS_CADPROD = dtg.Rows(intLinha).Cells("VL_BC_ICMS_CADPROD").Value.ToString
      cLinha.VL_ICMS_CADPROD = dtg.Rows(intLinha).Cells("VL_ICMS_CADPROD").Value.ToString
      cLinha.SALDO = dtg.Rows(intLinha).Cells("SALDO").Value.ToString
      cLinha.DifMaior = dtg.Rows(intLinha).Cells("DifMaior").Value.ToString
      cLinha.DifMenor = dtg.Rows(intLinha).Cells("DifMenor").Value.ToString
      cLinha.MotivoDivergencia = dtg.Rows(intLinha).Cells("MotivoDivergencia").Value.ToString

      dCliente.Rows.Add(cLinha)
    Next


    Me.Cursor = Cursors.WaitCursor
    Try
      Dim ds As New DataSet()
      ds.Tables.Add(dCliente)
      Dim Versao As New rpt_Diverge_ICMS_ECF_Escr_v_Cad
      Versao.SetDataSource(ds)
      ' An empty grid still produces a report, carrying a "no information" sub-message instead of
      ' detail rows.
      If ds.Tables(0).Rows.Count = 0 Then
        Versao.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
      End If
      ' Values are wrapped in single quotes to form Crystal string literals, so apostrophes are
      ' removed from the name.
      Versao.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
      Versao.DataDefinition.FormulaFields("Competencia").Text = "'" & Competencia & "/" & Ano & "'"

      Dim frm As New rptViewer
      frm.rptDocument = Versao

      ' The dialog blocks until the viewer closes. The Finally block then restores the cursor,
      ' whether the report succeeded or failed.
      frm.ShowDialog()

    Catch ex As Exception
      MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
    Finally
      Me.Cursor = Cursors.Default

    End Try


  End Sub


#End Region


 
End Class
