' Turns the rows of the form's grid dtg into printable complementary-invoice reports. Each method
' copies every grid row into a typed report table, puts it in a DataSet and binds it to a Crystal
' report. It then sets the title, inbox and period formula fields as quoted literals and shows the
' report modally in rptViewer. RelComplementarCIAP fills DTE113 rows and picks title 5 or 9.
' RelComplementarCIAPEntrada fills DIVERGENCIAS rows, with XML values next to the grid's C170
' values. Rows are filled before the Try, so a conversion error in the loop is not caught by its
' MsgBox handler.
Imports TORROREXFuncoes

Partial Public Class frmTORROREXDivergenciasICMS
    Inherits System.Windows.Forms.Form


    Sub RelComplementarCIAP()

        Dim Titulo As String
        Titulo = "5 - Relatório de Nota Fiscal Complementar " & IIf(cmbTipoDocumento.Text.Contains("Saída"), "(Saída)", "")
        If cmbTipoDocumento.Text.Contains("Entrada") Then Titulo = Titulo & " e CIAP (Entrada)"
        ' Title 9 replaces the whole title, dropping the CIAP suffix. It applies only when the
        ' button is checked and its text matches exactly.
        If btnComplementarCIAP.Checked Then
            If btnComplementarCIAP.Text = "9 - NFs Complementar - Origem Tela 22" Then
                Titulo = "9 - Relatório de Nota Fiscal Complementar " & IIf(cmbTipoDocumento.Text.Contains("Saída"), "(Saída)", "")
            End If
        End If


        Dim DTE113Table As New Relatorio.DTE113DataTable
        Dim DTE113Row As Relatorio.DTE113Row
        DTE113Table.Namespace = "DTE113"

        For X = 0 To dtg.Rows.Count - 1

            DTE113Row = DTE113Table.NewRow()

            ' For outgoing documents the order key is the document number alone. Otherwise it is
            ' participant code, 20 spaces, then number, e.g. "P01" + 20 spaces + "123".
            If cmbTipoDocumento.Text.Contains("Saída") Then
                DTE113Row.NumeroOrdem = dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            Else
                DTE113Row.NumeroOrdem = dtg.Rows(X).Cells("COD_PART").Value.ToString & Space(20) & dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            End If

            ' The date text is parsed by CType with the current culture, then reformatted. An
            ' empty or unparsable value throws here, outside the Try.
            DTE113Row.DT_DOC = Format(CType(dtg.Rows(X).Cells("DT_DOC").Value.ToString, Date), "dd/MM/yyyy")
            DTE113Row.NUM_DOC = dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            DTE113Row.COD_PART = dtg.Rows(X).Cells("COD_PART").Value.ToString
            DTE113Row.NOM_PART = dtg.Rows(X).Cells("R150_PART_NOME").Value.ToString
            DTE113Row.COD_ITEM = dtg.Rows(X).Cells("C170_COD_ITEM").Value.ToString
            DTE113Row.DESCR_COMPL = dtg.Rows(X).Cells("C170_DESCR_COMPL").Value.ToString
            DTE113Row.CFOP = dtg.Rows(X).Cells("C170_CFOP").Value.ToString
            ' Each numeric cell is parsed from text the same way, so a blank cell raises an
            ' exception instead of giving zero.
            DTE113Row.VL_OPR = CType(dtg.Rows(X).Cells("VL_OPR").Value.ToString, Decimal)
            DTE113Row.CST_ICMS_ = dtg.Rows(X).Cells("C170_CST_ICMS").Value.ToString
            ' The grid's ICMS base goes into VL_AJ_ITEM and its ICMS rate into ALIQ_PART.
            DTE113Row.VL_AJ_ITEM = CType(dtg.Rows(X).Cells("C170_VL_BC_ICMS").Value.ToString, Decimal)
            DTE113Row.ALIQ_PART = CType(dtg.Rows(X).Cells("C170_ALIQ_ICMS").Value.ToString, Decimal)
            DTE113Row.VL_ICMS = CType(dtg.Rows(X).Cells("C170_VL_ICMS").Value.ToString, Decimal)
            DTE113Row.VL_BC_ICMS_ST = CType(dtg.Rows(X).Cells("C170_VL_BC_ICMS_ST").Value.ToString, Decimal)
            DTE113Row.VL_ICMS_ST = CType(dtg.Rows(X).Cells("C170_VL_ICMS_ST").Value.ToString, Decimal)
            ' Observacao is optional in the grid; when the column is missing, DescricaoEvento is
            ' left unset.
            If dtg.Columns.Contains("Observacao") Then
                DTE113Row.DescricaoEvento = dtg.Rows(X).Cells("Observacao").Value.ToString
            End If
            DTE113Table.Rows.Add(DTE113Row)
        Next


        Try


            Dim TabelaCompleta As New DataSet
            TabelaCompleta.Tables.Add(DTE113Table)


            Dim Relatorio As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rpt As New rpt_Diverge_NFComplementarCIAP
            Relatorio = rpt
            DirectCast(Relatorio, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetDataSource(TabelaCompleta)
            Relatorio.DataDefinition.FormulaFields("Titulo").Text = Funcoes.aspas(Titulo)
            ' The formula text is compiled by Crystal, so the value is wrapped in single quotes and
            ' apostrophes are removed from NomeCaixaEntrada.
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            ' The period is month/year as a quoted literal: month 6 becomes "06", followed by the
            ' four-digit year.
            Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            ' An empty table still produces the report, with SubMensagem carrying the "no
            ' information" notice instead of blank pages.
            If DTE113Table.Rows.Count = 0 Then
                Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frmRel As New rptViewer
            frmRel.rptDocument = Relatorio
            ' ShowDialog blocks until the viewer is closed.
            frmRel.ShowDialog()

        Catch ex As Exception
            ' Only errors from binding, formula setup or the viewer reach here, and they are shown
            ' as an information box.
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub
    Sub RelComplementarCIAPEntrada()
        Dim Titulo As String
        ' Unlike RelComplementarCIAP, this method has no title-9 branch.
        Titulo = "5 - Relatório de Nota Fiscal Complementar " & IIf(cmbTipoDocumento.Text.Contains("Saída"), "(Saída)", "")
        If cmbTipoDocumento.Text.Contains("Entrada") Then Titulo = Titulo & " e CIAP (Entrada)"

        Dim DIVERGENCIASTable As New Relatorio.DIVERGENCIASDataTable
        Dim DIVERGENCIASRow As Relatorio.DIVERGENCIASRow
        DIVERGENCIASTable.Namespace = "Divergencias"

        For X = 0 To dtg.Rows.Count - 1

            DIVERGENCIASRow = DIVERGENCIASTable.NewRow()

            ' ECF_FAB always gets the participant + 20 spaces + number key, whatever the document
            ' type.
            DIVERGENCIASRow.ECF_FAB = dtg.Rows(X).Cells("COD_PART").Value.ToString & Space(20) & dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            DIVERGENCIASRow.DT_DOC = Format(CType(dtg.Rows(X).Cells("DT_DOC").Value.ToString, Date), "dd/MM/yyyy")
            DIVERGENCIASRow.NUM_DOC = dtg.Rows(X).Cells("NUM_DOC").Value.ToString
            DIVERGENCIASRow.COD_PART = dtg.Rows(X).Cells("COD_PART").Value.ToString
            DIVERGENCIASRow.R150_PART_NOME = dtg.Rows(X).Cells("R150_PART_NOME").Value.ToString


            DIVERGENCIASRow.COD_ITEM = dtg.Rows(X).Cells("C170_COD_ITEM").Value.ToString
            DIVERGENCIASRow.C170_DESCR_COMPL = dtg.Rows(X).Cells("C170_DESCR_COMPL").Value.ToString
            ' The DIVERGENCIAS columns are used as slots for the Novo report: CFOP goes into
            ' C481_CST_COFINS and VL_OPR into CALC_PIS.
            DIVERGENCIASRow.C481_CST_COFINS = dtg.Rows(X).Cells("C170_CFOP").Value.ToString
            DIVERGENCIASRow.CALC_PIS = CType(dtg.Rows(X).Cells("VL_OPR").Value.ToString, Decimal)

            ' The XML CST goes into XML_CSTPis and the grid's CST into XMLCST_ICMS.
            DIVERGENCIASRow.XML_CSTPis = dtg.Rows(X).Cells("XML_C170_CST_ICMS").Value.ToString
            DIVERGENCIASRow.XMLCST_ICMS = dtg.Rows(X).Cells("C170_CST_ICMS").Value.ToString

            ' The XML_C170 values fill the C170_* columns. The XML ST base goes into
            ' XML_REDUCAOBASEICMS.
            DIVERGENCIASRow.C170_VL_BC_ICMS = CType(dtg.Rows(X).Cells("XML_C170_VL_BC_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.C170_VL_ICMS = CType(dtg.Rows(X).Cells("XML_C170_VL_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.C170_ALIQ_ICMS = CType(dtg.Rows(X).Cells("XML_C170_ALIQ_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.XML_REDUCAOBASEICMS = CType(dtg.Rows(X).Cells("XML_C170_VL_BC_ICMS_ST").Value.ToString, Decimal)
            ' The XML ST value is assigned as text, not converted to Decimal like its neighbours.
            DIVERGENCIASRow.C481_ALIQ_PIS = dtg.Rows(X).Cells("XML_C170_VL_ICMS_ST").Value.ToString

            ' The grid's own C170 values fill the *_CADPROD slots: the base goes into
            ' VL_ICMS_CADPROD, ICMS into C170_ALIQ_ICMS_CADPROD and the rate into
            ' VL_BC_ICMS_CADPROD.
            DIVERGENCIASRow.VL_ICMS_CADPROD = CType(dtg.Rows(X).Cells("C170_VL_BC_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.C170_ALIQ_ICMS_CADPROD = CType(dtg.Rows(X).Cells("C170_VL_ICMS").Value.ToString, Decimal)
            DIVERGENCIASRow.VL_BC_ICMS_CADPROD = CType(dtg.Rows(X).Cells("C170_ALIQ_ICMS").Value.ToString, Decimal)
            ' The grid's ST base goes into C481_ALIQ_COFINS as text.
            DIVERGENCIASRow.C481_ALIQ_COFINS = dtg.Rows(X).Cells("C170_VL_BC_ICMS_ST").Value.ToString
            DIVERGENCIASRow.CADPROD_ICMSREDUCOPEINT = CType(dtg.Rows(X).Cells("C170_VL_ICMS_ST").Value.ToString, Decimal)

            DIVERGENCIASTable.Rows.Add(DIVERGENCIASRow)
        Next


        Try


            Dim TabelaCompleta As New DataSet
            TabelaCompleta.Tables.Add(DIVERGENCIASTable)


            Dim Relatorio As New CrystalDecisions.CrystalReports.Engine.ReportClass
            Dim rpt As New rpt_Diverge_NFComplementarCIAP_Novo
            Relatorio = rpt
            DirectCast(Relatorio, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetDataSource(TabelaCompleta)
            ' This report's title formula is named "Title", not "Titulo".
            Relatorio.DataDefinition.FormulaFields("Title").Text = Funcoes.aspas(Titulo)
            Relatorio.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "") & ") '"
            Relatorio.DataDefinition.FormulaFields("Competencia").Text = "'" & Format(dtpCompetencia.Value.Month, "00") & "/" & Format(dtpCompetencia.Value.Year, "0000") & "'"

            If DIVERGENCIASTable.Rows.Count = 0 Then
                Relatorio.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If

            Dim frmRel As New rptViewer
            frmRel.rptDocument = Relatorio
            frmRel.ShowDialog()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "MENSAGEM")
        End Try
    End Sub
End Class
