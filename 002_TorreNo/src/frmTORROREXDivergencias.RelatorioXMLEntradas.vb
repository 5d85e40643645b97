' Builds and shows a report that compares XML and bookkept PIS and COFINS CST codes and rates for
' incoming documents, using the rows currently loaded in the grid dtg. Each grid row is copied
' into a typed DIVERGENCIAS row. The source column for several fields depends on the report-type
' combo (Sintético or Analítico) and the document-type combo. The filled table is then wrapped in
' a DataSet, and one of two report classes gets its title formulas set. The report is opened
' modally in rptViewer, and the shared DB connection is closed afterwards.
Imports TORROREXFuncoes.Uteis
Imports TORROREXFuncoes.gAuxiliarGen
Imports TORROREXFuncoes.Constantes

Partial Public Class frmTORROREXDivergencias
    Inherits System.Windows.Forms.Form

    'PRG_072
    Private Sub Relatorio_XML_VERSUS_Escrituracao_Entradas()
        Dim ANO As String
        Dim Mes As String
        Dim objNotaFiscal As Relatorio.DIVERGENCIASRow
        ' Both values are zero-padded, so month 3 becomes "03". They are joined as "MM/yyyy" for
        ' the Competencia formula further down.
        Mes = Format(dtpCompetencia.Value.Month, "00")
        ANO = Format(dtpCompetencia.Value.Year, "0000")
        Dim objDsnotaFiscal As New Relatorio.DIVERGENCIASDataTable
        objDsnotaFiscal.Namespace = "DIVERGENCIAS"
        ' The bar's maximum equals the row count, and the loop adds one per row, so it ends
        ' exactly full. With zero rows the loop is skipped and an empty report is still shown.
        ProgressBar1.Maximum = dtg.Rows.Count
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        Try

            For i As Integer = 0 To dtg.Rows.Count - 1

                Me.ProgressBar1.Value += 1
                ' Lets the form repaint the progress bar during the loop. User input is also
                ' processed meanwhile.
                Application.DoEvents()

                objNotaFiscal = objDsnotaFiscal.NewRow

                ' Joins code and name with one space, so code "10" and name "X" give "10 X".
                objNotaFiscal.ECF_FAB = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim & Space(1) & dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString.Trim
                objNotaFiscal.COD_PART = dtg.Rows(i).Cells("COD_PART").Value.ToString.Trim
                objNotaFiscal.R150_PART_NOME = dtg.Rows(i).Cells("R150_PART_NOME").Value.ToString.Trim
                objNotaFiscal.COD_MOD = dtg.Rows(i).Cells("COD_MOD").Value.ToString.Trim
                objNotaFiscal.SER = dtg.Rows(i).Cells("SER").Value.ToString.Trim
                ' Val reads only the leading numeric part of the text, and non-numeric text gives
                ' 0.
                objNotaFiscal.NUM_DOC = Val(dtg.Rows(i).Cells("NUM_DOC").Value.ToString.Trim)

                ' The result is "E" only for the Analítico plus Entrada combination. Every other
                ' pair, including Sintético plus Entrada, gives "S".
                objNotaFiscal.TIPO_E_S = IIf(cmbTipoRelatorio.Text = "Analítico" And cmbTipoDocumento.Text = "Entrada", "E", "S")

                ' The date is stored only when the text parses as a date. Otherwise DT_E_S is left
                ' unset on the row.
                If IsDate(dtg.Rows(i).Cells("DT_E_S").Value.ToString.Trim) Then objNotaFiscal.DT_E_S = Format(CDate(dtg.Rows(i).Cells("DT_E_S").Value.ToString.Trim), "dd/MM/yyyy")

                objNotaFiscal.COD_ITEM = dtg.Rows(i).Cells("C170_COD_ITEM").Value.ToString.Trim
                objNotaFiscal.C170_DESCR_COMPL = dtg.Rows(i).Cells("C170_DESCR_COMPL").Value.ToString.Trim

                ' In the Sintético plus Entrada case, the PIS code comes from column CSTPIS and
                ' C170_CFOP stays unset. Any missing column name makes Cells throw, which the
                ' generic handler below reports.
                If cmbTipoRelatorio.Text = "Sintético" And cmbTipoDocumento.Text = "Entrada" Then

                    objNotaFiscal.XML_CSTPis = dtg.Rows(i).Cells("CSTPIS").Value.ToString.Trim

                Else

                    objNotaFiscal.C170_CFOP = dtg.Rows(i).Cells("C170_CFOP").Value.ToString.Trim
                    objNotaFiscal.XML_CSTPis = dtg.Rows(i).Cells("XMLCST_PIS").Value.ToString.Trim
                End If

                objNotaFiscal.CSTPisSaida = dtg.Rows(i).Cells("C170_CST_PIS").Value.ToString.Trim

                ' Unlike the PIS branch, this test checks only the report type. A Sintético grid
                ' must therefore have a CSTCOFINS column whatever the document type is.
                If cmbTipoRelatorio.Text = "Sintético" Then
                    objNotaFiscal.XML_CSTCofins = dtg.Rows(i).Cells("CSTCOFINS").Value.ToString.Trim

                Else
                    objNotaFiscal.XML_CSTCofins = dtg.Rows(i).Cells("XMLCST_COFINS").Value.ToString.Trim
                End If
                objNotaFiscal.CSTCofinsSaida = dtg.Rows(i).Cells("C170_CST_COFINS").Value.ToString.Trim
                ' The names cross over here: LRealPISAliq takes the grid's C170_ALIQ_PIS, while
                ' C170_ALIQ_PIS takes LRealPISAliq or XML_ALIQ_PIS. The COFINS pair below follows
                ' the same pattern.
                objNotaFiscal.LRealPISAliq = dtg.Rows(i).Cells("C170_ALIQ_PIS").Value.ToString.Trim

                If cmbTipoRelatorio.Text = "Sintético" Then
                    objNotaFiscal.C170_ALIQ_PIS = dtg.Rows(i).Cells("LRealPISAliq").Value.ToString.Trim
                Else
                    objNotaFiscal.C170_ALIQ_PIS = dtg.Rows(i).Cells("XML_ALIQ_PIS").Value.ToString.Trim
                End If

                objNotaFiscal.LRealCOFINSAliq = dtg.Rows(i).Cells("C170_ALIQ_COFINS").Value.ToString.Trim

                If cmbTipoRelatorio.Text = "Sintético" Then
                    objNotaFiscal.C170_ALIQ_COFINS = dtg.Rows(i).Cells("LRealCOFINSAliq").Value.ToString.Trim
                Else
                    objNotaFiscal.C170_ALIQ_COFINS = dtg.Rows(i).Cells("XML_ALIQ_COFINS").Value.ToString.Trim
                End If


                ' Both of these checks write Ativ39ICMS. If both columns exist, the Ativ39icms
                ' value wins because it is assigned last.
                If dtg.Columns.Contains("Observacao") Then objNotaFiscal.Ativ39ICMS = dtg.Rows(i).Cells("Observacao").Value.ToString.Trim

                If dtg.Columns.Contains("Ativ39icms") Then objNotaFiscal.Ativ39ICMS = dtg.Rows(i).Cells("Ativ39icms").Value.ToString.Trim

                ' When RegimeTributario exists, OptanteSimplesSublimiteReceitaBruta must exist
                ' too. Or evaluates both operands without short-circuiting, so either "S" sets the
                ' flag to "S".
                If dtg.Columns.Contains("RegimeTributario") Then

                    If dtg.Rows(i).Cells("RegimeTributario").Value.ToString.Trim = "S" Or _
                       dtg.Rows(i).Cells("OptanteSimplesSublimiteReceitaBruta").Value.ToString.Trim = "S" Then

                        objNotaFiscal.ConvenioProtocolo = "S"

                    Else
                        objNotaFiscal.ConvenioProtocolo = "N"
                    End If
                End If


                objDsnotaFiscal.Rows.Add(objNotaFiscal)
            Next

            Dim objDs As New DataSet
            objDs.Tables.Add(objDsnotaFiscal)

            ' This placeholder instance is replaced in both branches below.
            Dim objRpt As CrystalDecisions.CrystalReports.Engine.ReportClass = New CrystalDecisions.CrystalReports.Engine.ReportClass

            If cmbTipoRelatorio.Text = "Sintético" Then
                Dim rpt As New rpt_Diverge_XML_Saida_PorItem
                ' Formula text is wrapped in single quotes so that Crystal treats it as a string
                ' literal.
                rpt.DataDefinition.FormulaFields("Titulo").Text = "'2 - Divergências dos CSTs Federais dos XMLs versus Escriturado (Sintético) - ENTRADAS'"
                rpt.DataDefinition.FormulaFields("TitPIS").Text = "'XML'"
                rpt.DataDefinition.FormulaFields("TitCOF").Text = "'XML'"
                rpt.DataDefinition.FormulaFields("TitPISa").Text = "'% XML'"
                rpt.DataDefinition.FormulaFields("TitCOFa").Text = "'% XML'"
                rpt.DataDefinition.FormulaFields("xTitPis").Text = "'Escr'"
                rpt.DataDefinition.FormulaFields("xTitCOF").Text = "'Escr'"
                rpt.DataDefinition.FormulaFields("xTitPISa").Text = "'% Escr'"
                rpt.DataDefinition.FormulaFields("xTitCOFa").Text = "'% Escr'"
                objRpt = rpt
            Else
                Dim rpt As New rpt_Diverge_XML_Escr
                rpt.DataDefinition.FormulaFields("Titulo").Text = "'2 - Divergências dos CSTs Federais dos XMLs versus Escriturado (Analítico) - ENTRADAS'"
                rpt.DataDefinition.FormulaFields("TitPIS").Text = "'XML%'"
                rpt.DataDefinition.FormulaFields("TitCOF").Text = "'XML%'"
                rpt.DataDefinition.FormulaFields("TitPISa").Text = "'XML%'"
                rpt.DataDefinition.FormulaFields("TitCOFa").Text = "'XML%'"

                ' TitData is set only for Entrada. For other document types the report keeps its
                ' own default.
                If cmbTipoDocumento.Text = "Entrada" Then rpt.DataDefinition.FormulaFields("TitData").Text = "'DATA ENTRADA'"

                objRpt = rpt
            End If

            ' Apostrophes are removed from the name so they cannot end the quoted formula string
            ' early.
            objRpt.DataDefinition.FormulaFields("CaixaEntrada").Text = "'" & CaixaEntrada & " (" & NomeCaixaEntrada.Replace("'", "").Trim & ")'"
            objRpt.DataDefinition.FormulaFields("Competencia").Text = "'" & Mes & "/" & ANO & "'"

            If objDsnotaFiscal.Rows.Count = 0 Then
                objRpt.DataDefinition.FormulaFields("SubMensagem").Text = "'Não Houve Informação para Impressão'"
            End If
            ' The data source is bound after all formulas are set, just before the viewer is
            ' shown.
            objRpt.SetDataSource(objDs)

            Dim objRptView As New rptViewer
            objRptView.rptDocument = objRpt
            objRptView.ShowDialog()

        Catch ex As OleDb.OleDbException
            ' This handler comes before the general Exception handler, so database errors get
            ' their own prefix.
            MsgBox("Mensagem do Banco de Dados: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Catch ex As Exception
            MsgBox("Mensagem: " & ex.Message, MsgBoxStyle.Critical, "MENSAGEM DE ERRO")
        Finally
            ' Closes the shared connection whether the report succeeded or failed, but only if it
            ' is open.
            If DB.State = ConnectionState.Open Then DB.Close()
        End Try


    End Sub

End Class
